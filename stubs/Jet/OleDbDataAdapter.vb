' Stand-in for System.Data.OleDb.OleDbDataAdapter with the Jet 4.0 provider: fills a DataSet from
' SQLite and gives whole numbers back as Jet does, as 32-bit Integer.
Imports Mono.Data.Sqlite

Namespace OleDb
    Public Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        Public Function Fill(ByVal dsDataSet As DataSet) As Integer
            Dim dtblRead As New DataTable("Table")
            Using cmd As SqliteCommand = SelectCommand.CreateSqliteCommand()
                Using da As New SqliteDataAdapter(cmd)
                    da.Fill(dtblRead)
                End Using
            End Using
            ' Jet's Long Integer and AutoNumber are 32-bit; SQLite hands back 64-bit values.
            Dim dtbl As DataTable = dtblRead.Clone()
            For Each col As DataColumn In dtbl.Columns
                If col.DataType Is GetType(Long) Then col.DataType = GetType(Integer)
            Next
            For Each drow As DataRow In dtblRead.Rows
                dtbl.ImportRow(drow)
            Next
            dsDataSet.Tables.Add(dtbl)
            Return dtbl.Rows.Count
        End Function
    End Class
End Namespace
