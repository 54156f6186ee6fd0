' Reads, totals, inserts and deletes rows of a game-statistics table (Stats, joined as needed to
' Stat_Types, Games, Season_Players, Players and Seasons), building each SQL statement as a string
' and running it through a clsDataAccess instance. Callers first set context through the Game_ID,
' Season_ID or Season_Player_ID properties. The constructor sets these to -1, and each method that
' depends on one throws before querying if it is still -1. Scalar totals come back as Integer with
' 0 for an empty result, and row sets come back as the first DataTable of a DataSet. Failures are
' rethrown with a method-name prefix and the original as inner exception. Queries pick a stat
' category by its Stat_Type text, while inserts and updates use numeric Stat_Type_ID values.
Option Explicit On
Imports System.Text.RegularExpressions
Imports System.Data
Imports System.Data.SqlClient

Public Class clsStats

    ''' <summary>
    ''' Shared by the methods below: db runs the SQL (ExecScalarSQL for single totals, ExecSQL for
    ''' row sets and writes). util supplies AddApostrophe, applied to each quoted text value, and
    ''' BoolValue for boolean column values in the queries.
    ''' </summary>
    Dim db As clsDataAccess
    Dim util As clsUtilityLib

    'table columns
    Dim iStatID As Integer
    Dim iStatTypeID As Integer
    Dim iPlayerNumber As Integer
    Dim iStatTime As String

    ''' <summary>
    ''' Context fields read by the query guards; -1 means not yet set and is the value the guards
    ''' compare against. Set them through the properties at the end of the class before calling a
    ''' method that checks them.
    ''' </summary>
    Dim iGameID As Integer
    Dim iSeasonPlayerID As Integer
    Dim iSeasonID As Integer
    Dim iPeriod As Integer
    Dim iStatValue As Integer
    ''' <summary>
    ''' Not assigned in the constructor, so it starts False. The query methods take their own
    ''' bIsOurTeam parameter, which hides this field inside them.
    ''' </summary>
    Dim bIsOurTeam As Boolean

    Public Sub New()
        'class constructor

        Try

            ' Created here so each instance has its own data-access and utility objects; if either
            ' constructor throws, the wrapped exception leaves no usable instance.
            db = New clsDataAccess
            util = New clsUtilityLib

            'set class level variables to initial values
            iGameID = -1
            iSeasonPlayerID = -1
            iSeasonID = -1
            iStatID = -1   'StatID should always have something in it
            iStatTypeID = -1
            iPlayerNumber = -1
            iSeasonPlayerID = -1
            iPeriod = -1
            iStatValue = 0

        Catch ex As Exception
            Throw New Exception("clsResults.New->" & ex.Message, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Total of one stat type for the game in Game_ID, for one side. Example: with Game_ID = 12,
    ''' sStat 'Goals' and bIsOurTeam True, the WHERE clause matches Stat_Type = 'Goals', Game_ID =
    ''' 12 and our-team rows, summed across every period.
    ''' </summary>
    Public Function GetStatForGameID(ByVal bIsOurTeam As Boolean, ByVal sStat As String) As Integer

        Dim sSum As String
        Dim sql As String
        Dim iTotal As Integer
        Dim iAnswer As Integer

        Try

            sSum = ""

            ' Guard against calling before Game_ID is set; the Catch below catches this exception
            ' and rethrows it with the method prefix.
            If iGameID = -1 Then
                Throw New Exception("Programming Error! No Game ID passed in to method.")
            End If

            sql = "SELECT SUM(Stat_Value) FROM Stats, Stat_Types WHERE Stat_Type = '" & util.AddApostrophe(sStat) & "' " & _
                   "AND Stats.Stat_Type_ID = Stat_Types.Stat_Type_ID AND Is_Our_Team = " & util.BoolValue(bIsOurTeam) & _
                   " AND Game_ID = " & iGameID

            ' The total is read back from sSum after the call, and an empty sSum is taken to mean
            ' no value.
            db.ExecScalarSQL(sql, sSum)

            ' IIf returns Object, and the assignment converts the numeric string to Integer. A
            ' non-numeric value would throw there and be wrapped by the Catch. Example: '7' gives
            ' 7, and '' gives 0.
            iAnswer = IIf(sSum <> "", sSum, 0)

        Catch ex As Exception
            Throw New Exception("clsResults.GetStatForGameID->" & ex.Message, ex)
        End Try

        Return iAnswer

    End Function

    ''' <summary>
    ''' Same as GetStatForGameID with one more filter on Period. The iPeriod parameter hides the
    ''' field of the same name, so the Period_Number property has no effect here.
    ''' </summary>
    Public Function GetStatForGameAndPeriod(ByVal bIsOurTeam As Boolean, ByVal sStat As String, ByVal iPeriod As Integer) As Integer

        Dim sSum As String
        Dim sql As String
        Dim iTotal As Integer
        Dim iAnswer As Integer

        Try

            sSum = ""

            If iGameID = -1 Then
                Throw New Exception("Programming Error! No Game ID passed in to method.")
            End If

            sql = "SELECT SUM(Stat_Value) FROM Stats, Stat_Types WHERE Stat_Type = '" & util.AddApostrophe(sStat) & "' " & _
                   "AND Stats.Stat_Type_ID = Stat_Types.Stat_Type_ID AND Is_Our_Team = " & util.BoolValue(bIsOurTeam) & _
                   " AND Game_ID = " & iGameID & _
                   " AND Period = " & iPeriod

            db.ExecScalarSQL(sql, sSum)

            iAnswer = IIf(sSum <> "", sSum, 0)

        Catch ex As Exception
            Throw New Exception("clsResults.GetStatForGameAndPeriod->" & ex.Message, ex)
        End Try

        Return iAnswer

    End Function


    ''' <summary>
    ''' Per-player totals of one stat type for our team in the current game and the given period,
    ''' with one row per Player_Name and columns Sum_Stat_Value and Player_Name. Players with no
    ''' matching rows do not appear, and rows are grouped by name rather than by ID.
    ''' </summary>
    Public Function GetStatForGameAndPeriodByPlayer(ByVal sStat As String, ByVal iPeriod As Integer) As DataTable

        Dim dsData As DataSet
        Dim dtData As DataTable

        Dim sql As String
        Dim iRecordsAffected As Integer

        Try

            dsData = New DataSet

            If iGameID = -1 Then
                Throw New Exception("Programming Error! No Game ID passed in to method.")
            End If


            ' Stats joins Season_Players on Season_Player_ID and Players on Player_ID, so only
            ' stat rows with a season player contribute. Is_Our_Team is fixed to true here rather
            ' than taken from a parameter.
            sql = "SELECT SUM(Stat_Value) AS Sum_Stat_Value, Player_Name FROM Stats, Stat_Types, " & _
                   "Season_Players, Players " & _
                   "WHERE Stat_Type = '" & util.AddApostrophe(sStat) & "' AND Stats.Stat_Type_ID = Stat_Types.Stat_Type_ID " & _
                   "AND Is_Our_Team = " & util.BoolValue(True) & _
                   " AND Game_ID = " & iGameID & _
                   " AND Period = " & iPeriod & _
                   " AND Stats.Season_Player_ID = Season_Players.Season_Player_ID " & _
                   "AND Players.Player_ID = Season_Players.Player_ID GROUP BY Player_Name"

            ' ExecSQL fills dsData; Tables(0) relies on the single SELECT producing one table.
            db.ExecSQL(sql, iRecordsAffected, dsData)
            dtData = dsData.Tables(0)

        Catch ex As Exception
            Throw New Exception("clsResults.GetStatForGameAndPeriodByPlayer->" & ex.Message, ex)
        End Try

        Return dtData

    End Function

    ''' <summary>
    ''' Returns the individual stat rows, not a sum, for the season player in Season_Player_ID and
    ''' the named stat type, across all games and periods.
    ''' </summary>
    Public Function GetStatsForSeasonAndPlayer(ByVal sStat As String) As DataTable

        Dim dsData As DataSet
        Dim dtData As DataTable

        Dim sql As String
        Dim iRecordsAffected As Integer

        Try

            dsData = New DataSet

            ' Both Season_ID and Season_Player_ID must be set to pass this check, even though only
            ' the season player ID enters the query below.
            If iSeasonID = -1 Or iSeasonPlayerID = -1 Then
                Throw New Exception("Programming Error! Season ID or Player ID not passed in to method.")
            End If

            sql = "SELECT Stat_ID, Period, Season_Player_ID, Stat_Type_ID, Stat_Value, Is_Our_Team " & _
                  "FROM Stats, Stat_Types " & _
                  "WHERE Season_Player_ID = " & iSeasonPlayerID & " AND Stat_Type = '" & util.AddApostrophe(sStat) & "' " & _
                  "AND Stats.Stat_Type_ID = Stat_Types.Stat_Type_ID"

            db.ExecSQL(sql, iRecordsAffected, dsData)

            dtData = dsData.Tables(0)

        Catch ex As Exception
            Throw New Exception("clsResults.GetStatsForSeasonAndPlayer->" & ex.Message, ex)
        End Try

        Return dtData

    End Function

    ''' <summary>
    ''' Total of one stat type for the season player over every game and period; only
    ''' Season_Player_ID has to be set.
    ''' </summary>
    Public Function GetStatTotalForSeasonAndPlayer(ByVal sStat As String) As Integer

        Dim sSum As String
        Dim sql As String
        Dim iAnswer As Integer

        Try

            sSum = ""

            If iSeasonPlayerID = -1 Then
                Throw New Exception("Programming Error! Season Player ID not passed in to method.")
            End If

            sql = "SELECT SUM(Stat_Value) FROM Stats, Stat_Types WHERE Season_Player_ID = " & _
                   iSeasonPlayerID & " AND Stat_Type = '" & util.AddApostrophe(sStat) & "' " & _
                   "AND Stats.Stat_Type_ID = Stat_Types.Stat_Type_ID"
            db.ExecScalarSQL(sql, sSum)

            iAnswer = IIf(sSum <> "", sSum, 0)

        Catch ex As Exception
            Throw New Exception("clsStats.GetStatTotalForSeasonAndPlayer->" & ex.Message, ex)
        End Try

        Return iAnswer

    End Function

    ''' <summary>
    ''' Running total for the season player over earlier games only. Example: iGameNumber = 5 sums
    ''' rows from games whose Game_Number is below 5, leaving out game 5 and later.
    ''' </summary>
    Public Function GetStatTotalForSeasonPlayerAndGames(ByVal sStat As String, ByVal iGameNumber As Integer) As Integer

        Dim sSum As String
        Dim sql As String
        Dim iAnswer As Integer

        Try

            sSum = ""

            If iSeasonPlayerID = -1 Then
                Throw New Exception("Programming Error! Season Player ID not passed in to method.")
            End If

            ' Joining Games is what makes Game_Number available. The comparison is strict, so the
            ' game number passed in is never counted.
            sql = "SELECT SUM(Stat_Value) FROM Stats, Stat_Types, Games WHERE Season_Player_ID = " & _
                   iSeasonPlayerID & " AND Stat_Type = '" & util.AddApostrophe(sStat) & "' " & _
                   "AND Games.Game_Number < " & iGameNumber & _
                   " AND Stats.Stat_Type_ID = Stat_Types.Stat_Type_ID " & _
                   "AND Stats.Game_ID = Games.Game_ID"
            db.ExecScalarSQL(sql, sSum)

            iAnswer = IIf(sSum <> "", sSum, 0)

        Catch ex As Exception
            Throw New Exception("clsStats.GetStatTotalForSeasonPlayerAndGames->" & ex.Message, ex)
        End Try

        Return iAnswer

    End Function

    ''' <summary>
    ''' Career total for a player across seasons, because Season_Players maps the Player_ID to each
    ''' of its Season_Player_IDs. No context property is needed, so this method has no guard.
    ''' </summary>
    Public Function GetStatTotalForPlayer(ByVal sStat As String, ByVal iPlayerID As Integer) As Integer

        Dim sSum As String
        Dim sql As String
        Dim iAnswer As Integer

        Try

            sSum = ""

            sql = "SELECT SUM(Stat_Value) FROM Stats, Stat_Types, Season_Players " & _
                  "WHERE Player_ID = " & iPlayerID & " AND Stat_Type = '" & util.AddApostrophe(sStat) & "' " & _
                  "AND Stats.Stat_Type_ID = Stat_Types.Stat_Type_ID " & _
                  "AND Season_Players.Season_Player_ID = Stats.Season_Player_ID"

            db.ExecScalarSQL(sql, sSum)

            iAnswer = IIf(sSum <> "", sSum, 0)

        Catch ex As Exception
            Throw New Exception("clsStats.GetStatTotalForPlayer->" & ex.Message, ex)
        End Try

        Return iAnswer

    End Function

    ''' <summary>
    ''' Like GetStatTotalForPlayer but limited to games whose season belongs to iTeamID, reached
    ''' through Stats to Games to Seasons.
    ''' </summary>
    Public Function GetStatTotalForPlayerAndTeam(ByVal sStat As String, ByVal iPlayerID As Integer, ByVal iTeamID As Integer) As Integer

        Dim sSum As String
        Dim sql As String
        Dim iAnswer As Integer

        Try

            sSum = ""

            ' Each join condition is written out; dropping one would pair every matching stat row
            ' with every row of the unjoined table and inflate the sum.
            sql = "SELECT SUM(Stat_Value) FROM Stats, Stat_Types, Season_Players, Games, Seasons " & _
                  "WHERE Season_Players.Player_ID = " & iPlayerID & " AND Stat_Types.Stat_Type = '" & util.AddApostrophe(sStat) & "' " & _
                  "AND Stats.Stat_Type_ID = Stat_Types.Stat_Type_ID " & _
                  "AND Season_Players.Season_Player_ID = Stats.Season_Player_ID " & _
                  "AND Seasons.Team_ID = " & iTeamID & _
                  " AND Games.Season_ID = Seasons.Season_ID AND Stats.Game_ID = Games.Game_ID"

            db.ExecScalarSQL(sql, sSum)

            iAnswer = IIf(sSum <> "", sSum, 0)

        Catch ex As Exception
            Throw New Exception("clsStats.GetStatTotalForPlayer->" & ex.Message, ex)
        End Try

        Return iAnswer

    End Function

    ''' <summary>
    ''' Season total for one side. Games links each stat row to its Season_ID, so all of the
    ''' season's games and periods count.
    ''' </summary>
    Public Function GetStatTotalForSeason(ByVal sStat As String, ByVal bIsOurTeam As Boolean) As Integer

        Dim sSum As String
        Dim sql As String
        Dim iAnswer As Integer

        Try

            sSum = ""

            If iSeasonID = -1 Then
                Throw New Exception("Programming Error! Season ID not passed in to method.")
            End If


            sql = "SELECT SUM(Stat_Value) FROM Stats, Stat_Types, Games WHERE Stat_Type = '" & util.AddApostrophe(sStat) & "' " & _
                "AND Stats.Stat_Type_ID = Stat_Types.Stat_Type_ID AND Games.Season_ID = " & iSeasonID & _
                " AND Stats.Game_ID = Games.Game_ID AND Stats.Is_Our_Team = " & util.BoolValue(bIsOurTeam)

            db.ExecScalarSQL(sql, sSum)

            iAnswer = IIf(sSum <> "", sSum, 0)

        Catch ex As Exception
            Throw New Exception("clsStats.GetStatTotalForSeason->" & ex.Message, ex)
        End Try

        Return iAnswer

    End Function

    ''' <summary>
    ''' Season total restricted to one period number across all games. For example, iPeriod = 2 sums
    ''' the period-2 rows of each game in Season_ID for the chosen side.
    ''' </summary>
    Public Function GetStatTotalForSeasonAndPeriod(ByVal sStat As String, ByVal bIsOurTeam As Boolean, ByVal iPeriod As Integer) As Integer

        Dim sSum As String
        Dim sql As String
        Dim iAnswer As Integer

        Try

            sSum = ""

            If iSeasonID = -1 Then
                Throw New Exception("Programming Error! Season ID not passed in to method.")
            End If


            sql = "SELECT SUM(Stat_Value) FROM Stats, Stat_Types, Games WHERE Stat_Type = '" & util.AddApostrophe(sStat) & "' " & _
                "AND Stats.Stat_Type_ID = Stat_Types.Stat_Type_ID AND Games.Season_ID = " & iSeasonID & _
                " AND Stats.Period = " & iPeriod & _
                " AND Stats.Game_ID = Games.Game_ID AND Stats.Is_Our_Team = " & util.BoolValue(bIsOurTeam)

            db.ExecScalarSQL(sql, sSum)

            iAnswer = IIf(sSum <> "", sSum, 0)

        Catch ex As Exception
            Throw New Exception("clsStats.GetStatTotalForSeasonAndPeriod->" & ex.Message, ex)
        End Try

        Return iAnswer

    End Function

    ''' <summary>
    ''' A side's season total before a given game. With iGameNumber = 5, the sum covers games in
    ''' Season_ID numbered below 5, and when no such rows exist the result is 0.
    ''' </summary>
    Public Function GetStatTotalForSeasonAndGames(ByVal sStat As String, ByVal iGameNumber As Integer, ByVal bIsOurTeam As Boolean) As Integer

        Dim sSum As String
        Dim sql As String
        Dim iAnswer As Integer

        Try

            sSum = ""

            If iSeasonID = -1 Then
                Throw New Exception("Programming Error! Season ID not passed in to method.")
            End If

            sql = "SELECT SUM(Stat_Value) FROM Stats, Stat_Types, Games WHERE Stat_Type = '" & util.AddApostrophe(sStat) & "' " & _
                "AND Stats.Stat_Type_ID = Stat_Types.Stat_Type_ID AND Games.Season_ID = " & iSeasonID & _
                " AND Games.Game_Number < " & iGameNumber & _
                " AND Stats.Game_ID = Games.Game_ID AND Stats.Is_Our_Team = " & util.BoolValue(bIsOurTeam)
            db.ExecScalarSQL(sql, sSum)

            iAnswer = IIf(sSum <> "", sSum, 0)

        Catch ex As Exception
            Throw New Exception("clsStats.GetStatTotalForSeasonAndGames->" & ex.Message, ex)
        End Try

        Return iAnswer

    End Function

    ''' <summary>
    ''' Season totals for every stat type at once, with a different grouping and column set
    ''' depending on the side.
    ''' </summary>
    Public Function GetStatTotalsForSeasonID(ByVal bIsOurTeam As Boolean) As DataTable

        Dim dsData As DataSet
        Dim dtData As DataTable

        Dim sql As String
        Dim iRecordsAffected As Integer

        Try

            dsData = New DataSet

            If iSeasonID = -1 Then
                Throw New Exception("Programming Error! Season ID not passed in to method.")
            End If


            ' For our team, rows are tied to the season through Season_Players and grouped per
            ' stat type and season player, giving one total per player per stat. No Is_Our_Team
            ' filter is applied, so only rows that join to a season player are counted.
            If bIsOurTeam Then
                sql = "SELECT Stat_Type_ID, Stats.Season_Player_ID, SUM(Stat_Value) AS Stat_Total FROM Stats, Season_Players " & _
                       "WHERE Season_ID = " & iSeasonID & _
                       " AND Season_Players.Season_Player_ID = Stats.Season_Player_ID " & _
                       "GROUP BY Stat_Type_ID, Stats.Season_Player_ID"
            Else
                ' For the opponent, rows are tied to the season through Games and filtered to
                ' Is_Our_Team false. Grouping is by stat type only, since InsertStatForOpponent
                ' writes no Season_Player_ID, so this branch returns no player column.
                sql = "SELECT Stat_Type_ID, SUM(Stat_Value) AS Stat_Total FROM Stats, Games " & _
                       "WHERE Season_ID = " & iSeasonID & " AND Games.Game_ID = Stats.Game_ID AND Is_Our_Team = " & util.BoolValue(False) & " " & _
                       "GROUP BY Stat_Type_ID"
            End If

            db.ExecSQL(sql, iRecordsAffected, dsData)

            dtData = dsData.Tables(0)

        Catch ex As Exception
            Throw New Exception("clsStats.GetStatTotalsForSeasonID->" & ex.Message, ex)
        End Try

        Return dtData

    End Function

    ''' <summary>
    ''' Lists stat types ordered by Sort_Order. When bOnlyGetActive is False, inactive types are
    ''' included too.
    ''' </summary>
    Public Function GetStatTypes(ByVal bOnlyGetActive As Boolean) As DataTable

        Dim dData As DataTable
        Dim dsData As DataSet
        Dim sWhere As String
        Dim sSql As String
        Dim iRecordsAffected As Integer

        Try

            dsData = New DataSet

            'if active flag is true, then only return the types that are 
            'active; otherwise, return ALL types in the result

            sWhere = ""
            If bOnlyGetActive Then
                ' The trailing space keeps this clause apart from ORDER BY once the strings are
                ' joined.
                sWhere = "WHERE Is_Active = " & util.BoolValue(True) & " "
            End If

            sSql = "SELECT Stat_Type_ID, Stat_Type, Display_Name, Sort_Order, Is_Active FROM Stat_Types " & sWhere & "ORDER BY Sort_Order ASC"
            db.ExecSQL(sSql, iRecordsAffected, dsData)
            dData = dsData.Tables(0)

        Catch ex As Exception
            Throw New Exception("clsStats.GetStatTypes->" & ex.Message, ex)
        End Try

        Return dData

    End Function

    ''' <summary>
    ''' Removes the game's stat rows for both sides and all periods, without looking at the
    ''' affected-row count. It takes the game ID as a parameter and ignores the Game_ID property.
    ''' </summary>
    Public Sub DeleteStatsForGameID(ByVal iParmGameID As Integer)

        Dim sSql As String
        Dim iRecordsAffected As Integer

        Try

            sSql = "DELETE FROM Stats WHERE Game_ID = " & iParmGameID
            db.ExecSQL(sSql, iRecordsAffected)

        Catch ex As Exception
            Throw New Exception("clsStats.DeleteStatsForGameID->" & ex.Message, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Writes one our-team stat row. Nothing here checks for an existing row with the same game,
    ''' period, player and type, and the SUM queries above add up whatever rows exist.
    ''' </summary>
    Public Sub InsertStatForOurTeam(ByVal iParmGameID As Integer, _
                                    ByVal iPeriod As Integer, _
                                    ByVal iParmSeasonPlayerID As Integer, _
                                    ByVal iParmStatTypeID As Integer, _
                                    ByVal iParmStatValue As Integer)

        Dim sSql As String
        Dim iRecordsAffected As Integer

        Try

            sSql = "INSERT INTO Stats (Game_ID, Stat_Type_ID, Season_Player_ID, Period, Stat_Value, Is_Our_Team) " & _
                   "VALUES (" & iParmGameID & ", " & _
                   iParmStatTypeID & ", " & _
                   iParmSeasonPlayerID & ", " & _
                   iPeriod & ", " & _
                   iParmStatValue & ", " & _
                   util.BoolValue(True) & ")"
            db.ExecSQL(sSql, iRecordsAffected)

        Catch ex As Exception
            Throw New Exception("clsStats.InsertStatForOurTeam->" & ex.Message, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Writes one opponent row; Season_Player_ID is left out of the column list because opponent
    ''' stats are not tied to a player.
    ''' </summary>
    Public Sub InsertStatForOpponent(ByVal iParmGameID As Integer, _
                                     ByVal iPeriod As Integer, _
                                     ByVal iParmStatTypeID As Integer, _
                                     ByVal iParmStatValue As Integer)

        Dim sSql As String
        Dim iRecordsAffected As Integer

        Try

            sSql = "INSERT INTO Stats (Game_ID, Stat_Type_ID, Period, Stat_Value, Is_Our_Team) " & _
                   "VALUES (" & iParmGameID & ", " & _
                   iParmStatTypeID & ", " & _
                   iPeriod & ", " & _
                   iParmStatValue & ", " & _
                   util.BoolValue(False) & ")"
            db.ExecSQL(sSql, iRecordsAffected)

        Catch ex As Exception
            Throw New Exception("clsStats.InsertStatForOpponent->" & ex.Message, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Raw rows for one game, period and side, taken from parameters rather than the Game_ID or
    ''' Period_Number properties, so no guard is needed.
    ''' </summary>
    Public Function GetStatsForGameAndPeriod(ByVal iParmGameID As Integer, ByVal iParmPeriod As Integer, ByVal bIsOurTeam As Boolean) As DataTable

        Dim dsData As DataSet
        Dim dtData As DataTable

        Dim sql As String
        Dim iRecordsAffected As Integer

        Try

            dsData = New DataSet

            sql = "SELECT Stat_ID, Game_ID, Stat_Type_ID, Season_Player_ID, Period, " & _
                  "Stat_Value, Is_Our_Team FROM Stats " & _
                  "WHERE Game_ID = " & iParmGameID & " AND Period = " & iParmPeriod & _
                  " AND Is_Our_Team = " & util.BoolValue(bIsOurTeam)

            db.ExecSQL(sql, iRecordsAffected, dsData)

            dtData = dsData.Tables(0)

        Catch ex As Exception
            Throw New Exception("clsStats.GetStatsForGame->" & ex.Message, ex)
        End Try

        Return dtData

    End Function


    ''' <summary>
    ''' Updates one stat type's display name, active flag and, optionally, its sort order, and
    ''' reports whether a row was changed.
    ''' </summary>
    Public Function UpdateStatType(ByVal iStatTypeID As Integer, ByVal sDispName As String, _
        ByVal bIsActive As Boolean, Optional ByVal iSortOrder As Integer = -1) As Boolean
        'returns TRUE if Stat_Types table is updated 
        'returns FALSE if Stat_Types table is not updated


        Dim iRecordsAffected As Integer
        Dim sql As String, sSortOrderUpdate As String
        Dim bUpdateWasSuccessful As Boolean

        Try

            iRecordsAffected = 0

            'the sort order value is handled slightly differently in the update SQL 
            'than the other column values, so determine if an additional update of this 
            'field needs to be done here and create the appropriate update SQL for that

            sSortOrderUpdate = " "

            ' When sDispName is empty or iStatTypeID is 0 or less, no SQL runs, iRecordsAffected
            ' stays 0 and the method returns False.
            If sDispName <> "" And iStatTypeID > 0 Then

                ' iSortOrder defaults to -1, meaning leave Sort_Order alone. Example: iSortOrder =
                ' 3 places ', Sort_Order = 3 ' before WHERE; otherwise the single space in
                ' sSortOrderUpdate keeps the Is_Active value and WHERE apart.
                If iSortOrder > -1 Then
                    sSortOrderUpdate = ", Sort_Order = " & iSortOrder & " "
                End If

                sql = "UPDATE Stat_Types SET Display_Name = '" & util.AddApostrophe(sDispName) & "', " & _
                       "Is_Active = " & bIsActive & sSortOrderUpdate & _
                       "WHERE Stat_Type_ID = " & iStatTypeID

                db.ExecSQL(sql, iRecordsAffected)

            End If

            ' True only when ExecSQL reports at least one affected row, so an ID that matches no
            ' row also returns False.
            bUpdateWasSuccessful = iRecordsAffected > 0

        Catch ex As Exception
            Throw New Exception("clsStats.UpdateStatType->" & ex.Message, ex)
        End Try

        Return bUpdateWasSuccessful

    End Function


    ''' <summary>
    ''' Setting this enables the game-level queries; setting it back to -1 makes them throw again.
    ''' </summary>
    Public Property Game_ID() As Integer
        Get
            Return iGameID
        End Get
        Set(ByVal value As Integer)
            iGameID = value
        End Set
    End Property

    ''' <summary>
    ''' Required by the season-player methods, and by GetStatsForSeasonAndPlayer together with
    ''' Season_ID.
    ''' </summary>
    Public Property Season_Player_ID() As Integer
        Get
            Return iSeasonPlayerID
        End Get
        Set(ByVal value As Integer)
            iSeasonPlayerID = value
        End Set
    End Property

    ''' <summary>
    ''' Stored in iPeriod, but the period methods take their period as a parameter instead of
    ''' reading this.
    ''' </summary>
    Public Property Period_Number() As Integer
        Get
            Return iPeriod
        End Get
        Set(ByVal value As Integer)
            iPeriod = value
        End Set
    End Property

    Public Property Is_Our_Team() As Boolean
        Get
            Return bIsOurTeam
        End Get
        Set(ByVal value As Boolean)
            bIsOurTeam = value
        End Set
    End Property


    ''' <summary>
    ''' Required by the season-level total methods and by GetStatTotalsForSeasonID.
    ''' </summary>
    Public Property Season_ID() As Integer
        Get
            Return iSeasonID
        End Get
        Set(ByVal value As Integer)
            iSeasonID = value
        End Set
    End Property

End Class
