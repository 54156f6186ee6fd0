''' <summary>
''' This form lays out one tab per period of a season, each holding a ctrlLineups for one game, and
''' keeps a grid that counts, for every active player, how many periods they play in each position
''' and how many they sit out. Season_ID and Game_ID must be set before the form loads. The lineup
''' controls raise events that this form handles to raise or lower counts in the shared table
''' dtblPlayerPos. That table is rebuilt from the game's saved positions at load and again on a grid
''' reset. Buttons open a season-wide count form and a print form.
''' </summary>
Public Class frmSetLineups

#Region " Class Declarations "

    ''' <summary>
    ''' Both IDs start at -1, which Load treats as not passed in and reports as an error.
    ''' </summary>
    Private iSeasonID As Integer
    Private iGameID As Integer
    Private season As clsSeasons
    Private game As clsGames
    ''' <summary>
    ''' One row per active player, holding a Player_Name column, one Integer count column per season
    ''' position and a final Out column; it is bound to dgvPositions.
    ''' </summary>
    Private dtblPlayerPos As DataTable
    Private util As clsUtilityLib
    ''' <summary>
    ''' Column name of the sit-out count, shared by the table builder and the add and remove
    ''' routines.
    ''' </summary>
    Private sOutText As String = "Out"
    Private bFormIsBuilt As Boolean = False
    Private notify As clsNotify

#End Region

#Region " Methods and Other Members "

    Public Sub New()
        MyBase.New()

        '  This call is required by the Windows Form Designer.
        InitializeComponent()

        '  Add any initialization after the InitializeComponent() call.
        iSeasonID = -1
        iGameID = -1
    End Sub

    Private Sub frmSetLineups_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim ctrlPosDets As New ctrlLineups
            Dim i As Integer
            Dim lbl1 As Label
            Dim tabCurrent As New TabPage
            util = New clsUtilityLib
            season = New clsSeasons
            game = New clsGames
            notify = New clsNotify
            ' Any exception here, including this one, is caught below and shown through notify
            ' rather than letting the form crash.
            If iSeasonID = -1 Or _
               iGameID = -1 Then
                Throw New Exception("Programming Error! Season ID or Game ID not passed in to form.")
            Else
                season.Season_ID = iSeasonID
                ' Loading the season supplies Number_Of_Periods, which sets the tab count here and
                ' each player's starting Out count later.
                season.GetSeasonForSeasonID()
                game.Game_ID = iGameID
                ' create a tab page for each period in the season 
                For i = 1 To season.Number_Of_Periods
                    tabCurrent = New TabPage
                    tabCurrent.Name = "page" & CStr(i)
                    ' Exactly four periods gives tabs "Quarter 1" to "Quarter 4"; any other count
                    ' uses "Half", so two periods give "Half 1" and "Half 2".
                    tabCurrent.Text = CStr(IIf(season.Number_Of_Periods = 4, "Quarter ", "Half ") & i)
                    ctrlPosDets = New ctrlLineups
                    ctrlPosDets.Top = 5
                    ctrlPosDets.Left = 5
                    ctrlPosDets.Season_ID = iSeasonID
                    ctrlPosDets.Game_ID = iGameID
                    ctrlPosDets.Period_Number = i
                    ' These handlers tie each period's drag, right-click and reset actions to the
                    ' count updates in this form.
                    AddHandler ctrlPosDets.PlayerPositioned, AddressOf PlayerPositioned
                    AddHandler ctrlPosDets.PlayerRemoved, AddressOf PlayerRemoved
                    AddHandler ctrlPosDets.GridReset, AddressOf GridReset
                    tabCurrent.Controls.Add(ctrlPosDets)
                    TabControl1.Controls.Add(tabCurrent)
                Next
                ' create a label to give instructions for use of form
                lbl1 = New Label
                lbl1.Width = 220
                lbl1.Height = 15
                lbl1.Text = "Drag player to position, right-click to remove."
                lbl1.ForeColor = Color.Red
                lbl1.Top = 7
                ' Right-aligns the label with the tab control, e.g. a width of 600 puts its left
                ' edge at 380.
                lbl1.Left = TabControl1.Width - lbl1.Width
                Me.Controls.Add(lbl1)
                lbl1.BringToFront()
                ' The table must exist before the saved positions are replayed, because
                ' AddPlayerToPosition writes straight into dtblPlayerPos.
                dtblPlayerPos = BuildPlayerPositionDataTable()
                AddPositionRowsForGame()
                dgvPositions.DataSource = dtblPlayerPos
                bFormIsBuilt = True
            End If
        Catch ex As Exception
            Dim errObj As New clsErrorHandler

            notify.ErrorNotification("Could not load form.", errObj.InsertError("frmSetLineups.frmSetLineups_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the position for the scheme and name, then adds one period at that position for the
    ''' player; errors are prefixed with this method's name and rethrown to the control that raised
    ''' the event.
    ''' </summary>
    Private Sub PlayerPositioned(ByVal sPlayerName As String, ByVal sPositionName As String, _
                                 ByVal iSchemeID As Integer)
        Try
            Dim pos As New clsPositions
            pos.Scheme_ID = iSchemeID

            ' call the stored procedure to get an existing position
            pos.Position_Name = sPositionName
            pos.GetPositionForSchemeAndName()

            AddPlayerToPosition(sPlayerName, sPositionName)
        Catch ex As Exception
            Throw New Exception("frmSetLineups.PlayerPositioned->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of PlayerPositioned: after the same lookup it takes one period away from the player
    ''' at that position.
    ''' </summary>
    Private Sub PlayerRemoved(ByVal sPlayerName As String, ByVal sPositionName As String, _
                              ByVal iSchemeID As Integer)
        Try
            Dim pos As New clsPositions
            pos.Scheme_ID = iSchemeID

            ' call the stored procedure to get an existing position
            pos.Position_Name = sPositionName
            pos.GetPositionForSchemeAndName()

            RemovePlayerFromPosition(sPlayerName, sPositionName)
        Catch ex As Exception
            Throw New Exception("frmSetLineups.PlayerRemoved->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' A period's Reset shows its saved lineup again, so the counts are rebuilt from the saved
    ''' lineups.
    ''' </summary>
    Private Sub GridReset()
        Try
            ' A fresh table starts every player at zero in every position and out for all periods,
            ' so replaying the saved lineups does not count on top of older totals.
            dtblPlayerPos = BuildPlayerPositionDataTable()
            AddPositionRowsForGame()
            dgvPositions.DataSource = dtblPlayerPos
        Catch ex As Exception
            Throw New Exception("frmSetLineups.GridReset->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Replays each saved player and position row of the game through AddPlayerToPosition, so a
    ''' player saved at one position in three periods ends with 3 there and Out lowered by 3.
    ''' </summary>
    Private Sub AddPositionRowsForGame()
        Dim dtbl As New DataTable
        Dim i As Integer
        Try
            dtbl = game.GetPlayerPositionsForGameID()
            For i = 0 To dtbl.Rows.Count - 1
                AddPlayerToPosition(util.DsStrField(dtbl, i, "Player_Name", False, Nothing), util.DsStrField(dtbl, i, "Position_Name", False, Nothing))
            Next
        Catch ex As Exception
            Throw New Exception("frmSetLineups.AddGroupOrPositionRowsForGame->" & _
                ex.Message, ex)
        End Try
    End Sub

    Private Sub cmdShowPosForSeason_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShowPosForSeason.Click
        Try
            ' Opens the season count form without blocking this one.
            Dim frm As New frmSeasonPositionCount

            frm.Season_ID = iSeasonID
            frm.Show()
        Catch ex As Exception
            Dim errObj As New clsErrorHandler

            notify.ErrorNotification("Could not load form.", errObj.InsertError("frmSetLineups.cmdShowPosForSeason_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Builds the count table's schema and one row per player returned for the season, with
    ''' position cells left empty until counts are added.
    ''' </summary>
    Private Function BuildPlayerPositionDataTable() As DataTable
        Try
            Dim dtbl As New DataTable
            Dim col As DataColumn
            Dim row As DataRow
            Dim dtblPlayers As New DataTable
            Dim i As Integer
            Dim objPlayers As New clsPlayers
            Dim objPositions As New clsPositions
            Dim dtblPositions As New DataTable

            col = New DataColumn  ' add a player name column
            col = New DataColumn("Player_Name", GetType(String))
            dtbl.Columns.Add(col)
            ' add columns for positions in the season
            dtblPositions = objPositions.GetPositionsForSeasonID(iSeasonID)
            For i = 0 To dtblPositions.Rows.Count - 1
                ' The column name falls back to the row index as text; two positions with the same
                ' name make Columns.Add throw a duplicate name error.
                col = New DataColumn(util.DsStrField(dtblPositions, i, "Position_Name", False, CStr(i)), GetType(Integer))
                dtbl.Columns.Add(col)
            Next
            ' add a column for the periods player is out
            col = New DataColumn(sOutText, GetType(Integer))
            dtbl.Columns.Add(col)
            ' get all the active players 
            objPlayers.Season_ID = iSeasonID
            dtblPlayers = objPlayers.GetPlayersForSeasonID(False)
            For i = 0 To dtblPlayers.Rows.Count - 1
                ' add a row for player
                row = dtbl.NewRow
                row.Item("Player_Name") = util.DsStrField(dtblPlayers, i, "Player_Name", False, Nothing)
                ' Every player starts out for every period, e.g. 4 with quarters.
                row.Item(sOutText) = season.Number_Of_Periods ' start out
                dtbl.Rows.Add(row)
            Next

            Return dtbl
        Catch ex As Exception
            Throw New Exception("frmSetLineups.BuildPlayerPositionDataTable->" + _
                ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' For each row whose name matches, adds one to the position cell, read with 0 as the default,
    ''' and takes one from Out without going below zero: Mid 0 and Out 4 become Mid 1 and Out 3. A
    ''' name with no matching row changes nothing, and a position with no column throws.
    ''' </summary>
    Private Sub AddPlayerToPosition(ByVal sPlayerName As String, ByVal sPositionName As String)
        Try
            Dim i As Integer
            Dim iIn As Integer
            Dim iOut As Integer
            iIn = 0
            iOut = 0
            For i = 0 To dtblPlayerPos.Rows.Count - 1
                If util.DsStrField(dtblPlayerPos, i, "Player_Name", False, Nothing) = sPlayerName Then
                    iIn = util.DsIntField(dtblPlayerPos, i, sPositionName, 0)
                    iIn += 1
                    dtblPlayerPos.Rows(i).Item(sPositionName) = iIn
                    iOut = util.DsIntField(dtblPlayerPos, i, sOutText, season.Number_Of_Periods)
                    If iOut > 0 Then
                        iOut -= 1
                    End If
                    dtblPlayerPos.Rows(i).Item(sOutText) = iOut
                End If
            Next

            ' Rebinding the grid makes it show the changed counts.
            dgvPositions.DataSource = dtblPlayerPos
        Catch ex As Exception
            Throw New Exception("frmSetLineups.AddPlayerToPosition->" + ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reverses AddPlayerToPosition: the position count drops but not below zero and Out rises but
    ''' not above the period count, so Mid 1 and Out 3 become 0 and 4, and a second removal leaves 0
    ''' and 4.
    ''' </summary>
    Private Sub RemovePlayerFromPosition(ByVal sPlayerName As String, ByVal sPositionName As String)
        Try
            Dim i As Integer
            Dim iIn As Integer
            Dim iOut As Integer
            iIn = 0
            iOut = 0
            For i = 0 To dtblPlayerPos.Rows.Count - 1
                If util.DsStrField(dtblPlayerPos, i, "Player_Name", False, Nothing) = sPlayerName Then
                    iIn = util.DsIntField(dtblPlayerPos, i, sPositionName, 0)
                    If iIn > 0 Then iIn -= 1
                    dtblPlayerPos.Rows(i).Item(sPositionName) = iIn
                    iOut = util.DsIntField(dtblPlayerPos, i, sOutText, season.Number_Of_Periods)
                    If iOut < season.Number_Of_Periods Then
                        iOut += 1
                    End If
                    dtblPlayerPos.Rows(i).Item(sOutText) = iOut
                End If
            Next
            dgvPositions.DataSource = dtblPlayerPos
        Catch ex As Exception
            Throw New Exception("frmSetLineups.RemovePlayerFromPosition->" + ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only re-binds the grid to the current counts, reporting any failure through notify.
    ''' </summary>
    Private Sub rdoShowTotalsForGroup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ShowPositionOrGroupTotals()
        Catch ex As Exception
            Dim errObj As New clsErrorHandler

            notify.ErrorNotification("Problem with selection.", errObj.InsertError("frmSetLineups.rdoShowTotalsForGroup_CheckedChanged->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub ShowPositionOrGroupTotals()
        Try
            dgvPositions.DataSource = dtblPlayerPos
        Catch ex As Exception
            Throw New Exception("frmSetLineups.ShowPositionOrGroupTotals->" + ex.Message, ex)
        End Try
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Try
            ' The print form gets only the game ID.
            Dim frm As New frmPrintLineups

            frm.Game_ID = iGameID
            frm.Show()
        Catch ex As Exception
            Dim errObj As New clsErrorHandler

            notify.ErrorNotification("Could not print.", errObj.InsertError("frmSetLineups.cmdPrint_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub frmSetLineups_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Try
            ' Below 750 pixels of form height the grid keeps its current height; any error here is
            ' swallowed.
            If Me.Height >= 750 Then
                ResizeGrid()
            End If
        Catch ex As Exception
            ex = Nothing ' this suppresses minimize form error
        End Try
    End Sub

    Private Sub ResizeGrid()
        Try
            ' Stretches the grid to 50 pixels above the form's bottom edge, e.g. form height 800
            ' with grid top 100 gives 650.
            dgvPositions.Height = Me.Height - dgvPositions.Top - 50
        Catch ex As Exception
            Throw New Exception("frmSetLineups.ResizeGrid->" & ex.Message, ex)
        End Try
    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' Must be set before the form is shown, since Load reads it.
    ''' </summary>
    Public Property Season_ID() As Integer
        Get
            Return iSeasonID
        End Get
        Set(ByVal Value As Integer)
            iSeasonID = Value
        End Set
    End Property

    Public Property Game_ID() As Integer
        Get
            Return iGameID
        End Get
        Set(ByVal Value As Integer)
            iGameID = Value
        End Set
    End Property

#End Region

End Class
