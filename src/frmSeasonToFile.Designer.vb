<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSeasonToFile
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSeasonToFile))
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.cmdOutputSeason = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.txtOutDir = New System.Windows.Forms.TextBox()
        Me.cmdBrowseOutDir = New System.Windows.Forms.Button()
        Me.lblOutDir = New System.Windows.Forms.Label()
        Me.pnlHeadBgColor = New System.Windows.Forms.Panel()
        Me.cmdHeadBgColor = New System.Windows.Forms.LinkLabel()
        Me.pnlHeadTextColor = New System.Windows.Forms.Panel()
        Me.pnlBackColor = New System.Windows.Forms.Panel()
        Me.pnlTextColor = New System.Windows.Forms.Panel()
        Me.cmdHeadTextColor = New System.Windows.Forms.LinkLabel()
        Me.cmdBackColor = New System.Windows.Forms.LinkLabel()
        Me.cmdTextColor = New System.Windows.Forms.LinkLabel()
        Me.chkIncComments = New System.Windows.Forms.CheckBox()
        Me.cbTeams = New System.Windows.Forms.ComboBox()
        Me.lblTeam = New System.Windows.Forms.Label()
        Me.lstSeasons = New System.Windows.Forms.ListBox()
        Me.lblSeasons = New System.Windows.Forms.Label()
        Me.chkIncIndex = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdOutputSeason
        '
        Me.cmdOutputSeason.Location = New System.Drawing.Point(184, 279)
        Me.cmdOutputSeason.Name = "cmdOutputSeason"
        Me.cmdOutputSeason.Size = New System.Drawing.Size(75, 23)
        Me.cmdOutputSeason.TabIndex = 0
        Me.cmdOutputSeason.Text = "Write Files"
        Me.cmdOutputSeason.UseVisualStyleBackColor = True
        '
        'txtOutDir
        '
        Me.txtOutDir.Location = New System.Drawing.Point(16, 34)
        Me.txtOutDir.Name = "txtOutDir"
        Me.txtOutDir.ReadOnly = True
        Me.txtOutDir.Size = New System.Drawing.Size(214, 20)
        Me.txtOutDir.TabIndex = 1
        '
        'cmdBrowseOutDir
        '
        Me.cmdBrowseOutDir.Location = New System.Drawing.Point(236, 34)
        Me.cmdBrowseOutDir.Name = "cmdBrowseOutDir"
        Me.cmdBrowseOutDir.Size = New System.Drawing.Size(25, 20)
        Me.cmdBrowseOutDir.TabIndex = 2
        Me.cmdBrowseOutDir.Text = "..."
        Me.cmdBrowseOutDir.UseVisualStyleBackColor = True
        '
        'lblOutDir
        '
        Me.lblOutDir.AutoSize = True
        Me.lblOutDir.Location = New System.Drawing.Point(15, 18)
        Me.lblOutDir.Name = "lblOutDir"
        Me.lblOutDir.Size = New System.Drawing.Size(87, 13)
        Me.lblOutDir.TabIndex = 3
        Me.lblOutDir.Text = "Output Directory:"
        '
        'pnlHeadBgColor
        '
        Me.pnlHeadBgColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlHeadBgColor.Location = New System.Drawing.Point(19, 129)
        Me.pnlHeadBgColor.Name = "pnlHeadBgColor"
        Me.pnlHeadBgColor.Size = New System.Drawing.Size(22, 19)
        Me.pnlHeadBgColor.TabIndex = 4
        '
        'cmdHeadBgColor
        '
        Me.cmdHeadBgColor.AutoSize = True
        Me.cmdHeadBgColor.Location = New System.Drawing.Point(52, 135)
        Me.cmdHeadBgColor.Name = "cmdHeadBgColor"
        Me.cmdHeadBgColor.Size = New System.Drawing.Size(163, 13)
        Me.cmdHeadBgColor.TabIndex = 5
        Me.cmdHeadBgColor.TabStop = True
        Me.cmdHeadBgColor.Text = "Select Header Background Color"
        '
        'pnlHeadTextColor
        '
        Me.pnlHeadTextColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlHeadTextColor.Location = New System.Drawing.Point(19, 153)
        Me.pnlHeadTextColor.Name = "pnlHeadTextColor"
        Me.pnlHeadTextColor.Size = New System.Drawing.Size(22, 19)
        Me.pnlHeadTextColor.TabIndex = 6
        '
        'pnlBackColor
        '
        Me.pnlBackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBackColor.Location = New System.Drawing.Point(19, 82)
        Me.pnlBackColor.Name = "pnlBackColor"
        Me.pnlBackColor.Size = New System.Drawing.Size(22, 19)
        Me.pnlBackColor.TabIndex = 7
        '
        'pnlTextColor
        '
        Me.pnlTextColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTextColor.Location = New System.Drawing.Point(19, 106)
        Me.pnlTextColor.Name = "pnlTextColor"
        Me.pnlTextColor.Size = New System.Drawing.Size(22, 19)
        Me.pnlTextColor.TabIndex = 8
        '
        'cmdHeadTextColor
        '
        Me.cmdHeadTextColor.AutoSize = True
        Me.cmdHeadTextColor.Location = New System.Drawing.Point(52, 159)
        Me.cmdHeadTextColor.Name = "cmdHeadTextColor"
        Me.cmdHeadTextColor.Size = New System.Drawing.Size(126, 13)
        Me.cmdHeadTextColor.TabIndex = 9
        Me.cmdHeadTextColor.TabStop = True
        Me.cmdHeadTextColor.Text = "Select Header Text Color"
        '
        'cmdBackColor
        '
        Me.cmdBackColor.AutoSize = True
        Me.cmdBackColor.Location = New System.Drawing.Point(52, 88)
        Me.cmdBackColor.Name = "cmdBackColor"
        Me.cmdBackColor.Size = New System.Drawing.Size(125, 13)
        Me.cmdBackColor.TabIndex = 10
        Me.cmdBackColor.TabStop = True
        Me.cmdBackColor.Text = "Select Background Color" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'cmdTextColor
        '
        Me.cmdTextColor.AutoSize = True
        Me.cmdTextColor.Location = New System.Drawing.Point(52, 112)
        Me.cmdTextColor.Name = "cmdTextColor"
        Me.cmdTextColor.Size = New System.Drawing.Size(88, 13)
        Me.cmdTextColor.TabIndex = 11
        Me.cmdTextColor.TabStop = True
        Me.cmdTextColor.Text = "Select Text Color"
        '
        'chkIncComments
        '
        Me.chkIncComments.AutoSize = True
        Me.chkIncComments.Location = New System.Drawing.Point(11, 188)
        Me.chkIncComments.Name = "chkIncComments"
        Me.chkIncComments.Size = New System.Drawing.Size(144, 17)
        Me.chkIncComments.TabIndex = 12
        Me.chkIncComments.Text = "Include Game Comments"
        Me.chkIncComments.UseVisualStyleBackColor = True
        '
        'cbTeams
        '
        Me.cbTeams.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTeams.FormattingEnabled = True
        Me.cbTeams.Location = New System.Drawing.Point(12, 33)
        Me.cbTeams.Name = "cbTeams"
        Me.cbTeams.Size = New System.Drawing.Size(161, 21)
        Me.cbTeams.TabIndex = 13
        '
        'lblTeam
        '
        Me.lblTeam.AutoSize = True
        Me.lblTeam.Location = New System.Drawing.Point(9, 17)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(37, 13)
        Me.lblTeam.TabIndex = 14
        Me.lblTeam.Text = "Team:"
        '
        'lstSeasons
        '
        Me.lstSeasons.FormattingEnabled = True
        Me.lstSeasons.Location = New System.Drawing.Point(12, 77)
        Me.lstSeasons.Name = "lstSeasons"
        Me.lstSeasons.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.lstSeasons.Size = New System.Drawing.Size(160, 95)
        Me.lstSeasons.TabIndex = 15
        '
        'lblSeasons
        '
        Me.lblSeasons.AutoSize = True
        Me.lblSeasons.Location = New System.Drawing.Point(12, 61)
        Me.lblSeasons.Name = "lblSeasons"
        Me.lblSeasons.Size = New System.Drawing.Size(51, 13)
        Me.lblSeasons.TabIndex = 16
        Me.lblSeasons.Text = "Seasons:"
        '
        'chkIncIndex
        '
        Me.chkIncIndex.AutoSize = True
        Me.chkIncIndex.Checked = True
        Me.chkIncIndex.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIncIndex.Location = New System.Drawing.Point(11, 211)
        Me.chkIncIndex.Name = "chkIncIndex"
        Me.chkIncIndex.Size = New System.Drawing.Size(109, 17)
        Me.chkIncIndex.TabIndex = 17
        Me.chkIncIndex.Text = "Include Index File"
        Me.chkIncIndex.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkIncIndex)
        Me.GroupBox1.Controls.Add(Me.lblSeasons)
        Me.GroupBox1.Controls.Add(Me.chkIncComments)
        Me.GroupBox1.Controls.Add(Me.lstSeasons)
        Me.GroupBox1.Controls.Add(Me.lblTeam)
        Me.GroupBox1.Controls.Add(Me.cbTeams)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(193, 253)
        Me.GroupBox1.TabIndex = 18
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Selection"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdTextColor)
        Me.GroupBox2.Controls.Add(Me.cmdBackColor)
        Me.GroupBox2.Controls.Add(Me.cmdHeadTextColor)
        Me.GroupBox2.Controls.Add(Me.pnlTextColor)
        Me.GroupBox2.Controls.Add(Me.pnlBackColor)
        Me.GroupBox2.Controls.Add(Me.pnlHeadTextColor)
        Me.GroupBox2.Controls.Add(Me.cmdHeadBgColor)
        Me.GroupBox2.Controls.Add(Me.pnlHeadBgColor)
        Me.GroupBox2.Controls.Add(Me.lblOutDir)
        Me.GroupBox2.Controls.Add(Me.cmdBrowseOutDir)
        Me.GroupBox2.Controls.Add(Me.txtOutDir)
        Me.GroupBox2.Location = New System.Drawing.Point(230, 13)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(268, 253)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Output"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatus, Me.ProgressBar1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 308)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(508, 22)
        Me.StatusStrip1.TabIndex = 20
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(38, 17)
        Me.lblStatus.Text = "Ready"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(425, 16)
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'frmSeasonToFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(508, 330)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdOutputSeason)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSeasonToFile"
        Me.Text = "Season To File"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents cmdOutputSeason As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents txtOutDir As System.Windows.Forms.TextBox
    Friend WithEvents cmdBrowseOutDir As System.Windows.Forms.Button
    Friend WithEvents lblOutDir As System.Windows.Forms.Label
    Friend WithEvents pnlHeadBgColor As System.Windows.Forms.Panel
    Friend WithEvents cmdHeadBgColor As System.Windows.Forms.LinkLabel
    Friend WithEvents pnlHeadTextColor As System.Windows.Forms.Panel
    Friend WithEvents pnlBackColor As System.Windows.Forms.Panel
    Friend WithEvents pnlTextColor As System.Windows.Forms.Panel
    Friend WithEvents cmdHeadTextColor As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdBackColor As System.Windows.Forms.LinkLabel
    Friend WithEvents cmdTextColor As System.Windows.Forms.LinkLabel
    Friend WithEvents chkIncComments As System.Windows.Forms.CheckBox
    Friend WithEvents cbTeams As System.Windows.Forms.ComboBox
    Friend WithEvents lblTeam As System.Windows.Forms.Label
    Friend WithEvents lstSeasons As System.Windows.Forms.ListBox
    Friend WithEvents lblSeasons As System.Windows.Forms.Label
    Friend WithEvents chkIncIndex As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ToolStripProgressBar
End Class
