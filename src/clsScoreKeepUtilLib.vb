''' <summary>
''' Fills WinForms ComboBox and ListBox controls with lookup data and works out how many period
''' breaks a season has. Each fill method creates a fresh data object (clsTeams, clsSeasons,
''' clsPlayers, clsSchemes or clsGames), sets the filter ID it needs, and fetches a DataTable. It
''' then binds that table by naming its ID column as ValueMember and its name column as
''' DisplayMember. The period list is built in memory instead. Every method catches any failure and
''' rethrows it with its own name as a prefix, so messages chain like
''' "clsScoreKeepUtilLib.FillSeasonsComboBox-&gt;clsSeasons.GetSeasonsForTeam-&gt;...", with the
''' original kept as InnerException.
''' </summary>
Public Class clsScoreKeepUtilLib
    Dim util As clsUtilityLib

    ''' <summary>
    ''' Chooses the query used by FillPlayersComboBox and FillPlayersListBox. LimitBySeason uses
    ''' only the season ID, LimitByTeam uses only the team ID, and LimitByNothing loads all players.
    ''' </summary>
    Public Enum LimitPlayerResults
        LimitBySeason
        LimitByTeam
        LimitByNothing
    End Enum

    Public Sub New()
        util = New clsUtilityLib
    End Sub

    Public Sub FillTeamsComboBox(ByRef cbTeams As ComboBox)
        Dim oTeams As clsTeams
        Dim dtTeams As DataTable

        Try

            oTeams = New clsTeams
            dtTeams = New DataTable

            dtTeams = oTeams.GetTeams()

            ' Value and display columns are set before DataSource so the control binds once with
            ' the right columns. The names must match the columns that GetTeams returns.
            cbTeams.ValueMember = "Team_ID"
            cbTeams.DisplayMember = "Team_Name"
            cbTeams.DataSource = dtTeams

        Catch ex As Exception
            Throw New Exception("clsScoreKeepUtilLib.FillTeamsComboBox->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' iTeamID must be a real team ID: clsSeasons starts Team_ID at -1 and GetSeasonsForTeam throws
    ''' for -1, which reaches the caller as a wrapped exception. Seasons arrive with the highest
    ''' Season_ID first, so the first item shown is the latest season.
    ''' </summary>
    Public Sub FillSeasonsComboBox(ByRef cbSeasons As ComboBox, ByVal iTeamID As Integer)
        Dim oSeasons As clsSeasons
        Dim dtSeasons As DataTable

        Try

            oSeasons = New clsSeasons
            dtSeasons = New DataTable
            oSeasons.Team_ID = iTeamID

            dtSeasons = oSeasons.GetSeasonsForTeam()

            cbSeasons.ValueMember = "Season_ID"
            cbSeasons.DisplayMember = "Season_Name"
            cbSeasons.DataSource = dtSeasons

        Catch ex As Exception
            Throw New Exception("clsScoreKeepUtilLib.FillSeasonsComboBox->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same query and binding as FillSeasonsComboBox, but for a ListBox.
    ''' </summary>
    Public Sub FillSeasonsListBox(ByRef lstSeasons As ListBox, ByVal iTeamID As Integer)
        Dim oSeasons As clsSeasons
        Dim dtSeasons As DataTable

        Try

            oSeasons = New clsSeasons
            dtSeasons = New DataTable
            oSeasons.Team_ID = iTeamID

            dtSeasons = oSeasons.GetSeasonsForTeam()

            lstSeasons.ValueMember = "Season_ID"
            lstSeasons.DisplayMember = "Season_Name"
            lstSeasons.DataSource = dtSeasons

        Catch ex As Exception
            Throw New Exception("clsScoreKeepUtilLib.FillSeasonsListBox->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the period choices in memory rather than reading them from the database.
    ''' SelectedValue is the period count (4 or 2), the same number stored as a season's
    ''' Number_Of_Periods and multiplied in GetBreakCount.
    ''' </summary>
    Public Sub FillNumPeriodsComboBox(ByRef cbNumPeriods As ComboBox)
        Dim dcPeriodName As DataColumn
        Dim dcPeriodID As DataColumn
        Dim drPeriods As DataRow
        Dim dtPeriods As DataTable

        Try

            dtPeriods = New DataTable
            dcPeriodID = New DataColumn("Period_Num", GetType(Integer))
            dtPeriods.Columns.Add(dcPeriodID)

            dcPeriodName = New DataColumn("Period_Name", GetType(String))
            dtPeriods.Columns.Add(dcPeriodName)

            ' Quarters is added first, so it is the item shown by default once the control is
            ' bound.
            drPeriods = dtPeriods.NewRow
            drPeriods("Period_Num") = 4
            drPeriods("Period_Name") = "Quarters"
            dtPeriods.Rows.Add(drPeriods)

            drPeriods = dtPeriods.NewRow
            drPeriods("Period_Num") = 2
            drPeriods("Period_Name") = "Halves"
            dtPeriods.Rows.Add(drPeriods)

            cbNumPeriods.ValueMember = "Period_Num"
            cbNumPeriods.DisplayMember = "Period_Name"
            cbNumPeriods.DataSource = dtPeriods

        Catch ex As Exception
            Throw New Exception("clsScorekeepUtilLib.FillNumPeriodsComboBox->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only the ID that matches LimitBy is used and the other is ignored. For example,
    ''' LimitBySeason with iSeasonID 7 sets Season_ID to 7 and never sets Team_ID. Any LimitBy value
    ''' other than the two checked falls into the Else branch, like LimitByNothing.
    ''' </summary>
    Public Sub FillPlayersComboBox(ByRef cbPlayers As ComboBox, ByVal LimitBy As LimitPlayerResults, Optional ByVal iSeasonID As Integer = -1, Optional ByVal iTeamID As Integer = -1)
        Dim oPlayers As clsPlayers
        Dim dtPlayers As DataTable

        Try

            oPlayers = New clsPlayers
            dtPlayers = New DataTable

            If LimitBy = clsScoreKeepUtilLib.LimitPlayerResults.LimitBySeason Then
                oPlayers.Season_ID = iSeasonID
                dtPlayers = oPlayers.GetPlayersForSeasonID(False)
            ElseIf LimitBy = clsScoreKeepUtilLib.LimitPlayerResults.LimitByTeam Then
                oPlayers.Team_ID = iTeamID
                dtPlayers = oPlayers.GetPlayersForTeamID()
            Else
                dtPlayers = oPlayers.GetAllPlayers(True, True)
            End If

            ' Every branch must return Player_ID and Player_Full_Name columns for this binding to
            ' work.
            cbPlayers.ValueMember = "Player_ID"
            cbPlayers.DisplayMember = "Player_Full_Name"
            cbPlayers.DataSource = dtPlayers

        Catch ex As Exception
            Throw New Exception("clsScoreKeepUtilLib.FillPlayersComboBox->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors FillPlayersComboBox for a ListBox, with the same branch rules.
    ''' </summary>
    Public Sub FillPlayersListBox(ByRef lstPlayers As ListBox, ByVal limitby As LimitPlayerResults, Optional ByVal iSeasonID As Integer = -1, Optional ByVal iTeamID As Integer = -1)
        Dim oPlayers As clsPlayers
        Dim dtPlayers As DataTable

        Try
            oPlayers = New clsPlayers
            dtPlayers = New DataTable

            If limitby = clsScoreKeepUtilLib.LimitPlayerResults.LimitBySeason Then
                oPlayers.Season_ID = iSeasonID
                dtPlayers = oPlayers.GetPlayersForSeasonID(False)
            ElseIf limitby = clsScoreKeepUtilLib.LimitPlayerResults.LimitByTeam Then
                oPlayers.Team_ID = iTeamID
                dtPlayers = oPlayers.GetPlayersForTeamID()
            Else
                dtPlayers = oPlayers.GetAllPlayers(True, True)
            End If

            lstPlayers.ValueMember = "Player_ID"
            lstPlayers.DisplayMember = "Player_Full_Name"
            lstPlayers.DataSource = dtPlayers

        Catch ex As Exception
            Throw New Exception("clsScoreKeepUtilLib.FillPlayersListBox->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Filters by season only: Season_ID is the one property set before GetSchemesForTeamAndSeason
    ''' is called.
    ''' </summary>
    Public Sub FillSchemesComboBox(ByRef cbSchemes As ComboBox, ByVal iSeasonID As Integer)
        Dim oSchemes As clsSchemes
        Dim dtSchemes As DataTable

        Try
            oSchemes = New clsSchemes
            dtSchemes = New DataTable
            oSchemes.Season_ID = iSeasonID

            dtSchemes = oSchemes.GetSchemesForTeamAndSeason()

            cbSchemes.ValueMember = "Scheme_ID"
            cbSchemes.DisplayMember = "Scheme_Name"
            cbSchemes.DataSource = dtSchemes

        Catch ex As Exception
            Throw New Exception("clsScoreKeepUtilLib.FillSchemesComboBox->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Binds the games of one season, with the text taken from the GameInfo column of the returned
    ''' table.
    ''' </summary>
    Public Sub FillGamesComboBox(ByRef cbGames As ComboBox, ByVal iSeasonID As Integer)
        Dim oGames As clsGames
        Dim dtGames As DataTable

        Try
            oGames = New clsGames
            dtGames = New DataTable
            oGames.Season_ID = iSeasonID

            dtGames = oGames.GetGamesForSeason()

            cbGames.ValueMember = "Game_ID"
            cbGames.DisplayMember = "GameInfo"
            cbGames.DataSource = dtGames

        Catch ex As Exception
            Throw New Exception("clsScoreKeepUtilLib.FillGamesComboBox->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns how many period breaks to plan for. When bForGame is True it returns the season's
    ''' period count alone. Otherwise it returns the number of games in the season times the periods
    ''' per game, so 10 games with Number_Of_Periods 4 gives 40.
    ''' </summary>
    Public Function GetBreakCount(ByVal iSeasonID As Integer, ByVal bForGame As Boolean) As Integer
        Dim oGames As clsGames
        Dim oSeasons As clsSeasons
        Dim dtGames As DataTable
        Dim iNumGames As Integer = 1
        Dim iBreakCount As Integer = 1

        Try

            oGames = New clsGames
            oSeasons = New clsSeasons
            iBreakCount = 1
            oSeasons.Season_ID = iSeasonID

            ' Loads Number_Of_Periods. If no row matches, the field keeps the Integer default of
            ' 0, so both branches then return 0.
            oSeasons.GetSeasonForSeasonID()

            If bForGame = False Then
                oGames.Season_ID = iSeasonID
                dtGames = oGames.GetGamesForSeason()

                ' A missing table and a season with no games both count as one game. So a new
                ' season with halves still yields 1 × 2 = 2 breaks.
                If dtGames IsNot Nothing Then
                    iNumGames = dtGames.Rows.Count
                End If

                If iNumGames = 0 Then
                    iNumGames = 1
                End If

                iBreakCount = iNumGames * oSeasons.Number_Of_Periods
            Else
                iBreakCount = oSeasons.Number_Of_Periods
            End If

            Return iBreakCount

        Catch ex As Exception
            Throw New Exception("clsScorekeepUtilLib.GetBreakCount->" & ex.Message, ex)
        End Try
    End Function
End Class
