Imports System.Collections.Concurrent
Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Every test starts from a fresh copy of the clean database and no key file, runs its forms on
''' one UI thread, and answers the dialogs that the program opens as a user would: the key dialog
''' with Cancel, a message box with OK (or Yes). Each dialog answered is logged as
''' "FormName|caption|message".
''' </summary>
Public MustInherit Class UiTest
    Private Shared ReadOnly qWork As New BlockingCollection(Of Action)
    Private Shared thUi As Thread

    Protected ReadOnly lstDialogs As New List(Of String)
    Private ReadOnly lstAnswered As New List(Of Form)
    ''' <summary>A test's own answer to a dialog; True when it has answered it.</summary>
    Protected Answer As Func(Of Form, Boolean)

    Protected ReadOnly sDir As String = Application.StartupPath
    Protected ReadOnly sKeyFile As String = Path.Combine(Application.StartupPath, "ScorekeepKeyFile")

    Protected Sub New()
        File.Copy(Path.Combine(sDir, "ScorekeeperDB.clean"), Path.Combine(sDir, "ScorekeeperDB.mdb"), True)
        If File.Exists(sKeyFile) Then File.Delete(sKeyFile)
    End Sub

    ''' <summary>Runs the test's steps on the UI thread, then closes every form left open.</summary>
    Protected Sub OnUi(ByVal act As Action)
        SyncLock qWork
            If thUi Is Nothing Then
                thUi = New Thread(Sub()
                                      For Each work As Action In qWork.GetConsumingEnumerable()
                                          work()
                                      Next
                                  End Sub)
                thUi.IsBackground = True
                thUi.SetApartmentState(ApartmentState.STA)
                thUi.Start()
            End If
        End SyncLock
        Dim exCaught As Exception = Nothing
        Dim evDone As New ManualResetEventSlim(False)
        qWork.Add(Sub()
                      Dim tmr As New Windows.Forms.Timer With {.Interval = 50}
                      AddHandler tmr.Tick, AddressOf WatchDialogs
                      tmr.Start()
                      Try
                          act()
                      Catch ex As Exception
                          exCaught = ex
                      End Try
                      Try
                          ' Dialogs that were shown modally stay owned, undisposed, by the window
                          ' under them; left to the finalizer, they lay out a disposed owner. The
                          ' newest go first.
                          For Each frm As Form In Enumerable.Reverse(lstAnswered).Concat(Application.OpenForms.Cast(Of Form)).ToList()
                              frm.Dispose()
                          Next
                          Application.DoEvents()
                      Catch
                      End Try
                      tmr.Stop()
                      tmr.Dispose()
                      evDone.Set()
                  End Sub)
        If Not evDone.Wait(TimeSpan.FromMinutes(1)) Then Throw New TimeoutException("UI steps did not finish; dialogs: " & String.Join(" // ", lstDialogs) & "; open: " & String.Join(",", Application.OpenForms.Cast(Of Form).Select(Function(f) f.Name & If(f.Modal, "(modal)", ""))))
        If exAnswer IsNot Nothing Then ExceptionDispatchInfo.Capture(exAnswer).Throw()
        If exCaught IsNot Nothing Then ExceptionDispatchInfo.Capture(exCaught).Throw()
    End Sub

    ''' <summary>Lets the forms handle what is queued (and the dialog watcher run).</summary>
    Protected Shared Sub Pump(Optional ByVal iTimes As Integer = 10)
        For i As Integer = 1 To iTimes
            Application.DoEvents()
            Thread.Sleep(20)
        Next
    End Sub

    Protected Function DialogsNamed(ByVal sFormName As String) As List(Of String)
        Return lstDialogs.Where(Function(s) s.StartsWith(sFormName)).ToList()
    End Function

    Protected Sub AssertNoErrorDialog()
        Assert.True(DialogsNamed("frmErrorDialog").Count = 0, String.Join(" // ", DialogsNamed("frmErrorDialog")))
    End Sub

    Private Shared Function MessageText(ByVal frm As Form) As String
        Dim fld As FieldInfo = frm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If fld Is Nothing Then Return ""
        Return CStr(fld.GetValue(frm))
    End Function

    Protected Shared Function FindButton(ByVal ctl As Control, ByVal ParamArray sTexts() As String) As Button
        For Each child As Control In ctl.Controls
            If TypeOf child Is Button AndAlso sTexts.Contains(child.Text.Replace("&", "")) Then Return child
            Dim btn As Button = FindButton(child, sTexts)
            If btn IsNot Nothing Then Return btn
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' A dialog is marked before it is answered, so that a dialog that the answer opens in turn
    ''' (a message box after Save) is answered by a later tick.
    ''' </summary>
    Private Sub WatchDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not frm.Visible OrElse Not frm.Modal OrElse frm.Tag Is "answered" Then Continue For
            Dim sEntry As String = frm.GetType().Name & "|" & frm.Text & "|" & MessageText(frm)
            If TypeOf frm Is frmErrorDialog Then
                Dim sLogged As String = ""
                Call New clsDataAccess().ExecScalarSQL("SELECT Error_Text FROM Error_Log ORDER BY Error_ID DESC", sLogged)
                sEntry &= CType(frm, frmErrorDialog).lblErrorMsg.Text & " " & sLogged
            End If
            frm.Tag = "answered"
            lstDialogs.Add(sEntry)
            lstAnswered.Add(frm)
            ' Answered from the message queue, not inside Tick: Mono does not tick a timer again
            ' while its Tick handler runs, and an answer may open a dialog in turn.
            Dim frmDialog As Form = frm
            frm.BeginInvoke(New MethodInvoker(Sub() AnswerDialog(frmDialog, sEntry)))
        Next
    End Sub

    Private exAnswer As Exception

    Private Sub AnswerDialog(ByVal frm As Form, ByVal sEntry As String)
        Try
            AnswerDialogAsUser(frm, sEntry)
        Catch ex As Exception
            If exAnswer Is Nothing Then exAnswer = ex
            frm.Close()
        End Try
    End Sub

    Private Sub AnswerDialogAsUser(ByVal frm As Form, ByVal sEntry As String)
        If Answer IsNot Nothing AndAlso Answer(frm) Then
        ElseIf TypeOf frm Is frmAddKey Then
            FindButton(frm, "Cancel").PerformClick()
        ElseIf frm.GetType().Name = "MessageBoxForm" OrElse TypeOf frm Is frmErrorDialog Then
            Dim btn As Button = FindButton(frm, "OK", "Yes", "Exit")
            If btn IsNot Nothing Then btn.PerformClick() Else frm.Close()
        Else
            frm.Tag = Nothing
            lstDialogs.Remove(sEntry)
        End If
    End Sub

    ''' <summary>Clicks a button cell of the games grid (Lineups or Results) of a game's row.</summary>
    Protected Shared Sub ClickGamesGridButton(ByVal frm As frmMain, ByVal sColumn As String, ByVal iRow As Integer)
        GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance) _
            .Invoke(frm.dgvGames, {New DataGridViewCellEventArgs(frm.dgvGames.Columns(sColumn).Index, iRow)})
    End Sub

    ''' <summary>Opens frmMain as the program does and waits for its start (the key check) to end.</summary>
    Protected Function OpenMain() As frmMain
        Dim frm As New frmMain
        frm.Show()
        Pump()
        Return frm
    End Function
End Class
