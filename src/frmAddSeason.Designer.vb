<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddSeason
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddSeason))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.pageAddSeason = New System.Windows.Forms.TabPage
        Me.cmdAddSeason = New System.Windows.Forms.Button
        Me.lblNumBreaks = New System.Windows.Forms.Label
        Me.lblSeason = New System.Windows.Forms.Label
        Me.cbNumBreaks = New System.Windows.Forms.ComboBox
        Me.txtSeason = New System.Windows.Forms.TextBox
        Me.pageUpdateSeasons = New System.Windows.Forms.TabPage
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.dgvSeasons = New System.Windows.Forms.DataGridView
        Me.lblTeam = New System.Windows.Forms.Label
        Me.cbTeams = New System.Windows.Forms.ComboBox
        Me.TabControl1.SuspendLayout()
        Me.pageAddSeason.SuspendLayout()
        Me.pageUpdateSeasons.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvSeasons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.pageAddSeason)
        Me.TabControl1.Controls.Add(Me.pageUpdateSeasons)
        Me.TabControl1.Location = New System.Drawing.Point(12, 51)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(450, 284)
        Me.TabControl1.TabIndex = 0
        '
        'pageAddSeason
        '
        Me.pageAddSeason.Controls.Add(Me.cmdAddSeason)
        Me.pageAddSeason.Controls.Add(Me.lblNumBreaks)
        Me.pageAddSeason.Controls.Add(Me.lblSeason)
        Me.pageAddSeason.Controls.Add(Me.cbNumBreaks)
        Me.pageAddSeason.Controls.Add(Me.txtSeason)
        Me.pageAddSeason.Location = New System.Drawing.Point(4, 22)
        Me.pageAddSeason.Name = "pageAddSeason"
        Me.pageAddSeason.Padding = New System.Windows.Forms.Padding(3)
        Me.pageAddSeason.Size = New System.Drawing.Size(442, 258)
        Me.pageAddSeason.TabIndex = 0
        Me.pageAddSeason.Text = "Add Season"
        Me.pageAddSeason.UseVisualStyleBackColor = True
        '
        'cmdAddSeason
        '
        Me.cmdAddSeason.Location = New System.Drawing.Point(155, 100)
        Me.cmdAddSeason.Name = "cmdAddSeason"
        Me.cmdAddSeason.Size = New System.Drawing.Size(75, 23)
        Me.cmdAddSeason.TabIndex = 8
        Me.cmdAddSeason.Text = "Save"
        Me.cmdAddSeason.UseVisualStyleBackColor = True
        '
        'lblNumBreaks
        '
        Me.lblNumBreaks.AutoSize = True
        Me.lblNumBreaks.Location = New System.Drawing.Point(68, 60)
        Me.lblNumBreaks.Name = "lblNumBreaks"
        Me.lblNumBreaks.Size = New System.Drawing.Size(80, 13)
        Me.lblNumBreaks.TabIndex = 7
        Me.lblNumBreaks.Text = "Half / Quarters:"
        '
        'lblSeason
        '
        Me.lblSeason.AutoSize = True
        Me.lblSeason.Location = New System.Drawing.Point(102, 29)
        Me.lblSeason.Name = "lblSeason"
        Me.lblSeason.Size = New System.Drawing.Size(46, 13)
        Me.lblSeason.TabIndex = 5
        Me.lblSeason.Text = "Season:"
        '
        'cbNumBreaks
        '
        Me.cbNumBreaks.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbNumBreaks.FormattingEnabled = True
        Me.cbNumBreaks.Location = New System.Drawing.Point(154, 52)
        Me.cbNumBreaks.Name = "cbNumBreaks"
        Me.cbNumBreaks.Size = New System.Drawing.Size(121, 21)
        Me.cbNumBreaks.TabIndex = 3
        '
        'txtSeason
        '
        Me.txtSeason.Location = New System.Drawing.Point(155, 22)
        Me.txtSeason.Name = "txtSeason"
        Me.txtSeason.Size = New System.Drawing.Size(242, 20)
        Me.txtSeason.TabIndex = 1
        '
        'pageUpdateSeasons
        '
        Me.pageUpdateSeasons.Controls.Add(Me.cmdUpdate)
        Me.pageUpdateSeasons.Controls.Add(Me.Panel1)
        Me.pageUpdateSeasons.Location = New System.Drawing.Point(4, 22)
        Me.pageUpdateSeasons.Name = "pageUpdateSeasons"
        Me.pageUpdateSeasons.Padding = New System.Windows.Forms.Padding(3)
        Me.pageUpdateSeasons.Size = New System.Drawing.Size(442, 258)
        Me.pageUpdateSeasons.TabIndex = 1
        Me.pageUpdateSeasons.Text = "Update Seasons"
        Me.pageUpdateSeasons.UseVisualStyleBackColor = True
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Location = New System.Drawing.Point(11, 228)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(75, 23)
        Me.cmdUpdate.TabIndex = 1
        Me.cmdUpdate.Text = "Save"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvSeasons)
        Me.Panel1.Location = New System.Drawing.Point(11, 11)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(416, 208)
        Me.Panel1.TabIndex = 0
        '
        'dgvSeasons
        '
        Me.dgvSeasons.AllowUserToAddRows = False
        Me.dgvSeasons.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvSeasons.Location = New System.Drawing.Point(17, 13)
        Me.dgvSeasons.Name = "dgvSeasons"
        Me.dgvSeasons.Size = New System.Drawing.Size(375, 150)
        Me.dgvSeasons.TabIndex = 0
        '
        'lblTeam
        '
        Me.lblTeam.AutoSize = True
        Me.lblTeam.Location = New System.Drawing.Point(12, 20)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(37, 13)
        Me.lblTeam.TabIndex = 4
        Me.lblTeam.Text = "Team:"
        '
        'cbTeams
        '
        Me.cbTeams.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTeams.FormattingEnabled = True
        Me.cbTeams.Location = New System.Drawing.Point(56, 12)
        Me.cbTeams.Name = "cbTeams"
        Me.cbTeams.Size = New System.Drawing.Size(121, 21)
        Me.cbTeams.TabIndex = 0
        '
        'frmAddSeason
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(473, 343)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cbTeams)
        Me.Controls.Add(Me.lblTeam)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmAddSeason"
        Me.Text = "Seasons"
        Me.TabControl1.ResumeLayout(False)
        Me.pageAddSeason.ResumeLayout(False)
        Me.pageAddSeason.PerformLayout()
        Me.pageUpdateSeasons.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvSeasons, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents pageAddSeason As System.Windows.Forms.TabPage
    Friend WithEvents cmdAddSeason As System.Windows.Forms.Button
    Friend WithEvents lblNumBreaks As System.Windows.Forms.Label
    Friend WithEvents lblSeason As System.Windows.Forms.Label
    Friend WithEvents lblTeam As System.Windows.Forms.Label
    Friend WithEvents cbNumBreaks As System.Windows.Forms.ComboBox
    Friend WithEvents txtSeason As System.Windows.Forms.TextBox
    Friend WithEvents cbTeams As System.Windows.Forms.ComboBox
    Friend WithEvents pageUpdateSeasons As System.Windows.Forms.TabPage
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dgvSeasons As System.Windows.Forms.DataGridView
End Class
