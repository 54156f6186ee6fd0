''' <summary>
''' Lets the user pick a team, select one or more of its seasons, choose four colors and an output
''' folder, and then write each selected season to HTML on a background thread, with an optional
''' index file afterwards. Load sets the default colors and fills the team list, and each change of
''' team refills the season list. The single action button's caption is the state flag: it reads
''' "Write Files" when idle and "Abort" while the worker runs, so one click starts a run and the
''' next requests cancellation. The UI thread copies the selected seasons into saSeasons before
''' starting the worker, and the worker reads only that list and the settings object passed to it.
''' The progress and completion events update the bar, then restore the caption and status label.
''' </summary>
Public Class frmSeasonToFile

    Private notify As clsNotify
    Private myutil As clsScoreKeepUtilLib
    ''' <summary>
    ''' A value of -1 means no team is preselected; Load applies only values above zero, so Team_ID
    ''' must be set before the form loads.
    ''' </summary>
    Private iTeamID As Integer = -1
    ''' <summary>
    ''' Holds the DataRowView of each selected season for the worker, rebuilt on every start.
    ''' </summary>
    Private saSeasons As New ArrayList

   
    ''' <summary>
    ''' Creates the helper objects that every other handler uses, so the later handlers depend on
    ''' Load having run first.
    ''' </summary>
    Private Sub frmSeasonToFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            notify = New clsNotify
            myutil = New clsScoreKeepUtilLib

            SetDefaultColors()
            LoadComboBoxes()

            If iTeamID > 0 Then
                ' Selecting the team here raises SelectedIndexChanged, so the season list is
                ' filled for the preselected team without further code.
                cbTeams.SelectedValue = iTeamID
            End If

        Catch ex As Exception
            Dim errs As New clsErrorHandler
            notify.ErrorNotification("Could not load form.", errs.InsertError("frmSeasonToFile.frmSeasonToFile_Load->" & ex.Message), "Program Error")
        End Try

    End Sub


    ''' <summary>
    ''' The four panels act as color swatches, and their BackColor is the stored choice that
    ''' cmdOutputSeason_Click later copies into the writer.
    ''' </summary>
    Private Sub SetDefaultColors()
        Try
            'pnlBackColor, pnlTextColor, pnlHeadBgColor, pnlHeadTextColor
            'Default colors
            pnlBackColor.BackColor = Color.White
            pnlTextColor.BackColor = Color.Black
            pnlHeadBgColor.BackColor = Color.DarkBlue
            pnlHeadTextColor.BackColor = Color.White
        Catch ex As Exception
            ' Prefixing the method name builds a call-path chain in the message, which the Load
            ' handler then logs and reports.
            Throw New Exception("SetDefaultColors->" & ex.Message, ex)
        End Try
        
    End Sub


    Private Sub LoadComboBoxes()
        Try
            'Teams combobox
            myutil.FillTeamsComboBox(cbTeams)
        Catch ex As Exception
            Throw New Exception("frmMultiSeasonGamesRpt.LoadComboBoxes->" & ex.Message, ex)
        End Try

    End Sub

    Private Sub cbTeams_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbTeams.SelectedIndexChanged
        Try
            ' SelectedValue is the team key that FillSeasonsListBox uses to refill the seasons, so
            ' the season list always follows the current team.
            myutil.FillSeasonsListBox(lstSeasons, cbTeams.SelectedValue)
        Catch ex As Exception
            Dim errs As New clsErrorHandler
            notify.ErrorNotification("Problem with selection.", errs.InsertError("frmSeasonToFile.cbTeams_SelectedIndexChanged->" & ex.Message), "Program Error")
        End Try

    End Sub

    ''' <summary>
    ''' On OK this returns the picked color; on cancel it returns InitialColor, so callers can
    ''' assign the result directly and a cancelled dialog leaves the swatch unchanged.
    ''' </summary>
    Private Function GetColorFromDialog(ByVal InitialColor As Color) As Color
        Try
            ColorDialog1.Color = InitialColor

            If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Return ColorDialog1.Color
            Else
                Return InitialColor
            End If

        Catch ex As Exception
            Throw New Exception("GetColorFromDialog->" & ex.Message, ex)
        End Try
    End Function

    ''' <summary>
    ''' The four LinkClicked handlers follow the same pattern, each feeding its own panel's color in
    ''' and writing the result back to that panel.
    ''' </summary>
    Private Sub cmdBackColor_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdBackColor.LinkClicked
        Try
            'Get color and apply to panel to show which one is selected
            pnlBackColor.BackColor = GetColorFromDialog(pnlBackColor.BackColor)
        Catch ex As Exception
            Dim errs As New clsErrorHandler
            notify.ErrorNotification("Could not get color.", errs.InsertError("frmSeasonToFile.cmdBackColor_LinkClicked->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdTextColor_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdTextColor.LinkClicked
        Try
            'Get color and apply to panel to show which one is selected
            pnlTextColor.BackColor = GetColorFromDialog(pnlTextColor.BackColor)
        Catch ex As Exception
            Dim errs As New clsErrorHandler
            notify.ErrorNotification("Could not get color.", errs.InsertError("frmSeasonToFile.cmdTextColor_LinkClicked->" & ex.Message), "Program Error")
        End Try

    End Sub

    Private Sub cmdHeadBgColor_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdHeadBgColor.LinkClicked
        Try
            'Get color and apply to panel to show which one is selected
            pnlHeadBgColor.BackColor = GetColorFromDialog(pnlHeadBgColor.BackColor)
        Catch ex As Exception
            Dim errs As New clsErrorHandler
            notify.ErrorNotification("Could not get color.", errs.InsertError("frmSeasonToFile.cmdHeadBgColor_LinkClicked->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdHeadTextColor_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cmdHeadTextColor.LinkClicked
        Try
            'Get color and apply to panel to show which one is selected
            pnlHeadTextColor.BackColor = GetColorFromDialog(pnlHeadTextColor.BackColor)
        Catch ex As Exception
            Dim errs As New clsErrorHandler
            notify.ErrorNotification("Could not get color.", errs.InsertError("frmSeasonToFile.cmdHeadTextColor_LinkClicked->" & ex.Message), "Program Error")
        End Try
    End Sub

   
    Private Sub cmdBrowseOutDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseOutDir.Click
        Try
            txtOutDir.Text = GetOutputFolder(txtOutDir.Text)
        Catch ex As Exception
            Dim errs As New clsErrorHandler
            notify.ErrorNotification("Could not select folder.", errs.InsertError("frmSeasonToFile.cmdBrowseOutDir_Click->" & ex.Message), "Program Error")
        End Try

    End Sub

    ''' <summary>
    ''' A non-empty path opens the dialog at that folder; otherwise it starts at the Personal
    ''' folder, the user's documents folder.
    ''' </summary>
    Private Function GetOutputFolder(ByVal sInitialPath As String) As String
        Try
            If sInitialPath <> "" Then
                FolderBrowserDialog1.SelectedPath = sInitialPath
            Else
                FolderBrowserDialog1.RootFolder = Environment.SpecialFolder.Personal
            End If

            If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Return FolderBrowserDialog1.SelectedPath
            Else
                ' Cancelling returns the incoming path, so the text box keeps its value; called
                ' with "" it yields "", which the write handler then rejects with a warning.
                Return sInitialPath
            End If

        Catch ex As Exception
            Throw New Exception("GetOutputFolder->" & ex.Message, ex)
        End Try

    End Function


    Private Sub cmdOutputSeason_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOutputSeason.Click
        Try
            Dim lIdx As New clsIndexOutput
            Dim mySeasonToFile As New clsSeasonToFile
            

            ' The caption decides the action: "Write Files" starts a run, and any other caption
            ' ("Abort") cancels the running worker.
            If cmdOutputSeason.Text = "Write Files" Then
                'clear collection
                saSeasons = New ArrayList
                ProgressBar1.Value = 0

                ' With no folder typed, the user is prompted once before the run starts.
                If txtOutDir.Text = "" Then
                    txtOutDir.Text = GetOutputFolder("")
                End If

                mySeasonToFile.Output_Directory = txtOutDir.Text

                mySeasonToFile.Include_Index = chkIncIndex.Checked
                mySeasonToFile.Include_Comments = chkIncComments.Checked

                ' An empty directory, such as one from a cancelled prompt, stops the run here with
                ' a warning.
                If mySeasonToFile.Output_Directory <> "" Then
                    If lstSeasons.SelectedItems.Count > 0 Then
                        lblStatus.Text = "Writing..."
                        ' Switching the caption makes the next click of this button request
                        ' cancellation instead of starting a second run.
                        cmdOutputSeason.Text = "Abort"

                        'Set colors
                        mySeasonToFile.Background_Color = pnlBackColor.BackColor
                        mySeasonToFile.Text_Color = pnlTextColor.BackColor
                        mySeasonToFile.Header_Color = pnlHeadBgColor.BackColor
                        mySeasonToFile.Header_Text_Color = pnlHeadTextColor.BackColor

                        ' Copying the selection into saSeasons on the UI thread means the worker
                        ' never has to read the list box.
                        For i As Integer = 0 To lstSeasons.SelectedItems.Count - 1
                            Dim rowView As DataRowView = lstSeasons.SelectedItems(i)

                            saSeasons.Add(rowView)

                        Next

                        ' The settings object travels to DoWork as e.Argument, so the worker uses
                        ' the colors and options captured at the moment of the click.
                        BackgroundWorker1.RunWorkerAsync(mySeasonToFile)


                    Else
                        notify.WarningNotification("Please select a season.", "Missing Data Values")
                    End If
                Else
                    notify.WarningNotification("No output directory selected. Could not output file!", "Missing Data Values")
                End If
            Else
                BackgroundWorker1.CancelAsync()
            End If

        Catch ex As Exception
            Dim errs As New clsErrorHandler
            notify.ErrorNotification("Could not write files.", errs.InsertError("frmSeasonToFile.cmdOutputSeason_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Try
            Dim lIdx As New clsIndexOutput
            Dim mySeasonToFile As New clsSeasonToFile
            Dim iCount As Integer = 0
            Dim alSeasons As New ArrayList

            ' Replaces the fresh instance with the settings object built on the UI thread.
            mySeasonToFile = e.Argument

            ' Each row's first column goes to OutputSeasonToHtml, and the clsIndexOutput it
            ' returns is kept for the index file.
            For Each rowView As DataRowView In saSeasons
                If BackgroundWorker1.CancellationPending = False Then
                    iCount += 1
                    lIdx = mySeasonToFile.OutputSeasonToHtml(rowView(0))
                    alSeasons.Add(lIdx)
                    ' Progress is the share of seasons done: for 3 seasons the reports are
                    ' CInt(33.3)=33, CInt(66.7)=67 and 100.
                    BackgroundWorker1.ReportProgress(CInt((iCount / saSeasons.Count) * 100))
                Else
                    ' Once cancellation is pending, the remaining rows are skipped, and e.Cancel
                    ' makes RunWorkerCompleted see Cancelled.
                    e.Cancel = True
                End If
            Next

            ' The index is written only when requested and the run was not cancelled, using the
            ' entries collected from the seasons written.
            If mySeasonToFile.Include_Index = True AndAlso e.Cancel = False Then
                'call method to output an index file
                mySeasonToFile.OutputIndexFile(alSeasons)
            End If

        Catch ex As Exception
            Dim errs As New clsErrorHandler
            notify.ErrorNotification("Could not write files.", errs.InsertError("frmSeasonToFile.BackgroundWorker1_DoWork->" & ex.Message), "Program Error")
            ' Rethrowing hands the exception to RunWorkerCompleted as e.Error, which resets the
            ' bar without a second success or cancel message.
            Throw

        End Try
    End Sub

    Private Sub BackgroundWorker1_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        Try
            ' This runs on the UI thread, and the 0–100 percentages fit the progress bar's default
            ' range.
            ProgressBar1.Value = e.ProgressPercentage
        Catch ex As Exception
            ex = Nothing
        End Try

    End Sub

    Private Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Try
            ' There are three outcomes: an error only resets the bar, a normal finish reports
            ' success, and a cancellation warns and resets the bar; every path then restores the
            ' idle caption.
            If e.Error IsNot Nothing Then
                ProgressBar1.Value = 0
            ElseIf e.Cancelled = False Then
                notify.SuccessNotification("Successfully wrote the file(s)!", "Success")
            Else
                notify.WarningNotification("Process Cancelled.", "Cancelled")
                ProgressBar1.Value = 0
            End If
            cmdOutputSeason.Text = "Write Files"
            lblStatus.Text = "Ready"
        Catch ex As Exception
            ex = Nothing
        End Try
    End Sub

    Private Sub frmSeasonToFile_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            If BackgroundWorker1.IsBusy = True Then
                ' This only requests cancellation and does not wait, so the worker stops before
                ' its next season rather than at once.
                BackgroundWorker1.CancelAsync()
            End If

        Catch ex As Exception
            ex = Nothing
        End Try
    End Sub

    'property
    Public WriteOnly Property Team_ID() As Integer
        Set(ByVal value As Integer)
            ' Stored for Load, which preselects this team when the value is above zero.
            Me.iTeamID = value
        End Set
    End Property
End Class
