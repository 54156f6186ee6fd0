' Keeps the scorekeeper form's stat labels in step with the sk object and turns button clicks into
' recorded stats. Each click handler asks IsHomeStat which side is active and reads that side's
' selected player index. Only when the index is above -1 does it add to one or two stat fields
' through sk.AddStatForPlayer, and then it redraws just the player and team labels those fields
' feed. The Show methods read every figure back from sk, so labels reflect what sk holds rather
' than a count kept on the form, and ShowTeamStats redraws all team labels at once. Show methods
' rethrow with their own name prefixed to the message, and the click handlers turn that chain into
' a logged error that the user is notified about.
Partial Public Class frmScorekeeper
    Inherits System.Windows.Forms.Form

#Region "Private Methods"
    ''' <summary>
    ''' Writes the selected player's block count, read from sk, into lblSelPlayerBlocks for the side
    ''' bIsHomeStat names. iSelHomePlayer or iSelVisPlayer must already hold that side's player
    ''' index, because the index is not checked here.
    ''' </summary>
    Private Sub ShowSelPlayerBlocks(ByVal bIsHomeStat As Boolean)
        Try
            If bIsHomeStat Then
                lblSelPlayerBlocks.Text = "Blocks: " & sk.GetPlayerStat(clsScorekeeper.StatField.blocks, _
                    iSelHomePlayer, clsScorekeeper.HomeOrVis.home)
            Else
                ' Its the visitor
                lblSelPlayerBlocks.Text = "Blocks: " & sk.GetPlayerStat(clsScorekeeper.StatField.blocks, _
                    iSelVisPlayer, clsScorekeeper.HomeOrVis.visitor)
            End If
            ' IIf returns Object, so the chosen color is converted on assignment. The label takes
            ' the team color so the reader can tell which side the figure belongs to.
            lblSelPlayerBlocks.ForeColor = IIf(bIsHomeStat, cust.HomeColor, cust.VisitorColor)
        Catch ex As Exception
            ' Prefixing the method name builds a trail such as ShowSelPlayerBlocks->message, and
            ' the original exception stays as InnerException for the caller to report.
            Throw New Exception("ShowSelPlayerBlocks->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the blocks method: reads the steals count for the selected home or visitor
    ''' player from sk and colors the label by team.
    ''' </summary>
    Private Sub ShowSelPlayerSteals(ByVal bIsHomeStat As Boolean)
        Try
            If bIsHomeStat Then
                lblSelPlayerSteals.Text = "Steals: " & sk.GetPlayerStat(clsScorekeeper.StatField.steals, _
                    iSelHomePlayer, clsScorekeeper.HomeOrVis.home)
            Else
                ' Its the visitor
                lblSelPlayerSteals.Text = "Steals: " & sk.GetPlayerStat(clsScorekeeper.StatField.steals, _
                    iSelVisPlayer, clsScorekeeper.HomeOrVis.visitor)
            End If
            lblSelPlayerSteals.ForeColor = IIf(bIsHomeStat, cust.HomeColor, cust.VisitorColor)
        Catch ex As Exception
            Throw New Exception("ShowSelPlayerSteals->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Turnovers for the selected player go into lblSelPlayerTO, using the same side selection and
    ''' team coloring as the blocks and steals methods.
    ''' </summary>
    Private Sub ShowSelPlayerTurnovers(ByVal bIsHomeStat As Boolean)
        Try
            If bIsHomeStat Then
                lblSelPlayerTO.Text = "Turnovers: " & sk.GetPlayerStat(clsScorekeeper.StatField.turnovers, _
                    iSelHomePlayer, clsScorekeeper.HomeOrVis.home)
            Else
                ' Its the visitor
                lblSelPlayerTO.Text = "Turnovers: " & sk.GetPlayerStat(clsScorekeeper.StatField.turnovers, _
                    iSelVisPlayer, clsScorekeeper.HomeOrVis.visitor)
            End If
            lblSelPlayerTO.ForeColor = IIf(bIsHomeStat, cust.HomeColor, cust.VisitorColor)
        Catch ex As Exception
            Throw New Exception("ShowSelPlayerTurnovers->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Redraws every team total, home first and then visitor for each stat, from sk's current
    ''' figures. A failure in any call stops the remaining labels from updating, so later labels can
    ''' show stale numbers.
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
            Throw New Exception("ShowTeamStats->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each ShowTeam method follows one pattern: map bIsHomeStat to HomeOrVis, ask sk for that
    ''' team's total, and put it into the label the caller passes. Callers also pick the label with
    ''' IIf, so the label and the flag must name the same side or a home figure lands in a visitor
    ''' label.
    ''' </summary>
    Private Sub ShowTeamPts(ByRef lbl As Label, ByVal bIsHomeStat As Boolean)
        Try
            lbl.Text = sk.GetTeamStat(clsScorekeeper.StatField.points, _
                IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor))
        Catch ex As Exception
            Throw New Exception("ShowTeamPts->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub ShowTeamFouls(ByRef lbl As Label, ByVal bIsHomeStat As Boolean)
        Try
            lbl.Text = sk.GetTeamStat(clsScorekeeper.StatField.fouls, _
                IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor))
        Catch ex As Exception
            Throw New Exception("ShowTeamFouls->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shows field-goal attempts as one figure by combining the shots2 and shots3 team totals with
    ''' +. When GetTeamStat returns numbers, 5 two-point and 2 three-point attempts show 7, and any
    ''' made or missed shot from the field raises it by 1. Free throws stay apart in shots1.
    ''' </summary>
    Private Sub ShowTeamShots(ByRef lbl As Label, ByVal bIsHomeStat As Boolean)
        Try
            lbl.Text = sk.GetTeamStat(clsScorekeeper.StatField.shots2, _
            IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor)) + _
            sk.GetTeamStat(clsScorekeeper.StatField.shots3, _
            IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor))
        Catch ex As Exception
            Throw New Exception("ShowTeamShots->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub ShowTeamFoulShots(ByRef lbl As Label, ByVal bIsHomeStat As Boolean)
        Try
            lbl.Text = sk.GetTeamStat(clsScorekeeper.StatField.shots1, _
            IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor))
        Catch ex As Exception
            ' The message prefix here reads ShowTeamFreeThrows rather than the method name, so
            ' search error logs for that text.
            Throw New Exception("ShowTeamFreeThrows->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub ShowTeamRebounds(ByRef lbl As Label, ByVal bIsHomeStat As Boolean)
        Try
            ' Rebounds are shown as defensive plus offensive. With 8 defensive and 3 offensive the
            ' label reads 11, and a click on cmdDRebound takes it to 12.
            lbl.Text = sk.GetTeamStat(clsScorekeeper.StatField.drebounds, _
                IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor)) + _
               sk.GetTeamStat(clsScorekeeper.StatField.orebounds, _
               IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor))
        Catch ex As Exception
            Throw New Exception("ShowTeamRebounds->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Team assists come from sk as a single total for the side named by bIsHomeStat.
    ''' </summary>
    Private Sub ShowTeamAssists(ByRef lbl As Label, ByVal bIsHomeStat As Boolean)
        Try
            lbl.Text = sk.GetTeamStat(clsScorekeeper.StatField.assists, _
                IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor))
        Catch ex As Exception
            Throw New Exception("ShowTeamAssists->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub ShowTeamBlocks(ByRef lbl As Label, ByVal bIsHomeStat As Boolean)
        Try
            lbl.Text = sk.GetTeamStat(clsScorekeeper.StatField.blocks, _
                IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor))
        Catch ex As Exception
            Throw New Exception("ShowTeamBlocks->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Team steals are read the same way; the selected-player steals label is updated separately by
    ''' ShowSelPlayerSteals.
    ''' </summary>
    Private Sub ShowTeamSteals(ByRef lbl As Label, ByVal bIsHomeStat As Boolean)
        Try
            lbl.Text = sk.GetTeamStat(clsScorekeeper.StatField.steals, _
                IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor))
        Catch ex As Exception
            Throw New Exception("ShowTeamSteals->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Team turnovers are read the same way; ShowSelPlayerTurnovers handles the selected player's
    ''' own count.
    ''' </summary>
    Private Sub ShowTeamTurnovers(ByRef lbl As Label, ByVal bIsHomeStat As Boolean)
        Try
            lbl.Text = sk.GetTeamStat(clsScorekeeper.StatField.turnovers, _
                IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor))
        Catch ex As Exception
            Throw New Exception("ShowTeamTurnovers->" & ex.Message, ex)
        End Try
    End Sub
#End Region

#Region "Client Click Events"

    ''' <summary>
    ''' Records a made three-pointer for the selected player of the active side, then redraws the
    ''' points and shots labels for that player and team.
    ''' </summary>
    Private Sub cmd3pt_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles cmd3pt.Click
        Try
            Dim bIsHomeStat As Boolean = IsHomeStat()

            Dim iPlayer As Integer = -1

            ' -1 means no player is selected on that side, and then the click does nothing. IIf
            ' reads both selected-player fields but returns only the one for the active side.
            iPlayer = IIf(bIsHomeStat, iSelHomePlayer, iSelVisPlayer)
            If iPlayer > -1 Then
                ' The attempt is counted first, then the points. A player at 10 points with 4
                ' three-point attempts goes to 13 points and 5 attempts. If the first call throws,
                ' the points call is skipped.
                sk.AddStatForPlayer(clsScorekeeper.StatField.shots3, _
                    iPlayer, 1, _
                    IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), _
                    numBreak.Value, GetGameTime())
                sk.AddStatForPlayer(clsScorekeeper.StatField.points, _
                    iPlayer, 3, _
                    IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), _
                    numBreak.Value, GetGameTime())
                ShowSelPlayerPts(bIsHomeStat)
                ShowSelPlayerShots(bIsHomeStat)
                ShowTeamPts(IIf(bIsHomeStat, lblHomePts, lblVisPts), bIsHomeStat)
                ShowTeamShots(IIf(bIsHomeStat, lblHomeShots, lblVisShots), bIsHomeStat)
                ' Only made baskets are written to the datatable. The foul, attempt and rebound
                ' handlers below stop after redrawing labels.
                AddStatToDatatable("Made 3 pt", iPlayer, bIsHomeStat)
            End If

        Catch ex As Exception
            ' Errors end here rather than leaving the handler. InsertError receives the handler
            ' name with the chained message, and its return value is passed to ErrorNotification
            ' along with the fixed text the user sees.
            Dim errHndlr As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", _
            errHndlr.InsertError("frmScorekeeper.cmd3pt_Click->" & _
                ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Made two-pointer: shots2 rises by 1 and points by 2, so a team at 40 points shows 42.
    ''' Otherwise it matches the three-point handler, including the datatable entry.
    ''' </summary>
    Private Sub cmd2pt_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles cmd2pt.Click
        Try
            Dim bIsHomeStat As Boolean = IsHomeStat()

            Dim iPlayer As Integer = -1

            iPlayer = IIf(bIsHomeStat, iSelHomePlayer, iSelVisPlayer)
            If iPlayer > -1 Then
                sk.AddStatForPlayer(clsScorekeeper.StatField.shots2, _
                    iPlayer, 1, _
                    IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), _
                    numBreak.Value, GetGameTime())
                sk.AddStatForPlayer(clsScorekeeper.StatField.points, _
                    iPlayer, 2, _
                    IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), _
                    numBreak.Value, GetGameTime())
                ShowSelPlayerPts(bIsHomeStat)
                ShowSelPlayerShots(bIsHomeStat)
                ShowTeamPts(IIf(bIsHomeStat, lblHomePts, lblVisPts), bIsHomeStat)
                ShowTeamShots(IIf(bIsHomeStat, lblHomeShots, lblVisShots), bIsHomeStat)
                AddStatToDatatable("Made 2 pt", iPlayer, bIsHomeStat)
            End If

        Catch ex As Exception
            Dim errHndlr As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", _
            errHndlr.InsertError("frmScorekeeper.cmd2pt_Click->" & _
                ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Made free throw: shots1 and points each rise by 1. The foul-shot labels are redrawn instead
    ''' of the field-goal ones, because shots1 is not part of the ShowTeamShots figure.
    ''' </summary>
    Private Sub cmd1pt_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles cmd1pt.Click
        Try
            Dim bIsHomeStat As Boolean = IsHomeStat()

            Dim iPlayer As Integer = -1

            iPlayer = IIf(bIsHomeStat, iSelHomePlayer, iSelVisPlayer)
            If iPlayer > -1 Then
                sk.AddStatForPlayer(clsScorekeeper.StatField.shots1, _
                    iPlayer, 1, _
                    IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), _
                    numBreak.Value, GetGameTime())
                sk.AddStatForPlayer(clsScorekeeper.StatField.points, _
                    iPlayer, 1, _
                    IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), _
                    numBreak.Value, GetGameTime())
                ShowSelPlayerPts(bIsHomeStat)
                ShowSelPlayerFoulShots(bIsHomeStat)
                ShowTeamPts(IIf(bIsHomeStat, lblHomePts, lblVisPts), bIsHomeStat)
                ShowTeamFoulShots(IIf(bIsHomeStat, lblHomeShots1, lblVisShots1), bIsHomeStat)
                ' Free throws get their own datatable label, distinct from the made 2 pt and 3 pt
                ' entries.
                AddStatToDatatable("Made FT", iPlayer, bIsHomeStat)
            End If

        Catch ex As Exception
            Dim errHndlr As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", _
            errHndlr.InsertError("frmScorekeeper.cmd1pt_Click->" & _
                ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Adds one foul to the selected player. No points and no datatable entry are recorded, and
    ''' only the player and team foul labels change.
    ''' </summary>
    Private Sub cmdFoul_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles cmdFoul.Click
        Try
            Dim bIsHomeStat As Boolean = IsHomeStat()

            Dim iPlayer As Integer = -1

            iPlayer = IIf(bIsHomeStat, iSelHomePlayer, iSelVisPlayer)
            If iPlayer > -1 Then
                sk.AddStatForPlayer(clsScorekeeper.StatField.fouls, _
                    iPlayer, 1, _
                    IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), _
                    numBreak.Value, GetGameTime())
                ShowSelPlayerFouls(bIsHomeStat)
                ShowTeamFouls(IIf(bIsHomeStat, lblHomeFouls, lblVisFouls), bIsHomeStat)
            End If

        Catch ex As Exception
            Dim errHndlr As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", _
            errHndlr.InsertError("frmScorekeeper.cmdFoul_Click->" & _
                ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Records a three-point attempt without points, so a miss raises the shots figures by 1 while
    ''' points stay as they are. A made three goes through cmd3pt instead, which counts the attempt
    ''' itself.
    ''' </summary>
    Private Sub cmdShot3_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles cmdShot3.Click
        Try
            Dim bIsHomeStat As Boolean = IsHomeStat()

            Dim iPlayer As Integer = -1

            iPlayer = IIf(bIsHomeStat, iSelHomePlayer, iSelVisPlayer)
            If iPlayer > -1 Then
                sk.AddStatForPlayer(clsScorekeeper.StatField.shots3, _
                    iPlayer, 1, _
                    IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), _
                    numBreak.Value, GetGameTime())
                ShowSelPlayerShots(bIsHomeStat)
                ShowTeamShots(IIf(bIsHomeStat, lblHomeShots, lblVisShots), bIsHomeStat)
            End If

        Catch ex As Exception
            Dim errHndlr As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", _
            errHndlr.InsertError("frmScorekeeper.cmdShot3_Click->" & _
                ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Two-point attempt without points. Adding it on top of cmd2pt for the same shot would count
    ''' that attempt twice.
    ''' </summary>
    Private Sub cmdShot2_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles cmdShot2.Click
        Try
            Dim bIsHomeStat As Boolean = IsHomeStat()

            Dim iPlayer As Integer = -1

            iPlayer = IIf(bIsHomeStat, iSelHomePlayer, iSelVisPlayer)
            If iPlayer > -1 Then
                sk.AddStatForPlayer(clsScorekeeper.StatField.shots2, _
                    iPlayer, 1, _
                    IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), _
                    numBreak.Value, GetGameTime())
                ShowSelPlayerShots(bIsHomeStat)
                ShowTeamShots(IIf(bIsHomeStat, lblHomeShots, lblVisShots), bIsHomeStat)
            End If

        Catch ex As Exception
            Dim errHndlr As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", _
            errHndlr.InsertError("frmScorekeeper.cmdShot2_Click->" & _
                ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Free-throw attempt without points. Only the foul-shot labels are redrawn, because shots1
    ''' feeds ShowTeamFoulShots alone.
    ''' </summary>
    Private Sub cmdShot1_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles cmdShot1.Click
        Try
            Dim bIsHomeStat As Boolean = IsHomeStat()

            Dim iPlayer As Integer = -1

            iPlayer = IIf(bIsHomeStat, iSelHomePlayer, iSelVisPlayer)
            If iPlayer > -1 Then
                sk.AddStatForPlayer(clsScorekeeper.StatField.shots1, _
                    iPlayer, 1, _
                    IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), _
                    numBreak.Value, GetGameTime())
                ShowSelPlayerFoulShots(bIsHomeStat)
                ShowTeamFoulShots(IIf(bIsHomeStat, lblHomeShots1, lblVisShots1), bIsHomeStat)
            End If

        Catch ex As Exception
            Dim errHndlr As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", _
            errHndlr.InsertError("frmScorekeeper.cmdShot1_Click->" & _
                ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Adds one defensive rebound. The team label redrawn afterwards sums defensive and offensive
    ''' rebounds, so it rises by 1 as well.
    ''' </summary>
    Private Sub cmdDRebound_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles cmdDRebound.Click
        Try
            Dim bIsHomeStat As Boolean = IsHomeStat()

            Dim iPlayer As Integer = -1

            iPlayer = IIf(bIsHomeStat, iSelHomePlayer, iSelVisPlayer)
            If iPlayer > -1 Then
                sk.AddStatForPlayer(clsScorekeeper.StatField.drebounds, _
                    iPlayer, 1, _
                    IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), _
                    numBreak.Value, GetGameTime())
                ' The player rebound label is redrawn before the team label, mirroring the order
                ' the other handlers use.
                ShowSelPlayerRebounds(bIsHomeStat)
                ShowTeamRebounds(IIf(bIsHomeStat, lblHomeRebs, lblVisRebs), bIsHomeStat)
            End If

        Catch ex As Exception
            Dim errHndlr As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", _
            errHndlr.InsertError("frmScorekeeper.cmdDRebound_Click->" & _
                ex.Message), "Program Error")
        End Try
    End Sub


#End Region

End Class
