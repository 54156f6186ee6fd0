''' <summary>
''' Maintains a season roster for one team. On load it fills the team, season and player combo
''' boxes; picking a season loads that season's players into a read-only grid. Entering a grid row
''' loads that player into the edit controls, and those controls feed add, update and
''' remove-from-season calls on one shared clsPlayers object. Each change re-queries the grid and
''' sets a flag the caller can read through Player_Saved. Season_ID and Team_ID must be set before
''' the form loads to preselect a team and season. The roster can be printed in landscape or saved
''' as a semicolon-separated email list.
''' </summary>
Public Class frmAddPlayers

    Dim util As clsUtilityLib
    ''' <summary>
    ''' Fills the combo boxes; built in Load before any combo box is filled, because filling them
    ''' fires the SelectedIndexChanged handlers that use it.
    ''' </summary>
    Dim myutil As clsScoreKeepUtilLib
    Dim notify As clsNotify
    ''' <summary>
    ''' One player object shared by every handler; each handler writes Season_ID and Player_ID into
    ''' it before calling it, so values left by an earlier handler are not relied on.
    ''' </summary>
    Dim player As clsPlayers
    Dim dtblPlayers As DataTable
    ''' <summary>
    ''' -1 means no season or team was passed in; LoadComboBoxes preselects only when both are above
    ''' zero.
    ''' </summary>
    Dim iSeasonID As Int32 = -1
    Dim iTeamID As Int32 = -1
    ''' <summary>
    ''' Set by every successful save, remove or add-to-team, and never reset while the form is open.
    ''' </summary>
    Dim bPlayerSaved As Boolean = False

#Region "Form Load and Resize"

    ''' <summary>
    ''' The helper objects are created first, since grid setup and the combo fills below depend on
    ''' them. Any failure is reported and the form stays open, possibly only partly filled.
    ''' </summary>
    Private Sub frmAddPlayers_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Try
            util = New clsUtilityLib
            myutil = New clsScoreKeepUtilLib
            notify = New clsNotify
            player = New clsPlayers

            SetupPlayersDataGrid()

            LoadComboBoxes()

        Catch ex As Exception
            notify.ErrorNotification("Could not load form.", (New clsErrorHandler).InsertError("frmAddPlayers.frmAddPlayers_Load->" & ex.Message), "Program Error")
            Exit Sub
        End Try

    End Sub

    Private Sub LoadComboBoxes()

        Try

            ' -1, -1 with LimitByNothing lists players without restricting them to a team or
            ' season; this box feeds cmdAddToTeam_Click.
            myutil.FillPlayersComboBox(cbPlayers, clsScoreKeepUtilLib.LimitPlayerResults.LimitByNothing, -1, -1)
            myutil.FillTeamsComboBox(cbTeams)

            'If I got Season and Team IDs from the previous form, select the org and team in the group boxes
            If iTeamID > 0 And iSeasonID > 0 Then
                ' The team is selected first so its SelectedIndexChanged handler fills cbSeasons
                ' with that team's seasons before the season is picked from that list.
                cbTeams.SelectedValue = iTeamID
                cbSeasons.SelectedValue = iSeasonID

            End If

        Catch ex As Exception
            Throw New Exception("frmAddPlayers.LoadComboBoxes->" & ex.Message, ex)
        End Try

    End Sub

    Private Sub cbTeams_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTeams.SelectedIndexChanged

        Try

            ' Refilling the seasons list can change cbSeasons' selection, which in turn clears the
            ' player fields and reloads the grid.
            myutil.FillSeasonsComboBox(cbSeasons, cbTeams.SelectedValue)

        Catch ex As Exception
            notify.ErrorNotification("Could not make selection.", (New clsErrorHandler).InsertError("frmAddPlayers.cbTeams_SelectedIndexChanged->" & ex.Message), "Program Error")
            Exit Sub
        End Try

    End Sub


    Private Sub cbSeasons_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSeasons.SelectedIndexChanged

        Try

            ' Fields are cleared first so no player from the previous season stays in the edit
            ' controls, where a save would write it into the new season.
            ClearPlayerInfo()
            player.Season_ID = cbSeasons.SelectedValue
            FillPlayerDataGrid()

        Catch ex As Exception
            notify.ErrorNotification("Could not make selection.", (New clsErrorHandler).InsertError("frmAddPlayers.cbSeasons_SelectedIndexChanged->" & ex.Message), "Program Error")
            Exit Sub
        End Try

    End Sub

