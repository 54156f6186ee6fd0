<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmErrorDialog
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
        Me.lblErrorMsg = New System.Windows.Forms.Label
        Me.cmdShowDetails = New System.Windows.Forms.Button
        Me.txtErrorDetail = New System.Windows.Forms.TextBox
        Me.cmdExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblErrorMsg
        '
        Me.lblErrorMsg.AutoSize = True
        Me.lblErrorMsg.Location = New System.Drawing.Point(13, 13)
        Me.lblErrorMsg.Name = "lblErrorMsg"
        Me.lblErrorMsg.Size = New System.Drawing.Size(59, 13)
        Me.lblErrorMsg.TabIndex = 1
        Me.lblErrorMsg.Text = "lblErrorMsg"
        '
        'cmdShowDetails
        '
        Me.cmdShowDetails.Location = New System.Drawing.Point(16, 52)
        Me.cmdShowDetails.Name = "cmdShowDetails"
        Me.cmdShowDetails.Size = New System.Drawing.Size(75, 23)
        Me.cmdShowDetails.TabIndex = 2
        Me.cmdShowDetails.Text = "Details >>"
        Me.cmdShowDetails.UseVisualStyleBackColor = True
        '
        'txtErrorDetail
        '
        Me.txtErrorDetail.Location = New System.Drawing.Point(12, 97)
        Me.txtErrorDetail.Multiline = True
        Me.txtErrorDetail.Name = "txtErrorDetail"
        Me.txtErrorDetail.ReadOnly = True
        Me.txtErrorDetail.Size = New System.Drawing.Size(316, 149)
        Me.txtErrorDetail.TabIndex = 3
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(253, 52)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(75, 23)
        Me.cmdExit.TabIndex = 4
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'frmErrorDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(344, 263)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.txtErrorDetail)
        Me.Controls.Add(Me.cmdShowDetails)
        Me.Controls.Add(Me.lblErrorMsg)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmErrorDialog"
        Me.ShowInTaskbar = False
        Me.Text = "frmErrorDialog"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblErrorMsg As System.Windows.Forms.Label
    Friend WithEvents cmdShowDetails As System.Windows.Forms.Button
    Friend WithEvents txtErrorDetail As System.Windows.Forms.TextBox
    Friend WithEvents cmdExit As System.Windows.Forms.Button
End Class
