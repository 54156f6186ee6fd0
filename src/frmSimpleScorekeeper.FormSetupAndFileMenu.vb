' Runs a basketball scorekeeping form. On load it creates its helper objects, applies the saved
' colors and locks every game control until a game exists. New Game and Open Game both point sk at
' an XML file, read the team names and date back through GetGameInfo, fill the headings, show team
' totals and only then unlock play. Plays are logged as text rows in a one-column table, with each
' new row inserted at the top and colored by team. The helpers rethrow errors with their own name
' prefixed, so the event handlers report a chain such as "Caller->Helper->message".
Partial Public Class frmSimpleScorekeeper
    Inherits System.Windows.Forms.Form

    '*** Controls ***

    '*** Class Variables ***

    Private Sub frmSimpleScorekeeper_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            'Create instances of classes
            cust = New clsCustomize()
            sk = New clsScorekeeper()
            notify = New clsNotify()

            'Get Color settings and assign
            cust.GetColors()
            ' GetColors runs before any color property is read, here and in SetTeamLabelColors
            ' just below.
            Me.BackColor = cust.FormBackColor
            dgvLastPlays.BackgroundColor = cust.FormBackColor
            SetTeamLabelColors()

            'Disallow game play until New Game Created or opened saved game
            EnableScorekeeper(False)

            'Build plays datatable
            BuildPlaysDatatable()

            'Default time to 20 minutes
            txtMinutes.Text = "20"
            ' The clock starts at 20:00, and an interval of 1000 ms makes GameTimer tick once per
            ' second.
            txtSeconds.Text = "00"
            GameTimer.Interval = 1000

        Catch ex As Exception
            Dim oErrHand As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", oErrHand.InsertError("frmSimpleScorekeeper.frmSimpleScorekeeper_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

