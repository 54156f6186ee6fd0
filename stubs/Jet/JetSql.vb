' Part of the stand-in for the Jet 4.0 OLE DB provider: reads the Jet forms that the program's SQL
' uses into SQLite's, and gives SQLite Access's Format function for dates.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace OleDb
    Friend Module JetSql
        Private bRegistered As Boolean = False

        Public Sub RegisterFunctions()
            If bRegistered Then Return
            SqliteFunction.RegisterFunction(GetType(JetFormat))
            bRegistered = True
        End Sub

        ''' <summary>
        ''' Outside string literals: &amp; and a + beside a string literal join strings (||), True and
        ''' False are Jet's Yes/No values -1 and 0, and in CREATE TABLE a COUNTER is an autonumber key
        ''' and TEXT(n) and MEMO compare without regard to case, as Jet's text does.
        ''' </summary>
        Public Function Translate(ByVal sSql As String) As String
            Dim lstParts As New List(Of String)
            Dim iStart As Integer = 0
            Dim iPos As Integer = 0
            ' Even entries are SQL, odd entries are quoted literals.
            While iPos < sSql.Length
                If sSql(iPos) = "'"c Then
                    lstParts.Add(sSql.Substring(iStart, iPos - iStart))
                    Dim iEnd As Integer = iPos + 1
                    While iEnd < sSql.Length
                        If sSql(iEnd) = "'"c Then
                            If iEnd + 1 < sSql.Length AndAlso sSql(iEnd + 1) = "'"c Then
                                iEnd += 1
                            Else
                                Exit While
                            End If
                        End If
                        iEnd += 1
                    End While
                    lstParts.Add(sSql.Substring(iPos, Math.Min(iEnd + 1, sSql.Length) - iPos))
                    iStart = iEnd + 1
                    iPos = iStart
                Else
                    iPos += 1
                End If
            End While
            lstParts.Add(If(iStart < sSql.Length, sSql.Substring(iStart), ""))

            Dim bCreateTable As Boolean = Regex.IsMatch(sSql, "^\s*CREATE\s+TABLE\b", RegexOptions.IgnoreCase)
            For iPart As Integer = 0 To lstParts.Count - 1 Step 2
                Dim sPart As String = lstParts(iPart).Replace("&", "||")
                If iPart > 0 Then sPart = Regex.Replace(sPart, "^(\s*)\+", "$1||")
                If iPart < lstParts.Count - 1 Then sPart = Regex.Replace(sPart, "\+(\s*)$", "||$1")
                sPart = Regex.Replace(sPart, "\bTrue\b", "-1", RegexOptions.IgnoreCase)
                sPart = Regex.Replace(sPart, "\bFalse\b", "0", RegexOptions.IgnoreCase)
                If bCreateTable Then
                    sPart = Regex.Replace(sPart, "\bCOUNTER\b", "INTEGER", RegexOptions.IgnoreCase)
                    sPart = Regex.Replace(sPart, "\b(TEXT\s*\(\s*\d+\s*\)|MEMO)", "TEXT COLLATE NOCASE", RegexOptions.IgnoreCase)
                End If
                lstParts(iPart) = sPart
            Next
            Return String.Join("", lstParts)
        End Function
    End Module

    ''' <summary>
    ''' Access's Format(value, format) for a date: d, m and y as Access reads them ('mm/dd/yyyy',
    ''' 'dd-mmm-yyyy'). A value that is not a date comes back as it is.
    ''' </summary>
    <SqliteFunction(Name:="Format", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetFormat
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If args(0) Is Nothing OrElse IsDBNull(args(0)) Then Return args(0)
            Dim dtValue As DateTime
            If TypeOf args(0) Is DateTime Then
                dtValue = CType(args(0), DateTime)
            ElseIf Not DateTime.TryParse(Convert.ToString(args(0), CultureInfo.InvariantCulture), CultureInfo.InvariantCulture, DateTimeStyles.None, dtValue) Then
                Return args(0)
            End If
            Return dtValue.ToString(Convert.ToString(args(1)).Replace("m"c, "M"c), CultureInfo.InvariantCulture)
        End Function
    End Class
End Namespace
