' Runs the main window of a basketball season record keeper. The user picks a team and then one of
' its seasons, and the form lists that season's games and practice plans and fills four stat
' grids: player totals, player per-game averages, opponent totals and opponent averages. Choosing
' a team fills the season list, and choosing a season refreshes the games grid, which sets the
' game count iGameCnt that every later average divides by. Grid columns come from dtblStatTypes,
' so columns must be built before rows, and rows before stat values. Buttons and menu items open
' child dialogs and re-run the matching fill methods when those dialogs report a change.
Option Explicit On

Public Class frmMain
    ''' <summary>
    ''' util supplies the DataTable field readers and date formatting used by the fill methods;
    ''' myutil fills the team and season combo boxes.
    ''' </summary>
    Private util As clsUtilityLib
    Private myutil As clsScoreKeepUtilLib
    Private team As clsTeams
    Private season As clsSeasons
    Private plan As clsPracticePlan
    Private notify As clsNotify
    ''' <summary>
    ''' Set once at load from CheckForKey and combined with the enabled state of the new-game and
    ''' import-game buttons only, so viewing, practices, schemes and players stay usable when it is
    ''' False.
    ''' </summary>
    Private bMoreTrialRecords As Boolean
    Private game As clsGames
    ''' <summary>
    ''' Number of games in the selected season, written only by FillGamesDataGrid and used as the
    ''' divisor for the per-game points and stat averages. FillGamesDataGrid must run before
    ''' FillResultsDataGrid after a season change, or the averages are divided by the previous
    ''' season's count.
    ''' </summary>
    Private iGameCnt As Integer = 0
    Private player As clsPlayers
    ''' <summary>
    ''' Players of the selected season, reloaded by FillResultsDataGrid. Its row order sets the row
    ''' order of both player grids, which must match because AddPlayerStatsToDataGrid writes into
    ''' dgvPlayerAvgs with the row indexes of dgvPlayerTotals.
    ''' </summary>
    Private dtblPlayers As DataTable
    ''' <summary>
    ''' Stat types that each become one numerically named column in all four result grids. It is
    ''' loaded at startup and reloaded after stat types are edited, and every grid must be rebuilt
    ''' after a reload so the columns match it.
    ''' </summary>
    Private dtblStatTypes As DataTable
    ''' <summary>
    ''' One shared stat object for every query on this form; its Game_ID, Season_ID or
    ''' Season_Player_ID is set just before each call, so a caller must set the key it needs instead
    ''' of relying on a value left by another method.
    ''' </summary>
    Private stat As clsStats
    ''' <summary>
    ''' These names serve both as header text and as the keys used to find the percentage cells;
    ''' none parses as an integer, so the Integer.TryParse test that finds stat-type columns passes
    ''' over them.
    ''' </summary>
    Private sFtPercentColName As String = "FT%"
    Private s2ptPercentColName As String = "2pt%"
    Private s3ptPercentColName As String = "3pt%"
    Private sTotPercentColName As String = "Sh%"

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            util = New clsUtilityLib
            myutil = New clsScoreKeepUtilLib
            team = New clsTeams
            season = New clsSeasons
            notify = New clsNotify
            player = New clsPlayers
            stat = New clsStats
            plan = New clsPracticePlan
            ' Stat types must be loaded before the grids are built, since SetupTotalsDataGrid adds
            ' one column for each stat type row.
            dtblStatTypes = stat.GetStatTypes(True)
            SetupTotalsDataGrid(dgvPlayerTotals, True)
            SetupTotalsDataGrid(dgvPlayerAvgs, True)
            SetupTotalsDataGrid(dgvOppTotals, False)
            SetupTotalsDataGrid(dgvOppAvgs, False)
            ' SetupTotalsDataGrid clears rows, so the opponent grids get their single Totals row
            ' here; the player grids get rows only once a season is chosen and FillResultsDataGrid
            ' runs.
            AddRowToOpponentDataGrid(dgvOppTotals)
            AddRowToOpponentDataGrid(dgvOppAvgs)
            ' The key check runs before the first EnableOrDisableForm call because that call reads
            ' bMoreTrialRecords.
            bMoreTrialRecords = CheckForKey()
            ' Everything starts enabled, then LoadComboBoxes recomputes the state from whether any
            ' teams and seasons exist.
            EnableOrDisableForm(True)
            LoadComboBoxes()
        Catch ex As Exception
            Dim errhandler As clsErrorHandler
            errhandler = New clsErrorHandler
            ' Event handlers end this way: the message is recorded through
            ' clsErrorHandler.InsertError and its result is shown to the user. Helpers rethrow
            ' with their own name prefixed, so a failure in a grid fill reaches this point as a
            ' chain such as
            ' frmMain.frmMain_Load->frmMain.LoadComboBoxes->frmMain.CheckForWhatsMissing->message.
            notify.ErrorNotification("Could not load form.", errhandler.InsertError("frmMain.frmMain_Load->" & _
                                                                                                        ex.Message), _
                                                                                                        "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' Refills the team list and recomputes the enabled buttons and to-do label; called at load and
    ''' after a backup restore. Errors are rethrown with the method name prefixed for the calling
    ''' handler to report.
    ''' </summary>
    Private Sub LoadComboBoxes()
        Try
            ' The form is then enabled only when both lists have at least one entry: with teams
            ' but no seasons, for example, the practice, scheme and player controls stay disabled.
            myutil.FillTeamsComboBox(cbTeams)
            'See if it had any teams in it
            EnableOrDisableForm(Not (cbTeams.Items.Count = 0 Or cbSeasons.Items.Count = 0))
            CheckForWhatsMissing()
        Catch ex As Exception
            Throw New Exception("frmMain.LoadComboBoxes->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the season list for the team whose key is the combo's SelectedValue, then recomputes
    ''' the form state and to-do list for that team.
    ''' </summary>
    Private Sub cbTeams_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTeams.SelectedIndexChanged
        Try
            'This will load the season combo for the selected team
            myutil.FillSeasonsComboBox(cbSeasons, CInt(cbTeams.SelectedValue))
            ' A team is selected here, so only the season count decides; a team with no seasons
            ' disables the form and CheckForWhatsMissing then asks for a season.
            EnableOrDisableForm(Not (cbSeasons.Items.Count = 0))
            CheckForWhatsMissing()
        Catch ex As Exception
            Dim errhandler As clsErrorHandler
            errhandler = New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", errhandler.InsertError("frmMain.cbTeams_SelectedIndexChanged->" & _
                                                                                                      ex.Message), _
                                                                                                      "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' A season change refreshes in a fixed order: the to-do list, then games so iGameCnt holds
    ''' this season's count, then practices, then the player key, and last the result grids, which
    ''' need both the game count and the player key.
    ''' </summary>
    Private Sub cbSeasons_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSeasons.SelectedIndexChanged
        Try
            'Check for things that need to be done and notify
            CheckForWhatsMissing()
            'Fill up the games list
            FillGamesDataGrid()
            FillPracticesDataGrid()
            'Load for player selection
            player.Season_ID = CInt(cbSeasons.SelectedValue)
            ' FillResultsDataGrid loads players through the shared player object, so its Season_ID
            ' must be set before this call.
            FillResultsDataGrid()
        Catch ex As Exception
            Dim errhandler As clsErrorHandler
            errhandler = New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", errhandler.InsertError("frmMain.cbSeasons_SelectedIndexChanged->" & _
                                                                                                      ex.Message), _
                                                                                                      "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Decides whether new games may be added. The result starts True and stays True when a key is
    ''' accepted now or when the stored key file matches ValidKey; otherwise the answer comes from
    ''' frmKey.AllowMoreTrialRecords. An accepted key is written to a file in the application folder
    ''' so later starts skip the prompt, and a file whose text does not match is deleted
    ''' permanently, so the prompt returns on the next start.
    ''' </summary>
    Private Function CheckForKey() As Boolean
        'Return true means allow them to add more trial records
        'Return false means don't allow any additions, but you can view and print
        Try
            Dim bDontStopAddingMe As Boolean = False
            ' The key form is created even when the key file exists, because ValidKey and
            ' AllowMoreTrialRecords are read from it in both branches.
            Dim frmKey As New frmAddKey
            CheckForKey = True
            If My.Computer.FileSystem.FileExists(Application.StartupPath & "\ScorekeepKeyFile") = False Then
                'Need to validate a key
                frmKey.ShowDialog()
                frmKey.BringToFront()
                ' Cancelling the dialog leaves bDontStopAddingMe False, so the trial rule of the
                ' key form decides the result.
                If frmKey.DialogResult = Windows.Forms.DialogResult.OK Then
                    'Now see if its valid
                    If frmKey.EnteredKey = frmKey.ValidKey Then
                        'Good key, write to file and continue
                        My.Computer.FileSystem.WriteAllText(Application.StartupPath & _
                                                            "\ScorekeepKeyFile", frmKey.EnteredKey, False)
                        ' Only a match against ValidKey marks the program as unlocked; the file is
                        ' overwritten each time a key is accepted.
                        bDontStopAddingMe = True
                        notify.SuccessNotification("Valid Key Entered, Software is Enabled!", "Success")
                    Else
                        'No good.
                        notify.WarningNotification("Invalid Key Entered", "Invalid Key")
                    End If
                End If
            Else
                'File exists, check for good key inside
                If My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\ScorekeepKeyFile") <> frmKey.ValidKey Then
                    'No good.
                    notify.WarningNotification("Invalid Key in file", "Invalid Key")
                    ' The file is removed rather than left in place, so the next start goes down
                    ' the prompt branch again.
                    My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\ScorekeepKeyFile", FileIO.UIOption.OnlyErrorDialogs, _
                                                      FileIO.RecycleOption.DeletePermanently, FileIO.UICancelOption.DoNothing)
                Else
                    ' A stored key that matches skips both the prompt and the trial rule.
                    bDontStopAddingMe = True
                End If
            End If
            'Use the forms logic....
            If bDontStopAddingMe = False Then CheckForKey = frmKey.AllowMoreTrialRecords
        Catch ex As Exception
            Throw New Exception("frmMain.CheckForKey->" & ex.Message, ex)
        End Try
    End Function
    ''' <summary>
    ''' Sets the enabled state of the main buttons and menu items together. New game and import also
    ''' need bMoreTrialRecords: with bEnable True and bMoreTrialRecords False, every other listed
    ''' control is enabled and those two are disabled. Teams and seasons controls are not changed
    ''' here; CheckForWhatsMissing handles the seasons ones.
    ''' </summary>
    Private Sub EnableOrDisableForm(ByVal bEnable As Boolean)
        Try
            cmdNewGame.Enabled = bEnable And bMoreTrialRecords
            cmdImportGame.Enabled = bEnable And bMoreTrialRecords
            cmdPractices.Enabled = bEnable
            cmdSchemes.Enabled = bEnable
            cmdPlayers.Enabled = bEnable
            PlayersToolStripMenuItem.Enabled = bEnable
            SchemesToolStripMenuItem.Enabled = bEnable
            EditAllPlayersToolStripMenuItem.Enabled = bEnable
            CopySeasonToolStripMenuItem.Enabled = bEnable
            SeasonPositionCountsToolStripMenuItem.Enabled = bEnable
        Catch ex As Exception
            Throw New Exception("frmMain.EnableOrDisableForm->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the to-do label and colours red the button for what the user must add, checking in
    ''' dependency order. With no teams only Teams is flagged and Seasons is disabled; with no
    ''' seasons all six grids are emptied; with both, the selected season's schemes and players are
    ''' counted and either or both may be flagged. bAllSet ends True when anything is missing, and
    ''' only then is the label shown.
    ''' </summary>
    Private Sub CheckForWhatsMissing()
        Dim bAllSet As Boolean
        Dim schemes As clsSchemes
        Try
            schemes = New clsSchemes
            bAllSet = False
            'Start with a clean... note that this goes after your previous msg
            lblToDo.Text = ""
            'First check if teams and seasons are loaded
            If cbTeams.Items.Count = 0 Then
                'We need teams, we can't do anything
                cmdTeams.ForeColor = Color.Red
                cmdSeasons.Enabled = False
                SeasonsToolStripMenuItem.Enabled = False
                lblToDo.Text = lblToDo.Text & ControlChars.NewLine & "Add a Team"
                bAllSet = True
            ElseIf cbSeasons.Items.Count = 0 Then
                'We need seasons, we can't do anything
                cmdTeams.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
                cmdSeasons.ForeColor = Color.Red
                cmdSeasons.Enabled = True
                SeasonsToolStripMenuItem.Enabled = True
                lblToDo.Text = lblToDo.Text & ControlChars.NewLine & "Add a Season for Team"
                bAllSet = True
                cmdSchemes.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
                cmdPlayers.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
                ' Clearing the grids here keeps games and results from an earlier selection from
                ' showing under a team that has no season.
                dgvGames.Rows.Clear()
                dgvPlans.Rows.Clear()
                dgvPlayerTotals.Rows.Clear()
                dgvPlayerAvgs.Rows.Clear()
                dgvOppTotals.Rows.Clear()
                dgvOppAvgs.Rows.Clear()
            Else
                'We have teams and seasons
                cmdTeams.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
                cmdSeasons.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
                cmdSeasons.Enabled = True
                SeasonsToolStripMenuItem.Enabled = True
                ' Both counts are keyed on the selected season, so this branch relies on cbSeasons
                ' having a selection.
                schemes.Season_ID = CInt(cbSeasons.SelectedValue)
                If schemes.GetSchemeCountForSeason() = 0 Then
                    'Need a scheme, look no further
                    cmdSchemes.ForeColor = Color.Red
                    bAllSet = True
                    lblToDo.Text = lblToDo.Text & ControlChars.NewLine & "Add a Formation for Season"
                Else
                    cmdSchemes.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
                End If
                ' This also leaves the shared player object keyed to the selected season for later
                ' player queries.
                player.Season_ID = CInt(cbSeasons.SelectedValue)
                If player.GetPlayerCountForSeasonID = 0 Then
                    'Need players
                    cmdPlayers.ForeColor = Color.Red
                    bAllSet = True
                    lblToDo.Text = lblToDo.Text & ControlChars.NewLine & "Add Players for Season"
                Else
                    cmdPlayers.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
                End If
            End If
            If bAllSet Then
                ' Each item was appended with a leading line break, so missing schemes and players
                ' give To Do:, then Add a Formation for Season and Add Players for Season, each on
                ' its own line.
                lblToDo.Text = "To Do:" & lblToDo.Text
            End If
            lblToDo.Visible = bAllSet
        Catch ex As Exception
            Throw New Exception("frmMain.CheckForWhatsMissing->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Errors from resizing are discarded, so a failed layout pass never shows a message during a
    ''' resize.
    ''' </summary>
    Private Sub frmMain_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Try
            ResizeGrid()
        Catch ex As Exception
            Dim exten As Exception = ex
            exten = Nothing

        End Try
    End Sub
    ''' <summary>
    ''' Sizes the totals panel from the form and stacks the two tab controls inside it. A 1000 by
    ''' 800 form gives a 975 by 425 panel; with a 100-high opponent tab the player tab is 965 wide
    ''' and 425 - 100 - 30 = 295 high, and the opponent tab starts 10 below it.
    ''' </summary>
    Private Sub ResizeGrid()
        Try
            pnlTotals.Width = Me.Width - 25
            pnlTotals.Height = Me.Height - 375
            tabctrlPlayerTotals.Width = pnlTotals.Width - 10
            tabctrlPlayerTotals.Height = pnlTotals.Height - tabctrlOpponentTotals.Height - 30
            tabctrlOpponentTotals.Width = pnlTotals.Width - 10
            tabctrlOpponentTotals.Top = tabctrlPlayerTotals.Bottom + 10
        Catch ex As Exception
            Throw New Exception("frmMain.ResizeGrid->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub cmdTeams_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTeams.Click
        Try
            OpenTeamsForm()
        Catch ex As Exception
            Dim errhandler As clsErrorHandler
            errhandler = New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errhandler.InsertError("frmMain.cmdTeams_Click->" & _
                                                                                                        ex.Message), _
                                                                                                        "Program Error")
        End Try
    End Sub
    Private Sub TeamsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TeamsToolStripMenuItem.Click
        Try
            OpenTeamsForm()
        Catch ex As Exception
            Dim errhandler As clsErrorHandler
            errhandler = New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errhandler.InsertError("frmMain.TeamsToolStripMenuItem_Click->" & _
                                                                                                        ex.Message), _
                                                                                                        "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' The button and the menu item both come here. Teams are reloaded only when the dialog returns
    ''' OK, and the form state and to-do list are then recomputed, since a first team makes season
    ''' entry possible.
    ''' </summary>
    Private Sub OpenTeamsForm()
        Try
            Dim frmTeams As New frmAddTeam
            If frmTeams.ShowDialog() = Windows.Forms.DialogResult.OK Then
                'They added something, so reload the combo
                myutil.FillTeamsComboBox(cbTeams)
                'See if it had any teams in it
                EnableOrDisableForm(Not (cbTeams.Items.Count = 0 Or cbSeasons.Items.Count = 0))
                CheckForWhatsMissing()
            End If
        Catch ex As Exception
            Throw New Exception("frmMain.OpenTeamsForm->" & ex.Message, ex)
        End Try
    End Sub
    Private Sub cmdSeasons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSeasons.Click
        Try
            OpenSeasonsForm()
        Catch ex As Exception
            Dim errhandler As clsErrorHandler
            errhandler = New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errhandler.InsertError("frmMain.cmdSeasons_Click->" & _
                                                                                                        ex.Message), _
                                                                                                        "Program Error")
        End Try
    End Sub
    Private Sub SeasonsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeasonsToolStripMenuItem.Click
        Try
            OpenSeasonsForm()
        Catch ex As Exception
            Dim errhandler As clsErrorHandler
            errhandler = New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errhandler.InsertError("frmMain.SeasonsToolStripMenuItem_Click->" & _
                                                                                                        ex.Message), _
                                                                                                        "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' The season dialog is given the selected team; on OK that team's season list is reloaded and
    ''' the form state recomputed, since a first season enables the main buttons.
    ''' </summary>
    Private Sub OpenSeasonsForm()
        Try
            'Open seasons
            Dim frmSeasons As New frmAddSeason
            frmSeasons.TeamID = CInt(cbTeams.SelectedValue)
            If frmSeasons.ShowDialog() = Windows.Forms.DialogResult.OK Then
                'They added something, so reload the combo
                myutil.FillSeasonsComboBox(cbSeasons, CInt(cbTeams.SelectedValue))
                'Also test for viewing games buttons
                EnableOrDisableForm(Not (cbTeams.Items.Count = 0 Or cbSeasons.Items.Count = 0))
                CheckForWhatsMissing()
            End If
        Catch ex As Exception
            Throw New Exception("frmMain.OpenSeasonsForm->" & ex.Message, ex)
        End Try
    End Sub
    Private Sub cmdPlayers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlayers.Click
        Try
            OpenPlayersForm()
        Catch ex As Exception
            Dim errhandler As clsErrorHandler
            errhandler = New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errhandler.InsertError("frmMain.cmdPlayers_Click->" & _
                                                                                                        ex.Message), _
                                                                                                        "Program Error")
        End Try
    End Sub
    Private Sub PlayersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlayersToolStripMenuItem.Click
        Try
            OpenPlayersForm()
        Catch ex As Exception
            Dim errhandler As clsErrorHandler
            errhandler = New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errhandler.InsertError("frmMain.PlayersToolStripMenuItem_Click->" & _
                                                                                                        ex.Message), _
                                                                                                        "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' Both keys come from the combo boxes, so a team and a season must be selected. Results are
    ''' rebuilt only when the dialog reports Player_Saved, because a new or removed player changes
    ''' the rows that FillResultsDataGrid builds from dtblPlayers.
    ''' </summary>
    Private Sub OpenPlayersForm()
        Try
            'Open players 
            Dim frmPlayers As New frmAddPlayers
            'Set the FKs
            frmPlayers.Team_ID = CInt(cbTeams.SelectedValue)
            frmPlayers.Season_ID = CInt(cbSeasons.SelectedValue)
            frmPlayers.ShowDialog()
            If frmPlayers.Player_Saved Then
                'Potentially the number of players got changed, so rebuild this
                FillResultsDataGrid()
                'Now see if there's anything on the To Do
                CheckForWhatsMissing()
            End If
        Catch ex As Exception
            Throw New Exception("frmMain.OpenPlayersForm->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub cmdSchemes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSchemes.Click
        Try
            OpenSchemesForm()
        Catch ex As Exception
            Dim errhandler As clsErrorHandler
            errhandler = New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errhandler.InsertError("frmMain.cmdSchemes_Click->" & _
                                                                                                        ex.Message), _
                                                                                                        "Program Error")
        End Try
    End Sub
    Private Sub SchemesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SchemesToolStripMenuItem.Click
        Try
            OpenSchemesForm()
        Catch ex As Exception
            Dim errhandler As clsErrorHandler
            errhandler = New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errhandler.InsertError("frmMain.SchemesToolStripMenuItem_Click->" & _
                                                                                                        ex.Message), _
                                                                                                        "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' The to-do list is re-checked whatever the dialog returns, since CheckForWhatsMissing
    ''' recounts the season's schemes itself.
    ''' </summary>
    Private Sub OpenSchemesForm()
        Try
            'Open Schemes
            Dim frmSchemes As New frmAddScheme
            'Set the FKs
            frmSchemes.Team_ID = CInt(cbTeams.SelectedValue)
            frmSchemes.Season_ID = CInt(cbSeasons.SelectedValue)
            frmSchemes.ShowDialog()
            'Now see if there's anything on the To Do
            CheckForWhatsMissing()
        Catch ex As Exception
            Throw New Exception("frmMain.OpenSchemesForm->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' The games grid is refilled before the results so iGameCnt includes the new game before the
    ''' averages are recomputed.
    ''' </summary>
    Private Sub cmdNewGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewGame.Click
        Try
            'This will start the game setup form
            Dim frmGame As New frmAddGame
            frmGame.TeamID = CInt(cbTeams.SelectedValue)
            frmGame.SeasonID = CInt(cbSeasons.SelectedValue)
            frmGame.ShowDialog()
            If frmGame.Game_Added Then
                'We added stuff so update
                FillGamesDataGrid()
                FillResultsDataGrid()
            End If
        Catch ex As Exception
            Dim errhandler As clsErrorHandler
            errhandler = New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errhandler.InsertError("frmMain.cmdGames_Click->" & _
                                                                                                        ex.Message), _
                                                                                                        "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' Same refresh rule and order as a new game, driven by the Game_Imported flag of the import
    ''' form.
    ''' </summary>
    Private Sub cmdImportGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportGame.Click
        Try
            Dim frmGame As New frmImport
            frmGame.Team_ID = CInt(cbTeams.SelectedValue)
            frmGame.Season_ID = CInt(cbSeasons.SelectedValue)
            frmGame.ShowDialog()
            If frmGame.Game_Imported Then
                'We added stuff so update
                FillGamesDataGrid()
                FillResultsDataGrid()
            End If
        Catch ex As Exception
            Dim errhandler As clsErrorHandler
            errhandler = New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errhandler.InsertError("frmMain.cmdImportGame_Click->" & _
                                                                                                        ex.Message), _
                                                                                                        "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' The practices grid is refilled whatever the dialog returns.
    ''' </summary>
    Private Sub cmdPractices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPractices.Click
        Try
            Dim frmPractice As New frmPracticePlan
            frmPractice.Season_ID = CInt(cbSeasons.SelectedValue)
            frmPractice.ShowDialog()
            'Probably sure to have been added too, so refresh the grid
            FillPracticesDataGrid()

        Catch ex As Exception
            Dim errhandler As clsErrorHandler
            errhandler = New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errhandler.InsertError("frmMain.cmdPractices_Click->" & _
                                                                                                        ex.Message), _
                                                                                                        "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' The position count report gets both the selected team and season and changes nothing on this
    ''' form.
    ''' </summary>
    Private Sub SeasonPositionCountsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeasonPositionCountsToolStripMenuItem.Click
        Try
            Dim frmPosCount As New frmSeasonPositionCount
            frmPosCount.Team_ID = CInt(cbTeams.SelectedValue)
            frmPosCount.Season_ID = CInt(cbSeasons.SelectedValue)
            frmPosCount.ShowDialog()
        Catch ex As Exception
            Dim errhandler As clsErrorHandler
            errhandler = New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errhandler.InsertError("frmMain.SeasonPositionCountsToolStripMenuItem_Click->" & _
                                                                                                        ex.Message), _
                                                                                                        "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' This dialog gets no team or season key, unlike the other dialogs, and nothing here is
    ''' refreshed after it closes.
    ''' </summary>
    Private Sub EditAllPlayersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditAllPlayersToolStripMenuItem.Click
        Try
            Dim frmAllPlayers As New frmEditAllPlayers
            frmAllPlayers.ShowDialog()
        Catch ex As Exception
            Dim errhandler As clsErrorHandler
            errhandler = New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errhandler.InsertError("frmMain.EditAllPlayersToolStripMenuItem_Click->" & _
                                                                                                        ex.Message), _
                                                                                                        "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' On OK only the season list for the current team is reloaded, so the copied season can be
    ''' picked from it.
    ''' </summary>
    Private Sub CopySeasonToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopySeasonToolStripMenuItem.Click
        Try
            Dim frmCpySsn As New frmCopySeason
            frmCpySsn.Team_ID = CInt(cbTeams.SelectedValue)
            frmCpySsn.Season_ID = CInt(cbSeasons.SelectedValue)
            If frmCpySsn.ShowDialog() = Windows.Forms.DialogResult.OK Then
                'They added something, so reload the combo
                myutil.FillSeasonsComboBox(cbSeasons, CInt(cbTeams.SelectedValue))
            End If
        Catch ex As Exception
            Dim errhandler As clsErrorHandler
            errhandler = New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errhandler.InsertError("frmMain.CopySeasonToolStripMenuItem_Click->" & _
                                                                                                        ex.Message), _
                                                                                                        "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' After a restore the whole load path runs again from the team list down through the form
    ''' state and to-do list.
    ''' </summary>
    Private Sub BackupRestoreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackupRestoreToolStripMenuItem.Click
        Try
            Dim frmBackupRestore As New frmBackup
            frmBackupRestore.ShowDialog()
            If frmBackupRestore.FilesRestored Then
                LoadComboBoxes()
            End If
        Catch ex As Exception
            Dim errhandler As clsErrorHandler
            errhandler = New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errhandler.InsertError("frmMain.BackupRestoreToolStripMenuItem_Click->" & _
                                                                                                        ex.Message), _
                                                                                                        "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Help opens modeless with Show, like the scorekeeper and HTML report windows, so the main
    ''' form stays usable while it is open; the other dialogs block it with ShowDialog.
    ''' </summary>
    Private Sub HowDoIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HowDoIToolStripMenuItem.Click
        Try
            Dim frmHelp As New frmHelpViewer
            frmHelp.Show()
        Catch ex As Exception
            Dim errhandler As clsErrorHandler
            errhandler = New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errhandler.InsertError("frmMain.HowDoIToolStripMenuItem_Click->" & _
                                                                                                        ex.Message), _
                                                                                                        "Program Error")
        End Try
    End Sub

    Private Sub AboutBBallLineupsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutBBallLineupsToolStripMenuItem.Click
        Try
            Dim frmAbt As New frmAbout
            frmAbt.ShowDialog()
        Catch ex As Exception
            Dim errhandler As clsErrorHandler
            errhandler = New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errhandler.InsertError("frmMain.AboutBBallLineupsToolStripMenuItem_Click->" & _
                                                                                                        ex.Message), _
                                                                                                        "Program Error")
        End Try
    End Sub

    Private Sub ScorekeeperToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScorekeeperToolStripMenuItem.Click
        Try
            OpenScorekeeperForm()
        Catch ex As Exception
            Dim errhandler As clsErrorHandler
            errhandler = New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errhandler.InsertError("frmMain.ScorekeeperToolStripMenuItem_Click->" & _
                                                                                                        ex.Message), _
                                                                                                        "Program Error")
        End Try
    End Sub
    Private Sub OpenScorekeeperForm()
        Try
            'Open scorekeeper
            Dim frmScore As New frmSimpleScorekeeper
            frmScore.Show()
        Catch ex As Exception
            Throw New Exception("frmMain.OpenScorekeeperForm->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The multi-season report receives only the team key, since it is not tied to the selected
    ''' season.
    ''' </summary>
    Private Sub MultiSeasonGamesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MultiSeasonGamesToolStripMenuItem.Click
        Try
            Dim frmMulti As New frmMultiSeasonGamesRpt
            frmMulti.TeamID = CInt(cbTeams.SelectedValue)
            frmMulti.ShowDialog()
        Catch ex As Exception
            Dim errhandler As clsErrorHandler
            errhandler = New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errhandler.InsertError("frmMain.MultiSeasonGamesToolStripMenuItem_Click->" & _
                                                                                                        ex.Message), _
                                                                                                        "Program Error")
        End Try
    End Sub

    Private Sub PlayerStatsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlayerStatsToolStripMenuItem.Click
        Try
            Dim frmStat As New frmPlayerStatRpt
            frmStat.Team_ID = CInt(cbTeams.SelectedValue)
            frmStat.ShowDialog()
        Catch ex As Exception
            Dim errhandler As clsErrorHandler
            errhandler = New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errhandler.InsertError("frmMain.PlayerStatsToolStripMenuItem_Click->" & _
                                                                                                        ex.Message), _
                                                                                                        "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Stat types define grid columns, so after an edit the types are reloaded and all four grids
    ''' rebuilt. SetupTotalsDataGrid clears rows, so the opponent grids need their Totals row again
    ''' and the results are refilled; iGameCnt is kept from the last games fill.
    ''' </summary>
    Private Sub EditStatTypesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditStatTypesToolStripMenuItem.Click
        Try
            Dim frmStatType As New frmStatTypeEdit
            frmStatType.ShowDialog()
            If frmStatType.Stat_Types_Updated Then
                'The primary change we want here is to add any new stat types
                'type name to the player results grids
                dtblStatTypes = stat.GetStatTypes(True)
                'Need to rebuild player totals screen with any new columns
                SetupTotalsDataGrid(dgvPlayerTotals, True)
                SetupTotalsDataGrid(dgvPlayerAvgs, True)
                SetupTotalsDataGrid(dgvOppTotals, False)
                SetupTotalsDataGrid(dgvOppAvgs, False)
                AddRowToOpponentDataGrid(dgvOppTotals)
                AddRowToOpponentDataGrid(dgvOppAvgs)
                FillResultsDataGrid()
            End If
        Catch ex As Exception
            Dim errhandler As clsErrorHandler
            errhandler = New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errhandler.InsertError("frmMain.EditStatTypesToolStripMenuItem_Click->" & _
                                                                                                        ex.Message), _
                                                                                                        "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' The HTML report window gets only the team key and opens modeless.
    ''' </summary>
    Private Sub HtmlReportsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HtmlReportsToolStripMenuItem.Click
        Try
            Dim frmHtm As New frmSeasonToFile
            frmHtm.Team_ID = CInt(cbTeams.SelectedValue)
            frmHtm.Show()
        Catch ex As Exception
            Dim errhandler As clsErrorHandler
            errhandler = New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errhandler.InsertError("frmMain.HtmlReportsToolStripMenuItem_Click->" & _
                                                                                                        ex.Message), _
                                                                                                        "Program Error")
        End Try
    End Sub

#Region "Team Results Area"
    ''' <summary>
    ''' Lists the selected season's games and scores each from its points stat, ours with True and
    ''' the opponent's with False. It tallies won, lost and tied plus average points for and
    ''' against, and sets iGameCnt, which the result grids later divide by.
    ''' </summary>
    Private Sub FillGamesDataGrid()
        Try
            Dim dtblGames As New DataTable
            Dim iRowCount As Integer
            Dim iOurTotals As Integer = 0
            Dim iTheirTotals As Integer = 0
            Dim iWon As Integer = 0
            Dim iLost As Integer = 0
            Dim iTied As Integer = 0
            Dim iOurScore As Integer
            Dim iTheirScore As Integer
            ' A new clsGames is made per refresh, while the shared stat object is re-keyed by
            ' Game_ID for each row below.
            game = New clsGames
            dgvGames.Rows.Clear()
            game.Season_ID = CInt(cbSeasons.SelectedValue)
            dtblGames = game.GetGamesForSeason()
            iGameCnt = dtblGames.Rows.Count
            ' Rows are added and addressed by the same index, which works because the grid was
            ' cleared first.
            For iRowCount = 0 To dtblGames.Rows.Count - 1
                dgvGames.Rows.Add()
                dgvGames.Rows(iRowCount).Cells("Game_ID").Value = util.DsIntField(dtblGames, iRowCount, "Game_ID", 0)
                dgvGames.Rows(iRowCount).Cells("Season_ID").Value = util.DsIntField(dtblGames, iRowCount, "Season_ID", 0)
                dgvGames.Rows(iRowCount).Cells("Game_Number").Value = util.DsIntField(dtblGames, iRowCount, "Game_Number", 0)
                ' Game_Date is read as text and converted with CDate before formatting, so the
                ' stored text must be a date CDate accepts.
                dgvGames.Rows(iRowCount).Cells("Game_Date").Value = util.FormatDate(CDate(util.DsStrField(dtblGames, iRowCount, "Game_Date", False, Nothing)))
                dgvGames.Rows(iRowCount).Cells("Played_Against").Value = util.DsStrField(dtblGames, iRowCount, "Played_Against", False, Nothing)
                ' Stat object on frmMain_Load
                stat.Game_ID = CInt(dgvGames.Rows(iRowCount).Cells("Game_ID").Value)
                iOurScore = stat.GetStatForGameID(True, clsScorekeeper.StatField.points.ToString)
                ' Both scores come from the same query, differing only in the side flag; the field
                ' name is the text of the points member of clsScorekeeper.StatField.
                iTheirScore = stat.GetStatForGameID(False, clsScorekeeper.StatField.points.ToString)
                dgvGames.Rows(iRowCount).Cells("Our_Score").Value = iOurScore
                dgvGames.Rows(iRowCount).Cells("Their_Score").Value = iTheirScore
                dgvGames.Rows(iRowCount).Cells("cmdLineups").Value = "Lineups"
                dgvGames.Rows(iRowCount).Cells("cmdResults").Value = "Results"
                iOurTotals = iOurTotals + iOurScore
                iTheirTotals = iTheirTotals + iTheirScore
                ' Equal scores count as a tie, including a game with no points recorded for either
                ' side, 0 to 0.
                If iOurScore > iTheirScore Then
                    iWon = iWon + 1
                ElseIf iOurScore < iTheirScore Then
                    iLost = iLost + 1
                Else
                    iTied = iTied + 1
                End If
            Next
            txtWon.Text = CStr(iWon)
            txtLost.Text = CStr(iLost)
            txtTied.Text = CStr(iTied)
            ' VB's / on integers gives a Double, so three games totalling 155 points give
            ' 51.666..., shown as 51.7 by the ##.# format. With no games IIf still evaluates the
            ' division, giving NaN rather than an exception, but returns the 0.
            txtPointsFor.Text = CStr(IIf(iGameCnt > 0, Format(iOurTotals / iGameCnt, "##.#"), 0))
            txtPointsAgainst.Text = CStr(IIf(iGameCnt > 0, Format(iTheirTotals / iGameCnt, "##.#"), 0))

        Catch ex As Exception
            Throw New Exception("frmMain.FillGamesDataGrid->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Button clicks are recognised by column index alone: index 7 opens lineups and index 8 opens
    ''' results, so the grid's column order must keep those buttons at those positions.
    ''' </summary>
    Private Sub dgvGames_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvGames.CellContentClick
        Try
            If e.ColumnIndex = 7 Then
                'button to open lineups
                Dim frmGameDet As New frmSetLineups
                ' Keys are read from the clicked row's cells through FormattedValue and converted
                ' with CInt.
                frmGameDet.Season_ID = CInt(dgvGames.Rows(e.RowIndex).Cells("Season_ID").FormattedValue)
                frmGameDet.Game_ID = CInt(dgvGames.Rows(e.RowIndex).Cells("Game_ID").FormattedValue)
                frmGameDet.ShowDialog()
            ElseIf e.ColumnIndex = 8 Then
                'button to open game results
                Dim frmStats As New frmGameResults
                frmStats.Season_ID = CInt(dgvGames.Rows(e.RowIndex).Cells("Season_ID").FormattedValue)
                frmStats.Game_ID = CInt(dgvGames.Rows(e.RowIndex).Cells("Game_ID").FormattedValue)
                frmStats.ShowDialog()
                ' Only saved stats trigger a refresh, games first so scores and iGameCnt are
                ' current before the result grids are rebuilt.
                If frmStats.Stats_Saved Then
                    'Refresh the grids
                    FillGamesDataGrid()
                    FillResultsDataGrid()
                End If
            End If
        Catch ex As Exception
            Dim errhandler As clsErrorHandler
            errhandler = New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errhandler.InsertError("frmMain.dgvGames_CellContentClick->" & _
                                                                                                        ex.Message), _
                                                                                                        "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' A double-click on the row header arrives with ColumnIndex -1 and still opens the game; one
    ''' on the column header row has RowIndex -1 and is ignored.
    ''' </summary>
    Private Sub dgvGames_RowHeaderMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvGames.CellMouseDoubleClick
        Try
            ' Mono raises no RowHeaderMouseDoubleClick, so a double-click anywhere on a game's row
            ' opens it, but not one on its Lineups and Results buttons.
            If e.RowIndex < 0 OrElse (e.ColumnIndex >= 0 AndAlso TypeOf dgvGames.Columns(e.ColumnIndex) Is DataGridViewButtonColumn) Then Exit Sub
            'open this games editing form.
            Dim frmEditGme As New frmEditGame
            ' The game is taken from the row double-clicked: a cell's double-click selects no row.
            frmEditGme.Game_ID = CInt(dgvGames.Rows(e.RowIndex).Cells("Game_ID").Value.ToString)
            frmEditGme.ShowDialog()
            'Maybe the date was changed, so reload the grid just in case to ensure it goes in the right order
            If frmEditGme.GameUpdated Then
                FillGamesDataGrid()
                FillResultsDataGrid()
            End If
        Catch ex As Exception
            Dim errhandler As clsErrorHandler
            errhandler = New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errhandler.InsertError("frmMain.dgvGames_RowHeaderMouseDoubleClick->" & _
                                                                                                        ex.Message), _
                                                                                                        "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the rows of all four result grids for the season the player object is keyed to:
    ''' players are read, each player grid gets one row per player plus Totals, and season totals
    ''' are written into dgvPlayerTotals, which also fills dgvPlayerAvgs. The opponent grids are
    ''' reset to one zero row before their totals. Columns are not rebuilt here, so they must
    ''' already match dtblStatTypes.
    ''' </summary>
    Private Sub FillResultsDataGrid()
        Try
            'Get players
            dtblPlayers = player.GetPlayersForSeasonID(False)
            'Setup headers for player totals datagrid
            AddPlayersToTotalsDataGrid(dgvPlayerTotals)
            AddPlayersToTotalsDataGrid(dgvPlayerAvgs)
            ' Only the totals grid is passed; AddPlayerStatsToDataGrid writes the averages into
            ' dgvPlayerAvgs itself by matching row and column indexes.
            AddPlayerStatsToDataGrid(dgvPlayerTotals)
            dgvOppTotals.Rows.Clear()
            dgvOppAvgs.Rows.Clear()
            AddRowToOpponentDataGrid(dgvOppTotals)
            AddRowToOpponentDataGrid(dgvOppAvgs)
            AddOpponentStatsToDataGrid(dgvOppTotals)
        Catch ex As Exception
            Throw New Exception("frmMain.FillResultsDataGrid->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds a result grid's columns from dtblStatTypes and clears its rows. Player grids start
    ''' with a hidden Season_Player_ID column and a Player column, opponent grids with one column
    ''' named Empty. Then comes one column per stat type and last the four percentage columns. With
    ''' three stat types a player grid has 2 + 3 + 4 = 9 columns and an opponent grid 1 + 3 + 4 = 8.
    ''' </summary>
    Private Sub SetupTotalsDataGrid(ByRef dgv As DataGridView, ByVal bShowPlayers As Boolean)
        Try
            Dim icol As Integer
            Dim iColWidth As Integer = 46
            Dim tbly As DataGridViewTextBoxColumn
            Dim tblyFG As DataGridViewTextBoxColumn
            Dim tblySeasonPlayerID As DataGridViewTextBoxColumn
            Dim tblyEmpty As DataGridViewTextBoxColumn
            dgv.Columns.Clear()
            dgv.Rows.Clear()
            With dgv.ColumnHeadersDefaultCellStyle
                .BackColor = Color.Navy
                .ForeColor = Color.White
                .Font = New Font(dgv.Font, FontStyle.Bold)
            End With
            With dgv.DefaultCellStyle
                .BackColor = Color.White
                .ForeColor = Color.Black
                ' Selection colours equal the normal colours, so a selected row shows no
                ' highlight.
                .SelectionBackColor = Color.White
                .SelectionForeColor = Color.Black
            End With
            With dgv
                .CellBorderStyle = DataGridViewCellBorderStyle.Single
                .EditMode = DataGridViewEditMode.EditOnEnter
                .Location = New Point(8, 8)
                .Size = New Size(500, 300)
                .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
                .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised
                .CellBorderStyle = DataGridViewCellBorderStyle.Single
                .GridColor = SystemColors.ActiveBorder
                .RowHeadersVisible = False
                .ReadOnly = True
                .AllowUserToAddRows = False
                'Init the season player id column
                If bShowPlayers = True Then
                    tblySeasonPlayerID = New DataGridViewTextBoxColumn()
                    tblySeasonPlayerID.HeaderText = "Season_Player_ID"
                    tblySeasonPlayerID.Name = "Season_Player_ID"
                    tblySeasonPlayerID.Visible = False
                    tblySeasonPlayerID.SortMode = DataGridViewColumnSortMode.NotSortable
                    .Columns.Add(tblySeasonPlayerID)
                    tbly = New DataGridViewTextBoxColumn()
                    tbly.HeaderText = "Player"
                    tbly.Name = "Player_Name"
                    tbly.Width = 110
                    tbly.ReadOnly = True
                    tbly.SortMode = DataGridViewColumnSortMode.NotSortable
                    .Columns.Add(tbly)

                Else
                    tblyEmpty = New DataGridViewTextBoxColumn
                    tblyEmpty.HeaderText = ""
                    tblyEmpty.Name = "Empty"
                    tblyEmpty.Width = 110
                    tblyEmpty.ReadOnly = True
                    tblyEmpty.SortMode = DataGridViewColumnSortMode.NotSortable
                    .Columns.Add(tblyEmpty)
                End If
                'Add our stat types first
                For icol = 0 To dtblStatTypes.Rows.Count - 1
                    tbly = New DataGridViewTextBoxColumn
                    tbly.HeaderText = util.DsStrField(dtblStatTypes, icol, "Display_Name", False, Nothing)
                    ' The column name is the numeric stat type key; both stat fill methods find
                    ' stat columns by parsing this name as an integer and match stat rows to them
                    ' by it.
                    tbly.Name = CStr(util.DsIntField(dtblStatTypes, icol, "Stat_Type_ID", 0))
                    tbly.Width = iColWidth
                    tbly.SortMode = DataGridViewColumnSortMode.NotSortable
                    .Columns.Add(tbly)
                Next
                'Now add the percentage columns
                tblyFG = New DataGridViewTextBoxColumn
                tblyFG.HeaderText = sFtPercentColName
                tblyFG.Name = sFtPercentColName
                tblyFG.Width = iColWidth
                .Columns.Add(tblyFG)
                tblyFG = New DataGridViewTextBoxColumn
                tblyFG.HeaderText = s2ptPercentColName
                tblyFG.Name = s2ptPercentColName
                tblyFG.Width = iColWidth
                .Columns.Add(tblyFG)
                tblyFG = New DataGridViewTextBoxColumn
                tblyFG.HeaderText = s3ptPercentColName
                tblyFG.Name = s3ptPercentColName
                tblyFG.Width = iColWidth
                .Columns.Add(tblyFG)
                tblyFG = New DataGridViewTextBoxColumn
                tblyFG.HeaderText = sTotPercentColName
                tblyFG.Name = sTotPercentColName
                tblyFG.Width = iColWidth
                .Columns.Add(tblyFG)
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False
                .BackgroundColor = Color.Honeydew
                ' Docking to fill overrides the fixed location and size set above.
                .Dock = DockStyle.Fill
            End With
        Catch ex As Exception
            Throw New Exception("frmMain.SetupTotalsDataGrid->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Adds one row per player in dtblPlayers and then a Totals row, with every stat cell starting
    ''' at 0 so the stat fill can add onto the Totals row. The Totals row must come last, because
    ''' AddPlayerStatsToDataGrid treats the final row as totals.
    ''' </summary>
    Private Sub AddPlayersToTotalsDataGrid(ByRef dgv As DataGridView)
        Try
            Dim irow As Integer
            Dim iStatCol As Integer
            Dim iStatTypeCount As Integer
            Dim ColArray() As String
            'Set up array with seed values            
            iStatTypeCount = dtblStatTypes.Rows.Count
            ' ReDim sets the upper bound to count + 2: with three stat types, indexes 0 to 5 hold
            ' the key, the name, three zeros and one slot left Nothing that lands in the first
            ' percentage column. Rows.Add leaves the remaining columns empty.
            ReDim ColArray(iStatTypeCount + 2)
            dgv.Rows.Clear()
            For irow = 0 To dtblPlayers.Rows.Count - 1
                'Pick up the first value typed as a string to ensure it gets inserted OK.
                ColArray(0) = util.DsStrField(dtblPlayers, irow, "Season_Player_ID", False, Nothing)
                ' The display text joins number and name, so number 23 shows as 23 - followed by
                ' the player's name.
                ColArray(1) = CStr(util.DsIntField(dtblPlayers, irow, "Player_Number", 0)) & " - " & util.DsStrField(dtblPlayers, irow, "Player_Name", False, Nothing)
                For iStatCol = 1 To iStatTypeCount
                    'Any stat types are counting columns (counters) so start them at 0
                    ColArray(iStatCol + 1) = CStr(0)
                Next
                dgv.Rows.Add(ColArray)
            Next
            'Now add the totals row
            'Pick up the first value typed as a string to ensure it gets inserted OK.
            ColArray(0) = CStr(-1)
            ' The -1 key marks the Totals row; AddPlayerStatsToDataGrid skips it by stopping one
            ' row early, not by checking this key.
            ColArray(1) = "Totals"
            For iStatCol = 1 To iStatTypeCount
                'Any stat types are counting columns (counters) so start them at 0
                ColArray(iStatCol + 1) = CStr(0)
            Next
            dgv.Rows.Add(ColArray)
        Catch ex As Exception
            Throw New Exception("frmMain.AddPlayersToTotalsDataGrid->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds count + 1 values: Totals in the Empty column, then a zero for each stat column; three
    ''' stat types give Totals, 0, 0, 0 and leave the four percentage columns empty. It must follow
    ''' SetupTotalsDataGrid, which clears rows.
    ''' </summary>
    Private Sub AddRowToOpponentDataGrid(ByRef dgv As DataGridView)
        'Since Opponent datagrids only have one row, this will get us that single row
        Try
            Dim iStatCol As Integer
            Dim iStatTypeCount As Integer
            Dim ColArray() As String
            iStatTypeCount = dtblStatTypes.Rows.Count
            ReDim ColArray(iStatTypeCount)
            'Bunk out the totals for the opponent and set everything to 0 numbers
            For iStatCol = 0 To iStatTypeCount
                If iStatCol = 0 Then
                    ColArray(iStatCol) = "Totals"
                Else
                    ColArray(iStatCol) = CStr(0)
                End If
            Next
            dgv.Rows.Add(ColArray)
        Catch ex As Exception
            Throw New Exception("frmMain.AddRowToOpponentDataGrid->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Writes season stat totals into the player totals grid and per-game averages into
    ''' dgvPlayerAvgs, then shooting percentages into both. Column 0 of each player row gives the
    ''' Season_Player_ID, column 1 is skipped, and each numerically named column is looked up by
    ''' stat type and player. Both player grids must share rows and columns, since dgvPlayerAvgs
    ''' cells are addressed with this grid's indexes. When the season has no stat rows nothing is
    ''' written and the zero-filled rows remain.
    ''' </summary>
    Private Sub AddPlayerStatsToDataGrid(ByRef dgv As DataGridView)
        Try
            Dim iRowCounter As Integer
            Dim iStatColCounter As Integer
            Dim iTmp As Integer
            Dim iSeasonPlayerID As Integer
            Dim iStatAvg As Double
            Dim dtblStats As DataTable
            Dim dValue As Double
            Dim iShots As Integer
            Dim iMakes As Integer
            Dim iShots1 As Integer
            Dim iMakes1 As Integer
            Dim fnt As New Font(dgv.Font, FontStyle.Bold)
            'Pick up the stat totals
            stat.Season_ID = CInt(cbSeasons.SelectedValue)
            ' Totals for our side come from the True flag; the shared stat object is keyed by
            ' season here because other methods key it differently.
            dtblStats = stat.GetStatTotalsForSeasonID(True)
            If dtblStats.Rows.Count > 0 Then
                'We have stats to process
                For iRowCounter = 0 To dgv.Rows.Count - 2 '-2 because we want to exclude the totals row
                    For iStatColCounter = 0 To dgv.Columns.Count - 1
                        ' Columns are walked left to right, so iSeasonPlayerID is read from column
                        ' 0 before any stat column of the same row needs it.
                        If iStatColCounter = 0 Then
                            'Add the player id idenfier
                            iSeasonPlayerID = CInt(dgv.Rows(iRowCounter).Cells(iStatColCounter).Value)
                        ElseIf iStatColCounter > 1 Then
                            'see if we are in a stat column, after row identifier columns
                            'If so there will be a numeric col name to key off of
                            If Integer.TryParse(dgv.Columns(iStatColCounter).Name, iTmp) Then
                                ' The query compares DataRow items as Objects through late
                                ' binding, and only its first match is used, so if a player had
                                ' two rows for one stat type only the first would count.
                                Dim Player_Stats = From Stats In dtblStats _
                                               Where Stats.Item("Stat_Type_ID") = iTmp And _
                                               Stats.Item("Season_Player_ID") = iSeasonPlayerID Select Stats
                                If Player_Stats.ElementAtOrDefault(0) IsNot Nothing Then
                                    ' The Totals cell started as 0 from AddPlayersToTotalsDataGrid
                                    ' and accumulates each player's total: players with 12, 9 and
                                    ' 4 rebounds leave 25 there.
                                    dgv.Rows(iRowCounter).Cells(iStatColCounter).Value = Player_Stats.ElementAtOrDefault(0).Item("Stat_Total")
                                    'Add to the total row too
                                    dgv.Rows(dgv.Rows.Count - 1).Cells(iStatColCounter).Value += _
                                        Player_Stats.ElementAtOrDefault(0).Item("Stat_Total")
                                    'Add some color to the total row
                                    dgv.Rows(dgv.Rows.Count - 1).Cells(iStatColCounter).Style.BackColor = Color.LightGreen
                                    dgv.Rows(dgv.Rows.Count - 1).Cells(iStatColCounter).Style.Font = fnt
                                    'Also add to the player averages datagrid by divining by the game count
                                    'Round to 1 decimal point
                                    dValue = CDbl(dgv.Rows(iRowCounter).Cells(iStatColCounter).Value / iGameCnt)
                                    ' Average per game: a total of 25 over 3 games is 8.333...,
                                    ' shown as 8.3. The divisor is iGameCnt from the last games
                                    ' fill.
                                    dgvPlayerAvgs.Rows(iRowCounter).Cells(iStatColCounter).Value = Format(dValue, "##.#")
                                    'Average out the total 
                                    dValue = CDbl(dgv.Rows(dgv.Rows.Count - 1).Cells(iStatColCounter).Value / iGameCnt)
                                    ' The Totals average is recomputed after each player, so it is
                                    ' final once the last player row holding this stat type has
                                    ' been processed.
                                    dgvPlayerAvgs.Rows(dgvPlayerAvgs.Rows.Count - 1).Cells(iStatColCounter).Value = Format(dValue, "##.#")
                                    'Add some color
                                    dgvPlayerAvgs.Rows(dgv.Rows.Count - 1).Cells(iStatColCounter).Style.BackColor = Color.LightGreen
                                    dgvPlayerAvgs.Rows(dgv.Rows.Count - 1).Cells(iStatColCounter).Style.Font = fnt
                                End If
                            End If
                        End If
                    Next
                    'Add the percentages here now using our bound "Free Throw" type stats
                    'These are column names because unlike the columns above 
                    '(customized by the user), at least these will not change
                    'get free throws
                    stat.Season_Player_ID = iSeasonPlayerID
                    ' The percentages use fixed stat fields rather than the user-defined columns;
                    ' the stat object is keyed to this player and season for each row.
                    stat.Season_ID = CInt(cbSeasons.SelectedValue)
                    iShots = stat.GetStatTotalForSeasonAndPlayer(clsScorekeeper.StatField.shots1.ToString)
                    iMakes = stat.GetStatTotalForSeasonAndPlayer(clsScorekeeper.StatField.makes1.ToString)
                    ' Makes over shots: 7 made of 10 free throws gives 0.7, shown as 70.0%. The
                    ' guard turns more makes than shots into 0; with no shots 0/0 gives NaN, which
                    ' fails the > 0 test and shows 0.0%.
                    dValue = CDbl(IIf(iShots >= iMakes, iMakes / iShots, 0))
                    dgv.Rows(iRowCounter).Cells(sFtPercentColName).Value = IIf(dValue > 0, FormatPercent(dValue, 1, TriState.True), "0.0%")
                    ' A percentage is a ratio, not a per-game count, so the averages grid gets the
                    ' same text unchanged.
                    dgvPlayerAvgs.Rows(iRowCounter).Cells(sFtPercentColName).Value = dgv.Rows(iRowCounter).Cells(sFtPercentColName).Value
                    'get 2 pointers
                    iShots = stat.GetStatTotalForSeasonAndPlayer(clsScorekeeper.StatField.shots2.ToString)
                    iMakes = stat.GetStatTotalForSeasonAndPlayer(clsScorekeeper.StatField.makes2.ToString)
                    dValue = CDbl(IIf(iShots >= iMakes, iMakes / iShots, 0))
                    dgv.Rows(iRowCounter).Cells(s2ptPercentColName).Value = IIf(dValue > 0, FormatPercent(dValue, 1, TriState.True), "0.0%")
                    dgvPlayerAvgs.Rows(iRowCounter).Cells(s2ptPercentColName).Value = dgv.Rows(iRowCounter).Cells(s2ptPercentColName).Value
                    'get 3 pointers
                    iShots1 = iShots
                    ' The 2-point shots and makes are kept so the overall percentage can combine
                    ' them with the 3-pointers.
                    iMakes1 = iMakes
                    iShots = stat.GetStatTotalForSeasonAndPlayer(clsScorekeeper.StatField.shots3.ToString)
                    iMakes = stat.GetStatTotalForSeasonAndPlayer(clsScorekeeper.StatField.makes3.ToString)
                    dValue = CDbl(IIf(iShots >= iMakes, iMakes / iShots, 0))
                    dgv.Rows(iRowCounter).Cells(s3ptPercentColName).Value = IIf(dValue > 0, FormatPercent(dValue, 1, TriState.True), "0.0%")
                    dgvPlayerAvgs.Rows(iRowCounter).Cells(s3ptPercentColName).Value = dgv.Rows(iRowCounter).Cells(s3ptPercentColName).Value
                    'Do the total percentage
                    iShots1 = iShots1 + iShots
                    iMakes1 = iMakes1 + iMakes
                    ' The overall figure leaves out free throws: 8 of 20 twos and 3 of 10 threes
                    ' give 11 of 30, shown as 36.7%.
                    dValue = CDbl(IIf(iShots1 >= iMakes1, iMakes1 / iShots1, 0))
                    dgv.Rows(iRowCounter).Cells(sTotPercentColName).Value = IIf(dValue > 0, FormatPercent(dValue, 1, TriState.True), "0.0%")
                    dgvPlayerAvgs.Rows(iRowCounter).Cells(sTotPercentColName).Value = dgv.Rows(iRowCounter).Cells(sTotPercentColName).Value
                Next
                'Now do the total row for the percentages
                iShots = stat.GetStatTotalForSeason(clsScorekeeper.StatField.shots1.ToString, True)
                ' Team percentages for the Totals row come from season-wide sums for our side
                ' rather than from adding the player rows.
                iMakes = stat.GetStatTotalForSeason(clsScorekeeper.StatField.makes1.ToString, True)
                iStatAvg = CDbl(IIf(iShots >= iMakes, iMakes / iShots, 0))
                dgv.Rows(dgv.Rows.Count - 1).Cells(sFtPercentColName).Value = IIf(iStatAvg > 0, FormatPercent(iStatAvg, 1, TriState.True), "0.0%")
                ' dgvPlayerAvgs is addressed with this grid's last row index, which is also its
                ' Totals row because both grids have the same rows.
                dgvPlayerAvgs.Rows(dgv.Rows.Count - 1).Cells(sFtPercentColName).Value = dgv.Rows(dgv.Rows.Count - 1).Cells(sFtPercentColName).Value
                iShots = stat.GetStatTotalForSeason(clsScorekeeper.StatField.shots2.ToString, True)
                iMakes = stat.GetStatTotalForSeason(clsScorekeeper.StatField.makes2.ToString, True)
                iStatAvg = CDbl(IIf(iShots >= iMakes, iMakes / iShots, 0))
                dgv.Rows(dgv.Rows.Count - 1).Cells(s2ptPercentColName).Value = IIf(iStatAvg > 0, FormatPercent(iStatAvg, 1, TriState.True), "0.0%")
                dgvPlayerAvgs.Rows(dgv.Rows.Count - 1).Cells(s2ptPercentColName).Value = dgv.Rows(dgv.Rows.Count - 1).Cells(s2ptPercentColName).Value
                iShots1 = iShots
                iMakes1 = iMakes
                iShots = stat.GetStatTotalForSeason(clsScorekeeper.StatField.shots3.ToString, True)
                iMakes = stat.GetStatTotalForSeason(clsScorekeeper.StatField.makes3.ToString, True)
                iStatAvg = CDbl(IIf(iShots >= iMakes, iMakes / iShots, 0))
                dgv.Rows(dgv.Rows.Count - 1).Cells(s3ptPercentColName).Value = IIf(iStatAvg > 0, FormatPercent(iStatAvg, 1, TriState.True), "0.0%")
                dgvPlayerAvgs.Rows(dgv.Rows.Count - 1).Cells(s3ptPercentColName).Value = dgv.Rows(dgv.Rows.Count - 1).Cells(s3ptPercentColName).Value
                iShots1 = iShots1 + iShots
                iMakes1 = iMakes1 + iMakes
                iStatAvg = CDbl(IIf(iShots1 >= iMakes1, iMakes1 / iShots1, 0))
                ' When a For loop ends, VB leaves iRowCounter one past its upper bound, which is
                ' dgv.Rows.Count - 1, the Totals row, so the overall percentage lands there.
                dgv.Rows(iRowCounter).Cells(sTotPercentColName).Value = IIf(iStatAvg > 0, FormatPercent(iStatAvg, 1, TriState.True), "0.0%")
                dgvPlayerAvgs.Rows(iRowCounter).Cells(sTotPercentColName).Value = dgv.Rows(iRowCounter).Cells(sTotPercentColName).Value
            End If
        Catch ex As Exception
            Throw New Exception("frmMain.AddPlayerStatsToDataGrid->" & ex.Message, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Opponent counterpart of the player fill: the season's opponent totals, fetched with False,
    ''' go into the single row of the totals grid, with per-game values and percentages in
    ''' dgvOppAvgs. Only Stat_Type_ID is matched, since there is no player column. With no opponent
    ''' stat rows both opponent grids are rebuilt with their columns and a zero Totals row.
    ''' </summary>
    Private Sub AddOpponentStatsToDataGrid(ByRef dgv As DataGridView)
        Try
            Dim istatcol As Integer
            Dim iTmp As Integer
            Dim iStatAvg As Double
            Dim dtblStats As DataTable
            Dim iShots As Integer
            Dim iMakes As Integer
            Dim iShots1 As Integer
            Dim iMakes1 As Integer
            Dim dValue As Double
            'Pick up the stat totals for the opponent
            stat.Season_ID = CInt(cbSeasons.SelectedValue)
            dtblStats = stat.GetStatTotalsForSeasonID(False)
            If dtblStats.Rows.Count > 0 Then
                'We have stats to process
                For istatcol = 0 To dgv.Columns.Count - 1
                    'see if we are in a stat column, after row identifier columns
                    'If so there will be a numeric col name to key off of
                    If Integer.TryParse(dgv.Columns(istatcol).Name, iTmp) Then
                        Dim Player_Stats = From Stats In dtblStats _
                                               Where Stats.Item("Stat_Type_ID") = iTmp Select Stats
                        If Player_Stats.ElementAtOrDefault(0) IsNot Nothing Then
                            dgv.Rows(0).Cells(istatcol).Value = Player_Stats.ElementAtOrDefault(0).Item("Stat_Total")
                            dgv.Rows(0).Cells(istatcol).Style.BackColor = Color.LightGreen
                            'Divide by the game count
                            'Round to 1 decimal point
                            dValue = CDbl(dgv.Rows(0).Cells(istatcol).Value / iGameCnt)
                            ' Opponent averages divide by the same iGameCnt: 40 over 6 games is
                            ' 6.666..., shown as 6.7.
                            dgvOppAvgs.Rows(0).Cells(istatcol).Value = Format(dValue, "##.#")
                        End If
                    End If
                Next
                'Now add the percentages
                'get free throws
                iShots = stat.GetStatTotalForSeason(clsScorekeeper.StatField.shots1.ToString, False)
                ' The same formulas as the player rows follow: makes over shots with the same
                ' guard, and an overall figure that combines only the 2- and 3-pointers.
                iMakes = stat.GetStatTotalForSeason(clsScorekeeper.StatField.makes1.ToString, False)
                iStatAvg = CDbl(IIf(iShots >= iMakes, iMakes / iShots, 0))
                dgv.Rows(0).Cells(sFtPercentColName).Value = IIf(iStatAvg > 0, FormatPercent(iStatAvg, 1, TriState.True), "0.0%")
                dgvOppAvgs.Rows(0).Cells(sFtPercentColName).Value = dgv.Rows(0).Cells(sFtPercentColName).Value
                'get 2 pointers
                iShots = stat.GetStatTotalForSeason(clsScorekeeper.StatField.shots2.ToString, False)
                iMakes = stat.GetStatTotalForSeason(clsScorekeeper.StatField.makes2.ToString, False)
                iStatAvg = CDbl(IIf(iShots >= iMakes, iMakes / iShots, 0))
                dgv.Rows(0).Cells(s2ptPercentColName).Value = IIf(iStatAvg > 0, FormatPercent(iStatAvg, 1, TriState.True), "0.0%")
                dgvOppAvgs.Rows(0).Cells(s2ptPercentColName).Value = dgv.Rows(0).Cells(s2ptPercentColName).Value
                'get 3 pointers
                iShots1 = iShots
                iMakes1 = iMakes
                iShots = stat.GetStatTotalForSeason(clsScorekeeper.StatField.shots3.ToString, False)
                iMakes = stat.GetStatTotalForSeason(clsScorekeeper.StatField.makes3.ToString, False)
                iStatAvg = CDbl(IIf(iShots >= iMakes, iMakes / iShots, 0))
                dgv.Rows(0).Cells(s3ptPercentColName).Value = IIf(iStatAvg > 0, FormatPercent(iStatAvg, 1, TriState.True), "0.0%")
                dgvOppAvgs.Rows(0).Cells(s3ptPercentColName).Value = dgv.Rows(0).Cells(s3ptPercentColName).Value
                'Do the total percentage
                iShots1 = iShots1 + iShots
                iMakes1 = iMakes1 + iMakes
                iStatAvg = CDbl(IIf(iShots1 >= iMakes1, iMakes1 / iShots1, 0))
                dgv.Rows(0).Cells(sTotPercentColName).Value = IIf(iStatAvg > 0, FormatPercent(iStatAvg, 1, TriState.True), "0.0%")
                dgvOppAvgs.Rows(0).Cells(sTotPercentColName).Value = dgv.Rows(0).Cells(sTotPercentColName).Value
            Else
                '0 games
                SetupTotalsDataGrid(dgvOppTotals, False)
                ' Rebuilding both grids re-reads dtblStatTypes and leaves one zero Totals row in
                ' each.
                SetupTotalsDataGrid(dgvOppAvgs, False)
                AddRowToOpponentDataGrid(dgvOppTotals)
                AddRowToOpponentDataGrid(dgvOppAvgs)
            End If
        Catch ex As Exception
            Throw New Exception("frmMain.AddOpponentStatsToDataGrid->" & ex.Message, ex)
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Lists the selected season's practice plans, one row each with its key, formatted date, short
    ''' description and Edit button text. The Plan_ID cell holds the Practice_Plan_ID that the edit
    ''' button later passes to the plan form.
    ''' </summary>
    Private Sub FillPracticesDataGrid()
        Try
            Dim dtblPlans As New DataTable
            Dim iRowCount As Integer
            dgvPlans.Rows.Clear()
            plan.Season_ID = CInt(cbSeasons.SelectedValue)
            dtblPlans = plan.GetPlansForSeasonID()
            For iRowCount = 0 To dtblPlans.Rows.Count - 1
                dgvPlans.Rows.Add()
                dgvPlans.Rows(iRowCount).Cells("Plan_ID").Value = util.DsIntField(dtblPlans, iRowCount, "Practice_Plan_ID", 0)
                ' The date text is wrapped in # marks before CDate converts it, and the result is
                ' then formatted for display.
                dgvPlans.Rows(iRowCount).Cells("Practice_Date").Value = _
                util.FormatDate(CDate("#" & util.DsStrField(dtblPlans, iRowCount, "Practice_Date", False, Nothing) & "#"))
                dgvPlans.Rows(iRowCount).Cells("Short_Description").Value = util.DsStrField(dtblPlans, iRowCount, "Short_Description", False, Nothing)
                dgvPlans.Rows(iRowCount).Cells("cmdEdit").Value = "Edit"
            Next
        Catch ex As Exception
            Throw New Exception("frmMain.FillPracticesDataGrid->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only the column at index 3 opens a plan, so the Edit button column must stay there; the grid
    ''' is refilled after the dialog closes whatever it returns.
    ''' </summary>
    Private Sub dgvPlans_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvPlans.CellContentClick
        Try
            If e.ColumnIndex = 3 Then
                'must be the edit button
                Dim frmPractice As New frmPracticePlan
                ' The plan key is read through FormattedValue and converted with CInt, so the
                ' Plan_ID cell must hold a whole number.
                frmPractice.Practice_Plan_ID = CInt(dgvPlans.Rows(e.RowIndex).Cells("Plan_ID").FormattedValue)
                frmPractice.ShowDialog()
                FillPracticesDataGrid()
            End If
        Catch ex As Exception
            Dim errhandler As clsErrorHandler
            errhandler = New clsErrorHandler
            notify.ErrorNotification("Could not open form.", errhandler.InsertError("frmMain.dgvPlans_CellContentClick->" & _
                                                                                                        ex.Message), _
                                                                                                        "Program Error")
        End Try
    End Sub
End Class
