''' <summary>
''' Shows the players returned by GetAllPlayers in one editable grid and writes edited rows back one
''' player at a time. Load creates the helper objects, builds the grid columns, then fills the rows.
''' The column Name values set in SetupPlayersDataGrid are the keys that FillPlayerDataGrid and
''' cmdSave_Click use to read and write cells, so all three must stay in step. The helper methods
''' wrap any failure with their own name and rethrow it, and the Load and Save handlers log it and
''' show an error notification.
''' </summary>
Public Class frmEditAllPlayers
    ''' <summary>
    ''' Load uses this instance to fetch rows, and cmdSave_Click replaces it with a new instance for
    ''' each row it saves, so after a save it holds the last row written.
    ''' </summary>
    Private player As clsPlayers
    Private util As clsUtilityLib
    Private myutil As clsScoreKeepUtilLib
    Private notify As clsNotify

    Private Sub frmEditAllPlayers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'loads the form.
        Try
            ' The helpers are created first because FillPlayerDataGrid reads through player and
            ' util, and the catch block below calls notify.
            player = New clsPlayers
            util = New clsUtilityLib
            myutil = New clsScoreKeepUtilLib
            notify = New clsNotify
            ' Columns must exist before filling, since every cell is addressed by column name;
            ' running SetupPlayersDataGrid a second time would add a second set of columns.
            SetupPlayersDataGrid()
            FillPlayerDataGrid()
        Catch ex As Exception
            Dim err As New clsErrorHandler
            ' The message carries the chain of method prefixes added by the rethrowing helpers,
            ' and InsertError's result becomes the notification's detail.
            notify.ErrorNotification("Could not load form.", err.InsertError("frmEditAllPlayers.frmEditAllPlayers_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub SetupPlayersDataGrid()
        'Setup the dgvPlayers with cols
        Try

            dgvPlayers.ColumnHeadersDefaultCellStyle.BackColor = Color.Navy
            dgvPlayers.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
            dgvPlayers.ColumnHeadersDefaultCellStyle.Font = New Font(dgvPlayers.Font, FontStyle.Bold)

            With dgvPlayers
                .EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
                .Name = "dgvPlayers"
                .Location = New Point(8, 8)
                .Size = New Size(500, 300)
                .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
                .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised
                .CellBorderStyle = DataGridViewCellBorderStyle.Single
                .GridColor = SystemColors.ActiveBorder
                .RowHeadersVisible = False

                ' This hidden column carries the database key from fill to save, and cmdSave_Click
                ' relies on it to decide whether a row is updated.
                Dim idCol = New DataGridViewTextBoxColumn()
                idCol.HeaderText = "Player_ID"
                idCol.Name = "Player_ID"
                idCol.Visible = False
                dgvPlayers.Columns.Add(idCol)


                Dim txtCol = New DataGridViewTextBoxColumn()
                txtCol.HeaderText = "Display Name"
                txtCol.Name = "Player_Name"
                txtCol.Width = 90
                dgvPlayers.Columns.Add(txtCol)


                Dim txtCol2 = New DataGridViewTextBoxColumn()
                txtCol2.HeaderText = "First Name"
                txtCol2.Name = "First_Name"
                txtCol2.Width = 80
                dgvPlayers.Columns.Add(txtCol2)


                Dim txtCol3 = New DataGridViewTextBoxColumn()
                txtCol3.HeaderText = "Last Name"
                txtCol3.Name = "Last_Name"
                txtCol3.Width = 80
                dgvPlayers.Columns.Add(txtCol3)

                Dim txtCol8 = New DataGridViewTextBoxColumn()
                txtCol8.HeaderText = "Parent1"
                txtCol8.Name = "Parent1"
                txtCol8.Width = 80
                dgvPlayers.Columns.Add(txtCol8)


                Dim txtCol9 = New DataGridViewTextBoxColumn()
                txtCol9.HeaderText = "Parent2"
                txtCol9.Name = "Parent2"
                txtCol9.Width = 80
                dgvPlayers.Columns.Add(txtCol9)

                Dim txtCol4 = New DataGridViewTextBoxColumn()
                txtCol4.HeaderText = "Address"
                txtCol4.Name = "Address"
                dgvPlayers.Columns.Add(txtCol4)

                Dim txtCol5 = New DataGridViewTextBoxColumn()
                txtCol5.HeaderText = "Home Phone"
                txtCol5.Name = "Home_Phone"
                txtCol5.Width = 90
                dgvPlayers.Columns.Add(txtCol5)

                Dim txtCol6 = New DataGridViewTextBoxColumn()
                txtCol6.HeaderText = "Cell Phone"
                txtCol6.Name = "Cell_Phone"
                txtCol6.Width = 90
                dgvPlayers.Columns.Add(txtCol6)

                Dim txtCol7 = New DataGridViewTextBoxColumn()
                txtCol7.HeaderText = "Email"
                txtCol7.Name = "Email"
                dgvPlayers.Columns.Add(txtCol7)

                Dim txtCol10 = New DataGridViewTextBoxColumn()
                txtCol10.HeaderText = "Comments"
                txtCol10.Name = "Player_Comments"
                dgvPlayers.Columns.Add(txtCol10)


                ' Fill stores a Boolean in this checkbox column, and save reads it back through
                ' CBool of the cell's FormattedValue.
                Dim blnisactfl = New DataGridViewCheckBoxColumn()
                blnisactfl.HeaderText = "Active"
                blnisactfl.Name = "Is_Active"
                blnisactfl.Width = 50
                dgvPlayers.Columns.Add(blnisactfl)


                ' Single full-row selection means at most one row is selected at a time.
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False
                .BackgroundColor = Color.Honeydew
                ' Docking to Fill overrides the Location and Size set above, so the grid's size
                ' follows its parent control.
                .Dock = DockStyle.Fill
            End With
        Catch ex As Exception
            Throw New Exception("frmEditAllPlayers.SetupPlayersDataGrid->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub FillPlayerDataGrid()
        'Fill the Players DataGridView with data from the database.
        Try

            Dim dt As New DataTable
            ' Clearing first lets a refill after saving replace the rows instead of appending
            ' duplicates.
            dgvPlayers.Rows.Clear()
            dt = player.GetAllPlayers(False, False)
            ' The grid index rowid matches the table index because the grid was just cleared and
            ' each Add appends exactly one row; an empty table leaves the grid empty.
            For rowid = 0 To dt.Rows.Count - 1
                dgvPlayers.Rows.Add()
                ' A missing ID falls back to 0, which cmdSave_Click treats as a row not to update.
                dgvPlayers.Rows(rowid).Cells("Player_ID").Value = util.DsIntField(dt, rowid, "Player_ID", 0)
                dgvPlayers.Rows(rowid).Cells("Player_Name").Value = util.DsStrField(dt, rowid, "Player_Name", False, Nothing)
                dgvPlayers.Rows(rowid).Cells("First_Name").Value = util.DsStrField(dt, rowid, "First_Name", False, Nothing)
                dgvPlayers.Rows(rowid).Cells("Last_Name").Value = util.DsStrField(dt, rowid, "Last_Name", False, Nothing)
                dgvPlayers.Rows(rowid).Cells("Parent1").Value = util.DsStrField(dt, rowid, "Parent1", False, Nothing)
                dgvPlayers.Rows(rowid).Cells("Parent2").Value = util.DsStrField(dt, rowid, "Parent2", False, Nothing)
                dgvPlayers.Rows(rowid).Cells("Address").Value = util.DsStrField(dt, rowid, "Address", False, Nothing)
                dgvPlayers.Rows(rowid).Cells("Home_Phone").Value = util.DsStrField(dt, rowid, "Home_Phone", False, Nothing)
                dgvPlayers.Rows(rowid).Cells("Cell_Phone").Value = util.DsStrField(dt, rowid, "Cell_Phone", False, Nothing)
                dgvPlayers.Rows(rowid).Cells("Email").Value = util.DsStrField(dt, rowid, "Email", False, Nothing)
                dgvPlayers.Rows(rowid).Cells("Player_Comments").Value = util.DsStrField(dt, rowid, "Player_Comments", False, Nothing)
                ' Is_Active comes back as an integer, defaulting to 0, and the checkbox cell gets
                ' it as a Boolean.
                dgvPlayers.Rows(rowid).Cells("Is_Active").Value = CBool(util.DsIntField(dt, rowid, "Is_Active", 0))
            Next
        Catch ex As Exception
            Throw New Exception("frmEditAllPlayers.FillPlayerDataGrid->" & ex.Message, ex)
        End Try
    End Sub


    Private Sub frmEditAllPlayers_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        Try
            ' Any exception from resizing is swallowed here, so a failed resize never reaches the
            ' user.
            ResizeGrid()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ResizeGrid()
        Try
            ' For example, an 800 by 600 form with the panel's top at 40 gives a panel 770 wide
            ' and 600 - 40 - 50 = 510 high.
            pnlPlayers.Width = Me.Width - 30
            pnlPlayers.Height = Me.Height - pnlPlayers.Top - 50
        Catch ex As Exception
            Throw New Exception("frmEditAllPlayers.ResizeGrid->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        'Save data to the database.
        Dim count As Integer
        ' count tracks only the rows actually sent to UpdatePlayer, not every row that was read.
        Try
            count = 0
            'we need to enumerate over all rows and update
            For Each dr As DataGridViewRow In dgvPlayers.Rows
                ' Rows whose display name formats to an empty string are skipped entirely,
                ' whatever their other cells hold.
                If dr.Cells("Player_Name").FormattedValue.ToString <> "" Then
                    ' A fresh clsPlayers per row keeps values from the previous row out of this
                    ' one.
                    player = New clsPlayers
                    player.Player_Name = dr.Cells("Player_Name").FormattedValue.ToString
                    player.Player_First_Name = dr.Cells("First_Name").FormattedValue.ToString
                    player.Player_Last_Name = dr.Cells("Last_Name").FormattedValue.ToString
                    player.Parent1 = dr.Cells("Parent1").FormattedValue.ToString
                    player.Parent2 = dr.Cells("Parent2").FormattedValue.ToString
                    player.Address = dr.Cells("Address").FormattedValue.ToString
                    player.Home_Phone = dr.Cells("Home_Phone").FormattedValue.ToString
                    player.Cell_Phone = dr.Cells("Cell_Phone").FormattedValue.ToString
                    player.Email = dr.Cells("Email").FormattedValue.ToString
                    player.Player_Comments = dr.Cells("Player_Comments").FormattedValue.ToString
                    player.Is_Active = CBool(dr.Cells("Is_Active").FormattedValue)
                    ' AndAlso stops before CDbl when the ID text is empty, so only IDs that parse
                    ' above 0 are updated; "12" is saved, while "" or "0" is skipped. Non-numeric
                    ' text would throw and end the loop in the catch, and rows already updated
                    ' stay written.
                    If dr.Cells("Player_ID").FormattedValue.ToString <> "" AndAlso CDbl(dr.Cells("Player_ID").FormattedValue.ToString) > 0 Then
                        player.Player_ID = CInt(dr.Cells("Player_ID").FormattedValue.ToString)
                        player.UpdatePlayer()
                        count = count + 1
                    End If
                End If
            Next
            ' For example, three named rows with one ID of 0 report "Successfully updated 2
            ' players."
            notify.SuccessNotification("Successfully updated " & count & " players.", "Success")
            ' Reloading replaces the grid with the stored values, so any edits on rows that were
            ' skipped are lost.
            FillPlayerDataGrid()
        Catch ex As Exception
            Dim err As New clsErrorHandler
            ' An error on any row stops the loop, skips the success message and the reload, and
            ' leaves the grid showing the user's edits.
            notify.ErrorNotification("Could not update players.", err.InsertError("frmEditAllPlayers.cmdSave_Click->" & ex.Message), "Program Error")
        End Try
    End Sub
End Class
