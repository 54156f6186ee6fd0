' Runs SQL against an OLE DB data source. By default this is a Jet database file in the
' application's startup folder, or it is any connection string given to the constructor or the
' property. Each method opens its own connection from the stored string, runs one command and
' closes the connection in Finally, so no connection stays open between calls. Results come back
' through ByRef arguments rather than return values, and failures are rewrapped with the method
' name in front.
Option Explicit On
Imports Jet.OleDb
Imports System.Data.SqlClient

Public Class clsDataAccess
    Private sConnString As String = ""
    Private cnConn As OleDbConnection

    Public Sub New()
        Try
            sConnString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
                Application.StartupPath & "\ScorekeeperDB.mdb;"
        Catch ex As Exception
            Throw New Exception("clsDataAccess.New->" & ex.Message, ex)
        End Try
    End Sub

    Public Sub New(ByVal ConnString As String)
        Try
            sConnString = ConnString
        Catch ex As Exception
            Throw New Exception("clsDataAccess.New(ConString)-> " & ex.Message, ex)
        End Try
    End Sub

#Region "Properties"
    Public Property ConnString() As String
        Get
            Try
                Return sConnString
            Catch ex As Exception
                Throw New Exception("ConnString.Get -> " & ex.Message, ex)
            End Try
        End Get
        Set(ByVal value As String)
            Try
                sConnString = value
            Catch ex As Exception
                Throw New Exception("ConnString.Set -> " & ex.Message, ex)
            End Try
        End Set
    End Property
#End Region

#Region "Methods"
    Public Sub ExecSQL(ByVal sSQL_Cmd As String, ByRef iReturnVal As Integer, _
                       Optional ByRef dsResults As DataSet = Nothing)
        Dim cmd As OleDbCommand
        Dim da As OleDbDataAdapter
        Dim cnConn As OleDbConnection = Nothing

        Try
            cnConn = New OleDbConnection
            cnConn.ConnectionString = sConnString
            cnConn.Open()
            cmd = New OleDbCommand(sSQL_Cmd, cnConn)
            cmd.Connection = cnConn

            ' The caller picks the mode. Passing any DataSet runs a select. Leaving it Nothing
            ' runs a non-query, and the count of affected rows goes into iReturnVal.
            If dsResults Is Nothing Then
                'For updates and deletes
                iReturnVal = cmd.ExecuteNonQuery
            Else
                'For Selects
                dsResults = New DataSet
                ' dsResults is replaced with a fresh DataSet, so tables in the one passed in are
                ' not kept. Fill returns the number of rows added, for example 3 for a three-row
                ' select.
                da = New OleDbDataAdapter
                da.SelectCommand = cmd
                iReturnVal = da.Fill(dsResults)
            End If

        Catch ex As Exception
            Throw New Exception("clsDataAccess.ExecSQL->" & ex.Message, ex)
        Finally
            If cnConn.State = ConnectionState.Open Then
                cnConn.Close()
            End If
        End Try
    End Sub

    Public Sub ExecScalarSQL(ByVal sSQL_Cmd As String, ByRef sRetVal As String)
        Dim cmd As OleDbCommand
        Dim cnConn As OleDbConnection = Nothing

        Try
            cnConn = New OleDbConnection
            cnConn.ConnectionString = sConnString
            cnConn.Open()
            cmd = New OleDbCommand(sSQL_Cmd, cnConn)
            Dim obj As Object = cmd.ExecuteScalar
            ' ExecuteScalar yields Nothing when the query returns no rows. ToString on Nothing
            ' throws, and the inner handler turns that into an empty string.
            Try
                sRetVal = obj.ToString
            Catch ex As Exception
                sRetVal = ""
            End Try

        Catch ex As Exception
            Throw New Exception("clsDataAccess.ExecScalarSQL->" & ex.Message, ex)
        Finally
            If cnConn.State = ConnectionState.Open Then
                cnConn.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The caller builds the command and its parameters, and only the connection is supplied here.
    ''' Afterwards the caller's command keeps the now closed connection.
    ''' </summary>
    Public Sub ExecParmSQL(ByRef cmd As OleDbCommand, ByRef iReturnVal As Integer)
        Dim cnConn As OleDbConnection = Nothing

        Try
            cnConn = New OleDbConnection
            cnConn.ConnectionString = sConnString
            cnConn.Open()
            cmd.Connection = cnConn
            iReturnVal = cmd.ExecuteNonQuery

        Catch ex As Exception
            Throw New Exception("clsDataAccess.ExecParmSQL->" & ex.Message, ex)
        Finally
            If cnConn.State = ConnectionState.Open Then
                cnConn.Close()
            End If
        End Try
    End Sub
#End Region

End Class
