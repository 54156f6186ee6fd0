' Lets the user browse drills filtered by drill type and age group, view a drill's text, and
' select, add, edit or delete drills. Load creates the helper objects, makes sure the drill tables
' exist, fills both list boxes and then the grid. Any change to either list box's selection
' rebuilds the grid from the current selections. Entering a row, or finishing a grid fill, calls
' GetDrill to load that drill's text into txtDrill. Clicking Select stores that text for
' Selected_Drill and raises DrillSelected; Edit and Add open frmDrillSave modally and reload only
' when it reports a save.
Option Explicit On

Imports System.Windows.Forms
Public Class frmDrillSelect
    Private notify As clsNotify
    Private drill As clsDrills
    Private util As clsUtilityLib
    ''' <summary>
    ''' Starts at -1 and is overwritten on every grid content click with that row's Drill_ID, before
    ''' the clicked column is checked; only the Edit branch passes it on, to frmDrillSave.Drill_ID.
    ''' </summary>
    Private iDrillID As Integer = -1
    ''' <summary>
    ''' Holds the txtDrill text captured at the last Select click, exposed through Selected_Drill;
    ''' it stays Nothing until Select is clicked.
    ''' </summary>
    Private sSelectedDrill As String

#Region "Subs and Functions"
    ''' <summary>
    ''' The three helpers must be created before the fill calls, which use drill and util;
    ''' exceptions rethrown by those helpers are caught here, logged through
    ''' clsErrorHandler.InsertError, and that call's result is passed to ErrorNotification.
    ''' </summary>
    Private Sub frmDrillSelect_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.drill = New clsDrills
            Me.notify = New clsNotify
            Me.util = New clsUtilityLib
            ' The drill library's tables are made the first time it is opened.
            If Not Me.drill.DrillTablesExist() Then Me.drill.CreateDrillTables()

            Me.FillListBoxes(True, True)
            Me.FillDataGrid()
        Catch ex As Exception
            Dim ehFormLoad As New clsErrorHandler()
            Me.notify.ErrorNotification("Could not load form.", ehFormLoad.InsertError("frmDrillSelect.frmDrillSelect_Load->" & ex.Message), "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' The two flags let a caller reload just one list, as the age-group editor does. When a query
    ''' returns no rows, that list keeps its previous data source.
    ''' </summary>
    Private Sub FillListBoxes(ByVal bFillAgeGroups As Boolean, ByVal bFillDrillTypes As Boolean)
        ' This sub fills the drill type and age group list boxes
        Try
            Dim dsDrillType As New DataSet
            Dim dsAgeGroup As New DataSet

            If bFillAgeGroups = True Then
                ' Get list of age groups
                dsAgeGroup = Me.drill.GetAgeGroups(False)

                If dsAgeGroup.Tables(0).Rows.Count > 0 Then
                    ' ValueMember and DisplayMember are set before DataSource so the binding picks
                    ' up both column names when the table is attached.
                    Me.lstAgeGroup.ValueMember = "Age_Group_ID"
                    Me.lstAgeGroup.DisplayMember = "Age_Group"
                    Me.lstAgeGroup.DataSource = dsAgeGroup.Tables(0)
                    Me.lstAgeGroup.SelectedValue = -1
                End If
            End If

            If bFillDrillTypes = True Then
                ' Get list of drill types
                dsDrillType = Me.drill.GetDrillTypes(False)

                If dsDrillType.Tables(0).Rows.Count > 0 Then
                    ' Fill list box with drill types
                    Me.lstDrillType.ValueMember = "Drill_Type_ID"
                    Me.lstDrillType.DisplayMember = "Drill_Type"
                    Me.lstDrillType.DataSource = dsDrillType.Tables(0)
                    Me.lstDrillType.SelectedValue = -1
                End If
            End If

        Catch ex As Exception
            Throw New Exception("frmDrillSelect.FillListBoxes->" _
                & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' The header style is changed through the grid's own ColumnHeadersDefaultCellStyle object, so
    ''' setting its colors and font alters the headers directly without assigning the style back.
    ''' </summary>
    Private Sub SetupDataGrid()
        Try
            ' Set the colors for the dgvScheduele header
            Dim DataGridViewCellStyle1 As DataGridViewCellStyle = dgvDrills.ColumnHeadersDefaultCellStyle
            DataGridViewCellStyle1.BackColor = Color.Navy
            DataGridViewCellStyle1.ForeColor = Color.White
            DataGridViewCellStyle1.Font = New Font(dgvDrills.Font, FontStyle.Bold)

            With Me.dgvDrills
                .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
                .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised
                .CellBorderStyle = DataGridViewCellBorderStyle.Single
                .GridColor = SystemColors.ActiveBorder
                .BackgroundColor = System.Drawing.Color.Honeydew
                .Dock = DockStyle.Fill
            End With
        Catch ex As Exception
            Throw New Exception("frmDrillSelect.SetupDataGrid->" _
                & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds one ID array per list box from the current selections and passes both to
    ''' clsDrills.GetDrills; a list with nothing selected leaves its array as Nothing.
    ''' </summary>
    Private Sub FillDataGrid()
        ' This sub fills the data grid with drill information
        Try
            Dim ds As DataSet = New DataSet
            Dim iAgeGroupIDs() As Integer = Nothing
            Dim iDrillTypeIDs() As Integer = Nothing
            Dim iArrElement As Integer
            ' Clearing first means each row added in the loop below lands at index iCtr, matching
            ' the DataSet row it is filled from.
            Me.dgvDrills.Rows.Clear()
            ' Emptied here so an empty result leaves no stale drill text; GetDrill refills it when
            ' there is a first row.
            Me.txtDrill.Text = ""

            ' Create an array of the selected drill types
            If Me.lstDrillType.SelectedIndices.Count > 0 Then
                ' The array size equals the selection count, e.g. two selected drill types give
                ' indices 0 to 1, filled in SelectedItems order.
                ReDim iDrillTypeIDs(0 To Me.lstDrillType.SelectedIndices.Count - 1)

                For iArrElement = 0 To Me.lstDrillType.SelectedItems.Count - 1
                    Dim rowView As DataRowView = CType(Me.lstDrillType.SelectedItems(iArrElement), DataRowView)
                    ' Item(0) reads the first column of the bound row, not the ValueMember, so the
                    ' ID is whatever column the drill-type query returns first.
                    iDrillTypeIDs(iArrElement) = CType(rowView.Item(0), Integer)
                Next
            End If

            ' Create an array of the selected age groups
            If Me.lstAgeGroup.SelectedIndices.Count > 0 Then
                ReDim iAgeGroupIDs(0 To Me.lstAgeGroup.SelectedIndices.Count - 1)

                For iArrElement = 0 To Me.lstAgeGroup.SelectedItems.Count - 1
                    Dim rowView As DataRowView = CType(Me.lstAgeGroup.SelectedItems(iArrElement), DataRowView)
                    ' As with drill types, the first column of the age-group row is taken as the
                    ' ID.
                    iAgeGroupIDs(iArrElement) = CType(rowView.Item(0), Integer)
                Next
            End If

            ' Retrieve drills
            ds = Me.drill.GetDrills(iDrillTypeIDs, iAgeGroupIDs)

            ' Cells are addressed by column name, so the grid must define Drill_ID, Drill_Type,
            ' Age_Group, Drill_Name and the three action columns.
            For iCtr As Integer = 0 To ds.Tables(0).Rows.Count - 1
                ' Add a new row to the data grid view control
                Me.dgvDrills.Rows.Add()

                ' Set the cell value of the row
                Me.dgvDrills.Rows(iCtr).Cells("Drill_ID").Value = Me.util.DsIntField(ds.Tables(0), iCtr, "Drill_ID", 0)

                ' Set the type drill
                Me.dgvDrills.Rows(iCtr).Cells("Drill_Type").Value = Me.util.DsStrField(ds.Tables(0), iCtr, "Drill_Type", False, Nothing)

                ' Set the age group of the drill
                Me.dgvDrills.Rows(iCtr).Cells("Age_Group").Value = Me.util.DsStrField(ds.Tables(0), iCtr, "Age_Group", False, Nothing)

                ' Set the drill name
                Me.dgvDrills.Rows(iCtr).Cells("Drill_Name").Value = Me.util.DsStrField(ds.Tables(0), iCtr, "Drill_Name", False, Nothing)

                ' Add the select, edit, delete options
                Me.dgvDrills.Rows(iCtr).Cells("Drill_Select").Value = "Select"
                Me.dgvDrills.Rows(iCtr).Cells("Drill_Edit").Value = "Edit"
                Me.dgvDrills.Rows(iCtr).Cells("Drill_Delete").Value = "Delete"
            Next

            ' Set the first selected row
            If Me.dgvDrills.Rows.Count > 0 Then
                ' Selecting row 0 and loading it explicitly makes txtDrill show the first drill
                ' after every refill.
                Me.dgvDrills.Rows(0).Selected = True
                Me.GetDrill(0)
            End If

        Catch ex As Exception
            Throw New Exception("frmDrillSelect.FillDataGrid->" _
                & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' The action columns are found by position: 4 is Select, 5 is Edit, 6 is Delete, so reordering
    ''' grid columns changes which branch runs. Any exception is caught and reported here.
    ''' </summary>
    Private Sub dgvDrills_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDrills.CellContentClick
        ' Fired when cell is either selected, edited, or deleted from the grid
        Try
            ' Mark the drill selected
            Me.iDrillID = Me.dgvDrills.Rows(e.RowIndex).Cells("Drill_ID").FormattedValue

            ' Determine which cell was clicked
            If e.ColumnIndex = 4 Then ' Select
                ' If drill is being passed off to the drill planner
                Me.sSelectedDrill = Me.txtDrill.Text
                ' The event carries the clicked row's drill name and the text currently in
                ' txtDrill, the same text stored in sSelectedDrill.
                RaiseEvent DrillSelected(Me.dgvDrills.Rows(e.RowIndex).Cells("Drill_Name").FormattedValue, Me.txtDrill.Text)
            ElseIf e.ColumnIndex = 5 Then
                ' Open drill edit form
                Dim frmDrillSave As frmDrillSave = New frmDrillSave
                frmDrillSave.Drill_ID = Me.iDrillID
                ' ShowDialog blocks until the edit form closes, so Drill_Saved is read only after
                ' the user is done.
                frmDrillSave.ShowDialog()

                ' Determine if changes were made so data grids can be updated
                If frmDrillSave.Drill_Saved = True Then
                    Me.FillListBoxes(True, True)
                    Me.FillDataGrid()
                End If
            ElseIf e.ColumnIndex = 6 Then
                ' The delete cell was clicked

                ' First make sure that the user wants to delete
                If Me.notify.QuestionNotification("Are you sure you want to delete this entry?", "Delete?") = True Then
                    ' DeleteDrill receives no ID; it is called on the same clsDrills instance that
                    ' GetDrill last loaded. Only the grid is refreshed afterwards, not the list
                    ' boxes.
                    If Me.drill.DeleteDrill() = True Then
                        Me.notify.SuccessNotification("Record was Deleted", "Success")
                        Me.FillDataGrid()
                    Else
                        Me.notify.WarningNotification("There was a problem deleting the record", "Problem")
                    End If
                End If
            End If
        Catch ex As Exception
            Dim ehFormLoad As New clsErrorHandler()
            Me.notify.ErrorNotification("Could not process request.", ehFormLoad.InsertError("frmDrillSelect.dgvDrills_CellContentClick->" & ex.Message), "Program Error")
        End Try
    End Sub
    Private Sub dgvDrills_RowEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvDrills.RowEnter
        Try
            ' Show the drill
            Me.GetDrill(e.RowIndex)
        Catch ex As Exception
            Dim ehFormLoad As New clsErrorHandler()
            Me.notify.ErrorNotification("Could not retrieve drill.", ehFormLoad.InsertError("frmDrillSelect.dgvDrills_RowEnter->" & ex.Message), "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' Rows whose Drill_ID shows as an empty string are skipped and txtDrill keeps its current
    ''' text; otherwise clsDrills loads the drill and its Drill property fills txtDrill. Errors are
    ''' rethrown with a prefix for the caller's handler.
    ''' </summary>
    Private Sub GetDrill(ByVal iRowIndex As Object)
        Try
            ' Display a selected drill
            If Me.dgvDrills.Rows(iRowIndex).Cells("Drill_ID").FormattedValue <> "" Then
                Me.drill.GetDrill(Me.dgvDrills.Rows(iRowIndex).Cells("Drill_ID").FormattedValue)
                Me.txtDrill.Text = Me.drill.Drill
            End If
        Catch ex As Exception
            Throw New Exception("GetDrill->" _
                & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as the Edit column except no Drill_ID is set on frmDrillSave before showing it.
    ''' </summary>
    Private Sub cmdAddDrill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddDrill.Click
        Try
            ' Open add drill form
            Dim frmDrillSave As frmDrillSave = New frmDrillSave
            frmDrillSave.ShowDialog()

            ' Determine if changes were made so data grids can be updated
            If frmDrillSave.Drill_Saved = True Then
                Me.FillListBoxes(True, True)
                Me.FillDataGrid()
            End If
        Catch ex As Exception
            Dim ehFormLoad As New clsErrorHandler()
            Me.notify.ErrorNotification("Could not load form.", ehFormLoad.InsertError("frmDrillSelect.cmdAddDrill_Click->" & ex.Message), "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' Every selection change re-queries, so with several items selected the grid is rebuilt once
    ''' per change.
    ''' </summary>
    Private Sub lstDrillType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDrillType.SelectedIndexChanged
        Try
            ' Retrieve drills
            Me.FillDataGrid()
        Catch ex As Exception
            Dim ehFormLoad As New clsErrorHandler()
            Me.notify.ErrorNotification("Could not retrieve drills.", ehFormLoad.InsertError("frmDrillSelect.lstDrillType_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try
    End Sub
    Private Sub lstAgeGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstAgeGroup.SelectedIndexChanged
        Try
            ' Retrieve drills
            Me.FillDataGrid()
        Catch ex As Exception
            Dim ehFormLoad As New clsErrorHandler()
            Me.notify.ErrorNotification("Could not retrieve drills.", ehFormLoad.InsertError("frmDrillSelect.lstAgeGroup_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try
    End Sub
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Try
            Me.Close()
        Catch ex As Exception
            Dim ehFormLoad As New clsErrorHandler()
            Me.notify.ErrorNotification("Could not close form.", ehFormLoad.InsertError("frmDrillSelect.cmdExit_Click->" & ex.Message), "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' Exceptions from ResizeForm are swallowed, so a failed resize never shows an error dialog.
    ''' </summary>
    Private Sub frmDrillSelect_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Try
            Me.ResizeForm()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ResizeForm()
        ' This sub resizes the form
        Try
            ' Height includes the title bar and borders, so the 50-pixel margin is measured from
            ' the form's outer edge; e.g. a form 600 high with the grid at Top 120 gives a grid
            ' height of 430.
            Me.dgvDrills.Height = Me.Height - Me.dgvDrills.Top - 50
            Me.txtDrill.Height = Me.Height - Me.txtDrill.Top - 50
            ' e.g. a form 800 wide with txtDrill at Left 300 gives a width of 475.
            Me.txtDrill.Width = Me.Width - Me.txtDrill.Left - 25
        Catch ex As Exception
            Throw New Exception("ResizeForm->" _
                & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Only the age-group list is reloaded after edits; the grid keeps its rows until the next
    ''' selection change or refill.
    ''' </summary>
    Private Sub cmdEditAgeGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditAgeGroups.Click
        Try
            ' Open the age group adjustment form
            Dim frmAgeGroupEdit As frmDrillAgeGroupEdit = New frmDrillAgeGroupEdit
            frmAgeGroupEdit.ShowDialog()

            ' If we need to update the age groups we must reload them here
            If frmAgeGroupEdit.Age_Groups_Updated = True Then
                Me.FillListBoxes(True, False)
            End If
        Catch ex As Exception
            Dim ehFormLoad As New clsErrorHandler()
            Me.notify.ErrorNotification("Could open form.", ehFormLoad.InsertError("frmDrillSelect.cmdEditAgeGroups_Click->" & ex.Message), "Program Error")
        End Try
    End Sub
#End Region

#Region "Properties"

    ''' <summary>
    ''' Returns the drill text captured at the last Select click, or Nothing if Select has not been
    ''' clicked.
    ''' </summary>
    Public ReadOnly Property Selected_Drill() As String
        Get
            Return Me.sSelectedDrill
        End Get
    End Property
#End Region
    ''' <summary>
    ''' Raised only from the Select column, with the drill name and the full drill text shown in
    ''' txtDrill.
    ''' </summary>
    Public Event DrillSelected(ByVal sDrillName As String, ByVal sDrill As String)
End Class
