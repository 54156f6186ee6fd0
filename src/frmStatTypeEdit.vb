Option Explicit On

''' <summary>
''' Edits every stat type's display name, sort order and active flag through
''' clsStats.UpdateStatType. frmMain reads Stat_Types_Updated to rebuild its stat grids.
''' </summary>
Public Class frmStatTypeEdit
    ''' <summary>
    ''' Created in the Load handler, before FillDataGrid runs, because FillDataGrid and
    ''' cmdSave_Click both depend on them.
    ''' </summary>
    Private stat As clsStats
    Private notify As clsNotify
    Private util As clsUtilityLib

    ''' <summary>
    ''' Set to True once any row has been saved.
    ''' </summary>
    Private bStatTypesUpdated As Boolean = False

    ''' <summary>
    ''' If loading throws, the error is logged through clsErrorHandler.InsertError, and the ID it
    ''' returns is passed to ErrorNotification. Exceptions from FillDataGrid arrive already prefixed
    ''' with its own name.
    ''' </summary>
    Private Sub frmStatTypeEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            stat = New clsStats
            util = New clsUtilityLib
            notify = New clsNotify

            FillDataGrid()
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", errHandler.InsertError("frmStatTypeEdit.frmStatTypeEdit_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' The grid is cleared first, so each reload shows only what is stored. Values are added by
    ''' position, so the grid's columns must stay in this order: ID, Stat_Type, Display_Name,
    ''' Sort_Order, Is_Active. Is_Active is stored as -1 or 0, and CBool turns -1 into True. The
    ''' tests show that GetStatTypes(True) leaves out inactive types.
    ''' </summary>
    Private Sub FillDataGrid()
        Try
            Dim dtblStatTypes As DataTable
            Dim iRow As Integer

            dgvStatTypes.Rows.Clear()
            dtblStatTypes = stat.GetStatTypes(False)
            For iRow = 0 To dtblStatTypes.Rows.Count - 1
                dgvStatTypes.Rows.Add(util.DsIntField(dtblStatTypes, iRow, "Stat_Type_ID", 0), _
                                      util.DsStrField(dtblStatTypes, iRow, "Stat_Type", False, Nothing), _
                                      util.DsStrField(dtblStatTypes, iRow, "Display_Name", False, Nothing), _
                                      util.DsIntField(dtblStatTypes, iRow, "Sort_Order", 0), _
                                      CBool(util.DsIntField(dtblStatTypes, iRow, "Is_Active", 0)))
            Next
        Catch ex As Exception
            ' Rethrowing with this method's name before the message builds a call path, such as
            ' "frmStatTypeEdit.FillDataGrid->...", and keeps the original as the inner exception.
            Throw New Exception("frmStatTypeEdit.FillDataGrid->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            Dim sNotSaved As String = ""

            ' EndEdit commits the cell still being edited, so its typed value is read below
            ' instead of the old one.
            dgvStatTypes.EndEdit()
            For Each dgvRow As DataGridViewRow In dgvStatTypes.Rows
                ' Each row is saved on its own, so one refused row does not stop the others. When
                ' UpdateStatType returns False, the row's Stat_Type name is added to the warning
                ' list, one name per line.
                If stat.UpdateStatType(CInt(dgvRow.Cells("Stat_Type_ID").Value), CStr(dgvRow.Cells("Display_Name").Value), _
                                       CBool(dgvRow.Cells("Is_Active").Value), CInt(dgvRow.Cells("Sort_Order").Value)) Then
                    bStatTypesUpdated = True
                Else
                    sNotSaved &= ControlChars.NewLine & CStr(dgvRow.Cells("Stat_Type").Value)
                End If
            Next

            If sNotSaved <> "" Then
                notify.WarningNotification("These stat types need a display name and were not saved:" & sNotSaved)
            Else
                notify.SuccessNotification("Stat Types Updated!")
            End If
            ' Reloading shows the stored values, so edits that were refused go back to what the
            ' database holds.
            FillDataGrid()
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            notify.ErrorNotification("Could not update the stat types.", errHandler.InsertError("frmStatTypeEdit.cmdSave_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Stays True once any row has saved, even if later saves fail; nothing resets it.
    ''' </summary>
    Public ReadOnly Property Stat_Types_Updated() As Boolean
        Get
            Return bStatTypesUpdated
        End Get
    End Property
End Class
