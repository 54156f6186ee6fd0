' Keeps the form's display in step with the game data held in sk. It rebuilds the play-by-play
' grid from the points history of an opened game, fills the home and visitor team stat labels, and
' fills the selected-player labels for the chosen side. Menu and event handlers save the game, run
' a modal correction dialog that hands back sk, open a modeless player-stats window that asks for
' refreshes through an event, and reload custom colors. Display helpers wrap any failure in a new
' exception prefixed with their own name and rethrow, so nested calls build a path such as
' "ShowTeamStats->ShowTeamPts->...". The handlers catch instead and report through
' clsErrorHandler.InsertError and notify.ErrorNotification.
Partial Public Class frmSimpleScorekeeper
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Replays the points history in order, keeping a running score per side so each grid row shows
    ''' the score as it stood right after that play.
    ''' </summary>
    Private Sub LoadStatsForOpenedGame()
        Try
            Dim drPlay As DataRow
            Dim t As DateTime
            Dim dt As DataTable
            Dim drRow As DataRow
            Dim iHomePts As Integer
            Dim iVisPts As Integer
            Dim bIsHome As Boolean
            Dim strStatDesc As String

            strStatDesc = ""
            iHomePts = 0
            iVisPts = 0
            bIsHome = True

            ' Clearing first means the grid shows only this game's history, even if plays were
            ' already listed.
            dtblPlays.Rows.Clear()

            ' Only points rows are read, so fouls, rebounds and other stats never appear in this
            ' replayed list.
            dt = sk.GetStatHistory(clsScorekeeper.StatField.points)
            For Each drRow In dt.Rows
                ' StatVal is compared as text, so only "1", "2" and "3" get a description. Any
                ' other value leaves the description empty but is still added to the score below.
                Select Case drRow("StatVal").ToString
                    Case "3"
                        strStatDesc = "Made 3pt"
                    Case "2"
                        strStatDesc = "Made 2pt"
                    Case "1"
                        strStatDesc = "Made FT"
                    Case Else
                        strStatDesc = ""
                End Select

                ' IsHome and StatVal are used without explicit conversion and rely on late
                ' binding. A null in either column would fail here and surface through the wrapped
                ' exception.
                If drRow("IsHome") = True Then
                    iHomePts = iHomePts + drRow("StatVal")
                    bIsHome = True
                Else
                    iVisPts = iVisPts + drRow("StatVal")
                    bIsHome = False
                End If

                t = New DateTime(drRow("Time"))
                drPlay = dtblPlays.NewRow
                ' Example: home scores 2, visitor 3, then home 1 gives rows reading "Score:2-0",
                ' "Score:2-3" and "Score:3-3". Home is always written first, whichever side
                ' scored.
                drPlay("Play") = "Player:" & drRow("PlayerNumber") & " - " & strStatDesc & " - Score:" & iHomePts & "-" & iVisPts & "  " & drRow("GameTime")
                ' Inserting at index 0 puts the latest play at the top, so after the loop the
                ' first row shows the final score.
                dtblPlays.Rows.InsertAt(drPlay, 0)
                dgvLastPlays.DataSource = dtblPlays
                ' Row 0 is the play just inserted, so its text takes the color of the side that
                ' scored it.
                dgvLastPlays.Rows.Item(0).DefaultCellStyle.ForeColor = IIf(bIsHome, cust.HomeColor, cust.VisitorColor)
            Next
        Catch ex As Exception
            ' Keeps the original exception as the inner exception while adding this method's name
            ' to the message.
            Throw New Exception("LoadStatsForOpenedGame->" + ex.Message, ex)
        End Try
    End Sub


    ''' <summary>
    ''' The confirmation box appears only when sk.SaveGame returns without throwing. Any exception
    ''' skips it and is logged and reported instead.
    ''' </summary>
    Private Sub SaveGameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveGameToolStripMenuItem.Click
        Try
            sk.SaveGame()
            MsgBox("Game Saved!")
        Catch ex As Exception
            Dim mobjErrh As New clsErrorHandler
            notify.ErrorNotification("Could not save the game.", mobjErrh.InsertError("frmSimpleScorekeeper.SaveGameToolStripMenuItem_Click->" + ex.Message), "Program Error")
        End Try
    End Sub


    Private Sub CorrectStatsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CorrectStatsToolStripMenuItem.Click
        Try
            'correct stats trumps
            'so there is an adjustment to balance

            Dim frmCorrectStats As New frmCorrectStats

            ' The dialog works on the same sk reference that this form holds.
            frmCorrectStats.ScoreKeeperClass = sk
            ' Cancelling leaves this form's labels and play list untouched.
            If frmCorrectStats.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Taking the dialog's ScoreKeeperClass back means any object the dialog put there
                ' becomes the form's current data for all later displays.
                sk = frmCorrectStats.ScoreKeeperClass
                ShowTeamStats()
                ' Appends a marker row with a value of 0 and home flag True to the play list, so
                ' the correction shows up among the plays.
                AddStatToDatatable("Stat Adjustment", 0, True)
            End If

        Catch ex As Exception
            Dim mobjErrh As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", mobjErrh.InsertError("frmSimpleScorekeeper.CorrectStatsToolStripMenuItem_Click->" + ex.Message), "Program Error")
        End Try
    End Sub


    ''' <summary>
    ''' A new window is created on each click, and the field always points at the newest one.
    ''' </summary>
    Private Sub ViewStatsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewStatsToolStripMenuItem.Click
        Try
            ' Because RefreshRequested handles an event of frmPlayerStats, assigning this field
            ' moves that event hookup to the new window.
            frmPlayerStats = New frmPlayerStats
            frmPlayerStats.ScoreKeeperClass = sk
            ' Show is modeless, so scoring continues while the window stays open and may later
            ' raise RefreshRequested.
            frmPlayerStats.Show()
        Catch ex As Exception
            Dim mobjErrh As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", mobjErrh.InsertError("frmSimpleScorekeeper.ViewStatsToolStripMenuItem_Click->" + ex.Message), "Program Error")
        End Try
    End Sub


    ''' <summary>
    ''' Hands the window the current sk before reloading. sk may have been replaced by the
    ''' correction dialog since the window opened.
    ''' </summary>
    Private Sub RefreshRequested() Handles frmPlayerStats.RefreshRequested
        Try
            frmPlayerStats.ScoreKeeperClass = sk
            frmPlayerStats.LoadStats()
        Catch ex As Exception
            Dim mobjErrh As New clsErrorHandler
            notify.ErrorNotification("Could not refresh stats.", mobjErrh.InsertError("frmSimpleScorekeeper.RefreshRequested->" + ex.Message), "Program Error")
        End Try
    End Sub


    ''' <summary>
    ''' Colors are re-read only after the customization dialog returns OK.
    ''' </summary>
    Private Sub CustomizeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomizeToolStripMenuItem.Click
        Try
            Dim frmCustomColors As New frmCustomColors

            If frmCustomColors.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' cust.GetColors runs before the colors are used so the new values are picked up.
                ' Selected-player labels keep their old ForeColor until their Show methods run
                ' again.
                cust.GetColors()
                Me.BackColor = cust.FormBackColor()
                SetTeamLabelColors()
            End If

        Catch ex As Exception
            Dim mobjErrh As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", mobjErrh.InsertError("frmSimpleScorekeeper.CustomizeToolStripMenuItem_Click->" + ex.Message), "Program Error")
        End Try
    End Sub


    ''' <summary>
    ''' Shows points for the selected player on one side: iSelHomePlayer when bIsHomeStat is True,
    ''' otherwise iSelVisPlayer. The other ShowSelPlayer methods follow the same pattern for their
    ''' own stat.
    ''' </summary>
    Private Sub ShowSelPlayerPts(ByVal bIsHomeStat As Boolean)
        'shows the stat for currently selected pllayer
        Try
            If bIsHomeStat Then
                lblSelPlayerPts.Text = "Points: " + sk.GetPlayerStat(clsScorekeeper.StatField.points, iSelHomePlayer, clsScorekeeper.HomeOrVis.home).ToString
            Else
                lblSelPlayerPts.Text = "Points: " + sk.GetPlayerStat(clsScorekeeper.StatField.points, iSelVisPlayer, clsScorekeeper.HomeOrVis.visitor).ToString
            End If
            ' IIf evaluates both colors and returns an Object, which is converted when assigned to
            ' ForeColor.
            lblSelPlayerPts.ForeColor = IIf(bIsHomeStat, cust.HomeColor, cust.VisitorColor)
        Catch ex As Exception
            Throw New Exception("ShowSelPlayerPts->" + ex.Message, ex)
        End Try
    End Sub


    Private Sub ShowSelPlayerFouls(ByVal bIsHomeStat As Boolean)
        'shows the stat for currently selected pllayer
        Try
            If bIsHomeStat Then
                lblSelPlayerFouls.Text = "Fouls: " + sk.GetPlayerStat(clsScorekeeper.StatField.fouls, iSelHomePlayer, clsScorekeeper.HomeOrVis.home).ToString
            Else
                lblSelPlayerFouls.Text = "Fouls: " + sk.GetPlayerStat(clsScorekeeper.StatField.fouls, iSelVisPlayer, clsScorekeeper.HomeOrVis.visitor).ToString
            End If
            lblSelPlayerFouls.ForeColor = IIf(bIsHomeStat, cust.HomeColor, cust.VisitorColor)
        Catch ex As Exception
            Throw New Exception("ShowSelPlayerFouls->" + ex.Message, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Shots counts shots2 plus shots3 only. Free throws (shots1) go to a separate label in
    ''' ShowSelPlayerFoulShots.
    ''' </summary>
    Private Sub ShowSelPlayerShots(ByVal bIsHomeStat As Boolean)
        'given a player number the stat is displayed
        Try

            Dim idx As Integer
            Dim shots As Integer
            Dim HomeVis As clsScorekeeper.HomeOrVis
            shots = 0
            idx = -1

            ' IIf returns an Object that is converted to Integer and to the HomeOrVis enum through
            ' late binding, so both lookups below use the same player and side.
            idx = IIf(bIsHomeStat, iSelHomePlayer, iSelVisPlayer)
            HomeVis = IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor)
            ' Example: 4 two-point and 2 three-point entries give "Shots: 6".
            shots = sk.GetPlayerStat(clsScorekeeper.StatField.shots2, idx, HomeVis) + _
                    sk.GetPlayerStat(clsScorekeeper.StatField.shots3, idx, HomeVis)

            If bIsHomeStat Then
                lblSelPlayerShots.Text = "Shots: " + shots.ToString
            Else
                lblSelPlayerShots.Text = "Shots: " + shots.ToString
            End If

            lblSelPlayerShots.ForeColor = IIf(bIsHomeStat, cust.HomeColor, cust.VisitorColor)

        Catch ex As Exception
            Throw New Exception("ShowSelPlayerShots->" + ex.Message, ex)
        End Try
    End Sub


    Private Sub ShowSelPlayerFoulShots(ByVal bIsHomeStat As Boolean)
        'shows the stat for currently selected pllayer
        Try
            If bIsHomeStat Then
                lblSelPlayerFT.Text = "Foul Shots: " + sk.GetPlayerStat(clsScorekeeper.StatField.shots1, iSelHomePlayer, clsScorekeeper.HomeOrVis.home).ToString
            Else
                lblSelPlayerFT.Text = "Foul Shots: " + sk.GetPlayerStat(clsScorekeeper.StatField.shots1, iSelVisPlayer, clsScorekeeper.HomeOrVis.visitor).ToString
            End If
            lblSelPlayerFT.ForeColor = IIf(bIsHomeStat, cust.HomeColor, cust.VisitorColor)
        Catch ex As Exception
            Throw New Exception("ShowSelPlayerFoulShots->" + ex.Message, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Rebounds combine defensive and offensive counts for the selected player into a single label.
    ''' </summary>
    Private Sub ShowSelPlayerRebounds(ByVal bIsHomeStat As Boolean)
        'given a player number the stat is displayed
        Try
            Dim idx As Integer
            Dim rebs As Integer
            Dim HomeVis As clsScorekeeper.HomeOrVis

            rebs = 0
            idx = -1
            idx = IIf(bIsHomeStat, iSelHomePlayer, iSelVisPlayer)
            HomeVis = IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor)
            ' Example: 5 defensive and 3 offensive give "Rebounds: 8".
            rebs = sk.GetPlayerStat(clsScorekeeper.StatField.drebounds, idx, HomeVis) + _
                   sk.GetPlayerStat(clsScorekeeper.StatField.orebounds, idx, HomeVis)
            lblSelPlayerRebs.Text = "Rebounds: " + rebs.ToString
            lblSelPlayerRebs.ForeColor = IIf(bIsHomeStat, cust.HomeColor, cust.VisitorColor)

        Catch ex As Exception
            Throw New Exception("ShowSelPlayerRebounds->" + ex.Message, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Uses the same side-selection pattern as ShowSelPlayerPts, here applied to assists.
    ''' </summary>
    Private Sub ShowSelPlayerAssists(ByVal bIsHomeStat As Boolean)
        'shows the stat for currently selected pllayer
        Try
            If bIsHomeStat Then
                lblSelPlayerAssists.Text = "Assists: " + sk.GetPlayerStat(clsScorekeeper.StatField.assists, iSelHomePlayer, clsScorekeeper.HomeOrVis.home).ToString
            Else
                lblSelPlayerAssists.Text = "Assists: " + sk.GetPlayerStat(clsScorekeeper.StatField.assists, iSelVisPlayer, clsScorekeeper.HomeOrVis.visitor).ToString
            End If
            lblSelPlayerAssists.ForeColor = IIf(bIsHomeStat, cust.HomeColor, cust.VisitorColor)
        Catch ex As Exception
            Throw New Exception("ShowSelPlayerAssists->" + ex.Message, ex)
        End Try
    End Sub


    Private Sub ShowSelPlayerBlocks(ByVal bIsHomeStat As Boolean)
        'shows the stat for currently selected pllayer
        Try
            If bIsHomeStat Then
                lblSelPlayerBlocks.Text = "Blocks: " + sk.GetPlayerStat(clsScorekeeper.StatField.blocks, iSelHomePlayer, clsScorekeeper.HomeOrVis.home).ToString
            Else
                lblSelPlayerBlocks.Text = "Blocks: " + sk.GetPlayerStat(clsScorekeeper.StatField.blocks, iSelVisPlayer, clsScorekeeper.HomeOrVis.visitor).ToString
            End If
            lblSelPlayerBlocks.ForeColor = IIf(bIsHomeStat, cust.HomeColor, cust.VisitorColor)
        Catch ex As Exception
            Throw New Exception("ShowSelPlayerBlocks->" + ex.Message, ex)
        End Try
    End Sub


    Private Sub ShowSelPlayerSteals(ByVal bIsHomeStat As Boolean)
        'shows the stat for currently selected pllayer
        Try
            If bIsHomeStat Then
                lblSelPlayerSteals.Text = "Steals: " + sk.GetPlayerStat(clsScorekeeper.StatField.steals, iSelHomePlayer, clsScorekeeper.HomeOrVis.home).ToString
            Else
                lblSelPlayerSteals.Text = "Steals: " + sk.GetPlayerStat(clsScorekeeper.StatField.steals, iSelVisPlayer, clsScorekeeper.HomeOrVis.visitor).ToString
            End If
            lblSelPlayerSteals.ForeColor = IIf(bIsHomeStat, cust.HomeColor, cust.VisitorColor)

        Catch ex As Exception
            Throw New Exception("ShowSelPlayerSteals->" + ex.Message, ex)
        End Try
    End Sub


    Private Sub ShowSelPlayerTurnovers(ByVal bIsHomeStat As Boolean)
        'shows the stat for currently selected pllayer
        Try
            If bIsHomeStat Then
                lblSelPlayerTO.Text = "Turnovers: " + sk.GetPlayerStat(clsScorekeeper.StatField.turnovers, iSelHomePlayer, clsScorekeeper.HomeOrVis.home).ToString
            Else
                lblSelPlayerTO.Text = "Turnovers: " + sk.GetPlayerStat(clsScorekeeper.StatField.turnovers, iSelVisPlayer, clsScorekeeper.HomeOrVis.visitor).ToString
            End If
            lblSelPlayerTO.ForeColor = IIf(bIsHomeStat, cust.HomeColor, cust.VisitorColor)
        Catch ex As Exception
            Throw New Exception("ShowSelPlayerTurnovers->" + ex.Message, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Refreshes every team label for both sides. The first helper that throws stops the rest, so
    ''' labels after it keep their old text.
    ''' </summary>
    Private Sub ShowTeamStats()
        Try
            ShowTeamPts(lblHomePts, True)
            ShowTeamPts(lblVisPts, False)
            ShowTeamFouls(lblHomeFouls, True)
            ShowTeamFouls(lblVisFouls, False)
            ShowTeamShots(lblHomeShots, True)
            ShowTeamShots(lblVisShots, False)
            ShowTeamRebounds(lblHomeRebs, True)
            ShowTeamRebounds(lblVisRebs, False)
            ShowTeamAssists(lblHomeAssists, True)
            ShowTeamAssists(lblVisAssists, False)
            ShowTeamBlocks(lblHomeBlocks, True)
            ShowTeamBlocks(lblVisBlocks, False)
            ShowTeamSteals(lblHomeSteals, True)
            ShowTeamSteals(lblVisSteals, False)
            ShowTeamFoulShots(lblHomeShots1, True)
            ShowTeamFoulShots(lblVisShots1, False)
            ShowTeamTurnovers(lblHomeTurnovers, True)
            ShowTeamTurnovers(lblVisTurnovers, False)
        Catch ex As Exception
            Throw New Exception("ShowTeamStats->" + ex.Message, ex)
        End Try
    End Sub


    ''' <summary>
    ''' The team total for the side goes straight into Text, converted from whatever GetTeamStat
    ''' returns.
    ''' </summary>
    Private Sub ShowTeamPts(ByRef lbl As Label, ByVal bIsHomeStat As Boolean)
        Try
            lbl.Text = sk.GetTeamStat(clsScorekeeper.StatField.points, IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor))
        Catch ex As Exception
            Throw New Exception("ShowTeamPts->" + ex.Message, ex)
        End Try
    End Sub


    Private Sub ShowTeamFouls(ByRef lbl As Label, ByVal bIsHomeStat As Boolean)
        Try
            lbl.Text = sk.GetTeamStat(clsScorekeeper.StatField.fouls, IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor))
        Catch ex As Exception
            Throw New Exception("ShowTeamFouls->" + ex.Message, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Combines the team's shots2 and shots3 values with +, matching the player shot label. shots1
    ''' is shown separately by ShowTeamFoulShots.
    ''' </summary>
    Private Sub ShowTeamShots(ByRef lbl As Label, ByVal bIsHomeStat As Boolean)
        Try
            lbl.Text = sk.GetTeamStat(clsScorekeeper.StatField.shots2, IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor)) + _
                     sk.GetTeamStat(clsScorekeeper.StatField.shots3, IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor))
        Catch ex As Exception
            Throw New Exception("ShowTeamShots->" + ex.Message, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Fills the team free-throw label from shots1 for the chosen side.
    ''' </summary>
    Private Sub ShowTeamFoulShots(ByRef lbl As Label, ByVal bIsHomeStat As Boolean)
        Try
            lbl.Text = sk.GetTeamStat(clsScorekeeper.StatField.shots1, IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor))
        Catch ex As Exception
            Throw New Exception("ShowTeamFreeThrows->" + ex.Message, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Combines defensive and offensive rebounds with + before the result is put into Text.
    ''' </summary>
    Private Sub ShowTeamRebounds(ByRef lbl As Label, ByVal bIsHomeStat As Boolean)
        Try
            lbl.Text = sk.GetTeamStat(clsScorekeeper.StatField.drebounds, IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor)) + _
                     sk.GetTeamStat(clsScorekeeper.StatField.orebounds, IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor))
        Catch ex As Exception
            Throw New Exception("ShowTeamRebounds->" + ex.Message, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Shows the assists total for the chosen side.
    ''' </summary>
    Private Sub ShowTeamAssists(ByRef lbl As Label, ByVal bIsHomeStat As Boolean)
        Try
            lbl.Text = sk.GetTeamStat(clsScorekeeper.StatField.assists, IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor))
        Catch ex As Exception
            Throw New Exception("ShowTeamAssists->" + ex.Message, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Shows the blocks total for the chosen side, in the same way as the other single-stat team
    ''' helpers.
    ''' </summary>
    Private Sub ShowTeamBlocks(ByRef lbl As Label, ByVal bIsHomeStat As Boolean)
        Try
            lbl.Text = sk.GetTeamStat(clsScorekeeper.StatField.blocks, IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor))
        Catch ex As Exception
            Throw New Exception("ShowTeamBlocks->" + ex.Message, ex)
        End Try
    End Sub

End Class
