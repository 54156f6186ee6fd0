Imports System.IO
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Printing through each form's Print, on the PDF print queue that stands in for the printer:
''' the preview's print, as its toolbar button does, and the PDF's text read back.
''' </summary>
Public Class PrintTests
    Inherits UiTest

    ''' <summary>
    ''' The folder where the PDF print queue writes its files, under the user's profile.
    ''' </summary>
    Private ReadOnly sPdfDir As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
    ''' <summary>
    ''' Files already in the folder before the test, so PrintedText only takes a file this test
    ''' produced.
    ''' </summary>
    Private ReadOnly lstBefore As List(Of String)
    Private iSeasonID As Integer

    Public Sub New()
        Directory.CreateDirectory(sPdfDir)
        lstBefore = Directory.GetFiles(sPdfDir).ToList()
        iSeasonID = AddSeason(AddTeam("Hawks"), "Winter")
        ' The roster print must show the numbers 23 and 7 beside these names.
        AddPlayer(iSeasonID, "Amy", "Adams", 23)
        AddPlayer(iSeasonID, "Bob", "Brown", 7)
    End Sub

    ''' <summary>Answers the print preview by printing its document, then closing it.</summary>
    Private Function PrintPreview(ByVal dlg As Form) As Boolean
        ' Each test's handler calls this first. A preview is printed and closed whatever form
        ' opened it, and any other dialog falls through to the test's own checks.
        If Not TypeOf dlg Is PrintPreviewDialog Then Return False
        Dim doc = CType(dlg, PrintPreviewDialog).Document
        ' The preview leaves its own controller on the document; the toolbar's Print prints for real.
        doc.PrintController = New System.Drawing.Printing.StandardPrintController()
        doc.Print()
        dlg.Close()
        Return True
    End Function

    Private Function PrintedText() As String
        ' Waits up to 30 seconds, checking every 250 ms, for the first file not in lstBefore.
        Dim dtEnd = DateTime.Now.AddSeconds(30)
        Dim sPdf As String = Nothing
        While sPdf Is Nothing AndAlso DateTime.Now < dtEnd
            Thread.Sleep(250)
            sPdf = Directory.GetFiles(sPdfDir).Except(lstBefore).FirstOrDefault()
        End While
        ' On timeout, the message lists the dialogs recorded in lstDialogs.
        Assert.True(sPdf IsNot Nothing, "no PDF printed; dialogs: " & String.Join(" // ", lstDialogs))
        ' A further second passes before reading, since the file can exist before the queue has
        ' finished writing it.
        Thread.Sleep(1000)
        ' -layout keeps columns apart with spaces, and - sends the text to standard output. The
        ' output is read in full before WaitForExit, so a full pipe cannot stall the tool.
        Dim psi As New ProcessStartInfo("pdftotext", "-layout """ & sPdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using proc = Process.Start(psi)
            Dim sText = proc.StandardOutput.ReadToEnd()
            proc.WaitForExit()
            Return sText
        End Using
    End Function

    <Fact>
    Public Sub RosterPrintsPlayersWithNumbers()
        Answer = Function(dlg As Form)
                     ' The same handler sees both the roster form and the preview it prints
                     ' through, so the preview check comes first.
                     If PrintPreview(dlg) Then Return True
                     If Not TypeOf dlg Is frmAddPlayers Then Return False
                     CType(dlg, frmAddPlayers).cmdPrint.PerformClick()
                     dlg.Close()
                     Return True
                 End Function
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 frm.cmdPlayers.PerformClick()
                 AssertNoErrorDialog()
             End Sub)
        Dim sText = PrintedText()
        ' The layout output puts a varying number of spaces between name and number, hence \s+.
        Assert.Matches("Amy Adams\s+23", sText)
        Assert.Matches("Bob Brown\s+7", sText)
        Assert.Contains("Season: Winter", sText)
    End Sub

    <Fact>
    Public Sub PracticePlanPrintsDateDescriptionAndPlan()
        Answer = Function(dlg As Form)
                     If PrintPreview(dlg) Then Return True
                     If Not TypeOf dlg Is frmPracticePlan Then Return False
                     Dim frmPlan = CType(dlg, frmPracticePlan)
                     ' This date must print as 15-Dec-2026: day, short month name, four-digit
                     ' year.
                     frmPlan.dtpickPracticeDate.Value = #12/15/2026#
                     frmPlan.txtShortDesc.Text = "Ball handling"
                     frmPlan.rtxtPlan.Text = "Figure eights, then two-ball dribble"
                     frmPlan.rtxtComments.Text = "Bring cones"
                     frmPlan.cmdPrint.PerformClick()
                     dlg.Close()
                     Return True
                 End Function
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 frm.cmdPractices.PerformClick()
                 AssertNoErrorDialog()
             End Sub)
        Dim sText = PrintedText()
        Assert.Contains("Practice Date: 15-Dec-2026", sText)
        Assert.Contains("Ball handling", sText)
        Assert.Contains("Figure eights, then two-ball dribble", sText)
    End Sub

    <Fact>
    Public Sub LineupsPrintShowsPositionsAndStats()
        ' One Zone formation with Center on block 3. GetPositionForSchemeAndName then fills the
        ' Position_ID that the placement below uses.
        Dim scheme As New clsSchemes
        scheme.Season_ID = iSeasonID
        scheme.Scheme_Name = "Zone"
        scheme.AddScheme()
        Dim pos As New clsPositions
        pos.Scheme_ID = scheme.Scheme_ID
        pos.Block_Num = 3
        pos.Position_Name = "Center"
        pos.AddPosition()
        pos.GetPositionForSchemeAndName()
        ' Points go in the first game and the lineup in the second, so the sheet for game 2 shows
        ' averages from the game before it.
        Dim iFirstGameID = AddGame(iSeasonID, 1, #11/1/2026#, "Eagles")
        Dim iGameID = AddGame(iSeasonID, 2, #11/8/2026#, "Jays")
        Dim playerPos As New clsPlayerPositions
        playerPos.Game_ID = iGameID
        playerPos.Period_Number = 1
        playerPos.Player_ID = PlayerID("Amy")
        playerPos.Position_ID = pos.Position_ID
        playerPos.AddPlayerPosition()
        Dim player As New clsPlayers
        player.Season_ID = iSeasonID
        player.Player_ID = PlayerID("Amy")
        ' Stats are keyed by the season player ID, which GetSeasonPlayerID returns for the
        ' Season_ID and Player_ID set above.
        Call New clsStats().InsertStatForOurTeam(iFirstGameID, 1, player.GetSeasonPlayerID(), StatTypeID(clsScorekeeper.StatField.points), 17)

        Answer = Function(dlg As Form)
                     If PrintPreview(dlg) Then Return True
                     If Not TypeOf dlg Is frmSetLineups Then Return False
                     CType(dlg, frmSetLineups).cmdPrint.PerformClick()
                     Pump()
                     ' The handler never answers frmPrintLineups, so it is found among the open
                     ' forms after Pump. Single requires exactly one.
                     Dim frmPrint = Application.OpenForms.OfType(Of frmPrintLineups)().Single()
                     frmPrint.cmdPrint.PerformClick()
                     frmPrint.Close()
                     dlg.Close()
                     Return True
                 End Function
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 ' Row 1 is the second game, against the Jays.
                 ClickGamesGridButton(frm, "cmdLineups", 1)
                 AssertNoErrorDialog()
             End Sub)
        ' The second game's sheet: its lineup, and the season's per-game averages going into it.
        Dim sText = PrintedText()
        Assert.Contains("Opponent: Jays", sText)
        Assert.Contains("Center - Amy", sText)
        ' Amy's number 23, then her 17 points over the one earlier game. \b stops 17 from matching
        ' the start of a longer number.
        Assert.Matches("23 - Amy\s+17\b", sText)
    End Sub
End Class
