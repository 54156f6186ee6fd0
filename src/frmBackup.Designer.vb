<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBackup))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabBackup = New System.Windows.Forms.TabPage()
        Me.cmdBackup = New System.Windows.Forms.Button()
        Me.cmdSelBackupFolder = New System.Windows.Forms.Button()
        Me.txtBackupFolder = New System.Windows.Forms.TextBox()
        Me.lblBackupFolder = New System.Windows.Forms.Label()
        Me.tabRestore = New System.Windows.Forms.TabPage()
        Me.cmdRestore = New System.Windows.Forms.Button()
        Me.cmdSelRestoreFolder = New System.Windows.Forms.Button()
        Me.txtRestoreFolder = New System.Windows.Forms.TextBox()
        Me.lblRestoreFromFolder = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.TabControl1.SuspendLayout()
        Me.tabBackup.SuspendLayout()
        Me.tabRestore.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabBackup)
        Me.TabControl1.Controls.Add(Me.tabRestore)
        Me.TabControl1.Location = New System.Drawing.Point(12, 22)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(346, 126)
        Me.TabControl1.TabIndex = 0
        '
        'tabBackup
        '
        Me.tabBackup.Controls.Add(Me.cmdBackup)
        Me.tabBackup.Controls.Add(Me.cmdSelBackupFolder)
        Me.tabBackup.Controls.Add(Me.txtBackupFolder)
        Me.tabBackup.Controls.Add(Me.lblBackupFolder)
        Me.tabBackup.Location = New System.Drawing.Point(4, 22)
        Me.tabBackup.Name = "tabBackup"
        Me.tabBackup.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBackup.Size = New System.Drawing.Size(338, 100)
        Me.tabBackup.TabIndex = 0
        Me.tabBackup.Text = "Backup"
        Me.tabBackup.UseVisualStyleBackColor = True
        '
        'cmdBackup
        '
        Me.cmdBackup.Location = New System.Drawing.Point(107, 52)
        Me.cmdBackup.Name = "cmdBackup"
        Me.cmdBackup.Size = New System.Drawing.Size(75, 23)
        Me.cmdBackup.TabIndex = 3
        Me.cmdBackup.Text = "Backup"
        Me.cmdBackup.UseVisualStyleBackColor = True
        '
        'cmdSelBackupFolder
        '
        Me.cmdSelBackupFolder.Location = New System.Drawing.Point(285, 13)
        Me.cmdSelBackupFolder.Name = "cmdSelBackupFolder"
        Me.cmdSelBackupFolder.Size = New System.Drawing.Size(31, 23)
        Me.cmdSelBackupFolder.TabIndex = 2
        Me.cmdSelBackupFolder.Text = "..."
        Me.cmdSelBackupFolder.UseVisualStyleBackColor = True
        '
        'txtBackupFolder
        '
        Me.txtBackupFolder.Location = New System.Drawing.Point(107, 15)
        Me.txtBackupFolder.Name = "txtBackupFolder"
        Me.txtBackupFolder.Size = New System.Drawing.Size(172, 20)
        Me.txtBackupFolder.TabIndex = 1
        '
        'lblBackupFolder
        '
        Me.lblBackupFolder.AutoSize = True
        Me.lblBackupFolder.Location = New System.Drawing.Point(6, 23)
        Me.lblBackupFolder.Name = "lblBackupFolder"
        Me.lblBackupFolder.Size = New System.Drawing.Size(95, 13)
        Me.lblBackupFolder.TabIndex = 0
        Me.lblBackupFolder.Text = "Backup To Folder:"
        '
        'tabRestore
        '
        Me.tabRestore.Controls.Add(Me.cmdRestore)
        Me.tabRestore.Controls.Add(Me.cmdSelRestoreFolder)
        Me.tabRestore.Controls.Add(Me.txtRestoreFolder)
        Me.tabRestore.Controls.Add(Me.lblRestoreFromFolder)
        Me.tabRestore.Location = New System.Drawing.Point(4, 22)
        Me.tabRestore.Name = "tabRestore"
        Me.tabRestore.Padding = New System.Windows.Forms.Padding(3)
        Me.tabRestore.Size = New System.Drawing.Size(338, 100)
        Me.tabRestore.TabIndex = 1
        Me.tabRestore.Text = "Restore"
        Me.tabRestore.UseVisualStyleBackColor = True
        '
        'cmdRestore
        '
        Me.cmdRestore.Location = New System.Drawing.Point(118, 52)
        Me.cmdRestore.Name = "cmdRestore"
        Me.cmdRestore.Size = New System.Drawing.Size(75, 23)
        Me.cmdRestore.TabIndex = 3
        Me.cmdRestore.Text = "Restore"
        Me.cmdRestore.UseVisualStyleBackColor = True
        '
        'cmdSelRestoreFolder
        '
        Me.cmdSelRestoreFolder.Location = New System.Drawing.Point(296, 12)
        Me.cmdSelRestoreFolder.Name = "cmdSelRestoreFolder"
        Me.cmdSelRestoreFolder.Size = New System.Drawing.Size(31, 23)
        Me.cmdSelRestoreFolder.TabIndex = 2
        Me.cmdSelRestoreFolder.Text = "..."
        Me.cmdSelRestoreFolder.UseVisualStyleBackColor = True
        '
        'txtRestoreFolder
        '
        Me.txtRestoreFolder.Location = New System.Drawing.Point(118, 15)
        Me.txtRestoreFolder.Name = "txtRestoreFolder"
        Me.txtRestoreFolder.Size = New System.Drawing.Size(172, 20)
        Me.txtRestoreFolder.TabIndex = 1
        '
        'lblRestoreFromFolder
        '
        Me.lblRestoreFromFolder.AutoSize = True
        Me.lblRestoreFromFolder.Location = New System.Drawing.Point(7, 22)
        Me.lblRestoreFromFolder.Name = "lblRestoreFromFolder"
        Me.lblRestoreFromFolder.Size = New System.Drawing.Size(105, 13)
        Me.lblRestoreFromFolder.TabIndex = 0
        Me.lblRestoreFromFolder.Text = "Restore From Folder:"
        '
        'frmBackup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(373, 166)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmBackup"
        Me.Text = "Backup / Restore"
        Me.TabControl1.ResumeLayout(False)
        Me.tabBackup.ResumeLayout(False)
        Me.tabBackup.PerformLayout()
        Me.tabRestore.ResumeLayout(False)
        Me.tabRestore.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabBackup As System.Windows.Forms.TabPage
    Friend WithEvents tabRestore As System.Windows.Forms.TabPage
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents cmdBackup As System.Windows.Forms.Button
    Friend WithEvents cmdSelBackupFolder As System.Windows.Forms.Button
    Friend WithEvents txtBackupFolder As System.Windows.Forms.TextBox
    Friend WithEvents lblBackupFolder As System.Windows.Forms.Label
    Friend WithEvents lblRestoreFromFolder As System.Windows.Forms.Label
    Friend WithEvents cmdRestore As System.Windows.Forms.Button
    Friend WithEvents cmdSelRestoreFolder As System.Windows.Forms.Button
    Friend WithEvents txtRestoreFolder As System.Windows.Forms.TextBox
End Class
