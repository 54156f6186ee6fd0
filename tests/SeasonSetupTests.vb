Imports System.Reflection

''' <summary>Seasons, Players, Formations and Copy Season, as frmMain opens them.</summary>
Public Class SeasonSetupTests
    Inherits UiTest

    ''' <summary>The table's rows, those that keep passes when it is given, each as sel makes it.</summary>
    Private Shared Function Rows(ByVal dtbl As DataTable, ByVal sel As Func(Of DataRow, String), Optional ByVal keep As Func(Of DataRow, Boolean) = Nothing) As String()
        ' A null keep is replaced by a filter that accepts every row, so by default all rows come
        ' back in the table's order.
        Return dtbl.AsEnumerable().Where(If(keep, Function(r) True)).Select(sel).ToArray()
    End Function

    <Fact>
    Public Sub AddSeasonStoresPeriodCountAndRefusesEmptyName()
        Dim iHawks = AddTeam("Hawks")
        Dim iOpened As Integer = 0
        ' Called for each opening of the add-season dialog; iOpened tells the two openings apart.
        Answer = Function(dlg As Form)
                     If Not TypeOf dlg Is frmAddSeason Then Return False
                     Dim frmSeason = CType(dlg, frmAddSeason)
                     iOpened += 1
                     If iOpened = 1 Then
                         ' A blank name must raise the missing-name message box without saving or
                         ' closing, because the same dialog then saves Fall with the period count
                         ' it starts with.
                         frmSeason.txtSeason.Text = "  "
                         frmSeason.cmdAddSeason.PerformClick()
                         frmSeason.txtSeason.Text = "Fall"
                     Else
                         frmSeason.txtSeason.Text = "Spring"
                         ' The break choice becomes Number_Of_Periods, as the Spring row of 2
                         ' shows.
                         frmSeason.cbNumBreaks.SelectedValue = 2
                     End If
                     frmSeason.cmdAddSeason.PerformClick()
                     Return True
                 End Function
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 ' Two clicks open the dialog twice, once per season.
                 frm.cmdSeasons.PerformClick()
                 frm.cmdSeasons.PerformClick()
                 Assert.Equal(2, frm.cbSeasons.Items.Count)
                 AssertNoErrorDialog()
             End Sub)
        ' Only the blank name raised a message box; the two saves raised none.
        Assert.Single(DialogsNamed("MessageBoxForm|Missing Data Values|Please enter a season name."))
        ' Ordered by Season_ID so the rows come in the order they were added; Fall's 4 is the
        ' count it got without a break choice.
        Assert.Equal({iHawks & ":Fall 4", iHawks & ":Spring 2"}, Rows(Query("SELECT * FROM Seasons ORDER BY Season_ID"), Function(r) r("Team_ID") & ":" & r("Season_Name") & " " & r("Number_Of_Periods")))
    End Sub

    <Fact>
    Public Sub PlayersFormAddsNumberedPlayerAndRemoveKeepsHimInPlayers()
        Dim iSeasonID = AddSeason(AddTeam("Hawks"), "Winter")
        Dim sOnSeason As String() = Nothing
        Answer = Function(dlg As Form)
                     If Not TypeOf dlg Is frmAddPlayers Then Return False
                     Dim frmPlayers = CType(dlg, frmAddPlayers)
                     ' Add New, the filled fields and Save put Amy on the season with number 23.
                     frmPlayers.cmdAddNew.PerformClick()
                     frmPlayers.txtPlayerName.Text = "Amy"
                     frmPlayers.txtPlayerFirstName.Text = "Amy"
                     frmPlayers.txtPlayerLastName.Text = "Adams"
                     frmPlayers.numPlayerNumber.Value = 23
                     frmPlayers.cmdSave.PerformClick()
                     ' Captured here, before the removal below empties Season_Players.
                     sOnSeason = Rows(Query("SELECT * FROM Season_Players"), Function(r) r("Season_ID") & ":" & r("Player_ID") & "#" & r("Player_Number"))
                     ' The refilled grid entered its row before the row had its values: select it anew.
                     frmPlayers.dgvPlayers.CurrentCell = Nothing
                     frmPlayers.dgvPlayers.CurrentCell = frmPlayers.dgvPlayers.Rows(0).Cells("Player_Name")
                     ' The confirmation box that follows gets the watcher's default handling,
                     ' which presses OK, Yes or Exit.
                     frmPlayers.cmdRemoveFromTeam.PerformClick()
                     ' Closing ends the modal loop so the cmdPlayers click can return.
                     frmPlayers.Close()
                     Return True
                 End Function
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 frm.cmdPlayers.PerformClick()
                 AssertNoErrorDialog()
             End Sub)
        ' Looked up by Player_Name, which the form took from txtPlayerName.
        Dim iAmyID = PlayerID("Amy")
        Assert.Equal({iSeasonID & ":" & iAmyID & "#23"}, sOnSeason)
        Assert.Single(DialogsNamed("MessageBoxForm|Continue?|Remove Amy from the team?"))
        Assert.Equal(0, Query("SELECT * FROM Season_Players").Rows.Count)
        Assert.Equal({"Amy Adams"}, Rows(Query("SELECT * FROM Players"), Function(r) r("First_Name") & " " & r("Last_Name")))
    End Sub

    ''' <summary>A left click on a square of the court, as Mono's window procedure raises it.</summary>
    Private Shared Sub ClickSquare(ByVal frm As frmAddScheme, ByVal iBlock As Integer)
        ' Squares are panels named Panel plus their number inside tblFieldGrid; OnMouseDown is
        ' protected, so reflection raises it with a left click at 5,5 inside the panel.
        Dim pnl As Control = frm.tblFieldGrid.Controls("Panel" & iBlock)
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance) _
            .Invoke(pnl, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
    End Sub

    <Fact>
    Public Sub FormationIsSavedOnlyWithFiveNamedSquares()
        Dim iSeasonID = AddSeason(AddTeam("Hawks"), "Winter")
        Dim qNames As New Queue(Of String)({"PG", "SG", "SF", "PF", "C"})
        ' Each clicked square opens a naming dialog, recognised by its caption; names are taken
        ' from the queue in click order, so square 1 gets PG and 25 gets C.
        Answer = Function(dlg As Form)
                     If dlg.Text = "Name the Position" Then
                         dlg.Controls.OfType(Of TextBox)().Single().Text = qNames.Dequeue()
                         FindButton(dlg, "OK").PerformClick()
                         Return True
                     End If
                     If Not TypeOf dlg Is frmAddScheme Then Return False
                     Dim frmScheme = CType(dlg, frmAddScheme)
                     frmScheme.txtSchemeName.Text = "Motion"
                     For Each iBlock As Integer In {1, 5, 13, 21}
                         ClickSquare(frmScheme, iBlock)
                     Next
                     ' With four named squares Save must refuse, leaving Schemes empty and raising
                     ' a missing-data message box.
                     frmScheme.cmdSave.PerformClick()
                     Assert.Equal(0, Query("SELECT * FROM Schemes").Rows.Count)
                     ' The fifth square completes the formation, so this Save stores it.
                     ClickSquare(frmScheme, 25)
                     frmScheme.cmdSave.PerformClick()
                     frmScheme.Close()
                     Return True
                 End Function
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 frm.cmdSchemes.PerformClick()
                 AssertNoErrorDialog()
             End Sub)
        ' Assert.Single also returns the entry, so exactly one refusal was shown and its text is
        ' checked.
        Assert.Contains("You have not defined all positions", Assert.Single(DialogsNamed("MessageBoxForm|Missing Data Values")))
        Dim rowScheme = Query("SELECT * FROM Schemes").AsEnumerable().Single()
        Assert.Equal("Motion", rowScheme("Scheme_Name"))
        Assert.Equal(iSeasonID, rowScheme("Season_ID"))
        ' Positions are filtered to this scheme's ID, so each square is checked against the name
        ' it was given.
        Assert.Equal({"1 PG", "5 SG", "13 SF", "21 PF", "25 C"},
                     Rows(Query("SELECT * FROM Positions ORDER BY Block_Num"), Function(r) r("Block_Num") & " " & r("Position_Name"), Function(r) r("Scheme_ID") = rowScheme("Scheme_ID")))
    End Sub

    <Fact>
    Public Sub CopySeasonCopiesPeriodsPlayersAndFormations()
        Dim iHawks = AddTeam("Hawks")
        ' Fall has 2 periods, two numbered players and one formation of two positions, all of
        ' which the copy should give Spring.
        Dim iFall = AddSeason(iHawks, "Fall", 2)
        AddPlayer(iFall, "Amy", "Adams", 4)
        AddPlayer(iFall, "Bob", "Brown", 7)
        AddScheme(iFall, "Zone", {3, 13}, {"P3", "P13"})
        Answer = Function(dlg As Form)
                     If Not TypeOf dlg Is frmCopySeason Then Return False
                     CType(dlg, frmCopySeason).txtNewSeason.Text = "Spring"
                     CType(dlg, frmCopySeason).cmdCopySeason.PerformClick()
                     Return True
                 End Function
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 frm.CopySeasonToolStripMenuItem.PerformClick()
                 Assert.Equal(2, frm.cbSeasons.Items.Count)
                 AssertNoErrorDialog()
             End Sub)
        ' Exactly one success box, whose message reports both counts.
        Assert.Contains("Copied 2 players." & vbNewLine & "Copied 1 formations.", Assert.Single(DialogsNamed("MessageBoxForm|Success")))
        Dim rowSpring = Query("SELECT * FROM Seasons").AsEnumerable().Single(Function(r) r("Season_Name") = "Spring")
        Assert.Equal(iHawks, rowSpring("Team_ID"))
        Assert.Equal(2, rowSpring("Number_Of_Periods"))
        Dim iSpring As Integer = rowSpring("Season_ID")
        ' The join pairs names with season numbers; keep drops Fall's rows so only Spring's copies
        ' are compared.
        Assert.Equal({"Amy#4", "Bob#7"}, Rows(Query("SELECT * FROM Season_Players, Players WHERE Season_Players.Player_ID = Players.Player_ID ORDER BY Player_Name"),
                                             Function(r) r("Player_Name") & "#" & r("Player_Number"), Function(r) r("Season_ID") = iSpring))
        Dim rowZone = Query("SELECT * FROM Schemes").AsEnumerable().Single(Function(r) r("Season_ID") = iSpring)
        Assert.Equal("Zone", rowZone("Scheme_Name"))
        ' The copied formation has its own Scheme_ID, and its positions keep Fall's squares and
        ' names.
        Assert.Equal({"3 P3", "13 P13"}, Rows(Query("SELECT * FROM Positions ORDER BY Block_Num"),
                                              Function(r) r("Block_Num") & " " & r("Position_Name"), Function(r) r("Scheme_ID") = rowZone("Scheme_ID")))
    End Sub
End Class
