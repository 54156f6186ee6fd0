<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStatTypeEdit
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
        Me.dgvStatTypes = New System.Windows.Forms.DataGridView()
        Me.Stat_Type_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Stat_Type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Display_Name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sort_Order = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Is_Active = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        CType(Me.dgvStatTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgvStatTypes
        '
        Me.dgvStatTypes.AllowUserToAddRows = False
        Me.dgvStatTypes.AllowUserToDeleteRows = False
        Me.dgvStatTypes.BackgroundColor = System.Drawing.Color.Honeydew
        Me.dgvStatTypes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvStatTypes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Stat_Type_ID, Me.Stat_Type, Me.Display_Name, Me.Sort_Order, Me.Is_Active})
        Me.dgvStatTypes.Location = New System.Drawing.Point(12, 12)
        Me.dgvStatTypes.MultiSelect = False
        Me.dgvStatTypes.Name = "dgvStatTypes"
        Me.dgvStatTypes.RowHeadersVisible = False
        Me.dgvStatTypes.Size = New System.Drawing.Size(460, 330)
        Me.dgvStatTypes.TabIndex = 0
        '
        'Stat_Type_ID
        '
        Me.Stat_Type_ID.HeaderText = "Stat_Type_ID"
        Me.Stat_Type_ID.Name = "Stat_Type_ID"
        Me.Stat_Type_ID.Visible = False
        '
        'Stat_Type
        '
        Me.Stat_Type.HeaderText = "Stat Type"
        Me.Stat_Type.Name = "Stat_Type"
        Me.Stat_Type.ReadOnly = True
        '
        'Display_Name
        '
        Me.Display_Name.HeaderText = "Display Name"
        Me.Display_Name.Name = "Display_Name"
        Me.Display_Name.Width = 140
        '
        'Sort_Order
        '
        Me.Sort_Order.HeaderText = "Sort Order"
        Me.Sort_Order.Name = "Sort_Order"
        Me.Sort_Order.ValueType = GetType(Integer)
        '
        'Is_Active
        '
        Me.Is_Active.HeaderText = "Active"
        Me.Is_Active.Name = "Is_Active"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(316, 352)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 1
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(397, 352)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 23)
        Me.cmdClose.TabIndex = 2
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'frmStatTypeEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 387)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.dgvStatTypes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStatTypeEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Stat Types"
        CType(Me.dgvStatTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dgvStatTypes As System.Windows.Forms.DataGridView
    Friend WithEvents Stat_Type_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Stat_Type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Display_Name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sort_Order As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Is_Active As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
