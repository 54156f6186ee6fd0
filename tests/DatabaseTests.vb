''' <summary>The database through the program's classes, and the Jet forms that the stand-in reads.</summary>
Public Class DatabaseTests
    Inherits UiTest

    <Fact>
    Public Sub TeamSeasonPlayersGameAndStatsReadBack()
        ' Each helper returns the new row's ID, which is then passed to the next helper.
        Dim iTeamID = AddTeam("Hawks")
        Dim iSeasonID = AddSeason(iTeamID, "Winter")
        Dim iAmyID = AddPlayer(iSeasonID, "Amy", "Adams", 4)
        Dim iGameID = AddGame(iSeasonID, 1, #12/15/2026#, "Eagles")
        Dim stat As New clsStats
        ' Amy scores 6 and 3 in two periods and the opponent scores 5, so the game totals are 9
        ' and 5.
        stat.InsertStatForOurTeam(iGameID, 1, iAmyID, StatTypeID(clsScorekeeper.StatField.points), 6)
        stat.InsertStatForOurTeam(iGameID, 2, iAmyID, StatTypeID(clsScorekeeper.StatField.points), 3)
        stat.InsertStatForOpponent(iGameID, 1, StatTypeID(clsScorekeeper.StatField.points), 5)

        stat.Game_ID = iGameID
        Assert.Equal(9, stat.GetStatForGameID(True, "points"))
        Assert.Equal(5, stat.GetStatForGameID(False, "points"))
        stat.Season_ID = iSeasonID
        ' There is only one game in the season, so the season total equals the game total of 9.
        Assert.Equal(9, stat.GetStatTotalForSeason("points", True))
        Dim game As New clsGames
        ' Without an argument the count covers every game; with a season ID it covers only that
        ' season. Both are 1 here.
        Assert.Equal(1, game.GetTotalGameCount())
        Assert.Equal(1, game.GetTotalGameCount(iSeasonID))
        game.Season_ID = iSeasonID
        ' & joins strings and Format gives Access's date format.
        Assert.Equal("1 - 12/15/2026 - Eagles", game.GetGamesForSeason().Rows(0)("GameInfo"))
        ' The date comes back as a date.
        game.Game_ID = iGameID
        game.GetGameForGameID()
        Assert.Equal(#12/15/2026#, game.Game_Date)
        ' + between strings joins them.
        Dim player As New clsPlayers
        player.Season_ID = iSeasonID
        ' Player_Full_Name joins the first and last names with a space, using + between strings.
        Assert.Equal("Amy Adams", player.GetPlayersForSeasonID().Rows(0)("Player_Full_Name"))
        Assert.Equal(1, player.GetPlayerCountForSeasonID())
    End Sub

    <Fact>
    Public Sub ErrorLogRowIsReadByErrorDialog()
        ' InsertError returns the new Error_ID, which must be positive.
        Dim iErrorID = New clsErrorHandler().InsertError("frmTest.Handler->broken")
        Assert.True(iErrorID > 0)
        ' Format('15-Dec-2026', 'dd-mmm-yyyy') gives the date back as the program wrote it.
        Assert.Equal(Format(Today, "dd-MMM-yyyy"), Query("SELECT Error_Date FROM Error_Log WHERE Error_ID = " & iErrorID).Rows(0)(0))
        OnUi(Sub()
                 Dim dlg As New frmErrorDialog
                 dlg.Error_ID = iErrorID
                 dlg.ErrorMsg = "Could not load form."
                 dlg.Show()
                 ' Show details must fill txtErrorDetail with the logged text: both the location
                 ' prefix and the message.
                 dlg.cmdShowDetails.PerformClick()
                 Assert.Contains("frmTest.Handler->", dlg.txtErrorDetail.Text)
                 Assert.Contains("broken", dlg.txtErrorDetail.Text)
             End Sub)
    End Sub

    <Fact>
    Public Sub DrillTablesAreCreatedWhenTheLibraryFirstOpens()
        Dim drill As New clsDrills
        ' The drill tables do not exist before frmDrillSelect is shown; showing it is what creates
        ' them.
        Assert.False(drill.DrillTablesExist())
        OnUi(Sub()
                 Dim frm As New frmDrillSelect
                 frm.Show()
                 Pump()
                 AssertNoErrorDialog()
             End Sub)
        Assert.True(drill.DrillTablesExist())
        ' COUNTER columns number the rows; text compares without regard to case.
        Dim iShooting = drill.AddDrillType("Shooting")
        Dim iPassing = drill.AddDrillType("Passing")
        ' COUNTER columns become INTEGER keys, so two inserts in a row get consecutive IDs.
        Assert.True(iShooting > 0 AndAlso iPassing = iShooting + 1)
        ' A lowercase lookup still finds "Shooting" because text columns compare without regard to
        ' case.
        Assert.Equal(iShooting, drill.GetDrillTypeID("shooting"))
    End Sub

    <Fact>
    Public Sub StatTypeActiveFlagIsWrittenAsYesNo()
        Dim stat As New clsStats
        Dim iFoulsID = StatTypeID(clsScorekeeper.StatField.fouls)
        ' False must be written as 0 and True as -1, Jet's Yes/No values. Once inactive, the type
        ' drops out of GetStatTypes(True).
        Assert.True(stat.UpdateStatType(iFoulsID, "Fouls", False))
        Assert.Equal(0, CInt(Query("SELECT Is_Active FROM Stat_Types WHERE Stat_Type_ID = " & iFoulsID).Rows(0)(0)))
        Assert.DoesNotContain("fouls", stat.GetStatTypes(True).AsEnumerable().Select(Function(r) CStr(r("Stat_Type"))))
        Assert.True(stat.UpdateStatType(iFoulsID, "Fouls", True))
        Assert.Equal(-1, CInt(Query("SELECT Is_Active FROM Stat_Types WHERE Stat_Type_ID = " & iFoulsID).Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub ComboBoxSelectsByIntegerIDAndNamesSortWithoutCase()
        Dim iTeamID = AddTeam("Hawks")
        Dim iSeasonID = AddSeason(iTeamID, "Winter")
        AddPlayer(iSeasonID, "Zed", "Z", 1)
        AddPlayer(iSeasonID, "bob", "B", 2)
        AddPlayer(iSeasonID, "Alice", "A", 3)
        Dim player As New clsPlayers
        player.Season_ID = iSeasonID
        ' With a case-sensitive order, "bob" would sort after "Zed", since uppercase letters sort
        ' first. Without case the order is Alice, bob, Zed.
        Assert.Equal(New String() {"Alice", "bob", "Zed"}, player.GetPlayersForSeasonID().AsEnumerable().Select(Function(r) CStr(r("Player_Name"))).ToArray())
        ' Player_ID must be Integer, not Long, so it matches the Integer IDs the program compares
        ' it with.
        Assert.Equal(GetType(Integer), player.GetPlayersForSeasonID().Columns("Player_ID").DataType)
        OnUi(Sub()
                 Dim frm As New Form
                 Dim cb As New ComboBox
                 frm.Controls.Add(cb)
                 frm.Show()
                 ' A second team is added so the combo box has two items to choose between. The
                 ' boxed Integer iTeamID only selects an item whose value is also an Integer.
                 AddTeam("Eagles")
                 Call New clsScoreKeepUtilLib().FillTeamsComboBox(cb)
                 cb.SelectedValue = iTeamID
                 Assert.Equal("Hawks", cb.Text)
             End Sub)
    End Sub
End Class
