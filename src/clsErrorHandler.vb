' Writes an error message with the current time to Error_Log and returns the new row's Error_ID.
' If anything fails, it shows a message box instead of rethrowing.
Option Explicit On

Public Class clsErrorHandler
    Private db As clsDataAccess
    Private util As clsUtilityLib
    Private notify As clsNotify


    Public Sub New()
        Try
            db = New clsDataAccess
            util = New clsUtilityLib
            notify = New clsNotify

        Catch ex As Exception
            Throw New Exception("clsErrorHandler.New->" & ex.Message, ex)
        End Try

    End Sub


    Public Function InsertError(ByVal sErrorText As String) As Integer

        Dim iErrorID As Integer
        Dim iRecordsAffected As Integer
        Dim sResult As String
        Dim sSQL As String

        Try

            sResult = ""

            sSQL = "INSERT INTO Error_Log (Error_Date, Error_Text) " & _
                "VALUES (" & util.DateForWhere(Now) & ", '" & _
                util.AddApostrophe(sErrorText) & "')"
            db.ExecSQL(sSQL, iRecordsAffected, Nothing)

            If iRecordsAffected > 0 Then
                sSQL = "SELECT MAX(Error_ID) FROM Error_Log"
                db.ExecScalarSQL(sSQL, sResult)
            End If

            ' If the insert affected no rows, sResult stays empty and CInt throws, which sends
            ' control to the catch block.
            iErrorID = CInt(sResult)

            InsertError = iErrorID

        Catch ex As Exception
            MsgBox("Could not open database!->" & ex.InnerException.Message)
        End Try

    End Function

End Class
