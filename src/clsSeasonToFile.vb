' Writes a team's season results as HTML pages. OutputSeasonToHtml loads one season and its team,
' then writes a page assembled from private helpers that each return a StringBuilder fragment of
' tables. The games fragment is built first because it also tallies wins, losses and ties through
' ByRef arguments, and those counts are written above it and returned in a clsIndexOutput. Every
' helper reads the shared season, team, game, stat, player and statout objects instead of taking
' parameters, so they depend on the IDs OutputSeasonToHtml sets before calling them.
' OutputIndexFile then takes the collected clsIndexOutput records and writes index.html linking
' each season page, using the team loaded last.
Imports System.IO
Imports System.Text

Public Class clsSeasonToFile

    'Variables
    Private BackgroundColor As Color
    Private TextColor As Color
    Private HeadColor As Color
    Private HeadTextColor As Color
    ''' <summary>
    ''' Objects shared across calls: OutputSeasonToHtml sets the season, team and game IDs on them,
    ''' and the private helpers read those values back rather than receiving them as arguments.
    ''' </summary>
    Private season As clsSeasons
    Private team As clsTeams
    Private game As clsGames
    Private player As clsPlayers
    Private stat As clsStats
    Private statout As clsStatsOutput
    Private util As clsUtilityLib
    ''' <summary>
    ''' Target directory for every page; file paths are built by appending a backslash and the file
    ''' name to it.
    ''' </summary>
    Private sOutDir As String
    ''' <summary>
    ''' Passed by OutputSeasonToHtml to OutputGamesForSeason, where it adds a Comments row with each
    ''' game's Game_Results text.
    ''' </summary>
    Private bIncComments As Boolean
    Private bIncIndex As Boolean

    ''' <summary>
    ''' Creates the helper objects and sets the default colors: white page and cell background,
    ''' black cell text, and blue headings and header cells with white header text.
    ''' </summary>
    Public Sub New()
        Try
            season = New clsSeasons
            team = New clsTeams
            game = New clsGames
            player = New clsPlayers
            util = New clsUtilityLib
            stat = New clsStats
            statout = New clsStatsOutput
            BackgroundColor = Drawing.Color.White
            TextColor = Drawing.Color.Black
            HeadColor = Drawing.Color.Blue
            HeadTextColor = Drawing.Color.White
        Catch ex As Exception
            ' Each method rethrows with its class and method name prefixed, so a nested failure
            ' reads like
            ' clsSeasonToFile.OutputSeasonToHtml->clsSeasonToFile.OutputGamesForSeason->message.
            Throw New Exception("clsSeasonToFile.New->" & ex.Message, ex)
        End Try
    End Sub

