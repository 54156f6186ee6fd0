<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImport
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImport))
    Me.txtXmlFile = New System.Windows.Forms.TextBox
    Me.cmdBrowseXml = New System.Windows.Forms.Button
    Me.cmdImport = New System.Windows.Forms.Button
    Me.dtpickGameDate = New System.Windows.Forms.DateTimePicker
    Me.txtHome = New System.Windows.Forms.TextBox
    Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
    Me.txtVisitor = New System.Windows.Forms.TextBox
    Me.cbTeams = New System.Windows.Forms.ComboBox
    Me.cbSeasons = New System.Windows.Forms.ComboBox
    Me.cbGames = New System.Windows.Forms.ComboBox
    Me.rdoHomeOurTeam = New System.Windows.Forms.RadioButton
    Me.rdoVisOurTeam = New System.Windows.Forms.RadioButton
    Me.rdoNewGame = New System.Windows.Forms.RadioButton
    Me.rdoExistingGame = New System.Windows.Forms.RadioButton
    Me.grpNewOrExisting = New System.Windows.Forms.GroupBox
    Me.lblGames = New System.Windows.Forms.Label
    Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
    Me.TabControl1 = New System.Windows.Forms.TabControl
    Me.tabpgImport = New System.Windows.Forms.TabPage
    Me.lblGameDate = New System.Windows.Forms.Label
    Me.lblVisTeam = New System.Windows.Forms.Label
    Me.lblHomeTeam = New System.Windows.Forms.Label
    Me.lblXmlFile = New System.Windows.Forms.Label
    Me.tabpgExport = New System.Windows.Forms.TabPage
    Me.dgvXmlGames = New System.Windows.Forms.DataGridView
    Me.Game_ID = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.Game_Number = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.Game_Date = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.Played_Against = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.Our_Score = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.Their_Score = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.cmdExport = New System.Windows.Forms.DataGridViewButtonColumn
    Me.lblTeam = New System.Windows.Forms.Label
    Me.lblSeason = New System.Windows.Forms.Label
    Me.grpNewOrExisting.SuspendLayout()
    Me.TabControl1.SuspendLayout()
    Me.tabpgImport.SuspendLayout()
    Me.tabpgExport.SuspendLayout()
    CType(Me.dgvXmlGames, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'txtXmlFile
    '
    Me.txtXmlFile.Location = New System.Drawing.Point(84, 24)
    Me.txtXmlFile.Name = "txtXmlFile"
    Me.txtXmlFile.Size = New System.Drawing.Size(284, 20)
    Me.txtXmlFile.TabIndex = 0
    '
    'cmdBrowseXml
    '
    Me.cmdBrowseXml.Location = New System.Drawing.Point(380, 24)
    Me.cmdBrowseXml.Name = "cmdBrowseXml"
    Me.cmdBrowseXml.Size = New System.Drawing.Size(29, 20)
    Me.cmdBrowseXml.TabIndex = 1
    Me.cmdBrowseXml.Text = "..."
    Me.cmdBrowseXml.UseVisualStyleBackColor = True
    '
    'cmdImport
    '
    Me.cmdImport.Location = New System.Drawing.Point(109, 229)
    Me.cmdImport.Name = "cmdImport"
    Me.cmdImport.Size = New System.Drawing.Size(75, 23)
    Me.cmdImport.TabIndex = 2
    Me.cmdImport.Text = "Import"
    Me.cmdImport.UseVisualStyleBackColor = True
    '
    'dtpickGameDate
    '
    Me.dtpickGameDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.dtpickGameDate.Location = New System.Drawing.Point(84, 109)
    Me.dtpickGameDate.Name = "dtpickGameDate"
    Me.dtpickGameDate.Size = New System.Drawing.Size(93, 20)
    Me.dtpickGameDate.TabIndex = 3
    '
    'txtHome
    '
    Me.txtHome.Location = New System.Drawing.Point(84, 52)
    Me.txtHome.Name = "txtHome"
    Me.txtHome.Size = New System.Drawing.Size(172, 20)
    Me.txtHome.TabIndex = 4
    '
    'OpenFileDialog1
    '
    Me.OpenFileDialog1.FileName = "OpenFileDialog1"
    '
    'txtVisitor
    '
    Me.txtVisitor.Location = New System.Drawing.Point(84, 80)
    Me.txtVisitor.Name = "txtVisitor"
    Me.txtVisitor.Size = New System.Drawing.Size(172, 20)
    Me.txtVisitor.TabIndex = 6
    '
    'cbTeams
    '
    Me.cbTeams.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cbTeams.FormattingEnabled = True
    Me.cbTeams.Location = New System.Drawing.Point(100, 19)
    Me.cbTeams.Name = "cbTeams"
    Me.cbTeams.Size = New System.Drawing.Size(121, 21)
    Me.cbTeams.TabIndex = 7
    '
    'cbSeasons
    '
    Me.cbSeasons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cbSeasons.FormattingEnabled = True
    Me.cbSeasons.Location = New System.Drawing.Point(100, 50)
    Me.cbSeasons.Name = "cbSeasons"
    Me.cbSeasons.Size = New System.Drawing.Size(121, 21)
    Me.cbSeasons.TabIndex = 8
    '
    'cbGames
    '
    Me.cbGames.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cbGames.FormattingEnabled = True
    Me.cbGames.Location = New System.Drawing.Point(67, 41)
    Me.cbGames.Name = "cbGames"
    Me.cbGames.Size = New System.Drawing.Size(197, 21)
    Me.cbGames.TabIndex = 9
    Me.cbGames.Visible = False
    '
    'rdoHomeOurTeam
    '
    Me.rdoHomeOurTeam.AutoSize = True
    Me.rdoHomeOurTeam.Checked = True
    Me.rdoHomeOurTeam.Location = New System.Drawing.Point(262, 55)
    Me.rdoHomeOurTeam.Name = "rdoHomeOurTeam"
    Me.rdoHomeOurTeam.Size = New System.Drawing.Size(103, 17)
    Me.rdoHomeOurTeam.TabIndex = 11
    Me.rdoHomeOurTeam.TabStop = True
    Me.rdoHomeOurTeam.Text = "Our Team Home"
    Me.rdoHomeOurTeam.UseVisualStyleBackColor = True
    '
    'rdoVisOurTeam
    '
    Me.rdoVisOurTeam.AutoSize = True
    Me.rdoVisOurTeam.Location = New System.Drawing.Point(262, 83)
    Me.rdoVisOurTeam.Name = "rdoVisOurTeam"
    Me.rdoVisOurTeam.Size = New System.Drawing.Size(103, 17)
    Me.rdoVisOurTeam.TabIndex = 12
    Me.rdoVisOurTeam.Text = "Our Team Visitor"
    Me.rdoVisOurTeam.UseVisualStyleBackColor = True
    '
    'rdoNewGame
    '
    Me.rdoNewGame.AutoSize = True
    Me.rdoNewGame.Checked = True
    Me.rdoNewGame.Location = New System.Drawing.Point(43, 18)
    Me.rdoNewGame.Name = "rdoNewGame"
    Me.rdoNewGame.Size = New System.Drawing.Size(112, 17)
    Me.rdoNewGame.TabIndex = 13
    Me.rdoNewGame.TabStop = True
    Me.rdoNewGame.Text = "Create New Game"
    Me.rdoNewGame.UseVisualStyleBackColor = True
    '
    'rdoExistingGame
    '
    Me.rdoExistingGame.AutoSize = True
    Me.rdoExistingGame.Location = New System.Drawing.Point(161, 18)
    Me.rdoExistingGame.Name = "rdoExistingGame"
    Me.rdoExistingGame.Size = New System.Drawing.Size(125, 17)
    Me.rdoExistingGame.TabIndex = 14
    Me.rdoExistingGame.TabStop = True
    Me.rdoExistingGame.Text = "Select Existing Game"
    Me.rdoExistingGame.UseVisualStyleBackColor = True
    '
    'grpNewOrExisting
    '
    Me.grpNewOrExisting.Controls.Add(Me.lblGames)
    Me.grpNewOrExisting.Controls.Add(Me.rdoNewGame)
    Me.grpNewOrExisting.Controls.Add(Me.rdoExistingGame)
    Me.grpNewOrExisting.Controls.Add(Me.cbGames)
    Me.grpNewOrExisting.Location = New System.Drawing.Point(17, 144)
    Me.grpNewOrExisting.Name = "grpNewOrExisting"
    Me.grpNewOrExisting.Size = New System.Drawing.Size(324, 68)
    Me.grpNewOrExisting.TabIndex = 15
    Me.grpNewOrExisting.TabStop = False
    Me.grpNewOrExisting.Text = "New Or Existing"
    '
    'lblGames
    '
    Me.lblGames.AutoSize = True
    Me.lblGames.Location = New System.Drawing.Point(23, 49)
    Me.lblGames.Name = "lblGames"
    Me.lblGames.Size = New System.Drawing.Size(38, 13)
    Me.lblGames.TabIndex = 15
    Me.lblGames.Text = "Game:"
    Me.lblGames.Visible = False
    '
    'TabControl1
    '
    Me.TabControl1.Controls.Add(Me.tabpgImport)
    Me.TabControl1.Controls.Add(Me.tabpgExport)
    Me.TabControl1.Location = New System.Drawing.Point(12, 86)
    Me.TabControl1.Name = "TabControl1"
    Me.TabControl1.SelectedIndex = 0
    Me.TabControl1.Size = New System.Drawing.Size(528, 305)
    Me.TabControl1.TabIndex = 17
    '
    'tabpgImport
    '
    Me.tabpgImport.Controls.Add(Me.lblGameDate)
    Me.tabpgImport.Controls.Add(Me.lblVisTeam)
    Me.tabpgImport.Controls.Add(Me.lblHomeTeam)
    Me.tabpgImport.Controls.Add(Me.lblXmlFile)
    Me.tabpgImport.Controls.Add(Me.txtXmlFile)
    Me.tabpgImport.Controls.Add(Me.cmdBrowseXml)
    Me.tabpgImport.Controls.Add(Me.grpNewOrExisting)
    Me.tabpgImport.Controls.Add(Me.cmdImport)
    Me.tabpgImport.Controls.Add(Me.rdoVisOurTeam)
    Me.tabpgImport.Controls.Add(Me.dtpickGameDate)
    Me.tabpgImport.Controls.Add(Me.rdoHomeOurTeam)
    Me.tabpgImport.Controls.Add(Me.txtHome)
    Me.tabpgImport.Controls.Add(Me.txtVisitor)
    Me.tabpgImport.Location = New System.Drawing.Point(4, 22)
    Me.tabpgImport.Name = "tabpgImport"
    Me.tabpgImport.Padding = New System.Windows.Forms.Padding(3)
    Me.tabpgImport.Size = New System.Drawing.Size(520, 279)
    Me.tabpgImport.TabIndex = 0
    Me.tabpgImport.Text = "Import"
    Me.tabpgImport.UseVisualStyleBackColor = True
    '
    'lblGameDate
    '
    Me.lblGameDate.AutoSize = True
    Me.lblGameDate.Location = New System.Drawing.Point(14, 116)
    Me.lblGameDate.Name = "lblGameDate"
    Me.lblGameDate.Size = New System.Drawing.Size(64, 13)
    Me.lblGameDate.TabIndex = 19
    Me.lblGameDate.Text = "Game Date:"
    '
    'lblVisTeam
    '
    Me.lblVisTeam.AutoSize = True
    Me.lblVisTeam.Location = New System.Drawing.Point(40, 87)
    Me.lblVisTeam.Name = "lblVisTeam"
    Me.lblVisTeam.Size = New System.Drawing.Size(38, 13)
    Me.lblVisTeam.TabIndex = 18
    Me.lblVisTeam.Text = "Visitor:"
    '
    'lblHomeTeam
    '
    Me.lblHomeTeam.AutoSize = True
    Me.lblHomeTeam.Location = New System.Drawing.Point(40, 59)
    Me.lblHomeTeam.Name = "lblHomeTeam"
    Me.lblHomeTeam.Size = New System.Drawing.Size(38, 13)
    Me.lblHomeTeam.TabIndex = 17
    Me.lblHomeTeam.Text = "Home:"
    '
    'lblXmlFile
    '
    Me.lblXmlFile.AutoSize = True
    Me.lblXmlFile.Location = New System.Drawing.Point(21, 31)
    Me.lblXmlFile.Name = "lblXmlFile"
    Me.lblXmlFile.Size = New System.Drawing.Size(57, 13)
    Me.lblXmlFile.TabIndex = 16
    Me.lblXmlFile.Text = "Game File:"
    '
    'tabpgExport
    '
    Me.tabpgExport.Controls.Add(Me.dgvXmlGames)
    Me.tabpgExport.Location = New System.Drawing.Point(4, 22)
    Me.tabpgExport.Name = "tabpgExport"
    Me.tabpgExport.Padding = New System.Windows.Forms.Padding(3)
    Me.tabpgExport.Size = New System.Drawing.Size(520, 279)
    Me.tabpgExport.TabIndex = 1
    Me.tabpgExport.Text = "Export"
    Me.tabpgExport.UseVisualStyleBackColor = True
    '
    'dgvXmlGames
    '
    Me.dgvXmlGames.AllowUserToAddRows = False
    Me.dgvXmlGames.AllowUserToDeleteRows = False
    Me.dgvXmlGames.ColumnHeadersHeight = 25
    Me.dgvXmlGames.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Game_ID, Me.Game_Number, Me.Game_Date, Me.Played_Against, Me.Our_Score, Me.Their_Score, Me.cmdExport})
    Me.dgvXmlGames.Location = New System.Drawing.Point(6, 6)
    Me.dgvXmlGames.Name = "dgvXmlGames"
    Me.dgvXmlGames.ReadOnly = True
    Me.dgvXmlGames.RowHeadersVisible = False
    Me.dgvXmlGames.RowHeadersWidth = 35
    Me.dgvXmlGames.Size = New System.Drawing.Size(501, 267)
    Me.dgvXmlGames.TabIndex = 17
    '
    'Game_ID
    '
    Me.Game_ID.HeaderText = "Game_ID"
    Me.Game_ID.Name = "Game_ID"
    Me.Game_ID.ReadOnly = True
    Me.Game_ID.Visible = False
    '
    'Game_Number
    '
    Me.Game_Number.HeaderText = "Game #"
    Me.Game_Number.Name = "Game_Number"
    Me.Game_Number.ReadOnly = True
    Me.Game_Number.Width = 55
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
    Me.Played_Against.Width = 150
    '
    'Our_Score
    '
    Me.Our_Score.HeaderText = "Us"
    Me.Our_Score.Name = "Our_Score"
    Me.Our_Score.ReadOnly = True
    Me.Our_Score.Width = 65
    '
    'Their_Score
    '
    Me.Their_Score.HeaderText = "Them"
    Me.Their_Score.Name = "Their_Score"
    Me.Their_Score.ReadOnly = True
    Me.Their_Score.Width = 65
    '
    'cmdExport
    '
    Me.cmdExport.HeaderText = "Export"
    Me.cmdExport.Name = "cmdExport"
    Me.cmdExport.ReadOnly = True
    Me.cmdExport.Text = "Export"
    Me.cmdExport.Width = 75
    '
    'lblTeam
    '
    Me.lblTeam.AutoSize = True
    Me.lblTeam.Location = New System.Drawing.Point(57, 27)
    Me.lblTeam.Name = "lblTeam"
    Me.lblTeam.Size = New System.Drawing.Size(37, 13)
    Me.lblTeam.TabIndex = 18
    Me.lblTeam.Text = "Team:"
    '
    'lblSeason
    '
    Me.lblSeason.AutoSize = True
    Me.lblSeason.Location = New System.Drawing.Point(48, 58)
    Me.lblSeason.Name = "lblSeason"
    Me.lblSeason.Size = New System.Drawing.Size(46, 13)
    Me.lblSeason.TabIndex = 19
    Me.lblSeason.Text = "Season:"
    '
    'frmImport
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(546, 401)
    Me.Controls.Add(Me.lblSeason)
    Me.Controls.Add(Me.lblTeam)
    Me.Controls.Add(Me.TabControl1)
    Me.Controls.Add(Me.cbSeasons)
    Me.Controls.Add(Me.cbTeams)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Name = "frmImport"
    Me.Text = "Import / Export Games"
    Me.grpNewOrExisting.ResumeLayout(False)
    Me.grpNewOrExisting.PerformLayout()
    Me.TabControl1.ResumeLayout(False)
    Me.tabpgImport.ResumeLayout(False)
    Me.tabpgImport.PerformLayout()
    Me.tabpgExport.ResumeLayout(False)
    CType(Me.dgvXmlGames, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents txtXmlFile As System.Windows.Forms.TextBox
  Friend WithEvents cmdBrowseXml As System.Windows.Forms.Button
  Friend WithEvents cmdImport As System.Windows.Forms.Button
  Friend WithEvents dtpickGameDate As System.Windows.Forms.DateTimePicker
  Friend WithEvents txtHome As System.Windows.Forms.TextBox
  Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
  Friend WithEvents txtVisitor As System.Windows.Forms.TextBox
  Friend WithEvents cbTeams As System.Windows.Forms.ComboBox
  Friend WithEvents cbSeasons As System.Windows.Forms.ComboBox
  Friend WithEvents cbGames As System.Windows.Forms.ComboBox
  Friend WithEvents rdoHomeOurTeam As System.Windows.Forms.RadioButton
  Friend WithEvents rdoVisOurTeam As System.Windows.Forms.RadioButton
  Friend WithEvents rdoNewGame As System.Windows.Forms.RadioButton
  Friend WithEvents rdoExistingGame As System.Windows.Forms.RadioButton
  Friend WithEvents grpNewOrExisting As System.Windows.Forms.GroupBox
  Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
  Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
  Friend WithEvents tabpgImport As System.Windows.Forms.TabPage
  Friend WithEvents tabpgExport As System.Windows.Forms.TabPage
  Friend WithEvents dgvXmlGames As System.Windows.Forms.DataGridView
  Friend WithEvents Game_ID As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Game_Number As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Game_Date As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Played_Against As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Our_Score As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Their_Score As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents cmdExport As System.Windows.Forms.DataGridViewButtonColumn
  Friend WithEvents lblVisTeam As System.Windows.Forms.Label
  Friend WithEvents lblHomeTeam As System.Windows.Forms.Label
  Friend WithEvents lblXmlFile As System.Windows.Forms.Label
  Friend WithEvents lblGames As System.Windows.Forms.Label
  Friend WithEvents lblGameDate As System.Windows.Forms.Label
  Friend WithEvents lblTeam As System.Windows.Forms.Label
  Friend WithEvents lblSeason As System.Windows.Forms.Label
End Class
