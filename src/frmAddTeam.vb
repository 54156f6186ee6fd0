''' <summary>
''' Lets the user add a new team and edit, reorder and save existing teams through one tabbed form.
''' Load creates the shared clsTeams, clsUtilityLib and clsNotify objects and builds the grid
''' columns, and every other handler relies on them existing. Changing tabs reloads the grid from
''' the team table, the move buttons shift rows, and Update writes each row back with a sort order
''' taken from its grid position. Private helpers rethrow with their name prefixed, and each event
''' handler logs the chained message and shows an error notice.
''' </summary>
Public Class frmAddTeam

    ''' <summary>
    ''' One clsTeams instance is reused as the record buffer for adding and for every row of an
    ''' update, and its properties are overwritten before each save call.
    ''' </summary>
    Private team As clsTeams
    Private util As clsUtilityLib
    Private notify As clsNotify

    Private Sub frmAddTeam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            team = New clsTeams
            util = New clsUtilityLib
            notify = New clsNotify
            Call SetupDataGridView()
        Catch ex As Exception
            Dim errobj As New clsErrorHandler
            ' The message is logged through InsertError first, and its result is passed into the
            ' notification shown to the user.
            Call notify.ErrorNotification("Could not load form.", errobj.InsertError("frmAddTeam.frmAddTeam_Load->" & ex.Message), "Program Error")
        End Try

    End Sub

    Private Sub cmdAddTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddTeam.Click

        Try

            ' Only the name is required, so a blank description is saved as an empty string.
            If txtTeamName.Text.Trim <> "" Then

                team.Team_Name = txtTeamName.Text.Trim
                team.Team_Description = txtTeamDesc.Text.Trim
                ' The sort number is fetched before AddTeam so that the value is already set when
                ' the record is written.
                team.Sort_Order = team.GetNextSortNumber
                team.AddTeam()

                Call notify.SuccessNotification("Team Added!", "Success")
                ' Setting DialogResult closes the form when it was opened with ShowDialog.
                Me.DialogResult = Windows.Forms.DialogResult.OK

            Else

                Call notify.WarningNotification("Please enter a team name.", "Missing Data Values")

            End If

        Catch ex As Exception
            Dim errobj As New clsErrorHandler
            Call notify.ErrorNotification("Could not add team.", errobj.InsertError("frmAddTeam.cmdAddTeam_Click->" & ex.Message), "Program Error")
        End Try

    End Sub

    ''' <summary>
    ''' Despite its name, this handles SelectedIndexChanged, so the grid reloads whenever any tab is
    ''' picked and any unsaved edits in the grid are discarded.
    ''' </summary>
    Private Sub pageUpdateTeam_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

        Try
            Call FillTeamDataGrid()
        Catch ex As Exception
            Dim errobj As New clsErrorHandler
            Call notify.ErrorNotification("Could not load form.", errobj.InsertError("frmAddTeam.pageUpdateTeam_Enter->" & ex.Message), "Program Error")
        End Try

    End Sub

    Private Sub SetupDataGridView()

        Try
            With dgvTeams.ColumnHeadersDefaultCellStyle
                .BackColor = Color.Navy
                .ForeColor = Color.White
                .Font = New Font(dgvTeams.Font, FontStyle.Bold)
            End With

            With dgvTeams
                .EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
                .Name = "dgvTeams"
                .Location = New Point(8, 8)
                .Size = New Size(500, 300)
                .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
                .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised
                .CellBorderStyle = DataGridViewCellBorderStyle.Single
                .GridColor = SystemColors.ActiveBorder
                .RowHeadersVisible = False

                ' The hidden Team_ID column carries each row's key so cmdUpdate_Click can tell
                ' UpdateTeam which record to change. The column Names here must match the strings
                ' used with Cells there.
                Dim TeamID As New DataGridViewTextBoxColumn()
                TeamID.HeaderText = "Team_ID"
                TeamID.Name = "Team_ID"
                TeamID.Visible = False
                dgvTeams.Columns.Add(TeamID)

                Dim TeamName As New DataGridViewTextBoxColumn()
                TeamName.HeaderText = "Team"
                TeamName.Name = "Team_Name"
                dgvTeams.Columns.Add(TeamName)

                Dim TeamDesc As New DataGridViewTextBoxColumn()
                TeamDesc.HeaderText = "Description"
                TeamDesc.Name = "Team_Description"
                TeamDesc.Width = 250
                dgvTeams.Columns.Add(TeamDesc)

                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False

                .BackgroundColor = Color.Honeydew

                ' Dock Fill makes the grid fill its container, so layout overrides the Location
                ' and Size set above.
                .Dock = DockStyle.Fill

            End With
        Catch ex As Exception
            ' Rethrowing with the method name prefixed builds a call path, so a failure here
            ' reaches the Load handler's log as
            ' frmAddTeam.frmAddTeam_Load->frmAddTeam.SetupDataGridView->message.
            Throw New Exception("frmAddTeam.SetupDataGridView->" & ex.Message, ex)
        End Try

    End Sub

    Private Sub FillTeamDataGrid()

        Try

            Dim dr() As String = New String(3) {}

            ' This runs every time a tab is chosen. Without this Clear, each visit would add
            ' the rows again.
            dgvTeams.Rows.Clear()

            Dim team As DataTable = Me.team.GetTeams
            Dim i As Integer
            For i = 0 To team.Rows.Count - 1
                ' Values are read by row index and column name through the utility helpers and
                ' placed in the same order as the columns were added: ID, name, description.
                dr(0) = util.DsIntField(team, i, "Team_ID")
                dr(1) = util.DsStrField(team, i, "Team_Name")
                dr(2) = util.DsStrField(team, i, "Team_Description")
                dgvTeams.Rows.Add(dr)
            Next

        Catch ex As Exception
            Throw New Exception("frmAddTeam.FillTeamDataGrid->" & ex.Message, ex)
        End Try

    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click

        Try
            Dim i As Integer
            For i = 0 To dgvTeams.Rows.Count - 1
                team.Team_ID = dgvTeams.Rows(i).Cells("Team_ID").FormattedValue
                team.Team_Name = dgvTeams.Rows(i).Cells("Team_Name").FormattedValue
                team.Team_Description = dgvTeams.Rows(i).Cells("Team_Description").FormattedValue
                ' Sort order comes from the row's current grid position, so the top row is saved
                ' with 1, the next with 2, and so on. This is how moves made with the arrow
                ' buttons become permanent.
                team.Sort_Order = i + 1

                ' Rows with a blank name are not saved, but they still take a position number in
                ' the sequence.
                If team.Team_Name <> "" Then
                    team.UpdateTeam()
                End If
            Next

            Call notify.SuccessNotification("Teams successfully updated!", "Success")
            Me.DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception
            Dim errobj As New clsErrorHandler
            Call notify.ErrorNotification("Could not update teams.", errobj.InsertError("frmAddTeam.cmdUpdate_Click->" & ex.Message), "Program Error")
        End Try

    End Sub

    Private Sub cmdMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoveUp.Click

        Try
            ' Only the grid is reordered here, and nothing reaches the team table until Update
            ' saves the new positions.
            Call util.MoveRowUpInDataGridView(dgvTeams)
        Catch ex As Exception
            Dim errobj As New clsErrorHandler
            Call notify.ErrorNotification("Could not move team.", errobj.InsertError("frmAddTeam.cmdMoveUp_Click->" & ex.Message), "Program Error")
        End Try

    End Sub

    Private Sub cmdMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoveDown.Click

        Try
            ' As with moving up, the new position is only kept once Update is clicked.
            Call util.MoveRowDownInDataGridView(dgvTeams)
        Catch ex As Exception
            Dim errobj As New clsErrorHandler
            Call notify.ErrorNotification("Could not move team.", errobj.InsertError("frmAddTeam.cmdMoveDown_Click->" & ex.Message), "Program Error")
        End Try

    End Sub

End Class
