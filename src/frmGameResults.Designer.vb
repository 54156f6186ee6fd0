<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGameResults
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGameResults))
        Me.tabctrlPlayerResults = New System.Windows.Forms.TabControl()
        Me.tabctrlResults = New System.Windows.Forms.TabControl()
        Me.tabPlayerResults = New System.Windows.Forms.TabPage()
        Me.tabOpponentResults = New System.Windows.Forms.TabPage()
        Me.tabctrlOpponentResults = New System.Windows.Forms.TabControl()
        Me.lblOurPoints = New System.Windows.Forms.Label()
        Me.lblOurFouls = New System.Windows.Forms.Label()
        Me.lblOurShots = New System.Windows.Forms.Label()
        Me.lblOurRebs = New System.Windows.Forms.Label()
        Me.lblOurAssists = New System.Windows.Forms.Label()
        Me.lblOurBlocks = New System.Windows.Forms.Label()
        Me.lblOurSteals = New System.Windows.Forms.Label()
        Me.lblOurTurnovers = New System.Windows.Forms.Label()
        Me.lblOurDefRebs = New System.Windows.Forms.Label()
        Me.lblOurOffRebs = New System.Windows.Forms.Label()
        Me.lblOurShots1 = New System.Windows.Forms.Label()
        Me.lblOurShots2 = New System.Windows.Forms.Label()
        Me.lblOurShots3 = New System.Windows.Forms.Label()
        Me.lblOurMakes1 = New System.Windows.Forms.Label()
        Me.lblOurMakes2 = New System.Windows.Forms.Label()
        Me.lblOurMakes3 = New System.Windows.Forms.Label()
        Me.lblTheirMakes3 = New System.Windows.Forms.Label()
        Me.lblTheirMakes2 = New System.Windows.Forms.Label()
        Me.lblTheirMakes1 = New System.Windows.Forms.Label()
        Me.lblTheirShots3 = New System.Windows.Forms.Label()
        Me.lblTheirShots2 = New System.Windows.Forms.Label()
        Me.lblTheirShots1 = New System.Windows.Forms.Label()
        Me.lblTheirOffRebs = New System.Windows.Forms.Label()
        Me.lblTheirDefRebs = New System.Windows.Forms.Label()
        Me.lblTheirTurnovers = New System.Windows.Forms.Label()
        Me.lblTheirSteals = New System.Windows.Forms.Label()
        Me.lblTheirBlocks = New System.Windows.Forms.Label()
        Me.lblTheirAssists = New System.Windows.Forms.Label()
        Me.lblTheirRebs = New System.Windows.Forms.Label()
        Me.lblTheirShots = New System.Windows.Forms.Label()
        Me.lblTheirFouls = New System.Windows.Forms.Label()
        Me.lblTheirPoints = New System.Windows.Forms.Label()
        Me.lblSeasonInfo = New System.Windows.Forms.Label()
        Me.lblGameInfo = New System.Windows.Forms.Label()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblOurShotPercent = New System.Windows.Forms.Label()
        Me.lblTheirShotPercent = New System.Windows.Forms.Label()
        Me.lblOur2ptPercent = New System.Windows.Forms.Label()
        Me.lblOur3ptPercent = New System.Windows.Forms.Label()
        Me.lblTheir3ptPercent = New System.Windows.Forms.Label()
        Me.lblTheir2ptPercent = New System.Windows.Forms.Label()
        Me.lblOur1ptPercent = New System.Windows.Forms.Label()
        Me.lblTheir1ptPercent = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtComments = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.tabctrlResults.SuspendLayout()
        Me.tabPlayerResults.SuspendLayout()
        Me.tabOpponentResults.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabctrlPlayerResults
        '
        Me.tabctrlPlayerResults.Location = New System.Drawing.Point(6, 6)
        Me.tabctrlPlayerResults.Name = "tabctrlPlayerResults"
        Me.tabctrlPlayerResults.SelectedIndex = 0
        Me.tabctrlPlayerResults.Size = New System.Drawing.Size(812, 313)
        Me.tabctrlPlayerResults.TabIndex = 0
        '
        'tabctrlResults
        '
        Me.tabctrlResults.Controls.Add(Me.tabPlayerResults)
        Me.tabctrlResults.Controls.Add(Me.tabOpponentResults)
        Me.tabctrlResults.Location = New System.Drawing.Point(12, 44)
        Me.tabctrlResults.Name = "tabctrlResults"
        Me.tabctrlResults.SelectedIndex = 0
        Me.tabctrlResults.Size = New System.Drawing.Size(832, 354)
        Me.tabctrlResults.TabIndex = 1
        '
        'tabPlayerResults
        '
        Me.tabPlayerResults.Controls.Add(Me.tabctrlPlayerResults)
        Me.tabPlayerResults.Location = New System.Drawing.Point(4, 22)
        Me.tabPlayerResults.Name = "tabPlayerResults"
        Me.tabPlayerResults.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPlayerResults.Size = New System.Drawing.Size(824, 328)
        Me.tabPlayerResults.TabIndex = 0
        Me.tabPlayerResults.Text = "Player Results"
        Me.tabPlayerResults.UseVisualStyleBackColor = True
        '
        'tabOpponentResults
        '
        Me.tabOpponentResults.Controls.Add(Me.tabctrlOpponentResults)
        Me.tabOpponentResults.Location = New System.Drawing.Point(4, 22)
        Me.tabOpponentResults.Name = "tabOpponentResults"
        Me.tabOpponentResults.Padding = New System.Windows.Forms.Padding(3)
        Me.tabOpponentResults.Size = New System.Drawing.Size(824, 328)
        Me.tabOpponentResults.TabIndex = 1
        Me.tabOpponentResults.Text = "Opponent Results"
        Me.tabOpponentResults.UseVisualStyleBackColor = True
        '
        'tabctrlOpponentResults
        '
        Me.tabctrlOpponentResults.Location = New System.Drawing.Point(6, 6)
        Me.tabctrlOpponentResults.Name = "tabctrlOpponentResults"
        Me.tabctrlOpponentResults.SelectedIndex = 0
        Me.tabctrlOpponentResults.Size = New System.Drawing.Size(812, 313)
        Me.tabctrlOpponentResults.TabIndex = 1
        '
        'lblOurPoints
        '
        Me.lblOurPoints.AutoSize = True
        Me.lblOurPoints.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOurPoints.Location = New System.Drawing.Point(39, 17)
        Me.lblOurPoints.Name = "lblOurPoints"
        Me.lblOurPoints.Size = New System.Drawing.Size(34, 20)
        Me.lblOurPoints.TabIndex = 2
        Me.lblOurPoints.Text = "pts"
        '
        'lblOurFouls
        '
        Me.lblOurFouls.AutoSize = True
        Me.lblOurFouls.Location = New System.Drawing.Point(91, 30)
        Me.lblOurFouls.Name = "lblOurFouls"
        Me.lblOurFouls.Size = New System.Drawing.Size(17, 13)
        Me.lblOurFouls.TabIndex = 3
        Me.lblOurFouls.Text = "fls"
        '
        'lblOurShots
        '
        Me.lblOurShots.AutoSize = True
        Me.lblOurShots.Location = New System.Drawing.Point(91, 30)
        Me.lblOurShots.Name = "lblOurShots"
        Me.lblOurShots.Size = New System.Drawing.Size(26, 13)
        Me.lblOurShots.TabIndex = 4
        Me.lblOurShots.Text = "shts"
        '
        'lblOurRebs
        '
        Me.lblOurRebs.AutoSize = True
        Me.lblOurRebs.Location = New System.Drawing.Point(91, 30)
        Me.lblOurRebs.Name = "lblOurRebs"
        Me.lblOurRebs.Size = New System.Drawing.Size(21, 13)
        Me.lblOurRebs.TabIndex = 5
        Me.lblOurRebs.Text = "rbs"
        '
        'lblOurAssists
        '
        Me.lblOurAssists.AutoSize = True
        Me.lblOurAssists.Location = New System.Drawing.Point(91, 50)
        Me.lblOurAssists.Name = "lblOurAssists"
        Me.lblOurAssists.Size = New System.Drawing.Size(26, 13)
        Me.lblOurAssists.TabIndex = 6
        Me.lblOurAssists.Text = "asts"
        '
        'lblOurBlocks
        '
        Me.lblOurBlocks.AutoSize = True
        Me.lblOurBlocks.Location = New System.Drawing.Point(91, 70)
        Me.lblOurBlocks.Name = "lblOurBlocks"
        Me.lblOurBlocks.Size = New System.Drawing.Size(26, 13)
        Me.lblOurBlocks.TabIndex = 7
        Me.lblOurBlocks.Text = "blks"
        '
        'lblOurSteals
        '
        Me.lblOurSteals.AutoSize = True
        Me.lblOurSteals.Location = New System.Drawing.Point(91, 90)
        Me.lblOurSteals.Name = "lblOurSteals"
        Me.lblOurSteals.Size = New System.Drawing.Size(22, 13)
        Me.lblOurSteals.TabIndex = 8
        Me.lblOurSteals.Text = "stls"
        '
        'lblOurTurnovers
        '
        Me.lblOurTurnovers.AutoSize = True
        Me.lblOurTurnovers.Location = New System.Drawing.Point(91, 110)
        Me.lblOurTurnovers.Name = "lblOurTurnovers"
        Me.lblOurTurnovers.Size = New System.Drawing.Size(16, 13)
        Me.lblOurTurnovers.TabIndex = 10
        Me.lblOurTurnovers.Text = "to"
        '
        'lblOurDefRebs
        '
        Me.lblOurDefRebs.AutoSize = True
        Me.lblOurDefRebs.Location = New System.Drawing.Point(91, 50)
        Me.lblOurDefRebs.Name = "lblOurDefRebs"
        Me.lblOurDefRebs.Size = New System.Drawing.Size(27, 13)
        Me.lblOurDefRebs.TabIndex = 11
        Me.lblOurDefRebs.Text = "drbs"
        '
        'lblOurOffRebs
        '
        Me.lblOurOffRebs.AutoSize = True
        Me.lblOurOffRebs.Location = New System.Drawing.Point(91, 70)
        Me.lblOurOffRebs.Name = "lblOurOffRebs"
        Me.lblOurOffRebs.Size = New System.Drawing.Size(27, 13)
        Me.lblOurOffRebs.TabIndex = 12
        Me.lblOurOffRebs.Text = "orbs"
        '
        'lblOurShots1
        '
        Me.lblOurShots1.AutoSize = True
        Me.lblOurShots1.Location = New System.Drawing.Point(91, 50)
        Me.lblOurShots1.Name = "lblOurShots1"
        Me.lblOurShots1.Size = New System.Drawing.Size(24, 13)
        Me.lblOurShots1.TabIndex = 13
        Me.lblOurShots1.Text = "sh1"
        '
        'lblOurShots2
        '
        Me.lblOurShots2.AutoSize = True
        Me.lblOurShots2.Location = New System.Drawing.Point(91, 90)
        Me.lblOurShots2.Name = "lblOurShots2"
        Me.lblOurShots2.Size = New System.Drawing.Size(24, 13)
        Me.lblOurShots2.TabIndex = 14
        Me.lblOurShots2.Text = "sh2"
        '
        'lblOurShots3
        '
        Me.lblOurShots3.AutoSize = True
        Me.lblOurShots3.Location = New System.Drawing.Point(91, 150)
        Me.lblOurShots3.Name = "lblOurShots3"
        Me.lblOurShots3.Size = New System.Drawing.Size(24, 13)
        Me.lblOurShots3.TabIndex = 15
        Me.lblOurShots3.Text = "sh3"
        '
        'lblOurMakes1
        '
        Me.lblOurMakes1.AutoSize = True
        Me.lblOurMakes1.Location = New System.Drawing.Point(91, 30)
        Me.lblOurMakes1.Name = "lblOurMakes1"
        Me.lblOurMakes1.Size = New System.Drawing.Size(21, 13)
        Me.lblOurMakes1.TabIndex = 16
        Me.lblOurMakes1.Text = "m1"
        '
        'lblOurMakes2
        '
        Me.lblOurMakes2.AutoSize = True
        Me.lblOurMakes2.Location = New System.Drawing.Point(91, 70)
        Me.lblOurMakes2.Name = "lblOurMakes2"
        Me.lblOurMakes2.Size = New System.Drawing.Size(21, 13)
        Me.lblOurMakes2.TabIndex = 17
        Me.lblOurMakes2.Text = "m2"
        '
        'lblOurMakes3
        '
        Me.lblOurMakes3.AutoSize = True
        Me.lblOurMakes3.Location = New System.Drawing.Point(91, 130)
        Me.lblOurMakes3.Name = "lblOurMakes3"
        Me.lblOurMakes3.Size = New System.Drawing.Size(21, 13)
        Me.lblOurMakes3.TabIndex = 18
        Me.lblOurMakes3.Text = "m3"
        '
        'lblTheirMakes3
        '
        Me.lblTheirMakes3.AutoSize = True
        Me.lblTheirMakes3.Location = New System.Drawing.Point(137, 130)
        Me.lblTheirMakes3.Name = "lblTheirMakes3"
        Me.lblTheirMakes3.Size = New System.Drawing.Size(21, 13)
        Me.lblTheirMakes3.TabIndex = 34
        Me.lblTheirMakes3.Text = "m3"
        '
        'lblTheirMakes2
        '
        Me.lblTheirMakes2.AutoSize = True
        Me.lblTheirMakes2.Location = New System.Drawing.Point(137, 70)
        Me.lblTheirMakes2.Name = "lblTheirMakes2"
        Me.lblTheirMakes2.Size = New System.Drawing.Size(21, 13)
        Me.lblTheirMakes2.TabIndex = 33
        Me.lblTheirMakes2.Text = "m2"
        '
        'lblTheirMakes1
        '
        Me.lblTheirMakes1.AutoSize = True
        Me.lblTheirMakes1.Location = New System.Drawing.Point(137, 30)
        Me.lblTheirMakes1.Name = "lblTheirMakes1"
        Me.lblTheirMakes1.Size = New System.Drawing.Size(21, 13)
        Me.lblTheirMakes1.TabIndex = 32
        Me.lblTheirMakes1.Text = "m1"
        '
        'lblTheirShots3
        '
        Me.lblTheirShots3.AutoSize = True
        Me.lblTheirShots3.Location = New System.Drawing.Point(137, 150)
        Me.lblTheirShots3.Name = "lblTheirShots3"
        Me.lblTheirShots3.Size = New System.Drawing.Size(24, 13)
        Me.lblTheirShots3.TabIndex = 31
        Me.lblTheirShots3.Text = "sh3"
        '
        'lblTheirShots2
        '
        Me.lblTheirShots2.AutoSize = True
        Me.lblTheirShots2.Location = New System.Drawing.Point(137, 90)
        Me.lblTheirShots2.Name = "lblTheirShots2"
        Me.lblTheirShots2.Size = New System.Drawing.Size(24, 13)
        Me.lblTheirShots2.TabIndex = 30
        Me.lblTheirShots2.Text = "sh2"
        '
        'lblTheirShots1
        '
        Me.lblTheirShots1.AutoSize = True
        Me.lblTheirShots1.Location = New System.Drawing.Point(137, 50)
        Me.lblTheirShots1.Name = "lblTheirShots1"
        Me.lblTheirShots1.Size = New System.Drawing.Size(24, 13)
        Me.lblTheirShots1.TabIndex = 29
        Me.lblTheirShots1.Text = "sh1"
        '
        'lblTheirOffRebs
        '
        Me.lblTheirOffRebs.AutoSize = True
        Me.lblTheirOffRebs.Location = New System.Drawing.Point(137, 70)
        Me.lblTheirOffRebs.Name = "lblTheirOffRebs"
        Me.lblTheirOffRebs.Size = New System.Drawing.Size(27, 13)
        Me.lblTheirOffRebs.TabIndex = 28
        Me.lblTheirOffRebs.Text = "orbs"
        '
        'lblTheirDefRebs
        '
        Me.lblTheirDefRebs.AutoSize = True
        Me.lblTheirDefRebs.Location = New System.Drawing.Point(137, 50)
        Me.lblTheirDefRebs.Name = "lblTheirDefRebs"
        Me.lblTheirDefRebs.Size = New System.Drawing.Size(27, 13)
        Me.lblTheirDefRebs.TabIndex = 27
        Me.lblTheirDefRebs.Text = "drbs"
        '
        'lblTheirTurnovers
        '
        Me.lblTheirTurnovers.AutoSize = True
        Me.lblTheirTurnovers.Location = New System.Drawing.Point(137, 110)
        Me.lblTheirTurnovers.Name = "lblTheirTurnovers"
        Me.lblTheirTurnovers.Size = New System.Drawing.Size(16, 13)
        Me.lblTheirTurnovers.TabIndex = 26
        Me.lblTheirTurnovers.Text = "to"
        '
        'lblTheirSteals
        '
        Me.lblTheirSteals.AutoSize = True
        Me.lblTheirSteals.Location = New System.Drawing.Point(137, 90)
        Me.lblTheirSteals.Name = "lblTheirSteals"
        Me.lblTheirSteals.Size = New System.Drawing.Size(22, 13)
        Me.lblTheirSteals.TabIndex = 25
        Me.lblTheirSteals.Text = "stls"
        '
        'lblTheirBlocks
        '
        Me.lblTheirBlocks.AutoSize = True
        Me.lblTheirBlocks.Location = New System.Drawing.Point(137, 70)
        Me.lblTheirBlocks.Name = "lblTheirBlocks"
        Me.lblTheirBlocks.Size = New System.Drawing.Size(26, 13)
        Me.lblTheirBlocks.TabIndex = 24
        Me.lblTheirBlocks.Text = "blks"
        '
        'lblTheirAssists
        '
        Me.lblTheirAssists.AutoSize = True
        Me.lblTheirAssists.Location = New System.Drawing.Point(137, 50)
        Me.lblTheirAssists.Name = "lblTheirAssists"
        Me.lblTheirAssists.Size = New System.Drawing.Size(26, 13)
        Me.lblTheirAssists.TabIndex = 23
        Me.lblTheirAssists.Text = "asts"
        '
        'lblTheirRebs
        '
        Me.lblTheirRebs.AutoSize = True
        Me.lblTheirRebs.Location = New System.Drawing.Point(137, 30)
        Me.lblTheirRebs.Name = "lblTheirRebs"
        Me.lblTheirRebs.Size = New System.Drawing.Size(21, 13)
        Me.lblTheirRebs.TabIndex = 22
        Me.lblTheirRebs.Text = "rbs"
        '
        'lblTheirShots
        '
        Me.lblTheirShots.AutoSize = True
        Me.lblTheirShots.Location = New System.Drawing.Point(137, 30)
        Me.lblTheirShots.Name = "lblTheirShots"
        Me.lblTheirShots.Size = New System.Drawing.Size(26, 13)
        Me.lblTheirShots.TabIndex = 21
        Me.lblTheirShots.Text = "shts"
        '
        'lblTheirFouls
        '
        Me.lblTheirFouls.AutoSize = True
        Me.lblTheirFouls.Location = New System.Drawing.Point(137, 30)
        Me.lblTheirFouls.Name = "lblTheirFouls"
        Me.lblTheirFouls.Size = New System.Drawing.Size(17, 13)
        Me.lblTheirFouls.TabIndex = 20
        Me.lblTheirFouls.Text = "fls"
        '
        'lblTheirPoints
        '
        Me.lblTheirPoints.AutoSize = True
        Me.lblTheirPoints.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTheirPoints.Location = New System.Drawing.Point(131, 17)
        Me.lblTheirPoints.Name = "lblTheirPoints"
        Me.lblTheirPoints.Size = New System.Drawing.Size(34, 20)
        Me.lblTheirPoints.TabIndex = 19
        Me.lblTheirPoints.Text = "pts"
        '
        'lblSeasonInfo
        '
        Me.lblSeasonInfo.AutoSize = True
        Me.lblSeasonInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeasonInfo.Location = New System.Drawing.Point(16, 13)
        Me.lblSeasonInfo.Name = "lblSeasonInfo"
        Me.lblSeasonInfo.Size = New System.Drawing.Size(68, 20)
        Me.lblSeasonInfo.TabIndex = 35
        Me.lblSeasonInfo.Text = "Season:"
        '
        'lblGameInfo
        '
        Me.lblGameInfo.AutoSize = True
        Me.lblGameInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGameInfo.Location = New System.Drawing.Point(270, 13)
        Me.lblGameInfo.Name = "lblGameInfo"
        Me.lblGameInfo.Size = New System.Drawing.Size(57, 20)
        Me.lblGameInfo.TabIndex = 36
        Me.lblGameInfo.Text = "Game:"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(765, 15)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 37
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "Fouls"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(7, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.TabIndex = 40
        Me.Label3.Text = "Rebounds"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Shots"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 13)
        Me.Label5.TabIndex = 42
        Me.Label5.Text = "Assists"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(7, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 13)
        Me.Label6.TabIndex = 43
        Me.Label6.Text = "Blocks"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(7, 90)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 13)
        Me.Label7.TabIndex = 44
        Me.Label7.Text = "Steals"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(7, 110)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 13)
        Me.Label8.TabIndex = 45
        Me.Label8.Text = "Turnovers"
        '
        'lblOurShotPercent
        '
        Me.lblOurShotPercent.AutoSize = True
        Me.lblOurShotPercent.Location = New System.Drawing.Point(91, 50)
        Me.lblOurShotPercent.Name = "lblOurShotPercent"
        Me.lblOurShotPercent.Size = New System.Drawing.Size(28, 13)
        Me.lblOurShotPercent.TabIndex = 46
        Me.lblOurShotPercent.Text = "Sh%"
        '
        'lblTheirShotPercent
        '
        Me.lblTheirShotPercent.AutoSize = True
        Me.lblTheirShotPercent.Location = New System.Drawing.Point(137, 50)
        Me.lblTheirShotPercent.Name = "lblTheirShotPercent"
        Me.lblTheirShotPercent.Size = New System.Drawing.Size(28, 13)
        Me.lblTheirShotPercent.TabIndex = 47
        Me.lblTheirShotPercent.Text = "Sh%"
        '
        'lblOur2ptPercent
        '
        Me.lblOur2ptPercent.AutoSize = True
        Me.lblOur2ptPercent.Location = New System.Drawing.Point(91, 110)
        Me.lblOur2ptPercent.Name = "lblOur2ptPercent"
        Me.lblOur2ptPercent.Size = New System.Drawing.Size(30, 13)
        Me.lblOur2ptPercent.TabIndex = 48
        Me.lblOur2ptPercent.Text = "2pt%"
        '
        'lblOur3ptPercent
        '
        Me.lblOur3ptPercent.AutoSize = True
        Me.lblOur3ptPercent.Location = New System.Drawing.Point(91, 170)
        Me.lblOur3ptPercent.Name = "lblOur3ptPercent"
        Me.lblOur3ptPercent.Size = New System.Drawing.Size(30, 13)
        Me.lblOur3ptPercent.TabIndex = 49
        Me.lblOur3ptPercent.Text = "3pt%"
        '
        'lblTheir3ptPercent
        '
        Me.lblTheir3ptPercent.AutoSize = True
        Me.lblTheir3ptPercent.Location = New System.Drawing.Point(137, 170)
        Me.lblTheir3ptPercent.Name = "lblTheir3ptPercent"
        Me.lblTheir3ptPercent.Size = New System.Drawing.Size(30, 13)
        Me.lblTheir3ptPercent.TabIndex = 51
        Me.lblTheir3ptPercent.Text = "3pt%"
        '
        'lblTheir2ptPercent
        '
        Me.lblTheir2ptPercent.AutoSize = True
        Me.lblTheir2ptPercent.Location = New System.Drawing.Point(137, 110)
        Me.lblTheir2ptPercent.Name = "lblTheir2ptPercent"
        Me.lblTheir2ptPercent.Size = New System.Drawing.Size(30, 13)
        Me.lblTheir2ptPercent.TabIndex = 50
        Me.lblTheir2ptPercent.Text = "2pt%"
        '
        'lblOur1ptPercent
        '
        Me.lblOur1ptPercent.AutoSize = True
        Me.lblOur1ptPercent.Location = New System.Drawing.Point(91, 70)
        Me.lblOur1ptPercent.Name = "lblOur1ptPercent"
        Me.lblOur1ptPercent.Size = New System.Drawing.Size(30, 13)
        Me.lblOur1ptPercent.TabIndex = 52
        Me.lblOur1ptPercent.Text = "1pt%"
        '
        'lblTheir1ptPercent
        '
        Me.lblTheir1ptPercent.AutoSize = True
        Me.lblTheir1ptPercent.Location = New System.Drawing.Point(137, 70)
        Me.lblTheir1ptPercent.Name = "lblTheir1ptPercent"
        Me.lblTheir1ptPercent.Size = New System.Drawing.Size(30, 13)
        Me.lblTheir1ptPercent.TabIndex = 53
        Me.lblTheir1ptPercent.Text = "1pt%"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(7, 70)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(31, 13)
        Me.Label9.TabIndex = 54
        Me.Label9.Text = "FT%"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(7, 50)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(42, 13)
        Me.Label10.TabIndex = 55
        Me.Label10.Text = "Shot%"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(7, 110)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(34, 13)
        Me.Label11.TabIndex = 56
        Me.Label11.Text = "2pt%"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(7, 170)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(34, 13)
        Me.Label12.TabIndex = 57
        Me.Label12.Text = "3pt%"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(7, 50)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(58, 13)
        Me.Label13.TabIndex = 58
        Me.Label13.Text = "FT Shots"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(7, 30)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(63, 13)
        Me.Label14.TabIndex = 59
        Me.Label14.Text = "FT Makes"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(7, 90)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(61, 13)
        Me.Label15.TabIndex = 60
        Me.Label15.Text = "2pt Shots"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(7, 70)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(66, 13)
        Me.Label16.TabIndex = 61
        Me.Label16.Text = "2pt Makes"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(7, 150)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(61, 13)
        Me.Label17.TabIndex = 62
        Me.Label17.Text = "3pt Shots"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(7, 130)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(66, 13)
        Me.Label18.TabIndex = 63
        Me.Label18.Text = "3pt Makes"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(7, 70)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(57, 13)
        Me.Label19.TabIndex = 64
        Me.Label19.Text = "Off Rebs"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(7, 50)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(60, 13)
        Me.Label20.TabIndex = 65
        Me.Label20.Text = "Def Rebs"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.lblOurPoints)
        Me.GroupBox1.Controls.Add(Me.lblTheirPoints)
        Me.GroupBox1.Location = New System.Drawing.Point(568, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(175, 47)
        Me.GroupBox1.TabIndex = 66
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Score"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(91, 22)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(37, 13)
        Me.Label22.TabIndex = 1
        Me.Label22.Text = "Them:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(10, 22)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(23, 13)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Us:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.lblOurShots)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.lblTheirShots)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.lblOurShotPercent)
        Me.GroupBox2.Controls.Add(Me.lblOur3ptPercent)
        Me.GroupBox2.Controls.Add(Me.lblTheirShotPercent)
        Me.GroupBox2.Controls.Add(Me.lblOurShots3)
        Me.GroupBox2.Controls.Add(Me.lblOurMakes3)
        Me.GroupBox2.Controls.Add(Me.lblOur2ptPercent)
        Me.GroupBox2.Controls.Add(Me.lblOurShots2)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.lblTheirShots2)
        Me.GroupBox2.Controls.Add(Me.lblTheirShots3)
        Me.GroupBox2.Controls.Add(Me.lblOurMakes2)
        Me.GroupBox2.Controls.Add(Me.lblTheir3ptPercent)
        Me.GroupBox2.Controls.Add(Me.lblTheirMakes2)
        Me.GroupBox2.Controls.Add(Me.lblTheir2ptPercent)
        Me.GroupBox2.Controls.Add(Me.lblTheirMakes3)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 412)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(191, 195)
        Me.GroupBox2.TabIndex = 67
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Shots"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(137, 10)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(38, 13)
        Me.Label23.TabIndex = 1
        Me.Label23.Text = "Them"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(91, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(22, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Us"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.lblTheir1ptPercent)
        Me.GroupBox3.Controls.Add(Me.lblOurShots1)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.lblTheirShots1)
        Me.GroupBox3.Controls.Add(Me.lblOurMakes1)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.lblTheirMakes1)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.lblOur1ptPercent)
        Me.GroupBox3.Location = New System.Drawing.Point(209, 412)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(195, 90)
        Me.GroupBox3.TabIndex = 68
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Foul Shots"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(137, 10)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(38, 13)
        Me.Label24.TabIndex = 3
        Me.Label24.Text = "Them"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(91, 10)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(22, 13)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "Us"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label26)
        Me.GroupBox4.Controls.Add(Me.Label27)
        Me.GroupBox4.Controls.Add(Me.lblTheirOffRebs)
        Me.GroupBox4.Controls.Add(Me.lblOurRebs)
        Me.GroupBox4.Controls.Add(Me.Label20)
        Me.GroupBox4.Controls.Add(Me.lblOurDefRebs)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.lblOurOffRebs)
        Me.GroupBox4.Controls.Add(Me.lblTheirRebs)
        Me.GroupBox4.Controls.Add(Me.lblTheirDefRebs)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Location = New System.Drawing.Point(209, 517)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(195, 90)
        Me.GroupBox4.TabIndex = 69
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Rebounds"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(137, 10)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(38, 13)
        Me.Label26.TabIndex = 5
        Me.Label26.Text = "Them"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(91, 10)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(22, 13)
        Me.Label27.TabIndex = 4
        Me.Label27.Text = "Us"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.Label29)
        Me.GroupBox5.Controls.Add(Me.lblTheirTurnovers)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.lblOurFouls)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.lblOurAssists)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.lblTheirFouls)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.lblOurBlocks)
        Me.GroupBox5.Controls.Add(Me.lblTheirAssists)
        Me.GroupBox5.Controls.Add(Me.lblTheirBlocks)
        Me.GroupBox5.Controls.Add(Me.lblTheirSteals)
        Me.GroupBox5.Controls.Add(Me.lblOurSteals)
        Me.GroupBox5.Controls.Add(Me.lblOurTurnovers)
        Me.GroupBox5.Location = New System.Drawing.Point(410, 412)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(195, 128)
        Me.GroupBox5.TabIndex = 70
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Other"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(137, 10)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(38, 13)
        Me.Label28.TabIndex = 7
        Me.Label28.Text = "Them"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(91, 10)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(22, 13)
        Me.Label29.TabIndex = 6
        Me.Label29.Text = "Us"
        '
        'txtComments
        '
        Me.txtComments.Location = New System.Drawing.Point(611, 431)
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.Size = New System.Drawing.Size(229, 176)
        Me.txtComments.TabIndex = 71
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(609, 415)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(87, 13)
        Me.Label30.TabIndex = 72
        Me.Label30.Text = "Game Comments"
        '
        'frmGameResults
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(870, 629)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.txtComments)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.lblGameInfo)
        Me.Controls.Add(Me.lblSeasonInfo)
        Me.Controls.Add(Me.tabctrlResults)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmGameResults"
        Me.Text = "Game Results"
        Me.tabctrlResults.ResumeLayout(False)
        Me.tabPlayerResults.ResumeLayout(False)
        Me.tabOpponentResults.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tabctrlPlayerResults As System.Windows.Forms.TabControl
    Friend WithEvents tabctrlResults As System.Windows.Forms.TabControl
    Friend WithEvents tabPlayerResults As System.Windows.Forms.TabPage
    Friend WithEvents tabOpponentResults As System.Windows.Forms.TabPage
    Friend WithEvents tabctrlOpponentResults As System.Windows.Forms.TabControl
    Friend WithEvents lblOurPoints As System.Windows.Forms.Label
    Friend WithEvents lblOurFouls As System.Windows.Forms.Label
    Friend WithEvents lblOurShots As System.Windows.Forms.Label
    Friend WithEvents lblOurRebs As System.Windows.Forms.Label
    Friend WithEvents lblOurAssists As System.Windows.Forms.Label
    Friend WithEvents lblOurBlocks As System.Windows.Forms.Label
    Friend WithEvents lblOurSteals As System.Windows.Forms.Label
    Friend WithEvents lblOurTurnovers As System.Windows.Forms.Label
    Friend WithEvents lblOurDefRebs As System.Windows.Forms.Label
    Friend WithEvents lblOurOffRebs As System.Windows.Forms.Label
    Friend WithEvents lblOurShots1 As System.Windows.Forms.Label
    Friend WithEvents lblOurShots2 As System.Windows.Forms.Label
    Friend WithEvents lblOurShots3 As System.Windows.Forms.Label
    Friend WithEvents lblOurMakes1 As System.Windows.Forms.Label
    Friend WithEvents lblOurMakes2 As System.Windows.Forms.Label
    Friend WithEvents lblOurMakes3 As System.Windows.Forms.Label
    Friend WithEvents lblTheirMakes3 As System.Windows.Forms.Label
    Friend WithEvents lblTheirMakes2 As System.Windows.Forms.Label
    Friend WithEvents lblTheirMakes1 As System.Windows.Forms.Label
    Friend WithEvents lblTheirShots3 As System.Windows.Forms.Label
    Friend WithEvents lblTheirShots2 As System.Windows.Forms.Label
    Friend WithEvents lblTheirShots1 As System.Windows.Forms.Label
    Friend WithEvents lblTheirOffRebs As System.Windows.Forms.Label
    Friend WithEvents lblTheirDefRebs As System.Windows.Forms.Label
    Friend WithEvents lblTheirTurnovers As System.Windows.Forms.Label
    Friend WithEvents lblTheirSteals As System.Windows.Forms.Label
    Friend WithEvents lblTheirBlocks As System.Windows.Forms.Label
    Friend WithEvents lblTheirAssists As System.Windows.Forms.Label
    Friend WithEvents lblTheirRebs As System.Windows.Forms.Label
    Friend WithEvents lblTheirShots As System.Windows.Forms.Label
    Friend WithEvents lblTheirFouls As System.Windows.Forms.Label
    Friend WithEvents lblTheirPoints As System.Windows.Forms.Label
    Friend WithEvents lblSeasonInfo As System.Windows.Forms.Label
    Friend WithEvents lblGameInfo As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblOurShotPercent As System.Windows.Forms.Label
    Friend WithEvents lblTheirShotPercent As System.Windows.Forms.Label
    Friend WithEvents lblOur2ptPercent As System.Windows.Forms.Label
    Friend WithEvents lblOur3ptPercent As System.Windows.Forms.Label
    Friend WithEvents lblTheir3ptPercent As System.Windows.Forms.Label
    Friend WithEvents lblTheir2ptPercent As System.Windows.Forms.Label
    Friend WithEvents lblOur1ptPercent As System.Windows.Forms.Label
    Friend WithEvents lblTheir1ptPercent As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label

End Class
