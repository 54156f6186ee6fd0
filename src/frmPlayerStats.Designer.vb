<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlayerStats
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim ComponentResourceManager As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPlayerStats))
        Me.mainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.lblHome = New System.Windows.Forms.Label
        Me.lblVis = New System.Windows.Forms.Label
        Me.dgvHomeStats = New System.Windows.Forms.DataGridView
        Me.dgvVisStats = New System.Windows.Forms.DataGridView
        Me.cmdRefresh = New System.Windows.Forms.Button
        Me.dgvVisTeamStats = New System.Windows.Forms.DataGridView
        Me.dgvHomeTeamStats = New System.Windows.Forms.DataGridView
        CType(Me.dgvHomeStats, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvVisStats, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvVisTeamStats, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvHomeTeamStats, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblHome
        '
        Me.lblHome.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblHome.Location = New System.Drawing.Point(4, 9)
        Me.lblHome.Name = "lblHome"
        Me.lblHome.Size = New System.Drawing.Size(450, 20)
        Me.lblHome.TabIndex = 1
        Me.lblHome.Text = "Home"
        '
        'lblVis
        '
        Me.lblVis.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.lblVis.Location = New System.Drawing.Point(4, 323)
        Me.lblVis.Name = "lblVis"
        Me.lblVis.Size = New System.Drawing.Size(450, 20)
        Me.lblVis.TabIndex = 0
        Me.lblVis.Text = "Visitor"
        '
        'dgvHomeStats
        '
        Me.dgvHomeStats.AllowUserToAddRows = False
        Me.dgvHomeStats.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvHomeStats.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvHomeStats.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvHomeStats.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvHomeStats.Location = New System.Drawing.Point(7, 28)
        Me.dgvHomeStats.Name = "dgvHomeStats"
        Me.dgvHomeStats.ReadOnly = True
        Me.dgvHomeStats.RowHeadersVisible = False
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvHomeStats.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvHomeStats.Size = New System.Drawing.Size(798, 240)
        Me.dgvHomeStats.TabIndex = 2
        '
        'dgvVisStats
        '
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvVisStats.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvVisStats.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvVisStats.Location = New System.Drawing.Point(7, 346)
        Me.dgvVisStats.Name = "dgvVisStats"
        Me.dgvVisStats.ReadOnly = True
        Me.dgvVisStats.RowHeadersVisible = False
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvVisStats.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.dgvVisStats.Size = New System.Drawing.Size(798, 240)
        Me.dgvVisStats.TabIndex = 3
        '
        'cmdRefresh
        '
        Me.cmdRefresh.Location = New System.Drawing.Point(730, 2)
        Me.cmdRefresh.Name = "cmdRefresh"
        Me.cmdRefresh.Size = New System.Drawing.Size(75, 23)
        Me.cmdRefresh.TabIndex = 4
        Me.cmdRefresh.Text = "Refresh"
        Me.cmdRefresh.UseVisualStyleBackColor = True
        '
        'dgvVisTeamStats
        '
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvVisTeamStats.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvVisTeamStats.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvVisTeamStats.Location = New System.Drawing.Point(7, 592)
        Me.dgvVisTeamStats.Name = "dgvVisTeamStats"
        Me.dgvVisTeamStats.ReadOnly = True
        Me.dgvVisTeamStats.RowHeadersVisible = False
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvVisTeamStats.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvVisTeamStats.Size = New System.Drawing.Size(798, 45)
        Me.dgvVisTeamStats.TabIndex = 5
        '
        'dgvHomeTeamStats
        '
        Me.dgvHomeTeamStats.AllowUserToAddRows = False
        Me.dgvHomeTeamStats.AllowUserToDeleteRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvHomeTeamStats.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvHomeTeamStats.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvHomeTeamStats.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgvHomeTeamStats.Location = New System.Drawing.Point(7, 274)
        Me.dgvHomeTeamStats.Name = "dgvHomeTeamStats"
        Me.dgvHomeTeamStats.ReadOnly = True
        Me.dgvHomeTeamStats.RowHeadersVisible = False
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvHomeTeamStats.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgvHomeTeamStats.Size = New System.Drawing.Size(798, 45)
        Me.dgvHomeTeamStats.TabIndex = 6
        '
        'frmPlayerStats
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(817, 651)
        Me.Controls.Add(Me.dgvHomeTeamStats)
        Me.Controls.Add(Me.dgvVisTeamStats)
        Me.Controls.Add(Me.cmdRefresh)
        Me.Controls.Add(Me.dgvVisStats)
        Me.Controls.Add(Me.dgvHomeStats)
        Me.Controls.Add(Me.lblVis)
        Me.Controls.Add(Me.lblHome)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(ComponentResourceManager.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mainMenu1
        Me.Name = "frmPlayerStats"
        Me.Text = "Player Stats"
        CType(Me.dgvHomeStats, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvVisStats, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvVisTeamStats, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvHomeTeamStats, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private mainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents lblHome As System.Windows.Forms.Label
    Friend WithEvents lblVis As System.Windows.Forms.Label
    Friend WithEvents dgvHomeStats As System.Windows.Forms.DataGridView
    Friend WithEvents dgvVisStats As System.Windows.Forms.DataGridView
    Friend WithEvents cmdRefresh As System.Windows.Forms.Button
    Friend WithEvents dgvVisTeamStats As System.Windows.Forms.DataGridView
    Friend WithEvents dgvHomeTeamStats As System.Windows.Forms.DataGridView
End Class
