' Records player statistics, sets the jersey numbers shown on each team's five player buttons
' through an on-screen keypad, and runs a countdown game clock. Each stat button reads the team
' from IsHomeStat and that team's selected player index. It passes a one-unit increment to sk
' along with numBreak's value and the clock text from GetGameTime, then refreshes that player's
' and that team's displays. The keypad works in two steps: digits build a number in txtKeyPadVal,
' cmdKeyPos moves it into iKeyPadPlayerNum, and the next digit picks which of slots 1 to 5
' receives it on the team chosen by bKeyPadHome. The clock's only state is the text in txtMinutes
' and txtSeconds, which each GameTimer tick reads and rewrites.
Partial Public Class frmScorekeeper
    Inherits System.Windows.Forms.Form

#Region "Stat Buttons"

    ''' <summary>
    ''' The other four stat handlers follow this same pattern. They differ only in the StatField
    ''' they record and the labels they refresh, so a change to one usually belongs in all five.
    ''' </summary>
    Private Sub cmdORebound_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdORebound.Click

        Try

            Dim bIsHomeStat As Boolean = IsHomeStat()
            Dim iSelPlayer As Integer = -1

            ' IIf evaluates both branches and returns Object, which is converted to Integer on
            ' assignment. Both branches are plain fields, so evaluating both has no side effect.
            ' For example, a home stat with iSelHomePlayer = 2 gives 2.
            iSelPlayer = IIf(bIsHomeStat, iSelHomePlayer, iSelVisPlayer)

            ' -1 means no player is selected for that team. A click then records nothing and shows
            ' no message.
            If iSelPlayer > -1 Then
                ' The stat is recorded first, and the player and team displays are refreshed after
                ' it. The time passed is the current clock text, such as "07:42".
                sk.AddStatForPlayer(clsScorekeeper.StatField.orebounds, iSelPlayer, 1, IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), Convert.ToInt32(numBreak.Value), GetGameTime())
                ShowSelPlayerRebounds(bIsHomeStat)
                ShowTeamRebounds(IIf(bIsHomeStat, lblHomeRebs, lblVisRebs), bIsHomeStat)
            End If

        Catch ex As Exception
            Dim eh As New clsErrorHandler
            ' The error text is prefixed with the method name before eh.InsertError stores it, and
            ' its result is passed to notify. A failure in AddStatForPlayer therefore skips both
            ' display refreshes.
            notify.ErrorNotification("Problem with selection.", eh.InsertError("frmScorekeeper.cmdORebound_Click->" & ex.Message), "Program Error")
        End Try

    End Sub

    Private Sub cmdTurnover_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTurnover.Click

        Try

            Dim bIsHomeStat As Boolean = IsHomeStat()
            Dim iSelPlayer As Integer = -1

            iSelPlayer = IIf(bIsHomeStat, iSelHomePlayer, iSelVisPlayer)

            If iSelPlayer > -1 Then
                sk.AddStatForPlayer(clsScorekeeper.StatField.turnovers, iSelPlayer, 1, IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), Convert.ToInt32(numBreak.Value), GetGameTime())
                ShowSelPlayerTurnovers(bIsHomeStat)
                ShowTeamTurnovers(IIf(bIsHomeStat, lblHomeTurnovers, lblVisTurnovers), bIsHomeStat)
            End If

        Catch ex As Exception
            Dim eh As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", eh.InsertError("frmScorekeeper.cmdTurnover_Click->" & ex.Message), "Program Error")
        End Try

    End Sub

    Private Sub cmdAssist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAssist.Click

        Try

            Dim bIsHomeStat As Boolean = IsHomeStat()
            Dim iSelPlayer As Integer = -1

            iSelPlayer = IIf(bIsHomeStat, iSelHomePlayer, iSelVisPlayer)

            If iSelPlayer > -1 Then
                sk.AddStatForPlayer(clsScorekeeper.StatField.assists, iSelPlayer, 1, IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), Convert.ToInt32(numBreak.Value), GetGameTime())
                ShowSelPlayerAssists(bIsHomeStat)
                ShowTeamAssists(IIf(bIsHomeStat, lblHomeAssists, lblVisAssists), bIsHomeStat)
            End If

        Catch ex As Exception
            Dim eh As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", eh.InsertError("frmScorekeeper.cmdAssist_Click->" & ex.Message), "Program Error")
        End Try

    End Sub

    Private Sub cmdBlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBlock.Click

        Try

            Dim bIsHomeStat As Boolean = IsHomeStat()
            Dim iSelPlayer As Integer = -1

            iSelPlayer = IIf(bIsHomeStat, iSelHomePlayer, iSelVisPlayer)

            If iSelPlayer > -1 Then
                sk.AddStatForPlayer(clsScorekeeper.StatField.blocks, iSelPlayer, 1, IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), Convert.ToInt32(numBreak.Value), GetGameTime())
                ShowSelPlayerBlocks(bIsHomeStat)
                ShowTeamBlocks(IIf(bIsHomeStat, lblHomeBlocks, lblVisBlocks), bIsHomeStat)
            End If

        Catch ex As Exception
            Dim eh As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", eh.InsertError("frmScorekeeper.cmdBlock_Click->" & ex.Message), "Program Error")
        End Try

    End Sub

    Private Sub cmdSteal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSteal.Click

        Try

            Dim bIsHomeStat As Boolean = IsHomeStat()
            Dim iSelPlayer As Integer = -1

            iSelPlayer = IIf(bIsHomeStat, iSelHomePlayer, iSelVisPlayer)

            If iSelPlayer > -1 Then
                sk.AddStatForPlayer(clsScorekeeper.StatField.steals, iSelPlayer, 1, IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), Convert.ToInt32(numBreak.Value), GetGameTime())
                ShowSelPlayerSteals(bIsHomeStat)
                ShowTeamSteals(IIf(bIsHomeStat, lblHomeSteals, lblVisSteals), bIsHomeStat)
            End If

        Catch ex As Exception
            Dim eh As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", eh.InsertError("frmScorekeeper.cmdSteal_Click->" & ex.Message), "Program Error")
        End Try

    End Sub

