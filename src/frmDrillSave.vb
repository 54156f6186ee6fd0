''' <summary>
''' A form for creating or editing a drill through a clsDrills object that both loads and stores the
''' record. A caller sets Drill_ID before showing the form to edit an existing drill; otherwise it
''' starts blank. On load the type and age-group lists are bound before any drill is read, so the
''' saved IDs can select matching entries. Saving turns the combo box text into IDs, adding a new
''' type or age group when the lookup returns -1, then inserts or updates. After the form closes,
''' the caller can read Drill_Saved.
''' </summary>
Public Class frmDrillSave
    Private drill As clsDrills
    Private notify As clsNotify
    ''' <summary>
    ''' -1 marks a new drill: the next save inserts. Only values above zero are loaded on open.
    ''' </summary>
    Private iDrillID As Integer = -1
    ''' <summary>
    ''' Set only after a save succeeds, and New Drill does not clear it, so it stays true for the
    ''' rest of the form's life.
    ''' </summary>
    Private bDrillSaved As Boolean = False

    Private Sub frmDrillSave_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' drill and notify objects
            drill = New clsDrills
            notify = New clsNotify

            ' fill combo boxes
            FillComboBoxes()

            ' get  drill data
            If iDrillID > 0 Then
                ' Runs after FillComboBoxes because setting SelectedValue only works once the
                ' lists are bound.
                GetDrillInfo()
            End If
        Catch ex As Exception
            notify.ErrorNotification("Could not load form.", CStr(New clsErrorHandler().InsertError("frmDrillSave.frmDrillSave_Load->" + ex.Message)), "Program Error")
        End Try
    End Sub

    Private Sub FillComboBoxes()
        Try
            Dim ds As New DataSet
            Dim ds1 As New DataSet

            ' age groups
            ds = drill.GetAgeGroups(True)
            ' An empty table leaves the combo unbound, but text typed into it can still be saved
            ' as a new entry.
            If ds.Tables(0).Rows.Count > 0 Then
                cbAgeGroup.ValueMember = "Age_Group_ID"
                cbAgeGroup.DisplayMember = "Age_Group"
                cbAgeGroup.DataSource = ds.Tables(0)
            End If

            ' drill type
            ds1 = drill.GetDrillTypes(True)
            If ds1.Tables(0).Rows.Count > 0 Then
                cbDrillType.ValueMember = "Drill_Type_ID"
                cbDrillType.DisplayMember = "Drill_Type"
                cbDrillType.DataSource = ds1.Tables(0)
            End If

        Catch ex As Exception
            ' Prefixes the method name and rethrows, so the logged message reads like
            ' "frmDrillSave.cmdSave_Click->frmDrillSave.FillComboBoxes->...".
            Throw New Exception("frmDrillSave.FillComboBoxes->" + ex.Message, ex)
        End Try
    End Sub

    Private Sub GetDrillInfo()
        Try
            ' Fills the drill object's properties, which are then copied into the controls.
            drill.GetDrill(iDrillID)
            txtDrillName.Text = drill.Drill_Name
            cbDrillType.SelectedValue = drill.Drill_Type_ID
            cbAgeGroup.SelectedValue = drill.Age_Group_ID
            txtDrill.Text = drill.Drill
            txtComments.Text = drill.Comments
        Catch ex As Exception
            Throw New Exception("frmDrillSave.GetDrillInfo->" + ex.Message, ex)
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            Dim iTypeID As Integer = -1, iAgeGroupID As Integer = -1

            ' verify we have a drill name and a drill
            If txtDrillName.Text = "" Or txtDrill.Text = "" Then
                ' Comments are optional; only the name and the drill text are required.
                notify.WarningNotification("Please enter a drill and a drill name!", "Missing Data Values")
                Exit Sub
            End If

            ' check to see if we are dealing with a new type
            If cbDrillType.Text <> "" Then
                ' get id if exists
                iTypeID = drill.GetDrillTypeID(cbDrillType.Text)

                ' if new, insert into type table
                If iTypeID = -1 Then
                    ' Uses Text, not SelectedValue, so a typed name counts too. For example,
                    ' "Passing" not in the list gives -1, and AddDrillType returns its new ID.
                    ' Empty text leaves -1.
                    iTypeID = drill.AddDrillType(cbDrillType.Text)
                End If
            End If

            ' check to see if we are dealing with a new age group
            If cbAgeGroup.Text <> "" Then
                ' get id if exists
                iAgeGroupID = drill.GetAgeGroupID(cbAgeGroup.Text)

                If iAgeGroupID = -1 Then
                    iAgeGroupID = drill.AddAgeGroup(cbAgeGroup.Text)
                End If
            End If

            ' insert or update drill
            drill.Age_Group_ID = iAgeGroupID
            drill.Drill_Type_ID = iTypeID
            drill.Drill_Name = txtDrillName.Text
            drill.Drill = txtDrill.Text
            drill.Comments = txtComments.Text

            ' insert or update new drill
            If iDrillID = -1 Then
                ' Keeping the returned ID makes later saves on this form update this drill instead
                ' of inserting it again.
                iDrillID = drill.AddDrill()

                ' notification
                notify.SuccessNotification("Drill Successfully Inserted!", "Success")

                ' rebind lists and get info
                FillComboBoxes()
                ' Rebinding shows any type or age group just added, then reloads the saved drill
                ' so its selections match.
                GetDrillInfo()
            Else
                ' The ID is set here because the object may still hold values from an earlier
                ' drill.
                drill.Drill_ID = iDrillID
                drill.UpdateDrill()

                ' notification
                notify.SuccessNotification("Drill Successfully Updated!", "Success")
            End If

            ' drill was saved
            bDrillSaved = True
        Catch ex As Exception
            notify.ErrorNotification("Could not save drill.", CStr(New clsErrorHandler().InsertError("frmDrillSave.cmdSave_Click->" + ex.Message)), "Program Error")
        End Try
    End Sub

    Private Sub cmdNewDrill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewDrill.Click
        Try
            ' blank out form
            iDrillID = -1
            txtDrillName.Text = ""
            ' Only sets the index when the list has items, since index 0 is out of range on an
            ' empty list.
            If cbDrillType.Items.Count > 0 Then
                cbDrillType.SelectedIndex = 0
            End If
            If cbAgeGroup.Items.Count > 0 Then
                cbAgeGroup.SelectedIndex = 0
            End If
            txtDrill.Text = ""
            txtComments.Text = ""
        Catch ex As Exception
            notify.ErrorNotification("Could not clear form.", CStr(New clsErrorHandler().InsertError("frmDrillSave.cmdNewDrill_Click->" + ex.Message)), "Program Error")
        End Try
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Try
            Me.Close()
        Catch ex As Exception
            notify.ErrorNotification("Could not close form.", CStr(New clsErrorHandler().InsertError("frmDrillSave.cmdExit_Click->" + ex.Message)), "Program Error")
        End Try
    End Sub

    'Public Properties
    Public Property Drill_ID() As Integer
        Get
            Return iDrillID
        End Get
        Set(ByVal value As Integer)
            ' Must be set before the form loads; changing it later does not reload the fields.
            iDrillID = value
        End Set
    End Property
    ''' <summary>
    ''' Read by the caller after the form closes to tell whether anything was inserted or updated.
    ''' </summary>
    Public ReadOnly Property Drill_Saved() As Boolean
        Get
            Return bDrillSaved
        End Get
    End Property
End Class
