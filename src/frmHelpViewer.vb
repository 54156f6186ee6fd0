''' <summary>
''' A help viewer form that shows a page in a browser control, with an address box and back, forward
''' and go buttons. Loading creates the notifier, sizes the panel and navigates to the help page.
''' LoadPage and ResizeWebViewer add their own name to any error message and rethrow it, and the
''' button and key handlers catch it and report it through the notifier. The size handlers discard
''' errors instead.
''' </summary>
Public Class frmHelpViewer
    ''' <summary>
    ''' Assigned when the form loads, so the handlers that report errors depend on the load handler
    ''' having run first.
    ''' </summary>
    Private notify As clsNotify

#Region "Form Methods"
    Private Sub frmWebViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            notify = New clsNotify
            ResizeWebViewer()
            ' CurDir returns the process's current directory, so the page path follows where the
            ' program was started; a current directory of C:\App gives C:\App\ScorekeeperHelp.htm.
            txtUrl.Text = CurDir() & "\ScorekeeperHelp.htm"
            LoadPage()
        Catch ex As Exception
            notify.ErrorNotification("Could not load form.", (New clsErrorHandler).InsertError("frmWebViewer.frmWebViewer_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Navigates to whatever the address box holds at the moment of the call, whether that is the
    ''' default path or typed text.
    ''' </summary>
    Private Sub LoadPage()
        Try
            myBrowser.Navigate(txtUrl.Text)
        Catch ex As Exception
            Throw New Exception("frmHelpViewer.LoadPage->" & ex.Message, ex)
        End Try

    End Sub

    Private Sub cmdBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBack.Click
        Try
            myBrowser.GoBack()
        Catch ex As Exception
            notify.ErrorNotification("Could not load page.", (New clsErrorHandler).InsertError("frmWebViewer.cmdBack_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdForward_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdForward.Click
        Try
            myBrowser.GoForward()
        Catch ex As Exception
            notify.ErrorNotification("Could not load page.", (New clsErrorHandler).InsertError("frmWebViewer.cmdForward_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGo.Click
        Try
            LoadPage()
        Catch ex As Exception
            notify.ErrorNotification("Could not load page.", (New clsErrorHandler).InsertError("frmWebViewer.cmdGo_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            myBrowser.Stop()
        Catch ex As Exception
            notify.ErrorNotification("Could not load page.", (New clsErrorHandler).InsertError("frmWebViewer.cmdStop_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub frmWebViewer_MaximumSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MaximumSizeChanged
        Try
            ResizeWebViewer()
        Catch ex As Exception
            ' Layout errors during resizing are dropped so that dragging the window raises no
            ' message boxes.
            ex = Nothing
        End Try
    End Sub

    Private Sub frmWebViewer_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Try
            ResizeWebViewer()
        Catch ex As Exception
            ex = Nothing
        End Try
    End Sub

    Private Sub ResizeWebViewer()
        Try
            ' A form 800 wide and 600 high with the panel's top at 40 gives a panel 789 wide and
            ' 600 - 40 - 35 = 525 high.
            Panel1.Width = Me.Width - 11
            Panel1.Height = Me.Height - Panel1.Top - 35
        Catch ex As Exception
            Throw New Exception("frmHelpViewer.ResizeWebViewer->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub frmWebViewer_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Try
            ResizeWebViewer()
        Catch ex As Exception
            ex = Nothing
        End Try
    End Sub

    Private Sub txtUrl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUrl.KeyPress
        Try
            ' Pressing Enter in the address box loads the page the same way the Go button does.
            If e.KeyChar = vbCr Then LoadPage()
        Catch ex As Exception
            notify.ErrorNotification("Could not load page.", (New clsErrorHandler).InsertError("frmWebViewer.txtUrl_KeyPress->" & ex.Message), "Program Error")
        End Try
    End Sub

#End Region 'Form Methods

End Class
