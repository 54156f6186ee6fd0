' Imports one game's statistics from an XML file into a chosen team and season, and exports the
' stored XML of the season's games back to files. Loading the form builds the helper objects and
' fills the team list. Picking a team refills the seasons, and picking a season refills the games
' list and the export grid. Browsing sets the scorekeeper's XML file and opens it before the
' Import button hands it to ImportGame, so a file must be browsed first. The caller sets Team_ID
' and Season_ID before showing the form and reads Game_Imported afterwards.
Option Explicit On

Imports System.IO

Public Class frmImport
  Private sk As clsScorekeeper
  Private notify As clsNotify
  Private util As clsUtilityLib
  Private myutil As clsScoreKeepUtilLib
  Private game As clsGames
  ''' <summary>
  ''' Becomes True as soon as Import is clicked, before the import runs, so it stays True even when
  ''' the import throws.
  ''' </summary>
  Private bGameImported As Boolean = False
  ''' <summary>
  ''' A value of -1 means no preselection; Load applies the IDs only when both are above zero.
  ''' </summary>
  Private iSeasonID As Integer = -1
  Private iTeamID As Integer = -1

  Private Sub frmImport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    Try

      'Instantiate the stuff
      sk = New clsScorekeeper
      notify = New clsNotify
      util = New clsUtilityLib
      myutil = New clsScoreKeepUtilLib
      game = New clsGames

      ' Every helper must be created above this line, because filling the combo boxes can raise
      ' the selection events that use them.
      myutil.FillTeamsComboBox(Me.cbTeams)

      'Once the teams combo box gets loaded, populate the season combo box - have to do this if there's something in there
      'Otherwise, system throws an exception because the index [0] is outside of the array - d'oh!

      If iTeamID > 0 And iSeasonID > 0 Then
        Me.cbTeams.SelectedValue = iTeamID
        Me.cbSeasons.SelectedValue = iSeasonID
      End If


    Catch ex As Exception
      Dim oError As New clsErrorHandler
      notify.ErrorNotification("Could not load form.", oError.InsertError("frmImport.frmMain_Load->" & ex.Message), "Program Error")

    End Try


  End Sub


  Private Sub cmdBrowseXml_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseXml.Click

    Try

      'Set the filter for the browser box
      OpenFileDialog1.DefaultExt = ".xml"
      OpenFileDialog1.FileName = "game.xml"
      OpenFileDialog1.Filter = "XML Files|*.xml"

      If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
        If OpenFileDialog1.FileName <> "" Then

          txtXmlFile.Text = OpenFileDialog1.FileName
          'Send FileName to Scorekeeper XML_File variable
          sk.XML_File = OpenFileDialog1.FileName

          'Set the game XML to the selected file and populate the fields that can be inferred from the XML file
          sk.OpenGame()
          sk.GetGameInfo(txtHome.Text, txtVisitor.Text, dtpickGameDate.Value)

        End If

      End If

    Catch ex As Exception
      Dim oError As New clsErrorHandler
      notify.ErrorNotification("Could not browse for file.", oError.InsertError("frmImport.cmdBrowseXml_Click->" & ex.Message), "Program Error")

    End Try

  End Sub

  Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click

    Try

      Dim newgame As clsGames
      Dim stat As clsStats

      newgame = New clsGames
      stat = New clsStats

      ' Set before either branch, so the caller is told of an import even if it fails partway.
      bGameImported = True

      If Me.rdoNewGame.Checked = True Then

        'Set the properties of the clsGames object so we can put an insert statement into the database
        newgame.Season_ID = CInt(Me.cbSeasons.SelectedValue)
        newgame.Game_Date = Me.dtpickGameDate.Value
        ' The opponent is the other side. With our team at home, a visitor of "Tigers" is stored;
        ' otherwise the home team's name is stored.
        newgame.Played_Against = IIf(Me.rdoHomeOurTeam.Checked = True, Me.txtVisitor.Text, Me.txtHome.Text).ToString
        newgame.Our_Team_Is_Home = Me.rdoHomeOurTeam.Checked
        ' Called only after Season_ID is assigned above.
        newgame.Game_Number = newgame.GetNextGameNumberForSeasonID()

        ' Game_ID is not assigned on this path, so the import below relies on newgame holding the
        ' ID after AddGame.
        newgame.AddGame()

      Else

        'User selected an existing game from the dropdown combo box

        newgame.Game_ID = CInt(Me.cbGames.SelectedValue)
        stat.DeleteStatsForGameID(newgame.Game_ID)
        newgame.DeleteGameXml(newgame.Game_ID)


      End If

      ' Both paths import into the selected season with the home flag taken from the radio button,
      ' using whichever Game_ID the branch left on newgame.
      sk.ImportGame(CInt(Me.cbSeasons.SelectedValue), newgame.Game_ID, Me.rdoHomeOurTeam.Checked)
      notify.SuccessNotification("Game Imported!", "Success")


    Catch ex As Exception
      Dim oError As New clsErrorHandler
      notify.ErrorNotification("Could not import game.", oError.InsertError("frmImport.cmdImport_Click->" & ex.Message), "Program Error")

    End Try


  End Sub

  Private Sub cbTeams_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTeams.SelectedIndexChanged

    Try
      ' Runs on every team change, so the season list always follows the current team.
      myutil.FillSeasonsComboBox(Me.cbSeasons, CInt(Me.cbTeams.SelectedValue))
    Catch ex As Exception
      Dim oError As New clsErrorHandler
      notify.ErrorNotification("Could not change selection.", oError.InsertError("frmImport.cbTeams_SelectedIndexChanged->" & ex.Message), "Program Error")

    End Try

  End Sub

  Private Sub cbSeasons_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSeasons.SelectedIndexChanged

    Try
      ' The games list and the grid follow the season, and both are rebuilt on each change.
      myutil.FillGamesComboBox(Me.cbGames, CInt(Me.cbSeasons.SelectedValue))
      FillGamesDataGrid()
    Catch ex As Exception
      Dim oError As New clsErrorHandler
      notify.ErrorNotification("Could not change selection.", oError.InsertError("frmImport.cbSeasons_SelectedIndexChanged->" & ex.Message), "Program Error")

    End Try

  End Sub

  ''' <summary>
  ''' Both radio buttons call the same method, so the existing-game picker is shown only while
  ''' rdoExistingGame is checked.
  ''' </summary>
  Private Sub rdoNewGame_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoNewGame.CheckedChanged
    Try
      ShowExistingGames()
    Catch ex As Exception
      Dim oError As New clsErrorHandler
      notify.ErrorNotification("Could not change selection.", oError.InsertError("frmImport.rdoNewGame_CheckedChanged->" & ex.Message), "Program Error")

    End Try

  End Sub

  Private Sub rdoExistingGame_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoExistingGame.CheckedChanged
    Try
      ShowExistingGames()
    Catch ex As Exception
      Dim oError As New clsErrorHandler
      notify.ErrorNotification("Could not change selection.", oError.InsertError("frmImport.rdoExistingGame_CheckedChanged->" & ex.Message), "Program Error")

    End Try

  End Sub

  Private Sub ShowExistingGames()
    Try

      Me.cbGames.Visible = Me.rdoExistingGame.Checked
      Me.lblGames.Visible = Me.rdoExistingGame.Checked

    Catch ex As Exception
      Throw New Exception("frmImport.ShowExistingGames->" & ex.Message, ex)

    End Try

  End Sub

  Private Sub FillGamesDataGrid()
    Try

      Dim table As New DataTable
      Dim stat As New clsStats
      Dim intCurrentRow As Integer
      Dim iOurPoints, iTheirPoints As Integer

      ' Cleared first so rows from the previous season don't remain. This also keeps table row n
      ' and grid row n the same.
      Me.dgvXmlGames.Rows.Clear()

      table = game.GetGamesWithXmlFiles(CInt(Me.cbSeasons.SelectedValue))

      For intCurrentRow = 0 To table.Rows.Count - 1

        dgvXmlGames.Rows.Add()
        dgvXmlGames.Rows(intCurrentRow).Cells("Game_ID").Value = util.DsIntField(table, intCurrentRow, "Game_ID", 0)
        dgvXmlGames.Rows(intCurrentRow).Cells("Game_Number").Value = util.DsIntField(table, intCurrentRow, "Game_Number", 0)
        ' The date comes back as a string and is parsed with CDate before formatting, so an empty
        ' or unparsable date makes the whole fill throw.
        dgvXmlGames.Rows(intCurrentRow).Cells("Game_Date").Value = util.FormatDate(CDate(util.DsStrField(table, intCurrentRow, "Game_Date", False, Nothing)))
        dgvXmlGames.Rows(intCurrentRow).Cells("Played_Against").Value = util.DsStrField(table, intCurrentRow, "Played_Against", False, Nothing)
        stat.Game_ID = CInt(dgvXmlGames.Rows(intCurrentRow).Cells("Game_ID").Value)
        ' Each row makes two stat lookups, one for our points and one for theirs, keyed on the
        ' Game_ID just written into the row.
        iOurPoints = stat.GetStatForGameID(True, clsScorekeeper.StatField.points.ToString)
        iTheirPoints = stat.GetStatForGameID(False, clsScorekeeper.StatField.points.ToString)
        dgvXmlGames.Rows(intCurrentRow).Cells("Our_Score").Value = iOurPoints
        dgvXmlGames.Rows(intCurrentRow).Cells("Their_Score").Value = iTheirPoints
        ' Puts the button text in the cell that the click handler treats as the export button.
        dgvXmlGames.Rows(intCurrentRow).Cells("cmdExport").Value = "Export"

      Next

    Catch ex As Exception
      Throw New Exception("frmImport.FillGamesDataGrid->" & ex.Message, ex)

    End Try

  End Sub

  Private Sub dgvXmlGames_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvXmlGames.CellContentClick
    Try

      ' Only clicks in column index 6 export. Clicks on any other cell do nothing.
      If e.ColumnIndex = 6 Then

        ' The ID is read from the row's displayed Game_ID cell and converted with CInt.
        ExportGame(CInt(dgvXmlGames.Rows(e.RowIndex).Cells("Game_ID").FormattedValue))

      End If

    Catch ex As Exception
      Dim oError As New clsErrorHandler
      notify.ErrorNotification("Could export file.", oError.InsertError("frmImport.dgvXmlGames_CellContentClick->" & ex.Message), "Program Error")

    End Try
  End Sub

  Private Sub ExportGame(ByVal iGameID As Integer)
    Try

      SaveFileDialog1.Filter = "XML|*.xml"
      SaveFileDialog1.FileName = "game.xml"
      If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

        Dim objWriter As System.IO.StreamWriter
        Dim xml As String = game.GetGameXml(iGameID)

        ' Passing False overwrites an existing file instead of appending to it.
        objWriter = My.Computer.FileSystem.OpenTextFileWriter(SaveFileDialog1.FileName, False)
        objWriter.WriteLine(xml)
        objWriter.Close()

        notify.SuccessNotification("Wrote the file!", "Success")

      End If

    Catch ex As Exception
      Dim oError As New clsErrorHandler
      notify.ErrorNotification("Could not export game.", oError.InsertError("frmImport.ExportGame->" & ex.Message), "Program Error")
    End Try
  End Sub

  ''' <summary>
  ''' The Team_ID and Season_ID setters must be called before the form loads, because only Load uses
  ''' the stored values.
  ''' </summary>
  Public WriteOnly Property Team_ID() As Integer
    Set(ByVal value As Integer)
      iTeamID = value
    End Set
  End Property
  Public WriteOnly Property Season_ID() As Integer
    Set(ByVal value As Integer)
      iSeasonID = value
    End Set
  End Property
  ''' <summary>
  ''' Reports the flag set by the Import button, whatever the outcome of the import.
  ''' </summary>
  Public ReadOnly Property Game_Imported() As Boolean
    Get
      Return bGameImported
    End Get
  End Property
End Class
