' A dialog for listing drill age groups, letting the user reorder them and saving each group's
' name together with its position in the grid. Load creates the helper objects, builds the grid
' columns and then fills the rows, so SetupDataGrid must run before FillDataGrid, which looks
' cells up by column name. Save writes every complete row back, using its grid position as the
' sort order, and raises a flag that the caller reads through Age_Groups_Updated.
Option Explicit On

Public Class frmDrillAgeGroupEdit
    ''' <summary>
    ''' These helpers are created in Load and used by every later handler.
    ''' </summary>
    Private drill As clsDrills
    Private notify As clsNotify
    Private util As clsUtilityLib

    ''' <summary>
    ''' Set once any save runs and never cleared, so it stays True even if the user keeps the form
    ''' open afterwards.
    ''' </summary>
    Private bAgeGroupsUpdated As Boolean = False

    Private Sub frmDrillAgeGroupEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            drill = New clsDrills
            util = New clsUtilityLib
            notify = New clsNotify()

            SetupDataGrid()
            FillDataGrid()
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", errHandler.InsertError("frmDrillAgeGroupEdit.frmDrilAgeGroupEdit_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub SetupDataGrid()
        Try
            ' set the styling for the data grid
            With Me.dgvAgeGroups.ColumnHeadersDefaultCellStyle
                .BackColor = Color.Navy
                .ForeColor = Color.White
                .Font = New Font(dgvAgeGroups.Font, FontStyle.Bold)
            End With

            With Me.dgvAgeGroups
                .EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
                .Name = "dgvAgeGroups"
                .Location = New Point(8, 8)
                .Size = New Size(500, 300)
                .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
                .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised
                .CellBorderStyle = DataGridViewCellBorderStyle.Single
                .GridColor = SystemColors.ActiveBorder
                .RowHeadersVisible = False

                ' The ID column is hidden so that the user sees only names while Save can still
                ' update the matching record.
                Dim colAgeGroupID As New DataGridViewTextBoxColumn
                With colAgeGroupID
                    .HeaderText = "Age_Group_ID"
                    .Name = "Age_Group_ID"
                    .Visible = False
                End With

                Dim colAgeGroup As New DataGridViewTextBoxColumn
                With colAgeGroup
                    .HeaderText = "Age Group"
                    .Name = "Age_Group"
                End With

                ' The column names given above are the keys FillDataGrid and cmdSave_Click use to
                ' reach cells.
                dgvAgeGroups.Columns.Add(colAgeGroupID)
                dgvAgeGroups.Columns.Add(colAgeGroup)


                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False
                .BackgroundColor = Color.Honeydew
                .Dock = DockStyle.Fill
            End With
        Catch ex As Exception
            ' Prefixing the method name builds a call trail that Load's handler passes on to the
            ' error log.
            Throw New Exception("SetupDataGrid->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rows are cleared and then added one at a time, so grid row i always matches table row i
    ''' while filling.
    ''' </summary>
    Private Sub FillDataGrid()
        Try
            Dim ds As New DataSet
            Dim intIndex1 As Integer

            ' clear the datagrid
            Me.dgvAgeGroups.Rows.Clear()

            ' get the age groups from the database
            ds = drill.GetAgeGroups(False)

            ' An empty table skips the loop and leaves the grid empty, so no row gets selected.
            For intIndex1 = 0 To ds.Tables(0).Rows.Count - 1
                Me.dgvAgeGroups.Rows.Add()
                Me.dgvAgeGroups.Rows(intIndex1).Cells("Age_Group_ID").Value = util.DsIntField(ds.Tables(0), intIndex1, "Age_Group_ID", 0)
                Me.dgvAgeGroups.Rows(intIndex1).Cells("Age_Group").Value = util.DsStrField(ds.Tables(0), intIndex1, "Age_Group", False, Nothing)
            Next

            ' Starts with the top row selected, giving the move buttons a row to act on.
            If Me.dgvAgeGroups.Rows.Count > 0 Then
                Me.dgvAgeGroups.Rows(0).Selected = True
            End If
        Catch ex As Exception
            Throw New Exception("FillDataGrid->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Moving rows only changes the grid; nothing reaches the database until Save, which turns
    ''' position into order.
    ''' </summary>
    Private Sub cmdMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoveUp.Click
        Try
            ' move the selected row up one
            util.MoveRowUpInDataGridView(dgvAgeGroups)
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not move the row.", errHandler.InsertError("frmDrillAgeGroupEdit.cmdMoveUp_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoveDown.Click
        Try
            ' move the selected row down one
            util.MoveRowDownInDataGridView(dgvAgeGroups)
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not move the row.", errHandler.InsertError("frmDrillAgeGroupEdit.cmdMoveDown_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Grid position becomes the stored order: the row at index 0 is saved as 1, so a row moved
    ''' from third place to the top is saved with 1.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            If Me.dgvAgeGroups.Rows.Count > 0 Then

                ' loop through the datagrid and update the database
                Dim intIteration As Integer

                For intIteration = 0 To Me.dgvAgeGroups.Rows.Count - 1
                    ' Rows missing an ID or a name are skipped, but numbering still follows the
                    ' loop index, so skipping the row at index 1 means the next row is still saved
                    ' as 3 and order 2 goes unused.
                    If Me.dgvAgeGroups.Rows(intIteration).Cells("Age_Group_ID").Value <> Nothing _
                        And Me.dgvAgeGroups.Rows(intIteration).Cells("Age_Group").Value <> Nothing Then

                        ' FormattedValue sends the text as shown in the cell.
                        drill.UpdateAgeGroup(CInt(Me.dgvAgeGroups.Rows(intIteration).Cells("Age_Group_ID").Value), _
                                                        CStr(Me.dgvAgeGroups.Rows(intIteration).Cells("Age_Group").FormattedValue), intIteration + 1)
                    End If
                Next

                ' set the age groups updated flag
                bAgeGroupsUpdated = True

                ' notify the user
                If notify.QuestionNotification("Age Groups Updated! Close Form?", "Close Form?") = True Then
                    Me.Close()
                Else
                    ' repopulate the datagrid
                    FillDataGrid()
                End If
            Else
                ' Reached only when the grid has no rows at all.
                notify.WarningNotification("Nothing to Update.", "No Update")
            End If
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not update the age groups.", errHandler.InsertError("frmDrillAgeGroupEdit.cmdSave_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Lets the form that opened this dialog tell, after it closes, whether the age groups were
    ''' saved.
    ''' </summary>
    Public ReadOnly Property Age_Groups_Updated() As Boolean
        Get
            Return bAgeGroupsUpdated
        End Get
    End Property


End Class
