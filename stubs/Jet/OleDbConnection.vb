' Stand-in for System.Data.OleDb.OleDbConnection with the Jet 4.0 provider: opens the file named by
' the connection string's Data Source as an SQLite database (Mono.Data.Sqlite).
Imports Mono.Data.Sqlite

Namespace OleDb
    Public Class OleDbConnection
        Private cnSqlite As SqliteConnection

        Public Property ConnectionString As String = ""

        Public ReadOnly Property State As ConnectionState
            Get
                If cnSqlite Is Nothing Then Return ConnectionState.Closed
                Return cnSqlite.State
            End Get
        End Property

        Friend ReadOnly Property SqliteConnection As SqliteConnection
            Get
                Return cnSqlite
            End Get
        End Property

        ''' <summary>
        ''' Like Jet, a missing database file is an error, not a new empty database.
        ''' </summary>
        Public Sub Open()
            Dim sDataSource As String = ""
            For Each sPart As String In ConnectionString.Split(";"c)
                Dim iEquals As Integer = sPart.IndexOf("="c)
                If iEquals > 0 AndAlso sPart.Substring(0, iEquals).Trim.Equals("Data Source", StringComparison.OrdinalIgnoreCase) Then
                    sDataSource = sPart.Substring(iEquals + 1).Trim.Replace("\"c, IO.Path.DirectorySeparatorChar)
                End If
            Next
            JetSql.RegisterFunctions()
            cnSqlite = New SqliteConnection("Data Source=" & sDataSource & ";FailIfMissing=True")
            cnSqlite.Open()
        End Sub

        Public Sub Close()
            If cnSqlite IsNot Nothing Then cnSqlite.Close()
        End Sub
    End Class
End Namespace
