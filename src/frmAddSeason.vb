''' <summary>
''' Lets the user pick a team, see its seasons in a grid, add a new season, or save edits to
''' existing season names. On load it creates its helper objects, builds the grid columns, fills the
''' team and period combo boxes, and then selects the team passed in through TeamID when that value
''' is positive. Changing the team selection reloads the grid. One shared clsSeasons instance
''' carries Team_ID and the other values into each add, query or update call. Private helpers
''' rethrow with a method-name prefix, while event handlers log through clsErrorHandler and show an
''' error notification.
''' </summary>
Public Class frmAddSeason

    Private season As clsSeasons
    Private util As clsUtilityLib
    Private myutil As clsScoreKeepUtilLib
    ''' <summary>
    ''' A value of -1 means no team is preselected. Load reads this only once, so TeamID has to be
    ''' set before the form loads.
    ''' </summary>
    Private iTeamID As Integer = -1
    Private notify As clsNotify

    Private Sub frmAddSeason_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' The season object must exist before the combo boxes are filled, because a team
            ' selection change calls FillSeasonDataGrid, which uses it.
            season = New clsSeasons()
            util = New clsUtilityLib()
            myutil = New clsScoreKeepUtilLib()
            notify = New clsNotify()

            Call SetupDataGridView()
            Call FillComboBoxes()
            ' Setting SelectedValue raises SelectedIndexChanged, which loads that team's seasons
            ' into the grid.
            If iTeamID > 0 Then
                cbTeams.SelectedValue = iTeamID
            End If

        Catch ex As Exception
            Dim errH As New clsErrorHandler()
            notify.ErrorNotification("Could not load form.", errH.InsertError("frmAddSeason.frmAddSeason_Load->" & ex.Message), "Program Error")
        End Try

    End Sub


    Private Sub FillComboBoxes()

        Try
            myutil.FillTeamsComboBox(cbTeams)
            myutil.FillNumPeriodsComboBox(cbNumBreaks)

        Catch ex As Exception
            Throw New Exception("frmAddSeason.FillComboBoxes->" & ex.Message, ex)
        End Try

    End Sub


    Private Sub cbTeams_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTeams.SelectedIndexChanged

        Try
            Call FillSeasonDataGrid()
        Catch ex As Exception
            Dim errH As New clsErrorHandler()
            notify.ErrorNotification("Problem with selection.", errH.InsertError("frmAddSeason.cbTeams_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try

    End Sub

    Private Sub cmdAddSeason_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddSeason.Click

        Try
            ' A blank or whitespace-only name only shows a warning, and nothing is saved.
            If txtSeason.Text.Trim <> "" Then
                season.Team_ID = cbTeams.SelectedValue
                season.Season_Name = txtSeason.Text.Trim
                season.Number_Of_Periods = cbNumBreaks.SelectedValue
                season.AddSeason()
                notify.SuccessNotification("Season Added!", "Success")
                ' Setting DialogResult closes a form shown with ShowDialog and reports OK to the
                ' caller.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                notify.WarningNotification("Please enter a season name.", "Missing Data Values")
            End If
        Catch ex As Exception
            Dim errH As New clsErrorHandler()
            notify.ErrorNotification("Could not add season.", errH.InsertError("frmAddSeason.cmdAddSeason_Click->" & ex.Message), "Program Error")
        End Try

    End Sub


    Private Sub SetupDataGridView()

        Try
            'Style the DataGridView control for improved readability
            With dgvSeasons.ColumnHeadersDefaultCellStyle
                .BackColor = Color.Navy
                .ForeColor = Color.White
                .Font = New Font(dgvSeasons.Font, FontStyle.Bold)
            End With

            With dgvSeasons
                'setup the individual dgvSeasons attributes
                .EditMode = DataGridViewEditMode.EditOnEnter
                .Name = "dgvSeasons"
                .Location = New Point(8, 8)
                .Size = New Size(500, 300)
                .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
                .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised
                .CellBorderStyle = DataGridViewCellBorderStyle.Single
                .GridColor = SystemColors.ActiveBorder
                .RowHeadersVisible = False

                ' The hidden ID column carries each row's key so that cmdUpdate_Click can tell
                ' which season to update.
                Dim idColumn As New DataGridViewTextBoxColumn
                idColumn.HeaderText = "Season_ID"
                idColumn.Name = "Season_ID"
                idColumn.Visible = False
                dgvSeasons.Columns.Add(idColumn)

                Dim teamColumn As New DataGridViewTextBoxColumn
                teamColumn.HeaderText = "Season"
                teamColumn.Name = "Season_Name"
                dgvSeasons.Columns.Add(teamColumn)

                Dim breaksColumn As New DataGridViewTextBoxColumn
                breaksColumn.HeaderText = "Half / Quarters"
                breaksColumn.Name = "Number_Of_Periods"
                breaksColumn.Width = 125
                ' The period text cannot be edited, so the "Quarters"/"Halves" text read back on
                ' update is always the text written by FillSeasonDataGrid.
                breaksColumn.ReadOnly = True
                dgvSeasons.Columns.Add(breaksColumn)

                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False
                .BackgroundColor = Color.Honeydew
                .Dock = DockStyle.Fill

            End With


        Catch ex As Exception
            Throw New Exception("frmAddSeason.SetupDataGridView->" & ex.Message, ex)
        End Try

    End Sub

    Private Sub FillSeasonDataGrid()
        Try
            ' The array is reused for every row, and only indexes 0 to 2 are filled, matching the
            ' three columns.
            Dim row(4) As String
            ' Clearing first stops seasons from a previously selected team from staying in the
            ' grid.
            dgvSeasons.Rows.Clear()
            season.Team_ID = cbTeams.SelectedValue
            Dim dt As DataTable = season.GetSeasonsForTeam()
            For i As Integer = 0 To dt.Rows.Count - 1
                row(0) = util.DsIntField(dt, i, "Season_ID", 0)
                row(1) = util.DsStrField(dt, i, "Season_Name", False, Nothing)

                ' A missing value defaults to 4 and shows "Quarters". Any other value, for example
                ' 2, shows "Halves".
                If util.DsIntField(dt, i, "Number_Of_Periods", 4) = 4 Then
                    row(2) = "Quarters"
                Else : row(2) = "Halves"
                End If

                dgvSeasons.Rows.Add(row)
            Next
        Catch ex As Exception
            Throw New Exception("frmAddSeason.FillSeasonDataGrid->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Try

            ' Team_ID is set once before the loop because every row belongs to the selected team.
            season.Team_ID = cbTeams.SelectedValue
            For i As Integer = 0 To dgvSeasons.Rows.Count - 1

                season.Season_ID = dgvSeasons.Rows(i).Cells("Season_ID").FormattedValue
                season.Season_Name = dgvSeasons.Rows(i).Cells("Season_Name").FormattedValue
                ' This reverses the display mapping: "Quarters" becomes 4 and anything else
                ' becomes 2.
                season.Number_Of_Periods = IIf(dgvSeasons.Rows(i).Cells("Number_Of_Periods").FormattedValue = "Quarters", 4, 2)
                ' Rows whose name was cleared are skipped rather than saved with an empty name.
                If season.Season_Name <> "" Then
                    season.UpdateSeason()
                End If
            Next
            notify.SuccessNotification("Seasons successfully updated!", "Success")
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            Dim errH As New clsErrorHandler()
            notify.ErrorNotification("Could not update seasons.", errH.InsertError("frmAddSeason.cmdUpdate_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' The property is write-only and is used only by Load, so it has to be set between creating
    ''' the form and showing it.
    ''' </summary>
    Public WriteOnly Property TeamID() As Integer
        Set(ByVal value As Integer)
            iTeamID = value
        End Set
    End Property

End Class
