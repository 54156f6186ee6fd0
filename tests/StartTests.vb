''' <summary>
''' Opens the main window on a fresh database and checks that it is shown and that its to-do label
''' asks for a team. It also checks that the player totals grid has the listed stat headers after
''' its first two columns, and 20 columns in all.
''' </summary>
Public Class StartTests
    Inherits UiTest

    <Fact>
    Public Sub FreshDatabaseOpensMainWindowAskingForTeam()
        OnUi(Sub()
                 Dim frm As frmMain = OpenMain()
                 Assert.True(frm.Visible)
                 Assert.True(frm.lblToDo.Visible)
                 Assert.Contains("Add a Team", frm.lblToDo.Text)
                 ' One column per active stat type, by Display_Name in Sort_Order.
                 Dim lstHeaders = frm.dgvPlayerTotals.Columns.Cast(Of DataGridViewColumn)().Select(Function(c) c.HeaderText).ToList()
                 Assert.Equal(New String() {"Points", "Fouls", "FT Att", "FT Made", "2pt Att", "2pt Made", "3pt Att", "3pt Made"}, lstHeaders.Skip(2).Take(8).ToArray())
                 Assert.Equal(14 + 2 + 4, lstHeaders.Count)
                 AssertNoErrorDialog()
             End Sub)
    End Sub
End Class