#End Region

#Region "Keypad"
    ''' <summary>
    ''' Works in two modes, chosen by iKeyPadPlayerNum. When it holds a number set by cmdKeyPos, the
    ''' digit is a slot index. For example, typing 2 and 3, pressing Pos, then pressing 4 with home
    ''' chosen puts "23" on cmdHomePlayer4. Otherwise the digit is appended to the number being
    ''' typed. Exceptions are swallowed, so a failed key press changes nothing visible.
    ''' </summary>
    Private Sub KeyPadNumberSelected(ByVal iKeyVal As Integer)

        Try

            If iKeyPadPlayerNum > -1 Then  'Program should be in setting mode

                If bKeyPadHome Then  'Set home

                    ' Digits 0 and 6 to 9 match no Case. The mode is still cleared just below, so
                    ' the pending number is discarded without being placed on any button.
                    Select Case iKeyVal
                        ' The Integer is implicitly converted to the button's text. A number typed
                        ' with a leading zero therefore shows without it, so "07" becomes "7".
                        Case 1 : cmdHomePlayer1.Text = iKeyPadPlayerNum
                        Case 2 : cmdHomePlayer2.Text = iKeyPadPlayerNum
                        Case 3 : cmdHomePlayer3.Text = iKeyPadPlayerNum
                        Case 4 : cmdHomePlayer4.Text = iKeyPadPlayerNum
                        Case 5 : cmdHomePlayer5.Text = iKeyPadPlayerNum
                    End Select

                    iKeyPadPlayerNum = -1
                    txtKeyPadVal.Text = ""

                Else  'Set visiting

                    Select Case iKeyVal
                        Case 1 : cmdVisPlayer1.Text = iKeyPadPlayerNum
                        Case 2 : cmdVisPlayer2.Text = iKeyPadPlayerNum
                        Case 3 : cmdVisPlayer3.Text = iKeyPadPlayerNum
                        Case 4 : cmdVisPlayer4.Text = iKeyPadPlayerNum
                        Case 5 : cmdVisPlayer5.Text = iKeyPadPlayerNum
                    End Select

                    iKeyPadPlayerNum = -1
                    txtKeyPadVal.Text = ""

                End If

            Else 'Program should not be in setting mode

                ' Entry is limited to two characters, and extra digits are ignored. After "ERR"
                ' the length is already 3, so no digit is accepted until the Home or Vis button
                ' clears the box.
                If Len(txtKeyPadVal.Text) < 2 Then
                    txtKeyPadVal.Text = txtKeyPadVal.Text & iKeyVal
                End If

            End If

        Catch ex As Exception
            'do nothing
        End Try

    End Sub

    ''' <summary>
    ''' Each digit button only forwards its own digit. All mode handling happens in
    ''' KeyPadNumberSelected.
    ''' </summary>
    Private Sub cmdKey0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey0.Click
        Try
            KeyPadNumberSelected(0)
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    Private Sub cmdKey1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey1.Click
        Try
            KeyPadNumberSelected(1)
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    Private Sub cmdKey2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey2.Click
        Try
            KeyPadNumberSelected(2)
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    Private Sub cmdKey3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey3.Click
        Try
            KeyPadNumberSelected(3)
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    Private Sub cmdKey4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey4.Click
        Try
            KeyPadNumberSelected(4)
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    Private Sub cmdKey5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey5.Click
        Try
            KeyPadNumberSelected(5)
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    Private Sub cmdKey6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey6.Click
        Try
            KeyPadNumberSelected(6)
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    Private Sub cmdKey7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey7.Click
        Try
            KeyPadNumberSelected(7)
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    Private Sub cmdKey8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey8.Click
        Try
            KeyPadNumberSelected(8)
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    Private Sub cmdKey9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey9.Click
        Try
            KeyPadNumberSelected(9)
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    Private Sub cmdKeyPos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKeyPos.Click

        Try

            'Set the number that is currently in the box as the current keypad num selected
            If Not (txtKeyPadVal.Text = "") Then
                ' The text is implicitly converted to Integer, and this switches the keypad into
                ' slot-choosing mode. If the box shows "ERR", the conversion throws and the
                ' exception is swallowed, so the mode is not entered and "ERR" stays in the box.
                iKeyPadPlayerNum = txtKeyPadVal.Text
                txtKeyPadVal.Text = ""
            Else
                ' An empty box does not enter setting mode, and the "ERR" text blocks further
                ' digits until the box is cleared.
                txtKeyPadVal.Text = "ERR"
            End If

        Catch ex As Exception
            'do nothing
        End Try

    End Sub

    ''' <summary>
    ''' Only the team and the typed digits are reset. A number already captured by cmdKeyPos stays
    ''' pending, so switching team after pressing Pos changes which team's button receives it.
    ''' </summary>
    Private Sub cmdKeyPadHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKeyPadHome.Click
        Try
            txtKeyPadVal.Text = ""
            bKeyPadHome = True
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Works the same as the Home button but targets the visiting team's buttons. A pending number
    ''' is still kept.
    ''' </summary>
    Private Sub cmdKeyPadVis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKeyPadVis.Click
        Try
            txtKeyPadVal.Text = ""
            bKeyPadHome = False
        Catch ex As Exception
            'do nothing
        End Try
    End Sub

