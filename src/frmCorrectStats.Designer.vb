<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCorrectStats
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
    Private mainMenu1 As System.Windows.Forms.MainMenu

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCorrectStats))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.cbStats = New System.Windows.Forms.ComboBox
        Me.cmdDeleteStat = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.numPeriod = New System.Windows.Forms.NumericUpDown
        Me.grpKeypad = New System.Windows.Forms.GroupBox
        Me.cmdKey1 = New System.Windows.Forms.Button
        Me.cmdKey2 = New System.Windows.Forms.Button
        Me.cmdKey6 = New System.Windows.Forms.Button
        Me.cmdKey3 = New System.Windows.Forms.Button
        Me.cmdKey5 = New System.Windows.Forms.Button
        Me.cmdKey0 = New System.Windows.Forms.Button
        Me.cmdKey4 = New System.Windows.Forms.Button
        Me.cmdKey7 = New System.Windows.Forms.Button
        Me.txtKeyPadVal = New System.Windows.Forms.TextBox
        Me.cmdKey8 = New System.Windows.Forms.Button
        Me.cmdKeyPadHome = New System.Windows.Forms.Button
        Me.cmdKey9 = New System.Windows.Forms.Button
        Me.cmdKeyPadVis = New System.Windows.Forms.Button
        CType(Me.numPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpKeypad.SuspendLayout()
        Me.SuspendLayout()
        '
        'mainMenu1
        '
        '
        'cbStats
        '
        Me.cbStats.BackColor = System.Drawing.SystemColors.Window
        Me.cbStats.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbStats.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbStats.Location = New System.Drawing.Point(59, 139)
        Me.cbStats.Name = "cbStats"
        Me.cbStats.Size = New System.Drawing.Size(100, 21)
        Me.cbStats.TabIndex = 113
        '
        'cmdDeleteStat
        '
        Me.cmdDeleteStat.BackColor = System.Drawing.Color.Transparent
        Me.cmdDeleteStat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDeleteStat.Location = New System.Drawing.Point(48, 206)
        Me.cmdDeleteStat.Name = "cmdDeleteStat"
        Me.cmdDeleteStat.Size = New System.Drawing.Size(72, 23)
        Me.cmdDeleteStat.TabIndex = 114
        Me.cmdDeleteStat.Text = "Delete Stat"
        Me.cmdDeleteStat.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(14, 144)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 20)
        Me.Label2.TabIndex = 120
        Me.Label2.Text = "Stat:"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(9, 174)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(44, 20)
        Me.Label4.TabIndex = 117
        Me.Label4.Text = "Period:"
        '
        'numPeriod
        '
        Me.numPeriod.BackColor = System.Drawing.SystemColors.Window
        Me.numPeriod.Location = New System.Drawing.Point(59, 170)
        Me.numPeriod.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.numPeriod.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numPeriod.Name = "numPeriod"
        Me.numPeriod.Size = New System.Drawing.Size(49, 20)
        Me.numPeriod.TabIndex = 116
        Me.numPeriod.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'grpKeypad
        '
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
        Me.grpKeypad.Location = New System.Drawing.Point(19, 12)
        Me.grpKeypad.Name = "grpKeypad"
        Me.grpKeypad.Size = New System.Drawing.Size(134, 121)
        Me.grpKeypad.TabIndex = 185
        Me.grpKeypad.TabStop = False
        Me.grpKeypad.Text = "Keypad"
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
        'txtKeyPadVal
        '
        Me.txtKeyPadVal.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtKeyPadVal.Location = New System.Drawing.Point(97, 91)
        Me.txtKeyPadVal.Name = "txtKeyPadVal"
        Me.txtKeyPadVal.ReadOnly = True
        Me.txtKeyPadVal.Size = New System.Drawing.Size(32, 20)
        Me.txtKeyPadVal.TabIndex = 96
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
        'frmCorrectStats
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(181, 243)
        Me.Controls.Add(Me.grpKeypad)
        Me.Controls.Add(Me.numPeriod)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmdDeleteStat)
        Me.Controls.Add(Me.cbStats)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mainMenu1
        Me.Name = "frmCorrectStats"
        Me.Text = "Correct Stats"
        CType(Me.numPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpKeypad.ResumeLayout(False)
        Me.grpKeypad.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbStats As System.Windows.Forms.ComboBox
    Friend WithEvents cmdDeleteStat As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents numPeriod As System.Windows.Forms.NumericUpDown
    Friend WithEvents grpKeypad As System.Windows.Forms.GroupBox
    Friend WithEvents cmdKey1 As System.Windows.Forms.Button
    Friend WithEvents cmdKey2 As System.Windows.Forms.Button
    Friend WithEvents cmdKey6 As System.Windows.Forms.Button
    Friend WithEvents cmdKey3 As System.Windows.Forms.Button
    Friend WithEvents cmdKey5 As System.Windows.Forms.Button
    Friend WithEvents cmdKey0 As System.Windows.Forms.Button
    Friend WithEvents cmdKey4 As System.Windows.Forms.Button
    Friend WithEvents cmdKey7 As System.Windows.Forms.Button
    Friend WithEvents txtKeyPadVal As System.Windows.Forms.TextBox
    Friend WithEvents cmdKey8 As System.Windows.Forms.Button
    Friend WithEvents cmdKeyPadHome As System.Windows.Forms.Button
    Friend WithEvents cmdKey9 As System.Windows.Forms.Button
    Friend WithEvents cmdKeyPadVis As System.Windows.Forms.Button
End Class
