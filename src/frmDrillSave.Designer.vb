<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDrillSave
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDrillSave))
        Me.txtDrillName = New System.Windows.Forms.TextBox
        Me.cbDrillType = New System.Windows.Forms.ComboBox
        Me.txtDrill = New System.Windows.Forms.TextBox
        Me.txtComments = New System.Windows.Forms.TextBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cbAgeGroup = New System.Windows.Forms.ComboBox
        Me.cmdNewDrill = New System.Windows.Forms.Button
        Me.lblDrillName = New System.Windows.Forms.Label
        Me.lblDrillType = New System.Windows.Forms.Label
        Me.lblAgeGroup = New System.Windows.Forms.Label
        Me.lblDrill = New System.Windows.Forms.Label
        Me.lblComments = New System.Windows.Forms.Label
        Me.cmdExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'txtDrillName
        '
        Me.txtDrillName.Location = New System.Drawing.Point(70, 8)
        Me.txtDrillName.Name = "txtDrillName"
        Me.txtDrillName.Size = New System.Drawing.Size(208, 20)
        Me.txtDrillName.TabIndex = 0
        '
        'cbDrillType
        '
        Me.cbDrillType.FormattingEnabled = True
        Me.cbDrillType.Location = New System.Drawing.Point(70, 34)
        Me.cbDrillType.Name = "cbDrillType"
        Me.cbDrillType.Size = New System.Drawing.Size(137, 21)
        Me.cbDrillType.TabIndex = 1
        '
        'txtDrill
        '
        Me.txtDrill.Location = New System.Drawing.Point(70, 106)
        Me.txtDrill.Multiline = True
        Me.txtDrill.Name = "txtDrill"
        Me.txtDrill.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDrill.Size = New System.Drawing.Size(532, 164)
        Me.txtDrill.TabIndex = 3
        Me.txtDrill.WordWrap = False
        '
        'txtComments
        '
        Me.txtComments.Location = New System.Drawing.Point(70, 276)
        Me.txtComments.Multiline = True
        Me.txtComments.Name = "txtComments"
        Me.txtComments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtComments.Size = New System.Drawing.Size(532, 88)
        Me.txtComments.TabIndex = 4
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(70, 377)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 5
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cbAgeGroup
        '
        Me.cbAgeGroup.FormattingEnabled = True
        Me.cbAgeGroup.Location = New System.Drawing.Point(70, 62)
        Me.cbAgeGroup.Name = "cbAgeGroup"
        Me.cbAgeGroup.Size = New System.Drawing.Size(137, 21)
        Me.cbAgeGroup.TabIndex = 2
        '
        'cmdNewDrill
        '
        Me.cmdNewDrill.Location = New System.Drawing.Point(151, 377)
        Me.cmdNewDrill.Name = "cmdNewDrill"
        Me.cmdNewDrill.Size = New System.Drawing.Size(75, 23)
        Me.cmdNewDrill.TabIndex = 6
        Me.cmdNewDrill.Text = "New Drill"
        Me.cmdNewDrill.UseVisualStyleBackColor = True
        '
        'lblDrillName
        '
        Me.lblDrillName.AutoSize = True
        Me.lblDrillName.Location = New System.Drawing.Point(6, 15)
        Me.lblDrillName.Name = "lblDrillName"
        Me.lblDrillName.Size = New System.Drawing.Size(58, 13)
        Me.lblDrillName.TabIndex = 8
        Me.lblDrillName.Text = "Drill Name:"
        '
        'lblDrillType
        '
        Me.lblDrillType.AutoSize = True
        Me.lblDrillType.Location = New System.Drawing.Point(9, 41)
        Me.lblDrillType.Name = "lblDrillType"
        Me.lblDrillType.Size = New System.Drawing.Size(54, 13)
        Me.lblDrillType.TabIndex = 9
        Me.lblDrillType.Text = "Drill Type:"
        '
        'lblAgeGroup
        '
        Me.lblAgeGroup.AutoSize = True
        Me.lblAgeGroup.Location = New System.Drawing.Point(6, 70)
        Me.lblAgeGroup.Name = "lblAgeGroup"
        Me.lblAgeGroup.Size = New System.Drawing.Size(61, 13)
        Me.lblAgeGroup.TabIndex = 10
        Me.lblAgeGroup.Text = "Age Group:"
        '
        'lblDrill
        '
        Me.lblDrill.AutoSize = True
        Me.lblDrill.Location = New System.Drawing.Point(36, 106)
        Me.lblDrill.Name = "lblDrill"
        Me.lblDrill.Size = New System.Drawing.Size(27, 13)
        Me.lblDrill.TabIndex = 11
        Me.lblDrill.Text = "Drill:"
        '
        'lblComments
        '
        Me.lblComments.AutoSize = True
        Me.lblComments.Location = New System.Drawing.Point(6, 276)
        Me.lblComments.Name = "lblComments"
        Me.lblComments.Size = New System.Drawing.Size(59, 13)
        Me.lblComments.TabIndex = 12
        Me.lblComments.Text = "Comments:"
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(275, 377)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(75, 23)
        Me.cmdExit.TabIndex = 13
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'frmDrillSave
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(613, 417)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.lblComments)
        Me.Controls.Add(Me.lblDrill)
        Me.Controls.Add(Me.lblAgeGroup)
        Me.Controls.Add(Me.lblDrillType)
        Me.Controls.Add(Me.lblDrillName)
        Me.Controls.Add(Me.cmdNewDrill)
        Me.Controls.Add(Me.cbAgeGroup)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.txtComments)
        Me.Controls.Add(Me.txtDrill)
        Me.Controls.Add(Me.cbDrillType)
        Me.Controls.Add(Me.txtDrillName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDrillSave"
        Me.Text = "Save Drill"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDrillName As System.Windows.Forms.TextBox
    Friend WithEvents cbDrillType As System.Windows.Forms.ComboBox
    Friend WithEvents txtDrill As System.Windows.Forms.TextBox
    Friend WithEvents txtComments As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cbAgeGroup As System.Windows.Forms.ComboBox
    Friend WithEvents cmdNewDrill As System.Windows.Forms.Button
    Friend WithEvents lblDrillName As System.Windows.Forms.Label
    Friend WithEvents lblDrillType As System.Windows.Forms.Label
    Friend WithEvents lblAgeGroup As System.Windows.Forms.Label
    Friend WithEvents lblDrill As System.Windows.Forms.Label
    Friend WithEvents lblComments As System.Windows.Forms.Label
    Friend WithEvents cmdExit As System.Windows.Forms.Button
End Class
