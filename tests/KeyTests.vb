Imports System.IO

''' <summary>frmMain's key check at start: no key passes, and the trial counts the games.</summary>
Public Class KeyTests
    Inherits UiTest

    ''' <summary>
    ''' One team and season with iCount games numbered 1 to iCount, all on the same date against the
    ''' same opponent. Only the count matters to the trial.
    ''' </summary>
    Private Sub AddGames(ByVal iCount As Integer)
        Dim iSeasonID = AddSeason(AddTeam("Hawks"), "Winter")
        For i As Integer = 1 To iCount
            AddGame(iSeasonID, i, #12/1/2026#, "Eagles")
        Next
    End Sub

    <Fact>
    Public Sub TrialAllowsNewGamesBelowTheLimit()
        ' Nine games is one below the ten at which the next test finds New Game and Import
        ' disabled.
        AddGames(9)
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 Assert.Single(DialogsNamed("frmAddKey"))
                 Assert.True(frm.cmdNewGame.Enabled)
                 Assert.True(frm.cmdImportGame.Enabled)
             End Sub)
    End Sub

    <Fact>
    Public Sub TrialStopsNewGamesAtTheLimit()
        AddGames(10)
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 ' At ten games only adding games stops; Players, Schemes and Practices stay
                 ' enabled.
                 Assert.False(frm.cmdNewGame.Enabled)
                 Assert.False(frm.cmdImportGame.Enabled)
                 Assert.True(frm.cmdPlayers.Enabled)
                 Assert.True(frm.cmdSchemes.Enabled)
                 Assert.True(frm.cmdPractices.Enabled)
                 AssertNoErrorDialog()
             End Sub)
    End Sub

    <Fact>
    Public Sub KeyInKeyFileIsRefusedAndDeleted()
        AddGames(1)
        ' A key already in the key file is checked at start instead of asking for one, so
        ' frmAddKey never opens, and the refused file is removed.
        File.WriteAllText(sKeyFile, "ABCD-1234-EFGH-5678")
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 Assert.Empty(DialogsNamed("frmAddKey"))
                 Assert.Single(DialogsNamed("MessageBoxForm|Invalid Key|Invalid Key in file"))
                 Assert.True(frm.cmdNewGame.Enabled)
             End Sub)
        Assert.False(File.Exists(sKeyFile))
    End Sub

    <Theory>
    <InlineData("ABCD-1234-EFGH-5678")>
    <InlineData("")>
    Public Sub TypedKeyIsRefused(ByVal sKey As String)
        ' The sample key and an empty box both get the same refusal message.
        Answer = Function(dlg As Form)
                     If Not TypeOf dlg Is frmAddKey Then Return False
                     CType(dlg, frmAddKey).txtKey.Text = sKey
                     CType(dlg, frmAddKey).cmdOK.PerformClick()
                     Return True
                 End Function
        OnUi(Sub()
                 OpenMain()
                 Assert.Single(DialogsNamed("MessageBoxForm|Invalid Key|Invalid Key Entered"))
             End Sub)
        ' A refused typed key leaves no key file behind.
        Assert.False(File.Exists(sKeyFile))
    End Sub
End Class
