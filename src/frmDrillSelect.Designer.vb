<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDrillSelect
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDrillSelect))
        Me.lstAgeGroup = New System.Windows.Forms.ListBox()
        Me.txtDrill = New System.Windows.Forms.TextBox()
        Me.lstDrillType = New System.Windows.Forms.ListBox()
        Me.cmdAddDrill = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.lblDrillType = New System.Windows.Forms.Label()
        Me.lblAgeGroup = New System.Windows.Forms.Label()
        Me.dgvDrills = New System.Windows.Forms.DataGridView()
        Me.Drill_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Drill_Type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Age_Group = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Drill_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Drill_Select = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Drill_Edit = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Drill_Delete = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.cmdEditAgeGroups = New System.Windows.Forms.Button()
        CType(Me.dgvDrills, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstAgeGroup
        '
        Me.lstAgeGroup.FormattingEnabled = True
        Me.lstAgeGroup.Location = New System.Drawing.Point(155, 33)
        Me.lstAgeGroup.Name = "lstAgeGroup"
        Me.lstAgeGroup.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstAgeGroup.Size = New System.Drawing.Size(137, 69)
        Me.lstAgeGroup.TabIndex = 3
        '
        'txtDrill
        '
        Me.txtDrill.Location = New System.Drawing.Point(480, 108)
        Me.txtDrill.Multiline = True
        Me.txtDrill.Name = "txtDrill"
        Me.txtDrill.ReadOnly = True
        Me.txtDrill.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDrill.Size = New System.Drawing.Size(450, 265)
        Me.txtDrill.TabIndex = 5
        Me.txtDrill.WordWrap = False
        '
        'lstDrillType
        '
        Me.lstDrillType.FormattingEnabled = True
        Me.lstDrillType.Location = New System.Drawing.Point(12, 33)
        Me.lstDrillType.Name = "lstDrillType"
        Me.lstDrillType.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstDrillType.Size = New System.Drawing.Size(137, 69)
        Me.lstDrillType.TabIndex = 6
        '
        'cmdAddDrill
        '
        Me.cmdAddDrill.Location = New System.Drawing.Point(399, 79)
        Me.cmdAddDrill.Name = "cmdAddDrill"
        Me.cmdAddDrill.Size = New System.Drawing.Size(75, 23)
        Me.cmdAddDrill.TabIndex = 1
        Me.cmdAddDrill.Text = "Add Drill"
        Me.cmdAddDrill.UseVisualStyleBackColor = True
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(480, 79)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(75, 23)
        Me.cmdExit.TabIndex = 7
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'lblDrillType
        '
        Me.lblDrillType.AutoSize = True
        Me.lblDrillType.Location = New System.Drawing.Point(12, 14)
        Me.lblDrillType.Name = "lblDrillType"
        Me.lblDrillType.Size = New System.Drawing.Size(54, 13)
        Me.lblDrillType.TabIndex = 9
        Me.lblDrillType.Text = "Drill Type:"
        '
        'lblAgeGroup
        '
        Me.lblAgeGroup.AutoSize = True
        Me.lblAgeGroup.Location = New System.Drawing.Point(155, 14)
        Me.lblAgeGroup.Name = "lblAgeGroup"
        Me.lblAgeGroup.Size = New System.Drawing.Size(61, 13)
        Me.lblAgeGroup.TabIndex = 10
        Me.lblAgeGroup.Text = "Age Group:"
        '
        'dgvDrills
        '
        Me.dgvDrills.AllowUserToAddRows = False
        Me.dgvDrills.AllowUserToDeleteRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dgvDrills.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvDrills.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.dgvDrills.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvDrills.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Drill_ID, Me.Drill_Type, Me.Age_Group, Me.Drill_Name, Me.Drill_Select, Me.Drill_Edit, Me.Drill_Delete})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvDrills.DefaultCellStyle = DataGridViewCellStyle9
        Me.dgvDrills.Location = New System.Drawing.Point(12, 108)
        Me.dgvDrills.MultiSelect = False
        Me.dgvDrills.Name = "dgvDrills"
        Me.dgvDrills.ReadOnly = True
        Me.dgvDrills.Size = New System.Drawing.Size(462, 265)
        Me.dgvDrills.TabIndex = 0
        '
        'Drill_ID
        '
        Me.Drill_ID.HeaderText = "Drill_ID"
        Me.Drill_ID.Name = "Drill_ID"
        Me.Drill_ID.ReadOnly = True
        Me.Drill_ID.Visible = False
        '
        'Drill_Type
        '
        Me.Drill_Type.HeaderText = "Type"
        Me.Drill_Type.Name = "Drill_Type"
        Me.Drill_Type.ReadOnly = True
        '
        'Age_Group
        '
        Me.Age_Group.HeaderText = "Age"
        Me.Age_Group.Name = "Age_Group"
        Me.Age_Group.ReadOnly = True
        Me.Age_Group.Width = 50
        '
        'Drill_Name
        '
        Me.Drill_Name.HeaderText = "Name"
        Me.Drill_Name.Name = "Drill_Name"
        Me.Drill_Name.ReadOnly = True
        '
        'Drill_Select
        '
        Me.Drill_Select.HeaderText = "Select"
        Me.Drill_Select.Name = "Drill_Select"
        Me.Drill_Select.ReadOnly = True
        Me.Drill_Select.Width = 50
        '
        'Drill_Edit
        '
        Me.Drill_Edit.HeaderText = "Edit"
        Me.Drill_Edit.Name = "Drill_Edit"
        Me.Drill_Edit.ReadOnly = True
        Me.Drill_Edit.Width = 50
        '
        'Drill_Delete
        '
        Me.Drill_Delete.HeaderText = "Delete"
        Me.Drill_Delete.Name = "Drill_Delete"
        Me.Drill_Delete.ReadOnly = True
        Me.Drill_Delete.Width = 50
        '
        'cmdEditAgeGroups
        '
        Me.cmdEditAgeGroups.Location = New System.Drawing.Point(299, 33)
        Me.cmdEditAgeGroups.Name = "cmdEditAgeGroups"
        Me.cmdEditAgeGroups.Size = New System.Drawing.Size(111, 23)
        Me.cmdEditAgeGroups.TabIndex = 11
        Me.cmdEditAgeGroups.Text = "Edit Age Groups..."
        Me.cmdEditAgeGroups.UseVisualStyleBackColor = True
        '
        'frmDrillSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(938, 386)
        Me.Controls.Add(Me.cmdEditAgeGroups)
        Me.Controls.Add(Me.dgvDrills)
        Me.Controls.Add(Me.lblAgeGroup)
        Me.Controls.Add(Me.lblDrillType)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdAddDrill)
        Me.Controls.Add(Me.lstDrillType)
        Me.Controls.Add(Me.txtDrill)
        Me.Controls.Add(Me.lstAgeGroup)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDrillSelect"
        Me.Text = "Select Drill"
        CType(Me.dgvDrills, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstAgeGroup As System.Windows.Forms.ListBox
    Friend WithEvents txtDrill As System.Windows.Forms.TextBox
    Friend WithEvents lstDrillType As System.Windows.Forms.ListBox
    Friend WithEvents cmdAddDrill As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents lblDrillType As System.Windows.Forms.Label
    Friend WithEvents lblAgeGroup As System.Windows.Forms.Label
    Friend WithEvents dgvDrills As System.Windows.Forms.DataGridView
    Friend WithEvents Drill_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Drill_Type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Age_Group As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Drill_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Drill_Select As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Drill_Edit As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Drill_Delete As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents cmdEditAgeGroups As System.Windows.Forms.Button
End Class
