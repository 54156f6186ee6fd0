Imports System.Drawing
Imports System.Reflection

''' <summary>Grids and lists that Mono's Windows Forms runs differently, through the forms as the program opens them.</summary>
Public Class GridTests
    Inherits UiTest

    ''' <summary>Edits a cell as a user does: into the cell, type, and leave it for another cell.</summary>
    Private Shared Sub TypeIntoCell(ByVal dgv As DataGridView, ByVal iRow As Integer, ByVal sColumn As String, ByVal sText As String, ByVal sLeaveTo As String)
        ' Focus comes first so the grid is the active control when the edit starts.
        ' BeginEdit(True) selects the cell's text. EditingControl is Nothing if no edit started,
        ' for example on a read-only cell, and the line after would then fail.
        dgv.Focus()
        dgv.CurrentCell = dgv.Rows(iRow).Cells(sColumn)
        dgv.BeginEdit(True)
        ' The text goes to the hosted editing control, not to the cell's Value, so the grid has to
        ' carry it into the cell as it would for typed text.
        dgv.EditingControl.Text = sText
        ' Changing CurrentCell ends the edit and commits the text, as leaving the cell does.
        ' sLeaveTo names another column of the same row.
        dgv.CurrentCell = dgv.Rows(iRow).Cells(sLeaveTo)
    End Sub

    Private Shared Sub SelectRow(ByVal dgv As DataGridView, ByVal iRow As Integer)
        ' CurrentCell can only be set to a visible cell, so the row's first visible cell is taken.
        ' First throws if the row has none.
        dgv.CurrentCell = dgv.Rows(iRow).Cells.Cast(Of DataGridViewCell)().First(Function(c) c.Visible)
        dgv.Rows(iRow).Selected = True
    End Sub

    <Fact>
    Public Sub UpdateTeamsSavesRenameAndMove()
        For Each sTeam As String In {"Ants", "Bees", "Cats"}
            AddTeam(sTeam)
        Next
        Answer = Function(dlg As Form)
                     ' This handler returns False for every form except frmAddTeam.
                     If Not TypeOf dlg Is frmAddTeam Then Return False
                     Dim frmTeam = CType(dlg, frmAddTeam)
                     frmTeam.TabControl1.SelectedTab = frmTeam.pageUpdateTeam
                     frmTeam.dgvTeams.Focus()
                     Pump()
                     ' The rename comes before the move, so row 1 is still Bees when it is typed
                     ' into, giving Ants, Bumblebees, Cats.
                     TypeIntoCell(frmTeam.dgvTeams, 1, "Team_Name", "Bumblebees", "Team_Description")
                     ' Moving row 0 (Ants) down one place gives Bumblebees, Ants, Cats. That is
                     ' the order the last assertion reads back through clsTeams, so Update must
                     ' save both the name and the position.
                     SelectRow(frmTeam.dgvTeams, 0)
                     frmTeam.cmdMoveDown.PerformClick()
                     frmTeam.cmdUpdate.PerformClick()
                     Return True
                 End Function
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 frm.cmdTeams.PerformClick()
                 AssertNoErrorDialog()
             End Sub)
        Assert.Equal(New String() {"Bumblebees", "Ants", "Cats"}, New clsTeams().GetTeams().AsEnumerable().Select(Function(r) CStr(r("Team_Name"))).ToArray())
    End Sub

    <Fact>
    Public Sub EditAllPlayersSavesFirstRowAndShowsActiveFlags()
        ' Bob is made inactive through clsPlayers before the form opens, so the grid must show the
        ' stored flags: True for Amy, False for Bob.
        Dim iSeasonID = AddSeason(AddTeam("Hawks"), "Winter")
        AddPlayer(iSeasonID, "Amy", "Adams", 4)
        AddPlayer(iSeasonID, "Bob", "Brown", 5)
        Dim bobPlayer As New clsPlayers
        bobPlayer.Player_ID = PlayerID("Bob")
        bobPlayer.GetPlayerForID()
        bobPlayer.Is_Active = False
        bobPlayer.UpdatePlayer()
        ' This list is filled inside the handler while the form is open, and checked after OnUi
        ' returns.
        Dim lstActive As New List(Of Object)
        Answer = Function(dlg As Form)
                     If Not TypeOf dlg Is frmEditAllPlayers Then Return False
                     Dim frmPlayers = CType(dlg, frmEditAllPlayers)
                     Pump()
                     ' Rows are read in display order, one Is_Active value per player.
                     lstActive.AddRange(frmPlayers.dgvPlayers.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("Is_Active").Value))
                     TypeIntoCell(frmPlayers.dgvPlayers, 0, "First_Name", "Amelia", "Last_Name")
                     frmPlayers.cmdSave.PerformClick()
                     frmPlayers.Close()
                     Return True
                 End Function
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 frm.EditAllPlayersToolStripMenuItem.PerformClick()
                 AssertNoErrorDialog()
             End Sub)
        Assert.Equal(New Object() {True, False}, lstActive.ToArray())
        ' The message counts both rows as updated, although only Amy's row was edited.
        Assert.Single(DialogsNamed("MessageBoxForm|Success|Successfully updated 2 players."))
        ' Each string is Player_Name then First_Name. Amy's Player_Name stays Amy while her
        ' First_Name becomes Amelia; Bob's row keeps Bob in both.
        Assert.Equal(New String() {"Amy Amelia", "Bob Bob"}, New clsPlayers().GetAllPlayers(False, False).AsEnumerable().Select(Function(r) r("Player_Name") & " " & r("First_Name")).ToArray())
    End Sub

    ''' <summary>What Mono's window procedure calls for a double-click at a point of the control.</summary>
    Private Shared Sub DoubleClickAt(ByVal ctl As Control, ByVal pt As Point)
        ' The On handlers are protected, so they are reached by reflection. Invoking Control's
        ' MethodInfo still dispatches to the DataGridView's overrides.
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim click1 As New MouseEventArgs(MouseButtons.Left, 1, pt.X, pt.Y, 0)
        Dim click2 As New MouseEventArgs(MouseButtons.Left, 2, pt.X, pt.Y, 0)
        GetType(Control).GetMethod("OnMouseDown", flags).Invoke(ctl, {click1})
        GetType(Control).GetMethod("OnMouseUp", flags).Invoke(ctl, {click1})
        GetType(Control).GetMethod("OnMouseDown", flags).Invoke(ctl, {click2})
        GetType(Control).GetMethod("OnDoubleClick", flags).Invoke(ctl, {EventArgs.Empty})
        GetType(Control).GetMethod("OnMouseDoubleClick", flags).Invoke(ctl, {click2})
        GetType(Control).GetMethod("OnMouseUp", flags).Invoke(ctl, {click2})
    End Sub

    <Fact>
    Public Sub DoubleClickOnGameRowOpensEditGame()
        Dim iSeasonID = AddSeason(AddTeam("Hawks"), "Winter")
        ' Two games make the double-click target row 1 (Jays) rather than the first row.
        AddGame(iSeasonID, 1, #11/1/2026#, "Eagles")
        AddGame(iSeasonID, 2, #11/8/2026#, "Jays")
        Dim lstOpened As New List(Of String)
        Answer = Function(dlg As Form)
                     If Not TypeOf dlg Is frmEditGame Then Return False
                     Dim frmGame = CType(dlg, frmEditGame)
                     ' The handler records the opponent the editor opens with, then changes it to
                     ' Blue Jays and saves.
                     lstOpened.Add(frmGame.txtPlayAgainst.Text)
                     frmGame.txtPlayAgainst.Text = "Blue Jays"
                     frmGame.cmdUpdate.PerformClick()
                     Return True
                 End Function
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 Dim dgv = frm.dgvGames
                 ' The point sits 5 pixels inside the top-left corner of the Played_Against cell
                 ' in row 1, in grid coordinates. A cell that is not on screen gives an empty
                 ' rectangle, which would put the point at 5,5 instead.
                 Dim rectCell = dgv.GetCellDisplayRectangle(dgv.Columns("Played_Against").Index, 1, False)
                 DoubleClickAt(dgv, New Point(rectCell.Left + 5, rectCell.Top + 5))
                 Pump()
                 Assert.Equal(New String() {"Jays"}, lstOpened.ToArray())
                 ' The grid row must show the new opponent once the editor's Update has run.
                 Assert.Equal("Blue Jays", dgv.Rows(1).Cells("Played_Against").Value)
                 ' Not from the Results button.
                 Dim rectButton = dgv.GetCellDisplayRectangle(dgv.Columns("cmdResults").Index, 0, False)
                 ' This handler replaces the earlier one and closes any frmGameResults the Results
                 ' button opens. A frmEditGame is not answered here, and lstOpened must still hold
                 ' only Jays.
                 Answer = Function(dlg As Form)
                              If Not TypeOf dlg Is frmGameResults Then Return False
                              dlg.Close()
                              Return True
                          End Function
                 DoubleClickAt(dgv, New Point(rectButton.Left + 5, rectButton.Top + 5))
                 Pump()
                 Assert.Single(lstOpened)
                 AssertNoErrorDialog()
             End Sub)
    End Sub

    <Fact>
    Public Sub TwoPressesOfDownMoveAgeGroupTwoPlaces()
        Dim drill As New clsDrills
        drill.CreateDrillTables()
        For Each sGroup As String In {"U8", "U10", "U12"}
            drill.AddAgeGroup(sGroup)
        Next
        Answer = Function(dlg As Form)
                     If Not TypeOf dlg Is frmDrillAgeGroupEdit Then Return False
                     Dim frmGroups = CType(dlg, frmDrillAgeGroupEdit)
                     Pump()
                     SelectRow(frmGroups.dgvAgeGroups, 0)
                     ' Two presses give U10, U12, U8 only if the selection follows U8. After the
                     ' first press the order is U10, U8, U12; a second press on row 0 would
                     ' instead restore U8, U10, U12.
                     frmGroups.cmdMoveDown.PerformClick()
                     frmGroups.cmdMoveDown.PerformClick()
                     frmGroups.cmdSave.PerformClick()
                     Return True
                 End Function
        OnUi(Sub()
                 ' frmDrillSelect is opened directly rather than through frmMain, and shown
                 ' non-modally so its button can be clicked after Pump.
                 Dim frm As New frmDrillSelect
                 frm.Show()
                 Pump()
                 frm.cmdEditAgeGroups.PerformClick()
                 AssertNoErrorDialog()
             End Sub)
        Assert.Equal(New String() {"U10", "U12", "U8"}, drill.GetAgeGroups(False).Tables(0).AsEnumerable().Select(Function(r) CStr(r("Age_Group"))).ToArray())
    End Sub
End Class
