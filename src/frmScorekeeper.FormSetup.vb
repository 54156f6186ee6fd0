' Sets up the scorekeeper form and records plays in a newest-first history list. On load it reads
' the configured colors through cust and applies them to the form, the history grid and the team
' stat labels. It then disables every scoring control, gives the plays table its one column, and
' sets the default clock. The helpers wrap any exception with their own name before rethrowing, so
' the load handler logs one chained message such as "...->EnableScorekeeper->reason".
' cust.GetColors must run before any color is read, and BuildPlaysDatatable must run once before
' AddStatToDatatable, because rows need the "Play" column.
Partial Public Class frmScorekeeper
    Inherits System.Windows.Forms.Form

#Region "Game Form Subroutines"

    ''' <summary>
    ''' Calls run in a fixed order: colors are fetched first because the later steps read
    ''' cust.FormBackColor, HomeColor and VisitorColor. Any failure is logged through
    ''' clsErrorHandler and shown once to the user, not rethrown.
    ''' </summary>
    Private Sub frmGame_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            cust.GetColors()
            BackColor = cust.FormBackColor
            dgvLastPlays.BackgroundColor = cust.FormBackColor

            ResetButtonColors()
            SetTeamLabelColors()
            ' The player, stat, keypad and clock buttons, the clock boxes and the Edit, View and
            ' Save menus all start disabled after load.
            EnableScorekeeper(False)
            ' This must run only once per table, because adding a second column named "Play"
            ' throws a duplicate-name exception.
            BuildPlaysDatatable()
            ' The clock is preset to 20:00 as minutes and seconds text.
            txtMinutes.Text = "20"
            txtSeconds.Text = "00"
            'set gametimer interval to 1 second
            GameTimer.Interval = 1000

        Catch ex As Exception
            notify.ErrorNotification("Could not load form.", New clsErrorHandler().InsertError("frmScorekeeper.frmScorekeeper_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Sets the same Enabled value on every player, stat, keypad and clock control, plus three
    ''' menus, so the whole scoring surface is on or off together.
    ''' </summary>
    Private Sub EnableScorekeeper(ByVal bEnable As Boolean)
        Try

            'has to be enabled in order to change colors

            cmdHomePlayer1.Enabled = bEnable
            cmdHomePlayer2.Enabled = bEnable
            cmdHomePlayer3.Enabled = bEnable
            cmdHomePlayer4.Enabled = bEnable
            cmdHomePlayer5.Enabled = bEnable
            cmdVisPlayer1.Enabled = bEnable
            cmdVisPlayer2.Enabled = bEnable
            cmdVisPlayer3.Enabled = bEnable
            cmdVisPlayer4.Enabled = bEnable
            cmdVisPlayer5.Enabled = bEnable

            EditToolStripMenuItem.Enabled = bEnable
            ViewToolStripMenuItem.Enabled = bEnable
            SaveGameToolStripMenuItem.Enabled = bEnable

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
            cmdKeyPadHome.Enabled = bEnable
            cmdKeyPadVis.Enabled = bEnable
            cmdKeyPos.Enabled = bEnable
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
            cmdStartStop.Enabled = bEnable
            txtMinutes.Enabled = bEnable
            txtSeconds.Enabled = bEnable
        Catch ex As Exception
            Throw New Exception("EnableScorekeeper->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns all ten player buttons to black text on myButtonBackColor, whatever colors they had
    ''' before.
    ''' </summary>
    Private Sub ResetButtonColors()
        Try
            cmdHomePlayer1.ForeColor = Color.Black
            cmdHomePlayer2.ForeColor = Color.Black
            cmdHomePlayer3.ForeColor = Color.Black
            cmdHomePlayer4.ForeColor = Color.Black
            cmdHomePlayer5.ForeColor = Color.Black
            cmdVisPlayer1.ForeColor = Color.Black
            cmdVisPlayer2.ForeColor = Color.Black
            cmdVisPlayer3.ForeColor = Color.Black
            cmdVisPlayer4.ForeColor = Color.Black
            cmdVisPlayer5.ForeColor = Color.Black
            cmdHomePlayer1.BackColor = myButtonBackColor
            cmdHomePlayer2.BackColor = myButtonBackColor
            cmdHomePlayer3.BackColor = myButtonBackColor
            cmdHomePlayer4.BackColor = myButtonBackColor
            cmdHomePlayer5.BackColor = myButtonBackColor
            cmdVisPlayer1.BackColor = myButtonBackColor
            cmdVisPlayer2.BackColor = myButtonBackColor
            cmdVisPlayer3.BackColor = myButtonBackColor
            cmdVisPlayer4.BackColor = myButtonBackColor
            cmdVisPlayer5.BackColor = myButtonBackColor
        Catch ex As Exception
            Throw New Exception("ResetButtonColors->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Home labels get cust.HomeColor and visitor labels get cust.VisitorColor, matching the row
    ''' colors that AddStatToDatatable uses.
    ''' </summary>
    Private Sub SetTeamLabelColors()
        Try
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
    ''' Returns the bHomePlayerSelected flag unchanged, so the team is decided by that field at call
    ''' time.
    ''' </summary>
    Private Function IsHomeStat() As Boolean
        Try
            Return bHomePlayerSelected
        Catch ex As Exception
            Throw New Exception("IsHomeStat->" & ex.Message, ex)
        End Try
    End Function

    Private Sub BuildPlaysDatatable()
        Try
            Dim col As DataColumn = New DataColumn("Play", GetType(String))
            dtblPlays.Columns.Add(col)
        Catch ex As Exception
            Throw New Exception("BuildPlaysDatatable->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds one history line from the arguments, the current score labels and GetGameTime. For
    ''' example, player 4, text "3pt" and labels 10 and 8 give "Player:4 - 3pt - Score:10-8  "
    ''' followed by the time text. The score is whatever the labels show when this runs.
    ''' </summary>
    Private Sub AddStatToDatatable(ByVal sStatText As String, ByVal iSelPlayer As Integer, ByVal bIsHomeStat As Boolean)
        Try
            'add play to play history table
            Dim row As DataRow = dtblPlays.NewRow
            'NOTE:  text must be shorter than maximum field size in DB for successful insertion or insert will fail
            row("Play") = "Player:" & iSelPlayer & " - " & sStatText & " - Score:" & lblHomePts.Text & "-" & lblVisPts.Text & "  " & GetGameTime()

            ' Inserting at index 0 keeps the newest play first, which is why the next lines style
            ' grid row 0.
            dtblPlays.Rows.InsertAt(row, 0)

            ' The table is rebound after each insert, so grid row 0 is the row just added, and it
            ' gets the home or visitor color.
            dgvLastPlays.DataSource = dtblPlays
            dgvLastPlays.Rows(0).DefaultCellStyle.ForeColor = IIf(bIsHomeStat, cust.HomeColor, cust.VisitorColor)


        Catch ex As Exception
            Throw New Exception("AddStatToDatatable->" & ex.Message, ex)
        End Try
    End Sub

#End Region


End Class
