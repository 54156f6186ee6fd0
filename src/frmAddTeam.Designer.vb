<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddTeam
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddTeam))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.pageAddTeam = New System.Windows.Forms.TabPage
        Me.cmdAddTeam = New System.Windows.Forms.Button
        Me.txtTeamDesc = New System.Windows.Forms.TextBox
        Me.txtTeamName = New System.Windows.Forms.TextBox
        Me.lblTeamDesc = New System.Windows.Forms.Label
        Me.lblTeamName = New System.Windows.Forms.Label
        Me.pageUpdateTeam = New System.Windows.Forms.TabPage
        Me.cmdMoveDown = New System.Windows.Forms.Button
        Me.cmdMoveUp = New System.Windows.Forms.Button
        Me.cmdUpdate = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.dgvTeams = New System.Windows.Forms.DataGridView
        Me.TabControl1.SuspendLayout()
        Me.pageAddTeam.SuspendLayout()
        Me.pageUpdateTeam.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvTeams, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.pageAddTeam)
        Me.TabControl1.Controls.Add(Me.pageUpdateTeam)
        Me.TabControl1.Location = New System.Drawing.Point(19, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(412, 233)
        Me.TabControl1.TabIndex = 0
        '
        'pageAddTeam
        '
        Me.pageAddTeam.Controls.Add(Me.cmdAddTeam)
        Me.pageAddTeam.Controls.Add(Me.txtTeamDesc)
        Me.pageAddTeam.Controls.Add(Me.txtTeamName)
        Me.pageAddTeam.Controls.Add(Me.lblTeamDesc)
        Me.pageAddTeam.Controls.Add(Me.lblTeamName)
        Me.pageAddTeam.Location = New System.Drawing.Point(4, 22)
        Me.pageAddTeam.Name = "pageAddTeam"
        Me.pageAddTeam.Padding = New System.Windows.Forms.Padding(3)
        Me.pageAddTeam.Size = New System.Drawing.Size(404, 207)
        Me.pageAddTeam.TabIndex = 0
        Me.pageAddTeam.Text = "Add Team"
        Me.pageAddTeam.UseVisualStyleBackColor = True
        '
        'cmdAddTeam
        '
        Me.cmdAddTeam.Location = New System.Drawing.Point(106, 136)
        Me.cmdAddTeam.Name = "cmdAddTeam"
        Me.cmdAddTeam.Size = New System.Drawing.Size(75, 23)
        Me.cmdAddTeam.TabIndex = 4
        Me.cmdAddTeam.Text = "Save"
        Me.cmdAddTeam.UseVisualStyleBackColor = True
        '
        'txtTeamDesc
        '
        Me.txtTeamDesc.Location = New System.Drawing.Point(106, 43)
        Me.txtTeamDesc.Multiline = True
        Me.txtTeamDesc.Name = "txtTeamDesc"
        Me.txtTeamDesc.Size = New System.Drawing.Size(223, 76)
        Me.txtTeamDesc.TabIndex = 3
        '
        'txtTeamName
        '
        Me.txtTeamName.Location = New System.Drawing.Point(106, 11)
        Me.txtTeamName.Name = "txtTeamName"
        Me.txtTeamName.Size = New System.Drawing.Size(150, 20)
        Me.txtTeamName.TabIndex = 2
        '
        'lblTeamDesc
        '
        Me.lblTeamDesc.AutoSize = True
        Me.lblTeamDesc.Location = New System.Drawing.Point(7, 46)
        Me.lblTeamDesc.Name = "lblTeamDesc"
        Me.lblTeamDesc.Size = New System.Drawing.Size(93, 13)
        Me.lblTeamDesc.TabIndex = 1
        Me.lblTeamDesc.Text = "Team Description:"
        '
        'lblTeamName
        '
        Me.lblTeamName.AutoSize = True
        Me.lblTeamName.Location = New System.Drawing.Point(32, 18)
        Me.lblTeamName.Name = "lblTeamName"
        Me.lblTeamName.Size = New System.Drawing.Size(68, 13)
        Me.lblTeamName.TabIndex = 0
        Me.lblTeamName.Text = "Team Name:"
        '
        'pageUpdateTeam
        '
        Me.pageUpdateTeam.Controls.Add(Me.cmdMoveDown)
        Me.pageUpdateTeam.Controls.Add(Me.cmdMoveUp)
        Me.pageUpdateTeam.Controls.Add(Me.cmdUpdate)
        Me.pageUpdateTeam.Controls.Add(Me.Panel1)
        Me.pageUpdateTeam.Location = New System.Drawing.Point(4, 22)
        Me.pageUpdateTeam.Name = "pageUpdateTeam"
        Me.pageUpdateTeam.Padding = New System.Windows.Forms.Padding(3)
        Me.pageUpdateTeam.Size = New System.Drawing.Size(404, 207)
        Me.pageUpdateTeam.TabIndex = 1
        Me.pageUpdateTeam.Text = "Update Teams"
        Me.pageUpdateTeam.UseVisualStyleBackColor = True
        '
        'cmdMoveDown
        '
        Me.cmdMoveDown.Location = New System.Drawing.Point(339, 42)
        Me.cmdMoveDown.Name = "cmdMoveDown"
        Me.cmdMoveDown.Size = New System.Drawing.Size(54, 23)
        Me.cmdMoveDown.TabIndex = 4
        Me.cmdMoveDown.Text = "Down"
        Me.cmdMoveDown.UseVisualStyleBackColor = True
        '
        'cmdMoveUp
        '
        Me.cmdMoveUp.Location = New System.Drawing.Point(339, 13)
        Me.cmdMoveUp.Name = "cmdMoveUp"
        Me.cmdMoveUp.Size = New System.Drawing.Size(54, 23)
        Me.cmdMoveUp.TabIndex = 3
        Me.cmdMoveUp.Text = "Up"
        Me.cmdMoveUp.UseVisualStyleBackColor = True
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Location = New System.Drawing.Point(6, 174)
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(75, 23)
        Me.cmdUpdate.TabIndex = 2
        Me.cmdUpdate.Text = "Save"
        Me.cmdUpdate.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.dgvTeams)
        Me.Panel1.Location = New System.Drawing.Point(6, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(327, 159)
        Me.Panel1.TabIndex = 1
        '
        'dgvTeams
        '
        Me.dgvTeams.AllowUserToAddRows = False
        Me.dgvTeams.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTeams.Location = New System.Drawing.Point(8, 7)
        Me.dgvTeams.Name = "dgvTeams"
        Me.dgvTeams.Size = New System.Drawing.Size(304, 140)
        Me.dgvTeams.TabIndex = 0
        '
        'frmAddTeam
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(445, 256)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmAddTeam"
        Me.Text = "Teams"
        Me.TabControl1.ResumeLayout(False)
        Me.pageAddTeam.ResumeLayout(False)
        Me.pageAddTeam.PerformLayout()
        Me.pageUpdateTeam.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgvTeams, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents pageAddTeam As System.Windows.Forms.TabPage
    Friend WithEvents pageUpdateTeam As System.Windows.Forms.TabPage
    Friend WithEvents cmdAddTeam As System.Windows.Forms.Button
    Friend WithEvents txtTeamDesc As System.Windows.Forms.TextBox
    Friend WithEvents txtTeamName As System.Windows.Forms.TextBox
    Friend WithEvents lblTeamDesc As System.Windows.Forms.Label
    Friend WithEvents lblTeamName As System.Windows.Forms.Label
    Friend WithEvents dgvTeams As System.Windows.Forms.DataGridView
    Friend WithEvents cmdUpdate As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdMoveDown As System.Windows.Forms.Button
    Friend WithEvents cmdMoveUp As System.Windows.Forms.Button
End Class
