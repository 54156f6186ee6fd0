<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomColors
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustomColors))
        Me.lblFormBackColor = New System.Windows.Forms.Label()
        Me.lblHomeColor = New System.Windows.Forms.Label()
        Me.lblVisColor = New System.Windows.Forms.Label()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.cmdSelButtonColor = New System.Windows.Forms.Button()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblFormBackColor
        '
        Me.lblFormBackColor.AutoSize = True
        Me.lblFormBackColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormBackColor.Location = New System.Drawing.Point(38, 9)
        Me.lblFormBackColor.Name = "lblFormBackColor"
        Me.lblFormBackColor.Size = New System.Drawing.Size(112, 17)
        Me.lblFormBackColor.TabIndex = 0
        Me.lblFormBackColor.Text = "Form Back Color"
        '
        'lblHomeColor
        '
        Me.lblHomeColor.AutoSize = True
        Me.lblHomeColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHomeColor.Location = New System.Drawing.Point(40, 41)
        Me.lblHomeColor.Name = "lblHomeColor"
        Me.lblHomeColor.Size = New System.Drawing.Size(82, 17)
        Me.lblHomeColor.TabIndex = 1
        Me.lblHomeColor.Text = "Home Color"
        '
        'lblVisColor
        '
        Me.lblVisColor.AutoSize = True
        Me.lblVisColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVisColor.Location = New System.Drawing.Point(40, 71)
        Me.lblVisColor.Name = "lblVisColor"
        Me.lblVisColor.Size = New System.Drawing.Size(84, 17)
        Me.lblVisColor.TabIndex = 2
        Me.lblVisColor.Text = "Visitor Color"
        '
        'ColorDialog1
        '
        Me.ColorDialog1.AnyColor = True
        '
        'cmdSelButtonColor
        '
        Me.cmdSelButtonColor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSelButtonColor.Location = New System.Drawing.Point(43, 102)
        Me.cmdSelButtonColor.Name = "cmdSelButtonColor"
        Me.cmdSelButtonColor.Size = New System.Drawing.Size(120, 37)
        Me.cmdSelButtonColor.TabIndex = 3
        Me.cmdSelButtonColor.Text = "Selected Button Color"
        Me.cmdSelButtonColor.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSave.Location = New System.Drawing.Point(43, 165)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(122, 39)
        Me.cmdSave.TabIndex = 4
        Me.cmdSave.Text = "Save Color Choices"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'frmCustomColors
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(198, 222)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdSelButtonColor)
        Me.Controls.Add(Me.lblVisColor)
        Me.Controls.Add(Me.lblHomeColor)
        Me.Controls.Add(Me.lblFormBackColor)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCustomColors"
        Me.Text = "Customize Colors"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFormBackColor As System.Windows.Forms.Label
    Friend WithEvents lblHomeColor As System.Windows.Forms.Label
    Friend WithEvents lblVisColor As System.Windows.Forms.Label
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents cmdSelButtonColor As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
End Class