#Region "Methods"

    ''' <summary>
    ''' Writes one season page and returns its summary for the index. The file name is the season
    ''' name with spaces turned into underscores, so "Spring League" becomes Spring_League.html, and
    ''' StreamWriter overwrites a file of that name if it exists.
    ''' </summary>
    Public Function OutputSeasonToHtml(ByVal iSeasonID As Integer) As clsIndexOutput
        Try
            Dim iWonGames As Integer = 0
            Dim iLostGames As Integer = 0, iTiedGames As Integer = 0
            Dim sbGames As New StringBuilder
            Dim sbTeamStats As New StringBuilder
            Dim sbOpponentStats As New StringBuilder
            Dim sbPointsByPeriod As New StringBuilder
            Dim sOutFile As String = ""
            Dim swOutput As StreamWriter
            Dim siOutput As New clsIndexOutput

            'Gather data we need for the season
            season.Season_ID = iSeasonID
            ' Loads the season record; its Season_Name, Team_ID and Number_Of_Periods are used
            ' below and by every helper this method calls.
            season.GetSeasonForSeasonID()
            'Get the output filename for this season.
            sOutFile = season.Season_Name.Replace(" ", "_") & ".html"
            'Get team name
            team.Team_ID = season.Team_ID
            team.GetTeamForID()
            ' Point the game, stat and player objects at this season before any helper queries
            ' them.
            game.Season_ID = iSeasonID
            stat.Season_ID = iSeasonID
            player.Season_ID = iSeasonID
            'Open output file
            swOutput = New StreamWriter(sOutDir & "\" & sOutFile)
            'Add stuff to html
            swOutput.WriteLine("<html>")
            swOutput.WriteLine("<head><title>Season Results</title></head>")
            ' The style block is built from the color fields at this moment, so color properties
            ' only affect pages written after they are set.
            swOutput.WriteLine(AddHtmlStyles())
            swOutput.WriteLine("<body>")
            swOutput.WriteLine("<center><h1>" & team.Team_Name & "</h1></center>")
            swOutput.WriteLine("<center><h2>" & season.Season_Name & "</h2></center>")
            'Get all games for season
            sbGames = Me.OutputGamesForSeason(bIncComments, iWonGames, iLostGames, iTiedGames)
            swOutput.WriteLine("<center><table border='1'>")
            swOutput.WriteLine("<tr><th>Won</th><th>Lost</th><th>Tied</th></tr>")
            swOutput.WriteLine("<tr><strong><td>" & iWonGames & "</td><td>" & iLostGames & "</td><td>" & iTiedGames & "</td></strong></tr>")
            swOutput.WriteLine("</table></center>")
            swOutput.WriteLine("<br /><br />")
            'Add team point totals for each break
            sbPointsByPeriod = Me.OutputTeamPointsByBreak()
            swOutput.WriteLine("<center>")
            swOutput.WriteLine(sbPointsByPeriod.ToString)
            swOutput.WriteLine("</center>")
            swOutput.WriteLine("<br /><br />")
            'Add player stats.
            sbTeamStats = Me.OutputPlayerStatsForSeason()
            swOutput.WriteLine("<center>")
            swOutput.WriteLine(sbTeamStats.ToString)
            swOutput.WriteLine("</center>")
            swOutput.WriteLine("<br /><br />")
            'Add opponent stats.
            sbOpponentStats = Me.OutputOpponentStatsForSeason()
            swOutput.WriteLine("<center>")
            swOutput.WriteLine(sbOpponentStats.ToString)
            swOutput.WriteLine("</center>")
            swOutput.WriteLine("<br /><br />")
            'Add games.
            swOutput.WriteLine(sbGames.ToString)
            swOutput.WriteLine("<br /><br />")
            'Close html
            swOutput.WriteLine("</body>")
            swOutput.WriteLine("</html>")
            'Close and dispose of file.
            swOutput.Close()
            swOutput.Dispose()
            'Return season name, won, lost, tied and output file.
            siOutput.SeasonName = season.Season_Name
            siOutput.HtmlFile = sOutFile
            siOutput.Won = iWonGames
            siOutput.Lost = iLostGames
            siOutput.Tied = iTiedGames
            Return siOutput
        Catch ex As Exception
            Throw New Exception("clsSeasonToFile.OutputSeasonToHtml->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Builds one table per game with a label column, one column per period and a total column, and
    ''' tallies each result into the ByRef counters. The team row's period score is the sum of
    ''' per-player point stats, with each scorer listed by name and points; the opponent row shows
    ''' one point total per period. Counters are only incremented here, never reset.
    ''' </summary>
    Private Function OutputGamesForSeason(ByVal bIncComments As Boolean, ByRef iWon As Integer, ByRef iLost As Integer, ByRef iTied As Integer) As StringBuilder
        Try
            Dim iGameRow As Integer
            Dim iColumnWidth As Integer
            Dim iPeriodRow As Integer
            Dim iPlayerRow As Integer
            Dim iPeriodScore As Integer
            Dim iOpponentScore As Integer
            Dim iTeamScore As Integer
            Dim sScorers As String
            Dim sbGames As New StringBuilder
            Dim dtGames As DataTable
            Dim dtPeriods As DataTable

            'Get all games for season
            iPeriodScore = 0
            iTeamScore = 0
            ' Percentage width for the label and period columns; VB's / yields a Double that is
            ' rounded on assignment, so 4 periods gives 100 / 6 = 16.67, stored as 17.
            iColumnWidth = 100 / (season.Number_Of_Periods + 2)
            dtGames = game.GetGamesForSeason()
            For iGameRow = 0 To dtGames.Rows.Count - 1
                ' Set per game, before this game's stat lookups below run on the shared stat
                ' object.
                stat.Game_ID = util.DsIntField(dtGames, iGameRow, "Game_ID")
                'Add game to html
                sbGames.AppendLine("<table border='1' width='100%'>")
                ' The title cell spans the label, period and total columns, e.g. 6 columns for 4
                ' periods.
                sbGames.AppendLine("<tr><th colspan='" & 2 + season.Number_Of_Periods & "'>Game " & util.DsIntField(dtGames, iGameRow, "Game_Number") & " - " & util.DsStrField(dtGames, iGameRow, "Game_Date") & "</th></tr>")
                sbGames.AppendLine("<th width='" & iColumnWidth & "%'>&nbsp;</th>")
                'Output the period headers
                For iPeriodRow = 1 To season.Number_Of_Periods
                    sbGames.AppendLine("<th width='" & iColumnWidth & "%'>Period " & iPeriodRow & "</th>")
                Next
                sbGames.AppendLine("<th>Total</th></tr>")
                'Reset iTeamScore to be absolutely sure.
                iTeamScore = 0
                sbGames.AppendLine("<tr><th>" & team.Team_Name & "</th>")
                'Get scorers by quarter.
                For iPeriodRow = 1 To season.Number_Of_Periods
                    iPeriodScore = 0
                    sScorers = ""
                    ' Per-player point sums for this game and period; an empty result leaves the
                    ' cell at 0 with no scorer list.
                    dtPeriods = stat.GetStatForGameAndPeriodByPlayer(clsScorekeeper.StatField.points.ToString, iPeriodRow)
                    If dtPeriods.Rows.Count > 0 Then
                        'Reset the string for the list of players
                        sScorers = ""
                        'Build the list of players.  Throw in a "comma" and "space" if we already have a player.
                        'Put the points in parens by the player name.
                        For iPlayerRow = 0 To dtPeriods.Rows.Count - 1
                            If iPlayerRow > 0 Then
                                sScorers = sScorers & ", "
                            End If
                            Dim iStatValue As Integer = util.DsIntField(dtPeriods, iPlayerRow, "Sum_Stat_Value")
                            ' Example: rows A with 4 and B with 2 build "A (4), B (2)" and a
                            ' period score of 6.
                            sScorers = sScorers & util.DsStrField(dtPeriods, iPlayerRow, "Player_Name") & " (" & iStatValue & ")"
                            iPeriodScore = iPeriodScore + iStatValue
                        Next
                    End If
                    ' The scorer list is shown only when the period score is above zero, so a
                    ' period whose listed points sum to 0 shows just the number.
                    sbGames.AppendLine("<td><strong>" & iPeriodScore & "</strong>" & IIf(iPeriodScore > 0, " - " & sScorers, "") & "</td>")
                    iTeamScore = iTeamScore + iPeriodScore
                Next
                sbGames.AppendLine("<td><strong>" & iTeamScore & "</strong></td></tr>")
                iOpponentScore = 0
                sbGames.AppendLine("<tr><th>" & util.DsStrField(dtGames, iGameRow, "Played_Against") & "</th>")
                'Get opponent scores by quarter.
                For iPeriodRow = 1 To season.Number_Of_Periods
                    iPeriodScore = 0
                    ' Opponent points come as one period total with no per-player breakdown; False
                    ' is passed here as it is for the Opponent row in OutputTeamPointsByBreak.
                    iPeriodScore = iPeriodScore + stat.GetStatForGameAndPeriod(False, clsScorekeeper.StatField.points.ToString, iPeriodRow)
                    sbGames.AppendLine("<td><strong>" & iPeriodScore & "</strong></td>")
                    iOpponentScore = iOpponentScore + iPeriodScore
                Next
                sbGames.AppendLine("<td><strong>" & iOpponentScore & "</strong></td></tr>")
                If bIncComments Then
                    sbGames.AppendLine("<tr><th>Comments</th>")
                    ' The comment cell spans the period columns plus the total column, e.g. 5 for
                    ' 4 periods, beside the Comments label.
                    sbGames.AppendLine("<td colspan='" & season.Number_Of_Periods + 1 & "'>" & util.DsStrField(dtGames, iGameRow, "Game_Results") & "</td></tr>")
                End If
                sbGames.AppendLine("</table>")
                sbGames.AppendLine("<br /><br />")
                ' The outcome compares the two computed totals: 21 to 14 counts a win, 14 to 21 a
                ' loss, and equal totals, 0 to 0 included, a tie.
                If iTeamScore > iOpponentScore Then
                    iWon = iWon + 1
                ElseIf iTeamScore < iOpponentScore Then
                    iLost = iLost + 1
                Else
                    iTied = iTied + 1
                End If
            Next
            Return sbGames
        Catch ex As Exception
            Throw New Exception("clsSeasonToFile.OutputGamesForSeason->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Builds the player stats table: the season's player list is passed to GetPlayerStats, and
    ''' from its result the first two columns are not output as columns; Player_Name is written as
    ''' each row's header cell.
    ''' </summary>
    Private Function OutputPlayerStatsForSeason() As StringBuilder
        Try
            Dim sbFinalOutput As New StringBuilder
            Dim iRow As Integer
            Dim iColumn As Integer
            Dim sBolder As String = ""
            Dim sBoldEnd As String = ""
            Dim dtPlayers As DataTable
            Dim dtPlayerStats As DataTable

            dtPlayers = player.GetPlayersForSeasonID(False)
            dtPlayerStats = statout.GetPlayerStats(dtPlayers, season.Season_ID)
            'Add to html
            sbFinalOutput.AppendLine("<table border='1'>")
            'Output the headers.
            sbFinalOutput.AppendLine("<tr><th>Player</th>")
            ' Columns from index 2 on become headers after the fixed Player header; a result with
            ' only two columns yields just the name column.
            For iColumn = 2 To dtPlayerStats.Columns.Count - 1
                sbFinalOutput.AppendLine("<th>" & dtPlayerStats.Columns(iColumn).ColumnName.ToString() & "</th>")
            Next
            sbFinalOutput.AppendLine("</tr>")
            'Next output the data.
            For iRow = 0 To dtPlayerStats.Rows.Count - 1
                ' Bold is switched on only when the last row is reached, so only that final row is
                ' bolded.
                If iRow = dtPlayerStats.Rows.Count - 1 Then
                    sBolder = "<strong>"
                    sBoldEnd = "</strong>"
                End If
                sbFinalOutput.AppendLine("<tr>")
                sbFinalOutput.AppendLine("<th>" & util.DsStrField(dtPlayerStats, iRow, "Player_Name") & "</th>")
                For iColumn = 2 To dtPlayerStats.Columns.Count - 1
                    ' Cells are read by column index over the same range as the header loop, so
                    ' each value lines up under its header.
                    sbFinalOutput.AppendLine("<td align='center'>" & sBolder & util.DsStrField(dtPlayerStats, iRow, iColumn) & sBoldEnd & "</td>")
                Next
                sbFinalOutput.AppendLine("</tr>")
            Next
            sbFinalOutput.AppendLine("</table>")
            Return sbFinalOutput
        Catch ex As Exception
            Throw New Exception("clsSeasonToFile.OutputPlayerStatsForSeason->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Opponent totals come back as a table of which only row 0 is written; every column, the first
    ''' included, becomes a header and a bold centered cell.
    ''' </summary>
    Private Function OutputOpponentStatsForSeason() As StringBuilder
        Try
            Dim iColumn As Integer
            Dim sbFinalOutput As New StringBuilder
            Dim dtPlayerStats As DataTable

            'Add to html
            dtPlayerStats = statout.GetOpponentStats(season.Season_ID)
            sbFinalOutput.AppendLine("<table border='1'>")
            For iColumn = 0 To dtPlayerStats.Columns.Count - 1
                sbFinalOutput.AppendLine("<th>" & dtPlayerStats.Columns(iColumn).ColumnName.ToString() & "</th>")
            Next
            sbFinalOutput.AppendLine("</tr>")
            sbFinalOutput.AppendLine("<tr>")
            For iColumn = 0 To dtPlayerStats.Columns.Count - 1
                sbFinalOutput.AppendLine("<td align='center'><strong>" & util.DsStrField(dtPlayerStats, 0, iColumn) & "</strong></td>")
            Next
            sbFinalOutput.AppendLine("</tr>")
            sbFinalOutput.AppendLine("</table>")
            Return sbFinalOutput
        Catch ex As Exception
            Throw New Exception("clsSeasonToFile.OutputOpponentStatsForSeason->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Builds the season points table: each period's team and opponent points with a per-game
    ''' average, then their totals, all averages divided by the season's game count. Example: team
    ''' period points 10, 12, 8 and 20 over 5 games total 50, an average of 10 per game.
    ''' </summary>
    Private Function OutputTeamPointsByBreak() As StringBuilder
        Try
            Dim iPeriod As Integer
            Dim iPeriodPoints As Integer = 0
            Dim iGameTotal As Integer
            Dim iOverallTotal As Integer = 0
            Dim sbFinalOutput As New StringBuilder

            'Get game count so that we can generate a per game average.
            iGameTotal = game.GetTotalGameCount(season.Season_ID)
            'Add stuff to html
            sbFinalOutput.AppendLine("<table border='1'>")
            ' The title spans the label, period and total columns, which is Number_Of_Periods + 2.
            sbFinalOutput.AppendLine("<tr><th colspan='" & season.Number_Of_Periods + 2 & "'>Points</th></tr>")
            sbFinalOutput.AppendLine("<tr><th>&nbsp;</th>")
            'Output table header.
            For iPeriod = 1 To season.Number_Of_Periods
                sbFinalOutput.AppendLine("<th>Period " & iPeriod & "</th>")
            Next
            sbFinalOutput.AppendLine("<th>Totals</th></tr>")
            sbFinalOutput.AppendLine("<tr><th>" & team.Team_Name & "</th>")
            'Get team stats for this season and add to output.
            For iPeriod = 1 To season.Number_Of_Periods
                ' True here and False in the opponent loop separate the team row from the Opponent
                ' row; each period's points also add into iOverallTotal for the Totals cell.
                iPeriodPoints = stat.GetStatTotalForSeasonAndPeriod(clsScorekeeper.StatField.points.ToString, True, iPeriod)
                ' Average is points divided by the season's game count, formatted "##.#". 45
                ' points over 6 games shows 7.5. 3 points over 6 games shows ".5", because "##.#"
                ' drops a leading zero.
                sbFinalOutput.AppendLine("<td>" & iPeriodPoints & " - (" & util.FormatAverage(iPeriodPoints / iGameTotal) & ")</td>")
                iOverallTotal = iOverallTotal + iPeriodPoints
            Next
            'Add overall total
            sbFinalOutput.AppendLine("<td><strong>" & iOverallTotal & " - (" & util.FormatAverage(iOverallTotal / iGameTotal) & ")</strong></td>")
            'Get opponent points by period.
            iOverallTotal = 0
            ' iOverallTotal was reset just before this row, so the opponent Totals cell holds only
            ' opponent points.
            sbFinalOutput.AppendLine("<tr><th>Opponent</th>")
            For iPeriod = 1 To season.Number_Of_Periods
                iPeriodPoints = stat.GetStatTotalForSeasonAndPeriod(clsScorekeeper.StatField.points.ToString, False, iPeriod)
                ' Same divisor as the team row, so both averages are per game over the whole
                ' season.
                sbFinalOutput.AppendLine("<td>" & iPeriodPoints & " - (" & util.FormatAverage(iPeriodPoints / iGameTotal) & ")</td>")
                iOverallTotal = iOverallTotal + iPeriodPoints
            Next
            'Add overall total
            sbFinalOutput.AppendLine("<td><strong>" & iOverallTotal & " - (" & util.FormatAverage(iOverallTotal / iGameTotal) & ")</strong></td>")
            sbFinalOutput.AppendLine("</table>")
            Return sbFinalOutput
        Catch ex As Exception
            Throw New Exception("clsSeasonToFile.OutputTeamPointsByBreak->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Builds the inline style block from the four color fields: page and cell backgrounds use
    ''' BackgroundColor, headings and header cells HeadColor, header text HeadTextColor and cell
    ''' text TextColor.
    ''' </summary>
    Private Function AddHtmlStyles() As String
        Try
            Dim sStyles As String

            sStyles = "<style type='text/css'>"
            sStyles = sStyles & "body { background-color:" & GetRGB_ColorVals(BackgroundColor) & "; } "
            sStyles = sStyles & "h1, h2, h3, h4, h5 { color:" & GetRGB_ColorVals(HeadColor) & "; } "
            sStyles = sStyles & "th { background-color:" & GetRGB_ColorVals(HeadColor) & "; color:" & GetRGB_ColorVals(HeadTextColor) & "; font-weight:bold; font-size:14px; font-family:Verdana, Sans-Serif; } "
            sStyles = sStyles & "td { background-color:" & GetRGB_ColorVals(BackgroundColor) & "; color:" & GetRGB_ColorVals(TextColor) & "; font-size:12px; font-family:Verdana, Sans-Serif; } "
            sStyles = sStyles & "</style>"
            Return sStyles
        Catch ex As Exception
            Throw New Exception("clsSeasonToFile.AddHtmlStyles->" & ex.Message, ex)
        End Try
    End Function

    Private Function GetRGB_ColorVals(ByVal myColor As Color) As String
        Try
            ' Only the red, green and blue channels are written and alpha is dropped; Color.White
            ' gives rgb(255,255,255).
            Return "rgb(" & myColor.R & "," & myColor.G & "," & myColor.B & ")"
        Catch ex As Exception
            Throw New Exception("clsSeasonToFile.GetRGB_ColorVals->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Writes index.html with one linked row per season summary, in list order. Each element is
    ''' cast to clsIndexOutput by For Each, so the list holds only those records. The heading uses
    ''' team.Team_Name, which only OutputSeasonToHtml loads, so at least one season page is written
    ''' on this instance first.
    ''' </summary>
    Public Sub OutputIndexFile(ByVal saIndexOutput As ArrayList)
        Try
            Dim siOutput As clsIndexOutput
            Dim swOutput As StreamWriter

            'Populate obj
            siOutput = New clsIndexOutput
            'Open output file.
            swOutput = New StreamWriter(sOutDir & "\index.html")
            'Add stuff to html
            swOutput.WriteLine("<html>")
            swOutput.WriteLine("<head><title>Team Results</title></head>")
            swOutput.WriteLine(AddHtmlStyles())
            swOutput.WriteLine("<body>")
            swOutput.WriteLine("<center><h1>" & team.Team_Name & "</h1>")
            swOutput.WriteLine("<table border='1'>")
            swOutput.WriteLine("<tr><th>Season</th><th>Won</th><th>Lost</th><th>Tied</th></tr>")
            For Each siOutput In saIndexOutput
                swOutput.WriteLine("<tr>")
                ' The link target is the bare file name returned by OutputSeasonToHtml, so it
                ' resolves next to index.html.
                swOutput.WriteLine("<td><a href='" & siOutput.HtmlFile & "'>" & siOutput.SeasonName & "</a></td>")
                swOutput.WriteLine("<td align='center'><strong>" & siOutput.Won & "</strong></td>")
                swOutput.WriteLine("<td align='center'><strong>" & siOutput.Lost & "</strong></td>")
                swOutput.WriteLine("<td align='center'><strong>" & siOutput.Tied & "</strong></td>")
                swOutput.WriteLine("</tr>")
            Next
            swOutput.WriteLine("</center>")
            swOutput.WriteLine("</table>")
            swOutput.WriteLine("</body>")
            swOutput.WriteLine("</html>")
            swOutput.Close()
            swOutput.Dispose()
        Catch ex As Exception
            Throw New Exception("clsSeasonToFile.OutputIndexFile->" & ex.Message, ex)
        End Try
    End Sub

#End Region

#Region "Mutators"

    ''' <summary>
    ''' The color setters only store values; AddHtmlStyles reads them each time a page is written.
    ''' </summary>
    Public WriteOnly Property Background_Color() As Color
        Set(ByVal value As Color)
            BackgroundColor = value
        End Set
    End Property

    Public WriteOnly Property Text_Color() As Color
        Set(ByVal value As Color)
            TextColor = value
        End Set
    End Property

    Public WriteOnly Property Header_Color() As Color
        Set(ByVal value As Color)
            HeadColor = value
        End Set
    End Property

    Public WriteOnly Property Header_Text_Color() As Color
        Set(ByVal value As Color)
            HeadTextColor = value
        End Set
    End Property

    ''' <summary>
    ''' Read by both output methods when they build file paths, so it is set before either is
    ''' called.
    ''' </summary>
    Public Property Output_Directory() As String
        Get
            Return sOutDir
        End Get
        Set(ByVal value As String)
            sOutDir = value
        End Set
    End Property

    ''' <summary>
    ''' Read when OutputSeasonToHtml passes it to the games table builder.
    ''' </summary>
    Public WriteOnly Property Include_Comments() As Boolean
        Set(ByVal value As Boolean)
            bIncComments = value
        End Set
    End Property

    Public Property Include_Index() As Boolean
        Get
            Return bIncIndex
        End Get
        Set(ByVal value As Boolean)
            bIncIndex = value
        End Set
    End Property

#End Region

End Class
