' Builds a multi-season game report for one team. Picking a team refills the season list and
' clears the report. The create button resets the totals and appends each selected season's games
' to the grid, keeping running totals in the text boxes and in iTotalGames. TeamID must be set
' before the form loads, because Load is the only place it is read to preselect the team.
Option Explicit On

Imports System.Data.OleDb
Public Class frmMultiSeasonGamesRpt
    Private myutil As clsScoreKeepUtilLib
    Private util As clsUtilityLib
    Private stat As clsStats
    Private game As clsGames
    ''' <summary>
    ''' Preset team chosen by the caller; -1 means no preselection.
    ''' </summary>
    Private iTeamID As Integer = -1
    ''' <summary>
    ''' Running game count across all seasons in one report, used to divide for the averages.
    ''' </summary>
    Private iTotalGames As Integer = 0
    Private notify As clsNotify

    Private Sub frmMultiSeasonGamesRpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'instantiate class modules
            myutil = New clsScoreKeepUtilLib
            util = New clsUtilityLib
            stat = New clsStats
            game = New clsGames
            notify = New clsNotify

            LoadComboBoxes()

            ' Setting SelectedValue raises SelectedIndexChanged, which fills the season list for
            ' the preset team.
            If iTeamID > 0 Then cbTeams.SelectedValue = iTeamID

        Catch ex As Exception
            Dim myError As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", myError.InsertError("frmMultiSeasonGamesRpt.frmMultiSeasonGamesRpt_Load->" & ex.Message), "Program Error")
        End Try
    End Sub
    Private Sub LoadComboBoxes()
        Try
            myutil.FillTeamsComboBox(cbTeams)
        Catch ex As Exception
            Throw New Exception("frmMultiSeasonGamesRpt.LoadComboBoxes->" & ex.Message, ex)
        End Try
    End Sub
    Private Sub cbTeams_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTeams.SelectedIndexChanged
        Try
            ' The old report is cleared because it belonged to the previously selected team.
            myutil.FillSeasonsListBox(lstSeasons, cbTeams.SelectedValue)

            dgvGames.Rows.Clear()

            ' Blanks every total; the create button seeds them with 0 before any accumulation
            ' happens.
            txtWon.Text = ""
            txtLost.Text = ""
            txtTied.Text = ""
            txtPointsFor.Text = ""
            txtPointsAgainst.Text = ""
            txtTotalGames.Text = ""
            txtAvgPointsFor.Text = ""
            txtAvgPointsAgainst.Text = ""
            txtGameResults.Text = ""

        Catch ex As Exception
            Dim myError As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", myError.InsertError("frmMultiSeasonGamesRpt.cbTeams_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Appends one season's games below the rows already in the grid, looks up both teams' points
    ''' for each game, and adds them to the win/loss/tie and points totals. It is called once per
    ''' selected season.
    ''' </summary>
    Private Sub FillGamesDataGrid(ByVal iSeasonID As Integer)
        Dim dt As New DataTable
        Dim intCounter As Integer
        Dim iPrevRowCount As Integer = 0
        Dim iRowsAdded As Integer
        Dim iOurScore, iTheirScore As Integer

        Try
            iPrevRowCount = 0
            ' Offset for the new rows: with 5 rows from an earlier season and 3 games here, rows
            ' 5, 6 and 7 are written.
            iPrevRowCount = dgvGames.Rows.Count

            game = New clsGames
            game.Season_ID = iSeasonID
            dt = game.GetGamesForSeason()

            For intCounter = 0 To dt.Rows.Count - 1
                dgvGames.Rows.Add()
                iRowsAdded = intCounter + iPrevRowCount
                dgvGames.Rows(iRowsAdded).Cells("Game_ID").Value = util.DsIntField(dt, intCounter, "Game_ID", 0)
                dgvGames.Rows(iRowsAdded).Cells("Season_ID").Value = util.DsIntField(dt, intCounter, "Season_ID", 0)
                dgvGames.Rows(iRowsAdded).Cells("Game_Number").Value = util.DsIntField(dt, intCounter, "Game_Number", 0)
                dgvGames.Rows(iRowsAdded).Cells("Game_Date").Value = util.FormatDate(CDate(util.DsStrField(dt, intCounter, "Game_Date", False, Nothing)))
                dgvGames.Rows(iRowsAdded).Cells("Played_Against").Value = util.DsStrField(dt, intCounter, "Played_Against", False, Nothing)
                dgvGames.Rows(iRowsAdded).Cells("Game_Results").Value = util.DsStrField(dt, intCounter, "Game_Results", False, Nothing)

                'Collect points for each team
                stat.Game_ID = CInt(dgvGames.Rows(iRowsAdded).Cells("Game_ID").Value)

                'Our Score
                iOurScore = stat.GetStatForGameID(True, clsScorekeeper.StatField.points.ToString)
                'Their Score
                iTheirScore = stat.GetStatForGameID(False, clsScorekeeper.StatField.points.ToString)

                dgvGames.Rows(iRowsAdded).Cells("Our_Score").Value = iOurScore
                dgvGames.Rows(iRowsAdded).Cells("Their_Score").Value = iTheirScore


                'incrament our team's stats if game was played in selected season
                With txtPointsFor
                    ' The text holds a number, so + adds numerically: "12" plus 7 gives 19. It
                    ' relies on the box having been seeded with 0.
                    .Text += iOurScore
                End With
                With txtPointsAgainst
                    .Text += iTheirScore
                End With

                'Collect total games for avg calcs
                iTotalGames += 1

                'determine game result and increment totals
                If iOurScore > iTheirScore Then
                    With txtWon
                        .Text += 1
                    End With
                ElseIf iOurScore < iTheirScore Then
                    With txtLost
                        .Text += 1
                    End With
                Else
                    With txtTied
                        .Text += 1
                    End With
                End If

            Next
            ' Recomputed after every season, so the final values cover all seasons; for example,
            ' 47 points over 3 games shows 15.67.
            txtAvgPointsFor.Text = IIf(iTotalGames > 0, Format(CDbl(txtPointsFor.Text) / iTotalGames, "##.##"), 0)
            txtAvgPointsAgainst.Text = IIf(iTotalGames > 0, Format(CDbl(txtPointsAgainst.Text) / iTotalGames, "##.##"), 0)

            'write iTotalGames to textbox
            txtTotalGames.Text = CStr(iTotalGames)

        Catch ex As Exception
            Throw New Exception("FillGamesDataGrid->" & ex.Message, ex)
        End Try
    End Sub
    Private Sub dgvGames_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvGames.RowEnter
        Try
            ' Shows the result text of the row being entered in the larger comments box.
            txtGameResults.Text = dgvGames.Rows(e.RowIndex).Cells("Game_Results").Value
        Catch ex As Exception
            Dim myError As New clsErrorHandler
            notify.ErrorNotification("Could not load comments.", myError.InsertError("frmMultiSeasonGamesRpt.dgvGames_RowEnter->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdCreateRpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCreateRpt.Click
        Dim iCounter As Integer
        Dim dvSeason As System.Data.DataRowView
        Try
            'clear report area
            dgvGames.Rows.Clear()
            iTotalGames = 0
            txtPointsFor.Text = 0
            txtPointsAgainst.Text = 0
            txtWon.Text = 0
            txtLost.Text = 0
            txtTied.Text = 0
            txtTotalGames.Text = 0

            'Have to loop backwards as the listbox is NOT a datasource....
            For iCounter = lstSeasons.SelectedItems.Count - 1 To 0 Step -1
                ' Each selected item is a DataRowView; its first column is passed on as the season
                ' ID.
                dvSeason = lstSeasons.SelectedItems(iCounter)
                FillGamesDataGrid(dvSeason(0))
            Next

        Catch ex As Exception
            Dim myError As New clsErrorHandler
            notify.ErrorNotification("Could not create report.", myError.InsertError("frmMultiSeasonGamesRpt.cmdCreateRpt_Click->" & ex.Message), "Program Error")
        End Try
    End Sub
    Private Sub frmMultiSeasonGamesRpt_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Try
            ' Any resize error is discarded, so resizing never shows a message.
            ResizeDataGrid()
        Catch ex As Exception
            'do nothing
            Dim myError As Exception = ex
            myError = Nothing
        End Try
    End Sub
    Private Sub ResizeDataGrid()
        Dim iWidthChange As Integer
        Dim iHeightChange As Integer
        Try
            ' The grid keeps a 40 px margin in width and stops 50 px above the form's bottom edge.
            ' For example, an 800x600 form with the grid top at 120 gives a grid of 760 by 430.
            iWidthChange = Me.Width - 40
            iHeightChange = Me.Height - dgvGames.Top - 50

            dgvGames.Width = iWidthChange
            dgvGames.Height = iHeightChange

            'Resize Comments
            txtGameResults.Width = Me.Width - txtGameResults.Left - 30

        Catch ex As Exception
            Throw New Exception("frmMultiSeasonGamesRpt.ResizeChart->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Write-only and read only in Load, so it has no effect once the form is shown.
    ''' </summary>
    Public WriteOnly Property TeamID() As Integer
        Set(ByVal Value As Integer)
            iTeamID = Value
        End Set
    End Property
End Class