#Region "Private Helper Functions"

    ''' <summary>
    ''' Switches the editing menus, stat buttons, keypad and clock inputs on or off as one group.
    ''' New Game and Open Game are not in the group, so they stay usable while play is locked.
    ''' </summary>
    Private Sub EnableScorekeeper(ByVal bEnable As Boolean)
        Try
            'Menus
            EditToolStripMenuItem.Enabled = bEnable
            ViewToolStripMenuItem.Enabled = bEnable
            SaveGameToolStripMenuItem.Enabled = bEnable

            'Action Buttons
            cmd3pt.Enabled = bEnable
            cmd2pt.Enabled = bEnable
            cmd1pt.Enabled = bEnable
            cmdFoul.Enabled = bEnable
            cmdShot3.Enabled = bEnable
            cmdShot2.Enabled = bEnable
            cmdShot1.Enabled = bEnable
            cmdDRebound.Enabled = bEnable
            cmdORebound.Enabled = bEnable
            cmdAssist.Enabled = bEnable
            cmdBlock.Enabled = bEnable
            cmdSteal.Enabled = bEnable
            cmdTurnover.Enabled = bEnable

            'Keypad
            cmdKeyPadHome.Enabled = bEnable
            cmdKeyPadVis.Enabled = bEnable
            cmdKey0.Enabled = bEnable
            cmdKey1.Enabled = bEnable
            cmdKey2.Enabled = bEnable
            cmdKey3.Enabled = bEnable
            cmdKey4.Enabled = bEnable
            cmdKey5.Enabled = bEnable
            cmdKey6.Enabled = bEnable
            cmdKey7.Enabled = bEnable
            cmdKey8.Enabled = bEnable
            cmdKey9.Enabled = bEnable

            'Time
            cmdStartStop.Enabled = bEnable
            txtMinutes.Enabled = bEnable
            txtSeconds.Enabled = bEnable

        Catch ex As Exception
            ' Prefixes the method name and keeps the original exception as InnerException, which
            ' builds the call chain that the event handlers log.
            Throw New Exception("EnableScorekeeper->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Home labels take HomeColor and visitor labels take VisitorColor. The same two colors tint
    ''' the log rows and the selected-player label, so each team's text matches everywhere.
    ''' </summary>
    Private Sub SetTeamLabelColors()
        Try
            'Set Color of home team Labels
            lblHomeAssists.ForeColor = cust.HomeColor
            lblHomeBlocks.ForeColor = cust.HomeColor
            lblHomeFouls.ForeColor = cust.HomeColor
            lblHomeHead.ForeColor = cust.HomeColor
            lblHomePts.ForeColor = cust.HomeColor
            lblHomeRebs.ForeColor = cust.HomeColor
            lblHomeShots.ForeColor = cust.HomeColor
            lblHomeShots1.ForeColor = cust.HomeColor
            lblHomeSteals.ForeColor = cust.HomeColor
            lblHomeTurnovers.ForeColor = cust.HomeColor

            'Set Color of visitor team Labels
            lblVisAssists.ForeColor = cust.VisitorColor
            lblVisBlocks.ForeColor = cust.VisitorColor
            lblVisFouls.ForeColor = cust.VisitorColor
            lblVisHead.ForeColor = cust.VisitorColor
            lblVisPts.ForeColor = cust.VisitorColor
            lblVisRebs.ForeColor = cust.VisitorColor
            lblVisShots.ForeColor = cust.VisitorColor
            lblVisShots1.ForeColor = cust.VisitorColor
            lblVisSteals.ForeColor = cust.VisitorColor
            lblVisTurnovers.ForeColor = cust.VisitorColor
        Catch ex As Exception
            Throw New Exception("SetTeamLabelColors->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns bHomePlayerSelected, the flag that decides whether a keypad entry belongs to the
    ''' home team or the visitors.
    ''' </summary>
    Private Function IsHomeStat() As Boolean
        Try
            Return bHomePlayerSelected
        Catch ex As Exception
            Throw New Exception("IsHomeStat->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Adds the single string column "Play" that AddStatToDatatable writes to. It must run before
    ''' any play is logged, and a second call would fail because DataTable rejects duplicate column
    ''' names.
    ''' </summary>
    Private Sub BuildPlaysDatatable()
        Try
            Dim dcol As DataColumn
            dcol = New DataColumn("Play", GetType(String))
            dtblPlays.Columns.Add(dcol)
        Catch ex As Exception
            Throw New Exception("BuildPlaysDatatable->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub AddStatToDatatable(ByVal sStatText As String, ByVal iSelPlayer As Integer, ByVal bIsHomeStat As Boolean)
        Try
            Dim drow As DataRow
            drow = dtblPlays.NewRow
            ' The score comes from the point labels as they stand at the moment of the call. For
            ' example, home player 23 with text "Steal" at 45 to 40 gives "Player:23 - Steal -
            ' Score:45-40" followed by two spaces and the game time.
            drow("Play") = "Player:" & CStr(iSelPlayer) & " - " & sStatText & " - " & "Score:" & lblHomePts.Text & "-" & lblVisPts.Text & "  " & GetGameTime()
            ' Inserting at index 0 keeps the newest play first, which is why row 0 of the grid is
            ' styled next.
            dtblPlays.Rows.InsertAt(drow, 0)
            ' The table is bound again after every insert so the grid shows the new row.
            dgvLastPlays.DataSource = dtblPlays
            ' IIf evaluates both colors and returns an Object that is converted to a Color. Home
            ' plays get the home color and all others the visitor color.
            dgvLastPlays.Rows(0).DefaultCellStyle.ForeColor = IIf(bIsHomeStat = True, cust.HomeColor, cust.VisitorColor)
        Catch ex As Exception
            Throw New Exception("AddStatToDatatable->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub cmdShowScoreHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowScoreHistory.Click
        Try
            ' The button text doubles as the panel state: ">>" means collapsed, so the form widens
            ' to 720 to reveal the play history, and "<<" shrinks it back to 415.
            If cmdShowScoreHistory.Text = ">>" Then
                Me.Width = 720
                cmdShowScoreHistory.Text = "<<"
            Else
                Me.Width = 415
                cmdShowScoreHistory.Text = ">>"
            End If

        Catch ex As Exception
            MsgBox("cmdShowScoreHistory_Click->" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the keypad number as the selected player for the chosen team, colors the heading by
    ''' team, then refreshes each per-player stat display. Each of those calls takes only the team
    ''' flag.
    ''' </summary>
    Private Sub ShowPlayerStats(ByVal bHomePlayer As Boolean)
        Try
            lblSelPlayer.Text = "Selected Number: " & txtKeyPadVal.Text
            lblSelPlayer.ForeColor = IIf(bHomePlayer = True, cust.HomeColor, cust.VisitorColor)
            'Show Player stats
            If bHomePlayer = True Then
                ' The keypad text is assigned to the field directly and relies on implicit
                ' conversion.
                iSelHomePlayer = txtKeyPadVal.Text
            Else
                iSelVisPlayer = txtKeyPadVal.Text
            End If

            ShowSelPlayerPts(bHomePlayer)
            ShowSelPlayerFouls(bHomePlayer)
            ShowSelPlayerShots(bHomePlayer)
            ShowSelPlayerRebounds(bHomePlayer)
            ShowSelPlayerAssists(bHomePlayer)
            ShowSelPlayerBlocks(bHomePlayer)
            ShowSelPlayerSteals(bHomePlayer)
            ShowSelPlayerFoulShots(bHomePlayer)
            ShowSelPlayerTurnovers(bHomePlayer)
        Catch ex As Exception
            Throw New Exception("ShowPlayerStats->" & ex.Message, ex)
        End Try
    End Sub

#End Region

#Region "Player Stats"
    Private Sub cmdViewPlyrStats_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewPlyrStats.Click
        Try

            ' An empty keypad does nothing, so no player is selected and no stats change.
            If txtKeyPadVal.Text <> "" Then

                If IsHomeStat() = True Then
                    'Home
                    iSelHomePlayer = txtKeyPadVal.Text
                    ShowPlayerStats(True)
                Else
                    'Visitor
                    iSelVisPlayer = txtKeyPadVal.Text
                    ShowPlayerStats(False)
                End If
            End If
        Catch ex As Exception
            Dim oErrHand As New clsErrorHandler
            notify.ErrorNotification("Could not view stats.", oErrHand.InsertError("frmSimpleScorekeeper.cmdViewPlyrStats_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

#End Region

#Region "File Menu Commands"
    ''' <summary>
    ''' The save prompt appears only when XML_File is non-empty, which New Game and Open Game set.
    ''' The close goes ahead whether the user answers Yes or No.
    ''' </summary>
    Private Sub frmSimpleScorekeeper_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            'Ask if user wants to save game
            If sk.XML_File <> "" Then
                ' A Yes answer saves to the path already held in sk.XML_File, because SaveGame
                ' takes no argument.
                If MsgBox("Save Game?", MsgBoxStyle.YesNo, "Save?") = MsgBoxResult.Yes Then

                    'Call SaveGame Function
                    sk.SaveGame()
                    MsgBox("Game Saved!")
                End If
            End If

        Catch ex As Exception
            Dim oErrHand As New clsErrorHandler
            notify.ErrorNotification("Problem occurred while closing form.", oErrHand.InsertError("frmSimpleScorekeeper.frmSimpleScorekeeper_FormClosing->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub NewGameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewGameToolStripMenuItem.Click

        Try
            'Create instance of new game form
            Dim frmNG As New frmNewGame()

            'Initialize variables to hold new game data
            Dim strHomeNam As String = ""
            Dim strVisNam As String = ""
            ' These three values start empty and are filled by GetGameInfo through its arguments
            ' once the game exists.
            Dim dtGameDate As Date

            'Get New Game Data
            If frmNG.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                ' All three entries must be non-empty. And evaluates every part, unlike AndAlso,
                ' which has no effect here because the checks have no side effects.
                If frmNG.HomeTeam <> "" And frmNG.VisitingTeam <> "" And frmNG.GameFilePath <> "" Then

                    'Set XML file path
                    sk.XML_File = frmNG.GameFilePath

                    'Call sk.CreateGame function
                    sk.CreateGame(frmNG.HomeTeam, frmNG.VisitingTeam, frmNG.GameDate)
                    MsgBox("Game Created!")

                    'Start from an empty log and zero totals
                    dtblPlays.Rows.Clear()
                    ' ShowTeamStats runs after CreateGame, so the totals it shows come from the
                    ' new game.
                    ShowTeamStats()

                    'Get Game Info
                    sk.GetGameInfo(strHomeNam, strVisNam, dtGameDate)

                    'Load Game Info
                    lblGame.Text = strHomeNam & " vs " & strVisNam & " - " & dtGameDate.ToShortDateString
                    ' The team headings show the names stored in the game, not the text typed in
                    ' the dialog.
                    lblHomeHead.Text = strHomeNam
                    lblVisHead.Text = strVisNam

                    'Allow game play
                    EnableScorekeeper(True)
                Else
                    ' Play stays locked, and sk.XML_File keeps its earlier value because it is set
                    ' only on the success path.
                    MsgBox("Game was not created! Please enter all game information.")
                End If

            End If

        Catch ex As Exception
            Dim oErrHand As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", oErrHand.InsertError("frmSimpleScorekeeper.NewGameToolStripMenuItem_Click->" & ex.Message), "Program Error")
        End Try

    End Sub

    ''' <summary>
    ''' Loads a saved game in a fixed order. The path is set first, because OpenGame and GetGameInfo
    ''' take no path, then the headings and totals are shown, play is unlocked and the past plays
    ''' are loaded into the grid.
    ''' </summary>
    Private Sub OpenGameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenGameToolStripMenuItem.Click
        Try

            'Set file to open later
            Dim strHomeNam As String = ""
            Dim strVisNam As String = ""
            Dim dtGameDate As Date

            'Set file path variable
            OpenFileDialog1.FileName = "game.xml"
            OpenFileDialog1.Filter = "XML Files|*.xml"
            If OpenFileDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then

                'Set XML file path
                sk.XML_File = OpenFileDialog1.FileName

                'Call sk.OpenGame function
                sk.OpenGame()

                'Get Game Info
                sk.GetGameInfo(strHomeNam, strVisNam, dtGameDate)

                'Load Game Info
                lblGame.Text = strHomeNam & " vs " & strVisNam & " - " & dtGameDate.ToShortDateString
                lblHomeHead.Text = strHomeNam
                lblVisHead.Text = strVisNam

                'Get current stat data from opened game
                ShowTeamStats()

                'Allow game play
                EnableScorekeeper(True)

                'Load game stats into past plays grid
                LoadStatsForOpenedGame()
            End If
        Catch ex As Exception
            Dim oErrHand As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", oErrHand.InsertError("frmSimpleScorekeeper.OpenGameToolStripMenuItem_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

#End Region

End Class
