<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewGame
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNewGame))
		Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
		Me.txtGameFilePath = New System.Windows.Forms.TextBox
		Me.cmdSelGameFilePath = New System.Windows.Forms.Button
		Me.txtHome = New System.Windows.Forms.TextBox
		Me.dtpickGameDate = New System.Windows.Forms.DateTimePicker
		Me.cmdOK = New System.Windows.Forms.Button
		Me.lblPath = New System.Windows.Forms.Label
		Me.lblHeader = New System.Windows.Forms.Label
		Me.lblHome = New System.Windows.Forms.Label
		Me.lblGameDate = New System.Windows.Forms.Label
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.lblVisitor = New System.Windows.Forms.Label
		Me.txtVisitor = New System.Windows.Forms.TextBox
		Me.SuspendLayout()
		'
		'txtGameFilePath
		'
		Me.txtGameFilePath.Location = New System.Drawing.Point(78, 39)
		Me.txtGameFilePath.Name = "txtGameFilePath"
		Me.txtGameFilePath.Size = New System.Drawing.Size(198, 20)
		Me.txtGameFilePath.TabIndex = 0
		'
		'cmdSelGameFilePath
		'
		Me.cmdSelGameFilePath.Location = New System.Drawing.Point(279, 39)
		Me.cmdSelGameFilePath.Name = "cmdSelGameFilePath"
		Me.cmdSelGameFilePath.Size = New System.Drawing.Size(34, 20)
		Me.cmdSelGameFilePath.TabIndex = 1
		Me.cmdSelGameFilePath.Text = "..."
		Me.cmdSelGameFilePath.UseVisualStyleBackColor = True
		'
		'txtHome
		'
		Me.txtHome.Location = New System.Drawing.Point(78, 65)
		Me.txtHome.Name = "txtHome"
		Me.txtHome.Size = New System.Drawing.Size(135, 20)
		Me.txtHome.TabIndex = 2
		'
		'dtpickGameDate
		'
		Me.dtpickGameDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me.dtpickGameDate.Location = New System.Drawing.Point(77, 119)
		Me.dtpickGameDate.Name = "dtpickGameDate"
		Me.dtpickGameDate.Size = New System.Drawing.Size(100, 20)
		Me.dtpickGameDate.TabIndex = 4
		'
		'cmdOK
		'
		Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cmdOK.Location = New System.Drawing.Point(77, 149)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.Size = New System.Drawing.Size(75, 23)
		Me.cmdOK.TabIndex = 5
		Me.cmdOK.Text = "OK"
		Me.cmdOK.UseVisualStyleBackColor = True
		'
		'lblPath
		'
		Me.lblPath.AutoSize = True
		Me.lblPath.Location = New System.Drawing.Point(40, 45)
		Me.lblPath.Name = "lblPath"
		Me.lblPath.Size = New System.Drawing.Size(32, 13)
		Me.lblPath.TabIndex = 5
		Me.lblPath.Text = "Path:"
		'
		'lblHeader
		'
		Me.lblHeader.AutoSize = True
		Me.lblHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblHeader.Location = New System.Drawing.Point(74, 9)
		Me.lblHeader.Name = "lblHeader"
		Me.lblHeader.Size = New System.Drawing.Size(140, 20)
		Me.lblHeader.TabIndex = 6
		Me.lblHeader.Text = "Create New Game"
		'
		'lblHome
		'
		Me.lblHome.AutoSize = True
		Me.lblHome.Location = New System.Drawing.Point(34, 72)
		Me.lblHome.Name = "lblHome"
		Me.lblHome.Size = New System.Drawing.Size(38, 13)
		Me.lblHome.TabIndex = 7
		Me.lblHome.Text = "Home:"
		'
		'lblGameDate
		'
		Me.lblGameDate.AutoSize = True
		Me.lblGameDate.Location = New System.Drawing.Point(7, 123)
		Me.lblGameDate.Name = "lblGameDate"
		Me.lblGameDate.Size = New System.Drawing.Size(64, 13)
		Me.lblGameDate.TabIndex = 8
		Me.lblGameDate.Text = "Game Date:"
		'
		'cmdCancel
		'
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Location = New System.Drawing.Point(158, 149)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
		Me.cmdCancel.TabIndex = 6
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = True
		'
		'lblVisitor
		'
		Me.lblVisitor.AutoSize = True
		Me.lblVisitor.Location = New System.Drawing.Point(34, 98)
		Me.lblVisitor.Name = "lblVisitor"
		Me.lblVisitor.Size = New System.Drawing.Size(38, 13)
		Me.lblVisitor.TabIndex = 12
		Me.lblVisitor.Text = "Visitor:"
		'
		'txtVisitor
		'
		Me.txtVisitor.Location = New System.Drawing.Point(78, 91)
		Me.txtVisitor.Name = "txtVisitor"
		Me.txtVisitor.Size = New System.Drawing.Size(135, 20)
		Me.txtVisitor.TabIndex = 3
		'
		'frmNewGame
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(324, 186)
		Me.Controls.Add(Me.lblVisitor)
		Me.Controls.Add(Me.txtVisitor)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.lblGameDate)
		Me.Controls.Add(Me.lblHome)
		Me.Controls.Add(Me.lblHeader)
		Me.Controls.Add(Me.lblPath)
		Me.Controls.Add(Me.cmdOK)
		Me.Controls.Add(Me.dtpickGameDate)
		Me.Controls.Add(Me.txtHome)
		Me.Controls.Add(Me.cmdSelGameFilePath)
		Me.Controls.Add(Me.txtGameFilePath)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "frmNewGame"
		Me.Text = "Create Game"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents txtGameFilePath As System.Windows.Forms.TextBox
    Friend WithEvents cmdSelGameFilePath As System.Windows.Forms.Button
    Friend WithEvents txtHome As System.Windows.Forms.TextBox
    Friend WithEvents dtpickGameDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents lblPath As System.Windows.Forms.Label
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents lblHome As System.Windows.Forms.Label
    Friend WithEvents lblGameDate As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents lblVisitor As System.Windows.Forms.Label
    Friend WithEvents txtVisitor As System.Windows.Forms.TextBox
End Class
