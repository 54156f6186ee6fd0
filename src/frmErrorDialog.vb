''' <summary>
''' Shows a short error message with a Details button that expands the window to show the full
''' logged error text. The caller sets Error_ID, ErrorMsg and Title before showing the form. The
''' detail text is read from Error_Log by error ID only on the first expand, and a line break is
''' added after every '&gt;' so that each "-&gt;" location prefix ends its own line. SetWindowSize
''' switches between the collapsed and expanded heights according to bShowingDetails, which each
''' Details click flips.
''' </summary>
Public Class frmErrorDialog
    Private iErrorID As Integer
    Private sErrorMsg As String
    Private sTitle As String

    Private db As clsDataAccess
    Private util As clsUtilityLib
    Private bShowingDetails As Boolean

    Public Sub New()
        InitializeComponent()

        ' -1 means no error ID was supplied, and Load checks for that before showing the message.
        iErrorID = -1
        bShowingDetails = False
        sTitle = "Program Error"
    End Sub

    Private Sub frmErrorDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Focus()
            db = New clsDataAccess
            util = New clsUtilityLib

            ' The window starts collapsed because bShowingDetails is False at this point.
            SetWindowSize()

            If iErrorID <> -1 Then
                lblErrorMsg.Text = sErrorMsg
                Me.Text = sTitle
            Else
                MsgBox("Program Error! No error ID passed in to the form.", MsgBoxStyle.Critical, "Program Error")
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub cmdShowDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowDetails.Click
        Try

            'Get the error detail and format it.
            If txtErrorDetail.Text = "" AndAlso Not bShowingDetails Then
                Dim sText As String = ""
                Dim sTextError As String = ""
                Dim str As Char
                Dim sql As String

                sql = "SELECT Error_Text FROM Error_Log WHERE Error_ID = " & iErrorID

                ' ExecScalarSQL is given sText, and its contents are then reformatted below.
                db.ExecScalarSQL(sql, sText)

                ' For example, "frmEditGame.cmdUpdate_Click->Timeout" becomes
                ' "frmEditGame.cmdUpdate_Click->" followed by "Timeout" on the next line.
                For i As Integer = 0 To sText.Length - 1
                    str = sText.Chars(i)

                    sTextError = sTextError & str.ToString

                    If str = ">" Then
                        'Start a new line if we're at the end of the header
                        sTextError = sTextError & vbNewLine
                    End If

                Next

                txtErrorDetail.Text = sTextError & vbNewLine & "Error ID=" & iErrorID
            End If

            ' Once the text box is filled, later clicks only toggle this flag, so the database is
            ' queried once at most.
            bShowingDetails = Not bShowingDetails

            SetWindowSize()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub SetWindowSize()
        Try
            If bShowingDetails Then
                ' 295 is the expanded height that reveals the detail box, and 120 is the collapsed
                ' height, with the button arrow showing which way the next click goes.
                Me.Height = 295
                cmdShowDetails.Text = "Details <<"
            Else
                Me.Height = 120
                cmdShowDetails.Text = "Details >>"
            End If

        Catch ex As Exception
            ' Adds the method location to the message and keeps the original exception as the
            ' inner exception.
            Throw New Exception("frmErrorDialog.SetWindowSize->" + ex.Message, ex)
        End Try
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Must be set to something other than -1 before the form loads, or the error text is not
    ''' shown.
    ''' </summary>
    Public WriteOnly Property Error_ID() As Integer
        Set(ByVal Value As Integer)
            iErrorID = Value
        End Set
    End Property

    Public WriteOnly Property ErrorMsg() As String
        Set(ByVal Value As String)
            sErrorMsg = Value
        End Set
    End Property

    Public WriteOnly Property Title() As String
        Set(ByVal Value As String)
            sTitle = Value
        End Set
    End Property

End Class
