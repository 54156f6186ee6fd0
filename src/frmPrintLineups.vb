' Builds and prints a one-page landscape lineup sheet for the single game chosen through Game_ID.
' Load resolves the game, then its season, then its team. The print handler draws a header, each
' period's lineup with unpositioned players listed beside it, out-count and position-count tables
' for the game and the season, and season-average tables for the team's players and for opponents.
' The stats tables are built in two steps: a DataTable of text columns is shaped from the stat
' types, then filled with averages and shot percentages before being drawn as a grid. Helper
' objects, the shared stat object's ID properties and ReportFont are form fields that each step
' reads or resets.
Imports System.Drawing.Printing
''' <summary>
''' Game_ID must be set before the form loads, because every lookup and report section is keyed off
''' the game read in Load.
''' </summary>
Public Class frmPrintLineups

    Private util As clsUtilityLib
    ''' <summary>
    ''' Selected game. The value -1 means none was set, and then Load raises its "No game selected."
    ''' error.
    ''' </summary>
    Private iGameID As Integer
    ''' <summary>
    ''' game, season and team are loaded once in Load, in that order, and every print step reads
    ''' them afterward.
    ''' </summary>
    Private game As clsGames
    Private season As clsSeasons
    Private team As clsTeams
    ''' <summary>
    ''' Set to Arial 8 in Load, then replaced at print time by whatever font lblFont holds, so the
    ''' label is what keeps the user's font choice.
    ''' </summary>
    Private ReportFont As Font
    Private notify As clsNotify
    ''' <summary>
    ''' Shared stats helper. Its Season_ID and Season_Player_ID properties are set by each method
    ''' just before it queries, so results depend on that order.
    ''' </summary>
    Private stat As clsStats

    ''' <summary>
    ''' Header names for the four shooting-percentage columns. SetupTotalsDataTable creates them and
    ''' the total routines write to them by the same names, so both must agree.
    ''' </summary>
    Private Const s1PtPercentColName As String = "FT%"
    Private Const s2PtPercentColName As String = "2pt%"
    Private Const s3PtPercentColName As String = "3pt%"
    Private Const sTotPercentColName As String = "Sh%"

    ''' <summary>
    ''' Stores -1 as the no-game sentinel that Load checks.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iGameID = -1

    End Sub

    Private Sub frmPrintLineups_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Try

            ' The helpers, notify included, are created before the game check so the Catch block
            ' can report the "No game selected." error.
            util = New clsUtilityLib
            game = New clsGames
            season = New clsSeasons
            team = New clsTeams
            notify = New clsNotify
            stat = New clsStats

            If (iGameID = -1) Then Throw New Exception("No game selected.")


            ' The label shows the default report font so the font dialog opens on it.
            ReportFont = New Font("Arial", 8, FontStyle.Regular)
            lblFont.Font = ReportFont

            ' Each lookup feeds the next: the game supplies Season_ID and the season supplies
            ' Team_ID.
            game.Game_ID = iGameID
            game.GetGameForGameID()

            season.Season_ID = game.Season_ID
            season.GetSeasonForSeasonID()

            team.Team_ID = season.Team_ID
            team.GetTeamForID()

            ' Must run after the three lookups, since it only reads their loaded properties.
            Call SetGameInfoOnForm()

        Catch ex As Exception

            ' The error is logged through clsErrorHandler and shown to the user. The form still
            ' opens with whatever had been loaded.
            notify.ErrorNotification("Could not load form.", (New clsErrorHandler).InsertError("frmPrintLineups.frmPrintLineups_Load->" & ex.Message), "Program Error")

        End Try


    End Sub

    ''' <summary>
    ''' Shows on-screen labels for the game the report covers. A failure is rethrown with the method
    ''' name prefixed, so Load's handler logs the chain.
    ''' </summary>
    Private Sub SetGameInfoOnForm()

        Try

            lblTeam.Text = "Team: " & team.Team_Name
            lblGameNum.Text = "Game Number: " & game.Game_Number
            lblSeason.Text = "Season: " & season.Season_Name
            lblPlayedAgainst.Text = "Played Against: " & game.Played_Against

        Catch ex As Exception

            Throw New Exception("frmPrintLineups.SetGameInfoOnForm->" & ex.Message, ex)

        End Try

    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click

        Try

            ' Landscape is set on the document before the preview, so PrintPage lays out against a
            ' landscape page. Showing the preview raises PrintPage to render it.
            PrintDocument1.DefaultPageSettings.Landscape = True
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.ShowDialog()

        Catch ex As Exception

            notify.ErrorNotification("Could not print lineups.", (New clsErrorHandler).InsertError("frmPrintLineups.cmdPrint_Click->" & ex.Message), "Program Error")

        End Try


    End Sub

    ''' <summary>
    ''' Draws the whole report on one page. e.HasMorePages is never set, so nothing continues onto a
    ''' second page. iCurrentY moves down the lineup column on the left, while the count tables
    ''' start at a fixed Y of 50 on the right.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Try

            'Fields for managing where to start the next entity to print
            Dim iCurrentY As Integer = 15 'Define on form the Starting print location
            Dim iBlockNum As Integer
            Dim iPeriod As Integer
            Dim iRowNum As Integer
            Dim iReportFontHeight As Integer
            Dim iEndOfLineupsY As Integer
            Dim iPlayerNum As Integer
            Dim dtblLineup As DataTable
            Dim dtblPlayers As DataTable

            Dim p As clsPlayers
            Dim sPrintLine As String

            'Set Print font to selected font for lblFont
            ReportFont = lblFont.Font

            ' GetHeight returns a Single. Assigning it to an Integer rounds it to a whole number,
            ' which is the step used for every line advance.
            iReportFontHeight = ReportFont.GetHeight(e.Graphics)
            p = New clsPlayers()
            sPrintLine = ""

            'Load lineup data table for each block and print.
            e.Graphics.DrawString("Team: " & team.Team_Name, ReportFont, Brushes.Black, GetXPosOnPrint(1), iCurrentY)
            ' The header uses block positions 1 and 4, so its labels line up with the first and
            ' fourth lineup columns at X 25 and 250.
            e.Graphics.DrawString("Game: " & game.Game_Number & " - " & util.FormatDate(game.Game_Date), ReportFont, Brushes.Black, GetXPosOnPrint(4), iCurrentY)
            iCurrentY += iReportFontHeight
            e.Graphics.DrawString("Season: " & season.Season_Name, ReportFont, Brushes.Black, GetXPosOnPrint(1), iCurrentY)
            e.Graphics.DrawString("Opponent: " & game.Played_Against, ReportFont, Brushes.Black, GetXPosOnPrint(4), iCurrentY)
            ' Two line heights leave a blank line before the separator.
            iCurrentY += iReportFontHeight * 2

            'Line across after header info
            e.Graphics.DrawLine(Pens.Black, 25, iCurrentY, 400, iCurrentY)
            iCurrentY += iReportFontHeight

            'Add a column to Team data table to indicate who has already been positioned.
            p.Season_ID = season.Season_ID
            ' Loaded once for the whole page. The added Boolean Positioned column marks who
            ' appears in the current period. The same table is later passed to the out-count and
            ' player stats tables.
            dtblPlayers = p.GetPlayersForSeasonID(False)
            dtblPlayers.Columns.Add("Positioned", GetType(Boolean))

            'Output Positions by block
            For iPeriod = 1 To season.Number_Of_Periods

                'Update team data table with positioned players.
                Call ClearPositionedColumns(dtblPlayers, "Positioned")
                ' ClearPositionedColumns has just reset every flag, so this period's unpositioned
                ' list reflects only this period's lineup.
                dtblLineup = game.GetPositionsForGameAndPeriod(iPeriod)

                'Report out players currently in position
                For iRowNum = 0 To dtblLineup.Rows.Count - 1

                    'Report player name and add check mark to player in team data table for posined column.
                    iBlockNum = util.DsIntField(dtblLineup, iRowNum, "Block_Num", 0)
                    ' With the checkbox on, each entry reads "Position - Player"; otherwise it is
                    ' just the player name. IIf evaluates both strings either way.
                    sPrintLine = IIf(chkIncPosName.Checked, util.DsStrField(dtblLineup, iRowNum, "Position_Name", False, Nothing) & " - " _
                                     & util.DsStrField(dtblLineup, iRowNum, "Player_Name", False, Nothing), util.DsStrField(dtblLineup, iRowNum, "Player_Name", False, Nothing))

                    ' The block number picks a cell in a five-wide grid. Block 7 lands at X 100,
                    ' one line below the period's top. Block 21 sits at X 175, four lines down.
                    ' Any other number lands at X 400, five lines down.
                    e.Graphics.DrawString(sPrintLine, ReportFont, Brushes.Black, GetXPosOnPrint(iBlockNum), GetYPosOnPrint(iBlockNum, iCurrentY, iReportFontHeight))

                    'Set the Positioned col value for this player
                    Call SetPositionColumnForPlayer(dtblPlayers, util.DsStrField(dtblLineup, iRowNum, "Player_Name", False, Nothing), "Positioned")

                Next

                'Set up Out players column for all that have not been positioned.
                iEndOfLineupsY = iCurrentY
                ' Players not flagged this period are listed in a column at X 400, starting at the
                ' period's top. iEndOfLineupsY advances only for them, so the list can run past
                ' the period's six lines.
                For iPlayerNum = 0 To dtblPlayers.Rows.Count - 1
                    ' Every row holds a Boolean here, because ClearPositionedColumns set all rows
                    ' to False at the start of the period.
                    If dtblPlayers.Rows(iPlayerNum).Item("Positioned") = False Then
                        e.Graphics.DrawString(util.DsStrField(dtblPlayers, iPlayerNum, "Player_Name", False, Nothing), ReportFont, Brushes.Black, 400, iEndOfLineupsY)
                        iEndOfLineupsY += iReportFontHeight
                    End If
                Next

                ' Six line heights cover the Y offsets 0 through 5 from GetYPosOnPrint before the
                ' separator is drawn.
                iCurrentY += (iReportFontHeight * 6)
                e.Graphics.DrawLine(Pens.Black, 25, iCurrentY, 400, iCurrentY)
                iCurrentY += iReportFontHeight

            Next

            'Output positions counts and player stat analysis to right of lineups
            iEndOfLineupsY = iCurrentY
            ' The game and season out-count tables both start at Y 50, side by side at X 550 and
            ' 700. Both list the same player rows, so they end at the same Y, and the second one's
            ' bottom is where the next table starts.
            iCurrentY = OutputOutCountTable(e, dtblPlayers, 50, 550, iReportFontHeight, True)
            iCurrentY = OutputOutCountTable(e, dtblPlayers, 50, 700, iReportFontHeight, False)
            iCurrentY += 25
            ' The position-count tables stack below the out-count tables at X 550, each 25 units
            ' below the one above.
            iCurrentY = OutputPositionCountTable(e, iCurrentY, 550, iReportFontHeight, True)
            iCurrentY += 25
            iCurrentY = OutputPositionCountTable(e, iCurrentY, 550, iReportFontHeight, False)
            ' Player and opponent stats start 25 units below whichever is lower: the end of the
            ' lineup periods or the right-hand tables. For example, lineups ending at 620 and
            ' tables at 540 put the stats at 645.
            iCurrentY = IIf(iEndOfLineupsY > iCurrentY, iEndOfLineupsY, iCurrentY) + 25
            iCurrentY = OutputPlayerStats(e, dtblPlayers, iCurrentY, 50, iReportFontHeight)
            iCurrentY += 25
            iCurrentY = OutputOpponentStats(e, iCurrentY, 50, iReportFontHeight)

        Catch ex As Exception

            ' Any failure in a helper arrives here wrapped with its method name, and is logged and
            ' shown instead of ending the print.
            notify.ErrorNotification("Could not print lineups.", (New clsErrorHandler).InsertError("frmPrintLineups.PrintDocument1_PrintPage->" & ex.Message), "Program Error")


        End Try

    End Sub

    ''' <summary>
    ''' Draws a two-column table of player names and out counts from the game object, for this game
    ''' or for the season. It starts at the given point and returns the Y of its bottom edge so the
    ''' caller can place the next table.
    ''' </summary>
    Private Function OutputOutCountTable(ByRef e As PrintPageEventArgs, ByRef dtblPlayers As DataTable, ByVal iCurrentY As Integer, _
                                         ByVal iCurrentX As Integer, ByVal iReportFontHeight As Integer, ByVal bForGame As Boolean) As Integer

        Try

            Dim iRow As Integer
            Dim iOutCount As Integer
            Dim iPlayerColWidth As Integer = 75
            Dim iOutColWidth As Integer = 25
            Dim rNewRect As Rectangle = Nothing

            ' The frame's top-left corner is recorded before drawing so the frame can enclose the
            ' title. It sits 5 units left of the text as padding.
            rNewRect.X = iCurrentX - 5
            rNewRect.Y = iCurrentY
            e.Graphics.DrawString(IIf(bForGame, "Game Counts", "Season Counts"), ReportFont, Brushes.Black, iCurrentX, iCurrentY)
            ' Rules run from 5 units left of the text to the end of the 75-wide name column plus
            ' the 25-wide count column.
            e.Graphics.DrawLine(Pens.Black, iCurrentX - 5, iCurrentY, iCurrentX + iPlayerColWidth + iOutColWidth, iCurrentY)
            iCurrentY += iReportFontHeight
            ' The title row has no count header; "Out" sits over the count column in the second
            ' row.
            e.Graphics.DrawString("Out", ReportFont, Brushes.Black, iCurrentX + iPlayerColWidth, iCurrentY)
            e.Graphics.DrawLine(Pens.Black, iCurrentX - 5, iCurrentY, iCurrentX + iPlayerColWidth + iOutColWidth, iCurrentY)
            iCurrentY += iReportFontHeight

            'Output players data table
            For iRow = 0 To dtblPlayers.Rows.Count - 1

                'Print Player name and out total
                e.Graphics.DrawString(util.DsStrField(dtblPlayers, iRow, "Player_Name", False, Nothing), ReportFont, Brushes.Black, iCurrentX, iCurrentY)
                If bForGame Then
                    ' Each player row costs one query. Both variants pass the season's period
                    ' count along with Player_ID.
                    iOutCount = game.GetOutCountForGameAndPlayerID(util.DsIntField(dtblPlayers, iRow, "Player_ID", 0), season.Number_Of_Periods)
                Else
                    iOutCount = game.GetOutCountForSeasonAndPlayerID(util.DsIntField(dtblPlayers, iRow, "Player_ID", 0), season.Number_Of_Periods)
                End If
                ' DrawString takes a String, so the Integer count is converted implicitly.
                e.Graphics.DrawString(iOutCount, ReportFont, Brushes.Black, iCurrentX + iPlayerColWidth, iCurrentY)
                e.Graphics.DrawLine(Pens.Black, iCurrentX - 5, iCurrentY, iCurrentX + iPlayerColWidth + iOutColWidth, iCurrentY)
                iCurrentY += iReportFontHeight

            Next

            'Add Rectangles around table.
            rNewRect.Height = iCurrentY - rNewRect.Y
            ' The height spans the title, the header and all player rows. For example, 10 players
            ' at 13-unit lines give 12 rows, 156 units high.
            rNewRect.Width = iCurrentX + iPlayerColWidth + iOutColWidth - rNewRect.X
            e.Graphics.DrawRectangle(Pens.Black, rNewRect)
            ' The vertical divider starts one line below the top so the title row stays undivided.
            e.Graphics.DrawLine(Pens.Black, iCurrentX + iPlayerColWidth, _
                                rNewRect.Y + iReportFontHeight, iCurrentX + iPlayerColWidth, rNewRect.Bottom)

            'Set Y position for next table
            OutputOutCountTable = rNewRect.Bottom

        Catch ex As Exception

            Throw New Exception("frmPrintLineups.OutputOutCountTable->" & ex.Message, ex)

        End Try

    End Function

    ''' <summary>
    ''' Builds the players' season-average table in steps that must run in order. It shapes columns
    ''' from the stat types, adds a zeroed row per player plus a trailing Totals row, fills in
    ''' averages and percentages, then draws the table and returns its bottom Y.
    ''' </summary>
    Private Function OutputPlayerStats(ByRef e As PrintPageEventArgs, ByRef dtblPlayers As DataTable, ByVal iCurrentY As Integer, _
                                       ByVal iCurrentX As Integer, ByVal iReportFontHeight As Integer) As Integer

        Try

            Dim dtblStatTypes As DataTable
            Dim dtblTotals As DataTable

            'Get arrary of Stat Types in the database
            dtblStatTypes = stat.GetStatTypes(True)

            'Set up totals data table with player IDs as first column header plus stat types
            dtblTotals = SetupTotalsDataTable(dtblStatTypes, True)

            'Insert players into rows for totals data table
            Call AddPlayersToTotalsDataTable(dtblTotals, dtblStatTypes, dtblPlayers)

            'Get totals for each player and enter into totals data table
            Call GetPlayerTotals(dtblTotals, dtblStatTypes)

            Return OutputPlayerTotals(e, dtblTotals, dtblStatTypes, iCurrentY, iCurrentX, iReportFontHeight)

        Catch ex As Exception

            Throw New Exception("OutputPlayerStats->" & ex.Message, ex)

        End Try

    End Function

    ''' <summary>
    ''' Same flow as OutputPlayerStats but without the player columns. GetOpponentTotals adds the
    ''' single opponent row itself before filling it.
    ''' </summary>
    Private Function OutputOpponentStats(ByRef e As PrintPageEventArgs, ByVal iCurrentY As Integer, _
                                       ByVal iCurrentX As Integer, ByVal iReportFontHeight As Integer) As Integer

        Try

            Dim dtblStatTypes As DataTable
            Dim dtblTotals As DataTable

            'Get arrary of Stat Types in the database
            dtblStatTypes = stat.GetStatTypes(True)

            'Set up totals data table with opponent as first column header plus stat types
            dtblTotals = SetupTotalsDataTable(dtblStatTypes, False)


            'Get totals for each player and enter into totals data table
            Call GetOpponentTotals(dtblTotals, dtblStatTypes)

            Return OutputOpponentTotals(e, dtblTotals, dtblStatTypes, iCurrentY, iCurrentX, iReportFontHeight)

        Catch ex As Exception

            Throw New Exception("OutputOpponentStats->" & ex.Message, ex)

        End Try

    End Function

    ''' <summary>
    ''' Columns are added by name only, so every column is typed String and the values written later
    ''' are stored as text.
    ''' </summary>
    Private Function SetupTotalsDataTable(ByRef dtblStatTypes As DataTable, ByVal bShowPlayers As Boolean) As DataTable

        Try

            Dim dtblNew As DataTable
            Dim iCol As Integer

            'Add stat categories and player id as the first column.
            dtblNew = New DataTable

            With dtblNew

                ' With players, Season_Player_ID and Player_Name take indexes 0 and 1. That is why
                ' AddPlayersToTotalsDataTable and OutputPlayerTotals start stat values at index 2.
                If bShowPlayers = True Then
                    .Columns.Add("Season_Player_ID")
                    .Columns.Add("Player_Name")
                End If
                For iCol = 0 To dtblStatTypes.Rows.Count - 1
                    ' Each stat type's Display_Name becomes a column header and the key the total
                    ' routines write to. Display names must therefore be distinct, since a
                    ' repeated column name makes Columns.Add throw a DuplicateNameException.
                    .Columns.Add(util.DsStrField(dtblStatTypes, iCol, "Display_Name", False, Nothing))
                Next

                'Add columns for shot percentages.
                .Columns.Add(s1PtPercentColName)
                ' The four percentage columns come after every stat-type column in both the player
                ' and the opponent tables.
                .Columns.Add(s2PtPercentColName)
                .Columns.Add(s3PtPercentColName)
                .Columns.Add(sTotPercentColName)
            End With

            ' The table is returned with no rows; callers add them.
            Return dtblNew

        Catch ex As Exception

            Throw New Exception("SetupTotalsDataTable->" & ex.Message, ex)

        End Try

    End Function

    ''' <summary>
    ''' Adds one row per player in dtblPlayers order, then a final Totals row. GetPlayerTotals finds
    ''' the Totals row by taking the last row, so it must stay last.
    ''' </summary>
    Private Sub AddPlayersToTotalsDataTable(ByRef dtblTotals As DataTable, ByRef dtblStatTypes As DataTable, ByRef dtblPlayers As DataTable)

        Try

            Dim iCol As Integer
            Dim iRow As Integer
            Dim iStatTypeCount As Integer
            Dim sRowValues() As String

            'Get number of stat types
            iStatTypeCount = dtblStatTypes.Rows.Count

            ' ReDim takes the upper bound, so the array holds three more slots than there are stat
            ' types. With 10 stat types that is indexes 0 through 12.
            ReDim sRowValues(2 + iStatTypeCount)

            'Single row for each player. First cell is player id. Then each stat type total, Setting total values to 0.
            For iRow = 0 To dtblPlayers.Rows.Count - 1

                sRowValues(0) = util.DsStrField(dtblPlayers, iRow, "Season_Player_ID", False, Nothing)
                ' The printed name joins Player_Number and Player_Name with " - ".
                sRowValues(1) = util.DsIntField(dtblPlayers, iRow, "Player_Number", 0) & " - " & util.DsStrField(dtblPlayers, iRow, "Player_Name", False, Nothing)
                For iCol = 1 To iStatTypeCount
                    ' Indexes 2 through n+1 line up with the stat-type columns and start at 0.
                    sRowValues(iCol + 1) = 0
                Next
                dtblTotals.Rows.Add(sRowValues)
            Next

            'Add row for totals. First cell is -1. Other cells Are totals.
            sRowValues(0) = -1
            ' The Totals row carries -1 as its Season_Player_ID and "Totals" as its name. It
            ' reuses the array with zeroed stat slots, which serve as the running sums
            ' GetPlayerTotals adds into.
            sRowValues(1) = "Totals"
            For iCol = 1 To iStatTypeCount
                sRowValues(iCol + 1) = 0
            Next
            dtblTotals.Rows.Add(sRowValues)

        Catch ex As Exception

            Throw New Exception("AddPlayersToTotalsDataTable->" & ex.Message, ex)

        End Try


    End Sub

    ''' <summary>
    ''' Fills each player row with per-game averages and shooting percentages, then turns the
    ''' accumulated Totals row into team averages. Every row before the last is a player; the last
    ''' is the Totals row.
    ''' </summary>
    Private Sub GetPlayerTotals(ByRef dtblTotals As DataTable, ByRef dtblStatTypes As DataTable)

        Try
            Dim iRow As Integer
            Dim iCol As Integer
            Dim iSeasonPlayerID As Integer
            Dim iTotalRow As Integer
            Dim iStatTotal As Integer
            Dim sStatType As String
            Dim sStatDisplayName As String
            Dim dAveCount As Double

            Dim d1PtPercent As Double
            Dim d2ptPercent As Double
            Dim d3ptPercent As Double
            Dim dTotPercent As Double

            'Cycle across players in Totals Data table
            iTotalRow = dtblTotals.Rows.Count - 1
            ' Stops one row short of the end, so the Totals row, whose ID is -1, is never queried
            ' as a player.
            For iRow = 0 To dtblTotals.Rows.Count - 2

                'Set the season player id in the stats object
                iSeasonPlayerID = util.DsIntField(dtblTotals, iRow, "Season_Player_ID", 0)
                ' The total queries below filter on the stat object's Season_Player_ID, so it must
                ' be set before the inner loop.
                stat.Season_Player_ID = iSeasonPlayerID

                'Cycle accross stat types
                For iCol = 0 To dtblStatTypes.Rows.Count - 1

                    'Get stat total for player and the stat type for the given games
                    sStatType = util.DsStrField(dtblStatTypes, iCol, "Stat_Type", False, Nothing)
                    ' Each player and stat type costs one query, and GetPlayerShotPercentage adds
                    ' six more per player.
                    iStatTotal = stat.GetStatTotalForSeasonPlayerAndGames(sStatType, game.Game_Number)

                    'Format stat total to one decimal point
                    dAveCount = iStatTotal / (game.Game_Number - 1)
                    ' The total is divided by one less than the current game number, and / yields
                    ' a Double. In game 5, a stat total of 12 averages 12 / 4 = 3.0.
                    sStatDisplayName = util.DsStrField(dtblStatTypes, iCol, "Display_Name", False, Nothing)
                    ' util.FormatAverage writes the average into the player's cell. The raw total,
                    ' not the average, is then added into the same column of the Totals row.
                    dtblTotals.Rows(iRow).Item(sStatDisplayName) = util.FormatAverage(dAveCount)

                    'Totals row.
                    dtblTotals.Rows(iTotalRow).Item(sStatDisplayName) += iStatTotal

                Next

                'Get shot percentages for each player and put in data table
                Call GetPlayerShotPercentage(iSeasonPlayerID, d1PtPercent, d2ptPercent, d3ptPercent, dTotPercent)
                ' A percentage of zero, or NaN from zero attempts, fails the > 0 test and is
                ' written as the literal "0.0%". Otherwise FormatPercent shows one decimal, so 0.4
                ' becomes "40.0%".
                dtblTotals.Rows(iRow).Item(s1PtPercentColName) = IIf(d1PtPercent > 0, FormatPercent(d1PtPercent, 1, TriState.True), "0.0%")
                dtblTotals.Rows(iRow).Item(s2PtPercentColName) = IIf(d2ptPercent > 0, FormatPercent(d2ptPercent, 1, TriState.True), "0.0%")
                dtblTotals.Rows(iRow).Item(s3PtPercentColName) = IIf(d3ptPercent > 0, FormatPercent(d3ptPercent, 1, TriState.True), "0.0%")
                dtblTotals.Rows(iRow).Item(sTotPercentColName) = IIf(dTotPercent > 0, FormatPercent(dTotPercent, 1, TriState.True), "0.0%")

            Next

            'Calculate average for team totals for each stat type
            For iCol = 0 To dtblStatTypes.Rows.Count - 1

                sStatDisplayName = util.DsStrField(dtblStatTypes, iCol, "Display_Name", False, Nothing)
                ' By now the Totals row holds raw sums across players. For example, 10 and 14
                ' summed to 24 becomes 24 / 4 = 6.0 in game 5, replacing the sum in place.
                iStatTotal = util.DsIntField(dtblTotals, iTotalRow, sStatDisplayName, 0)

                dAveCount = iStatTotal / (game.Game_Number - 1)
                dtblTotals.Rows(iTotalRow).Item(sStatDisplayName) = util.FormatAverage(dAveCount)

            Next


            'Calculate Shooting percentages for total team
            Call GetTeamShotPercentage(True, d1PtPercent, d2ptPercent, d3ptPercent, dTotPercent)
            ' Team shooting comes from season-wide queries for our side (True), not from adding up
            ' the player rows.
            dtblTotals.Rows(iTotalRow).Item(s1PtPercentColName) = IIf(d1PtPercent > 0, FormatPercent(d1PtPercent, 1, TriState.True), "0.0%")
            dtblTotals.Rows(iTotalRow).Item(s2PtPercentColName) = IIf(d2ptPercent > 0, FormatPercent(d2ptPercent, 1, TriState.True), "0.0%")
            dtblTotals.Rows(iTotalRow).Item(s3PtPercentColName) = IIf(d3ptPercent > 0, FormatPercent(d3ptPercent, 1, TriState.True), "0.0%")
            dtblTotals.Rows(iTotalRow).Item(sTotPercentColName) = IIf(dTotPercent > 0, FormatPercent(dTotPercent, 1, TriState.True), "0.0%")

        Catch ex As Exception

            Throw New Exception("GetPlayerTotals->" & ex.Message, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Draws the totals as a grid: a 100-wide name column, then one 50-wide column per value from
    ''' index 2 on, with one row per player plus Totals. Returns the frame's bottom Y.
    ''' </summary>
    Private Function OutputPlayerTotals(ByRef e As PrintPageEventArgs, ByRef dtblPlayerTotals As DataTable, ByRef dtblStatTypes As DataTable, _
                                        ByVal iCurrentY As Integer, ByVal iCurrentX As Integer, ByVal iReportFontHeight As Integer) As Integer

        Try
            Dim rNewRect As Rectangle = Nothing
            Dim iPlayerColWidth As Integer = 100
            Dim iColWidth As Integer = 50
            Dim iRow As Integer
            Dim iCol As Integer
            Const iMargin As Integer = 5
            Dim iCellMargin As Integer = 30
            Dim iCols As Integer
            Dim iPrintX As Integer

            ' The rule and frame width use every column times 50, the ID and name columns
            ' included. For example, 10 stat types give 16 columns and an 800-wide frame.
            iCols = dtblPlayerTotals.Columns.Count

            'Output titles
            iPrintX = iCurrentX
            rNewRect.X = iPrintX - iMargin
            rNewRect.Y = iCurrentY
            ' The title and its row sit inside the frame, whose top is recorded just above.
            e.Graphics.DrawString("Season Averages", ReportFont, Brushes.Black, iPrintX, iCurrentY)
            iCurrentY += iReportFontHeight
            e.Graphics.DrawLine(Pens.Black, iCurrentX - iMargin, iCurrentY, iCurrentX + iColWidth * iCols, iCurrentY)
            iPrintX += iPlayerColWidth
            ' Headers skip indexes 0 and 1: the ID is not printed and the name column has no
            ' header text.
            For iCol = 2 To dtblPlayerTotals.Columns.Count - 1
                e.Graphics.DrawString(dtblPlayerTotals.Columns(iCol).ColumnName.ToString, ReportFont, Brushes.Black, iPrintX, iCurrentY)
                e.Graphics.DrawLine(Pens.Black, iCurrentX - iMargin, iCurrentY, iCurrentX + iColWidth * iCols, iCurrentY)
                iPrintX += iColWidth
            Next
            iCurrentY += iReportFontHeight

            'Output players data table
            For iRow = 0 To dtblPlayerTotals.Rows.Count - 1

                'Print Player name 
                iPrintX = iCurrentX
                e.Graphics.DrawString(util.DsStrField(dtblPlayerTotals, iRow, "Player_Name", False, Nothing), ReportFont, Brushes.Black, iPrintX, iCurrentY)
                iPrintX += iPlayerColWidth

                'Print stat averages
                For iCol = 2 To dtblPlayerTotals.Columns.Count - 1
                    ' Cells are read by column index, with "0" passed as the fallback value.
                    e.Graphics.DrawString(util.DsStrField(dtblPlayerTotals, iRow, iCol, False, "0"), ReportFont, Brushes.Black, iPrintX, iCurrentY)
                    e.Graphics.DrawLine(Pens.Black, iCurrentX - iMargin, iCurrentY, iCurrentX + iColWidth * iCols, iCurrentY)
                    iPrintX += iColWidth
                Next
                iCurrentY += iReportFontHeight

            Next

            'Add Rectangles around table.
            rNewRect.Height = iCurrentY - rNewRect.Y
            rNewRect.Width = iCurrentX + iColWidth * iCols - rNewRect.X
            e.Graphics.DrawRectangle(Pens.Black, rNewRect)

            'Draw line for columns of table.
            iPrintX = iCurrentX
            For iCol = 2 To dtblPlayerTotals.Columns.Count - 1
                ' Dividers start one line below the top, leaving the title row undivided.
                e.Graphics.DrawLine(Pens.Black, iPrintX + (iCol * iColWidth), rNewRect.Y + iReportFontHeight, iPrintX + iColWidth * iCol, rNewRect.Bottom)
            Next

            'Return Byotom of output table
            OutputPlayerTotals = rNewRect.Bottom

        Catch ex As Exception

            Throw New Exception("frmPrintLineups.OutputPlayerTotals->" & ex.Message, ex)

        End Try


    End Function

    ''' <summary>
    ''' Returns, through its ByRef arguments, the player's ratio of makes to attempts for 1-, 2- and
    ''' 3-point shots and a combined ratio. Each count is queried with the current game number.
    ''' </summary>
    Private Sub GetPlayerShotPercentage(ByVal iSeasonPlayerID As Integer, ByRef d1PtPercent As Double, ByRef d2ptPercent As Double, ByRef d3ptPercent As Double, ByRef dTotPercent As Double)

        Try
            Dim iShotCount As Integer
            Dim iMakesCount As Integer
            Dim iTotShotCount As Integer = 0
            Dim iTotMakeCount As Integer = 0

            'Update season players id in stat record
            stat.Season_Player_ID = iSeasonPlayerID

            'Calc shot and make counts for free throws
            iShotCount = stat.GetStatTotalForSeasonPlayerAndGames(clsScorekeeper.StatField.shots1.ToString, game.Game_Number)
            iMakesCount = stat.GetStatTotalForSeasonPlayerAndGames(clsScorekeeper.StatField.makes1.ToString, game.Game_Number)
            ' IIf evaluates both branches, so the division always runs. Integer / Integer yields a
            ' Double, so zero attempts gives NaN rather than an error, and more makes than
            ' attempts yields 0.
            d1PtPercent = IIf(iShotCount >= iMakesCount, iMakesCount / iShotCount, 0)

            'Cacl shot and make counts for 2 point shots
            iShotCount = stat.GetStatTotalForSeasonPlayerAndGames(clsScorekeeper.StatField.shots2.ToString, game.Game_Number)
            iMakesCount = stat.GetStatTotalForSeasonPlayerAndGames(clsScorekeeper.StatField.makes2.ToString, game.Game_Number)
            d2ptPercent = IIf(iShotCount >= iMakesCount, iMakesCount / iShotCount, 0)
            ' Only 2- and 3-point counts feed the combined figure; free throws are left out. For
            ' example, 5 of 10 twos and 1 of 4 threes give 6 / 14, about 42.9%.
            iTotShotCount += iShotCount
            iTotMakeCount += iMakesCount

            'Cacl shot and make counts for 3 point shots
            iShotCount = stat.GetStatTotalForSeasonPlayerAndGames(clsScorekeeper.StatField.shots3.ToString, game.Game_Number)
            iMakesCount = stat.GetStatTotalForSeasonPlayerAndGames(clsScorekeeper.StatField.makes3.ToString, game.Game_Number)
            d3ptPercent = IIf(iShotCount >= iMakesCount, iMakesCount / iShotCount, 0)
            iTotShotCount += iShotCount
            iTotMakeCount += iMakesCount

            'Calc overall shooting percentage.
            dTotPercent = IIf(iTotShotCount >= iTotMakeCount, iTotMakeCount / iTotShotCount, 0)

        Catch ex As Exception

            Throw New Exception("GetPlayerShotPercentage->" & ex.Message, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Same ratios as GetPlayerShotPercentage, summed over the season for the side chosen by
    ''' bIsOurTeam: True feeds the team Totals row and False the opponent row.
    ''' </summary>
    Private Sub GetTeamShotPercentage(ByVal bIsOurTeam As Boolean, ByRef d1PtPercent As Double, ByRef d2ptPercent As Double, ByRef d3ptPercent As Double, ByRef dTotPercent As Double)

        Try
            Dim iShotCount As Integer
            Dim iMakesCount As Integer
            Dim iTotShotCount As Integer = 0
            Dim iTotMakeCount As Integer = 0

            'Update season object id in stat record
            stat.Season_ID = game.Season_ID

            'Calc shot and make counts for free throws
            iShotCount = stat.GetStatTotalForSeasonAndGames(clsScorekeeper.StatField.shots1.ToString, game.Game_Number, bIsOurTeam)
            ' Each query uses the Season_ID set on the shared stat object just above, plus the
            ' side flag.
            iMakesCount = stat.GetStatTotalForSeasonAndGames(clsScorekeeper.StatField.makes1.ToString, game.Game_Number, bIsOurTeam)
            d1PtPercent = IIf(iShotCount >= iMakesCount, iMakesCount / iShotCount, 0)

            'Cacl shot and make counts for 2 point shots
            iShotCount = stat.GetStatTotalForSeasonAndGames(clsScorekeeper.StatField.shots2.ToString, game.Game_Number, bIsOurTeam)
            iMakesCount = stat.GetStatTotalForSeasonAndGames(clsScorekeeper.StatField.makes2.ToString, game.Game_Number, bIsOurTeam)
            d2ptPercent = IIf(iShotCount >= iMakesCount, iMakesCount / iShotCount, 0)
            iTotShotCount += iShotCount
            iTotMakeCount += iMakesCount

            'Cacl shot and make counts for 3 point shots
            iShotCount = stat.GetStatTotalForSeasonAndGames(clsScorekeeper.StatField.shots3.ToString, game.Game_Number, bIsOurTeam)
            iMakesCount = stat.GetStatTotalForSeasonAndGames(clsScorekeeper.StatField.makes3.ToString, game.Game_Number, bIsOurTeam)
            d3ptPercent = IIf(iShotCount >= iMakesCount, iMakesCount / iShotCount, 0)
            iTotShotCount += iShotCount
            iTotMakeCount += iMakesCount

            'Calc overall shooting percentage.
            dTotPercent = IIf(iTotShotCount >= iTotMakeCount, iTotMakeCount / iTotShotCount, 0)

        Catch ex As Exception

            Throw New Exception("GetTeamShotPercentage->" & ex.Message, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Fills the single opponent row with per-game averages from season queries for the opposing
    ''' side (False), plus the opposing shooting percentages.
    ''' </summary>
    Private Sub GetOpponentTotals(ByRef dtblTotals As DataTable, ByRef dtblStatTypes As DataTable)

        Try
            Dim iCol As Integer
            Dim iStatTotal As Integer
            Dim sStatType As String
            Dim sStatDisplayName As String
            Dim dAveCount As Double

            Dim d1PtPercent As Double
            Dim d2ptPercent As Double
            Dim d3ptPercent As Double
            Dim dTotPercent As Double

            'Set stat season id to season from game object
            stat.Season_ID = game.Season_ID

            'Add row for opponent stats.
            Call AddOppRowToTotalsDataTable(dtblTotals, dtblStatTypes)

            'Cycle accross stat types
            For iCol = 0 To dtblStatTypes.Rows.Count - 1

                'Get stat total for player and the stat type for the given games
                sStatType = util.DsStrField(dtblStatTypes, iCol, "Stat_Type", False, Nothing)
                ' Opponent totals use the same divisor as player totals, total over game number
                ' minus one. For example, 30 in game 5 gives 30 / 4 = 7.5.
                iStatTotal = stat.GetStatTotalForSeasonAndGames(sStatType, game.Game_Number, False)

                'Format stat total to one decimal point
                dAveCount = iStatTotal / (game.Game_Number - 1)
                sStatDisplayName = util.DsStrField(dtblStatTypes, iCol, "Display_Name", False, Nothing)
                ' Row 0 is the only row, added by AddOppRowToTotalsDataTable earlier in this
                ' method, so that call must come before this loop.
                dtblTotals.Rows(0).Item(sStatDisplayName) = util.FormatAverage(dAveCount)

            Next

            'Get shot percentages for each player and put in data table
            Call GetTeamShotPercentage(False, d1PtPercent, d2ptPercent, d3ptPercent, dTotPercent)
            dtblTotals.Rows(0).Item(s1PtPercentColName) = IIf(d1PtPercent > 0, FormatPercent(d1PtPercent, 1, TriState.True), "0.0%")
            dtblTotals.Rows(0).Item(s2PtPercentColName) = IIf(d2ptPercent > 0, FormatPercent(d2ptPercent, 1, TriState.True), "0.0%")
            dtblTotals.Rows(0).Item(s3PtPercentColName) = IIf(d3ptPercent > 0, FormatPercent(d3ptPercent, 1, TriState.True), "0.0%")
            dtblTotals.Rows(0).Item(sTotPercentColName) = IIf(dTotPercent > 0, FormatPercent(dTotPercent, 1, TriState.True), "0.0%")

        Catch ex As Exception

            Throw New Exception("GetOpponentTotals->" & ex.Message, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Adds one row whose leading slots are set to 0. In the opponent table these slots match the
    ''' stat-type columns, which start at index 0.
    ''' </summary>
    Private Sub AddOppRowToTotalsDataTable(ByRef dtblTotals As DataTable, ByRef dtblStatTypes As DataTable)


        Try

            Dim iColCount As Integer
            Dim sRowValues() As String
            Dim iCol As Integer

            'Setup empty row for opponent stats.
            iColCount = dtblStatTypes.Rows.Count()
            ' ReDim's bound is the stat-type count, so with n types the array has n+1 slots and
            ' the loop zeroes slots 0 through n-1.
            ReDim sRowValues(iColCount)
            For iCol = 0 To dtblStatTypes.Rows.Count - 1
                sRowValues(iCol) = 0
            Next
            dtblTotals.Rows.Add(sRowValues)

        Catch ex As Exception

            Throw New Exception("AddOppRowToTotalsDataTable->" & ex.Message, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Draws the one-row opponent table: a header with every column name, then row 0's values, each
    ''' 50 units apart, boxed and divided. Returns the frame's bottom Y.
    ''' </summary>
    Private Function OutputOpponentTotals(ByRef e As PrintPageEventArgs, ByRef dtblTotals As DataTable, ByRef dtblStatTypes As DataTable, _
                                          ByVal iCurrentY As Integer, ByVal iCurrentX As Integer, ByVal iReportFontHeight As Integer) As Integer

        Try
            Dim rNewRect As Rectangle = Nothing
            Dim iColWidth As Integer = 100
            Dim iColMargin As Integer = 50
            Dim iCellWidth As Integer = 30
            Dim iCol As Integer
            Const iMargin As Integer = 5
            Dim iCols As Integer
            Dim iPrintX As Integer

            ' The width is the column count times 50. For example, 10 stat types plus 4
            ' percentages give 14 columns and a 700-wide frame.
            iCols = dtblTotals.Columns.Count

            'Output titles
            iPrintX = iCurrentX
            rNewRect.X = iPrintX - iMargin
            rNewRect.Y = iCurrentY
            ' Unlike the player table, every column here has a header, since there are no ID or
            ' name columns.
            e.Graphics.DrawString("Season Averages (Opponents)", ReportFont, Brushes.Black, iPrintX, iCurrentY)
            iCurrentY += iReportFontHeight
            For iCol = 0 To dtblTotals.Columns.Count - 1
                e.Graphics.DrawString(dtblTotals.Columns(iCol).ColumnName.ToString, ReportFont, Brushes.Black, iPrintX, iCurrentY)
                e.Graphics.DrawLine(Pens.Black, iCurrentX - iMargin, iCurrentY, iCurrentX + iColMargin * iCols, iCurrentY)
                iPrintX += iColMargin
            Next
            iCurrentY += iReportFontHeight

            'Output opponent stats
            iPrintX = iCurrentX
            For iCol = 0 To dtblTotals.Columns.Count - 1
                ' Only row 0 is read, with "0" as the fallback for empty cells.
                e.Graphics.DrawString(util.DsStrField(dtblTotals, 0, iCol, False, "0"), ReportFont, Brushes.Black, iPrintX, iCurrentY)
                e.Graphics.DrawLine(Pens.Black, iCurrentX - iMargin, iCurrentY, iCurrentX + iColMargin * iCols, iCurrentY)
                iPrintX += iColMargin
            Next
            iCurrentY += iReportFontHeight

            'Add Rectangles around table.
            rNewRect.Height = iCurrentY - rNewRect.Y
            rNewRect.Width = iCurrentX + iColMargin * iCols - rNewRect.X
            e.Graphics.DrawRectangle(Pens.Black, rNewRect)

            'Draw line for columns of table.
            iPrintX = iCurrentX
            For iCol = 0 To dtblTotals.Columns.Count - 1
                ' Dividers begin one line below the top, so the title spans the full width.
                e.Graphics.DrawLine(Pens.Black, iPrintX + (iCol * iColMargin), rNewRect.Y + iReportFontHeight, iPrintX + iColMargin * iCol, rNewRect.Bottom)
            Next

            'Return Byotom of output table
            OutputOpponentTotals = rNewRect.Bottom

        Catch ex As Exception

            Throw New Exception("frmPrintLineups.OutputOpponentTotals->" & ex.Message, ex)

        End Try


    End Function

    ''' <summary>
    ''' Draws a table of how many times each player held each position, plus an Out count, for this
    ''' game or for the season. Returns the bottom Y so the next table can stack below it.
    ''' </summary>
    Private Function OutputPositionCountTable(ByRef e As PrintPageEventArgs, ByVal iCurrentY As Integer, _
                                              ByVal iCurrentX As Integer, ByVal iReportFontHeight As Integer, ByVal bForGame As Boolean) As Integer
        Try
            Dim iCol As Integer
            Dim iRow As Integer
            Dim iColWidth As Integer = 75
            Dim iFirstColWidth As Integer = 30
            Dim dtblPlayerPos As DataTable
            Dim iTotalWidth As Integer
            Dim iPeriodCounts As Integer
            Dim skUtil As clsScoreKeepUtilLib
            Dim rNewRect As Rectangle = Nothing

            skUtil = New clsScoreKeepUtilLib

            ' GetBreakCount supplies every player's starting Out value; each appearance found in
            ' GetPlayerPositionCount subtracts from it.
            iPeriodCounts = skUtil.GetBreakCount(season.Season_ID, bForGame)

            'Build Empty Data Table so columns can widen for position names.
            dtblPlayerPos = BuildPlayerPositionDataTable(iPeriodCounts)

            rNewRect.X = iCurrentX - 5
            rNewRect.Y = iCurrentY

            'Fill Data Table with player position count
            Call GetPlayerPositionCount(dtblPlayerPos, bForGame)
            ' The width is 75 per column after the first, plus 30. For example, 4 positions give 6
            ' columns: 75 * 5 + 30 = 405.
            iTotalWidth = (iColWidth * (dtblPlayerPos.Columns.Count - 1)) + iFirstColWidth

            'Output titles
            e.Graphics.DrawString(IIf(bForGame, "Game Counts", "Season Counts"), ReportFont, Brushes.Black, iCurrentX, iCurrentY)
            e.Graphics.DrawLine(Pens.Black, iCurrentX - 5, iCurrentY, iCurrentX + iTotalWidth, iCurrentY)
            iCurrentY += iReportFontHeight
            ' Header text starts at column 1, so the name column has no header.
            For iCol = 1 To dtblPlayerPos.Columns.Count - 1
                e.Graphics.DrawString(dtblPlayerPos.Columns(iCol).ColumnName, ReportFont, Brushes.Black, iCurrentX + (iCol * iColWidth), iCurrentY)
            Next
            e.Graphics.DrawLine(Pens.Black, iCurrentX - 5, iCurrentY, iCurrentX + iTotalWidth, iCurrentY)
            iCurrentY += iReportFontHeight

            'Output players
            For iRow = 0 To dtblPlayerPos.Rows.Count - 1
                For iCol = 0 To dtblPlayerPos.Columns.Count - 1
                    ' Every column, the name included, is placed at X plus its index times 75,
                    ' with Nothing as the fallback value.
                    e.Graphics.DrawString(util.DsStrField(dtblPlayerPos, iRow, iCol, False, Nothing), _
                                          ReportFont, Brushes.Black, iCurrentX + (iCol * iColWidth), iCurrentY)
                Next
                e.Graphics.DrawLine(Pens.Black, iCurrentX - 5, iCurrentY, iCurrentX + iTotalWidth, iCurrentY)
                iCurrentY += iReportFontHeight
            Next

            'Add Rectangles around table.
            rNewRect.Height = iCurrentY - rNewRect.Y
            rNewRect.Width = iCurrentX + iTotalWidth - rNewRect.X
            e.Graphics.DrawRectangle(Pens.Black, rNewRect)

            'Draw line for columns of table.
            For iCol = 1 To dtblPlayerPos.Columns.Count - 1
                ' Column dividers start one line below the top, leaving the title row undivided.
                e.Graphics.DrawLine(Pens.Black, iCurrentX + (iCol * iColWidth), rNewRect.Y + iReportFontHeight, iCurrentX + (iCol * iColWidth), rNewRect.Bottom)
            Next

            'Return Byotom of output table
            OutputPositionCountTable = rNewRect.Bottom

        Catch ex As Exception

            Throw New Exception("OutputPositionCountTable->" & ex.Message, ex)

        End Try

    End Function

    ''' <summary>
    ''' Builds the empty position grid: Player_Name, one Integer column per season position in query
    ''' order, then Out. It adds one row per season player, with Out set to iPeriodCount and the
    ''' position cells left as DBNull.
    ''' </summary>
    Private Function BuildPlayerPositionDataTable(ByVal iPeriodCount As Integer) As DataTable

        Try
            Dim dtblNew As DataTable = Nothing
            Dim dcFieldDef As DataColumn = Nothing
            Dim drowPlayer As DataRow = Nothing
            Dim dtblPositions As DataTable
            Dim dtblPlayers As DataTable
            Dim iRowNum As Integer
            Dim spos As clsPositions
            Dim p As clsPlayers
            Dim sOutColumnName As String

            'Data Table to load with players and positions
            dtblNew = New DataTable
            dcFieldDef = New DataColumn

            'For put name of column that contains out value
            sOutColumnName = "Out"

            'Create Name column
            dcFieldDef = New DataColumn("Player_Name", GetType(String))
            dtblNew.Columns.Add(dcFieldDef)

            'Add column for each position type. Store position name.
            dtblPositions = New DataTable
            spos = New clsPositions
            dtblPositions = spos.GetPositionsForSeasonID(season.Season_ID)

            For iRowNum = 0 To dtblPositions.Rows.Count - 1
                ' A position without a name gets its row index as the column name. Position names
                ' must differ from each other and from Player_Name and Out, because a repeated
                ' column name makes Columns.Add throw.
                dcFieldDef = New DataColumn(util.DsStrField(dtblPositions, iRowNum, "Position_Name", False, CStr(iRowNum)), GetType(Integer))
                dtblNew.Columns.Add(dcFieldDef)
            Next

            'Create Out column for periods not in a lineup
            dcFieldDef = New DataColumn(sOutColumnName, GetType(Integer))
            dtblNew.Columns.Add(dcFieldDef)

            'Create row for each player.
            dtblPlayers = New DataTable
            p = New clsPlayers
            p.Season_ID = season.Season_ID
            dtblPlayers = p.GetPlayersForSeasonID(False)

            For iRowNum = 0 To dtblPlayers.Rows.Count - 1
                drowPlayer = dtblNew.NewRow
                drowPlayer("Player_Name") = util.DsStrField(dtblPlayers, iRowNum, "Player_Name", False, Nothing)
                ' Out starts at the full count and drops by one per recorded appearance. For
                ' example, 8 with 3 appearances ends at 5.
                drowPlayer.Item(sOutColumnName) = iPeriodCount
                dtblNew.Rows.Add(drowPlayer)
            Next

            'Return Newly loaded schema
            BuildPlayerPositionDataTable = dtblNew

        Catch ex As Exception

            Throw New Exception("BuildPlayerPositionDataTable->" & ex.Message, ex)

        End Try

    End Function

    ''' <summary>
    ''' Loads one row per recorded player-position assignment, for the whole season or for this
    ''' form's game, and tallies each one into the grid with AddPlayerToPosition.
    ''' </summary>
    Private Sub GetPlayerPositionCount(ByRef dtblPlayerPos As DataTable, ByVal bForGame As Boolean)

        Try
            Dim dtblPlayerCounts As DataTable
            Dim iRowNum As Integer
            Dim ppos As clsPlayerPositions

            dtblPlayerCounts = New DataTable
            ppos = New clsPlayerPositions

            If bForGame = False Then
                'Get player position counts for season
                dtblPlayerCounts = ppos.GetPlayerPositionsForSeasonID(season.Season_ID)
            Else
                'Get player position counts for game
                ppos.Game_ID = iGameID
                ' The game path sets Game_ID on the positions object first, because
                ' GetPlayerPositionsForGame takes no argument.
                dtblPlayerCounts = ppos.GetPlayerPositionsForGame()
            End If

            'Traverse row by row and increment row counts
            For iRowNum = 0 To dtblPlayerCounts.Rows.Count - 1
                ' Assignments are matched by name, both for the player row and for the position
                ' column.
                Call AddPlayerToPosition(util.DsStrField(dtblPlayerCounts, iRowNum, "Player_Name", False, Nothing), util.DsStrField(dtblPlayerCounts, iRowNum, "Position_Name", False, Nothing), dtblPlayerPos)
            Next

        Catch ex As Exception

            Throw New Exception("GetPlayerPositionCount->" & ex.Message, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Updates every row whose name matches, so two players sharing a name both get the count. The
    ''' position column is looked up by name; if no column has that name, the Item assignment
    ''' throws, and the error passes up to the print handler.
    ''' </summary>
    Private Sub AddPlayerToPosition(ByVal sPlayerName As String, ByVal sPositionName As String, ByRef dtblPlayerPos As DataTable)

        Try
            Dim iRowNum As Integer
            Dim iPosCount As Integer
            Dim iOutCount As Integer
            Dim sOutColName As String

            'Init variables
            iPosCount = 0
            iOutCount = 0
            sOutColName = "Out"

            'Find player then add to position count and reduce out count.
            For iRowNum = 0 To dtblPlayerPos.Rows.Count - 1
                If util.DsStrField(dtblPlayerPos, iRowNum, "Player_Name", False, Nothing) = sPlayerName Then
                    'Player found so increment position count
                    iPosCount = util.DsIntField(dtblPlayerPos, iRowNum, sPositionName, 0)
                    iPosCount += 1
                    dtblPlayerPos.Rows(iRowNum).Item(sPositionName) = iPosCount

                    'Decriment out count
                    iOutCount = util.DsIntField(dtblPlayerPos, iRowNum, sOutColName, season.Number_Of_Periods)
                    ' Out stops at 0, so more appearances than periods leave it at 0. An empty Out
                    ' would start from the season's period count.
                    If iOutCount > 0 Then iOutCount -= 1
                    dtblPlayerPos.Rows(iRowNum).Item(sOutColName) = iOutCount
                End If
            Next



        Catch ex As Exception

            Throw New Exception("AddPlayerToPosition->" & ex.Message, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Maps a block number to one of five columns 75 units apart, X 25 through 325, with blocks 1
    ''' to 20 cycling across them. Block 21 goes to 175, and any other value, 0 included, goes to
    ''' 400.
    ''' </summary>
    Private Function GetXPosOnPrint(ByVal iBlockNum As Integer) As Integer

        Try

            Select Case iBlockNum
                Case 1, 6, 11, 16
                    Return 25
                Case 2, 7, 12, 17
                    Return 100
                Case 3, 8, 13, 18, 21
                    Return 175
                Case 4, 9, 14, 19
                    Return 250
                Case 5, 10, 15, 20
                    Return 325
                Case Else
                    Return 400
            End Select
        Catch ex As Exception

            Throw New Exception("frmPrintLineups.GetXPosOnPrint->" & ex.Message, ex)

        End Try

    End Function

    ''' <summary>
    ''' Maps blocks 1-5, 6-10, 11-15 and 16-20 to rows 0 through 3 below iCurrentY, block 21 to row
    ''' 4, and any other number to row 5. For example, block 14 with 13-unit lines gives iCurrentY +
    ''' 26.
    ''' </summary>
    Private Function GetYPosOnPrint(ByVal iBlockNum As Integer, ByVal iCurrentY As Integer, ByVal iFontHeight As Integer) As Integer

        Try

            Select Case iBlockNum
                Case 1, 2, 3, 4, 5
                    Return iCurrentY
                Case 6, 7, 8, 9, 10
                    Return iCurrentY + iFontHeight
                Case 11, 12, 13, 14, 15
                    Return iCurrentY + (iFontHeight * 2)
                Case 16, 17, 18, 19, 20
                    Return iCurrentY + (iFontHeight * 3)
                Case 21
                    Return iCurrentY + (iFontHeight * 4)
                Case Else
                    Return iCurrentY + (iFontHeight * 5)
            End Select
        Catch ex As Exception

            Throw New Exception("frmPrintLineups.GetYPosOnPrint->" & ex.Message, ex)

        End Try

    End Function

    ''' <summary>
    ''' Writes False into every row's flag column. The print handler calls it at the start of each
    ''' period, so flags from earlier periods don't carry over and the new column holds no DBNull
    ''' when compared.
    ''' </summary>
    Private Sub ClearPositionedColumns(ByRef dtbl As DataTable, ByVal sColumnName As String)

        Try
            Dim iRow As Integer

            For iRow = 0 To dtbl.Rows.Count - 1
                dtbl.Rows(iRow).Item(sColumnName) = False
            Next

        Catch ex As Exception

            Throw New Exception("frmPrintLineups.ClearPositionedColumns->" & ex.Message, ex)

        End Try


    End Sub

    ''' <summary>
    ''' Flags only the first row whose Player_Name matches, then returns. A name that matches no row
    ''' changes nothing.
    ''' </summary>
    Private Sub SetPositionColumnForPlayer(ByRef dtbl As DataTable, ByVal sPlayerName As String, ByVal sColumnName As String)

        Try
            Dim iRow As Integer

            For iRow = 0 To dtbl.Rows.Count - 1
                If util.DsStrField(dtbl, iRow, "Player_Name", False, Nothing) = sPlayerName Then
                    dtbl.Rows(iRow).Item(sColumnName) = True
                    Exit Sub
                End If
            Next

        Catch ex As Exception

            Throw New Exception("frmPrintLineups.SetPositionColumnForPlayer->" & ex.Message, ex)

        End Try


    End Sub

    ''' <summary>
    ''' The label serves as both font picker and font store, since PrintPage reads lblFont.Font.
    ''' Cancelling the dialog keeps the current font.
    ''' </summary>
    Private Sub lblFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblFont.Click

        Try
            'Display Font dialog box and save font to label lblFont control
            FontDialog1.Font = lblFont.Font
            If FontDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                lblFont.Font = FontDialog1.Font
            End If

        Catch ex As Exception

            notify.ErrorNotification("Could not open font form.", (New clsErrorHandler).InsertError("frmPrintLineups.lblFont_Click->" & ex.Message), "Program Error")


        End Try

    End Sub

    ''' <summary>
    ''' Typed Object but stored in an Integer field, so the value is converted on assignment. It
    ''' must be set before the form loads.
    ''' </summary>
    Public Property Game_ID() As Object
        Get
            Return iGameID
        End Get
        Set(ByVal Value As Object)
            iGameID = Value
        End Set
    End Property

End Class
