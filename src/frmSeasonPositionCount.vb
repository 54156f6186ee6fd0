''' <summary>
''' Builds a grid that counts, for each player in a season, how many times they played each
''' position, plus an "Out" column for the periods they sat out. If no season ID is set before the
''' form loads, team and season dropdowns drive the selection; otherwise the counts are built during
''' load. GetCounts loads the season, computes the total number of periods, builds an empty table
''' with one integer column per position, and then ShowPositions tallies each assignment into that
''' table and binds it to the grid. The season, game and dtblPlayerPos fields are shared between
''' these steps, so the steps must run in that order.
''' </summary>
Public Class frmSeasonPositionCount
    Private iSeasonID As Integer
    Private season As clsSeasons
    Private game As clsGames
    Private playerpos As clsPlayerPositions
    Private dtblPlayerPos As DataTable
    Private util As clsUtilityLib
    Private myutil As clsScoreKeepUtilLib
    ''' <summary>
    ''' Column name for the sat-out count, used both to create that column and to update it, so the
    ''' two always match.
    ''' </summary>
    Private sOutText As String = "Out"
    ''' <summary>
    ''' Total periods in the season, used as each player's starting Out value, e.g. 10 games × 4
    ''' periods = 40.
    ''' </summary>
    Private iBreakCnt As Integer = 1
    ''' <summary>
    ''' Becomes True only after load finishes, so the team handler cannot overwrite a preset iTeamID
    ''' while the combo boxes are first filled.
    ''' </summary>
    Private bFormBuilt As Boolean = False
    ''' <summary>
    ''' -1 means no team was preselected through the Team_ID property.
    ''' </summary>
    Private iTeamID As Integer = -1
    Private notify As clsNotify

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        iSeasonID = -1
    End Sub

    Private Sub frmSeasonPositionCount_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            playerpos = New clsPlayerPositions
            season = New clsSeasons
            game = New clsGames
            util = New clsUtilityLib
            myutil = New clsScoreKeepUtilLib
            notify = New clsNotify

            ' Season_ID is -1 unless a caller set it before the form was shown.
            If iSeasonID = -1 Then
                'a -1 means the season id is not known yet,
                'so the team and season dropdown menus
                'have to be displayed
                grpSelections.Visible = True
                myutil.FillTeamsComboBox(cbTeams)
                myutil.FillSeasonsComboBox(cbSeasons, cbTeams.SelectedValue)

                If iTeamID > 0 Then
                    cbTeams.SelectedValue = iTeamID
                End If

                ' Unless a selection handler changed iSeasonID during the lines above, it is still
                ' -1 here, so the Else branch takes whichever season is showing.
                If iTeamID > 0 And iSeasonID > 0 Then
                    'If you come here after being in another form,
                    'then the team and season must be pre-selected
                    cbTeams.SelectedValue = iTeamID
                    cbSeasons.SelectedValue = iSeasonID
                Else
                    iSeasonID = cbSeasons.SelectedValue
                End If
            Else
                'if the season id is already assigned, 
                'don't show the team and season dropdown
                grpSelections.Visible = False
                'Build the table with the total counts
                GetCounts()
            End If

            ' Reads the Team_ID and Season_Name values that GetSeasonForSeasonID loaded into
            ' season.
            ShowGameInfo()

            bFormBuilt = True
        Catch ex As Exception
            Dim error1 As New clsErrorHandler()
            notify.ErrorNotification("Could not load form.", error1.InsertError("frmSeasonPositionCount.frmSeasonPositionCount_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub GetCounts()
        Try
            ' Both objects need the ID before their lookups; GetBreakCount reads games from game
            ' and Number_Of_Periods from season.
            game.Season_ID = iSeasonID
            season.Season_ID = iSeasonID
            season.GetSeasonForSeasonID()
            ' Must run before the table is built, because iBreakCnt becomes each player's starting
            ' Out value.
            GetBreakCount()

            dtblPlayerPos = BuildPlayerPositionDataTable()
            ShowPositions()
        Catch ex As Exception
            Throw New Exception("frmSeasonPositionCount.GetCounts->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub cbTeams_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbTeams.SelectedIndexChanged
        Try
            If bFormBuilt Then
                ' User changes are recorded only after load, so a preset team survives the first
                ' fill.
                iTeamID = cbTeams.SelectedValue
            End If
            ' Reloads the seasons for the chosen team, which can change the season selection.
            myutil.FillSeasonsComboBox(cbSeasons, cbTeams.SelectedValue)
        Catch ex As Exception
            Dim error1 As New clsErrorHandler()
            notify.ErrorNotification("Problem with selection.", error1.InsertError("frmSeasonPositionCount.cbTeams_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub GetBreakCount()
        Try
            Dim iNumGames As Integer = 1
            Dim dtblGamesForSeason As DataTable

            'get the number of games
            dtblGamesForSeason = game.GetGamesForSeason

            If dtblGamesForSeason IsNot Nothing Then
                'this is the number of games in the season
                iNumGames = dtblGamesForSeason.Rows.Count
            End If

            ' A season with no games counts as one game, so the Out total equals the periods per
            ' game; e.g. 0 games with 4 periods gives 4.
            If iNumGames = 0 Then
                iNumGames = 1
            End If

            ' Example: 12 games × 3 periods = 36 periods that each player could sit out.
            iBreakCnt = iNumGames * season.Number_Of_Periods
        Catch ex As Exception
            Throw New Exception("frmSeasonPositionCount.GetBreakCount->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub ShowPositions()
        Dim dtblPlayerPositions As DataTable
        Dim ii As Integer
        Dim ex As Exception

        Try
            dtblPlayerPositions = New DataTable
            dtblPlayerPositions = playerpos.GetPlayerPositionsForSeasonID(iSeasonID)

            ' Each row is one assignment of a player to a position; it adds 1 to that position's
            ' cell and takes 1 from the player's Out cell.
            For ii = 0 To dtblPlayerPositions.Rows.Count - 1
                AddPlayerToPosition(util.DsStrField(dtblPlayerPositions, ii, "Player_Name", False, Nothing), util.DsStrField(dtblPlayerPositions, ii, "Position_Name", False, Nothing))
            Next

            ' The grid is unbound before Rows.Clear, because clearing rows on a data-bound
            ' DataGridView throws; it is then rebound to the freshly filled table.
            dgvPositions.DataSource = Nothing
            dgvPositions.Rows.Clear()
            dgvPositions.DataSource = dtblPlayerPos
        Catch ex
            Throw New Exception("frmSeasonPositionCount.ShowPositions->" & ex.Message, ex)
        End Try
    End Sub

    Private Function BuildPlayerPositionDataTable() As DataTable
        Try
            Dim dtblPlayerPos As New DataTable
            Dim dcol As New DataColumn
            Dim drow As DataRow
            Dim dposition As New clsPositions
            Dim dtblPositions As New DataTable
            Dim dplayers As New clsPlayers
            Dim dtblPlayers As New DataTable
            Dim ii As Integer

            dcol = New DataColumn("Player_Name", GetType(String))
            dtblPlayerPos.Columns.Add(dcol)

            dtblPositions = dposition.GetPositionsForSeasonID(iSeasonID)

            For ii = 0 To dtblPositions.Rows.Count - 1
                ' Column names must match the Position_Name values read in ShowPositions, or the
                ' Item lookup in AddPlayerToPosition fails; DataTable also rejects two positions
                ' with the same name.
                dcol = New DataColumn(util.DsStrField(dtblPositions, ii, "Position_Name", False, ii), GetType(Integer))
                dtblPlayerPos.Columns.Add(dcol)
            Next

            ' The Out column is added last, so it shows to the right of every position.
            dcol = New DataColumn(sOutText, GetType(Integer))
            dtblPlayerPos.Columns.Add(dcol)

            dplayers.Season_ID = iSeasonID
            dtblPlayers = dplayers.GetPlayersForSeasonID(False)
            For ii = 0 To dtblPlayers.Rows.Count - 1
                drow = dtblPlayerPos.NewRow
                drow("Player_Name") = util.DsStrField(dtblPlayers, ii, "Player_Name", False, Nothing)
                ' Every player starts out for all periods, and each later assignment moves one
                ' period from Out to a position.
                drow(sOutText) = iBreakCnt
                dtblPlayerPos.Rows.Add(drow)
            Next

            Return dtblPlayerPos
        Catch ex As Exception
            Throw New Exception("frmSeasonPositionCount.BuildPlayerPositionDataTable->" & ex.Message, ex)
        End Try
    End Function

    Private Sub AddPlayerToPosition(ByVal sPlayerName As String, ByVal sPositionName As String)
        Dim ii As Integer
        Dim iCount As Integer
        Dim iOut As Integer
        Dim ex As Exception
        Try
            iCount = 0
            iOut = 0

            ' Matching is by name text, so two players with the same name would both be updated.
            For ii = 0 To dtblPlayerPos.Rows.Count - 1
                If util.DsStrField(dtblPlayerPos, ii, "Player_Name", False, Nothing) = sPlayerName Then
                    ' Position cells start empty, so the first assignment counts up from the
                    ' default of 0.
                    iCount = util.DsIntField(dtblPlayerPos, ii, sPositionName, 0)
                    iCount = iCount + 1
                    dtblPlayerPos.Rows(ii).Item(sPositionName) = iCount

                    iOut = util.DsIntField(dtblPlayerPos, ii, sOutText, season.Number_Of_Periods)
                    ' Stops at zero, so more assignments than periods never give a negative Out;
                    ' e.g. Out 36 with two assignments becomes 34.
                    If iOut > 0 Then
                        iOut = iOut - 1
                    End If
                    dtblPlayerPos.Rows(ii).Item(sOutText) = iOut
                End If
            Next
        Catch ex
            Throw New Exception("frmSeasonPositionCount.AddPlayerToPosition->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub ShowGameInfo()
        Try
            Dim dteam As clsTeams

            dteam = New clsTeams
            ' The team shown comes from the loaded season record, not from iTeamID.
            dteam.Team_ID = season.Team_ID
            dteam.GetTeamForID()

            lblTeam.Text = "Team: " & dteam.Team_Name
            lblSeason.Text = "Season: " & season.Season_Name
        Catch ex As Exception
            Throw New Exception("frmSeasonPositionCount.ShowGameInfo->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub cbSeasons_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSeasons.SelectedIndexChanged
        Try
            ' Each season choice rebuilds the whole table and the labels.
            iSeasonID = cbSeasons.SelectedValue
            GetCounts()
            ShowGameInfo()
        Catch ex As Exception
            Dim error1 As New clsErrorHandler()
            notify.ErrorNotification("Problem with selection.", error1.InsertError("frmSeasonPositionCount.cbSeasons_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try
    End Sub

    Public Property Season_ID() As Integer
        Get
            Return iSeasonID
        End Get
        Set(ByVal value As Integer)
            iSeasonID = value
        End Set
    End Property

    Private Sub frmSeasonPositionCount_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Try
            ' Resize errors are swallowed so that resizing the window never raises an error
            ' message.
            ResizeGrid()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ResizeGrid()
        Try
            ' Keeps the grid filling the form, with fixed pixel margins for the border and the
            ' controls above it.
            dgvPositions.Width = Me.Width - 30
            dgvPositions.Height = Me.Height - dgvPositions.Top - 50
        Catch ex As Exception
            Throw New Exception("frmEditAllPlayers.ResizeGrid->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Takes effect only if it is set before the form loads, where it preselects the team.
    ''' </summary>
    Public WriteOnly Property Team_ID() As Integer
        Set(ByVal value As Integer)
            iTeamID = value
        End Set
    End Property

End Class
