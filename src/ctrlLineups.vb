''' <summary>
''' A lineup editor that lets the user drag a season's players from a roster panel onto a 25-block
''' field grid. The grid's blocks are labelled with the positions of the scheme chosen in a combo
''' box. The host sets Season_ID, Game_ID and Period_Number before the control loads. Loading then
''' fills the schemes, lays out the scheme, builds the roster, joins the drag handlers and reads
''' back any lineup already saved for that game and period. Two hashtables carry the shared state:
''' one maps each grid label's name to its position name, and the other maps each player name to a
''' position name or to the out marker. Drops and right-click removals update that map and raise
''' events for the host, and saving rewrites the stored lineup from the map.
''' </summary>
Public Class ctrlLineups


    Private db As clsDataAccess
    Private util As clsUtilityLib
    Private myutil As clsScoreKeepUtilLib
    ''' <summary>
    ''' Keyed by grid label name such as "Label7", holding the position name of that block in the
    ''' current scheme; PositionLabel_MouseDown reads it to give a freed block its caption back.
    ''' </summary>
    Private hashScheme As Hashtable
    ''' <summary>
    ''' Keyed by player name, holding the position name the player fills or sOutText; the save, the
    ''' redraw and the events all read placements from here rather than from the labels.
    ''' </summary>
    Private hashPlayerPositions As Hashtable
    ''' <summary>
    ''' Colours double as state: a roster label coloured PlayerInPositionColor is treated as already
    ''' placed and cannot be dragged again, and ResetGrid decides what to clear by comparing
    ''' colours, so PlayerInPositionColor must stay distinct from PlayerOutColor.
    ''' </summary>
    Dim TakenPositionColor As Color = Color.LightBlue
    Dim PlayerInPositionColor As Color = Color.Red
    Dim OpenPositionColor As Color = Color.Transparent
    Dim PlayerOutColor As Color = Color.Transparent
    ''' <summary>
    ''' -1 marks an unset id; Load stops with an error until all three ids are set through the
    ''' properties.
    ''' </summary>
    Dim iSeasonID As Integer = -1
    Dim iGameID As Integer = -1
    ''' <summary>
    ''' Marker value in hashPlayerPositions for a player who holds no position; values are compared
    ''' to it as plain strings.
    ''' </summary>
    Dim sOutText As String = "Out"
    Dim iPeriodNum As Integer = -1
    ''' <summary>
    ''' Raised after a drop, with the player's name, the position name the block showed, and the
    ''' selected scheme id.
    ''' </summary>
    Public Event PlayerPositioned(ByVal sPlayerName As String, ByVal sPositionName As String, ByVal iSchemeID As Integer)
    ''' <summary>
    ''' Raised after a right-click removal, and for each placed player when the scheme changes,
    ''' with the name of the position that was freed.
    ''' </summary>
    Public Event PlayerRemoved(ByVal sPlayerName As String, ByVal sPositionName As String, ByVal iSchemeID As Integer)
    ''' <summary>
    ''' Raised after cmdReset has reloaded the grid and roster.
    ''' </summary>
    Public Event GridReset()
    Private notify As clsNotify

    ''' <summary>
    ''' Runs the setup steps in a fixed order: SetupScheme reads the combo's selection, and
    ''' GetExistingLineup needs both the grid from SetupScheme and the roster map from ShowPlayers.
    ''' Any failure, including unset ids, is reported through notify rather than thrown to the host.
    ''' </summary>
    Private Sub ctrlLineups_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Try

            db = New clsDataAccess
            util = New clsUtilityLib
            myutil = New clsScoreKeepUtilLib
            notify = New clsNotify

            ' Or evaluates every part, and any one id left at -1 stops the load.
            If iGameID = -1 Or iSeasonID = -1 Or iPeriodNum = -1 Then
                Throw New Exception("Programming Error! Game ID, Season ID or Period Number not passed in to form.")
            End If

            myutil.FillSchemesComboBox(cbSchemes, iSeasonID)

            ' With no schemes there are no positions to save, so the save button is disabled; the
            ' later steps still run.
            If cbSchemes.Items.Count = 0 Then
                cmdSavePositions.Enabled = False
            End If

            cbSchemes.SelectAll()
            SetupScheme()
            ShowPlayers()
            SetupPanels()
            GetExistingLineup()

        Catch ex As Exception

            Dim oErr As New clsErrorHandler

            notify.ErrorNotification("Could not load control.", oErr.InsertError("ctrlLineups.ctrlLineups_Load->" & ex.Message), "Program Error")

        End Try

    End Sub
    ''' <summary>
    ''' Reads the saved rows for iGameID and iPeriodNum and turns each into an entry in
    ''' hashPlayerPositions, looking up the player's name and the position's name by id, then paints
    ''' the grid. Saved players who are not on the season roster fail the Contains test and are
    ''' skipped, so they are not shown and a later save does not write them back.
    ''' </summary>
    Private Sub GetExistingLineup()

        Dim dt As DataTable
        Dim i As Integer
        Dim oPlayer As clsPlayers
        Dim oPlayerPosition As clsPlayerPositions
        Dim oPosition As clsPositions

        Try

            oPlayerPosition = New clsPlayerPositions
            oPlayer = New clsPlayers
            oPosition = New clsPositions
            dt = New DataTable
            oPlayerPosition.Game_ID = iGameID
            oPlayerPosition.Period_Number = iPeriodNum
            dt = oPlayerPosition.GetPlayerPositionsForGameAndPeriod

            If dt.Rows.Count > 0 Then

                ' The scheme is taken from the last row's position, so all rows of one period are
                ' expected to share a scheme. It is chosen before the placements are read back,
                ' because choosing a scheme puts every player out.
                oPosition.Position_ID = util.DsIntField(dt, dt.Rows.Count - 1, "Position_ID", 0)
                oPosition.GetPositionForID()
                cbSchemes.SelectedValue = oPosition.Scheme_ID

                ' oPlayer and oPosition are reused for every row; each Get call refills them from
                ' the id set just before it.
                For i = 0 To dt.Rows.Count - 1
                    oPlayer.Player_ID = util.DsIntField(dt, i, "Player_ID", 0)
                    oPlayer.GetPlayerForID(-1)
                    oPosition.Position_ID = util.DsIntField(dt, i, "Position_ID", 0)
                    oPosition.GetPositionForID()
                    If hashPlayerPositions.Contains(oPlayer.Player_Name) Then
                        hashPlayerPositions(oPlayer.Player_Name) = oPosition.Position_Name
                    End If

                Next

                ' Runs once after all rows are read, because it draws the whole map in one pass.
                DisplayPositionsOnGrid()

            End If


        Catch ex As Exception

            Throw New Exception("ctrlLineups.GetExistingLineup->" & ex.Message, ex)

        End Try


    End Sub
    ''' <summary>
    ''' Paints every placed entry of hashPlayerPositions. The position name is turned into its
    ''' Block_Num within the selected scheme, and that number names the panel and label to use. For
    ''' example, a player mapped to a position whose Block_Num is 13 is written into Label13 inside
    ''' Panel13, that panel stops accepting drops, and the player's roster label turns red. Entries
    ''' marked out are skipped and nothing is cleared first, so callers start from a reset grid.
    ''' </summary>
    Private Sub DisplayPositionsOnGrid()

        Dim ctl As Control
        Dim i As Integer
        Dim j As Integer
        Dim lbl As Label
        Dim pnl As Panel
        Dim oPosition As clsPositions
        Dim Entry As IDictionaryEnumerator

        Try

            oPosition = New clsPositions
            lbl = New Label
            pnl = New Panel
            j = 0

            Entry = hashPlayerPositions.GetEnumerator

            While Entry.MoveNext
                If Entry.Value <> sOutText Then

                    oPosition.Scheme_ID = cbSchemes.SelectedValue
                    oPosition.Position_Name = Entry.Value
                    oPosition.GetPositionForSchemeAndName()
                    i = oPosition.Block_Num
                    ' Looked up among tblFieldGrid's direct children only; a name that is not
                    ' found gives Nothing, and the next line then fails.
                    pnl = CType(tblFieldGrid.Controls.Item("Panel" & i), Panel)
                    lbl = CType(pnl.Controls.Item("Label" & i), Label)
                    pnl.AllowDrop = False

                    ' Roster labels are found by their text, which ShowPlayers set to the player
                    ' name.
                    For Each ctl In pnlTeamPlayers.Controls
                        If ctl.Text = Entry.Key Then
                            ctl.BackColor = PlayerInPositionColor
                        End If
                    Next

                    lbl.Visible = True
                    lbl.Text = Entry.Key
                    lbl.BackColor = TakenPositionColor

                End If
            End While

        Catch ex As Exception

            Throw New Exception("ctrlLineups.DisplayPositionsOnGrid->" & ex.Message, ex)

        End Try


    End Sub
    ''' <summary>
    ''' Returns the grid to bare captions and empties the roster panel, ahead of cmdReset rebuilding
    ''' both. Each child of each grid panel gets its own name as text and is made transparent and
    ''' hidden, so a block shows nothing until SetupScheme writes a position name into it again.
    ''' </summary>
    Private Sub ClearPositionsOnGrid()

        Try

            Dim c As New Control
            Dim ctl As New Control
            Dim p As New Panel
            Dim l As New Label

            For Each c In tblFieldGrid.Controls
                If c.GetType.Equals(p.GetType) Then
                    c.BackColor = Color.Transparent
                    For Each ctl In c.Controls
                        If ctl.GetType.Equals(ctl.GetType) Then
                            ctl.Text = ctl.Name
                            ctl.BackColor = Color.Transparent
                            ctl.Visible = False
                        End If
                    Next
                End If
            Next

            ' A copy of the list is walked, because removing from the list being walked skips
            ' every other label.
            For Each ctl In pnlTeamPlayers.Controls.Cast(Of Control)().ToList()
                ' Only labels are removed; ShowPlayers adds fresh ones, each with its own
                ' MouseDown handler.
                If ctl.GetType.Equals(l.GetType) Then
                    ctl.BackColor = Color.Transparent
                    pnlTeamPlayers.Controls.Remove(ctl)
                End If
            Next

        Catch ex As Exception

            Throw New Exception("ctrlLineups.ClearPositionsOnGrid->" & ex.Message, ex)

        End Try

    End Sub
    ''' <summary>
    ''' Lays the selected scheme onto the grid: for each position row the block number picks LabelN
    ''' and PanelN, the label shows the position name and becomes visible, and the panel accepts
    ''' drops. hashScheme is rebuilt from scratch, so it holds only blocks of the current scheme.
    ''' Blocks the scheme does not use are left as they were; on a scheme change ResetGrid has
    ''' already hidden them.
    ''' </summary>
    Private Sub SetupScheme()

        Dim dt As DataTable
        Dim i As Integer
        Dim lbl As Label
        Dim pnl As Panel
        Dim oPositions As clsPositions


        Try
            oPositions = New clsPositions
            dt = New DataTable
            lbl = New Label
            pnl = New Panel
            oPositions.Scheme_ID = cbSchemes.SelectedValue
            dt = oPositions.GetPositionsForScheme()
            hashScheme = New Hashtable(dt.Rows.Count)

            For i = 0 To dt.Rows.Count - 1
                lbl = New Label
                pnl = New Panel
                ' Controls.Find searches all descendants, and indexing (0) throws when no control
                ' has that name, for example a Block_Num outside 1 to 25.
                lbl = CType(Controls.Find("Label" & util.DsIntField(dt, i, "Block_Num", 0), True)(0), Label)
                pnl = CType(Controls.Find("Panel" & util.DsIntField(dt, i, "Block_Num", 0), True)(0), Panel)
                lbl.Text = util.DsStrField(dt, i, "Position_Name", False, Nothing)
                ' Add throws on a repeated label name, so two positions of one scheme sharing a
                ' Block_Num end the setup with an error.
                hashScheme.Add(lbl.Name, util.DsStrField(dt, i, "Position_Name", False, Nothing))
                lbl.Visible = True
                pnl.AllowDrop = True
            Next

        Catch ex As Exception

            Throw New Exception("ctrlLineups.SetupScheme->" & ex.Message, ex)

        End Try

    End Sub
    ''' <summary>
    ''' Builds one draggable label per season player in pnlTeamPlayers and starts every player out
    ''' in a new hashPlayerPositions. Labels are stacked from top 5 at left 5, each 10 pixels below
    ''' the one before; with labels 23 high the tops run 5, 38, 71.
    ''' </summary>
    Private Sub ShowPlayers()

        Dim dt As DataTable
        Dim i As Integer
        Dim lbl As Label
        Dim iCounter As Integer
        Dim oPlayer As clsPlayers

        Try

            oPlayer = New clsPlayers
            dt = New DataTable
            lbl = New Label
            iCounter = 5
            oPlayer.Season_ID = iSeasonID
            dt = oPlayer.GetPlayersForSeasonID(False)

            ' An empty roster leaves nothing to place, so saving is disabled.
            If dt.Rows.Count = 0 Then
                cmdSavePositions.Enabled = False
            End If

            ' Replacing the table discards any placements, which is why GetExistingLineup must run
            ' after this.
            hashPlayerPositions = New Hashtable(dt.Rows.Count)

            For i = 0 To dt.Rows.Count - 1
                lbl = New Label
                lbl.Text = util.DsStrField(dt, i, "Player_Name", False, Nothing)
                lbl.Top = iCounter
                lbl.Left = 5
                AddHandler lbl.MouseDown, AddressOf PlayerLabel_MouseDown
                pnlTeamPlayers.Controls.Add(lbl)
                iCounter = iCounter + (lbl.Height + 10)
                ' Keyed by name, so a repeated player name in the season throws here and stops the
                ' load.
                hashPlayerPositions.Add(util.DsStrField(dt, i, "Player_Name", False, Nothing), sOutText)
            Next


        Catch ex As Exception
            Throw New Exception("ctrlLineups.ShowPlayers->" & ex.Message, ex)

        End Try

    End Sub
    ''' <summary>
    ''' Joins the drag handlers of the 25 grid panels and the MouseDown handler of their 25 labels.
    ''' AddHandler adds rather than replaces, so a second call would run every handler twice per
    ''' event; only Load calls it.
    ''' </summary>
    Private Sub SetupPanels()

        Try

            AddHandler Panel1.DragEnter, AddressOf Panel_DragEnter
            AddHandler Panel1.DragDrop, AddressOf Panel_DragDrop
            AddHandler Panel2.DragEnter, AddressOf Panel_DragEnter
            AddHandler Panel2.DragDrop, AddressOf Panel_DragDrop
            AddHandler Panel3.DragEnter, AddressOf Panel_DragEnter
            AddHandler Panel3.DragDrop, AddressOf Panel_DragDrop
            AddHandler Panel4.DragEnter, AddressOf Panel_DragEnter
            AddHandler Panel4.DragDrop, AddressOf Panel_DragDrop
            AddHandler Panel5.DragEnter, AddressOf Panel_DragEnter
            AddHandler Panel5.DragDrop, AddressOf Panel_DragDrop
            AddHandler Panel6.DragEnter, AddressOf Panel_DragEnter
            AddHandler Panel6.DragDrop, AddressOf Panel_DragDrop
            AddHandler Panel7.DragEnter, AddressOf Panel_DragEnter
            AddHandler Panel7.DragDrop, AddressOf Panel_DragDrop
            AddHandler Panel8.DragEnter, AddressOf Panel_DragEnter
            AddHandler Panel8.DragDrop, AddressOf Panel_DragDrop
            AddHandler Panel9.DragEnter, AddressOf Panel_DragEnter
            AddHandler Panel9.DragDrop, AddressOf Panel_DragDrop
            AddHandler Panel10.DragEnter, AddressOf Panel_DragEnter
            AddHandler Panel10.DragDrop, AddressOf Panel_DragDrop
            AddHandler Panel11.DragEnter, AddressOf Panel_DragEnter
            AddHandler Panel11.DragDrop, AddressOf Panel_DragDrop
            AddHandler Panel12.DragEnter, AddressOf Panel_DragEnter
            AddHandler Panel12.DragDrop, AddressOf Panel_DragDrop
            AddHandler Panel13.DragEnter, AddressOf Panel_DragEnter
            AddHandler Panel13.DragDrop, AddressOf Panel_DragDrop
            AddHandler Panel14.DragEnter, AddressOf Panel_DragEnter
            AddHandler Panel14.DragDrop, AddressOf Panel_DragDrop
            AddHandler Panel15.DragEnter, AddressOf Panel_DragEnter
            AddHandler Panel15.DragDrop, AddressOf Panel_DragDrop
            AddHandler Panel16.DragEnter, AddressOf Panel_DragEnter
            AddHandler Panel16.DragDrop, AddressOf Panel_DragDrop
            AddHandler Panel17.DragEnter, AddressOf Panel_DragEnter
            AddHandler Panel17.DragDrop, AddressOf Panel_DragDrop
            AddHandler Panel18.DragEnter, AddressOf Panel_DragEnter
            AddHandler Panel18.DragDrop, AddressOf Panel_DragDrop
            AddHandler Panel19.DragEnter, AddressOf Panel_DragEnter
            AddHandler Panel19.DragDrop, AddressOf Panel_DragDrop
            AddHandler Panel20.DragEnter, AddressOf Panel_DragEnter
            AddHandler Panel20.DragDrop, AddressOf Panel_DragDrop
            AddHandler Panel21.DragEnter, AddressOf Panel_DragEnter
            AddHandler Panel21.DragDrop, AddressOf Panel_DragDrop
            AddHandler Panel22.DragEnter, AddressOf Panel_DragEnter
            AddHandler Panel22.DragDrop, AddressOf Panel_DragDrop
            AddHandler Panel23.DragEnter, AddressOf Panel_DragEnter
            AddHandler Panel23.DragDrop, AddressOf Panel_DragDrop
            AddHandler Panel24.DragEnter, AddressOf Panel_DragEnter
            AddHandler Panel24.DragDrop, AddressOf Panel_DragDrop
            AddHandler Panel25.DragEnter, AddressOf Panel_DragEnter
            AddHandler Panel25.DragDrop, AddressOf Panel_DragDrop

            AddHandler Label1.MouseDown, AddressOf PositionLabel_MouseDown
            AddHandler Label2.MouseDown, AddressOf PositionLabel_MouseDown
            AddHandler Label3.MouseDown, AddressOf PositionLabel_MouseDown
            AddHandler Label4.MouseDown, AddressOf PositionLabel_MouseDown
            AddHandler Label5.MouseDown, AddressOf PositionLabel_MouseDown
            AddHandler Label6.MouseDown, AddressOf PositionLabel_MouseDown
            AddHandler Label7.MouseDown, AddressOf PositionLabel_MouseDown
            AddHandler Label8.MouseDown, AddressOf PositionLabel_MouseDown
            AddHandler Label9.MouseDown, AddressOf PositionLabel_MouseDown
            AddHandler Label10.MouseDown, AddressOf PositionLabel_MouseDown
            AddHandler Label11.MouseDown, AddressOf PositionLabel_MouseDown
            AddHandler Label12.MouseDown, AddressOf PositionLabel_MouseDown
            AddHandler Label13.MouseDown, AddressOf PositionLabel_MouseDown
            AddHandler Label14.MouseDown, AddressOf PositionLabel_MouseDown
            AddHandler Label15.MouseDown, AddressOf PositionLabel_MouseDown
            AddHandler Label16.MouseDown, AddressOf PositionLabel_MouseDown
            AddHandler Label17.MouseDown, AddressOf PositionLabel_MouseDown
            AddHandler Label18.MouseDown, AddressOf PositionLabel_MouseDown
            AddHandler Label19.MouseDown, AddressOf PositionLabel_MouseDown
            AddHandler Label20.MouseDown, AddressOf PositionLabel_MouseDown
            AddHandler Label21.MouseDown, AddressOf PositionLabel_MouseDown
            AddHandler Label22.MouseDown, AddressOf PositionLabel_MouseDown
            AddHandler Label23.MouseDown, AddressOf PositionLabel_MouseDown
            AddHandler Label24.MouseDown, AddressOf PositionLabel_MouseDown
            AddHandler Label25.MouseDown, AddressOf PositionLabel_MouseDown

        Catch ex As Exception

            Throw New Exception("ctrlLineups.SetupPanels->" & ex.Message, ex)

        End Try

    End Sub
    ''' <summary>
    ''' Starts a move drag carrying the roster label itself, which Panel_DragDrop reads back by
    ''' type. Any mouse button starts it.
    ''' </summary>
    Private Sub PlayerLabel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        Try

            Dim lbl As New Label
            lbl = CType(sender, Label)

            'Need to make sure it is not in use already.
            If lbl.BackColor <> PlayerInPositionColor Then
                lbl.DoDragDrop(lbl, DragDropEffects.Move)
            End If

        Catch ex As Exception

            Dim oErr As New clsErrorHandler

            notify.ErrorNotification("Problem with selection.", oErr.InsertError("ctrlLineups.PlayerLabel_MouseDown->" & ex.Message), "Program Error")

        End Try

    End Sub
    ''' <summary>
    ''' Places the dragged player into the block it was dropped on. The block number is cut from the
    ''' panel's name after its "l": for Panel12, IndexOf("l") is 4, j is 5, and Strings.Right takes
    ''' 7 - 5 = 2 characters, giving Label12.
    ''' </summary>
    Private Sub Panel_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs)

        Dim lblPlayer As Label
        Dim lblPosition As New Label
        Dim pnl As Panel
        Dim j As Integer = 0
        Dim sPlayerName As String
        Dim sPositionName As String

        Try

            lblPlayer = CType(e.Data.GetData(GetType(Label)), Label)
            pnl = CType(sender, Panel)
            j = pnl.Name.IndexOf("l") + 1
            lblPosition = CType(pnl.Controls.Item("Label" & Strings.Right(pnl.Name, pnl.Name.Length - j)), Label)

            ' Reads the position name before the block's label is overwritten with the player's
            ' name further down; moving that overwrite earlier would store and report the player's
            ' name as the position.
            hashPlayerPositions(lblPlayer.Text) = lblPosition.Text

            sPlayerName = lblPlayer.Text
            sPositionName = lblPosition.Text

            lblPlayer.BackColor = PlayerInPositionColor

            lblPosition.Text = lblPlayer.Text
            lblPosition.BackColor = TakenPositionColor

            ' Closing the block to drops keeps a second player from landing on it until a
            ' right-click frees it.
            pnl.AllowDrop = False

            RaiseEvent PlayerPositioned(sPlayerName, sPositionName, cbSchemes.SelectedValue)
            ' Red on the save button marks unsaved changes; a successful save sets it back.
            cmdSavePositions.ForeColor = Color.Red

        Catch ex As Exception

            Dim oErr As New clsErrorHandler

            notify.ErrorNotification("Problem placing player.", oErr.InsertError("ctrlLineups.Panel_DragDrop->" & ex.Message), "Program Error")

        End Try

    End Sub
    ''' <summary>
    ''' Accepts only drags carrying a Label; for anything else Effect stays None and the drop is
    ''' refused. Panels with AllowDrop False never reach this handler.
    ''' </summary>
    Private Sub Panel_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs)

        Try

            If e.Data.GetDataPresent(GetType(Label)) Then
                e.Effect = DragDropEffects.Move
            End If

        Catch ex As Exception

            Dim oErr As New clsErrorHandler

            notify.ErrorNotification("Problem placing player.", oErr.InsertError("ctrlLineups.Panel_DragEnter->" & ex.Message), "Program Error")

        End Try

    End Sub
    ''' <summary>
    ''' Frees a block on right-click. The panel name is derived the same way as in Panel_DragDrop,
    ''' so Label12 gives Panel12. The roster label whose text equals the block's text is the player
    ''' being removed: it loses its red, the block gets its position name back from hashScheme and
    ''' reopens to drops, and the player is marked out. A block showing only its position name
    ''' matches no roster label, so nothing happens.
    ''' </summary>
    Private Sub PositionLabel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        Dim lblPosition As New Label
        Dim ctl As New Control
        Dim j As Integer = 0
        Dim pnl As New Panel
        Dim sPlayerName As String
        Dim sPositionName As String

        Try

            lblPosition = CType(sender, Label)
            j = lblPosition.Name.IndexOf("l") + 1
            ' Looked up for every button, before the right-button test.
            pnl = CType(tblFieldGrid.Controls.Item("Panel" & Strings.Right(lblPosition.Name, lblPosition.Name.Length - j)), Panel)
            If e.Button = Windows.Forms.MouseButtons.Right Then
                For Each ctl In pnlTeamPlayers.Controls
                    If ctl.GetType.Equals(lblPosition.GetType) Then
                        If ctl.Text = lblPosition.Text Then
                            ctl.BackColor = PlayerOutColor
                            lblPosition.Text = hashScheme(lblPosition.Name)
                            lblPosition.BackColor = OpenPositionColor
                            pnl.AllowDrop = True
                            hashPlayerPositions(ctl.Text) = sOutText
                            sPlayerName = ctl.Text
                            ' Read after the caption is restored, so the event carries the
                            ' position name rather than the player's name.
                            sPositionName = lblPosition.Text

                            RaiseEvent PlayerRemoved(sPlayerName, sPositionName, cbSchemes.SelectedValue)
                            cmdSavePositions.ForeColor = Color.Red

                        End If
                    End If
                Next
            End If


        Catch ex As Exception

            Dim oErr As New clsErrorHandler

            notify.ErrorNotification("Problem removing player from position.", oErr.InsertError("ctrlLineups.PositionLabel_MouseDown->" & ex.Message), "Program Error")

        End Try

    End Sub
    ''' <summary>
    ''' A scheme change clears every placement, because position names belong to one scheme, and
    ''' then lays out the new scheme's blocks.
    ''' </summary>
    Private Sub cbSchemes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSchemes.SelectedIndexChanged

        Try

            'Need to change all to blank and then setup scheme.

            ResetGrid()
            SetupScheme()

        Catch ex As Exception

            Dim oErr As New clsErrorHandler

            notify.ErrorNotification("Problem with selection.", oErr.InsertError("ctrlLineups.cbSchemes_SelectedIndexChanged->" & ex.Message), "Program Error")

        End Try


    End Sub
    ''' <summary>
    ''' Undoes all placements for a scheme change. Roster labels lose their red, and the map is set
    ''' to out with a PlayerRemoved event for each placed player. Every one of the 25 blocks is
    ''' hidden and closed to drops. Block captions are not rewritten here; SetupScheme overwrites
    ''' the ones the new scheme uses.
    ''' </summary>
    Private Sub ResetGrid()

        Try

            Dim ctl As New Control
            Dim lbl As New Label

            For Each ctl In pnlTeamPlayers.Controls
                If ctl.GetType Is lbl.GetType Then
                    If ctl.BackColor = PlayerInPositionColor Then
                        ctl.BackColor = PlayerOutColor
                    ElseIf ctl.BackColor = TakenPositionColor Then
                        ctl.BackColor = OpenPositionColor
                    End If
                End If
            Next
            ' Every player is out until placed on the new scheme, and each one placed before is
            ' reported removed. The first scheme is laid out while the control loads, before
            ' ShowPlayers has built the list.
            If hashPlayerPositions IsNot Nothing Then
                ' The keys are copied into an ArrayList because assigning values while enumerating
                ' the hashtable's own Keys collection throws.
                For Each sPlayerName As String In New ArrayList(hashPlayerPositions.Keys)
                    If hashPlayerPositions(sPlayerName) <> sOutText Then
                        ' Raised before the value is overwritten, so the event still carries the
                        ' old position name.
                        RaiseEvent PlayerRemoved(sPlayerName, hashPlayerPositions(sPlayerName), cbSchemes.SelectedValue)
                    End If
                    hashPlayerPositions(sPlayerName) = sOutText
                Next
            End If

            ' All 25 blocks are closed; SetupScheme reopens only the ones the next scheme uses.
            Label1.Visible = False
            Label1.BackColor = OpenPositionColor
            Panel1.AllowDrop = False
            Label2.Visible = False
            Label2.BackColor = OpenPositionColor
            Panel2.AllowDrop = False
            Label3.Visible = False
            Label3.BackColor = OpenPositionColor
            Panel3.AllowDrop = False
            Label4.Visible = False
            Label4.BackColor = OpenPositionColor
            Panel4.AllowDrop = False
            Label5.Visible = False
            Label5.BackColor = OpenPositionColor
            Panel5.AllowDrop = False
            Label6.Visible = False
            Label6.BackColor = OpenPositionColor
            Panel6.AllowDrop = False
            Label7.Visible = False
            Label7.BackColor = OpenPositionColor
            Panel7.AllowDrop = False
            Label8.Visible = False
            Label8.BackColor = OpenPositionColor
            Panel8.AllowDrop = False
            Label9.Visible = False
            Label9.BackColor = OpenPositionColor
            Panel9.AllowDrop = False
            Label10.Visible = False
            Label10.BackColor = OpenPositionColor
            Panel10.AllowDrop = False
            Label11.Visible = False
            Label11.BackColor = OpenPositionColor
            Panel11.AllowDrop = False
            Label12.Visible = False
            Label12.BackColor = OpenPositionColor
            Panel12.AllowDrop = False
            Label13.Visible = False
            Label13.BackColor = OpenPositionColor
            Panel13.AllowDrop = False
            Label14.Visible = False
            Label14.BackColor = OpenPositionColor
            Panel14.AllowDrop = False
            Label15.Visible = False
            Label15.BackColor = OpenPositionColor
            Panel15.AllowDrop = False
            Label16.Visible = False
            Label16.BackColor = OpenPositionColor
            Panel16.AllowDrop = False
            Label17.Visible = False
            Label17.BackColor = OpenPositionColor
            Panel17.AllowDrop = False
            Label18.Visible = False
            Label18.BackColor = OpenPositionColor
            Panel18.AllowDrop = False
            Label19.Visible = False
            Label19.BackColor = OpenPositionColor
            Panel19.AllowDrop = False
            Label20.Visible = False
            Label20.BackColor = OpenPositionColor
            Panel20.AllowDrop = False
            Label21.Visible = False
            Label21.BackColor = OpenPositionColor
            Panel21.AllowDrop = False
            Label22.Visible = False
            Label22.BackColor = OpenPositionColor
            Panel22.AllowDrop = False
            Label23.Visible = False
            Label23.BackColor = OpenPositionColor
            Panel23.AllowDrop = False
            Label24.Visible = False
            Label24.BackColor = OpenPositionColor
            Panel24.AllowDrop = False
            Label25.Visible = False
            Label25.BackColor = OpenPositionColor
            Panel25.AllowDrop = False

        Catch ex As Exception

            Throw New Exception("ctrlLineups.ResetGrid->" & ex.Message, ex)

        End Try

    End Sub
    ''' <summary>
    ''' Replaces the stored lineup for this game and period with the map. Existing rows are deleted
    ''' first, then one row is added per placed player, with the player id found by season and name
    ''' and the position id found by selected scheme and position name. If a lookup or insert fails
    ''' partway, the error is reported, the deleted rows stay deleted with only the earlier inserts
    ''' in place, and the save button stays red.
    ''' </summary>
    Private Sub cmdSavePositions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSavePositions.Click

        Try

            Dim oPlayer As New clsPlayers
            Dim oPlayerPosition As clsPlayerPositions
            Dim Entry As IDictionaryEnumerator
            Dim oPosition As clsPositions
            oPlayerPosition = New clsPlayerPositions
            oPlayerPosition.Game_ID = iGameID
            oPlayerPosition.Period_Number = iPeriodNum
            oPlayerPosition.DeletePlayerPositionsForGameAndPeriod()

            Entry = hashPlayerPositions.GetEnumerator

            ' The season stays the same for every entry, so it is set once on the reused player
            ' object.
            oPlayer.Season_ID = iSeasonID

            'Need to loop through each entry in the hashtable, get the players id,
            'get the positions id, and insert.
            While Entry.MoveNext
                If Entry.Value <> sOutText Then
                    oPlayer.Player_Name = Entry.Key
                    oPlayer.GetPlayerForSeasonAndName()
                    ' A fresh object per entry, so no entry keeps the previous entry's Position_ID.
                    oPosition = New clsPositions
                    oPosition.Scheme_ID = cbSchemes.SelectedValue
                    oPosition.Position_Name = Entry.Value
                    oPosition.GetPositionForSchemeAndName()
                    oPlayerPosition.Player_ID = oPlayer.Player_ID
                    oPlayerPosition.Position_ID = oPosition.Position_ID
                    oPlayerPosition.AddPlayerPosition()
                End If
            End While

            notify.SuccessNotification("Successfully added the positions!", "Success")
            ' Back to the normal text colour, clearing the unsaved mark.
            cmdSavePositions.ForeColor = Color.FromKnownColor(KnownColor.ControlText)

        Catch ex As Exception

            Dim oErr As New clsErrorHandler

            notify.ErrorNotification("Could not save positions.", oErr.InsertError("ctrlLineups.cmdSavePositions_Click->" & ex.Message), "Program Error")

        End Try

    End Sub
    ''' <summary>
    ''' Throws away unsaved drops and right-click removals: ShowPlayers starts everyone out again,
    ''' then the saved rows are placed, and the host is told through GridReset.
    ''' </summary>
    Private Sub cmdReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReset.Click

        Try

            ' Repeats the load sequence after clearing the grid and roster, which reloads the
            ' lineup from the database. The panels' handlers stay joined from the load.
            ClearPositionsOnGrid()
            SetupScheme()
            ShowPlayers()
            ' If the saved scheme differs from the selection, setting it runs the scheme-change
            ' handler, which clears and lays out the grid again before the placements are painted.
            GetExistingLineup()

            'Need to clean stats in game screen.

            RaiseEvent GridReset()

        Catch ex As Exception

            Dim oErr As New clsErrorHandler

            notify.ErrorNotification("Could not reset positions.", oErr.InsertError("ctrlLineups.cmdReset_Click->" & ex.Message), "Program Error")

        End Try

    End Sub
    ''' <summary>
    ''' Must be set by the host before the control loads; the season picks both the schemes offered
    ''' and the roster.
    ''' </summary>
    Public Property Season_ID() As Integer

        Get
            Season_ID = iSeasonID
        End Get
        Set(ByVal value As Integer)
            iSeasonID = value
        End Set

    End Property
    ''' <summary>
    ''' Same precondition as Season_ID; together with the period, the game id selects the stored
    ''' lineup that is read and replaced.
    ''' </summary>
    Public Property Game_ID()
        Get
            Game_ID = iGameID
        End Get
        Set(ByVal value)
            iGameID = value
        End Set
    End Property
    ''' <summary>
    ''' Period within the game; with Game_ID it selects which saved rows are loaded, deleted and
    ''' rewritten.
    ''' </summary>
    Public Property Period_Number() As Integer
        Get
            Period_Number = iPeriodNum
        End Get
        Set(ByVal value As Integer)
            iPeriodNum = value
        End Set
    End Property

End Class