#End Region 'Initial Load & resize are handled here

#Region "dgvPlayers methods"

    Private Sub SetupPlayersDataGrid()

        Try
            'Build players DGV with appropriate columns------------------------------------------
            With dgvPlayers
                'Set up he header cell style for bolding
                Dim cellstyle As DataGridViewCellStyle = dgvPlayers.ColumnHeadersDefaultCellStyle

                cellstyle.BackColor = Color.Navy
                cellstyle.ForeColor = Color.White
                cellstyle.Font = New Font(dgvPlayers.Font, FontStyle.Bold)

                cellstyle = Nothing

                .EditMode = DataGridViewEditMode.EditOnEnter

                .Name = "dgvPlayers"
                .Location = New Point(8, 8)
                .Size = New Size(500, 300)
                .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders

                .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised
                .CellBorderStyle = DataGridViewCellBorderStyle.Single
                .GridColor = SystemColors.ActiveBorder
                .RowHeadersVisible = True

                ' The grid is display-only; edits happen in the text boxes and reach the database
                ' through cmdSave_Click.
                .ReadOnly = True
                .AllowUserToAddRows = False

                ' The hidden Player_ID column carries the key that dgvPlayers_RowEnter reads to
                ' load a player.
                Dim IDColumn As New DataGridViewTextBoxColumn()
                IDColumn.HeaderText = "Player_ID"
                IDColumn.Name = "Player_ID"
                IDColumn.Visible = False
                .Columns.Add(IDColumn)

                Dim nameColumn As New DataGridViewTextBoxColumn()
                nameColumn.HeaderText = "Display Name"
                nameColumn.Name = "Player_Name"
                nameColumn.Width = 110
                .Columns.Add(nameColumn)

                Dim fnameColumn As New DataGridViewTextBoxColumn()
                fnameColumn.HeaderText = "First Name"
                fnameColumn.Name = "First_Name"
                fnameColumn.Width = 90
                .Columns.Add(fnameColumn)

                Dim lnameColumn As New DataGridViewTextBoxColumn()
                lnameColumn.HeaderText = "Last Name"
                lnameColumn.Name = "Last_Name"
                lnameColumn.Width = 90
                .Columns.Add(lnameColumn)

                Dim playernumber As New DataGridViewTextBoxColumn()
                playernumber.HeaderText = "Number"
                playernumber.Name = "Player_Number"
                playernumber.Width = 60
                .Columns.Add(playernumber)


                Dim parent1Column As New DataGridViewTextBoxColumn()
                parent1Column.HeaderText = "Parent1"
                parent1Column.Name = "Parent1"
                parent1Column.Width = 90
                .Columns.Add(parent1Column)


                Dim parent2Column As New DataGridViewTextBoxColumn()
                parent2Column.HeaderText = "Parent2"
                parent2Column.Name = "Parent2"
                parent2Column.Width = 90
                .Columns.Add(parent2Column)

                Dim addyColumn As New DataGridViewTextBoxColumn()
                addyColumn.HeaderText = "Address"
                addyColumn.Name = "Address"
                .Columns.Add(addyColumn)


                Dim hphoneColumn As New DataGridViewTextBoxColumn()
                hphoneColumn.HeaderText = "Home Phone"
                hphoneColumn.Name = "Home_Phone"
                hphoneColumn.Width = 90
                .Columns.Add(hphoneColumn)

                Dim cphoneColumn As New DataGridViewTextBoxColumn()
                cphoneColumn.HeaderText = "Cell Phone"
                cphoneColumn.Name = "Cell_Phone"
                cphoneColumn.Width = 90
                .Columns.Add(cphoneColumn)


                Dim emailColumn As New DataGridViewTextBoxColumn()
                emailColumn.HeaderText = "Email"
                emailColumn.Name = "Email"
                .Columns.Add(emailColumn)


                Dim commentsColumn As New DataGridViewTextBoxColumn()
                commentsColumn.HeaderText = "Comments"
                commentsColumn.Name = "Player_Comments"
                .Columns.Add(commentsColumn)

                ' Full-row, single selection means entering a row always identifies exactly one
                ' player.
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .MultiSelect = False

                .BackgroundColor = Color.Honeydew
                ' Fill docking sizes the grid to its parent control.
                .Dock = DockStyle.Fill

            End With

        Catch ex As Exception
            Throw New Exception("frmPlayers.SetupPlayersDataGrid->" & ex.Message, ex)
        End Try

    End Sub

    Private Sub FillPlayerDataGrid()

        Dim dtblGameAttendance As New DataTable

        Try
            ' The grid is emptied first, so row i of the grid lines up with row i of the DataTable
            ' in the loop below. AllowUserToAddRows is off, so no placeholder row shifts those
            ' indexes.
            dgvPlayers.Rows.Clear()

            player.Season_ID = cbSeasons.SelectedValue
            'Grab the complete list of Players

            dtblGameAttendance = player.GetPlayersForSeasonID(False)

            For i As Integer = 0 To dtblGameAttendance.Rows.Count - 1

                dgvPlayers.Rows.Add()

                ' Integer fields fall back to 0 through DsIntField; the cell names here must match
                ' the column names set in SetupPlayersDataGrid.
                dgvPlayers.Rows(i).Cells("Player_ID").Value = util.DsIntField(dtblGameAttendance, i, "Player_ID", 0)
                dgvPlayers.Rows(i).Cells("Player_Name").Value = util.DsStrField(dtblGameAttendance, i, "Player_Name", False, Nothing)
                dgvPlayers.Rows(i).Cells("First_Name").Value = util.DsStrField(dtblGameAttendance, i, "First_Name", False, Nothing)
                dgvPlayers.Rows(i).Cells("Last_Name").Value = util.DsStrField(dtblGameAttendance, i, "Last_Name", False, Nothing)
                dgvPlayers.Rows(i).Cells("Parent1").Value = util.DsStrField(dtblGameAttendance, i, "Parent1", False, Nothing)
                dgvPlayers.Rows(i).Cells("Parent2").Value = util.DsStrField(dtblGameAttendance, i, "Parent2", False, Nothing)
                dgvPlayers.Rows(i).Cells("Address").Value = util.DsStrField(dtblGameAttendance, i, "Address", False, Nothing)
                dgvPlayers.Rows(i).Cells("Home_Phone").Value = util.DsStrField(dtblGameAttendance, i, "Home_Phone", False, Nothing)
                dgvPlayers.Rows(i).Cells("Cell_Phone").Value = util.DsStrField(dtblGameAttendance, i, "Cell_Phone", False, Nothing)
                dgvPlayers.Rows(i).Cells("Email").Value = util.DsStrField(dtblGameAttendance, i, "Email", False, Nothing)
                dgvPlayers.Rows(i).Cells("Player_Comments").Value = util.DsStrField(dtblGameAttendance, i, "Player_Comments", False, Nothing)
                dgvPlayers.Rows(i).Cells("Player_Number").Value = util.DsIntField(dtblGameAttendance, i, "Player_Number", 0)

            Next

        Catch ex As Exception
            Throw New Exception("frmPlayers.FillPlayerDataGrid->" & ex.Message, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Fires whenever a row becomes current, including when the grid is refilled, so the edit
    ''' controls follow the current row.
    ''' </summary>
    Private Sub dgvPlayers_RowEnter(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvPlayers.RowEnter

        Try
            Dim iPlayerID As Integer = -1

            ' A cell with no value yields -1, which skips loading; loading also switches the save
            ' button to update wording.
            iPlayerID = IIf(dgvPlayers.Rows(e.RowIndex).Cells("Player_ID").Value IsNot Nothing, dgvPlayers.Rows(e.RowIndex).Cells("Player_ID").Value, -1)

            If iPlayerID > -1 Then
                GetPlayerInfo(iPlayerID)
                cmdSave.Text = "Save"
            End If

        Catch ex As Exception
            notify.ErrorNotification("Could not make selection.", (New clsErrorHandler).InsertError("frmAddPlayers.dgvPlayers_RowEnter->" & ex.Message), "Program Error")
            Exit Sub
        End Try

    End Sub

#End Region

#Region "Player Info Methods"

    ''' <summary>
    ''' Reads the player for the selected season into the shared player object, then copies each
    ''' property into its edit control. txtPlayerID being non-empty afterwards is what makes
    ''' cmdSave_Click update instead of insert.
    ''' </summary>
    Private Sub GetPlayerInfo(ByVal iPlayerID As Integer)

        Try
            player.Player_ID = iPlayerID
            player.GetPlayerForID(cbSeasons.SelectedValue)

            txtPlayerID.Text = player.Player_ID
            txtPlayerName.Text = player.Player_Name
            txtPlayerFirstName.Text = player.Player_First_Name
            txtPlayerLastName.Text = player.Player_Last_Name
            txtPlayerAddress.Text = player.Address
            txtPlayerCellPhone.Text = player.Cell_Phone
            txtPlayerHomePhone.Text = player.Home_Phone
            txtPlayerComments.Text = player.Player_Comments
            txtPlayerEmail.Text = player.Email
            txtPlayerParent1.Text = player.Parent1
            txtPlayerParent2.Text = player.Parent2
            ' A NumericUpDown throws if the number falls outside its Minimum and Maximum; that
            ' error is rethrown with this method's name prefixed.
            numPlayerNumber.Value = player.Player_Number

        Catch ex As Exception
            Throw New Exception("frmAddPlayers.GetPlayerInfo->" & ex.Message, ex)
        End Try

    End Sub
    ''' <summary>
    ''' An empty txtPlayerID is the signal for cmdSave_Click to insert a new player, so clearing
    ''' here puts the form into add mode.
    ''' </summary>
    Private Sub ClearPlayerInfo()

        Try
            txtPlayerID.Text = ""
            txtPlayerName.Text = ""
            txtPlayerFirstName.Text = ""
            txtPlayerLastName.Text = ""
            txtPlayerAddress.Text = ""
            txtPlayerCellPhone.Text = ""
            txtPlayerHomePhone.Text = ""
            txtPlayerComments.Text = ""
            txtPlayerEmail.Text = ""
            txtPlayerParent1.Text = ""
            txtPlayerParent2.Text = ""
            numPlayerNumber.Value = 0

        Catch ex As Exception
            Throw New Exception("frmAddPlayers.ClearPlayerInfo->" & ex.Message, ex)
        End Try

    End Sub

    Private Sub cmdAddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddNew.Click

        Try
            ' Only the caption changes here; the add-or-update choice in cmdSave_Click is made
            ' from txtPlayerID, which ClearPlayerInfo empties.
            cmdSave.Text = "Add Player"
            ClearPlayerInfo()

        Catch ex As Exception
            notify.ErrorNotification("Could not make selection.", (New clsErrorHandler).InsertError("frmAddPlayers.cmdAddNew_Click->" & ex.Message), "Program Error")
            Exit Sub
        End Try

    End Sub


    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        Try
            ' The shared player object is loaded from the controls first, so both branches below
            ' act on the values on screen.
            FillPlayerClass()

            ' No ID means a new player: the player record is created and then linked to the
            ' season. AddPlayer runs first on the same object, so whatever it leaves there is
            ' available to AddPlayerToSeason.
            If txtPlayerID.Text = "" Then
                player.AddPlayer()
                player.AddPlayerToSeason()
            Else
                ' An existing ID updates both the player record and the season link, so the number
                ' and other per-season data stay current.
                player.UpdatePlayer()
                player.UpdatePlayerInSeason()
            End If
            bPlayerSaved = True

            ' The grid is re-queried so the saved values show, and entering the first row then
            ' reloads the edit controls.
            FillPlayerDataGrid()

        Catch ex As Exception
            notify.ErrorNotification("Could not save player.", (New clsErrorHandler).InsertError("frmAddPlayers.cmdSave_Click->" & ex.Message), "Program Error")
            Exit Sub
        End Try

    End Sub
    Private Sub FillPlayerClass()

        Try
            player.Season_ID = cbSeasons.SelectedValue
            ' A blank ID becomes -1; otherwise the text is converted to the integer property
            ' implicitly and throws if it is not numeric.
            player.Player_ID = IIf(txtPlayerID.Text <> "", txtPlayerID.Text, -1)
            player.Player_Name = txtPlayerName.Text
            player.Player_First_Name = txtPlayerFirstName.Text
            player.Player_Last_Name = txtPlayerLastName.Text
            player.Home_Phone = txtPlayerHomePhone.Text
            player.Cell_Phone = txtPlayerCellPhone.Text
            player.Email = txtPlayerEmail.Text
            player.Address = txtPlayerAddress.Text
            player.Parent1 = txtPlayerParent1.Text
            player.Parent2 = txtPlayerParent2.Text
            player.Player_Comments = txtPlayerComments.Text
            player.Player_Number = numPlayerNumber.Value

        Catch ex As Exception
            Throw New Exception("frmAddPlayers.FillPlayerClass->" & ex.Message, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Removes the shown player from the selected season only if no stat type has a positive total
    ''' for that season link; otherwise it lists the blocking totals and stops.
    ''' </summary>
    Private Sub cmdRemoveFromTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveFromTeam.Click

        Try

            'Ensure the player has not played in an BB/SB for the team.

            Dim iPlayerStatID As Integer
            Dim iPlayerSeasonID As Integer
            Dim bContinue As Boolean = True
            Dim strStatType As String
            Dim strRemovalReasons As String
            Dim stat As clsStats

            stat = New clsStats
            iPlayerSeasonID = -1
            bContinue = True
            strRemovalReasons = ""

            If txtPlayerID.Text <> "" Then

                player.Player_ID = txtPlayerID.Text
                player.Season_ID = cbSeasons.SelectedValue
                ' The season link ID is what the stats are keyed on; zero or less means the player
                ' is not on this season's roster, which is raised as an error and reported by the
                ' Catch.
                iPlayerSeasonID = player.GetSeasonPlayerID
                If iPlayerSeasonID > 0 Then
                    stat.Season_Player_ID = iPlayerSeasonID

                    Dim dtblStatTypes As DataTable = stat.GetStatTypes(False)

                    ' Every stat type is checked rather than stopping at the first hit, so the
                    ' warning lists all of them.
                    For i As Integer = 0 To dtblStatTypes.Rows.Count - 1
                        strStatType = util.DsStrField(dtblStatTypes, i, "Stat_Type", False, Nothing)
                        'Sum the hitting stat type.
                        iPlayerStatID = stat.GetStatTotalForSeasonAndPlayer(strStatType)
                        If iPlayerStatID > 0 Then
                            'Cannot remove a player if he played for the team already. Need to handle subs
                            'separately.
                            bContinue = False
                            ' Each blocking type adds one line of total then type name; a total of
                            ' 3 for a type adds a line reading 3 followed by that type.
                            strRemovalReasons = strRemovalReasons & vbNewLine & iPlayerStatID & " " & strStatType
                        End If

                    Next

                    If bContinue = False Then
                        strRemovalReasons = txtPlayerName.Text & " cannot be removed from team. The following results prevent removal." & strRemovalReasons
                        notify.WarningNotification(strRemovalReasons, "Cannot Remove")
                        Exit Sub
                    Else
                        'Remove the player
                        If notify.QuestionNotification("Remove " & txtPlayerName.Text & " from the team?", "Continue?") Then
                            ' Clearing the text boxes before the removal call is harmless because
                            ' the player object already holds the player and season IDs set above.
                            ClearPlayerInfo()
                            player.RemovePlayerFromSeason()
                            FillPlayerDataGrid()
                            bPlayerSaved = True
                        End If

                    End If

                Else
                    Throw New Exception("Could not find player in season!")
                End If

            Else
                notify.WarningNotification("Please select a player to remove from team.", "Select Player")
            End If

        Catch ex As Exception
            notify.ErrorNotification("Could not remove player from team.", (New clsErrorHandler).InsertError("frmAddPlayers.cmdRemoveFromTeam_Click->" & ex.Message), "Program Error")
            Exit Sub
        End Try

    End Sub

#End Region

#Region "Add To Team Methods"

    ''' <summary>
    ''' Links a player chosen from cbPlayers to the selected season with the number from
    ''' numExistingPlayerNumber, independent of the edit controls.
    ''' </summary>
    Private Sub cmdAddToTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddToTeam.Click

        Try
            player.Player_ID = cbPlayers.SelectedValue
            player.Season_ID = cbSeasons.SelectedValue
            player.Player_Number = numExistingPlayerNumber.Value

            'Ensure he is not already a member of the season's roster
            If player.IsPlayerOnTeamThisSeason = False Then
                player.AddPlayerToSeason()
                bPlayerSaved = True
                FillPlayerDataGrid()
            Else
                notify.WarningNotification("Player is already on the team.", "Player on Team")
            End If

        Catch ex As Exception
            notify.ErrorNotification("Could not add player to team.", (New clsErrorHandler).InsertError("frmAddPlayers.cmdAddToTeam_Click->" & ex.Message), "Program Error")
            Exit Sub
        End Try

    End Sub

#End Region

#Region "Printing and Emails"

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click

        Try

            ' Landscape gives room for the columns, which are laid out up to 1000 page units
            ' across; the preview dialog raises PrintPage to draw the page.
            PrintDocument1.DefaultPageSettings.Landscape = True
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.ShowDialog()

        Catch ex As Exception
            notify.ErrorNotification("Could not print.", (New clsErrorHandler).InsertError("frmAddPlayers.cmdPrint_Click->" & ex.Message), "Program Error")
            Exit Sub
        End Try

    End Sub
    ''' <summary>
    ''' Draws everything on one page: a team and season heading, a rule, the column headings,
    ''' another rule, then one line per grid row with a rule under each.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Try
            Dim iRow As Integer
            Dim iPlayerName As Integer
            Dim iNumber As Integer
            Dim iParents As Integer
            Dim iHomePhone As Integer
            Dim iCellPhone As Integer
            Dim iEmail As Integer
            Dim iAddress As Integer
            Dim iLineHeight As Integer
            Dim iVertOffset As Integer = 25

            Dim drawFont As New Font("Arial", 8, FontStyle.Regular)
            Dim drawFontBold As New Font("Arial", 8, FontStyle.Bold)

            ' Each block advances the offset by two line heights, draws a rule, then one more.
            ' With a line height of 13, the heading sits at 25, the first rule at 51, the column
            ' headings at 64, the next rule at 90, and the first player row at 103.
            iLineHeight = drawFont.GetHeight(e.Graphics) ' Line height based on selected font

            'Print Team & Season Information
            e.Graphics.DrawString("Team: " & cbTeams.Text, drawFontBold, Brushes.Black, _
                                   25, iVertOffset)
            e.Graphics.DrawString("Season: " & cbSeasons.Text, drawFontBold, Brushes.Black, _
                                   300, iVertOffset)

            iVertOffset += (iLineHeight * 2)

            e.Graphics.DrawLine(Pens.Black, 25, iVertOffset, 1000, iVertOffset)

            iVertOffset += (iLineHeight * 1)


            'Print rows
            iPlayerName = 25
            ' Fixed x positions for each printed column; a change here needs a matching change in
            ' the headings and in the row loop.
            iNumber = 175
            iParents = 225
            iHomePhone = 375
            iCellPhone = 475
            iEmail = 575
            iAddress = 800

            e.Graphics.DrawString("Name", drawFontBold, Brushes.Black, _
                         iPlayerName, iVertOffset)
            e.Graphics.DrawString("#", drawFontBold, Brushes.Black, _
                         iNumber, iVertOffset)
            e.Graphics.DrawString("Parents", drawFontBold, Brushes.Black, _
                         iParents, iVertOffset)
            e.Graphics.DrawString("Home Phone", drawFontBold, Brushes.Black, _
                         iHomePhone, iVertOffset)
            e.Graphics.DrawString("Cell Phone", drawFontBold, Brushes.Black, _
                         iCellPhone, iVertOffset)
            e.Graphics.DrawString("EMail", drawFontBold, Brushes.Black, _
                         iEmail, iVertOffset)
            e.Graphics.DrawString("Address", drawFontBold, Brushes.Black, _
                         iAddress, iVertOffset)


            iVertOffset += (iLineHeight * 2)

            e.Graphics.DrawLine(Pens.Black, 25, iVertOffset, 1000, iVertOffset)

            iVertOffset += (iLineHeight * 1)

            'Print Each Row in the datagridview
            For iRow = 0 To dgvPlayers.Rows.Count - 1

                'Row Information (from datagridview)
                e.Graphics.DrawString(dgvPlayers.Rows(iRow).Cells(2).FormattedValue & " " & dgvPlayers.Rows(iRow).Cells(3).FormattedValue, drawFont, Brushes.Black, _
                                      iPlayerName, iVertOffset)
                e.Graphics.DrawString(dgvPlayers.Rows(iRow).Cells(4).FormattedValue, drawFont, Brushes.Black, _
                                      iNumber, iVertOffset)
                ' The slash is inserted only when both parent cells are filled, so parents A and
                ' blank print as just A.
                e.Graphics.DrawString(dgvPlayers.Rows(iRow).Cells(5).FormattedValue & IIf(dgvPlayers.Rows(iRow).Cells(5).FormattedValue <> "" And dgvPlayers.Rows(iRow).Cells(6).FormattedValue <> "", " / ", "") & dgvPlayers.Rows(iRow).Cells(6).FormattedValue, drawFont, Brushes.Black, _
                                      iParents, iVertOffset)
                e.Graphics.DrawString(dgvPlayers.Rows(iRow).Cells(8).FormattedValue, drawFont, Brushes.Black, _
                                      iHomePhone, iVertOffset)
                e.Graphics.DrawString(dgvPlayers.Rows(iRow).Cells(9).FormattedValue, drawFont, Brushes.Black, _
                                      iCellPhone, iVertOffset)
                e.Graphics.DrawString(dgvPlayers.Rows(iRow).Cells(10).FormattedValue, drawFont, Brushes.Black, _
                                      iEmail, iVertOffset)
                e.Graphics.DrawString(dgvPlayers.Rows(iRow).Cells(7).FormattedValue, drawFont, Brushes.Black, _
                                      iAddress, iVertOffset - 12)

                iVertOffset += (iLineHeight * 2)

                e.Graphics.DrawLine(Pens.Black, 25, iVertOffset, 1000, iVertOffset)

                iVertOffset += (iLineHeight * 1)


            Next

            drawFont.Dispose()
            drawFontBold.Dispose()

        Catch ex As Exception
            notify.ErrorNotification("Could not print.", (New clsErrorHandler).InsertError("frmAddPlayers.PrintDocument1_PrintPage->" & ex.Message), "Program Error")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Builds the list from a fresh query for the selected season rather than from the grid,
    ''' skipping players with a blank email.
    ''' </summary>
    Private Sub cmdEmailList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEmailList.Click

        Try
            ' This local hides the class field of the same name, so the field is not touched here.
            Dim dtblPlayers As DataTable
            Dim iPlayer As Integer
            Dim writer As System.IO.StreamWriter
            Dim strEmail As String
            Dim sbEmailList As System.Text.StringBuilder

            sbEmailList = New System.Text.StringBuilder
            strEmail = ""

            SaveFileDialog1.Filter = "TXT|*.txt"
            ' The suggested file name joins the team and season text, such as a team T and season
            ' S giving T-S_EmailList.txt.
            SaveFileDialog1.FileName = cbTeams.Text & "-" & cbSeasons.Text & "_EmailList.txt"

            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                player.Season_ID = cbSeasons.SelectedValue
                dtblPlayers = player.GetPlayersForSeasonID(False)

                'Grab each player's email address for the season.
                For iPlayer = 0 To dtblPlayers.Rows.Count - 1
                    strEmail = util.DsStrField(dtblPlayers, iPlayer, "Email", False, Nothing)
                    If strEmail <> "" Then
                        ' Each address is followed by a semicolon and space, including the last
                        ' one, so two addresses a and b give a; b; in the file.
                        sbEmailList.Append(strEmail & "; ")
                    End If
                Next

                ' False opens the file for overwrite rather than append, so saving to the same
                ' name replaces the old list.
                writer = My.Computer.FileSystem.OpenTextFileWriter(SaveFileDialog1.FileName, False)

                writer.WriteLine(sbEmailList)
                writer.Close()

                notify.SuccessNotification("Wrote the file!", "Success")
            End If

        Catch ex As Exception
            notify.ErrorNotification("Cannot create list.", (New clsErrorHandler).InsertError("frmAddPlayers.cmdEmailList_Click->" & ex.Message), "Program Error")
            Exit Sub
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Read only in LoadComboBoxes, which runs from Load, so it must be set before the form is
    ''' shown.
    ''' </summary>
    Public WriteOnly Property Season_ID() As Int32

        Set(ByVal value As Int32)
            iSeasonID = value
        End Set
    End Property

    Public WriteOnly Property Team_ID() As Int32

        Set(ByVal value As Int32)
            iTeamID = value
        End Set
    End Property

    ''' <summary>
    ''' Lets the caller see whether anything was saved, added or removed, for example to decide
    ''' whether to refresh its own data.
    ''' </summary>
    Public ReadOnly Property Player_Saved() As Boolean

        Get
            Return bPlayerSaved
        End Get

    End Property

#Region "  Resize Handler "

    Private Sub frmAddPlayers_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged

        Try
            ResizeDataGrid()

        Catch ex As Exception
            ' Resize errors are discarded so a layout failure never shows an error dialog while
            ' the user drags the window.
            ex = Nothing
        End Try

    End Sub

    Private Sub ResizeDataGrid()

        Try

            ' The panel fills the form, leaving margins for the border. A 900-wide form with the
            ' panel at left 10 gives a width of 870, and a 600-high form with the panel at top 100
            ' gives a height of 450.
            pnlPlayers.Width = (Me.Width - pnlPlayers.Left) - 20
            pnlPlayers.Height = (Me.Height - pnlPlayers.Top) - 50

        Catch ex As Exception
            Throw New Exception("frmAddPlayers.ResizeChart->" & ex.Message, ex)
        End Try

    End Sub

#End Region

End Class
