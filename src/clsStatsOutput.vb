Option Explicit On

''' <summary>
''' Builds season-total tables as DataTables whose cells all hold text. GetPlayerStats gives one row
''' per player plus a team row, and GetOpponentStats gives a single opponent row.
''' iTotalGamesForSeason is shared state: each public call sets it first, and it is the divisor for
''' every per-game average.
''' </summary>
Public Class clsStatsOutput

    Private stat As clsStats
    Private game As clsGames
    Private util As clsUtilityLib
    Private Const s1PtPercentColName As String = "FT%"
    Private Const s2PtPercentColName As String = "2pt%"
    Private Const s3PtPercentColName As String = "3pt%"
    Private Const sTotPercentColName As String = "Sh%"
    Private iTotalGamesForSeason As Integer = 0

#Region " Constructors "

    Public Sub New()

        Try

            stat = New clsStats
            util = New clsUtilityLib
            game = New clsGames

        Catch ex As Exception
            Throw New Exception("clsStatsOutput.New->" & ex.Message, ex)
        End Try

    End Sub

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' dtblPlayers must have Season_Player_ID, Player_Number and Player_Name columns. Its rows
    ''' appear in the result in the same order, followed by one "Totals" row. Season_ID is pushed
    ''' into both helper objects before any totals are fetched.
    ''' </summary>
    Public Function GetPlayerStats(ByRef dtblPlayers As DataTable, ByVal iSeasonID As Integer) As DataTable

        Try

            stat.Season_ID = iSeasonID
            game.Season_ID = iSeasonID

            'get total # of games played this season
            iTotalGamesForSeason = game.GetTotalGameCount(iSeasonID)

            'get the list of stats that are kept (order of stat types, IDs and display order come from DB!
            Dim StatTypes As DataTable = stat.GetStatTypes(True)

            'get the stat types for the season
            StatTypes = stat.GetStatTypes(True)

            'now setup a datatable to store our totals in. Columns will be a player's ID, their name, then
            'columns for each stat type (with Display names), then percentage columns
            '   Rows will be each player on the team
            Dim Totals As DataTable = SetupTotalsDataTable(StatTypes, True)

            'add the players to this data table...along with the list of cells (empty) for the stat types for each player.
            'This also adds a row to the datatable at the end for the team totals. We'll get ALL the players because
            'we'll want to show all, including those that didn't play in a particular season.
            AddPlayersToTotalsDataTable(Totals, StatTypes, dtblPlayers)

            'now get ALL the totals for each player, including totals for the team.
            GetPlayerTotals(Totals, StatTypes)

            Return Totals

        Catch ex As Exception
            Throw New Exception("OutputPlayerStats->" & ex.Message, ex)
        End Try

    End Function

    ''' <summary>
    ''' Returns one row holding the opponent's season totals, averages and percentages. There are no
    ''' ID or name columns, so the stat columns start at index 0.
    ''' </summary>
    Public Function GetOpponentStats(ByVal iSeasonID As Integer) As DataTable

        Try

            stat.Season_ID = iSeasonID
            game.Season_ID = iSeasonID

            'get total # of games played this season
            iTotalGamesForSeason = game.GetTotalGameCount(iSeasonID)

            'get the list of stats that are kept (order of stat types, IDs and display order come from DB!
            Dim StatTypes As DataTable = stat.GetStatTypes(True)

            'now setup a datatable to store our totals in. Columns will be
            'columns for each stat type (with Display names), then percentage columns
            Dim Totals As DataTable = SetupTotalsDataTable(StatTypes, False)

            'now get ALL the totals for the opponent.
            GetOpponentTotals(Totals, StatTypes)

            Return Totals

        Catch ex As Exception
            Throw New Exception("OutputOpponentStats->" & ex.Message, ex)
        End Try

    End Function

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Column order is a positional contract. The row builders fill rows by array index, so with
    ''' bShowPlayers the first two values must be the ID and name, then the stats in dtblStatTypes
    ''' row order, then the four percentage columns. Columns.Add with only a name creates String
    ''' columns, so every cell is text.
    ''' </summary>
    Private Function SetupTotalsDataTable(ByRef dtblStatTypes As DataTable, ByVal bShowPlayers As Boolean) As DataTable

        Dim i As Integer

        Try

            'format the Totals datatable with the proper columns for this output.
            Dim Scores As New DataTable
            With Scores

                'First columns are the Player ID and Player Name
                If bShowPlayers Then
                    .Columns.Add("Season_Player_ID")
                    .Columns.Add("Player_Name")
                End If

                'add all the columns for stats
                For i = 0 To dtblStatTypes.Rows.Count - 1
                    ' A Display_Name that repeats, or that equals one of the percentage column
                    ' names, makes Columns.Add throw a DuplicateNameException.
                    .Columns.Add(util.DsStrField(dtblStatTypes, i, "Display_Name", False, Nothing))
                Next

                'finally, add percentage average columns...
                .Columns.Add(s1PtPercentColName)
                .Columns.Add(s2PtPercentColName)
                .Columns.Add(s3PtPercentColName)
                .Columns.Add(sTotPercentColName)

            End With

            Return Scores

        Catch ex As Exception
            Throw New Exception("SetupTotalsDataTable->" & ex.Message, ex)
        End Try


    End Function

    ''' <summary>
    ''' Expects a table built by SetupTotalsDataTable with bShowPlayers True. Stat cells start as
    ''' "0" so the team row can be summed into numerically.
    ''' </summary>
    Private Sub AddPlayersToTotalsDataTable(ByRef dtblTotals As DataTable, ByRef dtblStatTypes As DataTable, ByRef dtblPlayers As DataTable)
        'for each player, loop thru and add a row to the totals data table
        'All rows will be empty so we can add the stat totals information as we get it.

        Dim iPlayer As Integer
        Dim iStatCount As Integer
        Dim i As Integer
        Dim row() As String

        Try

            ' ReDim takes an upper bound, so row holds 3 + iStatCount values. Rows.Add copies the
            ' array into columns by position, so the slot left unset and the columns past the
            ' array stay empty until GetPlayerTotals writes the percentages.
            iStatCount = dtblStatTypes.Rows.Count

            'create the array with the number of empty pieces of data needed
            'add the row for each player so the stats can be added as we get them.
            'NOTE: one of the columns for each row will be the PLAYER ID so we can use it later for getting player-specific totals
            ReDim row(2 + iStatCount)

            'add each player to the totals datatable (one row for each player)
            For iPlayer = 0 To dtblPlayers.Rows.Count - 1
                ' The ID goes into column 0 as text, and GetPlayerTotals reads it back to query
                ' each player. Player_Number 23 gives a name cell of "23 - " followed by the name.
                row(0) = util.DsStrField(dtblPlayers, iPlayer, "Season_Player_ID", False, Nothing)
                row(1) = util.DsIntField(dtblPlayers, iPlayer, "Player_Number", 0) & " - " & util.DsStrField(dtblPlayers, iPlayer, "Player_Name", False, Nothing)
                For i = 1 To iStatCount
                    row(i + 1) = "0"
                Next
                ' Rows.Add copies the values, so reusing the same array for the next player and
                ' for the team row leaves rows already added unchanged.
                dtblTotals.Rows.Add(row)
            Next

            'add an empty row for the TEAM
            row(0) = "-1"
            row(1) = "Totals"
            For i = 1 To iStatCount
                row(i + 1) = "0"
            Next
            dtblTotals.Rows.Add(row)

        Catch ex As Exception
            Throw New Exception("AddPlayersToTotalsDataTable->" & ex.Message, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Order matters here. The first pass finishes every player cell as "total - (avg)" while
    ''' adding the raw totals into the team row. Only after every player is done does the second
    ''' pass turn each team cell into the same text form. Formatting the team row earlier would put
    ''' text into cells that += and DsIntField still need as plain numbers. The team row's
    ''' percentages come from GetTeamShotPercentage(True), not from the player rows.
    ''' </summary>
    Private Sub GetPlayerTotals(ByRef dtblTotals As DataTable, ByRef dtblStatTypes As DataTable)
        'go thru each player in the datatable. Thru each stat type...and get that player's stat total for
        'the current season.
        '   NOTE that this assumes the players got added to the table based on the order in dtblPlayers

        Dim iPlayer As Integer
        Dim iSeasonPlayerID As Integer
        Dim iStat As Integer
        Dim iStatTotal As Integer
        Dim iTeamRow As Integer
        Dim sDisplayName As String
        Dim sStatType As String
        Dim TotalRow As DataRow
        Dim dPerGameAvg As Double
        Dim d1ptPercent As Double
        Dim d2ptPercent As Double
        Dim d3ptPercent As Double
        Dim dTotPercent As Double

        ' Relies on AddPlayersToTotalsDataTable having appended the team row last. With no players
        ' the table holds only that row, and the player loop does not run.
        Try

            'SORT of a hack...but for now...we're going to assume the last row of the Totals table is the
            'Team row!!
            iTeamRow = dtblTotals.Rows.Count - 1

            'for each player/row in the totals table...except the last row...(which is assumed to be the Team total row)
            For iPlayer = 0 To dtblTotals.Rows.Count - 2

                'get the player id from the datatable 
                iSeasonPlayerID = util.DsIntField(dtblTotals, iPlayer, "Season_Player_ID", 0)

                'update the stats object with that id so we can get the stats for that player for this season
                stat.Season_Player_ID = iSeasonPlayerID

                'now for each stat type...get the total from the statkeeping table and put that result
                'into the appropriate column in the Totals table
                For iStat = 0 To dtblStatTypes.Rows.Count - 1

                    'get the name of this stat type (from the datatable object) so we can update the stats class object
                    sStatType = util.DsStrField(dtblStatTypes, iStat, "Stat_Type", False, Nothing)

                    'now use that stat class object to look up this player totals for this stat for this seadon
                    iStatTotal = stat.GetStatTotalForSeasonAndPlayer(sStatType)

                    'for columns that aren't totals (FTs, 2-ptrs, Steals, etc). We also want the per-game averages in the table as well so
                    'we have them. These should be displayed "under" the total
                    dPerGameAvg = CDbl(iStatTotal) / CDbl(iTotalGamesForSeason)
                    sDisplayName = util.DsStrField(dtblStatTypes, iStat, "Display_Name", False, Nothing)
                    ' Cell text is "total - (avg)": 18 over 4 games gives "18 - (4.5)", and 2 over 4
                    ' games gives "2 - (.5)".
                    dtblTotals.Rows(iPlayer).Item(sDisplayName) = CStr(iStatTotal) & " - (" & util.FormatAverage(dPerGameAvg) & ")"

                    'update the bottom (total) row
                    TotalRow = dtblTotals.Rows(iTeamRow)
                    With TotalRow
                        ' The column is String and starts at "0", so the late-bound += adds the
                        ' player's total numerically and stores the sum back as text. This row
                        ' must still hold plain numbers at this point.
                        .Item(sDisplayName) += iStatTotal
                    End With

                Next iStat

                'now add the percentage
                GetPlayerShotPercentage(iSeasonPlayerID, d1ptPercent, d2ptPercent, d3ptPercent, dTotPercent)
                '1pt % column
                'there are cases where a player makes more 1 pointers than attempted. For those cases, we don't show %!
                dtblTotals.Rows(iPlayer).Item(s1PtPercentColName) = IIf(d1ptPercent > 0, FormatPercent(d1ptPercent, 1, TriState.True), "0.0%")
                '2pt%
                dtblTotals.Rows(iPlayer).Item(s2PtPercentColName) = IIf(d2ptPercent > 0, FormatPercent(d2ptPercent, 1, TriState.True), "0.0%")
                '3pt%
                dtblTotals.Rows(iPlayer).Item(s3PtPercentColName) = IIf(d3ptPercent > 0, FormatPercent(d3ptPercent, 1, TriState.True), "0.0%")
                'total shot %
                dtblTotals.Rows(iPlayer).Item(sTotPercentColName) = IIf(dTotPercent > 0, FormatPercent(dTotPercent, 1, TriState.True), "0.0%")

            Next iPlayer

            'the team total row already holds the totals rolled up from the player rows,
            'so we only need to add the per game averages (rather than doing a new GetTeamStatTotalForSeason() for each stat)

            'for each STAT
            For iStat = 0 To dtblStatTypes.Rows.Count - 1

                'get the display name
                sDisplayName = util.DsStrField(dtblStatTypes, iStat, "Display_Name", False, Nothing)

                'get the stat total for that column for that (TEAM) row
                iStatTotal = util.DsIntField(dtblTotals, iTeamRow, sDisplayName, 0)

                'get the avg per game for this stat
                dPerGameAvg = CDbl(iStatTotal) / CDbl(iTotalGamesForSeason)

                'add the per game average to the Totals row
                'update the bottom (total) row
                dtblTotals.Rows(iTeamRow).Item(sDisplayName) = CStr(iStatTotal) & " - (" & util.FormatAverage(dPerGameAvg) & ")"

            Next

            'now add the percentage
            GetTeamShotPercentage(True, d1ptPercent, d2ptPercent, d3ptPercent, dTotPercent)
            '1ptTot % column
            dtblTotals.Rows(iTeamRow).Item(s1PtPercentColName) = IIf(d1ptPercent > 0, FormatPercent(d1ptPercent, 1, TriState.True), "0.0%")
            '2ptTot%
            dtblTotals.Rows(iTeamRow).Item(s2PtPercentColName) = IIf(d2ptPercent > 0, FormatPercent(d2ptPercent, 1, TriState.True), "0.0%")
            '3ptTot%
            dtblTotals.Rows(iTeamRow).Item(s3PtPercentColName) = IIf(d3ptPercent > 0, FormatPercent(d3ptPercent, 1, TriState.True), "0.0%")
            'total shot %
            dtblTotals.Rows(iTeamRow).Item(sTotPercentColName) = IIf(dTotPercent > 0, FormatPercent(dTotPercent, 1, TriState.True), "0.0%")

        Catch ex As Exception
            Throw New Exception("GetPlayerTotals->" & ex.Message, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Returns fractions between 0 and 1 through the ByRef arguments. It sets stat.Season_Player_ID
    ''' itself, so it does not depend on the caller's loop. dTotPercent combines only 2- and
    ''' 3-pointers, leaving out free throws. For example, 5/10 twos plus 2/8 threes gives 7/18 ≈
    ''' 0.389, shown as "38.9%".
    ''' </summary>
    Private Sub GetPlayerShotPercentage(ByVal iSeasonPlayerID As Integer, ByRef d1PtPercent As Double, ByRef d2ptPercent As Double, ByRef d3ptPercent As Double, ByRef dTotPercent As Double)
        Try
            Dim iMakes As Integer
            Dim iAttempts As Integer
            Dim iTotalAttempts As Integer = 0
            Dim iTotalMakes As Integer = 0

            'update the stats object with the player id so we can get the stats for that player for this season
            stat.Season_Player_ID = iSeasonPlayerID

            iAttempts = stat.GetStatTotalForSeasonAndPlayer(clsScorekeeper.StatField.shots1.ToString)
            iMakes = stat.GetStatTotalForSeasonAndPlayer(clsScorekeeper.StatField.makes1.ToString)
            ' IIf evaluates both branches, so the division always runs. Double division turns 0
            ' attempts into 0/0 = NaN instead of an error, and since NaN is not > 0 the caller
            ' shows "0.0%". More makes than attempts yields 0, which also shows "0.0%". 7 of 10
            ' gives 0.7, shown as "70.0%".
            d1PtPercent = IIf(iAttempts >= iMakes, CDbl(iMakes) / CDbl(iAttempts), 0)

            iAttempts = stat.GetStatTotalForSeasonAndPlayer(clsScorekeeper.StatField.shots2.ToString)
            iMakes = stat.GetStatTotalForSeasonAndPlayer(clsScorekeeper.StatField.makes2.ToString)
            d2ptPercent = IIf(iAttempts >= iMakes, CDbl(iMakes) / CDbl(iAttempts), 0)
            'add to our FG totals so we can calculate the total shot percentage at the end.
            iTotalAttempts = iTotalAttempts + iAttempts
            iTotalMakes = iTotalMakes + iMakes

            iAttempts = stat.GetStatTotalForSeasonAndPlayer(clsScorekeeper.StatField.shots3.ToString)
            iMakes = stat.GetStatTotalForSeasonAndPlayer(clsScorekeeper.StatField.makes3.ToString)
            d3ptPercent = IIf(iAttempts >= iMakes, CDbl(iMakes) / CDbl(iAttempts), 0)
            'add to our FG totals so we can calculate the total shot percentage at the end.
            iTotalAttempts = iTotalAttempts + iAttempts
            iTotalMakes = iTotalMakes + iMakes

            ' Zero field-goal attempts again give NaN, which displays as "0.0%".
            dTotPercent = IIf(iTotalAttempts >= iTotalMakes, CDbl(iTotalMakes) / CDbl(iTotalAttempts), 0)
        Catch ex As Exception
            Throw New Exception("GetPlayerShotPercentage->" & ex.Message, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same calculation as GetPlayerShotPercentage, but using whole-season totals for one side:
    ''' True for this team, False for the opponent.
    ''' </summary>
    Private Sub GetTeamShotPercentage(ByVal bIsOurTeam As Boolean, ByRef d1PtPercent As Double, ByRef d2ptPercent As Double, ByRef d3ptPercent As Double, ByRef dTotPercent As Double)
        Try
            Dim iMakes As Integer
            Dim iAttempts As Integer
            Dim iTotalAttempts As Integer = 0
            Dim iTotalMakes As Integer = 0

            'get the team totals for this season
            iAttempts = stat.GetStatTotalForSeason(clsScorekeeper.StatField.shots1.ToString, bIsOurTeam)
            iMakes = stat.GetStatTotalForSeason(clsScorekeeper.StatField.makes1.ToString, bIsOurTeam)
            d1PtPercent = IIf(iAttempts >= iMakes, CDbl(iMakes) / CDbl(iAttempts), 0)

            iAttempts = stat.GetStatTotalForSeason(clsScorekeeper.StatField.shots2.ToString, bIsOurTeam)
            iMakes = stat.GetStatTotalForSeason(clsScorekeeper.StatField.makes2.ToString, bIsOurTeam)
            d2ptPercent = IIf(iAttempts >= iMakes, CDbl(iMakes) / CDbl(iAttempts), 0)
            'add to our FG totals so we can calculate the total shot percentage at the end.
            iTotalAttempts = iTotalAttempts + iAttempts
            iTotalMakes = iTotalMakes + iMakes

            iAttempts = stat.GetStatTotalForSeason(clsScorekeeper.StatField.shots3.ToString, bIsOurTeam)
            iMakes = stat.GetStatTotalForSeason(clsScorekeeper.StatField.makes3.ToString, bIsOurTeam)
            d3ptPercent = IIf(iAttempts >= iMakes, CDbl(iMakes) / CDbl(iAttempts), 0)
            'add to our FG totals so we can calculate the total shot percentage at the end.
            iTotalAttempts = iTotalAttempts + iAttempts
            iTotalMakes = iTotalMakes + iMakes

            dTotPercent = IIf(iTotalAttempts >= iTotalMakes, CDbl(iTotalMakes) / CDbl(iTotalAttempts), 0)
        Catch ex As Exception
            Throw New Exception("GetTeamShotPercentage->" & ex.Message, ex)
        End Try

    End Sub

#Region " Opponent-Specific "

    ''' <summary>
    ''' Expects a table from SetupTotalsDataTable with bShowPlayers False. It adds the single row
    ''' itself before writing, since every write targets Rows(0).
    ''' </summary>
    Private Sub GetOpponentTotals(ByRef dtblTotals As DataTable, ByRef dtblStatTypes As DataTable)
        'Since the Opponent datatable only has 1 row...get stuff directly into that row and perform our averaging calcs.

        Dim iStat As Integer
        Dim iStatTotal As Integer
        Dim sDisplayName As String
        Dim sStatType As String
        Dim dPerGameAvg As Double
        Dim d1ptPercent As Double
        Dim d2ptPercent As Double
        Dim d3ptPercent As Double
        Dim dTotPercent As Double

        Try

            'go add a blank row to the totals datatable
            AddOppRowToTotalsDataTable(dtblTotals, dtblStatTypes)

            'no need to loop thru all players...only the OPPONENT is shown in the table.
            'for each STAT
            For iStat = 0 To dtblStatTypes.Rows.Count - 1

                'get the stat name (from the datatable object) so we can update the stats class object
                sStatType = util.DsStrField(dtblStatTypes, iStat, "Stat_Type", False, Nothing)

                'now use that stat class object to look up the opponent totals for this stat for this season
                iStatTotal = stat.GetStatTotalForSeason(sStatType, False)

                'for columns that aren't totals (FTs, 2-ptrs, Steals, etc). We also want the per-game averages in the table as well so
                'we have them. These should be displayed "under" the total
                dPerGameAvg = CDbl(iStatTotal) / CDbl(iTotalGamesForSeason)
                sDisplayName = util.DsStrField(dtblStatTypes, iStat, "Display_Name", False, Nothing)
                ' Same "total - (avg)" text as the player cells. GetStatTotalForSeason with False
                ' selects the opponent's totals.
                dtblTotals.Rows(0).Item(sDisplayName) = CStr(iStatTotal) & " - (" & util.FormatAverage(dPerGameAvg) & ")"

            Next iStat

            'now add the percentage
            GetTeamShotPercentage(False, d1ptPercent, d2ptPercent, d3ptPercent, dTotPercent)
            '1pt % column
            dtblTotals.Rows(0).Item(s1PtPercentColName) = IIf(d1ptPercent > 0, FormatPercent(d1ptPercent, 1, TriState.True), "0.0%")
            '2ptTot%
            dtblTotals.Rows(0).Item(s2PtPercentColName) = IIf(d2ptPercent > 0, FormatPercent(d2ptPercent, 1, TriState.True), "0.0%")
            '3ptTot%
            dtblTotals.Rows(0).Item(s3PtPercentColName) = IIf(d3ptPercent > 0, FormatPercent(d3ptPercent, 1, TriState.True), "0.0%")
            'total shot % column
            dtblTotals.Rows(0).Item(sTotPercentColName) = IIf(dTotPercent > 0, FormatPercent(dTotPercent, 1, TriState.True), "0.0%")

        Catch ex As Exception
            Throw New Exception("GetOpponentTotals->" & ex.Message, ex)
        End Try

    End Sub

    Private Sub AddOppRowToTotalsDataTable(ByRef dtblTotals As DataTable, ByRef dtblStatTypes As DataTable)
        'add a single row for the opponent to the totals data table
        'with empty stats so we can add the stat totals information as we get it.

        Dim iStatCount As Integer
        Dim iStat As Integer
        Dim row() As String

        Try

            ' ReDim takes an upper bound, giving iStatCount + 1 values. The positional Rows.Add
            ' places the stats from column 0 onward, and the percentage columns stay empty until
            ' GetOpponentTotals fills them.
            iStatCount = dtblStatTypes.Rows.Count

            'create the array with the number of empty pieces of data needed
            ReDim row(0 + iStatCount)

            For iStat = 0 To dtblStatTypes.Rows.Count - 1
                row(iStat) = "0"
            Next
            dtblTotals.Rows.Add(row)


        Catch ex As Exception
            Throw New Exception("AddOppRowToTotalsDataTable->" & ex.Message, ex)
        End Try

    End Sub

#End Region
#End Region

End Class
