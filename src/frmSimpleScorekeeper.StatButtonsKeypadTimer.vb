' Handles the stat buttons, the number keypad and the game clock of the scorekeeping form. A
' player is chosen by pressing Home or Vis and then up to two digit keys, which leaves the number
' in iSelHomePlayer or iSelVisPlayer. Each stat button reads the side from IsHomeStat and takes
' that side's selected number. If one is set, it passes the stat, amount, side, numBreak value and
' the GetGameTime clock string to sk.AddStatForPlayer, then refreshes the player display and the
' matching team label, and made shots also add a row through AddStatToDatatable. The clock counts
' down from the minutes and seconds boxes once per GameTimer tick, and helper failures are
' rethrown with their name prefixed until a click or tick handler passes the chain to
' clsErrorHandler.InsertError and notify.ErrorNotification.
Partial Public Class frmSimpleScorekeeper
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the given label with the team steals total for the side chosen by the flag;
    ''' cmdSteal_Click calls it after adding the stat, so the label reads the new total.
    ''' </summary>
    Private Sub ShowTeamSteals(ByRef lbl As Label, ByVal bIsHomeStat As Boolean)
        Try
            ' IIf maps the Boolean flag to the HomeOrVis value expected by GetTeamStat, the same
            ' mapping every handler below uses when it adds a stat.
            lbl.Text = sk.GetTeamStat(clsScorekeeper.StatField.steals, IIf(bIsHomeStat = True, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor))
        Catch ex As Exception
            ' Prefixing the method name and keeping the inner exception builds a chain such as
            ' "ShowTeamSteals->..." that the calling click handler extends with its own name
            ' before reporting it.
            Throw New Exception("ShowTeamSteals->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as ShowTeamSteals for turnovers; cmdTurnover_Click calls it after the turnover
    ''' is added.
    ''' </summary>
    Private Sub ShowTeamTurnovers(ByRef lbl As Label, ByVal bIsHomeStat As Boolean)
        Try
            lbl.Text = sk.GetTeamStat(clsScorekeeper.StatField.turnovers, IIf(bIsHomeStat = True, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor))
        Catch ex As Exception
            Throw New Exception("ShowTeamTurnovers->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' A made three-pointer: one press writes two records, so the shot count and the score move
    ''' together.
    ''' </summary>
    Private Sub cmd3pt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd3pt.Click
        Dim bIsHomeStat As Boolean
        Dim iSelPlayer As Integer

        Try
            bIsHomeStat = IsHomeStat()
            iSelPlayer = -1

            ' The side flag picks which selection applies; -1 is left there by a Home or Vis press
            ' that no digit has followed yet, and means no player is chosen.
            iSelPlayer = IIf(bIsHomeStat = True, iSelHomePlayer, iSelVisPlayer)

            ' With no player chosen the press is ignored without any message or change.
            If iSelPlayer > -1 Then
                ' The attempt goes into shots3 with amount 1, then points with amount 3; both
                ' calls carry the same side, numBreak value and clock string, so a press at 07:45
                ' records shots3 +1 and points +3 for that player at 07:45.
                sk.AddStatForPlayer(clsScorekeeper.StatField.shots3, iSelPlayer, 1, IIf(bIsHomeStat = True, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), Convert.ToInt32(numBreak.Value), GetGameTime)
                sk.AddStatForPlayer(clsScorekeeper.StatField.points, iSelPlayer, 3, IIf(bIsHomeStat = True, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), Convert.ToInt32(numBreak.Value), GetGameTime)

                ' The displays are refreshed only after both calls, so they read the updated
                ' totals; the same side's team points and shots labels follow.
                ShowPlayerStats(bIsHomeStat)

                ShowTeamPts(IIf(bIsHomeStat = True, lblHomePts, lblVisPts), bIsHomeStat)
                ShowTeamShots(IIf(bIsHomeStat = True, lblHomeShots, lblVisShots), bIsHomeStat)

                ' Only the three made-shot handlers add a row here; attempts, fouls, rebounds,
                ' turnovers, assists, blocks and steals in this file do not.
                AddStatToDatatable("Made 3 pt", iSelPlayer, bIsHomeStat)
            End If
        Catch ex As Exception
            Dim et As New clsErrorHandler
            ' The chain ends here: the handler name is prefixed, InsertError receives the text,
            ' and its result is shown through notify.ErrorNotification with a fixed user message,
            ' so a failed stat never escapes the click.
            notify.ErrorNotification("Could not add stat.", et.InsertError("frmSimpleScorekeeper.cmd3pt_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' A made two-pointer, the same flow as cmd3pt_Click with shots2 +1 and points +2.
    ''' </summary>
    Private Sub cmd2pt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd2pt.Click
        Dim bIsHomeStat As Boolean
        Dim iSelPlayer As Integer

        Try
            bIsHomeStat = IsHomeStat()
            iSelPlayer = -1

            iSelPlayer = IIf(bIsHomeStat = True, iSelHomePlayer, iSelVisPlayer)

            If iSelPlayer > -1 Then
                sk.AddStatForPlayer(clsScorekeeper.StatField.shots2, iSelPlayer, 1, IIf(bIsHomeStat = True, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), Convert.ToInt32(numBreak.Value), GetGameTime)
                sk.AddStatForPlayer(clsScorekeeper.StatField.points, iSelPlayer, 2, IIf(bIsHomeStat = True, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), Convert.ToInt32(numBreak.Value), GetGameTime)

                ShowPlayerStats(bIsHomeStat)

                ShowTeamPts(IIf(bIsHomeStat = True, lblHomePts, lblVisPts), bIsHomeStat)
                ShowTeamShots(IIf(bIsHomeStat = True, lblHomeShots, lblVisShots), bIsHomeStat)

                AddStatToDatatable("Made 2 pt", iSelPlayer, bIsHomeStat)
            End If
        Catch ex As Exception
            Dim et As New clsErrorHandler
            notify.ErrorNotification("Could not add stat.", et.InsertError("frmSimpleScorekeeper.cmd2pt_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' A made free throw: shots1 +1 and points +1, refreshing the foul-shot label instead of the
    ''' field-goal shots label.
    ''' </summary>
    Private Sub cmd1pt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd1pt.Click
        Dim bIsHomeStat As Boolean
        Dim iSelPlayer As Integer

        Try
            bIsHomeStat = IsHomeStat()
            iSelPlayer = -1

            iSelPlayer = IIf(bIsHomeStat = True, iSelHomePlayer, iSelVisPlayer)

            If iSelPlayer > -1 Then
                sk.AddStatForPlayer(clsScorekeeper.StatField.shots1, iSelPlayer, 1, IIf(bIsHomeStat = True, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), Convert.ToInt32(numBreak.Value), GetGameTime)
                sk.AddStatForPlayer(clsScorekeeper.StatField.points, iSelPlayer, 1, IIf(bIsHomeStat = True, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), Convert.ToInt32(numBreak.Value), GetGameTime)

                ShowPlayerStats(bIsHomeStat)

                ShowTeamPts(IIf(bIsHomeStat = True, lblHomePts, lblVisPts), bIsHomeStat)
                ShowTeamFoulShots(IIf(bIsHomeStat = True, lblHomeShots1, lblVisShots1), bIsHomeStat)

                AddStatToDatatable("Made FT", iSelPlayer, bIsHomeStat)
            End If
        Catch ex As Exception
            Dim et As New clsErrorHandler
            notify.ErrorNotification("Could not add stat.", et.InsertError("frmSimpleScorekeeper.cmd1pt_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' A foul only adds to fouls; points and shots are untouched, no datatable row is written, and
    ''' the side's team foul label is refreshed.
    ''' </summary>
    Private Sub cmdFoul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFoul.Click
        Dim bIsHomeStat As Boolean
        Dim iSelPlayer As Integer

        Try
            bIsHomeStat = IsHomeStat()
            iSelPlayer = -1

            iSelPlayer = IIf(bIsHomeStat = True, iSelHomePlayer, iSelVisPlayer)

            If iSelPlayer > -1 Then
                sk.AddStatForPlayer(clsScorekeeper.StatField.fouls, iSelPlayer, 1, IIf(bIsHomeStat = True, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), Convert.ToInt32(numBreak.Value), GetGameTime)

                ShowPlayerStats(bIsHomeStat)

                ShowTeamFouls(IIf(bIsHomeStat = True, lblHomeFouls, lblVisFouls), bIsHomeStat)
            End If
        Catch ex As Exception
            Dim et As New clsErrorHandler
            notify.ErrorNotification("Could not add stat.", et.InsertError("frmSimpleScorekeeper.cmdFoul_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Records only a three-point attempt, shots3 +1 with no points and no datatable row, so unlike
    ''' cmd3pt_Click it leaves the score alone.
    ''' </summary>
    Private Sub cmdShot3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShot3.Click
        Dim bIsHomeStat As Boolean
        Dim iSelPlayer As Integer

        Try
            bIsHomeStat = IsHomeStat()
            iSelPlayer = -1

            iSelPlayer = IIf(bIsHomeStat = True, iSelHomePlayer, iSelVisPlayer)

            If iSelPlayer > -1 Then
                sk.AddStatForPlayer(clsScorekeeper.StatField.shots3, iSelPlayer, 1, IIf(bIsHomeStat = True, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), Convert.ToInt32(numBreak.Value), GetGameTime)

                ShowPlayerStats(bIsHomeStat)

                ShowTeamShots(IIf(bIsHomeStat = True, lblHomeShots, lblVisShots), bIsHomeStat)
            End If
        Catch ex As Exception
            Dim et As New clsErrorHandler
            notify.ErrorNotification("Could not add stat.", et.InsertError("frmSimpleScorekeeper.cmdShot3_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Two-point attempt only: shots2 +1 with no points, refreshing the same shots label as
    ''' cmd2pt_Click.
    ''' </summary>
    Private Sub cmdShot2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShot2.Click
        Dim bIsHomeStat As Boolean
        Dim iSelPlayer As Integer

        Try
            bIsHomeStat = IsHomeStat()
            iSelPlayer = -1

            iSelPlayer = IIf(bIsHomeStat = True, iSelHomePlayer, iSelVisPlayer)

            If iSelPlayer > -1 Then
                sk.AddStatForPlayer(clsScorekeeper.StatField.shots2, iSelPlayer, 1, IIf(bIsHomeStat = True, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), Convert.ToInt32(numBreak.Value), GetGameTime)

                ShowPlayerStats(bIsHomeStat)

                ShowTeamShots(IIf(bIsHomeStat = True, lblHomeShots, lblVisShots), bIsHomeStat)
            End If
        Catch ex As Exception
            Dim et As New clsErrorHandler
            notify.ErrorNotification("Could not add stat.", et.InsertError("frmSimpleScorekeeper.cmdShot2_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Free-throw attempt only: shots1 +1 with no points, refreshing the foul-shot label as
    ''' cmd1pt_Click does.
    ''' </summary>
    Private Sub cmdShot1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShot1.Click
        Dim bIsHomeStat As Boolean
        Dim iSelPlayer As Integer

        Try
            bIsHomeStat = IsHomeStat()
            iSelPlayer = -1

            iSelPlayer = IIf(bIsHomeStat = True, iSelHomePlayer, iSelVisPlayer)

            If iSelPlayer > -1 Then
                sk.AddStatForPlayer(clsScorekeeper.StatField.shots1, iSelPlayer, 1, IIf(bIsHomeStat = True, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), Convert.ToInt32(numBreak.Value), GetGameTime)

                ShowPlayerStats(bIsHomeStat)

                ShowTeamFoulShots(IIf(bIsHomeStat = True, lblHomeShots1, lblVisShots1), bIsHomeStat)
            End If
        Catch ex As Exception
            Dim et As New clsErrorHandler
            notify.ErrorNotification("Could not add stat.", et.InsertError("frmSimpleScorekeeper.cmdShot1_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Defensive and offensive rebounds go to separate fields, drebounds here and orebounds in
    ''' cmdORebound_Click, but both refresh the same team rebound label.
    ''' </summary>
    Private Sub cmdDRebound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDRebound.Click
        Dim bIsHomeStat As Boolean
        Dim iSelPlayer As Integer

        Try
            bIsHomeStat = IsHomeStat()
            iSelPlayer = -1

            iSelPlayer = IIf(bIsHomeStat = True, iSelHomePlayer, iSelVisPlayer)

            If iSelPlayer > -1 Then
                sk.AddStatForPlayer(clsScorekeeper.StatField.drebounds, iSelPlayer, 1, IIf(bIsHomeStat = True, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), Convert.ToInt32(numBreak.Value), GetGameTime)

                ShowPlayerStats(bIsHomeStat)

                ShowTeamRebounds(IIf(bIsHomeStat = True, lblHomeRebs, lblVisRebs), bIsHomeStat)
            End If
        Catch ex As Exception
            Dim et As New clsErrorHandler
            notify.ErrorNotification("Could not add stat.", et.InsertError("frmSimpleScorekeeper.cmdDRebound_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Same as cmdDRebound_Click except the amount goes to orebounds.
    ''' </summary>
    Private Sub cmdORebound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdORebound.Click
        Dim bIsHomeStat As Boolean
        Dim iSelPlayer As Integer

        Try
            bIsHomeStat = IsHomeStat()
            iSelPlayer = -1

            iSelPlayer = IIf(bIsHomeStat = True, iSelHomePlayer, iSelVisPlayer)

            If iSelPlayer > -1 Then
                sk.AddStatForPlayer(clsScorekeeper.StatField.orebounds, iSelPlayer, 1, IIf(bIsHomeStat = True, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), Convert.ToInt32(numBreak.Value), GetGameTime)

                ShowPlayerStats(bIsHomeStat)

                ShowTeamRebounds(IIf(bIsHomeStat = True, lblHomeRebs, lblVisRebs), bIsHomeStat)
            End If
        Catch ex As Exception
            Dim et As New clsErrorHandler
            notify.ErrorNotification("Could not add stat.", et.InsertError("frmSimpleScorekeeper.cmdORebound_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Adds one turnover and shows the side's new total through ShowTeamTurnovers.
    ''' </summary>
    Private Sub cmdTurnover_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTurnover.Click
        Dim bIsHomeStat As Boolean
        Dim iSelPlayer As Integer

        Try
            bIsHomeStat = IsHomeStat()
            iSelPlayer = -1

            iSelPlayer = IIf(bIsHomeStat = True, iSelHomePlayer, iSelVisPlayer)

            If iSelPlayer > -1 Then
                sk.AddStatForPlayer(clsScorekeeper.StatField.turnovers, iSelPlayer, 1, IIf(bIsHomeStat = True, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), Convert.ToInt32(numBreak.Value), GetGameTime)

                ShowPlayerStats(bIsHomeStat)

                ShowTeamTurnovers(IIf(bIsHomeStat = True, lblHomeTurnovers, lblVisTurnovers), bIsHomeStat)
            End If
        Catch ex As Exception
            Dim et As New clsErrorHandler
            notify.ErrorNotification("Could not add stat.", et.InsertError("frmSimpleScorekeeper.cmdTurnover_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' The assist, block and steal handlers follow the same single-stat pattern, each refreshing
    ''' its own team label afterwards.
    ''' </summary>
    Private Sub cmdAssist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAssist.Click
        Dim bIsHomeStat As Boolean
        Dim iSelPlayer As Integer

        Try
            bIsHomeStat = IsHomeStat()
            iSelPlayer = -1

            iSelPlayer = IIf(bIsHomeStat = True, iSelHomePlayer, iSelVisPlayer)

            If iSelPlayer > -1 Then
                sk.AddStatForPlayer(clsScorekeeper.StatField.assists, iSelPlayer, 1, IIf(bIsHomeStat = True, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), Convert.ToInt32(numBreak.Value), GetGameTime)

                ShowPlayerStats(bIsHomeStat)

                ShowTeamAssists(IIf(bIsHomeStat = True, lblHomeAssists, lblVisAssists), bIsHomeStat)
            End If
        Catch ex As Exception
            Dim et As New clsErrorHandler
            notify.ErrorNotification("Could not add stat.", et.InsertError("frmSimpleScorekeeper.cmdAssist_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdBlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBlock.Click
        Dim bIsHomeStat As Boolean
        Dim iSelPlayer As Integer

        Try
            bIsHomeStat = IsHomeStat()
            iSelPlayer = -1

            iSelPlayer = IIf(bIsHomeStat = True, iSelHomePlayer, iSelVisPlayer)

            If iSelPlayer > -1 Then
                sk.AddStatForPlayer(clsScorekeeper.StatField.blocks, iSelPlayer, 1, IIf(bIsHomeStat = True, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), Convert.ToInt32(numBreak.Value), GetGameTime)

                ShowPlayerStats(bIsHomeStat)

                ShowTeamBlocks(IIf(bIsHomeStat = True, lblHomeBlocks, lblVisBlocks), bIsHomeStat)
            End If
        Catch ex As Exception
            Dim et As New clsErrorHandler
            notify.ErrorNotification("Could not add stat.", et.InsertError("frmSimpleScorekeeper.cmdBlock_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdSteal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSteal.Click
        Dim bIsHomeStat As Boolean
        Dim iSelPlayer As Integer

        Try
            bIsHomeStat = IsHomeStat()
            iSelPlayer = -1

            iSelPlayer = IIf(bIsHomeStat = True, iSelHomePlayer, iSelVisPlayer)

            If iSelPlayer > -1 Then
                sk.AddStatForPlayer(clsScorekeeper.StatField.steals, iSelPlayer, 1, IIf(bIsHomeStat = True, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), Convert.ToInt32(numBreak.Value), GetGameTime)

                ShowPlayerStats(bIsHomeStat)

                ShowTeamSteals(IIf(bIsHomeStat = True, lblHomeSteals, lblVisSteals), bIsHomeStat)
            End If
        Catch ex As Exception
            Dim et As New clsErrorHandler
            notify.ErrorNotification("Could not add stat.", et.InsertError("frmSimpleScorekeeper.cmdSteal_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Appends the pressed digit to the keypad box and stores the resulting number as the selected
    ''' player of the side chosen by the last Home or Vis press.
    ''' </summary>
    Private Sub KeyPadNumberSelected(ByVal iKeyVal As Integer)
        Try
            ' Caps the number at two digits: pressing 1, 2, 5 gives "12", and the 5 is ignored
            ' until Home or Vis clears the box.
            If Len(txtKeyPadVal.Text) < 2 Then
                ' The digit is appended as text, so 0 then 7 shows "07".
                txtKeyPadVal.Text &= iKeyVal

                If bHomePlayerSelected = True Then
                    ' The text is converted to Integer on assignment, so "07" stores 7; the
                    ' selection updates on every digit, so after a single 1 the player is already
                    ' 1 before any second digit.
                    iSelHomePlayer = txtKeyPadVal.Text
                Else
                    iSelVisPlayer = txtKeyPadVal.Text
                End If
            End If
        Catch ex As Exception
            ' Rethrown with the method name so the digit key handler that called it reports the
            ' full chain.
            Throw New Exception("KeyPadNumberSelected->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each digit key passes its own value to KeyPadNumberSelected; the ten handlers differ only in
    ''' the digit and the name in the error chain.
    ''' </summary>
    Private Sub cmdKey0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey0.Click
        Try
            KeyPadNumberSelected(0)
        Catch ex As Exception
            Dim et As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", et.InsertError("frmSimpleScorekeeper.cmdKey0_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdKey1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey1.Click
        Try
            KeyPadNumberSelected(1)
        Catch ex As Exception
            Dim et As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", et.InsertError("frmSimpleScorekeeper.cmdKey1_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdKey2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey2.Click
        Try
            KeyPadNumberSelected(2)
        Catch ex As Exception
            Dim et As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", et.InsertError("frmSimpleScorekeeper.cmdKey2_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdKey3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey3.Click
        Try
            KeyPadNumberSelected(3)
        Catch ex As Exception
            Dim et As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", et.InsertError("frmSimpleScorekeeper.cmdKey3_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdKey4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey4.Click
        Try
            KeyPadNumberSelected(4)
        Catch ex As Exception
            Dim et As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", et.InsertError("frmSimpleScorekeeper.cmdKey4_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdKey5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey5.Click
        Try
            KeyPadNumberSelected(5)
        Catch ex As Exception
            Dim et As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", et.InsertError("frmSimpleScorekeeper.cmdKey5_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdKey6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey6.Click
        Try
            KeyPadNumberSelected(6)
        Catch ex As Exception
            Dim et As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", et.InsertError("frmSimpleScorekeeper.cmdKey6_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdKey7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey7.Click
        Try
            KeyPadNumberSelected(7)
        Catch ex As Exception
            Dim et As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", et.InsertError("frmSimpleScorekeeper.cmdKey7_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdKey8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey8.Click
        Try
            KeyPadNumberSelected(8)
        Catch ex As Exception
            Dim et As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", et.InsertError("frmSimpleScorekeeper.cmdKey8_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdKey9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey9.Click
        Try
            KeyPadNumberSelected(9)
        Catch ex As Exception
            Dim et As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", et.InsertError("frmSimpleScorekeeper.cmdKey9_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Home and Vis choose the side the keypad selects for and clear the box; until a digit
    ''' follows, no player of that side is selected.
    ''' </summary>
    Private Sub cmdKeyPadHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKeyPadHome.Click
        Try
            bHomePlayerSelected = True
            ' Clearing matters because KeyPadNumberSelected appends: without it the next digit
            ' would join the number typed for the previous side.
            txtKeyPadVal.Text = ""
            ' Only the home selection is reset; the visitor's last selection keeps its value.
            iSelHomePlayer = -1
        Catch ex As Exception
            Dim et As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", et.InsertError("frmSimpleScorekeeper.cmdKeyPadHome_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of cmdKeyPadHome_Click for the visitor side: the flag goes False, the box clears and
    ''' only iSelVisPlayer is reset to -1.
    ''' </summary>
    Private Sub cmdKeyPadVis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKeyPadVis.Click
        Try
            bHomePlayerSelected = False
            txtKeyPadVal.Text = ""
            iSelVisPlayer = -1
        Catch ex As Exception
            Dim et As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", et.InsertError("frmSimpleScorekeeper.cmdKeyPadVis_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Toggles GameTimer from its Enabled state, and the caption names the action the next press
    ''' performs; GameTimer_Tick also sets it back to "Start" when the clock reaches 00:00.
    ''' </summary>
    Private Sub cmdStartStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStartStop.Click
        Try
            If GameTimer.Enabled Then
                GameTimer.Stop()
                cmdStartStop.Text = "Start"
            Else
                ' Starting at 00:00 is allowed; the first tick then stops the timer again.
                GameTimer.Start()
                cmdStartStop.Text = "Stop"
            End If
        Catch ex As Exception
            Dim et As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", et.InsertError("frmSimpleScorekeeper.cmdStartStop_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Counts the clock down one second, borrowing a minute at :00 (03:00 becomes 02:59), and
    ''' stops it at 00:00.
    ''' </summary>
    Private Sub GameTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GameTimer.Tick
        Try
            ' The boxes are the clock's only state: each tick parses them, so empty or non-numeric
            ' text makes CInt fail and control jumps to the catch.
            Dim iMin As Integer = CInt(txtMinutes.Text)
            Dim iSec As Integer = CInt(txtSeconds.Text)

            ' Example: 01:00 becomes 00:59, while 00:00 changes neither value, so the check below
            ' stops the clock on that tick.
            If iSec > 0 Then
                iSec -= 1
            ElseIf iMin > 0 Then
                iMin -= 1
                iSec = 59
            End If
            ' Checked after the decrement, so 00:01 becomes 00:00 and stops on the same tick that
            ' shows it.
            If iMin = 0 And iSec = 0 Then
                GameTimer.Stop()
                cmdStartStop.Text = "Start"
            End If

            ' Padding keeps two digits, so GetGameTime returns "02:59" rather than "2:59".
            txtMinutes.Text = iMin.ToString.PadLeft(2, "0"c)
            txtSeconds.Text = iSec.ToString.PadLeft(2, "0"c)
        Catch ex As Exception
            ' Stopping first keeps bad box text from raising the same error on every following
            ' tick.
            GameTimer.Stop()
            Dim et As New clsErrorHandler
            notify.ErrorNotification("Problem with the game clock.", et.InsertError("frmSimpleScorekeeper.GameTimer_Tick->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' The clock as the boxes show it, e.g. "07:45".
    ''' </summary>
    Private Function GetGameTime() As String
        Try
            ' Reads the boxes at call time, so a stat entered while the clock is stopped gets the
            ' time currently shown.
            Return txtMinutes.Text & ":" & txtSeconds.Text
        Catch ex As Exception
            Throw New Exception("GetGameTime->" & ex.Message, ex)
        End Try
    End Function

End Class
