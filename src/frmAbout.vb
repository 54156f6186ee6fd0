Option Explicit On

''' <summary>
''' Shows the program's title, version, description and copyright from the assembly.
''' </summary>
Public Class frmAbout

    ''' <summary>
    ''' Fills the caption and labels from the assembly attributes read through My.Application.Info.
    ''' If any read fails, the error is logged and shown, and the form still opens with the labels
    ''' that were already set.
    ''' </summary>
    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = "About " & My.Application.Info.Title
            lblTitle.Text = My.Application.Info.Title
            lblVersion.Text = "Version " & My.Application.Info.Version.ToString
            lblDescription.Text = My.Application.Info.Description
            lblCopyright.Text = My.Application.Info.Copyright
        Catch ex As Exception
            Dim errHandler As New clsErrorHandler
            Dim notify As New clsNotify
            ' The text InsertError returns is passed as the notification's second argument, and
            ' the logged message starts with the form and method name.
            notify.ErrorNotification("Could not load form.", errHandler.InsertError("frmAbout.frmAbout_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub
End Class
