Imports System.IO
Imports System.Xml.Linq

''' <summary>frmSimpleScorekeeper as Tools > Scorekeeper opens it, after File > New Game.</summary>
Public Class ScorekeeperTests
    Inherits UiTest

    ''' <summary>
    ''' Game file path that the new-game dialog is given; Save writes here, and
    ''' StatCarriesTheClockInHistoryAndGameFile reads it back once the forms are closed.
    ''' </summary>
    Private ReadOnly sGameFile As String = Path.Combine(Application.StartupPath, "game.xml")

    ''' <summary>
    ''' Answer is set before any click because the New Game click opens frmNewGame modally. The
    ''' dialog watcher must then fill in both team names and the file path and press OK while that
    ''' click is still waiting. Any other dialog returns False and gets the default handling. Answer
    ''' stays set for the rest of the test, so a later New Game click is answered the same way.
    ''' </summary>
    Private Function OpenScorekeeperWithNewGame() As frmSimpleScorekeeper
        Answer = Function(dlg As Form)
                     If Not TypeOf dlg Is frmNewGame Then Return False
                     Dim frmNG = CType(dlg, frmNewGame)
                     frmNG.txtHome.Text = "Hawks"
                     frmNG.txtVisitor.Text = "Eagles"
                     frmNG.txtGameFilePath.Text = sGameFile
                     frmNG.cmdOK.PerformClick()
                     Return True
                 End Function
        Dim frm As frmMain = OpenMain()
        frm.ScorekeeperToolStripMenuItem.PerformClick()
        ' Single fails the test unless the menu click left exactly one scorekeeper form open.
        Dim frmScore = Application.OpenForms.OfType(Of frmSimpleScorekeeper)().Single()
        frmScore.NewGameToolStripMenuItem.PerformClick()
        Return frmScore
    End Function

    ''' <summary>
    ''' Presses the buttons in the order given, as a user taps the keypad: a side, then the digits
    ''' of a player number, then a stat.
    ''' </summary>
    Private Shared Sub Keys(ByVal frm As frmSimpleScorekeeper, ByVal ParamArray btns() As Button)
        For Each btn As Button In btns
            btn.PerformClick()
        Next
    End Sub

    <Fact>
    Public Sub KeypadSelectsPlayersForEachSide()
        OnUi(Sub()
                 Dim frm = OpenScorekeeperWithNewGame()
                 ' Digits join in press order, so 6 then 7 selects player 67; after these three
                 ' lines Home has 2 + 1 = 3 points and Visitor 3.
                 Keys(frm, frm.cmdKeyPadHome, frm.cmdKey6, frm.cmdKey7, frm.cmd2pt)
                 Keys(frm, frm.cmdKeyPadVis, frm.cmdKey8, frm.cmdKey9, frm.cmd3pt)
                 Keys(frm, frm.cmdKeyPadHome, frm.cmdKey5, frm.cmdKey0, frm.cmd1pt)
                 Assert.Equal("3", frm.lblHomePts.Text)
                 Assert.Equal("3", frm.lblVisPts.Text)
                 ' Row 0 holds the newest play, so the last entry (player 50) comes first and the
                 ' first (player 67) is at row 2.
                 Assert.StartsWith("Player:50 - ", frm.dgvLastPlays.Rows(0).Cells("Play").Value)
                 Assert.StartsWith("Player:89 - ", frm.dgvLastPlays.Rows(1).Cells("Play").Value)
                 Assert.StartsWith("Player:67 - ", frm.dgvLastPlays.Rows(2).Cells("Play").Value)
                 AssertNoErrorDialog()
             End Sub)
    End Sub

    ''' <summary>
    ''' Polls for up to three seconds, pumping messages so GameTimer can tick, then asserts, so a
    ''' clock that never reaches sClock fails showing its actual value.
    ''' </summary>
    Private Shared Sub WaitForClock(ByVal frm As frmSimpleScorekeeper, ByVal sClock As String)
        Dim dtEnd = DateTime.Now.AddSeconds(3)
        While frm.txtMinutes.Text & ":" & frm.txtSeconds.Text <> sClock AndAlso DateTime.Now < dtEnd
            Pump(1)
        End While
        Assert.Equal(sClock, frm.txtMinutes.Text & ":" & frm.txtSeconds.Text)
    End Sub

    <Fact>
    Public Sub ClockCountsDownAndStopsAtZero()
        OnUi(Sub()
                 Dim frm = OpenScorekeeperWithNewGame()
                 frm.txtMinutes.Text = "03"
                 frm.txtSeconds.Text = "00"
                 frm.cmdStartStop.PerformClick()
                 Assert.True(frm.GameTimer.Enabled)
                 Assert.Equal("Stop", frm.cmdStartStop.Text)
                 WaitForClock(frm, "02:59")
                 frm.cmdStartStop.PerformClick()
                 Assert.False(frm.GameTimer.Enabled)
                 Assert.Equal("Start", frm.cmdStartStop.Text)

                 frm.txtMinutes.Text = "00"
                 frm.txtSeconds.Text = "02"
                 frm.cmdStartStop.PerformClick()
                 WaitForClock(frm, "00:01")
                 WaitForClock(frm, "00:00")
                 ' Pump(75) sleeps about 1.5 s past 00:00, time enough for a further tick; the
                 ' clock must stay at zero and the timer be off.
                 Pump(75)
                 Assert.Equal("00:00", frm.txtMinutes.Text & ":" & frm.txtSeconds.Text)
                 Assert.False(frm.GameTimer.Enabled)
             End Sub)
    End Sub

    <Fact>
    Public Sub StatCarriesTheClockInHistoryAndGameFile()
        OnUi(Sub()
                 Dim frm = OpenScorekeeperWithNewGame()
                 frm.txtMinutes.Text = "07"
                 frm.txtSeconds.Text = "45"
                 ' Player 12 scores for Home at the clock shown in the text boxes, which the play
                 ' text then ends with.
                 Keys(frm, frm.cmdKeyPadHome, frm.cmdKey1, frm.cmdKey2, frm.cmd2pt)
                 Assert.EndsWith("07:45", frm.dgvLastPlays.Rows(0).Cells("Play").Value)
                 frm.SaveGameToolStripMenuItem.PerformClick()
             End Sub)
        Dim xdoc = XDocument.Load(sGameFile)
        ' Single requires exactly one point record under home.
        Dim plyr = xdoc.Root.Element("home").Element("points").Elements("player").Single()
        Assert.Equal("12", plyr.Attribute("number").Value)
        Assert.Equal("07:45", plyr.Attribute("gametime").Value)
    End Sub

    <Fact>
    Public Sub StatWithoutNumberRecordsNothingAndNewGameStartsFromZero()
        OnUi(Sub()
                 Dim frm = OpenScorekeeperWithNewGame()
                 ' One 2pt with player 4 selected and two more without new digits: all three
                 ' score, giving 6, so the number stays selected after a stat.
                 Keys(frm, frm.cmdKeyPadVis, frm.cmdKey4, frm.cmd2pt, frm.cmd2pt, frm.cmd2pt)
                 Assert.Equal("6", frm.lblVisPts.Text)
                 ' Choosing a side again leaves no number selected, so neither 2pt here scores and
                 ' the grid keeps its three rows.
                 Keys(frm, frm.cmdKeyPadVis, frm.cmd2pt, frm.cmdKeyPadHome, frm.cmd2pt)
                 Assert.Equal("6", frm.lblVisPts.Text)
                 Assert.Equal("0", frm.lblHomePts.Text)
                 Assert.Equal(3, frm.dgvLastPlays.Rows.Count)
                 AssertNoErrorDialog()

                 ' The same Answer from OpenScorekeeperWithNewGame answers this second new-game
                 ' dialog.
                 frm.NewGameToolStripMenuItem.PerformClick()
                 Assert.Equal("0", frm.lblVisPts.Text)
                 Assert.Equal(0, frm.dgvLastPlays.Rows.Count)
                 Keys(frm, frm.cmdKeyPadHome, frm.cmdKey3, frm.cmd2pt)
                 Assert.Equal("2", frm.lblHomePts.Text)
                 Assert.Equal(1, frm.dgvLastPlays.Rows.Count)
                 ' The play text carries the score after the play, home first: 2-0.
                 Assert.Contains("Score:2-0", frm.dgvLastPlays.Rows(0).Cells("Play").Value)
             End Sub)
    End Sub
End Class
