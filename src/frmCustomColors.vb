''' <summary>
''' Lets the user pick four display colors and store them through clsCustomize. Load reads the
''' stored colors and paints them onto the form, the two labels and the button, so while the user
''' edits, those controls hold the working values. Each click handler opens the one shared
''' ColorDialog, starting it on that control's current color, and writes the new color back only on
''' OK. Save copies the control colors into the same clsCustomize instance and calls SaveXML, so
''' nothing is stored before that click.
''' </summary>
Public Class frmCustomColors
    ''' <summary>
    ''' Created in Load and kept for cmdSave_Click, which writes back into this same instance.
    ''' </summary>
    Dim cust As clsCustomize
    Dim notify As clsNotify

    Private Sub frmCustomColors_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            cust = New clsCustomize()
            notify = New clsNotify()
            ' Must run before the property reads below, or the controls would show whatever the
            ' properties hold before any colors are read.
            cust.GetColors()

            Me.BackColor = cust.FormBackColor
            Me.lblHomeColor.ForeColor = cust.HomeColor
            Me.lblVisColor.ForeColor = cust.VisitorColor
            Me.cmdSelButtonColor.BackColor = cust.SelectedButtonColor

        Catch ex As Exception
            Dim err As New clsErrorHandler

            ' The message is prefixed with the class and method name so the logged text identifies
            ' where it failed.
            notify.ErrorNotification("Could not load form.", err.InsertError("frmCustomColors.frmCustomeColors_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub lblFormBackColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFormBackColor.Click
        Try
            ' Seeds the dialog with the form's own current back color, the value Save later stores
            ' as FormBackColor.
            Me.ColorDialog1.Color = BackColor

            ' Cancel or close leaves the color as it was.
            If Me.ColorDialog1.ShowDialog() = DialogResult.OK Then
                Me.BackColor = Me.ColorDialog1.Color
            End If

        Catch ex As Exception
            Dim err As New clsErrorHandler

            notify.ErrorNotification("Could change color.", err.InsertError("frmCustomColors.lblFormBackColor_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub lblHomeColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHomeColor.Click
        Try
            Me.ColorDialog1.Color = Me.lblHomeColor.ForeColor

            If Me.ColorDialog1.ShowDialog() = DialogResult.OK Then
                Me.lblHomeColor.ForeColor = Me.ColorDialog1.Color
            End If

        Catch ex As Exception
            Dim err As New clsErrorHandler

            notify.ErrorNotification("Could change color.", err.InsertError("frmCustomColors.lblHomeColor_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub lblVisColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblVisColor.Click
        Try
            Me.ColorDialog1.Color = Me.lblVisColor.ForeColor

            If Me.ColorDialog1.ShowDialog() = DialogResult.OK Then
                Me.lblVisColor.ForeColor = Me.ColorDialog1.Color
            End If

        Catch ex As Exception
            Dim err As New clsErrorHandler

            notify.ErrorNotification("Could change color.", err.InsertError("frmCustomColors.lblVisColor_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdSelButtonColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelButtonColor.Click
        Try
            ' The button's back color serves as the swatch for the selected-button color.
            Me.ColorDialog1.Color = Me.cmdSelButtonColor.BackColor

            If Me.ColorDialog1.ShowDialog() = DialogResult.OK Then
                Me.cmdSelButtonColor.BackColor = Me.ColorDialog1.Color
            End If

        Catch ex As Exception
            Dim err As New clsErrorHandler

            notify.ErrorNotification("Could change color.", err.InsertError("frmCustomColors.cmdSelButtonColor_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            ' All four properties are set before SaveXML so the save sees the edited values, not
            ' the ones loaded.
            cust.FormBackColor = Me.BackColor
            cust.HomeColor = Me.lblHomeColor.ForeColor
            cust.VisitorColor = Me.lblVisColor.ForeColor
            cust.SelectedButtonColor = Me.cmdSelButtonColor.BackColor
            cust.SaveXML()

        Catch ex As Exception
            Dim err As New clsErrorHandler

            notify.ErrorNotification("Could not save colors.", err.InsertError("frmCustomColors.cmdSave_Click->" & ex.Message), "Program Error")
        End Try
    End Sub
End Class
