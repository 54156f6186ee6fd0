''' <summary>
''' Lets the user build a formation by clicking blocks of a court grid, naming each one, and saving
''' the named blocks as a scheme's positions, either as a new scheme or by replacing an existing
''' scheme's positions. The team, season and scheme combo boxes cascade: a team refills the seasons,
''' a season refills the schemes, and in show-existing mode a scheme loads its positions onto the
''' grid. A hashtable of block number to position name is the shared state: panel clicks edit it,
''' loading a scheme rebuilds it, and save writes it out. Team and season IDs must be set through
''' the write-only properties before Load for them to be preselected. Helper methods rethrow with a
''' method-path prefix, and event handlers turn errors into notifications.
''' </summary>
Public Class frmAddScheme
    ''' <summary>
    ''' Maps block number (the digits after "Panel"/"Label") to position name; save writes exactly
    ''' these entries, so it must match what the grid shows.
    ''' </summary>
    Private hashPositions As Hashtable
    Private util As clsUtilityLib
    Private myutil As clsScoreKeepUtilLib
    Private season As clsSeasons
    ''' <summary>
    ''' -1 means no preselection; only the write-only properties below change these two fields.
    ''' </summary>
    Private iSeasonID As Integer = -1
    Private iTeamID As Integer = -1
    Private notify As clsNotify

    'max players on the field
    Private iMaxPlayersOnCourt As Integer = 5

    Private Sub frmAddScheme_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Every shared helper is created here, so no handler that uses them may do work before
            ' Load has run.
            hashPositions = New Hashtable()
            util = New clsUtilityLib()
            myutil = New clsScoreKeepUtilLib()
            season = New clsSeasons()
            notify = New clsNotify()
            cbSchemes.Top = 34
            ' Handlers are wired before the combos are filled, and ShowSchemeBox runs last so that
            ' an existing scheme's positions can be drawn once a scheme is selected.
            SetupForm()
            FillComboBoxes()
            ShowSchemeBox()
        Catch ex As Exception
            Dim myerror As clsErrorHandler = New clsErrorHandler()
            notify.ErrorNotification("Could not load form.", myerror.InsertError("frmAddScheme.frmAddScheme_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub SetupForm()
        Try
            'set up the events for each panel
            AddHandler Panel1.MouseDown, AddressOf Panel_MouseDown
            ' All 25 panels share one handler, which works out the block from the panel's name, so
            ' a new panel needs the name pattern "PanelN" holding a "LabelN" child.
            AddHandler Panel2.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel3.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel4.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel5.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel6.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel7.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel8.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel9.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel10.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel11.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel12.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel13.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel14.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel15.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel16.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel17.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel18.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel19.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel20.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel21.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel22.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel23.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel24.MouseDown, AddressOf Panel_MouseDown
            AddHandler Panel25.MouseDown, AddressOf Panel_MouseDown
        Catch ex As Exception
            ' Inner exception is kept and the method path prepended, so the message reaching the
            ' error log reads like a call chain.
            Throw New Exception("frmAddScheme.SetupForm->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub cbTeams_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTeams.SelectedIndexChanged
        Try
            ' Changing team always rebuilds the season list, which in turn fires
            ' cbSeasons_SelectedIndexChanged and refreshes the schemes.
            myutil.FillSeasonsComboBox(cbSeasons, cbTeams.SelectedValue)
        Catch ex As Exception
            Dim myerror As clsErrorHandler = New clsErrorHandler()
            notify.ErrorNotification("Problem with selection.", myerror.InsertError("frmAddScheme.cbTeams_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cbSeasons_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSeasons.SelectedIndexChanged
        Try
            season.Season_ID = cbSeasons.SelectedValue
            ' Loads the selected season's record into the shared season object.
            season.GetSeasonForSeasonID()

            If rdoShowExisting.Checked Then
                'clear out the positions hashtable
                ClearPositionsOnGrid()
            End If

            ' Refilling schemes can change the selection and so fire
            ' cbSchemes_SelectedIndexChanged, which redraws positions in show-existing mode.
            myutil.FillSchemesComboBox(cbSchemes, cbSeasons.SelectedValue)
        Catch ex As Exception
            Dim myerror As clsErrorHandler = New clsErrorHandler()
            notify.ErrorNotification("Problem with selection.", myerror.InsertError("frmAddScheme.cbSeasons_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cbSchemes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSchemes.SelectedIndexChanged
        Try
            ' In add-new mode the grid is the user's work in progress, so a scheme change must not
            ' overwrite it.
            If rdoShowExisting.Checked Then
                GetPositionsForScheme()
            End If
        Catch ex As Exception
            Dim myerror As clsErrorHandler = New clsErrorHandler()
            notify.ErrorNotification("Problem with selection.", myerror.InsertError("frmAddScheme.cbSchemes_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub FillComboBoxes()
        Try
            myutil.FillTeamsComboBox(cbTeams)
            myutil.FillSeasonsComboBox(cbSeasons, cbTeams.SelectedValue)
            ' Team is set before season because setting the team fires its change handler and
            ' refills the season list, which must already hold iSeasonID when it is selected.
            If iTeamID > 0 And iSeasonID > 0 Then
                cbTeams.SelectedValue = iTeamID
                cbSeasons.SelectedValue = iSeasonID
            End If

            ' Schemes are filled from whatever season is selected after the preselection step.
            myutil.FillSchemesComboBox(cbSchemes, cbSeasons.SelectedValue)
        Catch ex As Exception
            Throw New Exception("frmAddScheme.FillComboBoxes->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub Panel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            Dim myLabel As Label = New Label()
            Dim myid As Integer
            Dim myControl As Control = New Control()
            Dim index As Integer = 0
            Dim myPanel As Panel = New Panel()
            Dim name As String = ""

            myPanel = CType(sender, Panel)
            ' Block number is everything after the first "l" in the panel name: for "Panel12",
            ' IndexOf gives 4, index becomes 5, and Right takes 7 - 5 = 2 characters, "12".
            index = myPanel.Name.IndexOf("l") + 1

            ' The string from Right is implicitly converted to Integer, so hashtable keys here are
            ' integers.
            myid = Strings.Right(myPanel.Name, myPanel.Name.Length - index)
            myLabel = CType(myPanel.Controls.Item("Label" & myid), Label)

            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' Once the table holds the maximum, even renaming an already filled block is
                ' refused; a right-click must free a block first.
                If hashPositions.Count <> Me.iMaxPlayersOnCourt Then
                    name = InputBox("Position Name", "Name the Position")
                    ' An empty result (including pressing Cancel on the InputBox) leaves the panel
                    ' and the table unchanged.
                    If name <> "" Then
                        myLabel.Visible = True
                        myLabel.Text = name

                        myPanel.BackColor = Color.LightBlue

                        'we need to add this control to the hash if it's not there
                        If Not hashPositions.Contains(myid) Then
                            hashPositions.Add(myid, myLabel.Text)
                        Else
                            hashPositions.Item(myid) = myLabel.Text
                        End If
                    End If
                Else
                    notify.WarningNotification("You have reached the maximum number of players on the court (" & Me.iMaxPlayersOnCourt & ").", "Max Players Reached")
                End If
            ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                myLabel.Visible = False
                myPanel.BackColor = Color.Transparent
                ' Removing a key that is not present is a no-op for a Hashtable, so right-clicking
                ' an empty block is harmless.
                hashPositions.Remove(myid)
            End If
        Catch ex As Exception
            ' This handler rethrows instead of notifying, so the exception propagates out of the
            ' MouseDown event.
            Throw New Exception("frmAddScheme.Panel_MouseDown->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim position As clsPositions
        Dim scheme As clsSchemes
        Dim iSchemeID As Integer
        Dim enumer As IDictionaryEnumerator

        Try
            position = New clsPositions()
            scheme = New clsSchemes()
            'make sure that all positions on the court have been filled
            If hashPositions.Count = iMaxPlayersOnCourt Then
                ' The enumerator holds this table instance; a later reload assigns a new Hashtable
                ' to the field, so the positions saved are the ones counted here.
                enumer = hashPositions.GetEnumerator
                If rdoAddNew.Checked Then
                    '-----------------------Need to add a new scheme-----------------------
                    If txtSchemeName.Text.Trim = "" Then
                        notify.WarningNotification("Please enter a name for the formation!", "Missing Data Values")
                        Exit Sub
                    End If
                    scheme.Season_ID = cbSeasons.SelectedValue
                    scheme.Scheme_Name = txtSchemeName.Text.Trim
                    scheme.AddScheme()
                    ' Read after AddScheme so that the positions below are attached to whatever ID
                    ' that call leaves on the object.
                    iSchemeID = scheme.Scheme_ID

                    'refill the schemes combo box
                    myutil.FillSchemesComboBox(cbSchemes, cbSeasons.SelectedValue)
                Else
                    '-------------------We are updating an existing scheme-------------------
                    iSchemeID = cbSchemes.SelectedValue
                    ' Zero is treated as no scheme selected.
                    If iSchemeID = 0 Then
                        notify.WarningNotification("No formation selected - can't save!", "Missing Data Values")
                        Exit Sub
                    End If

                    'can't update a scheme after someone has been assigned a position for the scheme
                    scheme.Scheme_ID = iSchemeID
                    If scheme.ArePlayersPositionedInScheme Then
                        notify.WarningNotification("Can't update this formation! Players have been positioned using this formation.", "Can't Update")
                        Exit Sub
                    End If

                    position.Scheme_ID = iSchemeID
                    ' Old positions are deleted before the loop adds the current ones, so the
                    ' update replaces the scheme's positions rather than merging with them.
                    position.DeletePositionsForScheme()
                End If

                'now add the positions
                While enumer.MoveNext
                    position = New clsPositions()
                    position.Scheme_ID = iSchemeID
                    ' Key is the block number and value the name, both relying on implicit
                    ' conversion from the Object the enumerator returns.
                    position.Block_Num = enumer.Key
                    position.Position_Name = enumer.Value
                    position.AddPosition()
                End While
                notify.SuccessNotification("Positions successfully added to the formation!", "Success")
            Else
                notify.WarningNotification("You have not defined all positions on the court! Should be " & Me.iMaxPlayersOnCourt & " players on the court.", "Missing Data Values")
            End If
        Catch ex As Exception
            Dim myerror As clsErrorHandler = New clsErrorHandler()
            notify.ErrorNotification("Could not save formation.", myerror.InsertError("frmAddScheme.cmdSave_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub ShowSchemeBox()
        Try
            ' Only one of the name box and the scheme list is visible at a time, depending on the
            ' mode, at the same location since both use the same Top.
            txtSchemeName.Visible = rdoAddNew.Checked
            cbSchemes.Visible = rdoShowExisting.Checked

            If rdoShowExisting.Checked Then
                GetPositionsForScheme()
            Else
                ClearPositionsOnGrid()
                ' Guards a call made before Load has created the table.
                If hashPositions IsNot Nothing Then
                    ' Switching to add-new starts from an empty formation, both on screen and in
                    ' the table that save reads.
                    hashPositions.Clear()
                End If
            End If
        Catch ex As Exception
            Throw New Exception("frmAddScheme.ShowSchemeBox->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub rdoAddNew_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoAddNew.CheckedChanged
        Try
            ShowSchemeBox()
        Catch ex As Exception
            Dim myerror As clsErrorHandler = New clsErrorHandler()
            notify.ErrorNotification("Problem with selection.", myerror.InsertError("frmAddScheme.rdoAddNew_CheckedChanged->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub rdoShowExisting_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoShowExisting.CheckedChanged
        Try
            ShowSchemeBox()
        Catch ex As Exception
            Dim myerror As clsErrorHandler = New clsErrorHandler()
            notify.ErrorNotification("Problem with selection.", myerror.InsertError("frmAddScheme.rdoShowExisting_CheckedChanged->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub GetPositionsForScheme()
        Try
            Dim positions As clsPositions = New clsPositions()
            Dim positiontable As DataTable = New DataTable()
            Dim i As Integer

            ' With no scheme selected the query uses whatever SelectedValue yields, and the grid
            ' is rebuilt from the rows returned.
            positions.Scheme_ID = cbSchemes.SelectedValue
            'fill the positions datatable
            positiontable = positions.GetPositionsForScheme

            'instantiate the hashtable
            hashPositions = New Hashtable()

            'loop through the datatable to fill the hashtable
            For i = 0 To positiontable.Rows.Count - 1
                'use a utility function in the class module to get the column values cleanly.
                hashPositions.Add(util.DsIntField(positiontable, i, "Block_Num"), util.DsStrField(positiontable, i, "Position_Name"))
            Next

            'display the positions on the court.
            DisplayPositionsOnGrid()
        Catch ex As Exception
            Throw New Exception("frmAddScheme.GetPositionsForScheme->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub DisplayPositionsOnGrid()
        Try
            Dim enumer As IDictionaryEnumerator
            Dim name As String
            Dim myLabel As Label = New Label()
            Dim myPanel As Panel = New Panel()
            Dim index As Integer = 0
            Dim block_num As Integer

            Dim position As clsPositions = New clsPositions()
            position.Scheme_ID = cbSchemes.SelectedValue

            ' Clearing first means blocks absent from the table end up transparent and hidden.
            ClearPositionsOnGrid()

            enumer = hashPositions.GetEnumerator

            While enumer.MoveNext
                block_num = enumer.Key
                ' Each key must name a panel that exists in tblFieldGrid; an unknown block number
                ' leaves myPanel Nothing and raises an exception on the next line.
                myPanel = CType(tblFieldGrid.Controls.Item("Panel" & block_num), Panel)
                myLabel = CType(myPanel.Controls.Item("Label" & block_num), Label)
                myLabel.Visible = True
                myLabel.Text = enumer.Value
                myPanel.BackColor = Color.LightBlue

                position.Position_Name = enumer.Value
                ' Runs a lookup by scheme and position name for each displayed entry.
                position.GetPositionForSchemeAndName()
            End While

        Catch ex As Exception
            Throw New Exception("frmAddScheme.DisplayPositionsOnGrid->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub ClearPositionsOnGrid()
        Try
            Dim ctrl As Control = New Control()
            Dim lbl As Control = New Control()
            Dim pnl As Panel = New Panel()
            Dim lbl1 As Label = New Label()

            For Each ctrl In tblFieldGrid.Controls
                ' Only panels are reset; other controls in the grid keep their appearance.
                If ctrl.GetType.Equals(pnl.GetType) Then
                    ctrl.BackColor = Color.Transparent

                    For Each lbl In ctrl.Controls
                        If lbl.GetType.Equals(lbl.GetType) Then
                            ' A hidden label's text is reset to its own name, which is the state a
                            ' panel holds before any position is given to it.
                            lbl.Text = lbl.Name
                            lbl.Visible = False
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            Throw New Exception("frmAddScheme.ClearPositionsOnGrid->" & ex.Message, ex)
        End Try
    End Sub

    'Set the season from outside the class
    Public WriteOnly Property Season_ID() As Integer
        Set(ByVal Value As Integer)
            ' Only takes effect if set before Load, since FillComboBoxes reads it there.
            iSeasonID = Value
        End Set
    End Property
    Public WriteOnly Property Team_ID() As Integer
        Set(ByVal Value As Integer)
            ' Used together with Season_ID; preselection happens only when both are positive.
            iTeamID = Value
        End Set
    End Property

End Class
