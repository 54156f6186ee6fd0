<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCopySeason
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCopySeason))
        Me.chkPlayers = New System.Windows.Forms.CheckBox()
        Me.chkFormations = New System.Windows.Forms.CheckBox()
        Me.lblCopySeason = New System.Windows.Forms.Label()
        Me.lblTeam = New System.Windows.Forms.Label()
        Me.cbTeams = New System.Windows.Forms.ComboBox()
        Me.cbCopySeasons = New System.Windows.Forms.ComboBox()
        Me.lblNewSeason = New System.Windows.Forms.Label()
        Me.txtNewSeason = New System.Windows.Forms.TextBox()
        Me.lblInstructions = New System.Windows.Forms.Label()
        Me.cmdCopySeason = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'chkPlayers
        '
        Me.chkPlayers.AutoSize = True
        Me.chkPlayers.Checked = True
        Me.chkPlayers.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPlayers.Location = New System.Drawing.Point(126, 123)
        Me.chkPlayers.Name = "chkPlayers"
        Me.chkPlayers.Size = New System.Drawing.Size(87, 17)
        Me.chkPlayers.TabIndex = 1
        Me.chkPlayers.Text = "Copy Players"
        Me.chkPlayers.UseVisualStyleBackColor = True
        '
        'chkFormations
        '
        Me.chkFormations.AutoSize = True
        Me.chkFormations.Checked = True
        Me.chkFormations.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFormations.Location = New System.Drawing.Point(126, 147)
        Me.chkFormations.Name = "chkFormations"
        Me.chkFormations.Size = New System.Drawing.Size(104, 17)
        Me.chkFormations.TabIndex = 2
        Me.chkFormations.Text = "Copy Formations"
        Me.chkFormations.UseVisualStyleBackColor = True
        '
        'lblCopySeason
        '
        Me.lblCopySeason.AutoSize = True
        Me.lblCopySeason.Location = New System.Drawing.Point(48, 71)
        Me.lblCopySeason.Name = "lblCopySeason"
        Me.lblCopySeason.Size = New System.Drawing.Size(73, 13)
        Me.lblCopySeason.TabIndex = 3
        Me.lblCopySeason.Text = "Copy Season:"
        '
        'lblTeam
        '
        Me.lblTeam.AutoSize = True
        Me.lblTeam.Location = New System.Drawing.Point(82, 39)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(37, 13)
        Me.lblTeam.TabIndex = 4
        Me.lblTeam.Text = "Team:"
        '
        'cbTeams
        '
        Me.cbTeams.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTeams.FormattingEnabled = True
        Me.cbTeams.Location = New System.Drawing.Point(126, 31)
        Me.cbTeams.Name = "cbTeams"
        Me.cbTeams.Size = New System.Drawing.Size(121, 21)
        Me.cbTeams.TabIndex = 5
        '
        'cbCopySeasons
        '
        Me.cbCopySeasons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbCopySeasons.FormattingEnabled = True
        Me.cbCopySeasons.Location = New System.Drawing.Point(126, 63)
        Me.cbCopySeasons.Name = "cbCopySeasons"
        Me.cbCopySeasons.Size = New System.Drawing.Size(121, 21)
        Me.cbCopySeasons.TabIndex = 6
        '
        'lblNewSeason
        '
        Me.lblNewSeason.AutoSize = True
        Me.lblNewSeason.Location = New System.Drawing.Point(50, 101)
        Me.lblNewSeason.Name = "lblNewSeason"
        Me.lblNewSeason.Size = New System.Drawing.Size(71, 13)
        Me.lblNewSeason.TabIndex = 7
        Me.lblNewSeason.Text = "New Season:"
        '
        'txtNewSeason
        '
        Me.txtNewSeason.Location = New System.Drawing.Point(126, 94)
        Me.txtNewSeason.Name = "txtNewSeason"
        Me.txtNewSeason.Size = New System.Drawing.Size(121, 20)
        Me.txtNewSeason.TabIndex = 8
        '
        'lblInstructions
        '
        Me.lblInstructions.AutoSize = True
        Me.lblInstructions.Location = New System.Drawing.Point(12, 9)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(337, 13)
        Me.lblInstructions.TabIndex = 9
        Me.lblInstructions.Text = "Season settings (number of players; quarters/halves remain the same)."
        '
        'cmdCopySeason
        '
        Me.cmdCopySeason.Location = New System.Drawing.Point(126, 179)
        Me.cmdCopySeason.Name = "cmdCopySeason"
        Me.cmdCopySeason.Size = New System.Drawing.Size(104, 23)
        Me.cmdCopySeason.TabIndex = 10
        Me.cmdCopySeason.Text = "Copy Season"
        Me.cmdCopySeason.UseVisualStyleBackColor = True
        '
        'frmCopySeason
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(365, 223)
        Me.Controls.Add(Me.cmdCopySeason)
        Me.Controls.Add(Me.lblInstructions)
        Me.Controls.Add(Me.txtNewSeason)
        Me.Controls.Add(Me.lblNewSeason)
        Me.Controls.Add(Me.cbCopySeasons)
        Me.Controls.Add(Me.cbTeams)
        Me.Controls.Add(Me.lblTeam)
        Me.Controls.Add(Me.lblCopySeason)
        Me.Controls.Add(Me.chkFormations)
        Me.Controls.Add(Me.chkPlayers)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCopySeason"
        Me.Text = "Copy Season"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkPlayers As System.Windows.Forms.CheckBox
    Friend WithEvents chkFormations As System.Windows.Forms.CheckBox
    Friend WithEvents lblCopySeason As System.Windows.Forms.Label
    Friend WithEvents lblTeam As System.Windows.Forms.Label
    Friend WithEvents cbTeams As System.Windows.Forms.ComboBox
    Friend WithEvents cbCopySeasons As System.Windows.Forms.ComboBox
    Friend WithEvents lblNewSeason As System.Windows.Forms.Label
    Friend WithEvents txtNewSeason As System.Windows.Forms.TextBox
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents cmdCopySeason As System.Windows.Forms.Button

End Class
