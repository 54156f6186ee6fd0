' Stores one team's fields and reads or writes the Teams table through clsDataAccess, building SQL
' text from those fields. Callers set properties first and then call a method: GetTeamForID and
' UpdateTeam need Team_ID set, and AddTeam needs Team_Name. GetTeams returns every team in
' Sort_Order order. GetNextSortNumber gives a Sort_Order value one past the current highest, for
' use before AddTeam.
Option Explicit On

Public Class clsTeams

    Private db As clsDataAccess
    Private util As clsUtilityLib

    Private iTeamID As Integer
    Private sTeamName As String
    Private sTeamDescription As String
    Private iSortOrder As Integer


#Region " Constructors "

    Public Sub New()

        Try
            'init database communication object
            db = New clsDataAccess
            util = New clsUtilityLib
            ' -1 means no team has been chosen yet, and the methods that need an ID check for it.
            iTeamID = -1

        Catch ex As Exception
            Throw New Exception("clsTeams.New->" & ex.Message, ex)
        End Try

    End Sub

#End Region

#Region " Public Methods "

    Public Function GetTeams() As DataTable

        'this method simply gets ALL teams and returns a datatable

        Dim sSQL As String
        Dim iRowCount As Integer
        Dim ds As DataSet

        Try

            ds = New DataSet

            'setup SQL statement to grab ALL Teams
            sSQL = "SELECT Team_ID, Team_Name, Team_Description" & _
                    " FROM Teams" & _
                    " ORDER BY Sort_Order ASC"

            'get the data
            db.ExecSQL(sSQL, iRowCount, ds)

            'return the dataset with 1 table in it (with all the teams in it)
            Return ds.Tables(0)

        Catch ex As Exception
            Throw New Exception("clsTeams.GetTeams->" & ex.Message, ex)
        End Try

    End Function

    ''' <summary>
    ''' Loads the fields for the team whose ID was set through Team_ID. If no row matches, every
    ''' field keeps its earlier value and no error is raised.
    ''' </summary>
    Public Sub GetTeamForID()

        Dim ds As DataSet
        Dim iRowCount As Integer
        Dim sSQL As String

        Try

            ds = New DataSet

            'make sure we have an ID
            If iTeamID = -1 Then
                Throw New Exception("Programming Error! No Team ID passed in to this method.")
            End If

            sSQL = "SELECT Team_ID, Team_Name, Team_Description, Sort_Order" & _
                    " FROM Teams" & _
                    " WHERE Team_ID = " & iTeamID

            db.ExecSQL(sSQL, iRowCount, ds)

            'if there was a row returned for the team ID, then load the object from that data
            If iRowCount > 0 Then
                ' The ID is read back from the row, so the value that was set is replaced by the
                ' stored one.
                iTeamID = util.DsIntField(ds.Tables(0), 0, "Team_ID", 0)
                sTeamName = util.DsStrField(ds.Tables(0), 0, "Team_Name", False, Nothing)
                sTeamDescription = util.DsStrField(ds.Tables(0), 0, "Team_Description", False, Nothing)
                iSortOrder = util.DsIntField(ds.Tables(0), 0, "Sort_Order", 0)

            End If

        Catch ex As Exception
            Throw New Exception("clsTeams.GetTeamForID->" & ex.Message, ex)
        End Try

    End Sub

    Public Sub AddTeam()

        Dim sSQL As String
        Dim iRowCount As Integer

        Try

            ' A name that was never set is Nothing, and VB compares Nothing as equal to "", so it
            ' is rejected here too.
            If sTeamName = "" Then
                Throw New Exception("Programming Error! Team Name not passed in to method.")
            End If

            'setup the INSERT statement
            sSQL = "INSERT INTO Teams (Team_Name, Team_Description, Sort_Order)" & _
                    " VALUES ('" & util.AddApostrophe(sTeamName) & "', '" & util.AddApostrophe(sTeamDescription) & "', " & iSortOrder & ")"

            db.ExecSQL(sSQL, iRowCount, Nothing)

        Catch ex As Exception
            Throw New Exception("clsTeams.AddTeam->" & ex.Message, ex)
        End Try

    End Sub

    Public Sub UpdateTeam()

        Dim sSQL As String
        Dim iRowCount As Integer

        Try

            If iTeamID = -1 Then
                Throw New Exception("Programming Error! Team ID not passed in to the method.")
            End If

            ' All three columns are written from the current fields. Load the team with
            ' GetTeamForID or set every property first, or columns that were not set will be
            ' overwritten.
            sSQL = "UPDATE Teams SET" & _
                    " Team_Name = '" & util.AddApostrophe(sTeamName) & "'," & _
                    " Team_Description = '" & util.AddApostrophe(sTeamDescription) & "'," & _
                    " Sort_Order = " & iSortOrder & _
                    " WHERE Team_ID = " & iTeamID

            db.ExecSQL(sSQL, iRowCount, Nothing)

        Catch ex As Exception
            Throw New Exception("clsTeams.UpdateTeam->" & ex.Message, ex)
        End Try

    End Sub

    Public Function GetNextSortNumber() As Integer

        Dim SortNum As Integer
        Dim sSortOrder As String

        Try

            sSortOrder = ""
            SortNum = 1

            ' MAX gives no value when Teams is empty. In that case sSortOrder stays "" and the
            ' default of 1 is returned.
            db.ExecScalarSQL("SELECT MAX(Sort_Order) FROM Teams", sSortOrder)

            'if it wasn't an empty string, add one to the sort order number and return it
            If sSortOrder <> "" Then
                ' For example, a stored maximum of "7" gives 8. CDbl is applied before CInt, so
                ' the value is converted through Double.
                SortNum = CInt(CDbl(sSortOrder) + 1)
            End If

            'Otherwise, the sort number will be 1 so that's what gets returned by default
            Return SortNum

        Catch ex As Exception
            Throw New Exception("clsTeams.GetNextSortNumber->" & ex.Message, ex)
        End Try

    End Function

#End Region

#Region " Public Properties "

    ''' <summary>
    ''' Setting this property selects which row GetTeamForID loads and UpdateTeam changes.
    ''' </summary>
    Public Property Team_ID() As Integer

        Get
            Return iTeamID
        End Get
        Set(ByVal Value As Integer)
            iTeamID = Value
        End Set

    End Property

    Public Property Team_Name() As String

        Get
            Return sTeamName
        End Get
        Set(ByVal Value As String)
            sTeamName = Value
        End Set

    End Property

    Public Property Team_Description() As String

        Get
            Return sTeamDescription
        End Get
        Set(ByVal Value As String)
            sTeamDescription = Value
        End Set

    End Property

    Public Property Sort_Order() As Integer

        Get
            Return iSortOrder
        End Get
        Set(ByVal Value As Integer)
            iSortOrder = Value
        End Set

    End Property

#End Region

End Class
