' Handles the scorekeeper window's menu commands, its history-pane toggle and its ten
' player-selection buttons. The menu handlers create, open, save, correct and recolor a game by
' calling into sk, then refresh the header labels, team stats and the score-history grid. A game
' file's path is always assigned to sk.XML_File before CreateGame or OpenGame. Each player button
' passes itself to HomePlayerSelected or VisPlayerSelected, which store the chosen number and side
' in form fields that the ShowSelPlayer helpers then read. Event handlers catch errors and report
' them through clsErrorHandler and notify, while helpers rethrow with their own name prefixed, so
' the message shows the call path.
Partial Public Class frmScorekeeper
    Inherits System.Windows.Forms.Form

    Private Sub cmdShowScoreHistory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdShowScoreHistory.Click
        Try
            ' The button's caption holds the toggle state: ">>" means narrow, so the form widens
            ' to 720 and the caption flips, and the next click narrows it back to 415.
            If cmdShowScoreHistory.Text = ">>" Then
                Me.Width = 720
                cmdShowScoreHistory.Text = "<<"
            Else
                Me.Width = 415
                cmdShowScoreHistory.Text = ">>"
            End If
        Catch ex As Exception
            ' The handler name is prefixed to the exception text before it goes to InsertError,
            ' and InsertError's result becomes the notification's second argument.
            Dim err = New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", err.InsertError("frmScorekeeper.cmdShowScoreHistory_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub NewGameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewGameToolStripMenuItem.Click
        Try
            Dim nGame As New frmNewGame
            Dim dtdate As DateTime
            Dim sHome, sVis As String
            sHome = ""
            sVis = ""
            ' Cancelling the dialog leaves the current game and every label untouched.
            If nGame.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' A blank home team, visiting team or file path aborts creation with a warning.
                ' XML_File is set before CreateGame so the new game is tied to the chosen path.
                If nGame.HomeTeam <> "" And nGame.VisitingTeam <> "" And nGame.GameFilePath <> "" Then
                    sk.XML_File = nGame.GameFilePath
                    sk.CreateGame(nGame.HomeTeam, nGame.VisitingTeam, nGame.GameDate)
                    notify.SuccessNotification("Game Created!", "Success")
                    ' The header is built from what GetGameInfo puts into sHome, sVis and dtdate,
                    ' not from the dialog fields, so it shows the game as sk holds it.
                    sk.GetGameInfo(sHome, sVis, dtdate)
                    lblGame.Text = sHome & " vs " & sVis & " - " & dtdate.ToShortDateString
                    lblHomeHead.Text = sHome
                    lblVisHead.Text = sVis
                    ' Controls are enabled last, so a failure in any earlier step leaves them in
                    ' their previous state.
                    EnableScorekeeper(True)
                Else
                    notify.WarningNotification("Game was not created! Please enter all game information.", "Missing Data Values")
                End If
            End If
        Catch ex As Exception
            Dim err = New clsErrorHandler
            notify.ErrorNotification("Could not load form.", err.InsertError("frmScorekeeper.NewGameToolStripMenuItem_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub OpenGameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenGameToolStripMenuItem.Click
        Try
            Dim dtdate As DateTime
            Dim sHome, sVis As String
            sHome = ""
            sVis = ""
            ' The dialog suggests "game.xml" and lists only .xml files.
            OpenFileDialog1.FileName = "game.xml"
            OpenFileDialog1.Filter = "XML Files|*.xml"
            If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The path must be set before OpenGame because OpenGame takes no argument.
                sk.XML_File = OpenFileDialog1.FileName
                sk.OpenGame()
                sk.GetGameInfo(sHome, sVis, dtdate)
                lblGame.Text = sHome & " vs " & sVis & " - " & dtdate.ToShortDateString
                lblHomeHead.Text = sHome
                lblVisHead.Text = sVis
                ' Team stats are refreshed before the controls are enabled and before the history
                ' is rebuilt.
                ShowTeamStats()
                EnableScorekeeper(True)
                LoadStatsForOpenedGame() '<<important that this comes AFTER team stats are loaded AFTER game is opened 
            End If
        Catch ex As Exception
            Dim err = New clsErrorHandler
            notify.ErrorNotification("Could not load form.", err.InsertError("frmScorekeeper.OpenGameToolStripMenuItem_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the score-history grid from scratch. It replays every points entry in table order,
    ''' keeps running home and visitor totals, and puts each new line at the top, colored by side.
    ''' </summary>
    Private Sub LoadStatsForOpenedGame()
        Try
            ' Display the score history pane for the given game.
            Dim sPlay, sHomeOrVis As String
            Dim dt As DateTime
            Dim tblScore As DataTable
            Dim totalHomeScore, totalVisitScore As Integer
            Dim row, scoreRow As DataRow
            Dim bIsHomePlay As Boolean
            sPlay = ""
            totalHomeScore = 0
            totalVisitScore = 0
            bIsHomePlay = True
            ' Clearing first stops a second open from appending to the previous game's history.
            dtblPlays.Rows.Clear()

            ' Only the points history is read, so fouls, rebounds and other stats never appear in
            ' this pane.
            tblScore = sk.GetStatHistory(clsScorekeeper.StatField.points) 'score is part of stat history

            ' Example: rows home 2, visitor 3, home 1 produce lines with Score:2-0, 2-3 and 3-3.
            ' Each is inserted at index 0, so 3-3 ends up on top.
            For Each scoreRow In tblScore.Rows
                Dim strValue As String
                strValue = scoreRow.Item("StatVal").ToString
                ' Any StatVal other than 3, 2 or 1 gives a blank play text but is still added to
                ' the running total. For example, "-2" subtracts 2 from that side's score.
                If strValue = "3" Then
                    sPlay = "Made 3pt"
                ElseIf strValue = "2" Then
                    sPlay = "Made 2pt"
                ElseIf strValue = "1" Then
                    sPlay = "Made FT"
                Else
                    sPlay = ""
                End If
                ' IsHome decides both which total grows and which color the line gets.
                If scoreRow.Item("IsHome") = True Then
                    totalHomeScore += scoreRow.Item("StatVal")
                    bIsHomePlay = True
                Else
                    totalVisitScore += scoreRow.Item("StatVal")
                    bIsHomePlay = False
                End If
                dt = New DateTime(scoreRow.Item("Time"))
                row = dtblPlays.NewRow
                ' Produces text such as "Player:12 - Made 3pt - Score:5-3  " followed by the
                ' GameTime value.
                row("Play") = "Player:" & scoreRow.Item("PlayerNumber") & " - " & sPlay & " - Score:" & totalHomeScore & "-" & totalVisitScore & "  " & scoreRow.Item("GameTime")
                dtblPlays.Rows.InsertAt(row, 0)
                ' Rebinding inside the loop means grid row 0 is the row that was just inserted
                ' when its color is set on the next line.
                dgvLastPlays.DataSource = dtblPlays
                dgvLastPlays.Rows(0).DefaultCellStyle.ForeColor = IIf(bIsHomePlay, cust.HomeColor, cust.VisitorColor)
            Next
        Catch ex As Exception
            ' The original exception is kept as the inner exception. The calling handler adds its
            ' own prefix and shows the message.
            Throw New Exception("LoadStatsForOpenedGame->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub SaveGameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveGameToolStripMenuItem.Click
        Try
            ' The success notice appears only when SaveGame returns without throwing.
            sk.SaveGame()
            notify.SuccessNotification("Game Saved!", "Success")
        Catch ex As Exception
            Dim err = New clsErrorHandler
            notify.ErrorNotification("Could not save game.", err.InsertError("frmScorekeeper.SaveGameToolStripMenuItem_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub CorrectStatsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CorrectStatsToolStripMenuItem.Click
        Try
            Dim cs As New frmCorrectStats
            ' The dialog receives the current sk. On OK the form takes back whatever instance the
            ' dialog then holds, refreshes team stats, and passes "Stat Adjustment" to
            ' AddStatToDatatable with 0 and True. On Cancel nothing changes.
            cs.ScoreKeeperClass = sk
            If cs.ShowDialog = Windows.Forms.DialogResult.OK Then
                sk = cs.ScoreKeeperClass
                ShowTeamStats()
                AddStatToDatatable("Stat Adjustment", 0, True)
            End If
        Catch ex As Exception
            Dim err = New clsErrorHandler
            notify.ErrorNotification("Could not load form.", err.InsertError("frmScorekeeper.CorrectStatsToolStripMenuItem_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub ViewStatsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewStatsToolStripMenuItem.Click
        Try
            ' A new stats window is created on every click and stored in the form's frmPlayerStats
            ' field. Because RefreshRequested is wired with Handles, the handler follows whichever
            ' instance the field holds. Show is modeless, so scorekeeping continues while the
            ' window is open.
            frmPlayerStats = New frmPlayerStats
            frmPlayerStats.ScoreKeeperClass = sk
            frmPlayerStats.Show()
        Catch ex As Exception
            Dim err = New clsErrorHandler
            notify.ErrorNotification("Could not load form.", err.InsertError("frmScorekeeper.ViewStatsToolStripMenuItem_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' The current sk is passed again before reloading, because the correction dialog can replace
    ''' sk after the stats window was opened.
    ''' </summary>
    Private Sub RefreshRequested() Handles frmPlayerStats.RefreshRequested
        Try
            frmPlayerStats.ScoreKeeperClass = sk
            frmPlayerStats.LoadStats()
        Catch ex As Exception
            Dim err = New clsErrorHandler
            notify.ErrorNotification("Could not refresh stats.", err.InsertError("frmScorekeeper.RefreshRequested->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub CustomizeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomizeToolStripMenuItem.Click
        Try
            Dim custom As New frmCustomColors
            ' After OK, colors are reloaded through cust.GetColors and applied to the form
            ' background and team labels. Cancel keeps the current colors.
            If custom.ShowDialog = Windows.Forms.DialogResult.OK Then
                cust.GetColors()
                Me.BackColor = cust.FormBackColor
                SetTeamLabelColors()
            End If
        Catch ex As Exception
            Dim err = New clsErrorHandler
            notify.ErrorNotification("Could not load form.", err.InsertError("frmScorekeeper.CustomizeToolStripMenuItem_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Each of the five home buttons passes itself as sender, so HomePlayerSelected reads the
    ''' player number from that button's caption.
    ''' </summary>
    Private Sub cmdHomePlayer1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHomePlayer1.Click
        Try
            HomePlayerSelected(sender)
        Catch ex As Exception
            Dim err = New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", err.InsertError("frmScorekeeper.cmdHomePlayer1_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdHomePlayer2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHomePlayer2.Click
        Try
            HomePlayerSelected(sender)
        Catch ex As Exception
            Dim err = New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", err.InsertError("frmScorekeeper.cmdHomePlayer2_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdHomePlayer3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHomePlayer3.Click
        Try
            HomePlayerSelected(sender)
        Catch ex As Exception
            Dim err = New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", err.InsertError("frmScorekeeper.cmdHomePlayer3_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdHomePlayer4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHomePlayer4.Click
        Try
            HomePlayerSelected(sender)
        Catch ex As Exception
            Dim err = New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", err.InsertError("frmScorekeeper.cmdHomePlayer4_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdHomePlayer5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHomePlayer5.Click
        Try
            HomePlayerSelected(sender)
        Catch ex As Exception
            Dim err = New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", err.InsertError("frmScorekeeper.cmdHomePlayer5_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Marks the home side as selected and stores the button caption as the home number. The
    ''' caption is converted implicitly, so a caption that cannot be converted throws here and
    ''' reaches the click handler. The visitor's last selection is kept in iSelVisPlayer.
    ''' </summary>
    Private Sub HomePlayerSelected(ByVal sender As Object)
        Try
            bHomePlayerSelected = True
            Dim btn As Button = CType(sender, Button)
            lblSelPlayer.Text = "Selected Number: " & btn.Text
            lblSelPlayer.ForeColor = cust.HomeColor
            iSelHomePlayer = btn.Text
            ' ResetButtonColors runs before this button is colored, so it cannot overwrite the
            ' highlight applied next.
            ResetButtonColors()
            btn.ForeColor = cust.HomeColor
            btn.BackColor = cust.SelectedButtonColor
            ' The stat labels read iSelHomePlayer, so they must come after it is assigned above.
            ' True makes them query the home side and use the home color.
            ShowSelPlayerPts(True)
            ShowSelPlayerFouls(True)
            ShowSelPlayerShots(True)
            ShowSelPlayerRebounds(True)
            ShowSelPlayerAssists(True)
            ShowSelPlayerBlocks(True)
            ShowSelPlayerSteals(True)
            ShowSelPlayerFoulShots(True)
            ShowSelPlayerTurnovers(True)
        Catch ex As Exception
            Throw New Exception("HomePlayerSelected->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each of the five visitor buttons passes itself as sender to VisPlayerSelected.
    ''' </summary>
    Private Sub cmdVisPlayer1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdVisPlayer1.Click
        Try
            VisPlayerSelected(sender)
        Catch ex As Exception
            Dim err = New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", err.InsertError("frmScorekeeper.cmdVisPlayer1_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdVisPlayer2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdVisPlayer2.Click
        Try
            VisPlayerSelected(sender)
        Catch ex As Exception
            Dim err = New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", err.InsertError("frmScorekeeper.cmdVisPlayer2_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdVisPlayer3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdVisPlayer3.Click
        Try
            VisPlayerSelected(sender)
        Catch ex As Exception
            Dim err = New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", err.InsertError("frmScorekeeper.cmdVisPlayer3_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdVisPlayer4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdVisPlayer4.Click
        Try
            VisPlayerSelected(sender)
        Catch ex As Exception
            Dim err = New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", err.InsertError("frmScorekeeper.cmdVisPlayer4_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdVisPlayer5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdVisPlayer5.Click
        Try
            VisPlayerSelected(sender)
        Catch ex As Exception
            Dim err = New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", err.InsertError("frmScorekeeper.cmdVisPlayer5_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors HomePlayerSelected for the visiting side. It clears bHomePlayerSelected, stores the
    ''' caption in iSelVisPlayer and fills the same labels with visitor stats and colors. The home
    ''' selection in iSelHomePlayer is left as it was.
    ''' </summary>
    Private Sub VisPlayerSelected(ByVal sender As Object)
        Try
            bHomePlayerSelected = False
            Dim btn As Button = CType(sender, Button)
            lblSelPlayer.Text = "Selected Number: " & btn.Text
            lblSelPlayer.ForeColor = cust.VisitorColor
            iSelVisPlayer = btn.Text
            ResetButtonColors()
            btn.ForeColor = cust.VisitorColor
            btn.BackColor = cust.SelectedButtonColor
            ShowSelPlayerPts(False)
            ShowSelPlayerFouls(False)
            ShowSelPlayerShots(False)
            ShowSelPlayerRebounds(False)
            ShowSelPlayerAssists(False)
            ShowSelPlayerBlocks(False)
            ShowSelPlayerSteals(False)
            ShowSelPlayerFoulShots(False)
            ShowSelPlayerTurnovers(False)
        Catch ex As Exception
            Throw New Exception("VisPlayerSelected->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' bIsHomeStat chooses both the stored player number (home or visitor) and the side passed to
    ''' GetPlayerStat. The two must match, or the lookup is done against the wrong team.
    ''' </summary>
    Private Sub ShowSelPlayerPts(ByVal bIsHomeStat As Boolean)
        Try
            If bIsHomeStat Then
                lblSelPlayerPts.Text = "Points: " & sk.GetPlayerStat(clsScorekeeper.StatField.points, iSelHomePlayer, clsScorekeeper.HomeOrVis.home)
            Else
                lblSelPlayerPts.Text = "Points: " & sk.GetPlayerStat(clsScorekeeper.StatField.points, iSelVisPlayer, clsScorekeeper.HomeOrVis.visitor)
            End If
            ' IIf evaluates both colors and returns an Object, which is converted back to a Color
            ' on assignment.
            lblSelPlayerPts.ForeColor = IIf(bIsHomeStat, cust.HomeColor, cust.VisitorColor)
        Catch ex As Exception
            Throw New Exception("ShowSelPlayerPts->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub ShowSelPlayerFouls(ByVal bIsHomeStat As Boolean)
        Try
            If bIsHomeStat Then
                lblSelPlayerFouls.Text = "Fouls: " & sk.GetPlayerStat(clsScorekeeper.StatField.fouls, iSelHomePlayer, clsScorekeeper.HomeOrVis.home)
            Else
                lblSelPlayerFouls.Text = "Fouls: " & sk.GetPlayerStat(clsScorekeeper.StatField.fouls, iSelVisPlayer, clsScorekeeper.HomeOrVis.visitor)
            End If
            lblSelPlayerFouls.ForeColor = IIf(bIsHomeStat, cust.HomeColor, cust.VisitorColor)
        Catch ex As Exception
            Throw New Exception("ShowSelPlayerFouls->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub ShowSelPlayerShots(ByVal bIsHomeStat As Boolean)
        Try
            Dim iTotalShots As Integer = 0
            Dim iPlayer As Integer = -1
            Dim eHomeOrVis As clsScorekeeper.HomeOrVis = Nothing
            ' IIf evaluates both arguments and returns Object, so the result is converted
            ' implicitly to Integer here and to the enum on the next line.
            iPlayer = IIf(bIsHomeStat, iSelHomePlayer, iSelVisPlayer)
            eHomeOrVis = IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor)
            ' Shots count two- and three-point attempts only. For example, 4 shots2 plus 2 shots3
            ' shows "Shots: 6". Free throws appear separately under Foul Shots.
            iTotalShots = sk.GetPlayerStat(clsScorekeeper.StatField.shots2, iPlayer, eHomeOrVis) + sk.GetPlayerStat(clsScorekeeper.StatField.shots3, iPlayer, eHomeOrVis)
            If bIsHomeStat Then
                lblSelPlayerShots.Text = "Shots: " & iTotalShots
            Else
                lblSelPlayerShots.Text = "Shots: " & iTotalShots
            End If

            lblSelPlayerShots.ForeColor = IIf(bIsHomeStat, cust.HomeColor, cust.VisitorColor)
        Catch ex As Exception
            Throw New Exception("ShowSelPlayerShots->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub ShowSelPlayerFoulShots(ByVal bIsHomeStat As Boolean)
        Try
            If bIsHomeStat Then
                ' Foul shots come from the shots1 field, which the Shots total above leaves out.
                lblSelPlayerFT.Text = "Foul Shots: " & sk.GetPlayerStat(clsScorekeeper.StatField.shots1, iSelHomePlayer, clsScorekeeper.HomeOrVis.home)
            Else
                lblSelPlayerFT.Text = "Foul Shots: " & sk.GetPlayerStat(clsScorekeeper.StatField.shots1, iSelVisPlayer, clsScorekeeper.HomeOrVis.visitor)
            End If
            lblSelPlayerFT.ForeColor = IIf(bIsHomeStat, cust.HomeColor, cust.VisitorColor)
        Catch ex As Exception
            Throw New Exception("ShowSelPlayerFoulShots->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub ShowSelPlayerRebounds(ByVal bIsHomeStat As Boolean)
        Try
            Dim iReb As Integer = 0
            Dim iPlayer As Integer = -1
            Dim eHomeOrVis As clsScorekeeper.HomeOrVis = Nothing
            iPlayer = IIf(bIsHomeStat, iSelHomePlayer, iSelVisPlayer)
            eHomeOrVis = IIf(bIsHomeStat, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor)
            ' Example: 3 defensive plus 2 offensive rebounds shows "Rebounds: 5".
            iReb = sk.GetPlayerStat(clsScorekeeper.StatField.drebounds, iPlayer, eHomeOrVis) + sk.GetPlayerStat(clsScorekeeper.StatField.orebounds, iPlayer, eHomeOrVis)
            lblSelPlayerRebs.Text = "Rebounds: " & iReb
            lblSelPlayerRebs.ForeColor = IIf(bIsHomeStat, cust.HomeColor, cust.VisitorColor)
        Catch ex As Exception
            Throw New Exception("ShowSelPlayerRebounds->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Like the points and fouls labels, assists use a single stat field for the side chosen by
    ''' bIsHomeStat.
    ''' </summary>
    Private Sub ShowSelPlayerAssists(ByVal bIsHomeStat As Boolean)
        Try
            If bIsHomeStat Then
                lblSelPlayerAssists.Text = "Assists: " & sk.GetPlayerStat(clsScorekeeper.StatField.assists, iSelHomePlayer, clsScorekeeper.HomeOrVis.home)
            Else
                lblSelPlayerAssists.Text = "Assists: " & sk.GetPlayerStat(clsScorekeeper.StatField.assists, iSelVisPlayer, clsScorekeeper.HomeOrVis.visitor)
            End If
            lblSelPlayerAssists.ForeColor = IIf(bIsHomeStat, cust.HomeColor, cust.VisitorColor)
        Catch ex As Exception
            Throw New Exception("ShowSelPlayerAssists->" & ex.Message, ex)
        End Try
    End Sub

End Class
