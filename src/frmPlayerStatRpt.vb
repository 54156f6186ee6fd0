Option Explicit On

''' <summary>
''' One player's stats for one team: the seasons played for it, the number of games, and each
''' active stat type's total and average per game.
''' </summary>
Public Class frmPlayerStatRpt
    Private myutil As clsScoreKeepUtilLib
    Private util As clsUtilityLib
    Private stat As clsStats
    Private game As clsGames
    Private notify As clsNotify
    ''' <summary>
    ''' Stays -1 unless Team_ID sets it. The same value filters the player list and is passed to
    ''' every season, game-count and stat query.
    ''' </summary>
    Private iTeamID As Integer = -1

    Private Sub frmPlayerStatRpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The helper objects are created before the list is filled, because filling it runs
            ' ShowPlayerStats, which uses util, stat and game.
            myutil = New clsScoreKeepUtilLib
            util = New clsUtilityLib
            stat = New clsStats
            game = New clsGames
            notify = New clsNotify

            ' Binding the list selects its first player, which shows that player's stats.
            myutil.FillPlayersListBox(lstPlayers, clsScoreKeepUtilLib.LimitPlayerResults.LimitByTeam, , iTeamID)
        Catch ex As Exception
            Dim myError As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", myError.InsertError("frmPlayerStatRpt.frmPlayerStatRpt_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub lstPlayers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPlayers.SelectedIndexChanged
        Try
            ' ShowPlayerStats rethrows with its name prefixed. Here that error is logged and
            ' shown, leaving the controls filled only as far as it got.
            ShowPlayerStats()
        Catch ex As Exception
            Dim myError As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", myError.InsertError("frmPlayerStatRpt.lstPlayers_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub ShowPlayerStats()
        Try
            Dim season As New clsSeasons
            Dim dtblSeasons As DataTable
            Dim dtblStatTypes As DataTable
            Dim iPlayerID As Integer
            Dim iGames As Integer
            Dim iTotal As Integer
            Dim iRow As Integer

            ' The controls are cleared before the null check, so an empty selection shows a blank
            ' report instead of the previous player's figures.
            lstSeasons.Items.Clear()
            dgvStats.Rows.Clear()
            txtGames.Text = ""
            If lstPlayers.SelectedValue Is Nothing Then Exit Sub
            iPlayerID = CInt(lstPlayers.SelectedValue)

            dtblSeasons = season.GetSeasonsForTeamAndPlayerID(iTeamID, iPlayerID)
            For iRow = 0 To dtblSeasons.Rows.Count - 1
                ' One season object is reused: Season_ID must be set before GetSeasonForSeasonID
                ' loads the matching Season_Name.
                season.Season_ID = util.DsIntField(dtblSeasons, iRow, "Season_ID", 0)
                season.GetSeasonForSeasonID()
                lstSeasons.Items.Add(season.Season_Name)
            Next

            ' This count is shown and is also the divisor for every average below.
            iGames = game.GetGameCountForPlayerID(iPlayerID, iTeamID)
            txtGames.Text = CStr(iGames)

            dtblStatTypes = stat.GetStatTypes(True)
            For iRow = 0 To dtblStatTypes.Rows.Count - 1
                ' Stat_Type selects the total to query, while Display_Name is only the grid label.
                iTotal = stat.GetStatTotalForPlayerAndTeam(util.DsStrField(dtblStatTypes, iRow, "Stat_Type", False, Nothing), iPlayerID, iTeamID)
                ' The average is the total over games, e.g. 25 over 10 gives "2.5". With zero
                ' games it shows "0.0" instead of dividing by zero.
                dgvStats.Rows.Add(util.DsStrField(dtblStatTypes, iRow, "Display_Name", False, Nothing), iTotal, _
                                  Format(If(iGames = 0, 0, iTotal / iGames), "0.0"))
            Next
        Catch ex As Exception
            ' Prefixing the method name lets the logged message carry the call chain back to the
            ' handler.
            Throw New Exception("frmPlayerStatRpt.ShowPlayerStats->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only takes effect if set before the form loads.
    ''' </summary>
    Public Property Team_ID() As Integer
        Get
            Return iTeamID
        End Get
        Set(ByVal value As Integer)
            ' Load reads this value to fill the list.
            iTeamID = value
        End Set
    End Property
End Class
