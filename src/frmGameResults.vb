''' <summary>
''' Game statistics form. Each period has a grid of players by stat type and a one-row opponent
''' grid. A read-only Totals grid and the team labels are kept current as cells change. Saving
''' replaces all of the game's stats with the positive period values.
''' </summary>
Public Class frmGameResults
    Dim util As clsUtilityLib
    Dim myutil As clsScoreKeepUtilLib
    Dim notify As clsNotify
    Dim player As clsPlayers
    Dim dtblPlayers As DataTable
    Dim season As clsSeasons
    Dim game As clsGames
    Dim stat As clsStats
    Dim dtblStatTypes As DataTable
    ''' <summary>
    ''' The prefix of every stat column name; its length is stripped off to recover the
    ''' Stat_Type_ID.
    ''' </summary>
    Dim sStatColName As String = "stat"
    ''' <summary>
    ''' Player tab names are this prefix plus the period number; SavePlayerTotals strips the prefix
    ''' to get the period.
    ''' </summary>
    Dim sPlayerPeriodTabName As String = "tabPlayPeriod"
    ''' <summary>
    ''' The Totals tab is recognised by this exact name and skipped when summing and saving.
    ''' </summary>
    Dim sPlayerTotalTabName As String = "tabPlayTotals"
    ''' <summary>
    ''' Must equal the name SetupDataGrid gives the player totals grid, which has no period suffix.
    ''' </summary>
    Dim sPlayerTotalGridName As String = "dgvPlayResults"
    ''' <summary>
    ''' Opponent tab names are this prefix plus the period; SaveOpponentTotals strips it to get the
    ''' period.
    ''' </summary>
    Dim sOppPeriodTabName As String = "tabOppPeriod"
    Dim sOppTotalTabName As String = "tabOppTotals"
    ''' <summary>
    ''' -1 means not set. Season_ID and Game_ID must be set before the form loads, or Load stops
    ''' with an error.
    ''' </summary>
    Dim iSeasonID As Integer = -1
    Dim iGameID As Integer = -1
    Dim bStatsSaved As Boolean = False


    ''' <summary>
    ''' Labels are zeroed before anything can fail. Stat types and the season are loaded before the
    ''' grids, since the column set comes from dtblStatTypes and the tab count from
    ''' Number_Of_Periods.
    ''' </summary>
    Private Sub frmGameResults_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            util = New clsUtilityLib
            myutil = New clsScoreKeepUtilLib
            notify = New clsNotify
            player = New clsPlayers
            season = New clsSeasons
            game = New clsGames
            stat = New clsStats

            'Write all zeroes to the fields
            SetupStatLabels()

            'If the season, game, or team ID's have not been set by the invoking form, get out now
            If iSeasonID = -1 Or iGameID = -1 Then
                ' Caught below and reported; the form stays open with zeroed labels and no grids.
                Throw New Exception("Programming Error! Season or Game ID not passed in to the form.")
            End If

            'Get a datatable with the stat types
            dtblStatTypes = stat.GetStatTypes(True)

            'Retrieve the season name for the text field
            season.Season_ID = iSeasonID
            ' Fills Number_Of_Periods, which sets how many tabs are built below.
            season.GetSeasonForSeasonID()
            lblSeasonInfo.Text = "Season: " & season.Season_Name

            'Retrieve the game info
            game.Game_ID = iGameID
            game.GetGameForGameID()
            lblGameInfo.Text = "Game: " & game.Played_Against & " - " & game.Game_Date
            txtComments.Text = game.Game_Results

            'Get all the team players into a datatable
            player.Season_ID = iSeasonID
            ' The row order of this table becomes the player row order in every grid.
            dtblPlayers = player.GetPlayersForSeasonID(False)

            SetupPlayerTabCtrl()
            SetupOpponentTabCtrl()

        Catch ex As Exception
            Dim errHandler As clsErrorHandler
            errHandler = New clsErrorHandler
            ' Load is an event handler, so errors end here: they go to InsertError and are shown,
            ' not rethrown.
            notify.ErrorNotification("Could not load form.", errHandler.InsertError("frmGameResults.frmGameResults_Load->" & ex.Message), "Program Error")
        End Try

    End Sub
    ''' <summary>
    ''' Replaces designer text such as "pts" and "sh2" with zeros. The label arithmetic uses Val,
    ''' which reads text without a leading number as 0.
    ''' </summary>
    Private Sub SetupStatLabels()
        Try
            lblOurAssists.Text = "0"
            lblOurBlocks.Text = "0"
            lblOurDefRebs.Text = "0"
            lblOurFouls.Text = "0"
            lblOurMakes1.Text = "0"
            lblOurMakes2.Text = "0"
            lblOurMakes3.Text = "0"
            lblOurOffRebs.Text = "0"
            lblOurPoints.Text = "0"
            lblOurRebs.Text = "0"
            lblOurShots.Text = "0"
            lblOurShots1.Text = "0"
            lblOurShots2.Text = "0"
            lblOurShots3.Text = "0"
            lblOurSteals.Text = "0"
            lblOurTurnovers.Text = "0"
            lblOurShotPercent.Text = "0%"
            lblOur1ptPercent.Text = "0%"
            lblOur2ptPercent.Text = "0%"
            lblOur3ptPercent.Text = "0%"
            lblTheirAssists.Text = "0"
            lblTheirBlocks.Text = "0"
            lblTheirDefRebs.Text = "0"
            lblTheirFouls.Text = "0"
            lblTheirMakes1.Text = "0"
            lblTheirMakes2.Text = "0"
            lblTheirMakes3.Text = "0"
            lblTheirOffRebs.Text = "0"
            lblTheirPoints.Text = "0"
            lblTheirRebs.Text = "0"
            lblTheirShots.Text = "0"
            lblTheirShots1.Text = "0"
            lblTheirShots2.Text = "0"
            lblTheirShots3.Text = "0"
            lblTheirSteals.Text = "0"
            lblTheirTurnovers.Text = "0"
            lblTheirShotPercent.Text = "0%"
            lblTheir1ptPercent.Text = "0%"
            lblTheir2ptPercent.Text = "0%"
            lblTheir3ptPercent.Text = "0%"

        Catch ex As Exception
            Throw New Exception("frmGameResults..SetupStatLabels->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Tabs are built from the last index down to 1, and each one is inserted at position 0. With 4
    ''' periods, the Totals tab (i = 5) is made first and ends up last: Period 1, Period 2, Period
    ''' 3, Period 4, Totals. Building Totals first means its grid already exists when the period
    ''' grids load their stats and push totals into it. Each tab is placed in the tab control before
    ''' its stats are loaded, because totals are summed by walking the tab control's pages, and a
    ''' grid not yet added would be left out.
    ''' </summary>
    Private Sub SetupPlayerTabCtrl()
        Try
            Dim bTotalsTab As Boolean = False
            Dim tabPage As TabPage
            Dim dgv As DataGridView

            'for each period, add a tab and then add a data grid
            For i As Integer = season.Number_Of_Periods + 1 To 1 Step -1
                'need to add tab in reverse order so that it displays in the proper period order

                'for each period, create a single tab containing the data grid
                If i < (season.Number_Of_Periods + 1) Then
                    tabPage = New TabPage("Period " & i)
                    tabPage.Name = sPlayerPeriodTabName & i
                    bTotalsTab = False
                Else
                    tabPage = New TabPage("Totals")
                    tabPage.Name = sPlayerTotalTabName
                    bTotalsTab = True
                End If

                'each tab contains a datagrid
                dgv = New DataGridView
                SetupDataGrid(dgv, i, True, bTotalsTab)

                'add an event handler so data can be edited and tabbed in to different fields
                AddHandler dgv.CellEndEdit, AddressOf DataGridViewCellEndEdit
                'add players to the datagrid
                AddPlayersToDataGrid(dgv, dtblStatTypes.Rows.Count)

                'add the dgv to the tab
                tabPage.Controls.Add(dgv)

                'add tab to tab control
                tabctrlPlayerResults.TabPages.Insert(0, tabPage)
                'add the stats to the datagrid
                AddPlayerStatsToDataGrid(dgv, i)

                'always start on the totals tab
                tabctrlPlayerResults.SelectedTab = tabPage
            Next

        Catch ex As Exception
            Throw New Exception("frmGameResults.SetupPlayerTabCtrl->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Opponent periods are added in order with Add, so no reversal is needed.
    ''' </summary>
    Private Sub SetupOpponentTabCtrl()
        Try
            Dim tabPage As TabPage
            Dim dgv As DataGridView
            Dim bTotals As Boolean = False

            'for each period, add a tab and then add a data grid
            For i As Integer = 1 To season.Number_Of_Periods
                'for each period, create a single tab containing the data grid
                If i < (season.Number_Of_Periods + 1) Then
                    tabPage = New TabPage("Period " & i)
                    tabPage.Name = sOppPeriodTabName & i
                    bTotals = False
                Else
                    tabPage = New TabPage("Totals")
                    tabPage.Name = sOppTotalTabName
                    bTotals = True
                End If

                'each tab contains a datagrid
                dgv = New DataGridView
                SetupDataGrid(dgv, i, False, bTotals)

                'add an event handler so data can be edited and tabbed in to different fields
                AddHandler dgv.CellEndEdit, AddressOf DataGridViewCellEndEdit

                'add a row to the datagrid for the opponent team
                AddRowToOpponentDataGrid(dgv, dtblStatTypes.Rows.Count)

                'add the dgv to the tab
                tabPage.Controls.Add(dgv)

                'add tab to tab control
                tabctrlOpponentResults.TabPages.Add(tabPage)

                ' Runs after the tab is added, so GetOpponentTotal, which walks
                ' tabctrlOpponentResults, includes this grid.
                AddOpponentStatsToDataGrid(dgv, i)
            Next

        Catch ex As Exception
            Throw New Exception("frmGameResults.SetupOpponentTabCtrl->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds one grid. Its name is "dgv", then "Play" or "Opp", then "Results", then the period,
    ''' except totals grids, which get no period: "dgvPlayResults2", "dgvOppResults1",
    ''' "dgvPlayResults". CellUpdated and the Controls.Find lookup depend on these names.
    ''' </summary>
    Private Sub SetupDataGrid(ByRef dgv As DataGridView, ByVal iPeriod As Integer, _
                              ByVal bShowPlayers As Boolean, ByVal bTotalsDataGrid As Boolean)
        Dim iCtr As Integer
        Dim datacolobj As DataGridViewColumn
        Try

            'define a default style that the datagridview will use to display everything
            With dgv.ColumnHeadersDefaultCellStyle
                .BackColor = Color.Navy
                .ForeColor = Color.White
                .Font = New Font(dgv.Font, FontStyle.Bold)
            End With
            With dgv.DefaultCellStyle
                .BackColor = Color.White
                .ForeColor = Color.Black
                ' The selection colours equal the normal colours, so the selected row is not
                ' highlighted.
                .SelectionBackColor = Color.White
                .SelectionForeColor = Color.Black
            End With

            'datagrid in a totals period should be read-only so users can't edit it
            With dgv
                .CellBorderStyle = DataGridViewCellBorderStyle.Single
                ' EditOnEnter starts editing as soon as a cell gets focus, so values can be typed
                ' straight in while tabbing.
                .EditMode = DataGridViewEditMode.EditOnEnter

                'Name the data grid
                .Name = "dgv" & IIf(bShowPlayers, "Play", "Opp") & "Results" & IIf(bTotalsDataGrid, "", iPeriod)

                .Location = New System.Drawing.Point(8, 8)
                .Size = New System.Drawing.Size(500, 300)
                .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
                .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised
                .CellBorderStyle = DataGridViewCellBorderStyle.Single
                .GridColor = SystemColors.ActiveBorder
                .RowHeadersVisible = False


                ' Totals grids are read-only, so their values come only from CellUpdated, and they
                ' are never saved.
                .ReadOnly = bTotalsDataGrid
                .AllowUserToAddRows = False

                If bShowPlayers Then
                    'add a hidden text column containing the PRIMARY KEY to the table so we can get it later
                    'for updating ssJoin table
                    datacolobj = New DataGridViewTextBoxColumn
                    With datacolobj
                        ' The hidden ID column must stay at index 0 and the name column at 1. The
                        ' loaders and SavePlayerTotals read column 0 as the ID and skip column 1.
                        .HeaderText = "Season_Player_ID"
                        .Name = "Season_Player_ID"
                        .Visible = False
                        .SortMode = DataGridViewColumnSortMode.NotSortable
                    End With
                    .Columns.Add(datacolobj)

                    datacolobj = New DataGridViewTextBoxColumn
                    With datacolobj
                        .HeaderText = "Player"
                        .Name = "Player_Name"
                        .Width = 110
                        .ReadOnly = True
                        .SortMode = DataGridViewColumnSortMode.NotSortable
                    End With
                    .Columns.Add(datacolobj)
                End If

                'create columns - one for each stat type
                For iCtr = 0 To (dtblStatTypes.Rows.Count - 1)
                    datacolobj = New DataGridViewTextBoxColumn
                    With datacolobj
                        .HeaderText = util.DsStrField(dtblStatTypes, iCtr, "Display_Name")
                        ' The column name is sStatColName plus Stat_Type_ID, e.g. "stat7"; the ID
                        ' is read back from this name everywhere.
                        .Name = sStatColName & util.DsIntField(dtblStatTypes, iCtr, "Stat_Type_ID")
                        .Width = 50
                        .SortMode = DataGridViewColumnSortMode.NotSortable
                    End With
                    .Columns.Add(datacolobj)
                Next

                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False
                .BackgroundColor = Color.Honeydew
                .Dock = DockStyle.Fill
            End With

        Catch ex As Exception
            Throw New Exception("frmGameResults.SetupDataGrid->" & ex.Message, ex)

        End Try
    End Sub
    Private Sub AddPlayersToDataGrid(ByRef dgv As DataGridView, ByVal iNumFields As Integer)
        Dim iRowCtr, iColCtr As Integer
        Dim astrRow() As String
        Try
            ' The upper bound 2 + iNumFields gives 3 + iNumFields slots. Index 0 is
            ' Season_Player_ID, 1 the player label, and the stat zeros go at iColCtr + 1, from 2
            ' up.
            ReDim astrRow(2 + iNumFields)

            'produce a record for each player.
            'show name, number, player id
            With dtblPlayers
                For iRowCtr = 0 To .Rows.Count - 1
                    'playerID and name
                    astrRow(0) = util.DsStrField(dtblPlayers, iRowCtr, "Season_Player_ID")
                    ' The player text is the number, " - ", then the name, e.g. "12 - " followed
                    ' by the name. It is read-only and never parsed back.
                    astrRow(1) = util.DsIntField(dtblPlayers, iRowCtr, "Player_Number") & " - " & util.DsStrField(dtblPlayers, iRowCtr, "Player_Name")

                    For iColCtr = 1 To iNumFields
                        'intialize the stat fields to 0
                        astrRow(iColCtr + 1) = "0"
                    Next
                    ' Rows follow dtblPlayers order, and that order is the row index shared by
                    ' every period grid and the totals grid.
                    dgv.Rows.Add(astrRow)
                Next
            End With

        Catch ex As Exception
            Throw New Exception("frmGameResults.AddPlayersToDataGrid->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Fills one player grid from the stored stats for iPeriod, matching each row's
    ''' Season_Player_ID and each column's stat type. With no stored rows, the grid keeps its zeros.
    ''' </summary>
    Private Sub AddPlayerStatsToDataGrid(ByRef dgv As DataGridView, ByVal iPeriod As Integer)
        Dim iRowCtr, iColCtr, iStatTypeID, iSeasonPlayerID As Integer
        Dim dtbl As DataTable
        Try
            'Get all stats for players for the game, season, and period.
            stat = New clsStats
            dtbl = stat.GetStatsForGameAndPeriod(iGameID, iPeriod, True)

            'If some stats were found, begin adding them to the results datagrid
            'find the stat for the given season player, stat type, and column
            If dtbl.Rows.Count > 0 Then

                'for every row in the datagrid,
                For iRowCtr = 0 To dgv.Rows.Count - 1

                    'for every column
                    For iColCtr = 0 To dgv.Columns.Count - 1
                        'Read the column to see what value to set. The column name is the
                        'the season player id and the stat type.
                        'If iColCtr = 0, then we are on the season player id which is hidden
                        'If iColCtr = 1 then we are on the first column of the grid which contains
                        'the player's name, so skip both these
                        If iColCtr = 0 Then
                            ' Column 0 is read first in each row, so iSeasonPlayerID is set before
                            ' the stat columns of that same row are matched.
                            iSeasonPlayerID = dgv.Rows(iRowCtr).Cells(iColCtr).Value
                        ElseIf iColCtr > 1 Then
                            ' The stat type ID is the column name minus the sStatColName prefix.
                            ' For "stat7": length 5, 5 - 4 = 1, Right gives "7", converted to 7.
                            ' Any stat column must keep this prefix-plus-ID form.
                            iStatTypeID = Microsoft.VisualBasic.Right(dgv.Columns(iColCtr).Name, dgv.Columns(iColCtr).Name.Length - sStatColName.Length)

                            'find the stat for the given season player, stat type, and column
                            Dim Stats = From Stat As DataRow _
                                        In dtbl _
                                        Where Stat("Stat_Type_ID") = iStatTypeID _
                                            And Stat("Season_Player_ID") = iSeasonPlayerID _
                                        Select Stat

                            'if a row is found, then display the stat in the grid
                            If Stats(0) IsNot Nothing Then
                                ' Indexing a VB query with (0) uses ElementAtOrDefault, so no
                                ' matching row gives Nothing and the cell keeps its 0.
                                dgv.Rows(iRowCtr).Cells(iColCtr).Value = Stats(0)("Stat_Value")
                                ' Each loaded value goes through CellUpdated, so the totals grid
                                ' and the team labels are rebuilt from the stored stats during
                                ' load.
                                CellUpdated(dgv, iRowCtr, iColCtr)
                            End If
                        End If
                    Next
                Next
            End If

        Catch ex As Exception
            Throw New Exception("frmGameResults.AddPlayerStatsToDataGrid->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' The opponent grid has no ID or name columns, so every column is a stat column, and only row
    ''' 0 is filled.
    ''' </summary>
    Private Sub AddOpponentStatsToDataGrid(ByRef dgv As DataGridView, ByVal iPeriod As Integer)
        Dim iRowCtr, iColCtr, iStatTypeID As Integer
        Dim dtbl As DataTable
        Try
            'Get all stats for players for the game, season, and period.
            stat = New clsStats
            dtbl = stat.GetStatsForGameAndPeriod(iGameID, iPeriod, False)

            'If some stats were found, begin adding them to the results datagrid
            If dtbl.Rows.Count > 0 Then

                'for every column. Since there is only 1 row of stats(the opponent team), we only need to display 1 row.
                For iColCtr = 0 To dgv.Columns.Count - 1
                    'Read the column to see what value to set. The column name is the
                    'the season player id and the stat type.
                    iStatTypeID = Microsoft.VisualBasic.Right(dgv.Columns(iColCtr).Name, dgv.Columns(iColCtr).Name.Length - sStatColName.Length)

                    'find the stat for the given season player, stat type, and column
                    Dim Stats = From Stat As DataRow _
                                In dtbl _
                                Where Stat("Stat_Type_ID") = iStatTypeID _
                                    Select Stat

                    'if a row is found, then display the stat in the grid
                    If Stats(0) IsNot Nothing Then
                        dgv.Rows(0).Cells(iColCtr).Value = Stats(0)("Stat_Value")
                        CellUpdated(dgv, 0, iColCtr)
                    End If
                Next
            End If

        Catch ex As Exception
            Throw New Exception("frmGameResults.AddOpponentStatsToDataGrid->" & ex.Message, ex)
        End Try
    End Sub
    Private Sub AddRowToOpponentDataGrid(ByRef dgv As DataGridView, ByVal iNumFields As Integer)
        Dim iRowCtr As Integer
        Dim astrRow() As String
        Try
            ' One row holding a "0" for each stat column; index 0 is the first stat column.
            ReDim astrRow(iNumFields)

            For iRowCtr = 0 To iNumFields - 1
                astrRow(iRowCtr) = "0"
            Next

            dgv.Rows.Add(astrRow)

        Catch ex As Exception
            Throw New Exception("frmGameResults.AddRowToOpponentDataGrid->" & ex.Message, ex)
        End Try
    End Sub

    'for every cell updated, take the new value and insert into the data table
    'multiple stats into the same period are supported
    'a season player can be added into a different stat type
    'the stat info will either be inserted into a new row in the datatable if the info
    ' is new or it will be updated in the data table if it has changed
    Private Sub DataGridViewCellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
        ' Top of the call chain for user edits, so errors are reported here rather than rethrown.
        Dim dgv As DataGridView
        Try
            dgv = sender
            CellUpdated(dgv, e.RowIndex, e.ColumnIndex)

        Catch ex As Exception
            Dim errHandler As clsErrorHandler
            errHandler = New clsErrorHandler
            notify.ErrorNotification("Could not edit stat.", errHandler.InsertError("frmGameResults.DataGridViewCellEndEdit->" & ex.Message), "Program Error")
        End Try
    End Sub
    'when a cell is updated, 3 things need to be done
    '1) the stat is added (in other spot)
    '2) individual player/team totals need to be updated
    '3) team totals and percents need to be updated
    Private Sub CellUpdated(ByRef dgv As DataGridView, ByVal iRowIndex As Integer, _
                            ByVal iColumnIndex As Integer)
        Dim iPlayerTotal, iTeamTotal, iStatTypeID As Integer
        Dim ourTeamStats As DataGridView
        Dim bIsOurTeam As Boolean
        Try
            ourTeamStats = New DataGridView

            'must determine if the update is going to the team totals grid
            'or the opponent grid
            bIsOurTeam = True

            'initialize counters
            iPlayerTotal = 0
            ' GetPlayerTotal and GetOpponentTotal add onto these ByRef values, so both must start
            ' at 0 on each call.
            iTeamTotal = 0

            'first check our team results grid
            'if we are dealing with our team, then we must figure out the player 
            'total & team total for stat being updated and display in the team total
            'grid
            'if the opponent team, then only need to get the opponent
            bIsOurTeam = IIf(Microsoft.VisualBasic.Left(dgv.Name, sPlayerTotalGridName.Length) = sPlayerTotalGridName, True, False)

            ' The name test is a prefix match. The totals grid "dgvPlayResults" and period grids
            ' such as "dgvPlayResults3" all count as our team, while opponent grids start with
            ' "dgvOppResults".
            If bIsOurTeam Then
                'compute and return player and team totals
                GetPlayerTotal(iRowIndex, iColumnIndex, iPlayerTotal, iTeamTotal)

                'update the totals to the player totals tab. If the table was updated and we are dealing with
                'a player total tab then it will find the datagrid and update it. If the total tab is not selected,
                'then this will not find a match and nothing will happen.
                'all total grids will have the same name
                'it will return an array whether it finds a match or not so no error checking required
                Dim arrGrid() As Control = Me.Controls.Find(sPlayerTotalGridName, True)
                'checks to see if a datagrid was found before updating it
                If arrGrid.Count > 0 Then
                    ' Controls.Find matches the whole Name, so only the totals grid, named without
                    ' a period suffix, is found. It is written at the same row and column as the
                    ' edited cell. This holds because every player grid has the same players in
                    ' the same order and the same columns.
                    ourTeamStats = arrGrid(0)
                    ourTeamStats.Rows(iRowIndex).Cells(iColumnIndex).Value = iPlayerTotal
                End If

                'get the stat type in order to map to a variable in the team totals tab
                iStatTypeID = Microsoft.VisualBasic.Right(dgv.Columns(iColumnIndex).Name, dgv.Columns(iColumnIndex).Name.Length - sStatColName.Length)
                'update our team's stat in the totals grid and then update the %'s
                Call UpdateTeamStat(iStatTypeID, iTeamTotal, True)

            Else 'in this case, it will always be a single row
                'get the opponent team's total for this period
                GetOpponentTotal(iRowIndex, iColumnIndex, iPlayerTotal, iTeamTotal)

                'get the stat type in order to map to a variable in the team totals tab
                iStatTypeID = Microsoft.VisualBasic.Right(dgv.Columns(iColumnIndex).Name, dgv.Columns(iColumnIndex).Name.Length - sStatColName.Length)
                'update the opponent's stat in the totals grid and then update the %'s
                Call UpdateTeamStat(iStatTypeID, iTeamTotal, False)
            End If

        Catch ex As Exception
            Throw New Exception("frmGameResults.CellUpdated->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Sums one stat column over every period grid in tabctrlPlayerResults, skipping the Totals tab
    ''' by name. iTeamTotal takes every row; iPlayerTotal takes only row iRowIndex. Example: the
    ''' player in row 2 has 3 in Period 1 and 4 in Period 2, and the rest of the team has 10; the
    ''' player total is 7 and the team total is 17. Both outputs are added to, never reset here.
    ''' </summary>
    Private Sub GetPlayerTotal(ByVal iRowIndex As Integer, ByVal iColIndex As Integer, _
                               ByRef iPlayerTotal As Integer, ByRef iTeamTotal As Integer)
        Dim i, iValue As Integer
        Dim dgv As DataGridView
        Dim tabTempPage As TabPage
        Dim tabctrlPlayer As TabControl
        Try
            dgv = New DataGridView
            tabTempPage = New TabPage
            iValue = 0

            'find the current tab control in order to get the data grid to read
            tabctrlPlayer = Me.Controls.Find("tabctrlPlayerResults", True)(0)

            ' Only children whose type is exactly TabPage are read.
            For Each tabObj As Object In tabctrlPlayer.Controls
                'get the current tab if we are on a tab page
                If tabTempPage.GetType Is tabObj.GetType Then
                    tabTempPage = tabObj
                    'if we are on a totals tab, then don't read any further
                    'the totals tab will be displaying the totals so don't read anything
                    If tabTempPage.Name <> sPlayerTotalTabName Then
                        'read each control on the tab page
                        For Each control As Object In tabTempPage.Controls
                            'if a control is a datagridview, then read it to get the totals
                            If dgv.GetType Is control.GetType Then
                                dgv = control
                                'read each row of the data grid in order to get the total for a given column
                                'it will either be a player total or a team total
                                For i = 0 To dgv.Rows.Count - 1
                                    ' A blank or non-numeric cell counts as 0 and is rewritten as
                                    ' 0. Setting a value in code does not raise CellEndEdit, so
                                    ' this does not re-enter CellUpdated.
                                    If Integer.TryParse(dgv.Rows(i).Cells(iColIndex).Value, iValue) Then
                                        iTeamTotal = iTeamTotal + iValue
                                        If i = iRowIndex Then
                                            iPlayerTotal = iPlayerTotal + iValue
                                        End If
                                    Else
                                        dgv.Rows(i).Cells(iColIndex).Value = 0
                                    End If
                                Next i
                            End If
                        Next
                    End If
                End If
            Next

        Catch ex As Exception
            Throw New Exception("frmGameResults.GetPlayerTotal->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Sums the single opponent row of a stat column over every tab page in tabctrlOpponentResults.
    ''' iOppTotal and iTeamTotal are added to, not overwritten.
    ''' </summary>
    Private Sub GetOpponentTotal(ByVal iRowIndex As Integer, ByVal iColIndex As Integer, _
                               ByRef iOppTotal As Integer, ByRef iTeamTotal As Integer)
        Dim i, iValue As Integer
        Dim dgv As DataGridView
        Dim tabTempPage As TabPage
        Dim tabctrlOpp As TabControl
        Try
            dgv = New DataGridView
            tabTempPage = New TabPage
            iValue = 0

            'find the current tab control in order to get the data grid to read
            tabctrlOpp = Me.Controls.Find("tabctrlOpponentResults", True)(0)

            For Each tabObj As Object In tabctrlOpp.Controls
                'get the current tab if we are on a tab page
                If tabTempPage.GetType Is tabObj.GetType Then
                    tabTempPage = tabObj
                    'read each control on the tab page
                    For Each control As Object In tabTempPage.Controls
                        'if a control is a datagridview, then read it to get the totals
                        If dgv.GetType Is control.GetType Then
                            dgv = control
                            'only 1 row of the data grid since it is the Opponent team
                            If Integer.TryParse(dgv.Rows(i).Cells(iColIndex).Value, iValue) Then
                                iTeamTotal = iTeamTotal + iValue
                                If i = iRowIndex Then
                                    iOppTotal = iOppTotal + iValue
                                End If
                            Else
                                dgv.Rows(i).Cells(iColIndex).Value = 0
                            End If
                        End If
                    Next
                End If
            Next

        Catch ex As Exception
            Throw New Exception("frmGameResults.GetOpponentTotal->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Writes the team total into the Us or Them label for the stat's field, then refreshes derived
    ''' totals and percents. The label must be written first, because UpdateTeamTotalsOrPercents
    ''' reads it back.
    ''' </summary>
    Private Sub UpdateTeamStat(ByVal iStatTypeID As Integer, ByVal iStatValue As Integer, _
                               ByVal bIsOurTeam As Boolean)
        ' Starts as a label that is not on the form. A stat type with no Case below is written
        ' there and shows nowhere, but it still passes through UpdateTeamTotalsOrPercents.
        Dim lblStatTypeText As New Label
        Dim stattype As clsScorekeeper.StatField
        Try
            'map the stat type id to a stat field
            stattype = GetStatType(iStatTypeID)

            'map the stat type to a label on the team totals tab
            'if both options return the same control, then use iif
            'find the label to write the team stat to for the given type
            Select Case stattype
                Case clsScorekeeper.StatField.assists
                    lblStatTypeText = IIf(bIsOurTeam, lblOurAssists, lblTheirAssists)
                Case clsScorekeeper.StatField.blocks
                    lblStatTypeText = IIf(bIsOurTeam, lblOurBlocks, lblTheirBlocks)
                Case clsScorekeeper.StatField.drebounds
                    lblStatTypeText = IIf(bIsOurTeam, lblOurDefRebs, lblTheirDefRebs)
                Case clsScorekeeper.StatField.orebounds
                    lblStatTypeText = IIf(bIsOurTeam, lblOurOffRebs, lblTheirOffRebs)
                Case clsScorekeeper.StatField.fouls
                    lblStatTypeText = IIf(bIsOurTeam, lblOurFouls, lblTheirFouls)
                Case clsScorekeeper.StatField.points
                    lblStatTypeText = IIf(bIsOurTeam, lblOurPoints, lblTheirPoints)
                Case clsScorekeeper.StatField.shots1
                    lblStatTypeText = IIf(bIsOurTeam, lblOurShots1, lblTheirShots1)
                Case clsScorekeeper.StatField.shots2
                    lblStatTypeText = IIf(bIsOurTeam, lblOurShots2, lblTheirShots2)
                Case clsScorekeeper.StatField.shots3
                    lblStatTypeText = IIf(bIsOurTeam, lblOurShots3, lblTheirShots3)
                Case clsScorekeeper.StatField.turnovers
                    lblStatTypeText = IIf(bIsOurTeam, lblOurTurnovers, lblTheirTurnovers)
                Case clsScorekeeper.StatField.steals
                    lblStatTypeText = IIf(bIsOurTeam, lblOurSteals, lblTheirSteals)
                Case clsScorekeeper.StatField.makes1
                    lblStatTypeText = IIf(bIsOurTeam, lblOurMakes1, lblTheirMakes1)
                Case clsScorekeeper.StatField.makes2
                    lblStatTypeText = IIf(bIsOurTeam, lblOurMakes2, lblTheirMakes2)
                Case clsScorekeeper.StatField.makes3
                    lblStatTypeText = IIf(bIsOurTeam, lblOurMakes3, lblTheirMakes3)
            End Select

            'write the stat to the grid
            lblStatTypeText.Text = iStatValue
            'update all the percents for the team
            Call UpdateTeamTotalsOrPercents(stattype, bIsOurTeam)

        Catch ex As Exception
            Throw New Exception("frmGameResults.UpdateTeamStat->" & ex.Message, ex)
        End Try
    End Sub
    'The stat type must be in an order. For example, it would be tough to compute a percent for rebounds
    'the percents are computed in a certain order so when adding it must be in the 
    'order: shots, shots1, makes -  shots2, makes2 - shots3, makes3
    Private Sub UpdateTeamTotalsOrPercents(ByVal stattype As clsScorekeeper.StatField, ByVal bIsOurTeam As Boolean)
        ' Recomputes only the labels derived from stattype, reading the team labels UpdateTeamStat
        ' has already written. Assists, blocks, steals and turnovers have nothing derived. Fouls
        ' and points match no Case and change nothing here.
        Dim vPercent As Double
        Try
            Select Case stattype
                Case clsScorekeeper.StatField.orebounds, clsScorekeeper.StatField.drebounds
                    If bIsOurTeam Then
                        ' Total rebounds are offensive plus defensive, e.g. 6 + 11 = 17.
                        lblOurRebs.Text = Val(lblOurOffRebs.Text) + Val(lblOurDefRebs.Text)
                    Else
                        lblTheirRebs.Text = Val(lblTheirOffRebs.Text) + Val(lblTheirDefRebs.Text)
                    End If
                Case clsScorekeeper.StatField.shots2, clsScorekeeper.StatField.makes2
                    ' The overall shot count is 2pt plus 3pt shots; free throws are left out. It
                    ' is recounted only when a shot count changes, since a change in makes does
                    ' not alter it.
                    If stattype = clsScorekeeper.StatField.shots2 Then
                        If bIsOurTeam Then
                            lblOurShots.Text = Val(lblOurShots2.Text) + Val(lblOurShots3.Text)
                        Else
                            lblTheirShots.Text = Val(lblTheirShots2.Text) + Val(lblTheirShots3.Text)
                        End If
                    End If

                    ' The overall percent reads lblOurShots or lblTheirShots, which is updated
                    ' just above in the same call. The shot count must be written before
                    ' GetTotalShotPercentage runs.
                    If bIsOurTeam Then
                        ' IIf evaluates both branches, so the division runs even with no shots.
                        ' With the Double values from Val, that gives NaN or Infinity rather than
                        ' an exception, and the 0 branch is the one kept. Makes above shots also
                        ' give 0. Example: 5 makes of 12 shots is 0.41666, shown by FormatPercent
                        ' with one decimal as 41.7%.
                        vPercent = IIf((Val(lblOurShots2.Text) > 0 And Val(lblOurShots2.Text) >= Val(lblOurMakes2.Text)), (Val(lblOurMakes2.Text) / Val(lblOurShots2.Text)), 0)
                        lblOur2ptPercent.Text = FormatPercent(vPercent, 1)
                        'update the total shot percentage
                        vPercent = GetTotalShotPercentage(bIsOurTeam)
                        lblOurShotPercent.Text = FormatPercent(vPercent, 1)
                    Else
                        vPercent = IIf((Val(lblTheirShots2.Text) > 0 And Val(lblTheirShots2.Text) >= Val(lblTheirMakes2.Text)), (Val(lblTheirMakes2.Text) / Val(lblTheirShots2.Text)), 0)
                        lblTheir2ptPercent.Text = FormatPercent(vPercent, 1)
                        'update the total shot percentage
                        vPercent = GetTotalShotPercentage(bIsOurTeam)
                        lblTheirShotPercent.Text = FormatPercent(vPercent, 1)
                    End If
                Case clsScorekeeper.StatField.shots3, clsScorekeeper.StatField.makes3
                    If stattype = clsScorekeeper.StatField.shots3 Then
                        If bIsOurTeam Then
                            lblOurShots.Text = Val(lblOurShots2.Text) + Val(lblOurShots3.Text)
                        Else
                            lblTheirShots.Text = Val(lblTheirShots2.Text) + Val(lblTheirShots3.Text)
                        End If
                    End If

                    If bIsOurTeam Then
                        vPercent = IIf((Val(lblOurShots3.Text) > 0 And Val(lblOurShots3.Text) >= Val(lblOurMakes3.Text)), (Val(lblOurMakes3.Text) / Val(lblOurShots3.Text)), 0)
                        lblOur3ptPercent.Text = FormatPercent(vPercent, 1)
                        'update the total shot percentage
                        vPercent = GetTotalShotPercentage(bIsOurTeam)
                        lblOurShotPercent.Text = FormatPercent(vPercent, 1)
                    Else
                        vPercent = IIf((Val(lblTheirShots3.Text) > 0 And Val(lblTheirShots3.Text) >= Val(lblTheirMakes3.Text)), (Val(lblTheirMakes3.Text) / Val(lblTheirShots3.Text)), 0)
                        lblTheir3ptPercent.Text = FormatPercent(vPercent, 1)
                        'update the total shot percentage
                        vPercent = GetTotalShotPercentage(bIsOurTeam)
                        lblTheirShotPercent.Text = FormatPercent(vPercent, 1)
                    End If
                Case clsScorekeeper.StatField.shots1, clsScorekeeper.StatField.makes1
                    If bIsOurTeam Then
                        vPercent = IIf((Val(lblOurShots1.Text) > 0 And Val(lblOurShots1.Text) >= Val(lblOurMakes1.Text)), (Val(lblOurMakes1.Text) / Val(lblOurShots1.Text)), 0)
                        lblOur1ptPercent.Text = FormatPercent(vPercent, 1)
                    Else
                        vPercent = IIf((Val(lblTheirShots1.Text) > 0 And Val(lblTheirShots1.Text) >= Val(lblTheirMakes1.Text)), (Val(lblTheirMakes1.Text) / Val(lblTheirShots1.Text)), 0)
                        lblTheir1ptPercent.Text = FormatPercent(vPercent, 1)
                    End If
                Case clsScorekeeper.StatField.assists, clsScorekeeper.StatField.blocks, _
                     clsScorekeeper.StatField.steals, clsScorekeeper.StatField.turnovers
                    'no totals or percents for these stats
            End Select

        Catch ex As Exception
            Throw New Exception("frmGameResults.UpdateTeamTotalsOrPercents->" & ex.Message, ex)
        End Try
    End Sub
    Private Function GetTotalShotPercentage(ByVal bIsOurTeam As Boolean) As Double
        Dim vPercent As Double
        Dim iNumShots, iNumMakes As Integer

        Try
            If bIsOurTeam Then
                iNumShots = Val(lblOurShots.Text)
                iNumMakes = Val(lblOurMakes2.Text) + Val(lblOurMakes3.Text)
            Else
                iNumShots = Val(lblTheirShots.Text)
                iNumMakes = Val(lblTheirMakes2.Text) + Val(lblTheirMakes3.Text)
            End If
            ' Makes are 2pt plus 3pt makes over the overall shot label, with the same guard as the
            ' split percents. Example: 2pt 5 of 10 and 3pt 1 of 6 gives 6 / 16 = 0.375, shown as
            ' 37.5%. "/" on Integers yields a Double, so 0 shots gives NaN, which the guard
            ' discards.
            vPercent = IIf((iNumShots > 0 And iNumShots >= iNumMakes), iNumMakes / iNumShots, 0)

            Return vPercent

        Catch ex As Exception
            Throw New Exception("frmGameResults.GetTotalShotPercentage->" & ex.Message, ex)
        End Try
    End Function
    ''' <summary>
    ''' Maps a Stat_Type_ID to its StatField through the Stat_Type text in dtblStatTypes.
    ''' </summary>
    Private Function GetStatType(ByVal iStatTypeID As Integer) As clsScorekeeper.StatField
        Try
            Dim StatType = From StatTypeRow As DataRow _
                    In dtblStatTypes _
                    Where StatTypeRow("Stat_Type_ID") = iStatTypeID _
                    Select StatTypeRow

            ' Stat_Type must match a StatField member name exactly, or Enum.Parse throws. An ID
            ' missing from dtblStatTypes gives Nothing from StatType(0), and the field read then
            ' throws.
            Return [Enum].Parse(GetType(clsScorekeeper.StatField), StatType(0)("Stat_Type"))

        Catch ex As Exception
            Throw New Exception("frmGameResults.GetStatType->" & ex.Message, ex)
        End Try
    End Function
    ''' <summary>
    ''' Saving replaces all of the game's stats. Everything stored for iGameID is deleted, then each
    ''' positive period value is inserted again. Totals grids are not saved; totals are rebuilt from
    ''' the periods on load. bStatsSaved is set before the writes, so Stats_Saved is True once a
    ''' save has been attempted, even if a later step throws.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            'update the game info
            game.Game_Results = txtComments.Text
            ' Comments are written first, separately from the stats.
            game.UpdateGame()

            'Add the results to the database
            bStatsSaved = True

            'if the game is being edited then the stats are deleted first
            'Stats exist, so delete and reinsert
            stat.DeleteStatsForGameID(iGameID)

            'save the player total stats to the database
            Call SavePlayerTotals()

            'save the opponent total stats to the database
            Call SaveOpponentTotals()

            notify.SuccessNotification("Stats Saved!", "Success")

        Catch ex As Exception
            Dim errHandler As clsErrorHandler
            errHandler = New clsErrorHandler
            notify.ErrorNotification("Could not save stats.", errHandler.InsertError("frmGameResults.cmdSave_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Writes every period grid cell holding a positive whole number; 0, blank, negative and
    ''' non-numeric cells are not stored. The period comes from the tab name: "tabPlayPeriod3" minus
    ''' its 13 prefix characters gives 3.
    ''' </summary>
    Private Sub SavePlayerTotals()
        Dim iColCtr, iPeriod, i, iSeasonPlayerID, iStatTypeID, iStatValue As Integer
        Dim dgvTeamPlayerStats As DataGridView
        Dim tabctrlPlayer As TabControl
        Dim tabTempPage As TabPage
        Try
            dgvTeamPlayerStats = New DataGridView
            tabTempPage = New TabPage

            'find the current tab control in order to get the current tab
            tabctrlPlayer = Me.Controls.Find("tabctrlPlayerResults", True)(0)

            'get all the datagrids on the tab control
            For Each tabObj As Object In tabctrlPlayer.Controls
                'get the current tab if we are on a tab page
                If tabTempPage.GetType Is tabObj.GetType Then
                    tabTempPage = tabObj
                    'don't read the totals tab since it just displays the totals. It is not
                    'an actual tab
                    If tabTempPage.Name <> sPlayerTotalTabName Then
                        'get the period from the name of the tab page
                        'this should return 1 thru the number of periods
                        iPeriod = Microsoft.VisualBasic.Right(tabTempPage.Name, tabTempPage.Name.Length - sPlayerPeriodTabName.Length)

                        'read each control on the tab page
                        For Each control As Object In tabTempPage.Controls
                            'if a control is a datagridview, then read it to get the totals
                            If dgvTeamPlayerStats.GetType Is control.GetType Then
                                dgvTeamPlayerStats = control

                                'for every row of the datagrid
                                For i = 0 To dgvTeamPlayerStats.Rows.Count - 1

                                    'for every column
                                    For iColCtr = 0 To dgvTeamPlayerStats.Columns.Count - 1
                                        'Read the column to see what value to set. The column name is the
                                        'the season player id and the stat type.
                                        'If iColCtr = 0, then we are on the season player id which is hidden
                                        'If iColCtr = 1 then we are on the first column of the grid which contains
                                        'the player's name, so skip both these

                                        If iColCtr = 0 Then
                                            iSeasonPlayerID = dgvTeamPlayerStats.Rows(i).Cells(iColCtr).Value
                                        ElseIf iColCtr > 1 Then
                                            iStatTypeID = Microsoft.VisualBasic.Right(dgvTeamPlayerStats.Columns(iColCtr).Name, _
                                                                dgvTeamPlayerStats.Columns(iColCtr).Name.Length - _
                                                                sStatColName.Length)

                                            'if the stat value is not blank or 0, then insert it into the database
                                            If Integer.TryParse(dgvTeamPlayerStats.Rows(i).Cells(iColCtr).Value, iStatValue) Then
                                                If iStatValue > 0 Then
                                                    stat.InsertStatForOurTeam(iGameID, iPeriod, iSeasonPlayerID, _
                                                                            iStatTypeID, iStatValue)
                                                End If
                                            End If
                                        End If
                                    Next iColCtr
                                Next i
                            End If
                        Next control
                    End If
                End If
            Next tabObj

        Catch ex As Exception
            Throw New Exception("frmGameResults.SavePlayerTotals->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Every opponent tab is taken as a period tab: "tabOppPeriod2" minus its 12 prefix characters
    ''' gives period 2. Only row 0 is read, and only positive values are stored.
    ''' </summary>
    Private Sub SaveOpponentTotals()
        Dim i, iPeriod, iStatTypeID, iStatValue As Integer
        Dim dgvOpp As DataGridView
        Dim tabctrlOpp As TabControl
        Dim tabTempPage As TabPage
        Try
            dgvOpp = New DataGridView
            tabTempPage = New TabPage

            'find the current tab control in order to get the current tab
            tabctrlOpp = Me.Controls.Find("tabctrlOpponentResults", True)(0)

            'get all the datagrids on the tab control
            For Each tabObj As Object In tabctrlOpp.Controls
                'get the current tab if we are on a tab page
                If tabTempPage.GetType Is tabObj.GetType Then
                    tabTempPage = tabObj
                    'get the period from the name of the tab page
                    'this should return 1 thru the number of periods
                    iPeriod = Microsoft.VisualBasic.Right(tabTempPage.Name, tabTempPage.Name.Length - sOppPeriodTabName.Length)

                    'read each control on the tab page
                    For Each control As Object In tabTempPage.Controls
                        'if a control is a datagridview, then read it to get the totals
                        If dgvOpp.GetType Is control.GetType Then
                            dgvOpp = control

                            'for every column of the datagrid
                            For i = 0 To dgvOpp.Columns.Count - 1

                                'Read the column to see what value to set. The column name is the
                                'the season player id and the stat type.
                                iStatTypeID = Microsoft.VisualBasic.Right(dgvOpp.Columns(i).Name, _
                                                    dgvOpp.Columns(i).Name.Length - _
                                                    sStatColName.Length)
                                'if the stat value is not blank or 0, then insert it into the database
                                If Integer.TryParse(dgvOpp.Rows(0).Cells(i).Value, iStatValue) Then
                                    If iStatValue > 0 Then
                                        stat.InsertStatForOpponent(iGameID, iPeriod, iStatTypeID, iStatValue)
                                    End If
                                End If
                            Next i
                        End If
                    Next control
                End If
            Next tabObj

        Catch ex As Exception
            Throw New Exception("frmGameResults.SaveOpponentTotals->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Must be set before the form is shown; it is read only during Load.
    ''' </summary>
    Public Property Season_ID() As Integer
        Get
            Return iSeasonID
        End Get
        Set(ByVal iNewSeasonID As Integer)
            iSeasonID = iNewSeasonID
        End Set
    End Property
    ''' <summary>
    ''' Used at load and by every stats read, delete and insert for this game.
    ''' </summary>
    Public Property Game_ID() As Integer
        Get
            Return iGameID
        End Get
        Set(ByVal iNewGameID As Integer)
            iGameID = iNewGameID
        End Set
    End Property
    ''' <summary>
    ''' Lets the invoking form see whether Save was clicked.
    ''' </summary>
    Public ReadOnly Property Stats_Saved() As Boolean
        Get
            Return bStatsSaved
        End Get
    End Property

End Class
