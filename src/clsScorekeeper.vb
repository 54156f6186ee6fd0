' Keeps one game's stats in an in-memory XDocument that is tied to the file path in XML_File.
' CreateGame writes an empty layout and saves it, OpenGame loads an existing file, and SaveGame
' writes changes back. Each recorded event is a player element under
' game/home-or-visitor/stat-name; its text holds the value, and its attributes hold number,
' period, gametime and a tick time. Every query walks that path, using the enum names as element
' names. ImportGame totals the open document per player and per period into the database, then
' stores the XML itself. Each method rethrows failures with its own name as a prefix and the
' original exception as the inner one.
Option Explicit On

Imports System.Xml
Imports System.Xml.Linq

Public Class clsScorekeeper
    ''' <summary>
    ''' Path used by CreateGame, OpenGame and SaveGame. It must be set before any of them runs.
    ''' </summary>
    Private sXmlFile As String
    ''' <summary>
    ''' Starts as an empty document, so queries made before CreateGame or OpenGame find no elements:
    ''' sums return 0 and counts return 0.
    ''' </summary>
    Private myXdoc As XDocument = New XDocument

    ''' <summary>
    ''' Used only by GetStatID to look up stat ids.
    ''' </summary>
    Private db As New clsDataAccess
    ''' <summary>
    ''' Used only by ImportPlayerStat to read player fields from the season DataTable.
    ''' </summary>
    Private util As New clsUtilityLib

    ''' <summary>
    ''' The names, not the numeric values, matter here: ToString gives "home" or "visitor", which
    ''' are the section element names under game.
    ''' </summary>
    Enum HomeOrVis
        home = 0
        visitor = 1
    End Enum

    ''' <summary>
    ''' ToString of each member is used as a child element name. CreateGame writes elements for
    ''' points through turnovers only, so makes1 to makes3 have no element of their own; callers
    ''' derive them by counting points entries instead.
    ''' </summary>
    Enum StatField
        points = 0
        fouls = 1
        shots1 = 2
        shots2 = 3
        shots3 = 4
        orebounds = 5
        drebounds = 6
        assists = 7
        blocks = 8
        steals = 9
        turnovers = 10
        makes1 = 11
        makes2 = 12
        makes3 = 13
    End Enum

    ' PUBLIC PROPERTIES
    Public Property XML_File() As String
        Get
            Return sXmlFile
        End Get
        Set(Value As String)
            sXmlFile = Value
        End Set
    End Property

    ''' <summary>
    ''' Lets a caller swap in a different document. Every query reads whatever document is set here.
    ''' </summary>
    Public Property GameXDocument() As XDocument
        Get
            Return myXdoc
        End Get
        Set(Value As XDocument)
            myXdoc = Value
        End Set
    End Property

    ' returns: nothing
    ' purpose: creates a new XDocument for a game, saves the document as a file
    Public Sub CreateGame(sHome As String, sVisitor As String, dtGameDate As Date)
        Try
            ' Replaces any document already in memory. The two sections carry identical empty stat
            ' elements so AddStatForPlayer has a parent to append to. The gamedate attribute is
            ' written with the current culture's short date format.
            myXdoc = <?xml version="1.0"?>
            <game home=<%= sHome %> visitor=<%= sVisitor %> gamedate=<%= dtGameDate.ToShortDateString %>>
                <home>
                    <points></points>
                    <fouls></fouls>
                    <shots1></shots1>
                    <shots2></shots2>
                    <shots3></shots3>
                    <orebounds></orebounds>
                    <drebounds></drebounds>
                    <assists></assists>
                    <blocks></blocks>
                    <steals></steals>
                    <turnovers></turnovers>
                </home>
                <visitor>
                    <points></points>
                    <fouls></fouls>
                    <shots1></shots1>
                    <shots2></shots2>
                    <shots3></shots3>
                    <orebounds></orebounds>
                    <drebounds></drebounds>
                    <assists></assists>
                    <blocks></blocks>
                    <steals></steals>
                    <turnovers></turnovers>
                </visitor>
            </game>
            ' Saving right away means the file exists before any stat is added. An unset or
            ' invalid sXmlFile fails here and surfaces as the wrapped exception.
            myXdoc.Save(sXmlFile)
        Catch ex As Exception
            Throw New Exception("clsScorekeeper.CreateGame->" & ex.Message, ex)
        End Try
    End Sub

    ' returns: nothing
    ' purpose: opens XDocument for a game file
    Public Sub OpenGame()
        Try
            ' Discards the in-memory document and replaces it with the file's contents. Any
            ' changes not yet saved are lost.
            myXdoc = XDocument.Load(sXmlFile)
        Catch ex As Exception
            Throw New Exception("clsScorekeeper.OpenGame->" & ex.Message, ex)
        End Try
    End Sub

    ' returns: nothing
    ' purpose: saves XDocument as a file
    Public Sub SaveGame()
        Try
            myXdoc.Save(sXmlFile)
        Catch ex As Exception
            Throw New Exception("clsScorekeeper.SaveGame->" & ex.Message, ex)
        End Try
    End Sub

    ' returns: Nothing
    ' purpose: add a stat for a player in the open game
    Public Sub AddStatForPlayer(stat As StatField, iPlayerNum As Integer, iStatValue As Integer, homevis As HomeOrVis, iPeriod As Integer, sGameTime As String)
        Try
            ' One entry per event. The value is the element text, and time uses Now.Ticks so
            ' entries can later be ordered by when they were recorded; DeleteStat and
            ' GetStatHistory rely on this.
            Dim plyr As New XElement(
                <player number=<%= iPlayerNum %> period=<%= iPeriod %> gametime=<%= sGameTime %> time=<%= Now.Ticks %>><%= iStatValue %></player>
            )

            ' Appends under every matching stat element. If the side has no element with that stat
            ' name, as with makes1 to makes3 in the CreateGame layout, the loop runs zero times
            ' and nothing is recorded.
            For Each field In myXdoc.Elements("game").Elements(homevis.ToString).Elements(stat.ToString)
                field.Add(plyr)
            Next
        Catch ex As Exception
            Throw New Exception("clsScorekeeper.AddStatForPlayer->" & ex.Message, ex)
        End Try
    End Sub

    Public Function GetPlayerStat(stat As StatField, iPlayerNum As Integer, homevis As HomeOrVis) As Integer
        Try
            Dim iSum As Integer = 0
            ' The number attribute text is compared numerically with the integer. Values of all
            ' matching entries are summed, so two points entries of 2 and 3 for the same player
            ' return 5.
            Dim players = From val In myXdoc.Elements("game").Elements(homevis.ToString).Elements(stat.ToString).Elements("player") _
                           Where val.Attribute("number").Value = iPlayerNum _
                           Select val

            For Each val As XElement In players
                iSum += CInt(val.Value)
            Next

            Return iSum
        Catch ex As Exception
            Throw New Exception("clsScorekeeper.GetPlayerStat->" & ex.Message, ex)
        End Try
    End Function

    Public Function DeleteStat(stat As StatField, iPlayerNum As Integer, homevis As HomeOrVis, iPeriod As Integer, Optional iStatVal As Integer = 1) As Boolean
        Try
            Dim bDeleted As Boolean = True
            ' Matches on player, period and exact value. With the default iStatVal of 1, only
            ' entries worth 1 match, so removing a 3-point basket needs iStatVal 3. Sorting the
            ' time attribute text in descending order puts the entry with the largest tick first
            ' when the tick strings have equal length.
            Dim players = From val In myXdoc.Elements("game").Elements(homevis.ToString).Elements(stat.ToString).Elements("player") _
                           Where val.Attribute("number").Value = iPlayerNum And val.Attribute("period").Value = iPeriod And val.Value = iStatVal _
                           Order By val.Attribute("time").ToString Descending _
                           Select val


            ' The query is deferred, so Count and First each evaluate it. Only the first (newest)
            ' match is removed, never all of them. No match returns False and leaves the document
            ' unchanged.
            If players.Count > 0 Then
                Dim val As XElement = players.First
                val.Remove()
                bDeleted = True
            Else
                bDeleted = False
            End If

            Return bDeleted
        Catch ex As Exception
            Throw New Exception("clsScorekeeper.DeleteStat->" & ex.Message, ex)
        End Try
    End Function

    ' returns: integer
    ' purpose: get the number of made shots for a player for either 1, 2 or 3 point shots
    Public Function GetMadeShots(iPtVal As Integer, iPlayerNum As Integer, homevis As HomeOrVis) As Integer
        Try
            Dim iCount As Integer = 0
            ' A made shot is a points entry whose value equals iPtVal. The result counts entries
            ' rather than summing them: entries 2, 2, 3 give 2 for iPtVal 2 and 1 for iPtVal 3.
            Dim shots = From player In myXdoc.Elements("game").Elements(homevis.ToString).Elements("points").Elements("player") _
                         Where player.Attribute("number").Value = iPlayerNum And player.Value = iPtVal _
                         Select player

            Return shots.Count
        Catch ex As Exception
            Throw New Exception("clsScorekeeper.GetMadeShots->" & ex.Message, ex)
        End Try
    End Function

    ' returns: integer
    ' purpose: get a player's made shots within a certain period
    Public Function GetPlayerMadeShotsInPeriod(iPtVal As Integer, iPlayerNum As Integer, homevis As HomeOrVis, iPeriod As Integer) As Integer
        Try
            Dim iCount As Integer = 0
            ' Same count as GetMadeShots, narrowed to one period. ImportPlayerStat uses it to
            ' produce makes1 to makes3.
            Dim points = From player In myXdoc.Elements("game").Elements(homevis.ToString).Elements("points").Elements("player") _
                      Where player.Attribute("number").Value = iPlayerNum And player.Value = iPtVal And player.Attribute("period").Value = iPeriod _
                      Select player

            Return points.Count
        Catch ex As Exception
            Throw New Exception("clsScorekeeper.GetPlayerMadeShotsInPeriod->" & ex.Message, ex)
        End Try
    End Function

    Public Function GetOpponentMadeShotsInPeriod(iPtVal As Integer, homevis As HomeOrVis, iPeriod As Integer) As Integer
        Try
            Dim iCount As Integer = 0
            ' There is no player filter, so this counts every points entry of the given value for
            ' the whole side in that period. ImportOpponentStat relies on this because opponent
            ' stats are stored as team totals.
            Dim points = From player In myXdoc.Elements("game").Elements(homevis.ToString).Elements("points").Elements("player") _
                      Where player.Value = iPtVal And player.Attribute("period").Value = iPeriod _
                      Select player

            Return points.Count
        Catch ex As Exception
            Throw New Exception("clsScorekeeper.GetOpponentMadeShotsInPeriod->" & ex.Message, ex)
        End Try
    End Function

    Public Function GetTeamMadeShots(iPtVal As Integer, homevis As HomeOrVis) As Integer
        Try
            Dim iCount As Integer = 0
            ' Counts across the whole game for one side, with no period or player filter.
            Dim points = From player In myXdoc.Elements("game").Elements(homevis.ToString).Elements("points").Elements("player") _
                      Where player.Value = iPtVal _
                      Select player

            Return points.Count
        Catch ex As Exception
            Throw New Exception("clsScorekeeper.GetTeamMadeShots->" & ex.Message, ex)
        End Try
    End Function

    ' returns: integer
    ' purpose: get the sum of a stat for an entire team
    Public Function GetTeamStat(stat As StatField, homevis As HomeOrVis) As Integer
        Try
            Dim iSum As Integer = 0
            ' Takes every entry under the stat for the side. Each entry's text is converted to an
            ' integer as it is added to the sum.
            Dim players = From team In myXdoc.Elements("game").Elements(homevis.ToString).Elements(stat.ToString).Elements("player")

            For Each team In players
                iSum += team.Value
            Next

            Return iSum
        Catch ex As Exception
            Throw New Exception("clsScorekeeper.GetTeamStat->" & ex.Message, ex)
        End Try
    End Function

    ' returns: nothing
    ' purpose: get the game date
    Public Sub GetGameInfo(ByRef sHome As String, ByRef sVisitor As String, ByRef dtGameDate As Date)
        Try
            ' The attributes are read from the game element. Any ByRef argument whose attribute is
            ' absent keeps the value the caller passed in.
            Dim mygame = myXdoc.Elements("game")
            For Each attribute As XAttribute In mygame.Attributes
                Select Case attribute.Name
                    Case "home"
                        sHome = attribute.Value
                    Case "visitor"
                        sVisitor = attribute.Value
                    Case "gamedate"
                        ' Rebuilds the date from the text CreateGame wrote with ToShortDateString.
                        dtGameDate = CDate("#" & attribute.Value & "#")
                End Select
            Next
        Catch ex As Exception
            Throw New Exception("clsScorekeeper.GetGameInfo->" & ex.Message, ex)
        End Try
    End Sub

    ' returns: Array of integers
    ' purpose: get all players in this game
    Public Function GetAllPlayers(homevis As HomeOrVis) As Integer()
        Try
            ' Starts negative so the first number is always added, since no search runs while
            ' iResults is Nothing.
            Dim iResultIdx As Integer = -1
            Dim iCount As Integer = 0
            Dim iResults() As Integer = Nothing

            ' Elements.Elements("player") reaches entries under every stat element of the side, so
            ' a player appears if they have any stat at all.
            Dim players = From my_val In myXdoc.Elements("game").Elements(homevis.ToString).Elements.Elements("player")
            For Each myelement As XElement In players
                Dim iNum As Integer = CInt(myelement.Attribute("number").Value)
                If iResults IsNot Nothing Then
                    ' BinarySearch requires a sorted array; the Sort after each insert keeps that
                    ' true. A negative result means the number is not present yet.
                    iResultIdx = Array.BinarySearch(iResults, iNum)
                End If

                If iResultIdx < 0 Then
                    ReDim Preserve iResults(iCount)
                    iResults(iCount) = iNum
                    ' Appending at the end and re-sorting keeps the array unique and ascending.
                    ' For numbers 12, 5, 12 the array goes [12], then [5,12], and the second 12 is
                    ' found at index 1 and skipped.
                    Array.Sort(iResults)

                    iCount += 1
                End If
            Next

            ' Returns Nothing rather than an empty array when the side has no entries.
            Return iResults
        Catch ex As Exception
            Throw New Exception("clsScorekeeper.GetAllPlayers->" & ex.Message, ex)
        End Try
    End Function

    Public Function GetAllStats() As DataTable
        Try
            Dim dtblAllStats As New DataTable
            dtblAllStats = BuildStatDatatable()

            ' Home rows come first, then visitor rows. Within a side, rows follow the StatField
            ' order and then document order.
            Dim halfs = System.Enum.GetNames(GetType(HomeOrVis))
            For Each half In halfs
                Dim statnames = System.Enum.GetNames(GetType(StatField))
                For Each statname In statnames
                    ' makes1 to makes3 match no element in the layout CreateGame writes, so they
                    ' add rows only if a loaded document contains such elements.
                    Dim stats = From thestats In myXdoc.Elements("game").Elements(half).Elements(statname).Elements("player")

                    For Each mystat As XElement In stats
                        Dim dr As DataRow = dtblAllStats.NewRow()
                        dr("Stat") = statname
                        dr("StatVal") = mystat.Value
                        dr("PlayerNumber") = mystat.Attribute("number").Value
                        dr("Period") = mystat.Attribute("period").Value
                        dr("GameTime") = mystat.Attribute("gametime").Value
                        dr("Time") = mystat.Attribute("time").Value
                        ' IIf returns Object. The IsHome column is Boolean, so the row stores True
                        ' only for the home section.
                        dr("IsHome") = IIf(half = "home", True, False)
                        dtblAllStats.Rows.Add(dr)
                    Next
                Next
            Next

            Return dtblAllStats
        Catch ex As Exception
            Throw New Exception("clsScorekeeper.GetAllStats->" & ex.Message, ex)
        End Try
    End Function

    Public Function GetStatHistory(stat As StatField) As DataTable
        Try
            Dim dtblFullList As New DataTable
            Dim dtblSortedTime As New DataTable
            Dim dr As DataRow

            ' Collects one stat from both sides into a single table before ordering it by time.
            dtblFullList = BuildStatDatatable()

            Dim halfs = System.Enum.GetNames(GetType(HomeOrVis))
            For Each half In halfs
                Dim stats = From thestats In myXdoc.Elements("game").Elements(half).Elements(stat.ToString).Elements("player")
                For Each mystat As XElement In stats
                    dr = dtblFullList.NewRow()
                    dr("Stat") = stat.ToString
                    dr("StatVal") = mystat.Value
                    dr("PlayerNumber") = mystat.Attribute("number").Value
                    dr("Period") = mystat.Attribute("period").Value
                    dr("GameTime") = mystat.Attribute("gametime").Value
                    dr("Time") = mystat.Attribute("time").Value
                    dr("IsHome") = IIf(half = "home", True, False)
                    dtblFullList.Rows.Add(dr)
                Next
            Next

            ' Sort in DataView by Time column.
            Dim dvTime As New DataView(dtblFullList, "", "Time", DataViewRowState.CurrentRows)

            ' Put results in DataTable
            dtblSortedTime = BuildStatDatatable()
            ' The DataView sorts on the Time column, which is a String, so ordering is by text.
            ' Tick strings of equal length come out in recording order, mixing home and visitor
            ' events.
            Dim drvResult As DataRowView
            Dim dtc As DataColumn
            For Each drvResult In dvTime
                dr = dtblSortedTime.NewRow()

                ' Copies each column by name from the sorted view into a fresh table with the same
                ' schema, so the returned table's row order is the sorted order.
                For Each dtc In dvTime.Table.Columns
                    dr(dtc.ColumnName) = drvResult(dtc.ColumnName)
                Next

                dtblSortedTime.Rows.Add(dr)
            Next


            Return dtblSortedTime
        Catch ex As Exception
            Throw New Exception("clsScorekeeper.GetStatHistory->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Single schema shared by GetAllStats and GetStatHistory. StatVal, PlayerNumber and Period are
    ''' Integer, so the attribute text assigned to them must be numeric or Rows.Add fails.
    ''' </summary>
    Private Function BuildStatDatatable() As DataTable
        Try
            Dim dtblAllStats As New DataTable("Stats")
            Dim col As DataColumn

            col = New DataColumn("Stat", GetType(String))
            dtblAllStats.Columns.Add(col)

            col = New DataColumn("StatVal", GetType(Integer))
            dtblAllStats.Columns.Add(col)

            col = New DataColumn("PlayerNumber", GetType(Integer))
            dtblAllStats.Columns.Add(col)

            col = New DataColumn("Period", GetType(Integer))
            dtblAllStats.Columns.Add(col)

            col = New DataColumn("GameTime", GetType(String))
            dtblAllStats.Columns.Add(col)

            ' Kept as text, which is why GetStatHistory sorts tick values as strings.
            col = New DataColumn("Time", GetType(String))
            dtblAllStats.Columns.Add(col)

            col = New DataColumn("IsHome", GetType(Boolean))
            dtblAllStats.Columns.Add(col)

            Return dtblAllStats
        Catch ex As Exception
            Throw New Exception("clsScorekeeper.BuildStatDatatable->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Works on the document already in memory, so CreateGame or OpenGame must have run first.
    ''' bOurTeamHome decides which XML side maps to the season's players and which becomes opponent
    ''' totals.
    ''' </summary>
    Public Sub ImportGame(iSeasonID As Integer, iGameID As Integer, bOurTeamHome As Boolean)
        Try
            Dim sStatName As String
            Dim sGameXml As String = ""
            Dim seasons As New clsSeasons
            Dim players As New clsPlayers
            Dim games As New clsGames

            ' Get season info
            seasons.Season_ID = iSeasonID
            ' Loads the season so that Number_Of_Periods can bound the per-period loops below.
            seasons.GetSeasonForSeasonID()

            ' Get list of this season's players
            players.Season_ID = iSeasonID
            Dim dtblSeasonPlayers As DataTable = players.GetPlayersForSeasonID(False)

            ' Stats
            For Each sStatName In System.Enum.GetNames(GetType(StatField))
                '    Get this team's stats
                ImportPlayerStat(dtblSeasonPlayers, iGameID, sStatName, bOurTeamHome, seasons.Number_Of_Periods)

                '    Get opponent's stats
                ImportOpponentStat(iGameID, sStatName, bOurTeamHome, seasons.Number_Of_Periods)
            Next

            ' The full XML is stored only after all stat rows have been inserted. A failure in any
            ' import skips this step through the wrapped exception.
            sGameXml = myXdoc.ToString

            games.InsertGameXml(iGameID, sGameXml)
        Catch ex As Exception
            Throw New Exception("clsScorekeeper.ImportGame->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub ImportPlayerStat(ByRef dtblSeasonPlayers As DataTable, iGameID As Integer, sStatName As String, bOurTeamIsHome As Boolean, iNumPeriods As Integer)
        Try
            Dim iJerseyNum As Integer, iPeriod As Integer, iStatVal As Integer, iCtr As Integer, iStatID As Integer
            Dim sStat As String = ""
            Dim iPlayerNum As Integer = -1
            Dim stats As New clsStats
            ' Our side is home when bOurTeamIsHome is True; ImportOpponentStat picks the opposite
            ' side.
            Dim homevis As HomeOrVis = CType(IIf(bOurTeamIsHome, HomeOrVis.home, HomeOrVis.visitor), HomeOrVis)

            ' Looked up once per stat name. If the name is missing from Stat_Types, the id is -1
            ' and that value is still passed to every insert.
            iStatID = GetStatID(sStatName) ' look up stat id

            ' For each player
            For iCtr = 0 To dtblSeasonPlayers.Rows.Count - 1
                ' The database key for the player, used in the insert.
                iPlayerNum = util.DsIntField(dtblSeasonPlayers, iCtr, "Season_Player_ID")
                ' The jersey number, which is what the XML number attribute holds. Players are
                ' matched to entries by this field.
                iJerseyNum = util.DsIntField(dtblSeasonPlayers, iCtr, "Player_Number")

                ' For each period
                For iPeriod = 1 To iNumPeriods
                    ' Periods outside 1 to iNumPeriods are never examined, so entries recorded
                    ' with such period values are not imported.
                    iStatVal = 0

                    ' Tally player's stat in period

                    Select Case sStatName
                        ' Makes have no elements of their own, so they are counted from points
                        ' entries by value. Points entries 2, 2, 3 in a period give points 7 from
                        ' Case Else, makes2 = 2 and makes3 = 1.
                        Case clsScorekeeper.StatField.makes1.ToString
                            iStatVal = GetPlayerMadeShotsInPeriod(1, iJerseyNum, homevis, iPeriod)

                        Case clsScorekeeper.StatField.makes2.ToString
                            iStatVal = GetPlayerMadeShotsInPeriod(2, iJerseyNum, homevis, iPeriod)

                        Case clsScorekeeper.StatField.makes3.ToString
                            iStatVal = GetPlayerMadeShotsInPeriod(3, iJerseyNum, homevis, iPeriod)

                        Case Else
                            ' For every other stat, the values for this jersey and period are
                            ' summed.
                            Dim mystats = From thestats In myXdoc.Elements("game").Elements(homevis.ToString).Elements(sStatName).Elements("player") _
                                          Where thestats.Attribute("number").Value = iJerseyNum And thestats.Attribute("period").Value = iPeriod _
                                          Select thestats
                            ' After this loop, only a positive total is inserted, so players with
                            ' no activity in a period create no rows.
                            For Each mystat As XElement In mystats
                                iStatVal += CInt(mystat.Value)
                            Next
                    End Select

                    ' If non-zero value,
                    If iStatVal > 0 Then
                        ' then store in db
                        stats.InsertStatForOurTeam(iGameID, iPeriod, iPlayerNum, iStatID, iStatVal)
                    End If
                Next
            Next
        Catch ex As Exception
            Throw New Exception("clsScorekeeper.ImportPlayerStat->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub ImportOpponentStat(iGameID As Integer, sStatName As String, bOurTeamIsHome As Boolean, iNumPeriods As Integer)
        Try
            Dim iPeriod As Integer, iStatVal As Integer, iStatID As Integer
            Dim stats As New clsStats
            ' The opponent is the side opposite ours; its stats are totalled for the whole side,
            ' not per player.
            Dim homevis As HomeOrVis = CType(IIf(bOurTeamIsHome, HomeOrVis.visitor, HomeOrVis.home), HomeOrVis)

            iStatID = GetStatID(sStatName) ' look up stat id

            For iPeriod = 1 To iNumPeriods
                iStatVal = 0

                ' Tally opponent's stat in period

                Select Case sStatName
                    ' Counts every points entry of the given value on the opponent side in the
                    ' period, regardless of player number.
                    Case clsScorekeeper.StatField.makes1.ToString
                        iStatVal = GetOpponentMadeShotsInPeriod(1, homevis, iPeriod)

                    Case clsScorekeeper.StatField.makes2.ToString
                        iStatVal = GetOpponentMadeShotsInPeriod(2, homevis, iPeriod)

                    Case clsScorekeeper.StatField.makes3.ToString
                        iStatVal = GetOpponentMadeShotsInPeriod(3, homevis, iPeriod)

                    Case Else
                        ' Sums all opponent entries for this stat in the period. As for our team,
                        ' only a positive total is inserted.
                        Dim mystats = From thestats In myXdoc.Elements("game").Elements(homevis.ToString).Elements(sStatName).Elements("player") _
                                          Where thestats.Attribute("period").Value = iPeriod _
                                          Select thestats
                        For Each mystat As XElement In mystats
                            iStatVal += CInt(mystat.Value)
                        Next
                End Select

                ' If non-zero value,
                If iStatVal > 0 Then
                    ' then store in db
                    stats.InsertStatForOpponent(iGameID, iPeriod, iStatID, iStatVal)
                End If

            Next
        Catch ex As Exception
            Throw New Exception("clsScorekeeper.ImportStat->" & ex.Message, ex)
        End Try
    End Sub

    Private Function GetStatID(sStatName As String) As Integer
        Try
            Dim sSql As String
            Dim iStatID As Integer
            Dim sId As String = ""

            ' Single quotes in the name are doubled so the value stays inside the SQL string
            ' literal.
            sSql = "SELECT Stat_Type_ID FROM Stat_Types WHERE Stat_Type = '" & Replace(sStatName, "'", "''") & "'"
            db.ExecScalarSQL(sSql, sId)
            ' If sId is still empty after the call, the id is -1. Otherwise the returned text is
            ' converted to an integer.
            iStatID = CInt(IIf(sId <> "", sId, -1))

            Return iStatID
        Catch ex As Exception
            Throw New Exception("clsScorekeeper.GetStatID->" & ex.Message, ex)
        End Try
    End Function

End Class
