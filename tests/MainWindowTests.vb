Imports System.IO

''' <summary>frmMain after Tools > Backup / Restore.</summary>
Public Class MainWindowTests
    Inherits UiTest

    <Fact>
    Public Sub RestoreIntoEmptyProgramEnablesSeasons()
        ' The team and season are written first so the copied backup holds them.
        Dim iTeamID = AddTeam("Hawks")
        AddSeason(iTeamID, "Winter")
        Dim sBackupDir = Path.Combine(sDir, "backup")
        Directory.CreateDirectory(sBackupDir)
        ' The current database goes to the backup folder, then the clean one replaces it. frmMain
        ' therefore opens on the clean database with Seasons disabled.
        File.Copy(Path.Combine(sDir, "ScorekeeperDB.mdb"), Path.Combine(sBackupDir, "ScorekeeperDB.mdb"), True)
        File.Copy(Path.Combine(sDir, "ScorekeeperDB.clean"), Path.Combine(sDir, "ScorekeeperDB.mdb"), True)
        Directory.SetCurrentDirectory(sDir)

        Dim sSeasonsShown As String = ""
        ' One handler answers both dialogs in turn: the restore dialog, then the seasons dialog
        ' that cmdSeasons opens. Any other form returns False.
        Answer = Function(dlg As Form)
                     If TypeOf dlg Is frmBackup Then
                         CType(dlg, frmBackup).TabControl1.SelectedTab = CType(dlg, frmBackup).tabRestore
                         CType(dlg, frmBackup).txtRestoreFolder.Text = sBackupDir
                         ' Restore reads the backup folder from the text box. When the click
                         ' returns, frmMain must already have enabled both Seasons controls.
                         CType(dlg, frmBackup).cmdRestore.PerformClick()
                         Return True
                     ElseIf TypeOf dlg Is frmAddSeason Then
                         Dim frmSeason = CType(dlg, frmAddSeason)
                         ' Records the team shown and the text of every cell in every season row,
                         ' joined by commas. The assertions can then look for Hawks and Winter
                         ' without knowing the grid's columns.
                         sSeasonsShown = frmSeason.cbTeams.Text & ":" & String.Join(",", frmSeason.dgvSeasons.Rows.Cast(Of DataGridViewRow)().SelectMany(Function(r) r.Cells.Cast(Of DataGridViewCell)().Select(Function(c) CStr(c.Value))))
                         frmSeason.Close()
                         Return True
                     End If
                     Return False
                 End Function
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 ' Seasons starts disabled while the clean database is loaded.
                 Assert.False(frm.cmdSeasons.Enabled)
                 frm.BackupRestoreToolStripMenuItem.PerformClick()
                 Assert.True(frm.cmdSeasons.Enabled)
                 Assert.True(frm.SeasonsToolStripMenuItem.Enabled)
                 frm.cmdSeasons.PerformClick()
                 AssertNoErrorDialog()
             End Sub)
        ' The restored team is selected in the seasons dialog, and its season is listed.
        Assert.StartsWith("Hawks:", sSeasonsShown)
        Assert.Contains("Winter", sSeasonsShown)
    End Sub
End Class

''' <summary>frmMain's team list, between a team without a season and one with stats.</summary>
Public Class TeamSwitchTests
    Inherits UiTest

    <Fact>
    Public Sub BackFromTeamWithoutSeasonFillsOpponentGrids()
        ' Owls never gets a season; Hawks has two games with opponent points of 30 and 12.
        Dim iHawks = AddTeam("Hawks")
        Dim iOwls = AddTeam("Owls")
        Dim iSeasonID = AddSeason(iHawks, "Winter 2026")
        Dim iPoints = StatTypeID(clsScorekeeper.StatField.points)
        Dim stat As New clsStats
        stat.InsertStatForOpponent(AddGame(iSeasonID, 1, #11/1/2026#, "Eagles"), 1, iPoints, 30)
        stat.InsertStatForOpponent(AddGame(iSeasonID, 2, #11/8/2026#, "Jays"), 2, iPoints, 12)
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 frm.cbTeams.SelectedValue = iOwls
                 ' A team without a season leaves the opponent grids with no rows.
                 Assert.Equal(0, frm.dgvOppTotals.Rows.Count)
                 frm.cbTeams.SelectedValue = iHawks
                 ' Switching back must refill them: the total is 30 + 12 = 42, and the average is
                 ' 42 over 2 games = 21.
                 Assert.Equal("42", CStr(frm.dgvOppTotals.Rows(0).Cells(CStr(iPoints)).Value))
                 Assert.Equal("21", CStr(frm.dgvOppAvgs.Rows(0).Cells(CStr(iPoints)).Value))
                 AssertNoErrorDialog()
             End Sub)
        ' Besides showing no dialog, the program must log nothing to its Error_Log table during
        ' the switches.
        Assert.Equal(0, Query("SELECT * FROM Error_Log").Rows.Count)
    End Sub

    <Fact>
    Public Sub NextSeasonShowsNoOpponentStatOfThePreviousOne()
        Dim iHawks = AddTeam("Hawks")
        Dim iWinter = AddSeason(iHawks, "Winter 2026")
        Dim iSpring = AddSeason(iHawks, "Spring 2027")
        Dim iPoints = StatTypeID(clsScorekeeper.StatField.points)
        Dim iFouls = StatTypeID(clsScorekeeper.StatField.fouls)
        Dim stat As New clsStats
        Dim iGameID = AddGame(iWinter, 1, #11/1/2026#, "Eagles")
        ' Winter's game has 30 points and 6 fouls; Spring's game has only 12 points.
        stat.InsertStatForOpponent(iGameID, 1, iPoints, 30)
        stat.InsertStatForOpponent(iGameID, 1, iFouls, 6)
        stat.InsertStatForOpponent(AddGame(iSpring, 1, #3/1/2027#, "Jays"), 1, iPoints, 12)
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 frm.cbSeasons.SelectedValue = iWinter
                 Assert.Equal("6", CStr(frm.dgvOppTotals.Rows(0).Cells(CStr(iFouls)).Value))
                 frm.cbSeasons.SelectedValue = iSpring
                 Assert.Equal("12", CStr(frm.dgvOppTotals.Rows(0).Cells(CStr(iPoints)).Value))
                 ' Spring has no fouls, so both the total and the average must read 0 rather than
                 ' keep Winter's 6.
                 Assert.Equal("0", CStr(frm.dgvOppTotals.Rows(0).Cells(CStr(iFouls)).Value))
                 Assert.Equal("0", CStr(frm.dgvOppAvgs.Rows(0).Cells(CStr(iFouls)).Value))
             End Sub)
    End Sub
End Class
