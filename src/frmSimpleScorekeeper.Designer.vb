Partial Class frmSimpleScorekeeper
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSimpleScorekeeper))
        Me.lblBreak = New System.Windows.Forms.Label
        Me.lblGame = New System.Windows.Forms.Label
        Me.cmdKeyPadVis = New System.Windows.Forms.Button
        Me.cmdKey9 = New System.Windows.Forms.Button
        Me.cmdKeyPadHome = New System.Windows.Forms.Button
        Me.cmdKey8 = New System.Windows.Forms.Button
        Me.txtKeyPadVal = New System.Windows.Forms.TextBox
        Me.cmdKey7 = New System.Windows.Forms.Button
        Me.cmdKey4 = New System.Windows.Forms.Button
        Me.cmdKey0 = New System.Windows.Forms.Button
        Me.cmdKey5 = New System.Windows.Forms.Button
        Me.cmdKey3 = New System.Windows.Forms.Button
        Me.cmdKey6 = New System.Windows.Forms.Button
        Me.cmdKey2 = New System.Windows.Forms.Button
        Me.cmdKey1 = New System.Windows.Forms.Button
        Me.cmdBlock = New System.Windows.Forms.Button
        Me.cmdShot1 = New System.Windows.Forms.Button
        Me.cmdShot2 = New System.Windows.Forms.Button
        Me.cmdSteal = New System.Windows.Forms.Button
        Me.cmdShot3 = New System.Windows.Forms.Button
        Me.cmdDRebound = New System.Windows.Forms.Button
        Me.cmdAssist = New System.Windows.Forms.Button
        Me.cmdFoul = New System.Windows.Forms.Button
        Me.cmd1pt = New System.Windows.Forms.Button
        Me.cmd2pt = New System.Windows.Forms.Button
        Me.cmd3pt = New System.Windows.Forms.Button
        Me.lblSelPlayerFT = New System.Windows.Forms.Label
        Me.lblSelPlayerSteals = New System.Windows.Forms.Label
        Me.lblSelPlayerBlocks = New System.Windows.Forms.Label
        Me.lblSelPlayerAssists = New System.Windows.Forms.Label
        Me.lblSelPlayerRebs = New System.Windows.Forms.Label
        Me.lblSelPlayerShots = New System.Windows.Forms.Label
        Me.lblSelPlayerFouls = New System.Windows.Forms.Label
        Me.lblSelPlayerPts = New System.Windows.Forms.Label
        Me.lblSelPlayer = New System.Windows.Forms.Label
        Me.lblHomePts = New System.Windows.Forms.Label
        Me.lblHomeFouls = New System.Windows.Forms.Label
        Me.lblHomeShots = New System.Windows.Forms.Label
        Me.lblHomeRebs = New System.Windows.Forms.Label
        Me.lblHomeAssists = New System.Windows.Forms.Label
        Me.lblHomeBlocks = New System.Windows.Forms.Label
        Me.lblHomeSteals = New System.Windows.Forms.Label
        Me.lblHomeShots1 = New System.Windows.Forms.Label
        Me.lblHomeHead = New System.Windows.Forms.Label
        Me.lblVisHead = New System.Windows.Forms.Label
        Me.lblVisShots1 = New System.Windows.Forms.Label
        Me.lblVisSteals = New System.Windows.Forms.Label
        Me.lblVisBlocks = New System.Windows.Forms.Label
        Me.lblVisAssists = New System.Windows.Forms.Label
        Me.lblVisRebs = New System.Windows.Forms.Label
        Me.lblVisShots = New System.Windows.Forms.Label
        Me.lblVisFouls = New System.Windows.Forms.Label
        Me.lblVisPts = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.numBreak = New System.Windows.Forms.NumericUpDown
        Me.cmdORebound = New System.Windows.Forms.Button
        Me.cmdTurnover = New System.Windows.Forms.Button
        Me.lblSelPlayerTO = New System.Windows.Forms.Label
        Me.lblHomeTurnovers = New System.Windows.Forms.Label
        Me.lblVisTurnovers = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.grpKeypad = New System.Windows.Forms.GroupBox
        Me.cmdViewPlyrStats = New System.Windows.Forms.Button
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.NewGameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenGameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveGameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CorrectStatsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CustomizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewStatsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.dgvLastPlays = New System.Windows.Forms.DataGridView
        Me.cmdShowScoreHistory = New System.Windows.Forms.Button
        Me.cmdStartStop = New System.Windows.Forms.Button
        Me.txtSeconds = New System.Windows.Forms.TextBox
        Me.txtMinutes = New System.Windows.Forms.TextBox
        Me.GameTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        CType(Me.numBreak, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpKeypad.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.dgvLastPlays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblBreak
        '
        Me.lblBreak.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblBreak.Location = New System.Drawing.Point(300, 232)
        Me.lblBreak.Name = "lblBreak"
        Me.lblBreak.Size = New System.Drawing.Size(42, 16)
        Me.lblBreak.TabIndex = 182
        Me.lblBreak.Text = "Period:"
        '
        'lblGame
        '
        Me.lblGame.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblGame.Location = New System.Drawing.Point(10, 36)
        Me.lblGame.Name = "lblGame"
        Me.lblGame.Size = New System.Drawing.Size(345, 20)
        Me.lblGame.TabIndex = 183
        Me.lblGame.Text = "Gm:"
        '
        'cmdKeyPadVis
        '
        Me.cmdKeyPadVis.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdKeyPadVis.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.cmdKeyPadVis.Location = New System.Drawing.Point(65, 88)
        Me.cmdKeyPadVis.Name = "cmdKeyPadVis"
        Me.cmdKeyPadVis.Size = New System.Drawing.Size(30, 25)
        Me.cmdKeyPadVis.TabIndex = 98
        Me.cmdKeyPadVis.Text = "V"
        '
        'cmdKey9
        '
        Me.cmdKey9.BackColor = System.Drawing.Color.Silver
        Me.cmdKey9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdKey9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.cmdKey9.Location = New System.Drawing.Point(65, 16)
        Me.cmdKey9.Name = "cmdKey9"
        Me.cmdKey9.Size = New System.Drawing.Size(30, 25)
        Me.cmdKey9.TabIndex = 85
        Me.cmdKey9.Text = "9"
        Me.cmdKey9.UseVisualStyleBackColor = False
        '
        'cmdKeyPadHome
        '
        Me.cmdKeyPadHome.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdKeyPadHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.cmdKeyPadHome.Location = New System.Drawing.Point(5, 88)
        Me.cmdKeyPadHome.Name = "cmdKeyPadHome"
        Me.cmdKeyPadHome.Size = New System.Drawing.Size(30, 25)
        Me.cmdKeyPadHome.TabIndex = 97
        Me.cmdKeyPadHome.Text = "H"
        '
        'cmdKey8
        '
        Me.cmdKey8.BackColor = System.Drawing.Color.Silver
        Me.cmdKey8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdKey8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.cmdKey8.Location = New System.Drawing.Point(35, 16)
        Me.cmdKey8.Name = "cmdKey8"
        Me.cmdKey8.Size = New System.Drawing.Size(30, 25)
        Me.cmdKey8.TabIndex = 86
        Me.cmdKey8.Text = "8"
        Me.cmdKey8.UseVisualStyleBackColor = False
        '
        'txtKeyPadVal
        '
        Me.txtKeyPadVal.Enabled = False
        Me.txtKeyPadVal.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtKeyPadVal.Location = New System.Drawing.Point(97, 92)
        Me.txtKeyPadVal.Name = "txtKeyPadVal"
        Me.txtKeyPadVal.ReadOnly = True
        Me.txtKeyPadVal.Size = New System.Drawing.Size(32, 20)
        Me.txtKeyPadVal.TabIndex = 96
        '
        'cmdKey7
        '
        Me.cmdKey7.BackColor = System.Drawing.Color.Silver
        Me.cmdKey7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdKey7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.cmdKey7.Location = New System.Drawing.Point(5, 16)
        Me.cmdKey7.Name = "cmdKey7"
        Me.cmdKey7.Size = New System.Drawing.Size(30, 25)
        Me.cmdKey7.TabIndex = 87
        Me.cmdKey7.Text = "7"
        Me.cmdKey7.UseVisualStyleBackColor = False
        '
        'cmdKey4
        '
        Me.cmdKey4.BackColor = System.Drawing.Color.Silver
        Me.cmdKey4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdKey4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.cmdKey4.Location = New System.Drawing.Point(5, 40)
        Me.cmdKey4.Name = "cmdKey4"
        Me.cmdKey4.Size = New System.Drawing.Size(30, 25)
        Me.cmdKey4.TabIndex = 88
        Me.cmdKey4.Text = "4"
        Me.cmdKey4.UseVisualStyleBackColor = False
        '
        'cmdKey0
        '
        Me.cmdKey0.BackColor = System.Drawing.Color.Silver
        Me.cmdKey0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdKey0.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.cmdKey0.Location = New System.Drawing.Point(35, 88)
        Me.cmdKey0.Name = "cmdKey0"
        Me.cmdKey0.Size = New System.Drawing.Size(30, 25)
        Me.cmdKey0.TabIndex = 94
        Me.cmdKey0.Text = "0"
        Me.cmdKey0.UseVisualStyleBackColor = False
        '
        'cmdKey5
        '
        Me.cmdKey5.BackColor = System.Drawing.Color.Silver
        Me.cmdKey5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdKey5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.cmdKey5.Location = New System.Drawing.Point(35, 40)
        Me.cmdKey5.Name = "cmdKey5"
        Me.cmdKey5.Size = New System.Drawing.Size(30, 25)
        Me.cmdKey5.TabIndex = 89
        Me.cmdKey5.Text = "5"
        Me.cmdKey5.UseVisualStyleBackColor = False
        '
        'cmdKey3
        '
        Me.cmdKey3.BackColor = System.Drawing.Color.Silver
        Me.cmdKey3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdKey3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.cmdKey3.Location = New System.Drawing.Point(65, 64)
        Me.cmdKey3.Name = "cmdKey3"
        Me.cmdKey3.Size = New System.Drawing.Size(30, 25)
        Me.cmdKey3.TabIndex = 93
        Me.cmdKey3.Text = "3"
        Me.cmdKey3.UseVisualStyleBackColor = False
        '
        'cmdKey6
        '
        Me.cmdKey6.BackColor = System.Drawing.Color.Silver
        Me.cmdKey6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdKey6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.cmdKey6.Location = New System.Drawing.Point(65, 40)
        Me.cmdKey6.Name = "cmdKey6"
        Me.cmdKey6.Size = New System.Drawing.Size(30, 25)
        Me.cmdKey6.TabIndex = 90
        Me.cmdKey6.Text = "6"
        Me.cmdKey6.UseVisualStyleBackColor = False
        '
        'cmdKey2
        '
        Me.cmdKey2.BackColor = System.Drawing.Color.Silver
        Me.cmdKey2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdKey2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.cmdKey2.Location = New System.Drawing.Point(35, 64)
        Me.cmdKey2.Name = "cmdKey2"
        Me.cmdKey2.Size = New System.Drawing.Size(30, 25)
        Me.cmdKey2.TabIndex = 92
        Me.cmdKey2.Text = "2"
        Me.cmdKey2.UseVisualStyleBackColor = False
        '
        'cmdKey1
        '
        Me.cmdKey1.BackColor = System.Drawing.Color.Silver
        Me.cmdKey1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdKey1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.cmdKey1.Location = New System.Drawing.Point(5, 64)
        Me.cmdKey1.Name = "cmdKey1"
        Me.cmdKey1.Size = New System.Drawing.Size(30, 25)
        Me.cmdKey1.TabIndex = 91
        Me.cmdKey1.Text = "1"
        Me.cmdKey1.UseVisualStyleBackColor = False
        '
        'cmdBlock
        '
        Me.cmdBlock.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBlock.Location = New System.Drawing.Point(135, 413)
        Me.cmdBlock.Name = "cmdBlock"
        Me.cmdBlock.Size = New System.Drawing.Size(60, 27)
        Me.cmdBlock.TabIndex = 84
        Me.cmdBlock.Text = "Block"
        '
        'cmdShot1
        '
        Me.cmdShot1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdShot1.Location = New System.Drawing.Point(74, 442)
        Me.cmdShot1.Name = "cmdShot1"
        Me.cmdShot1.Size = New System.Drawing.Size(60, 27)
        Me.cmdShot1.TabIndex = 83
        Me.cmdShot1.Text = "Miss FT"
        '
        'cmdShot2
        '
        Me.cmdShot2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdShot2.Location = New System.Drawing.Point(74, 413)
        Me.cmdShot2.Name = "cmdShot2"
        Me.cmdShot2.Size = New System.Drawing.Size(60, 27)
        Me.cmdShot2.TabIndex = 82
        Me.cmdShot2.Text = "Miss 2pt"
        '
        'cmdSteal
        '
        Me.cmdSteal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSteal.Location = New System.Drawing.Point(135, 442)
        Me.cmdSteal.Name = "cmdSteal"
        Me.cmdSteal.Size = New System.Drawing.Size(60, 27)
        Me.cmdSteal.TabIndex = 81
        Me.cmdSteal.Text = "Steal"
        '
        'cmdShot3
        '
        Me.cmdShot3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdShot3.Location = New System.Drawing.Point(74, 385)
        Me.cmdShot3.Name = "cmdShot3"
        Me.cmdShot3.Size = New System.Drawing.Size(60, 27)
        Me.cmdShot3.TabIndex = 80
        Me.cmdShot3.Text = "Miss 3pt"
        '
        'cmdDRebound
        '
        Me.cmdDRebound.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDRebound.Location = New System.Drawing.Point(74, 471)
        Me.cmdDRebound.Name = "cmdDRebound"
        Me.cmdDRebound.Size = New System.Drawing.Size(60, 27)
        Me.cmdDRebound.TabIndex = 79
        Me.cmdDRebound.Text = "Def Reb"
        '
        'cmdAssist
        '
        Me.cmdAssist.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAssist.Location = New System.Drawing.Point(135, 385)
        Me.cmdAssist.Name = "cmdAssist"
        Me.cmdAssist.Size = New System.Drawing.Size(60, 27)
        Me.cmdAssist.TabIndex = 78
        Me.cmdAssist.Text = "Assist"
        '
        'cmdFoul
        '
        Me.cmdFoul.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFoul.Location = New System.Drawing.Point(13, 471)
        Me.cmdFoul.Name = "cmdFoul"
        Me.cmdFoul.Size = New System.Drawing.Size(60, 27)
        Me.cmdFoul.TabIndex = 77
        Me.cmdFoul.Text = "Foul"
        '
        'cmd1pt
        '
        Me.cmd1pt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd1pt.Location = New System.Drawing.Point(13, 442)
        Me.cmd1pt.Name = "cmd1pt"
        Me.cmd1pt.Size = New System.Drawing.Size(60, 27)
        Me.cmd1pt.TabIndex = 76
        Me.cmd1pt.Text = "+1"
        '
        'cmd2pt
        '
        Me.cmd2pt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd2pt.Location = New System.Drawing.Point(13, 413)
        Me.cmd2pt.Name = "cmd2pt"
        Me.cmd2pt.Size = New System.Drawing.Size(60, 27)
        Me.cmd2pt.TabIndex = 75
        Me.cmd2pt.Text = "+2"
        '
        'cmd3pt
        '
        Me.cmd3pt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd3pt.Location = New System.Drawing.Point(13, 385)
        Me.cmd3pt.Name = "cmd3pt"
        Me.cmd3pt.Size = New System.Drawing.Size(60, 27)
        Me.cmd3pt.TabIndex = 74
        Me.cmd3pt.Text = "+3"
        '
        'lblSelPlayerFT
        '
        Me.lblSelPlayerFT.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblSelPlayerFT.Location = New System.Drawing.Point(224, 338)
        Me.lblSelPlayerFT.Name = "lblSelPlayerFT"
        Me.lblSelPlayerFT.Size = New System.Drawing.Size(100, 20)
        Me.lblSelPlayerFT.TabIndex = 174
        Me.lblSelPlayerFT.Text = "Fl:"
        '
        'lblSelPlayerSteals
        '
        Me.lblSelPlayerSteals.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblSelPlayerSteals.Location = New System.Drawing.Point(224, 319)
        Me.lblSelPlayerSteals.Name = "lblSelPlayerSteals"
        Me.lblSelPlayerSteals.Size = New System.Drawing.Size(100, 20)
        Me.lblSelPlayerSteals.TabIndex = 175
        Me.lblSelPlayerSteals.Text = "St:"
        '
        'lblSelPlayerBlocks
        '
        Me.lblSelPlayerBlocks.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblSelPlayerBlocks.Location = New System.Drawing.Point(120, 357)
        Me.lblSelPlayerBlocks.Name = "lblSelPlayerBlocks"
        Me.lblSelPlayerBlocks.Size = New System.Drawing.Size(100, 20)
        Me.lblSelPlayerBlocks.TabIndex = 176
        Me.lblSelPlayerBlocks.Text = "Bl:"
        '
        'lblSelPlayerAssists
        '
        Me.lblSelPlayerAssists.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblSelPlayerAssists.Location = New System.Drawing.Point(120, 338)
        Me.lblSelPlayerAssists.Name = "lblSelPlayerAssists"
        Me.lblSelPlayerAssists.Size = New System.Drawing.Size(100, 20)
        Me.lblSelPlayerAssists.TabIndex = 177
        Me.lblSelPlayerAssists.Text = "As:"
        '
        'lblSelPlayerRebs
        '
        Me.lblSelPlayerRebs.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblSelPlayerRebs.Location = New System.Drawing.Point(120, 319)
        Me.lblSelPlayerRebs.Name = "lblSelPlayerRebs"
        Me.lblSelPlayerRebs.Size = New System.Drawing.Size(100, 20)
        Me.lblSelPlayerRebs.TabIndex = 178
        Me.lblSelPlayerRebs.Text = "Rb:"
        '
        'lblSelPlayerShots
        '
        Me.lblSelPlayerShots.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblSelPlayerShots.Location = New System.Drawing.Point(13, 357)
        Me.lblSelPlayerShots.Name = "lblSelPlayerShots"
        Me.lblSelPlayerShots.Size = New System.Drawing.Size(100, 20)
        Me.lblSelPlayerShots.TabIndex = 179
        Me.lblSelPlayerShots.Text = "Sh:"
        '
        'lblSelPlayerFouls
        '
        Me.lblSelPlayerFouls.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblSelPlayerFouls.Location = New System.Drawing.Point(13, 338)
        Me.lblSelPlayerFouls.Name = "lblSelPlayerFouls"
        Me.lblSelPlayerFouls.Size = New System.Drawing.Size(100, 20)
        Me.lblSelPlayerFouls.TabIndex = 180
        Me.lblSelPlayerFouls.Text = "Fl:"
        '
        'lblSelPlayerPts
        '
        Me.lblSelPlayerPts.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblSelPlayerPts.Location = New System.Drawing.Point(13, 319)
        Me.lblSelPlayerPts.Name = "lblSelPlayerPts"
        Me.lblSelPlayerPts.Size = New System.Drawing.Size(100, 20)
        Me.lblSelPlayerPts.TabIndex = 181
        Me.lblSelPlayerPts.Text = "Pts:"
        '
        'lblSelPlayer
        '
        Me.lblSelPlayer.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblSelPlayer.Location = New System.Drawing.Point(13, 301)
        Me.lblSelPlayer.Name = "lblSelPlayer"
        Me.lblSelPlayer.Size = New System.Drawing.Size(213, 20)
        Me.lblSelPlayer.TabIndex = 173
        Me.lblSelPlayer.Text = "Selected Number:"
        '
        'lblHomePts
        '
        Me.lblHomePts.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHomePts.ForeColor = System.Drawing.Color.Blue
        Me.lblHomePts.Location = New System.Drawing.Point(63, 90)
        Me.lblHomePts.Name = "lblHomePts"
        Me.lblHomePts.Size = New System.Drawing.Size(40, 20)
        Me.lblHomePts.TabIndex = 172
        Me.lblHomePts.Text = "0"
        '
        'lblHomeFouls
        '
        Me.lblHomeFouls.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHomeFouls.ForeColor = System.Drawing.Color.Blue
        Me.lblHomeFouls.Location = New System.Drawing.Point(63, 113)
        Me.lblHomeFouls.Name = "lblHomeFouls"
        Me.lblHomeFouls.Size = New System.Drawing.Size(40, 20)
        Me.lblHomeFouls.TabIndex = 171
        Me.lblHomeFouls.Text = "0"
        '
        'lblHomeShots
        '
        Me.lblHomeShots.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHomeShots.ForeColor = System.Drawing.Color.Blue
        Me.lblHomeShots.Location = New System.Drawing.Point(63, 136)
        Me.lblHomeShots.Name = "lblHomeShots"
        Me.lblHomeShots.Size = New System.Drawing.Size(40, 20)
        Me.lblHomeShots.TabIndex = 170
        Me.lblHomeShots.Text = "0"
        '
        'lblHomeRebs
        '
        Me.lblHomeRebs.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHomeRebs.ForeColor = System.Drawing.Color.Blue
        Me.lblHomeRebs.Location = New System.Drawing.Point(63, 159)
        Me.lblHomeRebs.Name = "lblHomeRebs"
        Me.lblHomeRebs.Size = New System.Drawing.Size(40, 20)
        Me.lblHomeRebs.TabIndex = 169
        Me.lblHomeRebs.Text = "0"
        '
        'lblHomeAssists
        '
        Me.lblHomeAssists.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHomeAssists.ForeColor = System.Drawing.Color.Blue
        Me.lblHomeAssists.Location = New System.Drawing.Point(63, 182)
        Me.lblHomeAssists.Name = "lblHomeAssists"
        Me.lblHomeAssists.Size = New System.Drawing.Size(40, 20)
        Me.lblHomeAssists.TabIndex = 168
        Me.lblHomeAssists.Text = "0"
        '
        'lblHomeBlocks
        '
        Me.lblHomeBlocks.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHomeBlocks.ForeColor = System.Drawing.Color.Blue
        Me.lblHomeBlocks.Location = New System.Drawing.Point(63, 205)
        Me.lblHomeBlocks.Name = "lblHomeBlocks"
        Me.lblHomeBlocks.Size = New System.Drawing.Size(40, 20)
        Me.lblHomeBlocks.TabIndex = 167
        Me.lblHomeBlocks.Text = "0"
        '
        'lblHomeSteals
        '
        Me.lblHomeSteals.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHomeSteals.ForeColor = System.Drawing.Color.Blue
        Me.lblHomeSteals.Location = New System.Drawing.Point(63, 228)
        Me.lblHomeSteals.Name = "lblHomeSteals"
        Me.lblHomeSteals.Size = New System.Drawing.Size(40, 20)
        Me.lblHomeSteals.TabIndex = 166
        Me.lblHomeSteals.Text = "0"
        '
        'lblHomeShots1
        '
        Me.lblHomeShots1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHomeShots1.ForeColor = System.Drawing.Color.Blue
        Me.lblHomeShots1.Location = New System.Drawing.Point(63, 251)
        Me.lblHomeShots1.Name = "lblHomeShots1"
        Me.lblHomeShots1.Size = New System.Drawing.Size(40, 20)
        Me.lblHomeShots1.TabIndex = 165
        Me.lblHomeShots1.Text = "0"
        '
        'lblHomeHead
        '
        Me.lblHomeHead.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.lblHomeHead.ForeColor = System.Drawing.Color.Blue
        Me.lblHomeHead.Location = New System.Drawing.Point(26, 62)
        Me.lblHomeHead.Name = "lblHomeHead"
        Me.lblHomeHead.Size = New System.Drawing.Size(100, 20)
        Me.lblHomeHead.TabIndex = 164
        Me.lblHomeHead.Text = "Home"
        Me.lblHomeHead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVisHead
        '
        Me.lblVisHead.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.lblVisHead.ForeColor = System.Drawing.Color.Red
        Me.lblVisHead.Location = New System.Drawing.Point(152, 62)
        Me.lblVisHead.Name = "lblVisHead"
        Me.lblVisHead.Size = New System.Drawing.Size(100, 20)
        Me.lblVisHead.TabIndex = 155
        Me.lblVisHead.Text = "Vis"
        Me.lblVisHead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVisShots1
        '
        Me.lblVisShots1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVisShots1.ForeColor = System.Drawing.Color.Red
        Me.lblVisShots1.Location = New System.Drawing.Point(192, 251)
        Me.lblVisShots1.Name = "lblVisShots1"
        Me.lblVisShots1.Size = New System.Drawing.Size(40, 20)
        Me.lblVisShots1.TabIndex = 156
        Me.lblVisShots1.Text = "0"
        '
        'lblVisSteals
        '
        Me.lblVisSteals.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVisSteals.ForeColor = System.Drawing.Color.Red
        Me.lblVisSteals.Location = New System.Drawing.Point(192, 228)
        Me.lblVisSteals.Name = "lblVisSteals"
        Me.lblVisSteals.Size = New System.Drawing.Size(40, 20)
        Me.lblVisSteals.TabIndex = 157
        Me.lblVisSteals.Text = "0"
        '
        'lblVisBlocks
        '
        Me.lblVisBlocks.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVisBlocks.ForeColor = System.Drawing.Color.Red
        Me.lblVisBlocks.Location = New System.Drawing.Point(192, 205)
        Me.lblVisBlocks.Name = "lblVisBlocks"
        Me.lblVisBlocks.Size = New System.Drawing.Size(40, 20)
        Me.lblVisBlocks.TabIndex = 158
        Me.lblVisBlocks.Text = "0"
        '
        'lblVisAssists
        '
        Me.lblVisAssists.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVisAssists.ForeColor = System.Drawing.Color.Red
        Me.lblVisAssists.Location = New System.Drawing.Point(192, 182)
        Me.lblVisAssists.Name = "lblVisAssists"
        Me.lblVisAssists.Size = New System.Drawing.Size(40, 20)
        Me.lblVisAssists.TabIndex = 159
        Me.lblVisAssists.Text = "0"
        '
        'lblVisRebs
        '
        Me.lblVisRebs.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVisRebs.ForeColor = System.Drawing.Color.Red
        Me.lblVisRebs.Location = New System.Drawing.Point(192, 159)
        Me.lblVisRebs.Name = "lblVisRebs"
        Me.lblVisRebs.Size = New System.Drawing.Size(40, 20)
        Me.lblVisRebs.TabIndex = 160
        Me.lblVisRebs.Text = "0"
        '
        'lblVisShots
        '
        Me.lblVisShots.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVisShots.ForeColor = System.Drawing.Color.Red
        Me.lblVisShots.Location = New System.Drawing.Point(192, 136)
        Me.lblVisShots.Name = "lblVisShots"
        Me.lblVisShots.Size = New System.Drawing.Size(40, 20)
        Me.lblVisShots.TabIndex = 161
        Me.lblVisShots.Text = "0"
        '
        'lblVisFouls
        '
        Me.lblVisFouls.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVisFouls.ForeColor = System.Drawing.Color.Red
        Me.lblVisFouls.Location = New System.Drawing.Point(192, 113)
        Me.lblVisFouls.Name = "lblVisFouls"
        Me.lblVisFouls.Size = New System.Drawing.Size(40, 20)
        Me.lblVisFouls.TabIndex = 162
        Me.lblVisFouls.Text = "0"
        '
        'lblVisPts
        '
        Me.lblVisPts.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVisPts.ForeColor = System.Drawing.Color.Red
        Me.lblVisPts.Location = New System.Drawing.Point(192, 90)
        Me.lblVisPts.Name = "lblVisPts"
        Me.lblVisPts.Size = New System.Drawing.Size(40, 20)
        Me.lblVisPts.TabIndex = 163
        Me.lblVisPts.Text = "0"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label1.Location = New System.Drawing.Point(103, 251)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 20)
        Me.Label1.TabIndex = 147
        Me.Label1.Text = "Foul Shots"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label2.Location = New System.Drawing.Point(103, 228)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 20)
        Me.Label2.TabIndex = 148
        Me.Label2.Text = "Steals"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label3.Location = New System.Drawing.Point(103, 205)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 20)
        Me.Label3.TabIndex = 149
        Me.Label3.Text = "Blocks"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label4.Location = New System.Drawing.Point(103, 182)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 20)
        Me.Label4.TabIndex = 150
        Me.Label4.Text = "Assists"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label5.Location = New System.Drawing.Point(103, 159)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(75, 20)
        Me.Label5.TabIndex = 151
        Me.Label5.Text = "Rebounds"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label6.Location = New System.Drawing.Point(103, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 20)
        Me.Label6.TabIndex = 152
        Me.Label6.Text = "Shots"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label7.Location = New System.Drawing.Point(103, 113)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 20)
        Me.Label7.TabIndex = 153
        Me.Label7.Text = "Fouls"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label8.Location = New System.Drawing.Point(103, 90)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(75, 20)
        Me.Label8.TabIndex = 154
        Me.Label8.Text = "Points"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'numBreak
        '
        Me.numBreak.BackColor = System.Drawing.SystemColors.Window
        Me.numBreak.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.numBreak.Location = New System.Drawing.Point(344, 229)
        Me.numBreak.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.numBreak.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numBreak.Name = "numBreak"
        Me.numBreak.Size = New System.Drawing.Size(30, 20)
        Me.numBreak.TabIndex = 99
        Me.numBreak.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cmdORebound
        '
        Me.cmdORebound.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdORebound.Location = New System.Drawing.Point(135, 471)
        Me.cmdORebound.Name = "cmdORebound"
        Me.cmdORebound.Size = New System.Drawing.Size(60, 27)
        Me.cmdORebound.TabIndex = 145
        Me.cmdORebound.Text = "Off Reb"
        '
        'cmdTurnover
        '
        Me.cmdTurnover.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdTurnover.Location = New System.Drawing.Point(196, 471)
        Me.cmdTurnover.Name = "cmdTurnover"
        Me.cmdTurnover.Size = New System.Drawing.Size(60, 27)
        Me.cmdTurnover.TabIndex = 146
        Me.cmdTurnover.Text = "Turnover"
        '
        'lblSelPlayerTO
        '
        Me.lblSelPlayerTO.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblSelPlayerTO.Location = New System.Drawing.Point(224, 357)
        Me.lblSelPlayerTO.Name = "lblSelPlayerTO"
        Me.lblSelPlayerTO.Size = New System.Drawing.Size(100, 20)
        Me.lblSelPlayerTO.TabIndex = 3
        Me.lblSelPlayerTO.Text = "To:"
        '
        'lblHomeTurnovers
        '
        Me.lblHomeTurnovers.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHomeTurnovers.ForeColor = System.Drawing.Color.Blue
        Me.lblHomeTurnovers.Location = New System.Drawing.Point(64, 274)
        Me.lblHomeTurnovers.Name = "lblHomeTurnovers"
        Me.lblHomeTurnovers.Size = New System.Drawing.Size(40, 20)
        Me.lblHomeTurnovers.TabIndex = 2
        Me.lblHomeTurnovers.Text = "0"
        '
        'lblVisTurnovers
        '
        Me.lblVisTurnovers.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVisTurnovers.ForeColor = System.Drawing.Color.Red
        Me.lblVisTurnovers.Location = New System.Drawing.Point(193, 274)
        Me.lblVisTurnovers.Name = "lblVisTurnovers"
        Me.lblVisTurnovers.Size = New System.Drawing.Size(40, 20)
        Me.lblVisTurnovers.TabIndex = 1
        Me.lblVisTurnovers.Text = "0"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.Label9.Location = New System.Drawing.Point(103, 274)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(75, 20)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Turnovers"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'grpKeypad
        '
        Me.grpKeypad.Controls.Add(Me.cmdViewPlyrStats)
        Me.grpKeypad.Controls.Add(Me.cmdKey1)
        Me.grpKeypad.Controls.Add(Me.cmdKey2)
        Me.grpKeypad.Controls.Add(Me.cmdKey6)
        Me.grpKeypad.Controls.Add(Me.cmdKey3)
        Me.grpKeypad.Controls.Add(Me.cmdKey5)
        Me.grpKeypad.Controls.Add(Me.cmdKey0)
        Me.grpKeypad.Controls.Add(Me.cmdKey4)
        Me.grpKeypad.Controls.Add(Me.cmdKey7)
        Me.grpKeypad.Controls.Add(Me.txtKeyPadVal)
        Me.grpKeypad.Controls.Add(Me.cmdKey8)
        Me.grpKeypad.Controls.Add(Me.cmdKeyPadHome)
        Me.grpKeypad.Controls.Add(Me.cmdKey9)
        Me.grpKeypad.Controls.Add(Me.cmdKeyPadVis)
        Me.grpKeypad.Location = New System.Drawing.Point(260, 380)
        Me.grpKeypad.Name = "grpKeypad"
        Me.grpKeypad.Size = New System.Drawing.Size(134, 121)
        Me.grpKeypad.TabIndex = 184
        Me.grpKeypad.TabStop = False
        Me.grpKeypad.Text = "Keypad"
        '
        'cmdViewPlyrStats
        '
        Me.cmdViewPlyrStats.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdViewPlyrStats.Font = New System.Drawing.Font("Tahoma", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdViewPlyrStats.Location = New System.Drawing.Point(96, 64)
        Me.cmdViewPlyrStats.Name = "cmdViewPlyrStats"
        Me.cmdViewPlyrStats.Size = New System.Drawing.Size(32, 25)
        Me.cmdViewPlyrStats.TabIndex = 99
        Me.cmdViewPlyrStats.Text = "stats"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem1, Me.EditToolStripMenuItem, Me.ViewToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(704, 24)
        Me.MenuStrip1.TabIndex = 185
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem1
        '
        Me.FileToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewGameToolStripMenuItem, Me.OpenGameToolStripMenuItem, Me.SaveGameToolStripMenuItem})
        Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1"
        Me.FileToolStripMenuItem1.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem1.Text = "File"
        '
        'NewGameToolStripMenuItem
        '
        Me.NewGameToolStripMenuItem.Name = "NewGameToolStripMenuItem"
        Me.NewGameToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.NewGameToolStripMenuItem.Text = "New Game..."
        '
        'OpenGameToolStripMenuItem
        '
        Me.OpenGameToolStripMenuItem.Name = "OpenGameToolStripMenuItem"
        Me.OpenGameToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.OpenGameToolStripMenuItem.Text = "Open Game..."
        '
        'SaveGameToolStripMenuItem
        '
        Me.SaveGameToolStripMenuItem.Name = "SaveGameToolStripMenuItem"
        Me.SaveGameToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.SaveGameToolStripMenuItem.Text = "Save Game"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CorrectStatsToolStripMenuItem, Me.CustomizeToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'CorrectStatsToolStripMenuItem
        '
        Me.CorrectStatsToolStripMenuItem.Name = "CorrectStatsToolStripMenuItem"
        Me.CorrectStatsToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.CorrectStatsToolStripMenuItem.Text = "Correct Stats..."
        '
        'CustomizeToolStripMenuItem
        '
        Me.CustomizeToolStripMenuItem.Name = "CustomizeToolStripMenuItem"
        Me.CustomizeToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.CustomizeToolStripMenuItem.Text = "Customize..."
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewStatsToolStripMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.ViewToolStripMenuItem.Text = "View"
        '
        'ViewStatsToolStripMenuItem
        '
        Me.ViewStatsToolStripMenuItem.Name = "ViewStatsToolStripMenuItem"
        Me.ViewStatsToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.ViewStatsToolStripMenuItem.Text = "View Stats..."
        '
        'dgvLastPlays
        '
        Me.dgvLastPlays.AllowUserToAddRows = False
        Me.dgvLastPlays.AllowUserToDeleteRows = False
        Me.dgvLastPlays.AllowUserToResizeRows = False
        Me.dgvLastPlays.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvLastPlays.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvLastPlays.ColumnHeadersVisible = False
        Me.dgvLastPlays.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvLastPlays.Location = New System.Drawing.Point(409, 36)
        Me.dgvLastPlays.Name = "dgvLastPlays"
        Me.dgvLastPlays.RowHeadersVisible = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvLastPlays.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvLastPlays.Size = New System.Drawing.Size(283, 461)
        Me.dgvLastPlays.TabIndex = 186
        '
        'cmdShowScoreHistory
        '
        Me.cmdShowScoreHistory.Location = New System.Drawing.Point(361, 30)
        Me.cmdShowScoreHistory.Name = "cmdShowScoreHistory"
        Me.cmdShowScoreHistory.Size = New System.Drawing.Size(27, 23)
        Me.cmdShowScoreHistory.TabIndex = 187
        Me.cmdShowScoreHistory.Text = "<<"
        Me.cmdShowScoreHistory.UseVisualStyleBackColor = True
        '
        'cmdStartStop
        '
        Me.cmdStartStop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdStartStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStartStop.Location = New System.Drawing.Point(207, 385)
        Me.cmdStartStop.Name = "cmdStartStop"
        Me.cmdStartStop.Size = New System.Drawing.Size(40, 23)
        Me.cmdStartStop.TabIndex = 190
        Me.cmdStartStop.Text = "Start"
        Me.cmdStartStop.UseVisualStyleBackColor = True
        '
        'txtSeconds
        '
        Me.txtSeconds.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSeconds.Location = New System.Drawing.Point(228, 410)
        Me.txtSeconds.MaxLength = 2
        Me.txtSeconds.Name = "txtSeconds"
        Me.txtSeconds.Size = New System.Drawing.Size(18, 18)
        Me.txtSeconds.TabIndex = 189
        Me.txtSeconds.Text = "99"
        '
        'txtMinutes
        '
        Me.txtMinutes.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinutes.Location = New System.Drawing.Point(208, 410)
        Me.txtMinutes.MaxLength = 2
        Me.txtMinutes.Name = "txtMinutes"
        Me.txtMinutes.Size = New System.Drawing.Size(18, 18)
        Me.txtMinutes.TabIndex = 188
        Me.txtMinutes.Text = "99"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(288, 100)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 102)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 191
        Me.PictureBox1.TabStop = False
        '
        'frmSimpleScorekeeper
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(704, 509)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.cmdStartStop)
        Me.Controls.Add(Me.txtSeconds)
        Me.Controls.Add(Me.txtMinutes)
        Me.Controls.Add(Me.cmdShowScoreHistory)
        Me.Controls.Add(Me.dgvLastPlays)
        Me.Controls.Add(Me.grpKeypad)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblVisTurnovers)
        Me.Controls.Add(Me.lblHomeTurnovers)
        Me.Controls.Add(Me.lblSelPlayerTO)
        Me.Controls.Add(Me.cmdTurnover)
        Me.Controls.Add(Me.cmdORebound)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblVisHead)
        Me.Controls.Add(Me.lblVisShots1)
        Me.Controls.Add(Me.lblVisSteals)
        Me.Controls.Add(Me.lblVisBlocks)
        Me.Controls.Add(Me.lblVisAssists)
        Me.Controls.Add(Me.lblVisRebs)
        Me.Controls.Add(Me.lblVisShots)
        Me.Controls.Add(Me.lblVisFouls)
        Me.Controls.Add(Me.lblVisPts)
        Me.Controls.Add(Me.lblHomeHead)
        Me.Controls.Add(Me.lblHomeShots1)
        Me.Controls.Add(Me.lblHomeSteals)
        Me.Controls.Add(Me.lblHomeBlocks)
        Me.Controls.Add(Me.lblHomeAssists)
        Me.Controls.Add(Me.lblHomeRebs)
        Me.Controls.Add(Me.lblHomeShots)
        Me.Controls.Add(Me.lblHomeFouls)
        Me.Controls.Add(Me.lblHomePts)
        Me.Controls.Add(Me.lblSelPlayer)
        Me.Controls.Add(Me.lblSelPlayerFT)
        Me.Controls.Add(Me.lblSelPlayerSteals)
        Me.Controls.Add(Me.lblSelPlayerBlocks)
        Me.Controls.Add(Me.lblSelPlayerAssists)
        Me.Controls.Add(Me.lblSelPlayerRebs)
        Me.Controls.Add(Me.lblSelPlayerShots)
        Me.Controls.Add(Me.lblSelPlayerFouls)
        Me.Controls.Add(Me.lblSelPlayerPts)
        Me.Controls.Add(Me.lblBreak)
        Me.Controls.Add(Me.numBreak)
        Me.Controls.Add(Me.lblGame)
        Me.Controls.Add(Me.cmdBlock)
        Me.Controls.Add(Me.cmdShot1)
        Me.Controls.Add(Me.cmdShot2)
        Me.Controls.Add(Me.cmdSteal)
        Me.Controls.Add(Me.cmdShot3)
        Me.Controls.Add(Me.cmdDRebound)
        Me.Controls.Add(Me.cmdAssist)
        Me.Controls.Add(Me.cmdFoul)
        Me.Controls.Add(Me.cmd1pt)
        Me.Controls.Add(Me.cmd2pt)
        Me.Controls.Add(Me.cmd3pt)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmSimpleScorekeeper"
        Me.Text = "ScoreKeeper"
        CType(Me.numBreak, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpKeypad.ResumeLayout(False)
        Me.grpKeypad.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.dgvLastPlays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
