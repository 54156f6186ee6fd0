Imports System.IO

''' <summary>Tools > Edit Stat Types, Reports > Player Stats and the Help menu, opened from frmMain.</summary>
Public Class ReportAndEditFormTests
    Inherits UiTest

    ''' <summary>
    ''' Only columns with numeric names count as stats. Their header texts come back in the Columns
    ''' collection's order.
    ''' </summary>
    Private Shared Function StatHeaders(ByVal frm As frmMain) As List(Of String)
        Return frm.dgvPlayerTotals.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) IsNumeric(c.Name)).Select(Function(c) c.HeaderText).ToList()
    End Function

    ''' <summary>Edits the stat type grid as the user would, then saves and closes.</summary>
    Private Sub EditStatTypes(ByVal frm As frmMain, ByVal edit As Action(Of DataGridView))
        ' Answer must be set before the menu click, because the click opens the dialog.
        Answer = Function(dlg As Form)
                     If Not TypeOf dlg Is frmStatTypeEdit Then Return False
                     Dim frmEdit = CType(dlg, frmStatTypeEdit)
                     edit(frmEdit.dgvStatTypes)
                     ' The main grids are checked after this returns, so they must already reflect
                     ' the save.
                     frmEdit.cmdSave.PerformClick()
                     frmEdit.cmdClose.PerformClick()
                     Return True
                 End Function
        frm.EditStatTypesToolStripMenuItem.PerformClick()
    End Sub

    Private Shared Function StatRow(ByVal dgv As DataGridView, ByVal sStatType As String) As DataGridViewRow
        ' Matches the internal Stat_Type name, such as fouls, not the display name. Single throws
        ' if no row or several rows match.
        Return dgv.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("Stat_Type").Value) = sStatType)
    End Function

    <Fact>
    Public Sub RenamedAndReorderedStatTypeShowsInMainGrids()
        AddSeason(AddTeam("Hawks"), "Winter")
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 EditStatTypes(frm, Sub(dgv)
                                        ' Sort_Order 99 places fouls after the others, so PF must
                                        ' become the last stat column in both the player grid and
                                        ' the opponent averages grid.
                                        StatRow(dgv, "fouls").Cells("Display_Name").Value = "PF"
                                        StatRow(dgv, "fouls").Cells("Sort_Order").Value = 99
                                    End Sub)
                 Dim lstHeaders = StatHeaders(frm)
                 Assert.Equal("PF", lstHeaders.Last())
                 ' The old Fouls header must not remain beside the new one.
                 Assert.DoesNotContain("Fouls", lstHeaders)
                 Assert.Equal("PF", frm.dgvOppAvgs.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) IsNumeric(c.Name)).Last().HeaderText)
                 AssertNoErrorDialog()
             End Sub)
    End Sub

    <Fact>
    Public Sub InactiveStatTypeLeavesMainGridsAndComesBack()
        AddSeason(AddTeam("Hawks"), "Winter")
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 EditStatTypes(frm, Sub(dgv) StatRow(dgv, "steals").Cells("Is_Active").Value = False)
                 Assert.DoesNotContain("Steals", StatHeaders(frm))
                 ' All types active give 14 stat columns, steals off gives 13, and turning it back
                 ' on gives 14 again.
                 Assert.Equal(13, StatHeaders(frm).Count)
                 EditStatTypes(frm, Sub(dgv) StatRow(dgv, "steals").Cells("Is_Active").Value = True)
                 Assert.Contains("Steals", StatHeaders(frm))
                 Assert.Equal(14, StatHeaders(frm).Count)
             End Sub)
    End Sub

    <Fact>
    Public Sub BlankDisplayNameIsNotSavedAndUserIsTold()
        AddSeason(AddTeam("Hawks"), "Winter")
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 EditStatTypes(frm, Sub(dgv)
                                        ' One bad and one good edit in the same save: the blank
                                        ' name for blocks is refused and Blocks stays, while Ast
                                        ' for assists is saved.
                                        StatRow(dgv, "blocks").Cells("Display_Name").Value = ""
                                        StatRow(dgv, "assists").Cells("Display_Name").Value = "Ast"
                                    End Sub)
                 Dim lstHeaders = StatHeaders(frm)
                 Assert.Contains("Blocks", lstHeaders)
                 Assert.Contains("Ast", lstHeaders)
                 ' Assert.Single returns the one Missing Data Values dialog, whose text must name
                 ' the blocks row.
                 Assert.Contains("blocks", Assert.Single(DialogsNamed("MessageBoxForm|Missing Data Values")))
             End Sub)
    End Sub

    <Fact>
    Public Sub PlayerStatsAreThisTeamsOnly()
        Dim iHawks = AddTeam("Hawks")
        Dim iOwls = AddTeam("Owls")
        Dim iFall = AddSeason(iHawks, "Fall")
        Dim iSpring = AddSeason(iHawks, "Spring")
        Dim iEmpty = AddSeason(iHawks, "Summer")
        Dim iOwlSeason = AddSeason(iOwls, "Owl Season")
        ' Amy has one player ID with entries in Fall, Spring and the Owls' season. The later
        ' entries reuse iAmyID with empty names.
        Dim iAmyFall = AddPlayer(iFall, "Amy", "Adams", 4)
        Dim iAmyID = PlayerID("Amy")
        Dim iAmySpring = AddPlayer(iSpring, "", "", 5, iAmyID)
        Dim iAmyOwl = AddPlayer(iOwlSeason, "", "", 9, iAmyID)
        Dim iBobFall = AddPlayer(iFall, "Bob", "Brown", 7)
        ' Dee is only in Summer, which has no games.
        AddPlayer(iEmpty, "Dee", "Dunn", 8)
        Dim iPoints = StatTypeID(clsScorekeeper.StatField.points)
        Dim iFouls = StatTypeID(clsScorekeeper.StatField.fouls)
        Dim stat As New clsStats
        Dim iFallGame = AddGame(iFall, 1, #11/1/2026#, "Eagles")
        stat.InsertStatForOurTeam(iFallGame, 1, iAmyFall, iPoints, 4)
        stat.InsertStatForOurTeam(iFallGame, 1, iBobFall, iPoints, 3)
        stat.InsertStatForOurTeam(iFallGame, 1, iAmyFall, iFouls, 1)
        stat.InsertStatForOurTeam(AddGame(iSpring, 1, #3/1/2027#, "Eagles"), 1, iAmySpring, iPoints, 6)
        stat.InsertStatForOurTeam(AddGame(iSpring, 2, #3/8/2027#, "Jays"), 1, iAmySpring, iPoints, 2)
        ' Amy's 10 points for Owls must not count, since the report is opened with Hawks selected.
        stat.InsertStatForOurTeam(AddGame(iOwlSeason, 1, #3/1/2027#, "Crows"), 1, iAmyOwl, iPoints, 10)

        Dim dicShown As New Dictionary(Of String, List(Of String))
        Answer = Function(dlg As Form)
                     If Not TypeOf dlg Is frmPlayerStatRpt Then Return False
                     Dim frmRpt = CType(dlg, frmPlayerStatRpt)
                     For Each sName As String In {"Amy", "Dee"}
                         frmRpt.lstPlayers.SelectedValue = PlayerID(sName)
                         ' For each player the list holds the games count, the seasons joined by
                         ' commas, then one name=total/average entry per stat row.
                         Dim lst As New List(Of String) From {frmRpt.txtGames.Text, String.Join(",", frmRpt.lstSeasons.Items.Cast(Of String))}
                         For Each dgvRow As DataGridViewRow In frmRpt.dgvStats.Rows
                             lst.Add(dgvRow.Cells(0).Value & "=" & dgvRow.Cells(1).Value & "/" & dgvRow.Cells(2).Value)
                         Next
                         dicShown(sName) = lst
                     Next
                     frmRpt.cmdClose.PerformClick()
                     Return True
                 End Function
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 frm.cbTeams.SelectedValue = iHawks
                 frm.PlayerStatsToolStripMenuItem.PerformClick()
                 AssertNoErrorDialog()
             End Sub)
        Dim lstAmy = dicShown("Amy")
        ' Amy's Hawks games are one in Fall and two in Spring, so 3. Summer is not listed since
        ' she has no entry there, and Spring comes before Fall.
        Assert.Equal("3", lstAmy(0))
        Assert.Equal("Spring,Fall", lstAmy(1))
        ' Points are 4 + 6 + 2 = 12 over 3 games, so 4.0, and Bob's 3 in the Fall game is not
        ' added. Fouls are 1 over 3 games, about 0.33, shown as 0.3.
        Assert.Contains("Points=12/4.0", lstAmy)
        Assert.Contains("Fouls=1/0.3", lstAmy)
        ' Two leading entries plus 14 stat rows, the same count as the active stat types in the
        ' main grid.
        Assert.Equal(2 + 14, lstAmy.Count)
        Dim lstDee = dicShown("Dee")
        ' With no games the report shows 0 and an average of 0.0 rather than failing on the
        ' division.
        Assert.Equal("0", lstDee(0))
        Assert.Contains("Points=0/0.0", lstDee)
    End Sub

    <Fact>
    Public Sub AboutShowsTitleAndVersionFromAssembly()
        Dim sShown As String = ""
        Answer = Function(dlg As Form)
                     If Not TypeOf dlg Is frmAbout Then Return False
                     Dim frmAbt = CType(dlg, frmAbout)
                     ' Both labels are read before OK closes the form.
                     sShown = frmAbt.lblTitle.Text & "|" & frmAbt.lblVersion.Text
                     frmAbt.cmdOK.PerformClick()
                     Return True
                 End Function
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 frm.AboutBBallLineupsToolStripMenuItem.PerformClick()
             End Sub)
        Dim asmName = GetType(frmAbout).Assembly.GetName()
        ' The expected text is the assembly's Version as ToString writes it, after the word
        ' Version.
        Assert.Equal("Scorekeeper|Version " & asmName.Version.ToString(), sShown)
    End Sub

    <Fact>
    Public Sub HelpViewerOpensTheHelpPageFromTheProgramFolder()
        ' The help page path is expected under sDir, so the current directory is set there before
        ' frmMain opens.
        Directory.SetCurrentDirectory(sDir)
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 frm.HowDoIToolStripMenuItem.PerformClick()
                 Pump()
                 ' The help viewer is not answered as a dialog, so it is found among the open
                 ' forms after Pump.
                 Dim frmHelp = Application.OpenForms.OfType(Of frmHelpViewer)().Single()
                 ' The expected path is joined with a backslash, not through Path.Combine.
                 Assert.Equal(sDir & "\ScorekeeperHelp.htm", frmHelp.txtUrl.Text)
                 AssertNoErrorDialog()
             End Sub)
        ' The page file itself must exist in sDir and mention Backup / Restore.
        Assert.Contains("Backup / Restore", File.ReadAllText(Path.Combine(sDir, "ScorekeeperHelp.htm")))
    End Sub
End Class