#End Region

#Region "Timer"

    ''' <summary>
    ''' The button's caption is the only record of whether the clock runs. The toggle depends on the
    ''' caption being exactly "Start" when stopped.
    ''' </summary>
    Private Sub cmdStartStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStartStop.Click

        Try

            If cmdStartStop.Text = "Start" Then
                GameTimer.Start()
                cmdStartStop.Text = "Stop"
            Else
                GameTimer.Stop()
                cmdStartStop.Text = "Start"
            End If

        Catch ex As Exception
            Dim eh As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", eh.InsertError("frmScorekeeper.cmdStartStop_Click->" & ex.Message), "Program Error")
        End Try

    End Sub

    ''' <summary>
    ''' Each tick removes one second and keeps both boxes at two digits, for example 02:00 to 01:59,
    ''' or 5 seconds shown as "05". Non-numeric text makes the conversion throw, and the catch
    ''' resets the boxes to 00:00 without stopping the timer. The next tick then finds 00:00 and
    ''' stops it.
    ''' </summary>
    Private Sub GameTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GameTimer.Tick

        Try
            Dim iMin As Integer = txtMinutes.Text
            Dim iSec As Integer = txtSeconds.Text

            ' When the seconds reach zero with minutes left, one minute is borrowed and the
            ' seconds restart at 59.
            If iSec = 0 Then  'Need to know how many minutes still left
                If iMin > 0 Then
                    iMin = IIf(iMin > 0, iMin - 1, 0)
                    iSec = 59
                Else  'Time is up, stop the timer
                    ' At 00:00 the timer stops and the caption returns to "Start". Both boxes are
                    ' still rewritten as "00" below.
                    GameTimer.Stop()
                    cmdStartStop.Text = "Start"
                End If
            Else
                iSec -= 1
            End If

            'Put the new time into the txtBox
            txtMinutes.Text = iMin.ToString.PadLeft(2, "0")
            txtSeconds.Text = iSec.ToString.PadLeft(2, "0")

        Catch ex As Exception
            txtMinutes.Text = "00"
            txtSeconds.Text = "00"
        End Try
    End Sub

    ''' <summary>
    ''' Returns the clock exactly as displayed, in the form minutes:seconds. The stat handlers use
    ''' it as the time stamp for each recorded stat.
    ''' </summary>
    Private Function GetGameTime() As String
        Try
            Return txtMinutes.Text & ":" & txtSeconds.Text
        Catch ex As Exception
            ' Any failure is rethrown with the method name prefixed and the original exception
            ' kept as the inner exception.
            Throw New Exception("GetGameTime->" & ex.Message, ex)
        End Try
    End Function

#End Region

End Class
