<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlayerStatRpt
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblPlayers = New System.Windows.Forms.Label()
        Me.lstPlayers = New System.Windows.Forms.ListBox()
        Me.lblSeasons = New System.Windows.Forms.Label()
        Me.lstSeasons = New System.Windows.Forms.ListBox()
        Me.lblGames = New System.Windows.Forms.Label()
        Me.txtGames = New System.Windows.Forms.TextBox()
        Me.dgvStats = New System.Windows.Forms.DataGridView()
        Me.colStat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAverage = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdClose = New System.Windows.Forms.Button()
        CType(Me.dgvStats, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblPlayers
        '
        Me.lblPlayers.AutoSize = True
        Me.lblPlayers.Location = New System.Drawing.Point(12, 9)
        Me.lblPlayers.Name = "lblPlayers"
        Me.lblPlayers.Size = New System.Drawing.Size(44, 13)
        Me.lblPlayers.TabIndex = 0
        Me.lblPlayers.Text = "Players"
        '
        'lstPlayers
        '
        Me.lstPlayers.FormattingEnabled = True
        Me.lstPlayers.Location = New System.Drawing.Point(12, 25)
        Me.lstPlayers.Name = "lstPlayers"
        Me.lstPlayers.Size = New System.Drawing.Size(180, 290)
        Me.lstPlayers.TabIndex = 1
        '
        'lblSeasons
        '
        Me.lblSeasons.AutoSize = True
        Me.lblSeasons.Location = New System.Drawing.Point(205, 9)
        Me.lblSeasons.Name = "lblSeasons"
        Me.lblSeasons.Size = New System.Drawing.Size(48, 13)
        Me.lblSeasons.TabIndex = 2
        Me.lblSeasons.Text = "Seasons"
        '
        'lstSeasons
        '
        Me.lstSeasons.FormattingEnabled = True
        Me.lstSeasons.Location = New System.Drawing.Point(205, 25)
        Me.lstSeasons.Name = "lstSeasons"
        Me.lstSeasons.Size = New System.Drawing.Size(180, 69)
        Me.lstSeasons.TabIndex = 3
        '
        'lblGames
        '
        Me.lblGames.AutoSize = True
        Me.lblGames.Location = New System.Drawing.Point(395, 28)
        Me.lblGames.Name = "lblGames"
        Me.lblGames.Size = New System.Drawing.Size(40, 13)
        Me.lblGames.TabIndex = 4
        Me.lblGames.Text = "Games"
        '
        'txtGames
        '
        Me.txtGames.Location = New System.Drawing.Point(441, 25)
        Me.txtGames.Name = "txtGames"
        Me.txtGames.ReadOnly = True
        Me.txtGames.Size = New System.Drawing.Size(50, 20)
        Me.txtGames.TabIndex = 5
        '
        'dgvStats
        '
        Me.dgvStats.AllowUserToAddRows = False
        Me.dgvStats.AllowUserToDeleteRows = False
        Me.dgvStats.BackgroundColor = System.Drawing.Color.Honeydew
        Me.dgvStats.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStats.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colStat, Me.colTotal, Me.colAverage})
        Me.dgvStats.Location = New System.Drawing.Point(205, 105)
        Me.dgvStats.Name = "dgvStats"
        Me.dgvStats.ReadOnly = True
        Me.dgvStats.RowHeadersVisible = False
        Me.dgvStats.Size = New System.Drawing.Size(345, 210)
        Me.dgvStats.TabIndex = 6
        '
        'colStat
        '
        Me.colStat.HeaderText = "Stat"
        Me.colStat.Name = "Stat"
        '
        'colTotal
        '
        Me.colTotal.HeaderText = "Total"
        Me.colTotal.Name = "Total"
        '
        'colAverage
        '
        Me.colAverage.HeaderText = "Per Game"
        Me.colAverage.Name = "Average"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(475, 325)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 7
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmPlayerStatRpt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(562, 360)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.dgvStats)
        Me.Controls.Add(Me.txtGames)
        Me.Controls.Add(Me.lblGames)
        Me.Controls.Add(Me.lstSeasons)
        Me.Controls.Add(Me.lblSeasons)
        Me.Controls.Add(Me.lstPlayers)
        Me.Controls.Add(Me.lblPlayers)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPlayerStatRpt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Player Stats"
        CType(Me.dgvStats, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPlayers As System.Windows.Forms.Label
    Friend WithEvents lstPlayers As System.Windows.Forms.ListBox
    Friend WithEvents lblSeasons As System.Windows.Forms.Label
    Friend WithEvents lstSeasons As System.Windows.Forms.ListBox
    Friend WithEvents lblGames As System.Windows.Forms.Label
    Friend WithEvents txtGames As System.Windows.Forms.TextBox
    Friend WithEvents dgvStats As System.Windows.Forms.DataGridView
    Friend WithEvents colStat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAverage As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
