<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddGame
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddGame))
        Me.lblTeam = New System.Windows.Forms.Label
        Me.lblSeason = New System.Windows.Forms.Label
        Me.cmdSetLineup = New System.Windows.Forms.Button
        Me.chkOurTeamHome = New System.Windows.Forms.CheckBox
        Me.cmdCreateAnother = New System.Windows.Forms.Button
        Me.cmdCreateGame = New System.Windows.Forms.Button
        Me.txtPlayAgainst = New System.Windows.Forms.TextBox
        Me.lblPlayAgainst = New System.Windows.Forms.Label
        Me.dtpickGameDate = New System.Windows.Forms.DateTimePicker
        Me.lblGameDate = New System.Windows.Forms.Label
        Me.lblGameNum = New System.Windows.Forms.Label
        Me.numGameNum = New System.Windows.Forms.NumericUpDown
        CType(Me.numGameNum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTeam
        '
        Me.lblTeam.AutoSize = True
        Me.lblTeam.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeam.Location = New System.Drawing.Point(24, 19)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(53, 20)
        Me.lblTeam.TabIndex = 2
        Me.lblTeam.Text = "Team:"
        '
        'lblSeason
        '
        Me.lblSeason.AutoSize = True
        Me.lblSeason.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeason.Location = New System.Drawing.Point(215, 20)
        Me.lblSeason.Name = "lblSeason"
        Me.lblSeason.Size = New System.Drawing.Size(68, 20)
        Me.lblSeason.TabIndex = 3
        Me.lblSeason.Text = "Season:"
        '
        'cmdSetLineup
        '
        Me.cmdSetLineup.Location = New System.Drawing.Point(153, 200)
        Me.cmdSetLineup.Name = "cmdSetLineup"
        Me.cmdSetLineup.Size = New System.Drawing.Size(75, 23)
        Me.cmdSetLineup.TabIndex = 4
        Me.cmdSetLineup.Text = "Set Lineup"
        Me.cmdSetLineup.UseVisualStyleBackColor = True
        '
        'chkOurTeamHome
        '
        Me.chkOurTeamHome.AutoSize = True
        Me.chkOurTeamHome.Checked = True
        Me.chkOurTeamHome.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOurTeamHome.Location = New System.Drawing.Point(107, 171)
        Me.chkOurTeamHome.Name = "chkOurTeamHome"
        Me.chkOurTeamHome.Size = New System.Drawing.Size(115, 17)
        Me.chkOurTeamHome.TabIndex = 8
        Me.chkOurTeamHome.Text = "Our Team Is Home"
        Me.chkOurTeamHome.UseVisualStyleBackColor = True
        '
        'cmdCreateAnother
        '
        Me.cmdCreateAnother.Location = New System.Drawing.Point(254, 200)
        Me.cmdCreateAnother.Name = "cmdCreateAnother"
        Me.cmdCreateAnother.Size = New System.Drawing.Size(97, 23)
        Me.cmdCreateAnother.TabIndex = 7
        Me.cmdCreateAnother.Text = "Create Another"
        Me.cmdCreateAnother.UseVisualStyleBackColor = True
        '
        'cmdCreateGame
        '
        Me.cmdCreateGame.Location = New System.Drawing.Point(28, 200)
        Me.cmdCreateGame.Name = "cmdCreateGame"
        Me.cmdCreateGame.Size = New System.Drawing.Size(107, 23)
        Me.cmdCreateGame.TabIndex = 6
        Me.cmdCreateGame.Text = "Create Game"
        Me.cmdCreateGame.UseVisualStyleBackColor = True
        '
        'txtPlayAgainst
        '
        Me.txtPlayAgainst.Location = New System.Drawing.Point(107, 140)
        Me.txtPlayAgainst.Name = "txtPlayAgainst"
        Me.txtPlayAgainst.Size = New System.Drawing.Size(200, 20)
        Me.txtPlayAgainst.TabIndex = 5
        '
        'lblPlayAgainst
        '
        Me.lblPlayAgainst.AutoSize = True
        Me.lblPlayAgainst.Location = New System.Drawing.Point(40, 147)
        Me.lblPlayAgainst.Name = "lblPlayAgainst"
        Me.lblPlayAgainst.Size = New System.Drawing.Size(57, 13)
        Me.lblPlayAgainst.TabIndex = 4
        Me.lblPlayAgainst.Text = "Opponent:"
        '
        'dtpickGameDate
        '
        Me.dtpickGameDate.CustomFormat = "MMMM dd, yyyy"
        Me.dtpickGameDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpickGameDate.Location = New System.Drawing.Point(107, 100)
        Me.dtpickGameDate.Name = "dtpickGameDate"
        Me.dtpickGameDate.Size = New System.Drawing.Size(136, 20)
        Me.dtpickGameDate.TabIndex = 3
        '
        'lblGameDate
        '
        Me.lblGameDate.AutoSize = True
        Me.lblGameDate.Location = New System.Drawing.Point(33, 107)
        Me.lblGameDate.Name = "lblGameDate"
        Me.lblGameDate.Size = New System.Drawing.Size(64, 13)
        Me.lblGameDate.TabIndex = 2
        Me.lblGameDate.Text = "Game Date:"
        '
        'lblGameNum
        '
        Me.lblGameNum.AutoSize = True
        Me.lblGameNum.Location = New System.Drawing.Point(23, 70)
        Me.lblGameNum.Name = "lblGameNum"
        Me.lblGameNum.Size = New System.Drawing.Size(78, 13)
        Me.lblGameNum.TabIndex = 1
        Me.lblGameNum.Text = "Game Number:"
        '
        'numGameNum
        '
        Me.numGameNum.Location = New System.Drawing.Point(107, 63)
        Me.numGameNum.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numGameNum.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numGameNum.Name = "numGameNum"
        Me.numGameNum.Size = New System.Drawing.Size(48, 20)
        Me.numGameNum.TabIndex = 0
        Me.numGameNum.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'frmAddGame
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(429, 244)
        Me.Controls.Add(Me.chkOurTeamHome)
        Me.Controls.Add(Me.cmdCreateAnother)
        Me.Controls.Add(Me.cmdCreateGame)
        Me.Controls.Add(Me.lblSeason)
        Me.Controls.Add(Me.cmdSetLineup)
        Me.Controls.Add(Me.lblTeam)
        Me.Controls.Add(Me.txtPlayAgainst)
        Me.Controls.Add(Me.numGameNum)
        Me.Controls.Add(Me.lblPlayAgainst)
        Me.Controls.Add(Me.lblGameNum)
        Me.Controls.Add(Me.dtpickGameDate)
        Me.Controls.Add(Me.lblGameDate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAddGame"
        Me.Text = "New Game"
        CType(Me.numGameNum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTeam As System.Windows.Forms.Label
    Friend WithEvents lblSeason As System.Windows.Forms.Label
    Friend WithEvents cmdSetLineup As System.Windows.Forms.Button
    Friend WithEvents lblGameNum As System.Windows.Forms.Label
    Friend WithEvents numGameNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtPlayAgainst As System.Windows.Forms.TextBox
    Friend WithEvents lblPlayAgainst As System.Windows.Forms.Label
    Friend WithEvents dtpickGameDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblGameDate As System.Windows.Forms.Label
    Friend WithEvents cmdCreateGame As System.Windows.Forms.Button
    Friend WithEvents cmdCreateAnother As System.Windows.Forms.Button
    Friend WithEvents chkOurTeamHome As System.Windows.Forms.CheckBox
End Class
