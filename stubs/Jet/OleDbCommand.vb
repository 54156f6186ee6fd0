' Stand-in for System.Data.OleDb.OleDbCommand with the Jet 4.0 provider: runs the command's Jet SQL,
' read into SQLite's dialect by JetSql, on the connection's SQLite database.
Imports Mono.Data.Sqlite

Namespace OleDb
    Public Class OleDbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection

        Public Sub New(ByVal sCommandText As String, ByVal cnConnection As OleDbConnection)
            CommandText = sCommandText
            Connection = cnConnection
        End Sub

        Friend Function CreateSqliteCommand() As SqliteCommand
            Return New SqliteCommand(JetSql.Translate(CommandText), Connection.SqliteConnection)
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = CreateSqliteCommand()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteScalar() As Object
            Using cmd As SqliteCommand = CreateSqliteCommand()
                Return cmd.ExecuteScalar()
            End Using
        End Function
    End Class
End Namespace
