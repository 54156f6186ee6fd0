<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdSeasons = New System.Windows.Forms.Button
        Me.cmdTeams = New System.Windows.Forms.Button
        Me.cbSeasons = New System.Windows.Forms.ComboBox
        Me.cbTeams = New System.Windows.Forms.ComboBox
        Me.cmdPlayers = New System.Windows.Forms.Button
        Me.cmdSchemes = New System.Windows.Forms.Button
        Me.cmdNewGame = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cmdImportGame = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.dgvGames = New System.Windows.Forms.DataGridView
        Me.Game_ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Season_ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Game_Number = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Game_Date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Played_Against = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Our_Score = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Their_Score = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmdLineups = New System.Windows.Forms.DataGridViewButtonColumn
        Me.cmdResults = New System.Windows.Forms.DataGridViewButtonColumn
        Me.grpGameResults = New System.Windows.Forms.GroupBox
        Me.txtTied = New System.Windows.Forms.TextBox
        Me.txtLost = New System.Windows.Forms.TextBox
        Me.txtWon = New System.Windows.Forms.TextBox
        Me.lblTied = New System.Windows.Forms.Label
        Me.lblLost = New System.Windows.Forms.Label
        Me.lblWon = New System.Windows.Forms.Label
        Me.grpPoints = New System.Windows.Forms.GroupBox
        Me.txtPointsAgainst = New System.Windows.Forms.TextBox
        Me.txtPointsFor = New System.Windows.Forms.TextBox
        Me.lblPointsAgainst = New System.Windows.Forms.Label
        Me.lblPointsFor = New System.Windows.Forms.Label
        Me.pnlTotals = New System.Windows.Forms.Panel
        Me.tabctrlOpponentTotals = New System.Windows.Forms.TabControl
        Me.tabpgOppTotals = New System.Windows.Forms.TabPage
        Me.dgvOppTotals = New System.Windows.Forms.DataGridView
        Me.tabpgOppAvgs = New System.Windows.Forms.TabPage
        Me.dgvOppAvgs = New System.Windows.Forms.DataGridView
        Me.tabctrlPlayerTotals = New System.Windows.Forms.TabControl
        Me.tabpgPlayerTotals = New System.Windows.Forms.TabPage
        Me.dgvPlayerTotals = New System.Windows.Forms.DataGridView
        Me.tabpgPlayerAvgs = New System.Windows.Forms.TabPage
        Me.dgvPlayerAvgs = New System.Windows.Forms.DataGridView
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.dgvPlans = New System.Windows.Forms.DataGridView
        Me.Plan_ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Practice_Date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Short_Description = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmdEdit = New System.Windows.Forms.DataGridViewButtonColumn
        Me.cmdPractices = New System.Windows.Forms.Button
        Me.lblToDo = New System.Windows.Forms.Label
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ScorekeeperToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditStatTypesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BackupRestoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TeamsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SeasonsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PlayersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SchemesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditAllPlayersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopySeasonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SeasonPositionCountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MultiSeasonGamesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PlayerStatsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HowDoIToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutBBallLineupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HtmlReportsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel1.SuspendLayout()
        CType(Me.dgvGames, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGameResults.SuspendLayout()
        Me.grpPoints.SuspendLayout()
        Me.pnlTotals.SuspendLayout()
        Me.tabctrlOpponentTotals.SuspendLayout()
        Me.tabpgOppTotals.SuspendLayout()
        CType(Me.dgvOppTotals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpgOppAvgs.SuspendLayout()
        CType(Me.dgvOppAvgs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabctrlPlayerTotals.SuspendLayout()
        Me.tabpgPlayerTotals.SuspendLayout()
        CType(Me.dgvPlayerTotals, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabpgPlayerAvgs.SuspendLayout()
        CType(Me.dgvPlayerAvgs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.dgvPlans, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Seasons:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Teams:"
        '
        'cmdSeasons
        '
        Me.cmdSeasons.Location = New System.Drawing.Point(189, 63)
        Me.cmdSeasons.Name = "cmdSeasons"
        Me.cmdSeasons.Size = New System.Drawing.Size(101, 23)
        Me.cmdSeasons.TabIndex = 13
        Me.cmdSeasons.Text = "Add/Edit Seasons"
        Me.cmdSeasons.UseVisualStyleBackColor = True
        '
        'cmdTeams
        '
        Me.cmdTeams.Location = New System.Drawing.Point(189, 32)
        Me.cmdTeams.Name = "cmdTeams"
        Me.cmdTeams.Size = New System.Drawing.Size(101, 23)
        Me.cmdTeams.TabIndex = 12
        Me.cmdTeams.Text = "Add/Edit Teams"
        Me.cmdTeams.UseVisualStyleBackColor = True
        '
        'cbSeasons
        '
        Me.cbSeasons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSeasons.FormattingEnabled = True
        Me.cbSeasons.Location = New System.Drawing.Point(62, 64)
        Me.cbSeasons.Name = "cbSeasons"
        Me.cbSeasons.Size = New System.Drawing.Size(121, 21)
        Me.cbSeasons.TabIndex = 11
        '
        'cbTeams
        '
        Me.cbTeams.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTeams.FormattingEnabled = True
        Me.cbTeams.Location = New System.Drawing.Point(62, 33)
        Me.cbTeams.Name = "cbTeams"
        Me.cbTeams.Size = New System.Drawing.Size(121, 21)
        Me.cbTeams.TabIndex = 10
        '
        'cmdPlayers
        '
        Me.cmdPlayers.Location = New System.Drawing.Point(325, 31)
        Me.cmdPlayers.Name = "cmdPlayers"
        Me.cmdPlayers.Size = New System.Drawing.Size(75, 23)
        Me.cmdPlayers.TabIndex = 16
        Me.cmdPlayers.Text = "Players"
        Me.cmdPlayers.UseVisualStyleBackColor = True
        '
        'cmdSchemes
        '
        Me.cmdSchemes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSchemes.Location = New System.Drawing.Point(325, 64)
        Me.cmdSchemes.Name = "cmdSchemes"
        Me.cmdSchemes.Size = New System.Drawing.Size(75, 23)
        Me.cmdSchemes.TabIndex = 17
        Me.cmdSchemes.Text = "Formations"
        Me.cmdSchemes.UseVisualStyleBackColor = True
        '
        'cmdNewGame
        '
        Me.cmdNewGame.Location = New System.Drawing.Point(360, 6)
        Me.cmdNewGame.Name = "cmdNewGame"
        Me.cmdNewGame.Size = New System.Drawing.Size(75, 23)
        Me.cmdNewGame.TabIndex = 18
        Me.cmdNewGame.Text = "New Game"
        Me.cmdNewGame.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.cmdImportGame)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cmdNewGame)
        Me.Panel1.Controls.Add(Me.dgvGames)
        Me.Panel1.Location = New System.Drawing.Point(558, 27)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(445, 292)
        Me.Panel1.TabIndex = 19
        '
        'cmdImportGame
        '
        Me.cmdImportGame.Location = New System.Drawing.Point(279, 6)
        Me.cmdImportGame.Name = "cmdImportGame"
        Me.cmdImportGame.Size = New System.Drawing.Size(75, 23)
        Me.cmdImportGame.TabIndex = 26
        Me.cmdImportGame.Text = "Import Game"
        Me.cmdImportGame.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 17)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Games"
        '
        'dgvGames
        '
        Me.dgvGames.AllowUserToAddRows = False
        Me.dgvGames.AllowUserToDeleteRows = False
        Me.dgvGames.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvGames.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvGames.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgvGames.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvGames.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Game_ID, Me.Season_ID, Me.Game_Number, Me.Game_Date, Me.Played_Against, Me.Our_Score, Me.Their_Score, Me.cmdLineups, Me.cmdResults})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvGames.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvGames.Location = New System.Drawing.Point(6, 34)
        Me.dgvGames.Name = "dgvGames"
        Me.dgvGames.ReadOnly = True
        Me.dgvGames.RowHeadersWidth = 18
        Me.dgvGames.Size = New System.Drawing.Size(432, 250)
        Me.dgvGames.TabIndex = 3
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
        Me.Game_Number.Width = 40
        '
        'Game_Date
        '
        Me.Game_Date.HeaderText = "Date"
        Me.Game_Date.Name = "Game_Date"
        Me.Game_Date.ReadOnly = True
        Me.Game_Date.Width = 85
        '
        'Played_Against
        '
        Me.Played_Against.HeaderText = "Opponent"
        Me.Played_Against.Name = "Played_Against"
        Me.Played_Against.ReadOnly = True
        Me.Played_Against.Width = 85
        '
        'Our_Score
        '
        Me.Our_Score.HeaderText = "Us"
        Me.Our_Score.Name = "Our_Score"
        Me.Our_Score.ReadOnly = True
        Me.Our_Score.Width = 40
        '
        'Their_Score
        '
        Me.Their_Score.HeaderText = "Them"
        Me.Their_Score.Name = "Their_Score"
        Me.Their_Score.ReadOnly = True
        Me.Their_Score.Width = 40
        '
        'cmdLineups
        '
        Me.cmdLineups.HeaderText = "Lineups"
        Me.cmdLineups.Name = "cmdLineups"
        Me.cmdLineups.ReadOnly = True
        Me.cmdLineups.Text = "Lineups"
        Me.cmdLineups.Width = 49
        '
        'cmdResults
        '
        Me.cmdResults.HeaderText = "Results"
        Me.cmdResults.Name = "cmdResults"
        Me.cmdResults.ReadOnly = True
        Me.cmdResults.Width = 49
        '
        'grpGameResults
        '
        Me.grpGameResults.Controls.Add(Me.txtTied)
        Me.grpGameResults.Controls.Add(Me.txtLost)
        Me.grpGameResults.Controls.Add(Me.txtWon)
        Me.grpGameResults.Controls.Add(Me.lblTied)
        Me.grpGameResults.Controls.Add(Me.lblLost)
        Me.grpGameResults.Controls.Add(Me.lblWon)
        Me.grpGameResults.Location = New System.Drawing.Point(413, 134)
        Me.grpGameResults.Name = "grpGameResults"
        Me.grpGameResults.Size = New System.Drawing.Size(120, 100)
        Me.grpGameResults.TabIndex = 23
        Me.grpGameResults.TabStop = False
        Me.grpGameResults.Text = "Game Results"
        '
        'txtTied
        '
        Me.txtTied.Location = New System.Drawing.Point(49, 67)
        Me.txtTied.Name = "txtTied"
        Me.txtTied.ReadOnly = True
        Me.txtTied.Size = New System.Drawing.Size(56, 20)
        Me.txtTied.TabIndex = 14
        '
        'txtLost
        '
        Me.txtLost.Location = New System.Drawing.Point(49, 43)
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
        Me.lblTied.Location = New System.Drawing.Point(12, 74)
        Me.lblTied.Name = "lblTied"
        Me.lblTied.Size = New System.Drawing.Size(31, 13)
        Me.lblTied.TabIndex = 9
        Me.lblTied.Text = "Tied:"
        '
        'lblLost
        '
        Me.lblLost.AutoSize = True
        Me.lblLost.Location = New System.Drawing.Point(13, 50)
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
        'grpPoints
        '
        Me.grpPoints.Controls.Add(Me.txtPointsAgainst)
        Me.grpPoints.Controls.Add(Me.txtPointsFor)
        Me.grpPoints.Controls.Add(Me.lblPointsAgainst)
        Me.grpPoints.Controls.Add(Me.lblPointsFor)
        Me.grpPoints.Location = New System.Drawing.Point(413, 240)
        Me.grpPoints.Name = "grpPoints"
        Me.grpPoints.Size = New System.Drawing.Size(120, 77)
        Me.grpPoints.TabIndex = 24
        Me.grpPoints.TabStop = False
        Me.grpPoints.Text = "Point Averages"
        '
        'txtPointsAgainst
        '
        Me.txtPointsAgainst.Location = New System.Drawing.Point(49, 51)
        Me.txtPointsAgainst.Name = "txtPointsAgainst"
        Me.txtPointsAgainst.ReadOnly = True
        Me.txtPointsAgainst.Size = New System.Drawing.Size(56, 20)
        Me.txtPointsAgainst.TabIndex = 16
        '
        'txtPointsFor
        '
        Me.txtPointsFor.Location = New System.Drawing.Point(49, 24)
        Me.txtPointsFor.Name = "txtPointsFor"
        Me.txtPointsFor.ReadOnly = True
        Me.txtPointsFor.Size = New System.Drawing.Size(56, 20)
        Me.txtPointsFor.TabIndex = 15
        '
        'lblPointsAgainst
        '
        Me.lblPointsAgainst.AutoSize = True
        Me.lblPointsAgainst.Location = New System.Drawing.Point(6, 58)
        Me.lblPointsAgainst.Name = "lblPointsAgainst"
        Me.lblPointsAgainst.Size = New System.Drawing.Size(37, 13)
        Me.lblPointsAgainst.TabIndex = 11
        Me.lblPointsAgainst.Text = "Them:"
        '
        'lblPointsFor
        '
        Me.lblPointsFor.AutoSize = True
        Me.lblPointsFor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPointsFor.Location = New System.Drawing.Point(16, 31)
        Me.lblPointsFor.Name = "lblPointsFor"
        Me.lblPointsFor.Size = New System.Drawing.Size(23, 13)
        Me.lblPointsFor.TabIndex = 10
        Me.lblPointsFor.Text = "Us:"
        '
        'pnlTotals
        '
        Me.pnlTotals.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTotals.Controls.Add(Me.tabctrlOpponentTotals)
        Me.pnlTotals.Controls.Add(Me.tabctrlPlayerTotals)
        Me.pnlTotals.Location = New System.Drawing.Point(8, 329)
        Me.pnlTotals.Name = "pnlTotals"
        Me.pnlTotals.Size = New System.Drawing.Size(997, 375)
        Me.pnlTotals.TabIndex = 25
        '
        'tabctrlOpponentTotals
        '
        Me.tabctrlOpponentTotals.Controls.Add(Me.tabpgOppTotals)
        Me.tabctrlOpponentTotals.Controls.Add(Me.tabpgOppAvgs)
        Me.tabctrlOpponentTotals.Location = New System.Drawing.Point(3, 270)
        Me.tabctrlOpponentTotals.Name = "tabctrlOpponentTotals"
        Me.tabctrlOpponentTotals.SelectedIndex = 0
        Me.tabctrlOpponentTotals.Size = New System.Drawing.Size(970, 95)
        Me.tabctrlOpponentTotals.TabIndex = 20
        '
        'tabpgOppTotals
        '
        Me.tabpgOppTotals.Controls.Add(Me.dgvOppTotals)
        Me.tabpgOppTotals.Location = New System.Drawing.Point(4, 22)
        Me.tabpgOppTotals.Name = "tabpgOppTotals"
        Me.tabpgOppTotals.Padding = New System.Windows.Forms.Padding(3)
        Me.tabpgOppTotals.Size = New System.Drawing.Size(962, 69)
        Me.tabpgOppTotals.TabIndex = 0
        Me.tabpgOppTotals.Text = "Totals"
        Me.tabpgOppTotals.UseVisualStyleBackColor = True
        '
        'dgvOppTotals
        '
        Me.dgvOppTotals.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOppTotals.Location = New System.Drawing.Point(7, 7)
        Me.dgvOppTotals.Name = "dgvOppTotals"
        Me.dgvOppTotals.Size = New System.Drawing.Size(464, 43)
        Me.dgvOppTotals.TabIndex = 0
        '
        'tabpgOppAvgs
        '
        Me.tabpgOppAvgs.Controls.Add(Me.dgvOppAvgs)
        Me.tabpgOppAvgs.Location = New System.Drawing.Point(4, 22)
        Me.tabpgOppAvgs.Name = "tabpgOppAvgs"
        Me.tabpgOppAvgs.Padding = New System.Windows.Forms.Padding(3)
        Me.tabpgOppAvgs.Size = New System.Drawing.Size(962, 69)
        Me.tabpgOppAvgs.TabIndex = 1
        Me.tabpgOppAvgs.Text = "Averages"
        Me.tabpgOppAvgs.UseVisualStyleBackColor = True
        '
        'dgvOppAvgs
        '
        Me.dgvOppAvgs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvOppAvgs.Location = New System.Drawing.Point(7, 7)
        Me.dgvOppAvgs.Name = "dgvOppAvgs"
        Me.dgvOppAvgs.Size = New System.Drawing.Size(464, 276)
        Me.dgvOppAvgs.TabIndex = 0
        '
        'tabctrlPlayerTotals
        '
        Me.tabctrlPlayerTotals.Controls.Add(Me.tabpgPlayerTotals)
        Me.tabctrlPlayerTotals.Controls.Add(Me.tabpgPlayerAvgs)
        Me.tabctrlPlayerTotals.Location = New System.Drawing.Point(3, 9)
        Me.tabctrlPlayerTotals.Name = "tabctrlPlayerTotals"
        Me.tabctrlPlayerTotals.SelectedIndex = 0
        Me.tabctrlPlayerTotals.Size = New System.Drawing.Size(970, 255)
        Me.tabctrlPlayerTotals.TabIndex = 13
        '
        'tabpgPlayerTotals
        '
        Me.tabpgPlayerTotals.Controls.Add(Me.dgvPlayerTotals)
        Me.tabpgPlayerTotals.Location = New System.Drawing.Point(4, 22)
        Me.tabpgPlayerTotals.Name = "tabpgPlayerTotals"
        Me.tabpgPlayerTotals.Padding = New System.Windows.Forms.Padding(3)
        Me.tabpgPlayerTotals.Size = New System.Drawing.Size(962, 229)
        Me.tabpgPlayerTotals.TabIndex = 0
        Me.tabpgPlayerTotals.Text = "Totals"
        Me.tabpgPlayerTotals.UseVisualStyleBackColor = True
        '
        'dgvPlayerTotals
        '
        Me.dgvPlayerTotals.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPlayerTotals.Location = New System.Drawing.Point(6, 6)
        Me.dgvPlayerTotals.Name = "dgvPlayerTotals"
        Me.dgvPlayerTotals.Size = New System.Drawing.Size(465, 123)
        Me.dgvPlayerTotals.TabIndex = 0
        '
        'tabpgPlayerAvgs
        '
        Me.tabpgPlayerAvgs.Controls.Add(Me.dgvPlayerAvgs)
        Me.tabpgPlayerAvgs.Location = New System.Drawing.Point(4, 22)
        Me.tabpgPlayerAvgs.Name = "tabpgPlayerAvgs"
        Me.tabpgPlayerAvgs.Padding = New System.Windows.Forms.Padding(3)
        Me.tabpgPlayerAvgs.Size = New System.Drawing.Size(962, 229)
        Me.tabpgPlayerAvgs.TabIndex = 1
        Me.tabpgPlayerAvgs.Text = "Averages"
        Me.tabpgPlayerAvgs.UseVisualStyleBackColor = True
        '
        'dgvPlayerAvgs
        '
        Me.dgvPlayerAvgs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPlayerAvgs.Location = New System.Drawing.Point(7, 7)
        Me.dgvPlayerAvgs.Name = "dgvPlayerAvgs"
        Me.dgvPlayerAvgs.Size = New System.Drawing.Size(464, 196)
        Me.dgvPlayerAvgs.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.dgvPlans)
        Me.Panel2.Controls.Add(Me.cmdPractices)
        Me.Panel2.Location = New System.Drawing.Point(8, 99)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(392, 220)
        Me.Panel2.TabIndex = 27
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 17)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Practices"
        '
        'dgvPlans
        '
        Me.dgvPlans.AllowUserToAddRows = False
        Me.dgvPlans.AllowUserToDeleteRows = False
        Me.dgvPlans.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvPlans.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvPlans.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPlans.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Plan_ID, Me.Practice_Date, Me.Short_Description, Me.cmdEdit})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPlans.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvPlans.Location = New System.Drawing.Point(3, 32)
        Me.dgvPlans.Name = "dgvPlans"
        Me.dgvPlans.RowHeadersVisible = False
        Me.dgvPlans.Size = New System.Drawing.Size(378, 177)
        Me.dgvPlans.TabIndex = 3
        '
        'Plan_ID
        '
        Me.Plan_ID.HeaderText = "Plan_ID"
        Me.Plan_ID.Name = "Plan_ID"
        Me.Plan_ID.Visible = False
        Me.Plan_ID.Width = 75
        '
        'Practice_Date
        '
        Me.Practice_Date.HeaderText = "Date"
        Me.Practice_Date.MinimumWidth = 75
        Me.Practice_Date.Name = "Practice_Date"
        Me.Practice_Date.ReadOnly = True
        Me.Practice_Date.Width = 85
        '
        'Short_Description
        '
        Me.Short_Description.HeaderText = "Description"
        Me.Short_Description.MinimumWidth = 100
        Me.Short_Description.Name = "Short_Description"
        Me.Short_Description.ReadOnly = True
        Me.Short_Description.Width = 192
        '
        'cmdEdit
        '
        Me.cmdEdit.HeaderText = "Edit"
        Me.cmdEdit.MinimumWidth = 75
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.ReadOnly = True
        Me.cmdEdit.Width = 75
        '
        'cmdPractices
        '
        Me.cmdPractices.Location = New System.Drawing.Point(279, 6)
        Me.cmdPractices.Name = "cmdPractices"
        Me.cmdPractices.Size = New System.Drawing.Size(102, 23)
        Me.cmdPractices.TabIndex = 18
        Me.cmdPractices.Text = "New Practice"
        Me.cmdPractices.UseVisualStyleBackColor = True
        '
        'lblToDo
        '
        Me.lblToDo.AutoSize = True
        Me.lblToDo.BackColor = System.Drawing.Color.Yellow
        Me.lblToDo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblToDo.ForeColor = System.Drawing.Color.DarkRed
        Me.lblToDo.Location = New System.Drawing.Point(415, 33)
        Me.lblToDo.Name = "lblToDo"
        Me.lblToDo.Size = New System.Drawing.Size(42, 15)
        Me.lblToDo.TabIndex = 32
        Me.lblToDo.Text = "To Do:"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolsToolStripMenuItem, Me.SetupToolStripMenuItem, Me.ReportsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1012, 24)
        Me.MenuStrip1.TabIndex = 33
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ScorekeeperToolStripMenuItem, Me.EditStatTypesToolStripMenuItem, Me.BackupRestoreToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'ScorekeeperToolStripMenuItem
        '
        Me.ScorekeeperToolStripMenuItem.Name = "ScorekeeperToolStripMenuItem"
        Me.ScorekeeperToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.ScorekeeperToolStripMenuItem.Text = "Scorekeeper..."
        '
        'EditStatTypesToolStripMenuItem
        '
        Me.EditStatTypesToolStripMenuItem.Name = "EditStatTypesToolStripMenuItem"
        Me.EditStatTypesToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.EditStatTypesToolStripMenuItem.Text = "Edit Stat Types..."
        '
        'BackupRestoreToolStripMenuItem
        '
        Me.BackupRestoreToolStripMenuItem.Name = "BackupRestoreToolStripMenuItem"
        Me.BackupRestoreToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.BackupRestoreToolStripMenuItem.Text = "Backup / Restore..."
        '
        'SetupToolStripMenuItem
        '
        Me.SetupToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TeamsToolStripMenuItem, Me.SeasonsToolStripMenuItem, Me.PlayersToolStripMenuItem, Me.SchemesToolStripMenuItem, Me.EditAllPlayersToolStripMenuItem, Me.CopySeasonToolStripMenuItem})
        Me.SetupToolStripMenuItem.Name = "SetupToolStripMenuItem"
        Me.SetupToolStripMenuItem.Size = New System.Drawing.Size(49, 20)
        Me.SetupToolStripMenuItem.Text = "Setup"
        '
        'TeamsToolStripMenuItem
        '
        Me.TeamsToolStripMenuItem.Name = "TeamsToolStripMenuItem"
        Me.TeamsToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.TeamsToolStripMenuItem.Text = "Teams..."
        '
        'SeasonsToolStripMenuItem
        '
        Me.SeasonsToolStripMenuItem.Name = "SeasonsToolStripMenuItem"
        Me.SeasonsToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.SeasonsToolStripMenuItem.Text = "Seasons..."
        '
        'PlayersToolStripMenuItem
        '
        Me.PlayersToolStripMenuItem.Name = "PlayersToolStripMenuItem"
        Me.PlayersToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.PlayersToolStripMenuItem.Text = "Players..."
        '
        'SchemesToolStripMenuItem
        '
        Me.SchemesToolStripMenuItem.Name = "SchemesToolStripMenuItem"
        Me.SchemesToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.SchemesToolStripMenuItem.Text = "Formations..."
        '
        'EditAllPlayersToolStripMenuItem
        '
        Me.EditAllPlayersToolStripMenuItem.Name = "EditAllPlayersToolStripMenuItem"
        Me.EditAllPlayersToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.EditAllPlayersToolStripMenuItem.Text = "Edit All Players..."
        '
        'CopySeasonToolStripMenuItem
        '
        Me.CopySeasonToolStripMenuItem.Name = "CopySeasonToolStripMenuItem"
        Me.CopySeasonToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.CopySeasonToolStripMenuItem.Text = "Copy Season..."
        '
        'ReportsToolStripMenuItem
        '
        Me.ReportsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeasonPositionCountsToolStripMenuItem, Me.MultiSeasonGamesToolStripMenuItem, Me.PlayerStatsToolStripMenuItem, Me.HtmlReportsToolStripMenuItem})
        Me.ReportsToolStripMenuItem.Name = "ReportsToolStripMenuItem"
        Me.ReportsToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.ReportsToolStripMenuItem.Text = "Reports"
        '
        'SeasonPositionCountsToolStripMenuItem
        '
        Me.SeasonPositionCountsToolStripMenuItem.Name = "SeasonPositionCountsToolStripMenuItem"
        Me.SeasonPositionCountsToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.SeasonPositionCountsToolStripMenuItem.Text = "Season Position Counts..."
        '
        'MultiSeasonGamesToolStripMenuItem
        '
        Me.MultiSeasonGamesToolStripMenuItem.Name = "MultiSeasonGamesToolStripMenuItem"
        Me.MultiSeasonGamesToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.MultiSeasonGamesToolStripMenuItem.Text = "Multi-Season Games..."
        '
        'PlayerStatsToolStripMenuItem
        '
        Me.PlayerStatsToolStripMenuItem.Name = "PlayerStatsToolStripMenuItem"
        Me.PlayerStatsToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.PlayerStatsToolStripMenuItem.Text = "Player Stats..."
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HowDoIToolStripMenuItem, Me.AboutBBallLineupsToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'HowDoIToolStripMenuItem
        '
        Me.HowDoIToolStripMenuItem.Name = "HowDoIToolStripMenuItem"
        Me.HowDoIToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.HowDoIToolStripMenuItem.Text = "How Do I..."
        '
        'AboutBBallLineupsToolStripMenuItem
        '
        Me.AboutBBallLineupsToolStripMenuItem.Name = "AboutBBallLineupsToolStripMenuItem"
        Me.AboutBBallLineupsToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.AboutBBallLineupsToolStripMenuItem.Text = "About Scorekeeper..."
        '
        'HtmlReportsToolStripMenuItem
        '
        Me.HtmlReportsToolStripMenuItem.Name = "HtmlReportsToolStripMenuItem"
        Me.HtmlReportsToolStripMenuItem.Size = New System.Drawing.Size(207, 22)
        Me.HtmlReportsToolStripMenuItem.Text = "Html Reports..."
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1012, 716)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.lblToDo)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnlTotals)
        Me.Controls.Add(Me.grpPoints)
        Me.Controls.Add(Me.grpGameResults)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cmdSchemes)
        Me.Controls.Add(Me.cmdPlayers)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdSeasons)
        Me.Controls.Add(Me.cmdTeams)
        Me.Controls.Add(Me.cbSeasons)
        Me.Controls.Add(Me.cbTeams)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.Text = "Team Manager"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgvGames, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGameResults.ResumeLayout(False)
        Me.grpGameResults.PerformLayout()
        Me.grpPoints.ResumeLayout(False)
        Me.grpPoints.PerformLayout()
        Me.pnlTotals.ResumeLayout(False)
        Me.tabctrlOpponentTotals.ResumeLayout(False)
        Me.tabpgOppTotals.ResumeLayout(False)
        CType(Me.dgvOppTotals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpgOppAvgs.ResumeLayout(False)
        CType(Me.dgvOppAvgs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabctrlPlayerTotals.ResumeLayout(False)
        Me.tabpgPlayerTotals.ResumeLayout(False)
        CType(Me.dgvPlayerTotals, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabpgPlayerAvgs.ResumeLayout(False)
        CType(Me.dgvPlayerAvgs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.dgvPlans, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdSeasons As System.Windows.Forms.Button
    Friend WithEvents cmdTeams As System.Windows.Forms.Button
    Friend WithEvents cbSeasons As System.Windows.Forms.ComboBox
    Friend WithEvents cbTeams As System.Windows.Forms.ComboBox
    Friend WithEvents cmdPlayers As System.Windows.Forms.Button
    Friend WithEvents cmdSchemes As System.Windows.Forms.Button
    Friend WithEvents cmdNewGame As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dgvGames As System.Windows.Forms.DataGridView
    Friend WithEvents Game_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Season_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Game_Number As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Game_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Played_Against As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Our_Score As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Their_Score As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdLineups As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents cmdResults As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents grpGameResults As System.Windows.Forms.GroupBox
    Friend WithEvents txtTied As System.Windows.Forms.TextBox
    Friend WithEvents txtLost As System.Windows.Forms.TextBox
    Friend WithEvents txtWon As System.Windows.Forms.TextBox
    Friend WithEvents lblTied As System.Windows.Forms.Label
    Friend WithEvents lblLost As System.Windows.Forms.Label
    Friend WithEvents lblWon As System.Windows.Forms.Label
    Friend WithEvents grpPoints As System.Windows.Forms.GroupBox
    Friend WithEvents txtPointsAgainst As System.Windows.Forms.TextBox
    Friend WithEvents txtPointsFor As System.Windows.Forms.TextBox
    Friend WithEvents lblPointsAgainst As System.Windows.Forms.Label
    Friend WithEvents lblPointsFor As System.Windows.Forms.Label
    Friend WithEvents pnlTotals As System.Windows.Forms.Panel
    Friend WithEvents tabctrlPlayerTotals As System.Windows.Forms.TabControl
    Friend WithEvents tabctrlOpponentTotals As System.Windows.Forms.TabControl
    Friend WithEvents tabpgPlayerTotals As System.Windows.Forms.TabPage
    Friend WithEvents dgvPlayerTotals As System.Windows.Forms.DataGridView
    Friend WithEvents tabpgPlayerAvgs As System.Windows.Forms.TabPage
    Friend WithEvents tabpgOppTotals As System.Windows.Forms.TabPage
    Friend WithEvents dgvOppTotals As System.Windows.Forms.DataGridView
    Friend WithEvents tabpgOppAvgs As System.Windows.Forms.TabPage
    Friend WithEvents dgvPlayerAvgs As System.Windows.Forms.DataGridView
    Friend WithEvents dgvOppAvgs As System.Windows.Forms.DataGridView
    Friend WithEvents cmdImportGame As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dgvPlans As System.Windows.Forms.DataGridView
    Friend WithEvents cmdPractices As System.Windows.Forms.Button
    Friend WithEvents lblToDo As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupRestoreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TeamsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeasonsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlayersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SchemesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditAllPlayersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopySeasonToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeasonPositionCountsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HowDoIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutBBallLineupsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScorekeeperToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MultiSeasonGamesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlayerStatsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Plan_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Practice_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Short_Description As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdEdit As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents EditStatTypesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HtmlReportsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
