''' <summary>Makes the records that tests need through the program's own classes.</summary>
Public Module TestData
    ''' <summary>
    ''' Each add function reads the new ID back by listing the records and taking the first whose
    ''' name matches, so a repeated name returns the earlier record's ID.
    ''' </summary>
    Public Function AddTeam(ByVal sName As String) As Integer
        Dim team As New clsTeams
        team.Team_Name = sName
        team.Team_Description = ""
        ' Sort_Order takes the next number from the team table.
        team.Sort_Order = team.GetNextSortNumber()
        team.AddTeam()
        Return team.GetTeams().AsEnumerable().Where(Function(r) r("Team_Name") = sName).First()("Team_ID")
    End Function

    Public Function AddSeason(ByVal iTeamID As Integer, ByVal sName As String, Optional ByVal iPeriods As Integer = 4) As Integer
        Dim season As New clsSeasons
        season.Team_ID = iTeamID
        season.Season_Name = sName
        season.Number_Of_Periods = iPeriods
        season.AddSeason()
        Return season.GetSeasonsForTeam().AsEnumerable().Where(Function(r) r("Season_Name") = sName).First()("Season_ID")
    End Function

    ''' <summary>Adds the player to the season; returns the Season_Player_ID.</summary>
    Public Function AddPlayer(ByVal iSeasonID As Integer, ByVal sFirst As String, ByVal sLast As String, ByVal iNumber As Integer, _
                              Optional ByVal iPlayerID As Integer = -1) As Integer
        Dim player As New clsPlayers
        ' -1 creates a new Player whose Player_Name is the first name, which PlayerID later
        ' searches by; any other value reuses that player, and the names are then ignored.
        If iPlayerID = -1 Then
            player.Player_Name = sFirst
            player.Player_First_Name = sFirst
            player.Player_Last_Name = sLast
            player.Is_Active = True
            player.AddPlayer()
        Else
            player.Player_ID = iPlayerID
        End If
        player.Season_ID = iSeasonID
        player.Player_Number = iNumber
        player.AddPlayerToSeason()
        ' Returns the Season_Player_ID, the ID that AddScoredGame credits points to.
        Return player.GetSeasonPlayerID()
    End Function

    Public Function AddGame(ByVal iSeasonID As Integer, ByVal iNumber As Integer, ByVal dtDate As Date, ByVal sAgainst As String) As Integer
        Dim game As New clsGames
        game.Season_ID = iSeasonID
        game.Game_Number = iNumber
        game.Game_Date = dtDate
        game.Played_Against = sAgainst
        game.Game_Plan = ""
        game.Game_Results = ""
        ' Every game is recorded with our team at home.
        game.Our_Team_Is_Home = True
        game.AddGame()
        ' Game_ID is read from the object after AddGame.
        Return game.Game_ID
    End Function

    ''' <summary>Adds the formation with its positions on the given squares; returns the Scheme_ID.</summary>
    Public Function AddScheme(ByVal iSeasonID As Integer, ByVal sName As String, ByVal iBlocks() As Integer, ByVal sPositions() As String) As Integer
        Dim scheme As New clsSchemes
        scheme.Season_ID = iSeasonID
        scheme.Scheme_Name = sName
        scheme.AddScheme()
        ' Blocks and names are paired by index; sPositions needs at least as many entries as
        ' iBlocks.
        For i As Integer = 0 To iBlocks.Length - 1
            Dim pos As New clsPositions
            ' Scheme_ID is read from the scheme after AddScheme.
            pos.Scheme_ID = scheme.Scheme_ID
            pos.Block_Num = iBlocks(i)
            pos.Position_Name = sPositions(i)
            pos.AddPosition()
        Next
        Return scheme.Scheme_ID
    End Function

    Public Function StatTypeID(ByVal stat As clsScorekeeper.StatField) As Integer
        ' Matches the Stat_Type column against the enum member's name.
        Return New clsStats().GetStatTypes(False).AsEnumerable().Where(Function(r) r("Stat_Type") = stat.ToString()).First()("Stat_Type_ID")
    End Function

    Public Function PlayerID(ByVal sName As String) As Integer
        Return New clsPlayers().GetAllPlayers(False, False).AsEnumerable().Where(Function(r) r("Player_Name") = sName).First()("Player_ID")
    End Function

    ''' <summary>
    ''' Runs the SQL through the program's data access and returns the first table of the result;
    ''' the row count output is not used.
    ''' </summary>
    Public Function Query(ByVal sSql As String) As DataTable
        Dim ds As New DataSet
        Dim iRows As Integer
        Call New clsDataAccess().ExecSQL(sSql, iRows, ds)
        Return ds.Tables(0)
    End Function
End Module
