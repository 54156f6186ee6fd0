''' <summary>
''' Holds one game's fields in private variables and moves them between those variables and the
''' Games table through clsDataAccess, building each SQL statement by joining the field values into
''' the text. Callers set Season_ID or Game_ID through the properties before calling a method that
''' depends on it, because those methods compare the value with the -1 the constructor sets and
''' throw if it is still unset. AddGame inserts a row and reads back its Game_ID, GetGameForGameID
''' fills the fields from a row, and UpdateGame and DeleteGame act on the row chosen by Game_ID. The
''' other methods return tables or counts about positions, imported XML and out counts. Each method
''' rethrows any failure as a new exception whose message adds a prefix to the inner message,
''' keeping the original as the inner exception.
''' </summary>
Public Class clsGames

#Region "Member Variables"

    ''' <summary>
    ''' Runs every statement in this class: ExecSQL takes the SQL, a row-count variable that the
    ''' caller reads afterwards, and a DataSet to fill (Nothing for inserts, updates and deletes);
    ''' ExecScalarSQL takes the SQL and a variable that receives the single value.
    ''' </summary>
    Dim db As clsDataAccess
    ''' <summary>
    ''' Supplies the helpers used to build the SQL text (FormatDate, BoolValue, AddApostrophe on
    ''' every text value placed between single quotes) and to read typed values from row 0 of a
    ''' result table.
    ''' </summary>
    Dim util As clsUtilityLib

    '  class level variables:
    Private iGameID As Integer
    ''' <summary>
    ''' Like iGameID, -1 means not yet set; the season-based methods throw while it holds -1, and
    ''' UpdateGame writes it into the row, which can move a game to another season.
    ''' </summary>
    Private iSeasonID As Integer
    ''' <summary>
    ''' Starts as Today from the constructor, so a game added without setting Game_Date is stored
    ''' with the current date.
    ''' </summary>
    Private dtGameDate As Date
    Private sPlayedAgainst As String
    ''' <summary>
    ''' Starts at -1 and is written as is by AddGame and UpdateGame; GetNextGameNumberForSeasonID
    ''' can supply the next number for a season.
    ''' </summary>
    Private iGameNum As Integer
    Private sGamePlan As String
    Private sGameResults As String
    ''' <summary>
    ''' Converted with util.BoolValue when written to Our_Team_Is_Home.
    ''' </summary>
    Private bOurTeamHome As Boolean

#End Region

#Region "Constructors"

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' New
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Sub New()
        ' Any failure creating the helper objects is rethrown with a prefix, as in the other
        ' methods.
        Try

            db = New clsDataAccess
            util = New clsUtilityLib

            ' The three IDs start at -1, the value the methods test to detect that a caller has
            ' not set them.
            iGameNum = -1
            iSeasonID = -1
            iGameID = -1
            dtGameDate = Today

        Catch ex As Exception
            Throw New Exception("clsPlayers.New->" & ex.Message, ex)
        End Try
    End Sub

#End Region

#Region "Methods"

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' AddGame
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Sub AddGame()
        Dim iRows As Integer
        Dim sSQL As String

        Try

            ' A season is required because the insert writes Season_ID directly into the new row.
            If iSeasonID = -1 Then
                Throw New Exception("Programming Error! No Season ID passed in to method.")
            End If

            '  create the SQL to save the record:
            sSQL = "INSERT INTO Games (Season_ID, Game_Date, Played_Against, Game_Number, Game_Plan, " & _
                    "Game_Results, Our_Team_Is_Home) VALUES (" & iSeasonID & ", '" & util.FormatDate(dtGameDate) & _
                    "', '" & util.AddApostrophe(sPlayedAgainst) & "', " & iGameNum & ", '" & util.AddApostrophe(sGamePlan) & _
                    "', '" & util.AddApostrophe(sGameResults) & "', " & util.BoolValue(bOurTeamHome) & ")"
            ' No DataSet is passed because the insert returns no rows; iRows receives the number
            ' of rows inserted.
            db.ExecSQL(sSQL, iRows, Nothing)

            '  get the new game's ID value:
            If iRows > 0 Then
                ' The new row's ID is read as the largest Game_ID in Games and stored in iGameID;
                ' if no row was inserted, iGameID keeps its previous value.
                sSQL = "SELECT MAX(Game_ID) FROM Games"
                db.ExecScalarSQL(sSQL, iGameID)
            End If

        Catch ex As Exception
            Throw New Exception("clsGames.AddGame->" & ex.Message, ex)
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' UpdateGame
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Sub UpdateGame()
        Dim sSQL As String
        Dim iRows As Integer

        Try

            ' Both IDs are required, since Game_ID picks the row and Season_ID is written into it;
            ' either one still at -1 throws.
            If iGameID = -1 Or iSeasonID = -1 Then
                Throw New Exception("Programming Error! No Game ID or Season ID passed in to method.")
            End If

            '  create the SQL to save the record:
            sSQL = "UPDATE Games SET Season_ID = " & iSeasonID & ", Game_Date = '" & util.FormatDate(dtGameDate) & _
                    "', Played_Against = '" & util.AddApostrophe(sPlayedAgainst) & "', Game_Number = " & iGameNum & _
                    ", Game_Plan = '" & util.AddApostrophe(sGamePlan) & "', Game_Results = '" & util.AddApostrophe(sGameResults) & _
                    "', Our_Team_Is_Home = " & util.BoolValue(bOurTeamHome) & " WHERE Game_ID = " & iGameID
            ' Every column of the matching row is overwritten from the fields, so load the game
            ' first with GetGameForGameID, or values never set on this object replace the stored
            ' ones.
            db.ExecSQL(sSQL, iRows, Nothing)

        Catch ex As Exception
            Throw New Exception("clsGames.UpdateGame->" & ex.Message, ex)
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' GetGamesForSeasonID
    ''' </summary>
    ''' <returns>DataTable</returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Function GetGamesForSeason() As DataTable
        Dim ds As DataSet
        Dim iRows As Integer
        Dim sSQL As String

        Try

            ds = New DataSet

            ' Without a season the WHERE clause would have nothing to filter by, so the method
            ' stops here.
            If iSeasonID = -1 Then
                Throw New Exception("Programming Error! No Season ID passed in to method.")
            End If

            '  build the SQL:
            sSQL = "SELECT Game_ID, Season_ID, Game_Date, Played_Against, Game_Number, Game_Plan, Game_Results, " & _
                        "Our_Team_Is_Home, Game_Number & ' - ' & Format(Game_Date, 'mm/dd/yyyy') & ' - ' & Played_Against AS GameInfo " & _
                        "FROM Games WHERE Season_ID = " & iSeasonID & " ORDER BY Game_Number ASC"
            ' Besides the stored columns, the query builds a GameInfo text column of the game
            ' number, the formatted date and the opponent joined by ' - ', for example '3 - ' then
            ' the date then ' - Hawks'; rows come back ordered by Game_Number.
            db.ExecSQL(sSQL, iRows, ds)

            ' The first table of the DataSet is returned; a season with no games gives a table
            ' with no rows.
            Return ds.Tables(0)

        Catch ex As Exception
            Throw New Exception("clsGames.GetGamesForSeason->" & ex.Message, ex)
        End Try
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' GetPlayerPositionsForGameID
    ''' </summary>
    ''' <returns>DataTable</returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Function GetPlayerPositionsForGameID() As DataTable
        Dim ds As DataSet
        Dim iRows As Integer
        Dim sSQL As String

        Try

            ds = New DataSet

            ' The game's position rows are looked up by iGameID, so it must be set first.
            If iGameID = -1 Then
                Throw New Exception("Programming Error! No Game ID passed in to method.")
            End If

            '  build the SQL:
            sSQL = "SELECT player.Player_ID, player.Player_Name, pos.Position_ID, pos.Position_Name " & _
                    "FROM Player_Positions AS playerpos, Positions AS pos, Players AS player " & _
                    "WHERE playerpos.Game_ID = " & iGameID & " AND player.Player_ID = playerpos.Player_ID " & _
                    "AND pos.Position_ID = playerpos.Position_ID " & _
                    "ORDER BY player.Player_Name"
            ' The three tables are joined in the WHERE clause, so a player appears once for each
            ' Player_Positions row in the game, and rows are sorted by player name.
            db.ExecSQL(sSQL, iRows, ds)

            Return ds.Tables(0)

        Catch ex As Exception
            Throw New Exception("clsGames.GetPlayerPositionsForGameID->" & ex.Message, ex)
        End Try
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' GetNextGameNumberForSeasonID
    ''' </summary>
    ''' <returns>Integer</returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Function GetNextGameNumberForSeasonID() As Integer
        Dim iMaxNum As Integer
        Dim sSQL As String

        Try

            ' Starting at 0 makes the method return 1 when no maximum is read.
            iMaxNum = 0

            If iSeasonID = -1 Then
                Throw New Exception("Programming Error! No Season ID passed in to method.")
            End If

            '  get the current game number:
            sSQL = "SELECT MAX(Game_Number) FROM Games WHERE Season_ID = " & iSeasonID
            ' Any failure of the scalar read is discarded here rather than passed to the outer
            ' handler; in the case where iMaxNum is left at 0, the result is 1.
            Try
                db.ExecScalarSQL(sSQL, iMaxNum)
            Catch exMissing As Exception
                exMissing = Nothing
            End Try

            ' One more than the highest number in the season, for example 7 gives 8.
            Return iMaxNum + 1

        Catch ex As Exception
            Throw New Exception("clsGames.GetNextGameNumberForSeasonID->" & ex.Message, ex)
        End Try
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' GetGameForGameID
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Sub GetGameForGameID()
        Dim ds As DataSet
        Dim iRows As Integer
        Dim sSQL As String

        Try

            ds = New DataSet

            ' Loading needs a game to look up, so an unset Game_ID throws.
            If iGameID = -1 Then
                Throw New Exception("Programming Error! No Game ID passed in to method.")
            End If

            '  build the SQL:
            sSQL = "SELECT Game_ID, Season_ID, Game_Date, Played_Against, Game_Number, Game_Plan, Game_Results, " & _
                        "Our_Team_Is_Home " & _
                        "FROM Games WHERE Game_ID = " & iGameID
            ' Game_ID is the key, so at most one row is read, and only row 0 is used.
            db.ExecSQL(sSQL, iRows, ds)

            ' When no row matches, every field keeps its previous value and no error is raised.
            If iRows > 0 Then
                ' Integer columns are read with a default of 0 and text columns with Nothing as
                ' the default.
                iGameID = util.DsIntField(ds.Tables(0), 0, "Game_ID", 0)
                iSeasonID = util.DsIntField(ds.Tables(0), 0, "Season_ID", 0)
                dtGameDate = "#" & util.DsStrField(ds.Tables(0), 0, "Game_Date", False, Nothing) & "#"
                sPlayedAgainst = util.DsStrField(ds.Tables(0), 0, "Played_Against", False, Nothing)
                iGameNum = util.DsIntField(ds.Tables(0), 0, "Game_Number", 0)
                sGamePlan = util.DsStrField(ds.Tables(0), 0, "Game_Plan", False, Nothing)
                sGameResults = util.DsStrField(ds.Tables(0), 0, "Game_Results", False, Nothing)
                bOurTeamHome = util.DsStrField(ds.Tables(0), 0, "Our_Team_Is_Home", False, Nothing)
            End If

        Catch ex As Exception
            Throw New Exception("clsGames.GetGameForGameID->" & ex.Message, ex)
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' GetPositionsForGameAndPeriod
    ''' </summary>
    ''' <param name="iPeriodNum"></param>
    ''' <returns>DataTable</returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Function GetPositionsForGameAndPeriod(ByVal iPeriodNum As Integer) As DataTable
        Dim ds As DataSet
        Dim iRows As Integer
        Dim sSQL As String

        Try

            ds = New DataSet

            ' Positions are looked up for the current iGameID, so it must be set before calling.
            If iGameID = -1 Then
                Throw New Exception("Programming Error! No Game ID passed in to method.")
            End If

            '  build sql:
            sSQL = "SELECT Players.Player_ID, Player_Name, Positions.Block_Num, Positions.Position_Name" & _
                        " FROM Players, Player_Positions playpos, Positions" & _
                        " WHERE playpos.Game_ID = " & iGameID & " AND playpos.Period_Number = " & iPeriodNum & _
                        " AND Positions.Position_ID = playpos.Position_ID AND Players.Player_ID = playpos.Player_ID ORDER BY Players.Player_ID"
            ' Rows are limited to the given period of the game and sorted by Player_ID, and each
            ' carries the position's Block_Num and name.
            db.ExecSQL(sSQL, iRows, ds)

            Return ds.Tables(0)

        Catch ex As Exception
            Throw New Exception("GetPositionsForGameAndPeriod->" & ex.Message, ex)
        End Try
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' GetOutCountForGameAndPlayerID
    ''' </summary>
    ''' <param name="iPlayerID"></param>
    ''' <param name="iNumPeriods"></param>
    ''' <returns>Integer</returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Function GetOutCountForGameAndPlayerID(ByVal iPlayerID As Integer, ByVal iNumPeriods As Integer) As Integer
        Dim iComputeOutCount As Integer
        Dim sSQL As String
        Dim sOutCount As String

        Try

            ' Starts as "0" so the subtraction below has a numeric string if the scalar read does
            ' not change it.
            sOutCount = "0"

            ' The count is limited to the current game, so iGameID must be set.
            If iGameID = -1 Then
                Throw New Exception("Programming Error! Game ID not passed in to method.")
            End If

            '  get the number of periods that the current player is positioned for the current game:
            sSQL = "SELECT COUNT(*) FROM Player_Positions WHERE Player_ID = " & iPlayerID & " AND " & _
                    "Game_ID = " & iGameID
            ' The count covers all periods of the game, with one row counted per Player_Positions
            ' record for the player.
            db.ExecScalarSQL(sSQL, sOutCount)

            '  compute their out count:
            iComputeOutCount = iNumPeriods - sOutCount

            Return iComputeOutCount

        Catch ex As Exception
            Throw New Exception("clsGames.GetOutCountForGameAndPlayerID->" & ex.Message, ex)
        End Try
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' GetOutCountForSeasonAndPlayerID
    ''' </summary>
    ''' <param name="iPlayerID"></param>
    ''' <param name="iNumPeriods"></param>
    ''' <returns>Integer</returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Function GetOutCountForSeasonAndPlayerID(ByVal iPlayerID As Integer, ByVal iNumPeriods As Integer) As Integer
        Dim dt As DataTable
        Dim iComputeOutCount As Integer
        Dim sSQL As String
        Dim sOutCount As String
        Dim iNumGames As Integer

        Try

            sOutCount = "0"

            ' The season limits both the game count and the position count, so it must be set.
            If iSeasonID = -1 Then
                Throw New Exception("Programming Error! Season ID not passed in to method.")
            End If

            '  get the number of games for the season:
            dt = GetGamesForSeason()
            iNumGames = dt.Rows.Count

            '  get the number of periods that the current player is positioned for the current season:
            sSQL = "SELECT COUNT(*) FROM Player_Positions playpos, Games WHERE playpos.Player_ID = " & iPlayerID & " AND " & _
                    "Games.Season_ID = " & iSeasonID & " AND playpos.Game_ID = Games.Game_ID"
            ' Player_Positions is joined to Games so that only positions in games of the current
            ' season are counted.
            db.ExecScalarSQL(sSQL, sOutCount)

            '  compute their out count:
            iComputeOutCount = (iNumGames * iNumPeriods) - sOutCount

            Return iComputeOutCount

        Catch ex As Exception
            Throw New Exception("clsGames.GetOutCountForSeasonAndPlayerID->" & ex.Message, ex)
        End Try
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' DeleteGame
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Sub DeleteGame()
        Dim iRows As Integer
        Dim sSQL As String

        Try

            ' All four deletes use iGameID, so an unset ID stops the method before anything is
            ' removed.
            If iGameID = -1 Then
                Throw New Exception("Programming Error! No Game ID passed in to method.")
            End If

            '  create the SQL to delete the stats records for the game:
            sSQL = "DELETE FROM Stats WHERE Game_ID = " & iGameID
            ' Rows in Stats, Game_Imports and Player_Positions that point to the game are removed
            ' before the game row itself, which is deleted last.
            db.ExecSQL(sSQL, iRows, Nothing)

            '  create the SQL to delete the imports records for the game:
            sSQL = "DELETE FROM Game_Imports WHERE Game_ID = " & iGameID
            db.ExecSQL(sSQL, iRows, Nothing)

            '  create the SQL to delete the player positions records for the game:
            sSQL = "DELETE FROM Player_Positions WHERE Game_ID = " & iGameID
            db.ExecSQL(sSQL, iRows, Nothing)

            '  create the SQL to delete the game record:
            sSQL = "DELETE FROM Games WHERE Game_ID = " & iGameID
            ' iGameID keeps its value after the row is gone, so calling UpdateGame afterwards
            ' matches no row.
            db.ExecSQL(sSQL, iRows, Nothing)

        Catch ex As Exception
            Throw New Exception("clsGames.DeleteGame->" & ex.Message, ex)
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' GetTotalGameCount
    ''' </summary>
    ''' <returns>Integer</returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Function GetTotalGameCount(Optional ByVal iParmSeasonID As Integer = -1) As Integer
        Dim sNumGames As String
        Dim sSQL As String
        Dim sSeasonFilter As String

        Try

            sNumGames = ""
            sSeasonFilter = ""

            ' Leaving the parameter at -1 counts games in every season; any other value adds a
            ' WHERE clause for that season.
            If iParmSeasonID <> -1 Then
                sSeasonFilter = "WHERE Season_ID = " & iParmSeasonID & " "
            End If

            '  get the count of the games:
            sSQL = "SELECT COUNT(Game_ID) FROM Games " & sSeasonFilter
            db.ExecScalarSQL(sSQL, sNumGames)

            ' An empty result becomes 0; otherwise the count text is converted to the Integer
            ' return value.
            Return IIf(sNumGames = "", 0, sNumGames)

        Catch ex As Exception
            Throw New Exception("clsGames.GetTotalGameCount->" & ex.Message, ex)
        End Try
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' InsertGameXml
    ''' </summary>
    ''' <param name="iParmGameID"></param>
    ''' <param name="sXmlDoc"></param>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Sub InsertGameXml(ByVal iParmGameID As Integer, ByRef sXmlDoc As String)
        Dim iRows As Integer
        Dim sSQL As String

        Try

            '  create the SQL to save the record:
            sSQL = "INSERT INTO Game_Imports (Game_ID, Imported_Xml) VALUES (" & iParmGameID & ", '" & util.AddApostrophe(sXmlDoc) & "')"
            ' The game comes from iParmGameID, not from iGameID, so this method works without
            ' loading a game; the XML text is stored through AddApostrophe as one quoted value.
            db.ExecSQL(sSQL, iRows, Nothing)

        Catch ex As Exception
            Throw New Exception("clsGames.InsertGameXml->" & ex.Message, ex)
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' GetGameXml
    ''' </summary>
    ''' <param name="iParmGameID"></param>
    ''' <returns>String</returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Function GetGameXml(ByVal iParmGameID As Integer) As String
        Dim sXml As String
        Dim sSQL As String

        Try

            ' Starts empty so the method returns an empty string when the scalar read leaves it
            ' unchanged, such as when the game has no import.
            sXml = ""

            '  build the SQL: 
            sSQL = "SELECT Imported_Xml FROM Game_Imports WHERE Game_ID = " & iParmGameID
            ' Only the single value handed back by ExecScalarSQL is returned, even when the game
            ' has more than one import row.
            db.ExecScalarSQL(sSQL, sXml)

            Return sXml

        Catch ex As Exception
            Throw New Exception("clsGames.GetGameXml->" & ex.Message, ex)
        End Try
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' DeleteGameXml
    ''' </summary>
    ''' <param name="iParmGameID"></param>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Sub DeleteGameXml(ByVal iParmGameID As Integer)
        Dim iRows As Integer
        Dim sSQL As String

        Try

            '  create the SQL to delete the import record:
            sSQL = "DELETE FROM Game_Imports WHERE Game_ID = " & iParmGameID
            ' Removes every import row for the given game, not just one, and uses the parameter
            ' rather than iGameID.
            db.ExecSQL(sSQL, iRows, Nothing)

        Catch ex As Exception
            Throw New Exception("clsGames.DeleteGameXml->" & ex.Message, ex)
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' GetGamesWithXmlFiles
    ''' </summary>
    ''' <param name="iParmSeasonID"></param>
    ''' <returns>DataTable</returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Function GetGamesWithXmlFiles(ByVal iParmSeasonID As Integer) As DataTable
        Dim ds As DataSet
        Dim sSQL As String
        Dim iRows As Integer

        Try

            ds = New DataSet

            '  build the SQL:
            sSQL = "SELECT game.Game_ID, game.Season_ID, game.Game_Date, game.Played_Against, game.Game_Number, " & _
                        "game.Game_Plan, game.Game_Results, game.Our_Team_Is_Home " & _
                        "FROM Games game, Game_Imports import " & _
                        "WHERE game.Season_ID = " & iParmSeasonID & " AND import.Game_ID = game.Game_ID " & _
                        "ORDER BY game.Game_Number ASC, game.Game_Date ASC"
            ' The join with Game_Imports keeps only games of the season that have an import row,
            ' and a game with several import rows appears once per row; rows are ordered by game
            ' number, then date.
            db.ExecSQL(sSQL, iRows, ds)

            Return ds.Tables(0)

        Catch ex As Exception
            Throw New Exception("clsGames.GetGamesWithXmlFiles->" & ex.Message, ex)
        End Try
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' GetGameCountForPlayerID
    ''' </summary>
    ''' <param name="iPlayerID"></param>
    ''' <param name="iTeamID"></param>
    ''' <returns>Integer</returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Function GetGameCountForPlayerID(ByVal iPlayerID As Integer, Optional ByVal iTeamID As Integer = -1) As Integer
        Dim sQtr As String
        Dim sSQL As String
        Dim sSeasTeam As String

        Try

            sQtr = ""

            sSeasTeam = ""
            ' At -1 the count covers every team; any other value restricts it to seasons of that
            ' team.
            If iTeamID <> -1 Then
                sSeasTeam = "AND Teams.Team_ID = " & iTeamID & " "
            End If

            ' get the total game count for the player/season:
            sSQL = "SELECT COUNT(Game_ID) FROM Games, Seasons, Teams, Season_Players " & _
                        "WHERE Season_Players.Player_ID = " & iPlayerID & " " & _
                        "AND Seasons.Season_ID = Season_Players.Season_ID " & _
                        "AND Games.Season_ID = Seasons.Season_ID " & _
                        "AND Seasons.Team_ID = Teams.Team_ID " & sSeasTeam
            ' Counts every game in each season the player belongs to through Season_Players, with
            ' Seasons linking games to teams; for example a player on two seasons of 10 and 12
            ' games gives 22.
            db.ExecScalarSQL(sSQL, sQtr)

            ' An empty result becomes 0; otherwise the count text is returned and converted to
            ' Integer.
            Return IIf(sQtr <> "", sQtr, 0)

        Catch ex As Exception
            Throw New Exception("clsGames.GetGameCountForPlayerID->" & ex.Message, ex)
        End Try
    End Function

#End Region

#Region "Properties"

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   Game_ID Property
    ''' </summary>
    ''' <value>Integer</value>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Property Game_ID() As Integer
        Get
            Return iGameID
        End Get
        Set(ByVal Value As Integer)
            ' Setting this chooses the row used by GetGameForGameID, UpdateGame, DeleteGame and
            ' the game-based queries.
            iGameID = Value
        End Set
    End Property

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   Season_ID Property
    ''' </summary>
    ''' <value>Integer</value>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Property Season_ID() As Integer
        Get
            Return iSeasonID
        End Get
        Set(ByVal Value As Integer)
            ' Setting this chooses the season used by AddGame, GetGamesForSeason,
            ' GetNextGameNumberForSeasonID and GetOutCountForSeasonAndPlayerID.
            iSeasonID = Value
        End Set
    End Property

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   Game_Date Property
    ''' </summary>
    ''' <value>Date</value>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Property Game_Date() As Date
        Get
            Return dtGameDate
        End Get
        Set(ByVal Value As Date)
            dtGameDate = Value
        End Set
    End Property

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   Game_Number Property
    ''' </summary>
    ''' <value>Integer</value>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Property Game_Number() As Integer
        Get
            Return iGameNum
        End Get
        Set(ByVal Value As Integer)
            iGameNum = Value
        End Set
    End Property

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   Game_Plan Property
    ''' </summary>
    ''' <value>String</value>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Property Game_Plan() As String
        Get
            Return sGamePlan
        End Get
        Set(ByVal Value As String)
            sGamePlan = Value
        End Set
    End Property

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   Game_Results Property
    ''' </summary>
    ''' <value>String</value>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Property Game_Results() As String
        Get
            Return sGameResults
        End Get
        Set(ByVal Value As String)
            sGameResults = Value
        End Set
    End Property

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   Played_Against Property
    ''' </summary>
    ''' <value>String</value>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Property Played_Against() As String
        Get
            Return sPlayedAgainst
        End Get
        Set(ByVal Value As String)
            sPlayedAgainst = Value
        End Set
    End Property

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''   Our_Team_Is_Home Property
    ''' </summary>
    ''' <value>Boolean</value>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Property Our_Team_Is_Home() As Boolean
        Get
            Return bOurTeamHome
        End Get
        Set(ByVal Value As Boolean)
            bOurTeamHome = Value
        End Set
    End Property

#End Region

End Class
