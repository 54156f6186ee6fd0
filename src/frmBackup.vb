''' <summary>
''' Backs up a key file and a database file by copying them from the application's startup folder
''' into a chosen folder, and restores them by copying them back from a chosen folder. Both folder
''' buttons share SelectFolder, which writes the picked path into the backup or restore text box
''' according to a flag. The Backup and Restore handlers read those boxes, copy whichever of the two
''' files exist, and report which ones were copied. Load must run first because it creates the
''' notifier that every handler, including its error path, uses. A successful restore sets a flag
''' that the code which opened the form can read through FilesRestored.
''' </summary>
Public Class frmBackup

    Private notify As clsNotify
    Const sKeyFileName As String = "ScorekeepKeyFile"
    Const sDB_Name As String = "ScorekeeperDB.mdb"
    ''' <summary>
    ''' Becomes True after any restore that copies at least one file. Nothing in this form resets it
    ''' to False.
    ''' </summary>
    Private bFilesRestored As Boolean = False

#Region "Form Events"

    Private Sub frmBackup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'Create objects used in this form.
            notify = New clsNotify

            'Set default control on form to have focus.
            Me.ActiveControl = txtBackupFolder
        Catch ex As Exception
            Dim originError As New clsErrorHandler
            notify.ErrorNotification("Could not load page.", originError.InsertError("frmBackup.frmBackup_Load->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdSelBackupFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelBackupFolder.Click
        Try
            'Open FolderBrowserDialog.
            SelectFolder(True)
        Catch ex As Exception
            Dim originError As New clsErrorHandler
            notify.ErrorNotification("Could not select backup folder.", originError.InsertError("frmBackup.cmdSelBackupFolder_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdSelRestoreFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelRestoreFolder.Click
        Try
            'Open FolderBrowserDialog.
            SelectFolder(False)
        Catch ex As Exception
            Dim originError As New clsErrorHandler
            notify.ErrorNotification("Could not select restore folder.", originError.InsertError("frmBackup.cmdSelRestoreFolder_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Errors are rethrown with this method's name as a prefix. The calling click handler adds its
    ''' own prefix, so the logged message reads like
    ''' "frmBackup.cmdSelBackupFolder_Click-&gt;frmBackup.SelectFolder-&gt;original message".
    ''' </summary>
    Private Sub SelectFolder(ByVal bBackupFolder As Boolean)
        Try
            If bBackupFolder Then
                FolderBrowserDialog1.Description = "Select backup directory"
                ' The new-folder button appears only for backup, since a new folder could not hold
                ' files to restore.
                FolderBrowserDialog1.ShowNewFolderButton = True
            Else
                FolderBrowserDialog1.Description = "Select restore directory"
                FolderBrowserDialog1.ShowNewFolderButton = False
            End If

            ' If the dialog is cancelled, the text box keeps its earlier value.
            If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                'Get selected folder path.
                If bBackupFolder Then
                    txtBackupFolder.Text = FolderBrowserDialog1.SelectedPath
                Else
                    txtRestoreFolder.Text = FolderBrowserDialog1.SelectedPath
                End If
            End If
        Catch ex As Exception
            Throw New Exception("frmBackup.SelectFolder->" & ex.Message, ex)
        End Try
    End Sub

    Private Sub cmdBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBackup.Click
        Try
            Dim bKeyFile As Boolean = False
            Dim bDBFile As Boolean = False
            Dim sWhatUp As String = ""
            ' The path is trimmed here and at every later use, so a box holding only spaces counts
            ' as empty and triggers the warning below.
            If txtBackupFolder.Text.Trim <> "" Then
                With My.Computer.FileSystem
                    'KeyFile
                    If .FileExists(Application.StartupPath & "\" & sKeyFileName) Then
                        .CopyFile(Application.StartupPath & "\" & sKeyFileName, txtBackupFolder.Text.Trim & "\" & sKeyFileName, True)
                        bKeyFile = True
                        sWhatUp &= "Key File"
                    End If
                    'Database
                    If .FileExists(Application.StartupPath & "\" & sDB_Name) Then
                        .CopyFile(Application.StartupPath & "\" & sDB_Name, txtBackupFolder.Text.Trim & "\" & sDB_Name, True)
                        bDBFile = True
                        sWhatUp &= IIf(sWhatUp <> "", " and ", "")
                        sWhatUp &= "Database"
                    End If
                End With
                ' Copying either file counts as success. A file that was not found is simply left
                ' out of the message and not reported as missing.
                If bKeyFile Or bDBFile Then
                    sWhatUp = "Successful backup for " & sWhatUp & "."
                    ' The form closes only when QuestionNotification returns True. Otherwise it
                    ' stays open for another operation.
                    If notify.QuestionNotification(sWhatUp & " Close Form?", "Success! - Close Form?") Then
                        Me.Close()
                    End If
                Else
                    sWhatUp = "Could not find KeyFile or Database file."
                    notify.WarningNotification(sWhatUp, "Missing Files")
                End If
            Else
                notify.WarningNotification("Please select a backup folder.", "Missing Data Values")
            End If
        Catch ex As Exception
            Dim originError As New clsErrorHandler
            notify.ErrorNotification("Could not backup files.", originError.InsertError("frmBackup.cmdBackup_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

    Private Sub cmdRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestore.Click
        Try
            Dim bKeyFile As Boolean = False
            Dim bDBFile As Boolean = False
            Dim sWhatUp As String = ""
            If txtRestoreFolder.Text.Trim <> "" Then
                With My.Computer.FileSystem
                    'KeyFile
                    If .FileExists(txtRestoreFolder.Text.Trim & "\" & sKeyFileName) Then
                        ' Unlike the database copy below, this destination is the bare file name
                        ' with no folder prepended.
                        .CopyFile(txtRestoreFolder.Text.Trim & "\" & sKeyFileName, sKeyFileName, True)
                        bKeyFile = True
                        sWhatUp &= "Key File"
                    End If
                    'Database
                    If .FileExists(txtRestoreFolder.Text.Trim & "\" & sDB_Name) Then
                        .CopyFile(txtRestoreFolder.Text.Trim & "\" & sDB_Name, Application.StartupPath & "\" & sDB_Name, True)
                        bDBFile = True
                        sWhatUp &= IIf(sWhatUp <> "", " and ", "")
                        sWhatUp &= "Database"
                    End If
                End With
                If bKeyFile Or bDBFile Then
                    ' The flag is set before the close question, so it holds whether or not the
                    ' user closes the form.
                    bFilesRestored = True
                    sWhatUp = "Successful restore for " & sWhatUp & "."
                    If notify.QuestionNotification(sWhatUp & " Close Form?", "Success! - Close Form?") Then
                        Me.Close()
                    End If
                Else
                    sWhatUp = "No KeyFile or Database file in the selected directory."
                    notify.WarningNotification(sWhatUp, "Missing Files")
                End If
            Else
                notify.WarningNotification("Please select a restore folder.", "Missing Data Values")
            End If
        Catch ex As Exception
            Dim originError As New clsErrorHandler
            notify.ErrorNotification("Could not restore files.", originError.InsertError("frmBackup.cmdRestore_Click->" & ex.Message), "Program Error")
        End Try
    End Sub

#End Region

#Region "Properties"

    ''' <summary>
    ''' Read by whatever code showed this form, after it closes, to learn whether any file was
    ''' replaced.
    ''' </summary>
    Public ReadOnly Property FilesRestored() As Boolean
        Get
            Return bFilesRestored
        End Get
    End Property

#End Region

#Region "Form Events - Tabs"

    ''' <summary>
    ''' Selecting all the text means that typing on entering the tab replaces the existing path.
    ''' </summary>
    Private Sub tabBackup_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabBackup.Enter
        Try
            'Set default control on form to have focus.
            Me.ActiveControl = txtBackupFolder

            'Select all text in field.
            txtBackupFolder.SelectAll()
        Catch ex As Exception
            Dim originError As New clsErrorHandler
            notify.ErrorNotification("Could not open page.", originError.InsertError("frmBackup.tabBackup_Enter->" & ex.Message), "Program Error")
        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as tabBackup_Enter, but for the restore path box.
    ''' </summary>
    Private Sub tabRestore_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabRestore.Enter
        Try
            'Set default control on form to have focus.
            Me.ActiveControl = txtRestoreFolder

            'Select all text in field.
            txtRestoreFolder.SelectAll()
        Catch ex As Exception
            Dim originError As New clsErrorHandler
            notify.ErrorNotification("Could not open page.", originError.InsertError("frmBackup.tabRestore_Enter->" & ex.Message), "Program Error")
        End Try
    End Sub

#End Region

End Class
