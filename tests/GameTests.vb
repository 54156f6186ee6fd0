Imports System.IO
Imports HomeOrVis = Scorekeeper.clsScorekeeper.HomeOrVis
Imports StatField = Scorekeeper.clsScorekeeper.StatField

''' <summary>New Game, Game Results and Import Game, as frmMain opens them.</summary>
Public Class GameTests
    Inherits UiTest

    ''' <summary>The season's Stats rows as "player/period/stat=value", the opponent's player as "opp".</summary>
    Private Shared Function StatRows(ByVal iGameID As Integer) As String()
        ' Each Stats row of the game becomes "name/period/stat=value". Rows with a null
        ' Season_Player_ID belong to the opponent and show as "opp". Sorting makes the result
        ' independent of insert order. For example, Amy's 6 points in period 1 becomes
        ' "Amy/1/points=6".
        Dim dicPlayers = Query("SELECT * FROM Season_Players, Players WHERE Season_Players.Player_ID = Players.Player_ID").AsEnumerable() _
            .ToDictionary(Function(r) CInt(r("Season_Player_ID")), Function(r) CStr(r("Player_Name")))
        Dim dicTypes = Query("SELECT * FROM Stat_Types").AsEnumerable().ToDictionary(Function(r) CInt(r("Stat_Type_ID")), Function(r) CStr(r("Stat_Type")))
        Return Query("SELECT * FROM Stats").AsEnumerable().Where(Function(r) r("Game_ID") = iGameID) _
            .Select(Function(r) CStr(If(IsDBNull(r("Season_Player_ID")), "opp", dicPlayers(CInt(r("Season_Player_ID")))) & "/" & r("Period") & "/" & dicTypes(CInt(r("Stat_Type_ID"))) & "=" & r("Stat_Value"))) _
            .OrderBy(Function(s) s).ToArray()
    End Function

    <Fact>
    Public Sub NewGameIsStoredAndEmptyOpponentRefused()
        Dim iSeasonID = AddSeason(AddTeam("Hawks"), "Winter")
        ' An existing game 1 means the new game must get number 2.
        AddGame(iSeasonID, 1, #10/25/2026#, "Owls")
        ' Answer handles only frmAddGame and returns False for any other form. The first click has
        ' no opponent and the second has only spaces. Both must be refused, which gives the two
        ' warnings checked below.
        Answer = Function(dlg As Form)
                     If Not TypeOf dlg Is frmAddGame Then Return False
                     Dim frmGame = CType(dlg, frmAddGame)
                     frmGame.cmdCreateGame.PerformClick()
                     frmGame.txtPlayAgainst.Text = "   "
                     frmGame.cmdCreateGame.PerformClick()
                     frmGame.txtPlayAgainst.Text = "Eagles"
                     ' The date and the away flag are set before the third click, which is the one
                     ' expected to succeed.
                     frmGame.dtpickGameDate.Value = #11/1/2026#
                     frmGame.chkOurTeamHome.Checked = False
                     frmGame.cmdCreateGame.PerformClick()
                     frmGame.Close()
                     Return True
                 End Function
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 frm.cmdNewGame.PerformClick()
                 ' Row 0 is the earlier game against the Owls, so the new game is row 1.
                 Assert.Equal("Eagles", frm.dgvGames.Rows(1).Cells("Played_Against").Value)
                 AssertNoErrorDialog()
             End Sub)
        Assert.Equal(2, DialogsNamed("MessageBoxForm|Missing Data Values|Please enter an opponent.").Count)
        Dim rowGame = Query("SELECT * FROM Games").AsEnumerable().Single(Function(r) r("Played_Against") = "Eagles")
        Assert.Equal(iSeasonID, rowGame("Season_ID"))
        Assert.Equal(2, rowGame("Game_Number"))
        ' Game_Date is stored as day-month-year text. The unchecked home box is stored as 0.
        Assert.Equal("01-Nov-2026", rowGame("Game_Date"))
        Assert.Equal(0, rowGame("Our_Team_Is_Home"))
    End Sub

    <Fact>
    Public Sub GameResultsSavesPeriodStatsAndMainWindowCountsThem()
        Dim iSeasonID = AddSeason(AddTeam("Hawks"), "Winter", 2)
        AddPlayer(iSeasonID, "Amy", "Adams", 4)
        Dim iPoints = StatTypeID(StatField.points)
        Dim iGameID = AddGame(iSeasonID, 1, #11/1/2026#, "Eagles")
        ' A second game where the opponent scores 5 and the Hawks score nothing becomes the loss.
        Call New clsStats().InsertStatForOpponent(AddGame(iSeasonID, 2, #11/8/2026#, "Jays"), 1, iPoints, 5)
        Answer = Function(dlg As Form)
                     If Not TypeOf dlg Is frmGameResults Then Return False
                     Dim frmResults = CType(dlg, frmGameResults)
                     Dim grid = Function(tabs As TabControl, sTab As String) tabs.TabPages(sTab).Controls.OfType(Of DataGridView)().Single()
                     ' Each period has its own tab and grid, and stat columns are named "stat"
                     ' followed by the type ID.
                     grid(frmResults.tabctrlPlayerResults, "tabPlayPeriod1").Rows(0).Cells("stat" & iPoints).Value = "6"
                     grid(frmResults.tabctrlPlayerResults, "tabPlayPeriod2").Rows(0).Cells("stat" & iPoints).Value = "4"
                     grid(frmResults.tabctrlOpponentResults, "tabOppPeriod1").Rows(0).Cells("stat" & iPoints).Value = "8"
                     frmResults.cmdSave.PerformClick()
                     frmResults.Close()
                     Return True
                 End Function
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 ' Opening results for game 1 raises frmGameResults, which Answer fills in and
                 ' saves.
                 ClickGamesGridButton(frm, "cmdResults", 0)
                 ' Game 1 ends 10 to 8 and game 2 ends 0 to 5: one win and one loss. Points for
                 ' average 10/2 = 5, and points against average (8+5)/2 = 6.5.
                 Assert.Equal({"1", "1", "0", "5", "6.5"}, {frm.txtWon.Text, frm.txtLost.Text, frm.txtTied.Text, frm.txtPointsFor.Text, frm.txtPointsAgainst.Text})
                 AssertNoErrorDialog()
             End Sub)
        ' Stats are kept per period, not summed into one row.
        Assert.Equal({"Amy/1/points=6", "Amy/2/points=4", "opp/1/points=8"}, StatRows(iGameID))
    End Sub

    <Fact>
    Public Sub ImportedGameFileBecomesGameWithStatsOfRosterPlayers()
        Dim iSeasonID = AddSeason(AddTeam("Hawks"), "Winter")
        AddPlayer(iSeasonID, "Amy", "Adams", 4)
        AddPlayer(iSeasonID, "Bob", "Brown", 7)
        Dim sk As New clsScorekeeper With {.XML_File = Path.Combine(sDir, "import.xml")}
        sk.CreateGame("Hawks", "Eagles", #11/1/2026#)
        ' Points of 2 or 3 are expected to add a makes2 or makes3 row of 1 as well as the points
        ' row.
        sk.AddStatForPlayer(StatField.points, 4, 2, HomeOrVis.home, 1, "07:00")
        sk.AddStatForPlayer(StatField.points, 4, 3, HomeOrVis.home, 3, "05:00")
        sk.AddStatForPlayer(StatField.fouls, 7, 1, HomeOrVis.home, 2, "04:00")
        ' Player 99 is not on the roster, so no row is expected for this entry.
        sk.AddStatForPlayer(StatField.points, 99, 2, HomeOrVis.home, 1, "03:00")
        ' A visitor stat goes to the opponent, stored as "opp" with a null player.
        sk.AddStatForPlayer(StatField.points, 10, 2, HomeOrVis.visitor, 1, "02:00")
        sk.SaveGame()
        ' The Browse click opens a file dialog titled "Open", which the second branch answers
        ' before Import runs.
        Answer = Function(dlg As Form)
                     If TypeOf dlg Is frmImport Then
                         CType(dlg, frmImport).cmdBrowseXml.PerformClick()
                         CType(dlg, frmImport).cmdImport.PerformClick()
                         dlg.Close()
                         Return True
                     ElseIf dlg.Text = "Open" Then
                         ' Mono's file dialog: the file name box and its Open button.
                         dlg.Controls.OfType(Of ComboBox)().First(Function(cb) cb.DropDownStyle <> ComboBoxStyle.DropDownList AndAlso cb.GetType() Is GetType(ComboBox)).Text = sk.XML_File
                         FindButton(dlg, "Open").PerformClick()
                         Return True
                     End If
                     Return False
                 End Function
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 frm.cmdImportGame.PerformClick()
                 AssertNoErrorDialog()
             End Sub)
        Assert.Single(DialogsNamed("MessageBoxForm|Success|Game Imported!"))
        Dim rowGame = Query("SELECT * FROM Games").AsEnumerable().Single()
        ' As the season's first game, the imported game gets number 1, and its opponent is the
        ' visiting team.
        Assert.Equal({"Eagles", "1", "01-Nov-2026"}, {rowGame("Played_Against"), CStr(rowGame("Game_Number")), rowGame("Game_Date")})
        Assert.Equal({"Amy/1/makes2=1", "Amy/1/points=2", "Amy/3/makes3=1", "Amy/3/points=3", "Bob/2/fouls=1", "opp/1/makes2=1", "opp/1/points=2"}, StatRows(rowGame("Game_ID")))
    End Sub
End Class
