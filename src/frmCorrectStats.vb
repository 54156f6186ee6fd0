' Lets the user remove one recorded stat from a player. The user picks the Home or Visitor side,
' types a player number of up to two digits on the keypad, chooses a stat in the combo box and a
' period, then presses delete. The caller must hand in the scorekeeper through ScoreKeeperClass
' before delete is pressed; otherwise delete only shows a warning. Digit buttons build the number
' in txtKeyPadVal. GetSelectedStat turns the combo text into a StatField and an amount, and
' cmdDeleteStat_Click passes these to DeleteStat, which runs twice for made shots.
Imports System.Data.OleDb

Public Class frmCorrectStats
    Private bKeyPadHome As Boolean = True        'used to track if we are working on the Home or Visitor side
    Private sk As clsScorekeeper                 'private instance of scorekeeper class
    Private iKeyPadPlayerNum As Integer = -1     'this is the playerNum selected from the keypad.  Keypad only applies to player numbers
    ''' <summary>
    ''' Created with the form, but its colors are only valid after GetColors runs in the Load
    ''' handler.
    ''' </summary>
    Private cust As New clsCustomize
    ''' <summary>
    ''' Assigned first inside the Load handler, so the Load catch block and every later handler can
    ''' use it to report problems.
    ''' </summary>
    Private notify As clsNotify


    Private Sub frmCorrectStats_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            'set Class variables
            notify = New clsNotify

            ' The colors must be loaded before FormBackColor is read on the next step, or the form
            ' would get whatever the uncolored instance holds.
            cust.GetColors()

            'set colors for the controls
            Me.BackColor = cust.FormBackColor

            'set the values in the Combo Stats box
            cbStats.Items.Add("Made FT")
            ' Each item's text must match a Case label in GetSelectedStat exactly, because the
            ' selection is mapped to a stat by its text alone.
            cbStats.Items.Add("Made 2pt")
            cbStats.Items.Add("Made 3pt")
            cbStats.Items.Add("Missed FT")
            cbStats.Items.Add("Missed 2pt")
            cbStats.Items.Add("Missed 3pt")
            cbStats.Items.Add("Foul")
            cbStats.Items.Add("Offensive Reb")
            cbStats.Items.Add("Defensive Reb")
            cbStats.Items.Add("Assist")
            cbStats.Items.Add("Block")
            cbStats.Items.Add("Steal")
            cbStats.Items.Add("Turnover")
        Catch ex As Exception
            ' The error is logged first, and the value returned by InsertError is passed to the
            ' message shown to the user.
            Dim err3 As New clsErrorHandler
            notify.ErrorNotification("Could not load the form.", err3.InsertError("frmCorrectStats.frmCorrectStats_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Appends the pressed digit to the displayed number. Once two digits are present, the next
    ''' press replaces the text with "ERR". Later presses leave "ERR" in place, because its length
    ''' is already 3. For example, pressing 1, 2, 5 gives "1", "12", then "ERR". Only the Home or
    ''' Visitor buttons clear it.
    ''' </summary>
    Private Sub KeyPadNumberSelected(ByVal iKeyVal As Integer)
        Try
            'populate the keypad value
            If Len(txtKeyPadVal.Text) < 2 Then
                ' The digit is appended as text, so pressing 0 then 7 gives "07", and that string
                ' is sent to DeleteStat as typed.
                txtKeyPadVal.Text &= iKeyVal
            Else
                txtKeyPadVal.Text = "ERR"
            End If
        Catch ex As Exception
            ' Rethrows with this method's name prefixed, so the click handler that catches it logs
            ' the path of calls.
            Throw New Exception("KeyPadNumberSelected->" & ex.Message, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Each digit button only forwards its own value to KeyPadNumberSelected and reports any
    ''' failure. The other nine handlers follow the same pattern.
    ''' </summary>
    Private Sub cmdKey0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey0.Click
        Try
            KeyPadNumberSelected(0)
        Catch ex As Exception
            Dim err2 As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", err2.InsertError("frmCorrectStats.cmdKey0_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdKey1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey1.Click
        Try
            KeyPadNumberSelected(1)
        Catch ex As Exception
            Dim err2 As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", err2.InsertError("frmCorrectStats.cmdKey1_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdKey2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey2.Click
        Try
            KeyPadNumberSelected(2)
        Catch ex As Exception
            Dim err2 As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", err2.InsertError("frmCorrectStats.cmdKey2_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdKey3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey3.Click
        Try
            KeyPadNumberSelected(3)
        Catch ex As Exception
            Dim err2 As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", err2.InsertError("frmCorrectStats.cmdKey3_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdKey4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey4.Click
        Try
            KeyPadNumberSelected(4)
        Catch ex As Exception
            Dim err2 As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", err2.InsertError("frmCorrectStats.cmdKey4_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdKey5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey5.Click
        Try
            KeyPadNumberSelected(5)
        Catch ex As Exception
            Dim err2 As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", err2.InsertError("frmCorrectStats.cmdKey5_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdKey6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey6.Click
        Try
            KeyPadNumberSelected(6)
        Catch ex As Exception
            Dim err2 As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", err2.InsertError("frmCorrectStats.cmdKey6_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdKey7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey7.Click
        Try
            KeyPadNumberSelected(7)
        Catch ex As Exception
            Dim err2 As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", err2.InsertError("frmCorrectStats.cmdKey7_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdKey8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey8.Click
        Try
            KeyPadNumberSelected(8)
        Catch ex As Exception
            Dim err2 As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", err2.InsertError("frmCorrectStats.cmdKey8_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdKey9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKey9.Click
        Try
            KeyPadNumberSelected(9)
        Catch ex As Exception
            Dim err2 As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", err2.InsertError("frmCorrectStats.cmdKey9_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Choosing a side also wipes the typed number, so a player number is always entered after its
    ''' side is chosen. This is also the way to clear an "ERR" entry. The light blue color marks
    ''' Home.
    ''' </summary>
    Private Sub cmdKeyPadHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKeyPadHome.Click
        Try
            txtKeyPadVal.BackColor = Color.LightBlue
            txtKeyPadVal.Text = ""
            bKeyPadHome = True
        Catch ex As Exception
            Dim err2 As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", err2.InsertError("frmCorrectStats.cmdKeyPadHome_Click->" & ex.Message), "Program Error")
        End Try
    End Sub
    ''' <summary>
    ''' Same as the Home button but for the visitor side, which is marked by the pale red color.
    ''' </summary>
    Private Sub cmdKeyPadVis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKeyPadVis.Click
        Try
            txtKeyPadVal.BackColor = Color.PaleVioletRed
            txtKeyPadVal.Text = ""
            bKeyPadHome = False
        Catch ex As Exception
            Dim err2 As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", err2.InsertError("frmCorrectStats.cmdKeyVis_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdDeleteStat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDeleteStat.Click
        Try


            ' Starts at 1 and is overwritten through the ByRef argument of GetSelectedStat with
            ' the amount to remove.
            Dim iStatVal As Integer = 1
            Dim strErrMsg As String = ""
            Dim st As clsScorekeeper.StatField

            'if no instance of scorekeeper was passed in, nothing will happen
            If Not sk Is Nothing Then

                'check that keypad has values in them
                If txtKeyPadVal.Text <> "" AndAlso txtKeyPadVal.Text <> "ERR" Then

                    'check that a value in the selected stat box
                    If cbStats.Text <> "" Then
                        ' Returns the field to delete from and sets iStatVal. For "Made 2pt" this
                        ' gives points with iStatVal 2.
                        st = GetSelectedStat(iStatVal)
                        ' A made shot is recorded as points and also as a shot attempt. So the
                        ' matching attempt is removed first, with an amount of 1, and then the
                        ' points. For example, "Made 3pt" calls DeleteStat(shots3, ..., 1) and
                        ' then DeleteStat(points, ..., 3).
                        If st = clsScorekeeper.StatField.points Then
                            'figure out what type of "shot" we will be deleting for
                            Dim stShot As clsScorekeeper.StatField
                            ' Only the three "Made" entries map to points, so iStatVal here is 1,
                            ' 2 or 3.
                            Select Case iStatVal
                                Case 1
                                    stShot = clsScorekeeper.StatField.shots1
                                Case 2
                                    stShot = clsScorekeeper.StatField.shots2
                                Case 3
                                    stShot = clsScorekeeper.StatField.shots3
                            End Select
                            'add the points back AND make the shot as missed
                            If sk.DeleteStat(stShot, txtKeyPadVal.Text, IIf(bKeyPadHome, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), numPeriod.Value, 1) Then
                                strErrMsg &= stShot.ToString & " deleted!" & Chr(13) & Chr(10)
                            Else
                                strErrMsg &= stShot.ToString & " not found for entered player in selected period." & Chr(13) & Chr(10)
                            End If
                        End If
                        'perform delete
                        If sk.DeleteStat(st, txtKeyPadVal.Text, IIf(bKeyPadHome, clsScorekeeper.HomeOrVis.home, clsScorekeeper.HomeOrVis.visitor), numPeriod.Value, iStatVal) Then
                            strErrMsg &= st.ToString & " deleted!"
                        Else
                            strErrMsg &= st.ToString & " not found for entered player in selected period."
                        End If

                        ' One notification reports the outcome of both calls, with the same title
                        ' whether they succeeded or not.
                        notify.WarningNotification(strErrMsg, "Missing Data Values")

                    Else
                        notify.WarningNotification("Please Select a Stat to Delete.", "Missing Data Values")
                    End If
                Else
                    notify.WarningNotification("No Player Number Entered.", "Missing Data Values")
                End If
            Else
                notify.WarningNotification("Programming Error! Scorekeeper class not passed in to form.", "Missing Data Values")
            End If
            ' This is reached after a delete and after any of the warnings alike. When the form is
            ' shown modally, setting DialogResult closes it.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            Dim err4 As New clsErrorHandler
            notify.ErrorNotification("Could not delete the stat.", err4.InsertError("frmCorrectStats.cmdDeleteStat_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Maps the combo text to the field to change. Through iStatVal it also returns how many units
    ''' to remove: 2 or 3 for made field goals, and 1 for everything else.
    ''' </summary>
    Private Function GetSelectedStat(ByRef iStatVal As Integer) As clsScorekeeper.StatField
        Try
            Dim st As clsScorekeeper.StatField
            'set iStatVal initially to 1 for points.. will only change for multi-point stats
            iStatVal = 1
            'add the number to points
            Select Case cbStats.Text
                Case "Made FT"
                    st = clsScorekeeper.StatField.points
                Case "Made 2pt"
                    st = clsScorekeeper.StatField.points
                    iStatVal = 2
                Case "Made 3pt"
                    st = clsScorekeeper.StatField.points
                    iStatVal = 3
                Case "Foul"
                    st = clsScorekeeper.StatField.fouls
                ' Missed shots map straight to the shot-attempt fields, with no change to points
                ' and an amount of 1.
                Case "Missed FT"
                    st = clsScorekeeper.StatField.shots1
                Case "Missed 2pt"
                    st = clsScorekeeper.StatField.shots2
                Case "Missed 3pt"
                    st = clsScorekeeper.StatField.shots3
                Case "Offensive Reb"
                    st = clsScorekeeper.StatField.orebounds
                Case "Defensive Reb"
                    st = clsScorekeeper.StatField.drebounds
                Case "Assist"
                    st = clsScorekeeper.StatField.assists
                Case "Block"
                    st = clsScorekeeper.StatField.blocks
                Case "Steal"
                    st = clsScorekeeper.StatField.steals
                Case "Turnover"
                    st = clsScorekeeper.StatField.turnovers
            End Select
            ' If the text matches no Case, st has not been assigned, so the enum's default value
            ' is returned and iStatVal stays 1.
            Return st
        Catch ex As Exception
            ' Errors are wrapped with this method's name and left for cmdDeleteStat_Click to
            ' report.
            Throw New Exception("GetSelectedStat->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' Must be set by the caller before the form is used. cmdDeleteStat_Click checks sk for Nothing
    ''' and does nothing but warn when it is missing.
    ''' </summary>
    Public Property ScoreKeeperClass() As clsScorekeeper
        Get
            Return sk
        End Get
        Set(ByVal Value As clsScorekeeper)
            sk = Value
        End Set
    End Property

End Class
