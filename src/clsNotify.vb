''' <summary>
''' Shows messages to the user: MsgBox for success, warning and yes/no questions, and a modal
''' frmErrorDialog for errors. Each method rethrows any failure with its own prefix added to the
''' message.
''' </summary>
Public Class clsNotify

#Region "Methods"

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' SuccessNotification
    ''' </summary>
    ''' <param name="sMsg"></param>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Sub SuccessNotification(ByVal sMsg As String, Optional ByVal sTitle As String = "Success")
        Try

            '  message box to end user:
            MsgBox(sMsg, MsgBoxStyle.OkOnly, sTitle)

        Catch ex As Exception
            Throw New Exception("clsNotify.SuccessNotification->" & ex.Message, ex)
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' ErrorNotification
    ''' </summary>
    ''' <param name="sMsg"></param>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Sub ErrorNotification(ByVal sMsg As String, Optional ByVal sErrorID As String = "", _
                                    Optional ByVal sTitle As String = "Program Error")
        Dim diag As frmErrorDialog

        Try

            '  instantiate the error dialog:
            diag = New frmErrorDialog
            ' Error_ID is set only when one is given, so the dialog keeps its own value otherwise.
            If sErrorID <> "" Then
                diag.Error_ID = sErrorID
            End If
            diag.ErrorMsg = sMsg
            diag.Title = sTitle
            ' ShowDialog blocks the caller until the user closes the dialog.
            diag.ShowDialog()

        Catch ex As Exception
            Throw New Exception("clsNotify.ErrorNotification->" & ex.Message, ex)
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' WarningNotification
    ''' </summary>
    ''' <param name="sMsg"></param>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Sub WarningNotification(ByVal sMsg As String, Optional ByVal sTitle As String = "Missing Data Values")
        Try

            '  message box to end user:
            MsgBox(sMsg, MsgBoxStyle.Exclamation, sTitle)

        Catch ex As Exception
            Throw New Exception("clsNotify.WarningNotification->" & ex.Message, ex)
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' QuestionNotification
    ''' </summary>
    ''' <param name="sMsg"></param>
    ''' <returns>Boolean</returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Function QuestionNotification(ByVal sMsg As String, Optional ByVal sTitle As String = "Continue?") As Boolean
        Dim msgBoxAnswer As MsgBoxResult
        Try

            '  message box to end user:
            msgBoxAnswer = MsgBox(sMsg, MsgBoxStyle.YesNo, sTitle)
            ' Only a Yes answer returns True; any other result returns False.
            If msgBoxAnswer = MsgBoxResult.Yes Then
                Return True
            End If
            Return False

        Catch ex As Exception
            Throw New Exception("clsNotify.QuestionNotification->" & ex.Message, ex)
        End Try
    End Function

#End Region

End Class
