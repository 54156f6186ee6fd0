<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSeasonPositionCount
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSeasonPositionCount))
        Me.dgvPositions = New System.Windows.Forms.DataGridView
        Me.cbTeams = New System.Windows.Forms.ComboBox
        Me.cbSeasons = New System.Windows.Forms.ComboBox
        Me.grpSelections = New System.Windows.Forms.GroupBox
        Me.lblSeasons = New System.Windows.Forms.Label
        Me.lblTeams = New System.Windows.Forms.Label
        Me.lblSeason = New System.Windows.Forms.Label
        Me.lblTeam = New System.Windows.Forms.Label
        CType(Me.dgvPositions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSelections.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgvPositions
        '
        Me.dgvPositions.AllowUserToAddRows = False
        Me.dgvPositions.AllowUserToDeleteRows = False
        Me.dgvPositions.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvPositions.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvPositions.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvPositions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPositions.Location = New System.Drawing.Point(12, 88)
        Me.dgvPositions.Name = "dgvPositions"
        Me.dgvPositions.RowHeadersVisible = False
        Me.dgvPositions.Size = New System.Drawing.Size(584, 412)
        Me.dgvPositions.TabIndex = 0
        '
        'cbTeams
        '
        Me.cbTeams.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTeams.FormattingEnabled = True
        Me.cbTeams.Location = New System.Drawing.Point(61, 12)
        Me.cbTeams.Name = "cbTeams"
        Me.cbTeams.Size = New System.Drawing.Size(121, 21)
        Me.cbTeams.TabIndex = 3
        '
        'cbSeasons
        '
        Me.cbSeasons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSeasons.FormattingEnabled = True
        Me.cbSeasons.Location = New System.Drawing.Point(61, 41)
        Me.cbSeasons.Name = "cbSeasons"
        Me.cbSeasons.Size = New System.Drawing.Size(121, 21)
        Me.cbSeasons.TabIndex = 4
        '
        'grpSelections
        '
        Me.grpSelections.Controls.Add(Me.lblSeasons)
        Me.grpSelections.Controls.Add(Me.lblTeams)
        Me.grpSelections.Controls.Add(Me.cbTeams)
        Me.grpSelections.Controls.Add(Me.cbSeasons)
        Me.grpSelections.Location = New System.Drawing.Point(399, 12)
        Me.grpSelections.Name = "grpSelections"
        Me.grpSelections.Size = New System.Drawing.Size(197, 71)
        Me.grpSelections.TabIndex = 7
        Me.grpSelections.TabStop = False
        Me.grpSelections.Text = "Selections"
        '
        'lblSeasons
        '
        Me.lblSeasons.AutoSize = True
        Me.lblSeasons.Location = New System.Drawing.Point(10, 49)
        Me.lblSeasons.Name = "lblSeasons"
        Me.lblSeasons.Size = New System.Drawing.Size(46, 13)
        Me.lblSeasons.TabIndex = 4
        Me.lblSeasons.Text = "Season:"
        '
        'lblTeams
        '
        Me.lblTeams.AutoSize = True
        Me.lblTeams.Location = New System.Drawing.Point(18, 20)
        Me.lblTeams.Name = "lblTeams"
        Me.lblTeams.Size = New System.Drawing.Size(37, 13)
        Me.lblTeams.TabIndex = 0
        Me.lblTeams.Text = "Team:"
        '
        'lblSeason
        '
        Me.lblSeason.AutoSize = True
        Me.lblSeason.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeason.Location = New System.Drawing.Point(12, 51)
        Me.lblSeason.Name = "lblSeason"
        Me.lblSeason.Size = New System.Drawing.Size(56, 17)
        Me.lblSeason.TabIndex = 9
        Me.lblSeason.Text = "Season"
        '
        'lblTeam
        '
        Me.lblTeam.AutoSize = True
        Me.lblTeam.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeam.Location = New System.Drawing.Point(12, 22)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(44, 17)
        Me.lblTeam.TabIndex = 8
        Me.lblTeam.Text = "Team"
        '
        'frmSeasonPositionCount
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(609, 512)
        Me.Controls.Add(Me.lblSeason)
        Me.Controls.Add(Me.lblTeam)
        Me.Controls.Add(Me.grpSelections)
        Me.Controls.Add(Me.dgvPositions)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSeasonPositionCount"
        Me.Text = "Position Count (Season)"
        CType(Me.dgvPositions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSelections.ResumeLayout(False)
        Me.grpSelections.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgvPositions As System.Windows.Forms.DataGridView
    Friend WithEvents cbTeams As System.Windows.Forms.ComboBox
    Friend WithEvents cbSeasons As System.Windows.Forms.ComboBox
    Friend WithEvents grpSelections As System.Windows.Forms.GroupBox
    Friend WithEvents lblSeasons As System.Windows.Forms.Label
    Friend WithEvents lblTeams As System.Windows.Forms.Label
    Friend WithEvents lblSeason As System.Windows.Forms.Label
    Friend WithEvents lblTeam As System.Windows.Forms.Label
End Class
