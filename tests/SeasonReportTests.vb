Imports System.IO

''' <summary>Season Position Counts, Multi-Season Games and Html Reports, as frmMain opens them.</summary>
Public Class SeasonReportTests
    Inherits UiTest

    ''' <summary>
    ''' The season has 2 periods, three players, and one formation with Center on square 3 and Guard
    ''' on 13; the placements give Amy both periods, Bob one and Cal none. Out counts periods
    ''' without a position, so 2 − 2 = 0, 2 − 1 = 1, 2 − 0 = 2. A position never taken shows as a
    ''' blank, since a DBNull formats as an empty string.
    ''' </summary>
    <Fact>
    Public Sub PositionCountsComeFromSavedPlayerPositions()
        Dim iSeasonID = AddSeason(AddTeam("Hawks"), "Winter", 2)
        For Each sName As String In {"Amy", "Bob", "Cal"}
            ' The player number is the name length; no assertion depends on it.
            AddPlayer(iSeasonID, sName, sName, sName.Length)
        Next
        AddScheme(iSeasonID, "Zone", {3, 13}, {"Center", "Guard"})
        Dim iGameID = AddGame(iSeasonID, 1, #11/1/2026#, "Eagles")
        ' Read once to turn a position name into its Position_ID; with one formation in the
        ' season, each name matches one row.
        Dim dtblPositions = Query("SELECT * FROM Positions")
        For Each sPlaced As String In {"Amy Center 1", "Amy Guard 2", "Bob Center 2"}
            Dim sParts = sPlaced.Split(" "c)
            Call New clsPlayerPositions With {.Player_ID = PlayerID(sParts(0)), .Game_ID = iGameID, .Period_Number = CInt(sParts(2)),
                                              .Position_ID = dtblPositions.AsEnumerable().Single(Function(r) r("Position_Name") = sParts(1))("Position_ID")}.AddPlayerPosition()
        Next
        Dim lstCounts As New List(Of String)
        ' Reads the counts from the grid's DataTable rather than the displayed cells, closes the
        ' dialog itself and returns True so the default handling is skipped.
        Answer = Function(dlg As Form)
                     If Not TypeOf dlg Is frmSeasonPositionCount Then Return False
                     For Each row As DataRow In CType(CType(dlg, frmSeasonPositionCount).dgvPositions.DataSource, DataTable).Rows
                         lstCounts.Add(String.Format("{0} C{1} G{2} Out{3}", row("Player_Name"), row("Center"), row("Guard"), row("Out")))
                     Next
                     dlg.Close()
                     Return True
                 End Function
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 frm.SeasonPositionCountsToolStripMenuItem.PerformClick()
                 AssertNoErrorDialog()
             End Sub)
        ' Sorted, since the grid's row order is not what is under test.
        Assert.Equal({"Amy C1 G1 Out0", "Bob C1 G Out1", "Cal C G Out2"}, lstCounts.OrderBy(Function(s) s).ToArray())
    End Sub

    ''' <summary>Adds a game of the season with our points and theirs.</summary>
    Private Shared Sub AddScoredGame(ByVal iSeasonID As Integer, ByVal iNumber As Integer, ByVal iOurs As Integer, ByVal iTheirs As Integer, ByVal iSeasonPlayerID As Integer)
        ' Each game gets its own date and opponent from iNumber; both totals are recorded as
        ' points in period 1, ours credited to the given season player.
        Dim iGameID = AddGame(iSeasonID, iNumber, #11/1/2026#.AddDays(iNumber), "Team" & iNumber)
        Dim iPoints = StatTypeID(clsScorekeeper.StatField.points)
        Dim stat As New clsStats
        stat.InsertStatForOurTeam(iGameID, 1, iSeasonPlayerID, iPoints, iOurs)
        stat.InsertStatForOpponent(iGameID, 1, iPoints, iTheirs)
    End Sub

    <Fact>
    Public Sub MultiSeasonGamesAddsUpTheChosenSeasons()
        Dim iHawks = AddTeam("Hawks")
        Dim iFall = AddSeason(iHawks, "Fall")
        Dim iSpring = AddSeason(iHawks, "Spring")
        Dim iSummer = AddSeason(iHawks, "Summer")
        ' Fall 10-8 is a win, Spring 4-7 a loss and 5-5 a tie; Summer's 50-0 would change every
        ' total if it were counted.
        AddScoredGame(iFall, 1, 10, 8, AddPlayer(iFall, "Amy", "Adams", 4))
        ' Amy is added to later seasons by her existing Player_ID, so the names passed here are
        ' not used.
        Dim iAmySpring = AddPlayer(iSpring, "", "", 4, PlayerID("Amy"))
        AddScoredGame(iSpring, 1, 4, 7, iAmySpring)
        AddScoredGame(iSpring, 2, 5, 5, iAmySpring)
        AddScoredGame(iSummer, 1, 50, 0, AddPlayer(iSummer, "", "", 4, PlayerID("Amy")))
        Dim sShown As String = ""
        Answer = Function(dlg As Form)
                     If Not TypeOf dlg Is frmMultiSeasonGamesRpt Then Return False
                     Dim frmRpt = CType(dlg, frmMultiSeasonGamesRpt)
                     For i As Integer = 0 To frmRpt.lstSeasons.Items.Count - 1
                         ' Selects every season but Summer, by the Season_Name in each item's
                         ' DataRowView.
                         frmRpt.lstSeasons.SetSelected(i, CType(frmRpt.lstSeasons.Items(i), DataRowView)("Season_Name") <> "Summer")
                     Next
                     frmRpt.cmdCreateRpt.PerformClick()
                     sShown = String.Join(" ", frmRpt.dgvGames.RowCount, frmRpt.txtTotalGames.Text, frmRpt.txtWon.Text, frmRpt.txtLost.Text, frmRpt.txtTied.Text,
                                          frmRpt.txtPointsFor.Text, frmRpt.txtPointsAgainst.Text, frmRpt.txtAvgPointsFor.Text, frmRpt.txtAvgPointsAgainst.Text)
                     dlg.Close()
                     Return True
                 End Function
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 frm.MultiSeasonGamesToolStripMenuItem.PerformClick()
                 AssertNoErrorDialog()
             End Sub)
        ' 3 games, 1 won, 1 lost, 1 tied, 10+4+5 = 19 for and 8+7+5 = 20 against, so the averages
        ' are 19/3 = 6.33 and 20/3 = 6.67.
        Assert.Equal("3 3 1 1 1 19 20 6.33 6.67", sShown)
    End Sub

    <Fact>
    Public Sub HtmlReportWritesSeasonPageAndIndex()
        Dim iSeasonID = AddSeason(AddTeam("Hawks"), "Winter 2026")
        Dim iAmy = AddPlayer(iSeasonID, "Amy", "Adams", 4)
        AddScoredGame(iSeasonID, 1, 6, 2, iAmy)
        AddScoredGame(iSeasonID, 2, 3, 9, iAmy)
        Dim sOutDir = Path.Combine(sDir, "html")
        ' Emptied first so files from an earlier run cannot satisfy the assertions below.
        If Directory.Exists(sOutDir) Then Directory.Delete(sOutDir, True)
        Directory.CreateDirectory(sOutDir)
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 frm.HtmlReportsToolStripMenuItem.PerformClick()
                 Pump()
                 ' The reports form is not modal, so the watcher leaves it alone and the test
                 ' drives it here, after Pump has let it appear.
                 Dim frmHtml = Application.OpenForms.OfType(Of frmSeasonToFile)().Single()
                 frmHtml.txtOutDir.Text = sOutDir
                 frmHtml.lstSeasons.SetSelected(0, True)
                 frmHtml.cmdOutputSeason.PerformClick()
                 ' Writing ends with a message box, which the watcher logs and answers with OK;
                 ' this waits up to 10 seconds for it.
                 Dim dtEnd = DateTime.Now.AddSeconds(10)
                 While DialogsNamed("MessageBoxForm").Count = 0 AndAlso DateTime.Now < dtEnd
                     Pump(1)
                 End While
                 AssertNoErrorDialog()
             End Sub)
        Assert.Equal({"MessageBoxForm|Success|Successfully wrote the file(s)!"}, DialogsNamed("MessageBoxForm"))
        ' The page is named after the season with the space made an underscore; 6-2 and 3-9 give
        ' the 1 won, 1 lost, 0 tied cells.
        Dim sSeasonPage = File.ReadAllText(Path.Combine(sOutDir, "Winter_2026.html"))
        Assert.Contains("<td>1</td><td>1</td><td>0</td>", sSeasonPage)
        Assert.Contains("Amy (6)", sSeasonPage)
        Assert.Contains("Amy (3)", sSeasonPage)
        Dim sIndex = File.ReadAllText(Path.Combine(sOutDir, "index.html"))
        Assert.Contains("<a href='Winter_2026.html'>Winter 2026</a>", sIndex)
        Assert.Matches("Winter 2026</a></td>\s*<td align='center'><strong>1</strong></td>\s*<td align='center'><strong>1</strong></td>\s*<td align='center'><strong>0</strong>", sIndex)
    End Sub
End Class
