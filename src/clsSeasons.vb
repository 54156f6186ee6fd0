''' <summary>
''' Holds one season's fields (ID, team, name, period count) and reads and writes the Seasons and
''' Season_Players tables through clsDataAccess. Callers set properties first, then call a method
''' that reads them. GetSeasonsForTeam needs Team_ID, and GetSeasonForSeasonID needs Season_ID and
''' overwrites the other fields from the stored row. AddSeason and UpdateSeason write the current
''' fields, and CopySeason inserts a new row built from them. Team and season IDs start at -1, which
''' the checking methods treat as unset and reject with an exception. Query methods return the first
''' table of the filled DataSet.
''' </summary>
Public Class clsSeasons

    Private db As clsDataAccess
    Private util As clsUtilityLib
    Private iSeasonID As Integer
    Private iTeamID As Integer
    Private sSeasonName As String
    Private iNumPeriods As Integer

    Public Sub New()

        Try

            db = New clsDataAccess
            util = New clsUtilityLib
            ' -1 marks an unset ID. Methods that need Team_ID or Season_ID check for it and throw
            ' before building any SQL.
            iTeamID = -1
            iSeasonID = -1

        Catch ex As Exception
            Throw New Exception("clsSeasons.New->" & ex.Message, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Returns every season of Team_ID with the highest Season_ID first; the fill methods in
    ''' clsScoreKeepUtilLib bind this table to lists.
    ''' </summary>
    Public Function GetSeasonsForTeam() As DataTable
        Dim dsSeasons As DataSet
        Dim sSQLStatement As String
        Dim iResults As Integer

        Try

            dsSeasons = New DataSet

            If iTeamID = -1 Then
                Throw New Exception("Programming Error! No Team ID passed in to the method.")
            End If

            sSQLStatement = "SELECT Season_ID, Team_ID, Season_Name, Number_Of_Periods FROM Seasons " & _
                            "WHERE Team_ID = " & iTeamID & " ORDER BY Season_ID DESC"

            db.ExecSQL(sSQLStatement, iResults, dsSeasons)

            Return dsSeasons.Tables(0)

        Catch ex As Exception
            Throw New Exception("clsSeasons.GetSeasonsForTeam->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Uses the parameter, not the object's fields, and returns only Season_ID and Player_ID pairs
    ''' from Season_Players, newest season first. No check is made for a -1 ID.
    ''' </summary>
    Public Function GetSeasonsForPlayerID(ByVal iPlayerID As Integer) As DataTable
        Dim dsSeasons As DataSet
        Dim sSQLStatement As String
        Dim iResults As Integer

        Try

            dsSeasons = New DataSet

            sSQLStatement = "SELECT Season_ID, Player_ID FROM Season_Players " & _
                            "WHERE Player_ID = " & iPlayerID & " ORDER BY Season_ID DESC"

            db.ExecSQL(sSQLStatement, iResults, dsSeasons)

            Return dsSeasons.Tables(0)

        Catch ex As Exception
            Throw New Exception("clsSeasons.GetSeasonsForPlayerID->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' The iTeamID parameter shadows the field of the same name, so the object's Team_ID is neither
    ''' read nor changed. The join on Season_ID keeps only the seasons of that team that list the
    ''' player.
    ''' </summary>
    Public Function GetSeasonsForTeamAndPlayerID(ByVal iTeamID As Integer, ByVal iPlayerID As Integer) As DataTable
        Dim dsSeasons As DataSet
        Dim sSQLStatement As String
        Dim iResults As Integer

        Try

            dsSeasons = New DataSet

            sSQLStatement = "SELECT sp.Season_ID, sp.Player_ID FROM Season_Players sp, seasons s " & _
                            "WHERE s.Team_ID = " & iTeamID & " AND sp.Player_ID = " & iPlayerID & _
                            " AND s.Season_ID = sp.Season_ID ORDER BY sp.Season_ID DESC"

            db.ExecSQL(sSQLStatement, iResults, dsSeasons)

            Return dsSeasons.Tables(0)

        Catch ex As Exception
            Throw New Exception("clsSeasons.GetSeasonsForPlayerAndTeamID->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns nothing itself; read the loaded values through the properties afterwards.
    ''' GetBreakCount relies on this call to get Number_Of_Periods. If no row matches, every field
    ''' keeps its earlier value.
    ''' </summary>
    Public Sub GetSeasonForSeasonID()
        Dim dsSeason As DataSet
        Dim sSQLStatement As String
        Dim iResults As Integer

        Try

            dsSeason = New DataSet

            If iSeasonID = -1 Then
                Throw New Exception("Programming Error! No Season ID passed in to the method.")
            End If

            sSQLStatement = "SELECT Season_ID, Team_ID, Season_Name, Number_Of_Periods FROM Seasons " & _
                            "WHERE Season_ID = " & iSeasonID
            db.ExecSQL(sSQLStatement, iResults, dsSeason)

            If dsSeason.Tables(0).Rows.Count > 0 Then
                ' Season_ID and Team_ID are overwritten as well, so after the call Team_ID
                ' reflects the stored season even if it was set differently before.
                iSeasonID = util.DsIntField(dsSeason.Tables(0), 0, "Season_ID", 0)
                iTeamID = util.DsIntField(dsSeason.Tables(0), 0, "Team_ID", 0)
                sSeasonName = util.DsStrField(dsSeason.Tables(0), 0, "Season_Name", False, Nothing)
                iNumPeriods = util.DsIntField(dsSeason.Tables(0), 0, "Number_Of_Periods", 0)
            End If

        Catch ex As Exception
            Throw New Exception("GetSeasonForSeasonID->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Inserts a new season from Team_ID, Season_Name and Number_Of_Periods. Unlike CopySeason, it
    ''' does not read the new ID back.
    ''' </summary>
    Public Sub AddSeason()
        Dim sSQLStatement As String
        Dim iResults As Integer

        Try

            ' In VB a Nothing string compares equal to "", so a Season_Name that was never set is
            ' rejected too.
            If iTeamID = -1 Or sSeasonName = "" Then
                Throw New Exception("Programming Error! Team ID or Season Name passed in to the method.")
            End If

            'Adds/Inserts a Season into the Seasons table
            sSQLStatement = "INSERT INTO Seasons (Team_ID, Season_Name, Number_Of_Periods) VALUES (" & iTeamID & _
                            ", '" & util.AddApostrophe(sSeasonName) & "', " & iNumPeriods & ")"
            ' Number_Of_Periods is written as it stands, so a season added without setting it
            ' stores 0.
            db.ExecSQL(sSQLStatement, iResults, Nothing)

        Catch ex As Exception
            Throw New Exception("clsSeasons.AddSeason->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites the name, team and period count of the Season_ID row from the fields. Season_Name
    ''' is not checked, so all three should hold real values first, for example after
    ''' GetSeasonForSeasonID.
    ''' </summary>
    Public Sub UpdateSeason()
        Dim sSQLStatement As String
        Dim iResults As Integer

        Try

            If iSeasonID = -1 Or iTeamID = -1 Then
                Throw New Exception("Programming Error! Season ID or Team ID not passed in to the method.")
            End If
            'Updates the Seasons table
            sSQLStatement = "UPDATE Seasons SET Season_Name = '" & util.AddApostrophe(sSeasonName) & "', " & _
                            "Team_ID = " & iTeamID & ", Number_Of_Periods = " & iNumPeriods & _
                            " WHERE Season_ID = " & iSeasonID
            db.ExecSQL(sSQLStatement, iResults, Nothing)

        Catch ex As Exception
            Throw New Exception("clsSeasons.UpdateSeason->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Creates a new season for Team_ID named Season_Name, with the period count taken from the
    ''' existing Season_ID row. It returns the new Season_ID, or -1 when the insert reports no rows.
    ''' </summary>
    Public Function CopySeason() As Integer
        Dim sSQLStatement As String
        Dim iResults As Integer
        Dim dsSeason As DataSet
        Dim sResults As String

        Try

            dsSeason = New DataSet
            sResults = "-1"

            If iTeamID = -1 Or iSeasonID = -1 Or sSeasonName = "" Then
                Throw New Exception("Programming Error! Team ID, Season ID or Season Name not passed in to the method.")
            End If

            sSQLStatement = "SELECT " & _
                            "Number_Of_Periods " & _
                            "FROM Seasons WHERE Season_ID = " & iSeasonID
            db.ExecSQL(sSQLStatement, iResults, dsSeason)

            ' If the source season is not found, iNumPeriods keeps whatever value the field
            ' already held, and the copy uses it.
            If iResults > 0 Then
                iNumPeriods = util.DsIntField(dsSeason.Tables(0), 0, "Number_Of_Periods", 0)
            End If


            'Adds/Inserts a Season into the seasons table
            sSQLStatement = "INSERT INTO Seasons (Team_ID, Season_Name, Number_Of_Periods) VALUES (" & iTeamID & _
                            ", '" & util.AddApostrophe(sSeasonName) & "', " & iNumPeriods & ")"
            db.ExecSQL(sSQLStatement, iResults, Nothing)

            If iResults > 0 Then
                ' The new ID is read back as the highest Season_ID in the whole table.
                sSQLStatement = "SELECT MAX(Season_ID) FROM Seasons"
                db.ExecScalarSQL(sSQLStatement, sResults)
            End If

            ' sResults stays "-1" when the insert reported no rows, so the method returns -1.
            Return CInt(sResults)

        Catch ex As Exception
            Throw New Exception("clsSeasons.CopySeason->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' GetSeasonForSeasonID, UpdateSeason and CopySeason all read the value set here.
    ''' </summary>
    Public Property Season_ID() As Integer
        Get
            Return iSeasonID
        End Get
        Set(ByVal value As Integer)
            iSeasonID = value
        End Set
    End Property

    Public Property Team_ID() As Integer
        Get
            Return iTeamID
        End Get
        Set(ByVal value As Integer)
            iTeamID = value
        End Set
    End Property

    Public Property Season_Name() As String
        Get
            Return sSeasonName
        End Get
        Set(ByVal value As String)
            sSeasonName = value
        End Set
    End Property

    Public Property Number_Of_Periods() As Integer
        Get
            Return iNumPeriods
        End Get
        Set(ByVal value As Integer)
            iNumPeriods = value
        End Set
    End Property

End Class
