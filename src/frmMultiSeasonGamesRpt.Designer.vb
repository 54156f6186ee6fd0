<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMultiSeasonGamesRpt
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
		Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMultiSeasonGamesRpt))
		Me.lstSeasons = New System.Windows.Forms.ListBox
		Me.cbTeams = New System.Windows.Forms.ComboBox
		Me.cmdCreateRpt = New System.Windows.Forms.Button
		Me.dgvGames = New System.Windows.Forms.DataGridView
		Me.grpPoints = New System.Windows.Forms.GroupBox
		Me.txtPointsAgainst = New System.Windows.Forms.TextBox
		Me.txtPointsFor = New System.Windows.Forms.TextBox
		Me.lblPointsAgainst = New System.Windows.Forms.Label
		Me.lblPointsFor = New System.Windows.Forms.Label
		Me.grpGameResults = New System.Windows.Forms.GroupBox
		Me.txtTied = New System.Windows.Forms.TextBox
		Me.txtLost = New System.Windows.Forms.TextBox
		Me.txtWon = New System.Windows.Forms.TextBox
		Me.lblTied = New System.Windows.Forms.Label
		Me.lblLost = New System.Windows.Forms.Label
		Me.lblWon = New System.Windows.Forms.Label
		Me.lblTeam = New System.Windows.Forms.Label
		Me.lblSeasons = New System.Windows.Forms.Label
		Me.txtAvgPointsAgainst = New System.Windows.Forms.TextBox
		Me.txtAvgPointsFor = New System.Windows.Forms.TextBox
		Me.grpAverages = New System.Windows.Forms.GroupBox
		Me.lblAvgPointsAgainst = New System.Windows.Forms.Label
		Me.lblAvgPointsFor = New System.Windows.Forms.Label
		Me.lblTotalGames = New System.Windows.Forms.Label
		Me.txtTotalGames = New System.Windows.Forms.TextBox
		Me.lblGameResults = New System.Windows.Forms.Label
		Me.txtGameResults = New System.Windows.Forms.TextBox
		Me.Game_ID = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.Season_ID = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.Game_Number = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.Game_Date = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.Played_Against = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.Our_Score = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.Their_Score = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.Game_Results = New System.Windows.Forms.DataGridViewTextBoxColumn
		CType(Me.dgvGames, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.grpPoints.SuspendLayout()
		Me.grpGameResults.SuspendLayout()
		Me.grpAverages.SuspendLayout()
		Me.SuspendLayout()
		'
		'lstSeasons
		'
		Me.lstSeasons.FormattingEnabled = True
		Me.lstSeasons.Location = New System.Drawing.Point(69, 42)
		Me.lstSeasons.Name = "lstSeasons"
		Me.lstSeasons.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
		Me.lstSeasons.Size = New System.Drawing.Size(120, 95)
		Me.lstSeasons.TabIndex = 0
		'
		'cbTeams
		'
		Me.cbTeams.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbTeams.FormattingEnabled = True
		Me.cbTeams.Location = New System.Drawing.Point(69, 15)
		Me.cbTeams.Name = "cbTeams"
		Me.cbTeams.Size = New System.Drawing.Size(121, 21)
		Me.cbTeams.TabIndex = 1
		'
		'cmdCreateRpt
		'
		Me.cmdCreateRpt.Location = New System.Drawing.Point(69, 143)
		Me.cmdCreateRpt.Name = "cmdCreateRpt"
		Me.cmdCreateRpt.Size = New System.Drawing.Size(95, 23)
		Me.cmdCreateRpt.TabIndex = 2
		Me.cmdCreateRpt.Text = "Show Games"
		Me.cmdCreateRpt.UseVisualStyleBackColor = True
		'
		'dgvGames
		'
		Me.dgvGames.AllowUserToAddRows = False
		Me.dgvGames.AllowUserToDeleteRows = False
		DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.dgvGames.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
		Me.dgvGames.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.dgvGames.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Game_ID, Me.Season_ID, Me.Game_Number, Me.Game_Date, Me.Played_Against, Me.Our_Score, Me.Their_Score, Me.Game_Results})
		Me.dgvGames.Location = New System.Drawing.Point(12, 172)
		Me.dgvGames.Name = "dgvGames"
		Me.dgvGames.RowHeadersVisible = False
		Me.dgvGames.Size = New System.Drawing.Size(739, 340)
		Me.dgvGames.TabIndex = 3
		'
		'grpPoints
		'
		Me.grpPoints.Controls.Add(Me.txtPointsAgainst)
		Me.grpPoints.Controls.Add(Me.txtPointsFor)
		Me.grpPoints.Controls.Add(Me.lblPointsAgainst)
		Me.grpPoints.Controls.Add(Me.lblPointsFor)
		Me.grpPoints.Location = New System.Drawing.Point(345, 15)
		Me.grpPoints.Name = "grpPoints"
		Me.grpPoints.Size = New System.Drawing.Size(164, 66)
		Me.grpPoints.TabIndex = 25
		Me.grpPoints.TabStop = False
		Me.grpPoints.Text = "Points"
		'
		'txtPointsAgainst
		'
		Me.txtPointsAgainst.Location = New System.Drawing.Point(90, 39)
		Me.txtPointsAgainst.Name = "txtPointsAgainst"
		Me.txtPointsAgainst.ReadOnly = True
		Me.txtPointsAgainst.Size = New System.Drawing.Size(62, 20)
		Me.txtPointsAgainst.TabIndex = 16
		'
		'txtPointsFor
		'
		Me.txtPointsFor.Location = New System.Drawing.Point(90, 15)
		Me.txtPointsFor.Name = "txtPointsFor"
		Me.txtPointsFor.ReadOnly = True
		Me.txtPointsFor.Size = New System.Drawing.Size(62, 20)
		Me.txtPointsFor.TabIndex = 15
		'
		'lblPointsAgainst
		'
		Me.lblPointsAgainst.AutoSize = True
		Me.lblPointsAgainst.Location = New System.Drawing.Point(6, 46)
		Me.lblPointsAgainst.Name = "lblPointsAgainst"
		Me.lblPointsAgainst.Size = New System.Drawing.Size(77, 13)
		Me.lblPointsAgainst.TabIndex = 11
		Me.lblPointsAgainst.Text = "Points Against:"
		'
		'lblPointsFor
		'
		Me.lblPointsFor.AutoSize = True
		Me.lblPointsFor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPointsFor.Location = New System.Drawing.Point(26, 22)
		Me.lblPointsFor.Name = "lblPointsFor"
		Me.lblPointsFor.Size = New System.Drawing.Size(57, 13)
		Me.lblPointsFor.TabIndex = 10
		Me.lblPointsFor.Text = "Points For:"
		'
		'grpGameResults
		'
		Me.grpGameResults.Controls.Add(Me.txtTied)
		Me.grpGameResults.Controls.Add(Me.txtLost)
		Me.grpGameResults.Controls.Add(Me.txtWon)
		Me.grpGameResults.Controls.Add(Me.lblTied)
		Me.grpGameResults.Controls.Add(Me.lblLost)
		Me.grpGameResults.Controls.Add(Me.lblWon)
		Me.grpGameResults.Location = New System.Drawing.Point(205, 15)
		Me.grpGameResults.Name = "grpGameResults"
		Me.grpGameResults.Size = New System.Drawing.Size(122, 104)
		Me.grpGameResults.TabIndex = 24
		Me.grpGameResults.TabStop = False
		Me.grpGameResults.Text = "Game Results"
		'
		'txtTied
		'
		Me.txtTied.Location = New System.Drawing.Point(49, 72)
		Me.txtTied.Name = "txtTied"
		Me.txtTied.ReadOnly = True
		Me.txtTied.Size = New System.Drawing.Size(56, 20)
		Me.txtTied.TabIndex = 14
		'
		'txtLost
		'
		Me.txtLost.Location = New System.Drawing.Point(49, 46)
		Me.txtLost.Name = "txtLost"
		Me.txtLost.ReadOnly = True
		Me.txtLost.Size = New System.Drawing.Size(56, 20)
		Me.txtLost.TabIndex = 13
		'
		'txtWon
		'
		Me.txtWon.Location = New System.Drawing.Point(49, 19)
		Me.txtWon.Name = "txtWon"
		Me.txtWon.ReadOnly = True
		Me.txtWon.Size = New System.Drawing.Size(56, 20)
		Me.txtWon.TabIndex = 12
		'
		'lblTied
		'
		Me.lblTied.AutoSize = True
		Me.lblTied.Location = New System.Drawing.Point(12, 79)
		Me.lblTied.Name = "lblTied"
		Me.lblTied.Size = New System.Drawing.Size(31, 13)
		Me.lblTied.TabIndex = 9
		Me.lblTied.Text = "Tied:"
		'
		'lblLost
		'
		Me.lblLost.AutoSize = True
		Me.lblLost.Location = New System.Drawing.Point(12, 53)
		Me.lblLost.Name = "lblLost"
		Me.lblLost.Size = New System.Drawing.Size(30, 13)
		Me.lblLost.TabIndex = 8
		Me.lblLost.Text = "Lost:"
		'
		'lblWon
		'
		Me.lblWon.AutoSize = True
		Me.lblWon.Location = New System.Drawing.Point(9, 26)
		Me.lblWon.Name = "lblWon"
		Me.lblWon.Size = New System.Drawing.Size(33, 13)
		Me.lblWon.TabIndex = 7
		Me.lblWon.Text = "Won:"
		'
		'lblTeam
		'
		Me.lblTeam.AutoSize = True
		Me.lblTeam.Location = New System.Drawing.Point(21, 23)
		Me.lblTeam.Name = "lblTeam"
		Me.lblTeam.Size = New System.Drawing.Size(37, 13)
		Me.lblTeam.TabIndex = 26
		Me.lblTeam.Text = "Team:"
		'
		'lblSeasons
		'
		Me.lblSeasons.AutoSize = True
		Me.lblSeasons.Location = New System.Drawing.Point(12, 42)
		Me.lblSeasons.Name = "lblSeasons"
		Me.lblSeasons.Size = New System.Drawing.Size(51, 13)
		Me.lblSeasons.TabIndex = 27
		Me.lblSeasons.Text = "Seasons:"
		'
		'txtAvgPointsAgainst
		'
		Me.txtAvgPointsAgainst.Location = New System.Drawing.Point(90, 41)
		Me.txtAvgPointsAgainst.Name = "txtAvgPointsAgainst"
		Me.txtAvgPointsAgainst.ReadOnly = True
		Me.txtAvgPointsAgainst.Size = New System.Drawing.Size(62, 20)
		Me.txtAvgPointsAgainst.TabIndex = 28
		'
		'txtAvgPointsFor
		'
		Me.txtAvgPointsFor.Location = New System.Drawing.Point(90, 14)
		Me.txtAvgPointsFor.Name = "txtAvgPointsFor"
		Me.txtAvgPointsFor.ReadOnly = True
		Me.txtAvgPointsFor.Size = New System.Drawing.Size(62, 20)
		Me.txtAvgPointsFor.TabIndex = 29
		'
		'grpAverages
		'
		Me.grpAverages.Controls.Add(Me.lblAvgPointsAgainst)
		Me.grpAverages.Controls.Add(Me.lblAvgPointsFor)
		Me.grpAverages.Controls.Add(Me.txtAvgPointsFor)
		Me.grpAverages.Controls.Add(Me.txtAvgPointsAgainst)
		Me.grpAverages.Location = New System.Drawing.Point(345, 87)
		Me.grpAverages.Name = "grpAverages"
		Me.grpAverages.Size = New System.Drawing.Size(164, 72)
		Me.grpAverages.TabIndex = 30
		Me.grpAverages.TabStop = False
		Me.grpAverages.Text = "Averages"
		'
		'lblAvgPointsAgainst
		'
		Me.lblAvgPointsAgainst.AutoSize = True
		Me.lblAvgPointsAgainst.Location = New System.Drawing.Point(9, 48)
		Me.lblAvgPointsAgainst.Name = "lblAvgPointsAgainst"
		Me.lblAvgPointsAgainst.Size = New System.Drawing.Size(77, 13)
		Me.lblAvgPointsAgainst.TabIndex = 31
		Me.lblAvgPointsAgainst.Text = "Points Against:"
		'
		'lblAvgPointsFor
		'
		Me.lblAvgPointsFor.AutoSize = True
		Me.lblAvgPointsFor.Location = New System.Drawing.Point(29, 20)
		Me.lblAvgPointsFor.Name = "lblAvgPointsFor"
		Me.lblAvgPointsFor.Size = New System.Drawing.Size(57, 13)
		Me.lblAvgPointsFor.TabIndex = 30
		Me.lblAvgPointsFor.Text = "Points For:"
		'
		'lblTotalGames
		'
		Me.lblTotalGames.AutoSize = True
		Me.lblTotalGames.Location = New System.Drawing.Point(205, 135)
		Me.lblTotalGames.Name = "lblTotalGames"
		Me.lblTotalGames.Size = New System.Drawing.Size(43, 13)
		Me.lblTotalGames.TabIndex = 31
		Me.lblTotalGames.Text = "Games:"
		'
		'txtTotalGames
		'
		Me.txtTotalGames.Location = New System.Drawing.Point(254, 128)
		Me.txtTotalGames.Name = "txtTotalGames"
		Me.txtTotalGames.ReadOnly = True
		Me.txtTotalGames.Size = New System.Drawing.Size(56, 20)
		Me.txtTotalGames.TabIndex = 32
		'
		'lblGameResults
		'
		Me.lblGameResults.AutoSize = True
		Me.lblGameResults.Location = New System.Drawing.Point(518, 15)
		Me.lblGameResults.Name = "lblGameResults"
		Me.lblGameResults.Size = New System.Drawing.Size(90, 13)
		Me.lblGameResults.TabIndex = 36
		Me.lblGameResults.Text = "Game Comments:"
		'
		'txtGameResults
		'
		Me.txtGameResults.Location = New System.Drawing.Point(521, 30)
		Me.txtGameResults.Multiline = True
		Me.txtGameResults.Name = "txtGameResults"
		Me.txtGameResults.ReadOnly = True
		Me.txtGameResults.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.txtGameResults.Size = New System.Drawing.Size(220, 129)
		Me.txtGameResults.TabIndex = 35
		'
		'Game_ID
		'
		Me.Game_ID.HeaderText = "Game_ID"
		Me.Game_ID.Name = "Game_ID"
		Me.Game_ID.ReadOnly = True
		Me.Game_ID.Visible = False
		'
		'Season_ID
		'
		Me.Season_ID.HeaderText = "Season_ID"
		Me.Season_ID.Name = "Season_ID"
		Me.Season_ID.ReadOnly = True
		Me.Season_ID.Visible = False
		'
		'Game_Number
		'
		Me.Game_Number.HeaderText = "Game"
		Me.Game_Number.Name = "Game_Number"
		Me.Game_Number.ReadOnly = True
		Me.Game_Number.Width = 50
		'
		'Game_Date
		'
		Me.Game_Date.HeaderText = "Date"
		Me.Game_Date.Name = "Game_Date"
		Me.Game_Date.ReadOnly = True
		'
		'Played_Against
		'
		Me.Played_Against.HeaderText = "Opponent"
		Me.Played_Against.Name = "Played_Against"
		Me.Played_Against.ReadOnly = True
		Me.Played_Against.Width = 150
		'
		'Our_Score
		'
		Me.Our_Score.HeaderText = "Us"
		Me.Our_Score.Name = "Our_Score"
		Me.Our_Score.ReadOnly = True
		Me.Our_Score.Width = 75
		'
		'Their_Score
		'
		Me.Their_Score.HeaderText = "Them"
		Me.Their_Score.Name = "Their_Score"
		Me.Their_Score.ReadOnly = True
		Me.Their_Score.Width = 75
		'
		'Game_Results
		'
		Me.Game_Results.HeaderText = "Comments"
		Me.Game_Results.Name = "Game_Results"
		Me.Game_Results.ReadOnly = True
		Me.Game_Results.Width = 275
		'
		'frmMultiSeasonGamesRpt
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(764, 525)
		Me.Controls.Add(Me.lblGameResults)
		Me.Controls.Add(Me.txtGameResults)
		Me.Controls.Add(Me.txtTotalGames)
		Me.Controls.Add(Me.lblTotalGames)
		Me.Controls.Add(Me.grpAverages)
		Me.Controls.Add(Me.lblSeasons)
		Me.Controls.Add(Me.lblTeam)
		Me.Controls.Add(Me.grpPoints)
		Me.Controls.Add(Me.grpGameResults)
		Me.Controls.Add(Me.dgvGames)
		Me.Controls.Add(Me.cmdCreateRpt)
		Me.Controls.Add(Me.cbTeams)
		Me.Controls.Add(Me.lstSeasons)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "frmMultiSeasonGamesRpt"
		Me.Text = "Multi-Season Games"
		CType(Me.dgvGames, System.ComponentModel.ISupportInitialize).EndInit()
		Me.grpPoints.ResumeLayout(False)
		Me.grpPoints.PerformLayout()
		Me.grpGameResults.ResumeLayout(False)
		Me.grpGameResults.PerformLayout()
		Me.grpAverages.ResumeLayout(False)
		Me.grpAverages.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents lstSeasons As System.Windows.Forms.ListBox
	Friend WithEvents cbTeams As System.Windows.Forms.ComboBox
	Friend WithEvents cmdCreateRpt As System.Windows.Forms.Button
	Friend WithEvents dgvGames As System.Windows.Forms.DataGridView
	Friend WithEvents grpPoints As System.Windows.Forms.GroupBox
	Friend WithEvents txtPointsAgainst As System.Windows.Forms.TextBox
	Friend WithEvents txtPointsFor As System.Windows.Forms.TextBox
	Friend WithEvents lblPointsAgainst As System.Windows.Forms.Label
	Friend WithEvents lblPointsFor As System.Windows.Forms.Label
	Friend WithEvents grpGameResults As System.Windows.Forms.GroupBox
	Friend WithEvents txtTied As System.Windows.Forms.TextBox
	Friend WithEvents txtLost As System.Windows.Forms.TextBox
	Friend WithEvents txtWon As System.Windows.Forms.TextBox
	Friend WithEvents lblTied As System.Windows.Forms.Label
	Friend WithEvents lblLost As System.Windows.Forms.Label
	Friend WithEvents lblWon As System.Windows.Forms.Label
	Friend WithEvents lblTeam As System.Windows.Forms.Label
	Friend WithEvents lblSeasons As System.Windows.Forms.Label
	Friend WithEvents grpAverages As System.Windows.Forms.GroupBox
	Friend WithEvents txtAvgPointsAgainst As System.Windows.Forms.TextBox
	Friend WithEvents txtAvgPointsFor As System.Windows.Forms.TextBox
	Friend WithEvents lblAvgPointsAgainst As System.Windows.Forms.Label
	Friend WithEvents lblAvgPointsFor As System.Windows.Forms.Label
	Friend WithEvents lblTotalGames As System.Windows.Forms.Label
	Friend WithEvents txtTotalGames As System.Windows.Forms.TextBox
	Friend WithEvents lblGameResults As System.Windows.Forms.Label
	Friend WithEvents txtGameResults As System.Windows.Forms.TextBox
	Friend WithEvents Game_ID As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Season_ID As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Game_Number As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Game_Date As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Played_Against As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Our_Score As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Their_Score As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Game_Results As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
