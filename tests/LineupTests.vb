Imports System.Reflection

''' <summary>Set Lineups as the games grid's Lineups button opens it, one ctrlLineups per period.</summary>
Public Class LineupTests
    Inherits UiTest

    ''' <summary>
    ''' xUnit runs the constructor once per test, so each test starts from the same team, two
    ''' formations, three players and one game.
    ''' </summary>
    Private iSeasonID As Integer
    Private iGameID As Integer
    Private iZoneID As Integer
    Private iBoxID As Integer

    Public Sub New()
        iSeasonID = AddSeason(AddTeam("Hawks"), "Winter")
        ' Zone has Center on block 3 and Guard on block 13; Box has Center on 3 and Wing on 8. A
        ' drop on 13 saves as Zone.Guard, and a drop on 8 as Box.Wing.
        iZoneID = AddScheme(iSeasonID, "Zone", {3, 13}, {"Center", "Guard"})
        iBoxID = AddScheme(iSeasonID, "Box", {3, 8}, {"Center", "Wing"})
        For Each sName As String In {"Amy", "Bob", "Cal"}
            ' First and last name are both the given name, and the number is its length, 3 for
            ' each player.
            AddPlayer(iSeasonID, sName, sName, sName.Length)
        Next
        iGameID = AddGame(iSeasonID, 1, #11/1/2026#, "Eagles")
    End Sub

    ''' <summary>Opens Set Lineups from the games grid and runs the steps on its first period.</summary>
    Private Sub WithLineups(ByVal steps As Action(Of frmSetLineups, ctrlLineups))
        Answer = Function(dlg As Form)
                     If Not TypeOf dlg Is frmSetLineups Then Return False
                     Dim frmLineups = CType(dlg, frmSetLineups)
                     Pump()
                     ' Only the first period's page is used. Single throws unless that page holds
                     ' exactly one ctrlLineups.
                     steps(frmLineups, frmLineups.TabControl1.TabPages(0).Controls.OfType(Of ctrlLineups)().Single())
                     frmLineups.Close()
                     Return True
                 End Function
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 ' Row 0 of the games grid is the one game the constructor added.
                 ClickGamesGridButton(frm, "cmdLineups", 0)
                 AssertNoErrorDialog()
             End Sub)
    End Sub

    ''' <summary>The designer hides and disables Reset and nothing shows it; the tests show it to press it.</summary>
    Private Shared Sub PressReset(ByVal ctl As ctrlLineups)
        ctl.cmdReset.Visible = True
        ctl.cmdReset.Enabled = True
        ctl.cmdReset.PerformClick()
    End Sub

    ''' <summary>Drops a roster label onto a court cell, as the mouse does.</summary>
    Private Shared Sub Drop(ByVal ctl As ctrlLineups, ByVal sPlayer As String, ByVal iBlock As Integer)
        ' This takes the first label in the roster panel whose text is the player's name. First
        ' throws if there is none, so the player must still be on the roster.
        Dim lbl = ctl.pnlTeamPlayers.Controls.OfType(Of Label)().First(Function(l) l.Text = sPlayer)
        ' Block 3 means the control named Panel3, searched for through the court grid's nested
        ' controls.
        Dim pnl = ctl.tblFieldGrid.Controls.Find("Panel" & iBlock, True).Single()
        ' The DataObject carries the roster Label itself. OnDragDrop is protected, so it is
        ' invoked on the panel through reflection.
        Dim args As New DragEventArgs(New DataObject(lbl), 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move)
        GetType(Control).GetMethod("OnDragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pnl, {args})
    End Sub

    Private Function StoredLineup() As String()
        Return Query("SELECT Player_Name, Positions.Scheme_ID, Position_Name FROM Player_Positions, Players, Positions " &
                     "WHERE Player_Positions.Player_ID = Players.Player_ID AND Player_Positions.Position_ID = Positions.Position_ID " &
                     "AND Game_ID = " & iGameID & " AND Period_Number = 1 ORDER BY Player_Name").AsEnumerable() _
            .Select(Function(r) CStr(r(0) & "@" & If(CInt(r(1)) = iZoneID, "Zone", "Box") & "." & r(2))).ToArray()
    End Function

    <Fact>
    Public Sub ResetShowsSavedLineupOnceAndDropsStillWork()
        WithLineups(Sub(frm, ctl)
                        Drop(ctl, "Amy", 3)
                        Drop(ctl, "Cal", 13)
                        ctl.cmdSavePositions.PerformClick()
                        ' After the save, Reset must reload the saved lineup: each player once on
                        ' the roster, and Amy back on block 3.
                        PressReset(ctl)
                        Assert.Equal(New String() {"Amy", "Bob", "Cal"}, ctl.pnlTeamPlayers.Controls.OfType(Of Label)().Select(Function(l) l.Text).OrderBy(Function(s) s).ToArray())
                        Assert.Equal("Amy", ctl.Label3.Text)
                        ' A right-button press on the block 13 label clears Cal from it. The
                        ' stored lineup below has no Cal and has Bob in Guard, so drops still work
                        ' after Reset.
                        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance) _
                            .Invoke(ctl.Label13, {New MouseEventArgs(MouseButtons.Right, 1, 1, 1, 0)})
                        Drop(ctl, "Bob", 13)
                        ctl.cmdSavePositions.PerformClick()
                    End Sub)
        Assert.Equal(New String() {"Amy@Zone.Center", "Bob@Zone.Guard"}, StoredLineup())
    End Sub

    <Fact>
    Public Sub CountGridAfterResetMatchesSavedLineup()
        Dim lstCounts As New List(Of String)
        WithLineups(Sub(frm, ctl)
                        ' Amy at Center is saved but Bob's drop on Guard is not, so Reset must
                        ' bring the counts back to the saved lineup.
                        Drop(ctl, "Amy", 3)
                        ctl.cmdSavePositions.PerformClick()
                        Drop(ctl, "Bob", 13)
                        PressReset(ctl)
                        ' Each entry reads name:Center/Guard/Out, with blanks where a count is
                        ' empty. Every row adds up to 4, so Amy:1//3 means one period at Center
                        ' and three out.
                        For Each dgvRow As DataGridViewRow In frm.dgvPositions.Rows
                            lstCounts.Add(dgvRow.Cells("Player_Name").Value & ":" & dgvRow.Cells("Center").Value.ToString() & "/" &
                                          dgvRow.Cells("Guard").Value.ToString() & "/" & dgvRow.Cells("Out").Value.ToString())
                        Next
                    End Sub)
        Assert.Equal(New String() {"Amy:1//3", "Bob://4", "Cal://4"}, lstCounts.ToArray())
    End Sub

    <Fact>
    Public Sub ChangingFormationPutsPlayersOutAndSavesOnlyItsPositions()
        WithLineups(Sub(frm, ctl)
                        Drop(ctl, "Amy", 3)
                        Drop(ctl, "Cal", 13)
                        ' Switching to Box takes Amy and Cal off the court, so every player shows
                        ' 4 in Out.
                        ctl.cbSchemes.SelectedValue = iBoxID
                        Assert.Equal(New String() {"4", "4", "4"}, frm.dgvPositions.Rows.Cast(Of DataGridViewRow)() _
                            .Select(Function(r) r.Cells("Out").Value.ToString()).ToArray())
                        ctl.cmdSavePositions.PerformClick()
                        ' Saving with nobody placed stores nothing, not the Zone placements made
                        ' before the switch.
                        Assert.Empty(StoredLineup())
                        Drop(ctl, "Cal", 8)
                        ctl.cmdSavePositions.PerformClick()
                    End Sub)
        Assert.Equal(New String() {"Cal@Box.Wing"}, StoredLineup())
        ' A saved lineup opens on its own formation with its placements.
        WithLineups(Sub(frm, ctl)
                        Assert.Equal(iBoxID, CInt(ctl.cbSchemes.SelectedValue))
                        Assert.Equal("Cal", ctl.Label8.Text)
                    End Sub)
    End Sub
End Class
