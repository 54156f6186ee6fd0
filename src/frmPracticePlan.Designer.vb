<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPracticePlan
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPracticePlan))
        Me.cbTeams = New System.Windows.Forms.ComboBox
        Me.cbSeasons = New System.Windows.Forms.ComboBox
        Me.dtpickPracticeDate = New System.Windows.Forms.DateTimePicker
        Me.txtShortDesc = New System.Windows.Forms.TextBox
        Me.rtxtPlan = New System.Windows.Forms.RichTextBox
        Me.rtxtComments = New System.Windows.Forms.RichTextBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdPrint = New System.Windows.Forms.Button
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.lblTeam = New System.Windows.Forms.Label
        Me.lblSeason = New System.Windows.Forms.Label
        Me.lblPracticeDate = New System.Windows.Forms.Label
        Me.lblShortDesc = New System.Windows.Forms.Label
        Me.lblPlan = New System.Windows.Forms.Label
        Me.lblComments = New System.Windows.Forms.Label
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.cmdSelectDrill = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'cbTeams
        '
        Me.cbTeams.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTeams.FormattingEnabled = True
        Me.cbTeams.Location = New System.Drawing.Point(108, 14)
        Me.cbTeams.Name = "cbTeams"
        Me.cbTeams.Size = New System.Drawing.Size(121, 21)
        Me.cbTeams.TabIndex = 0
        '
        'cbSeasons
        '
        Me.cbSeasons.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSeasons.FormattingEnabled = True
        Me.cbSeasons.Location = New System.Drawing.Point(108, 46)
        Me.cbSeasons.Name = "cbSeasons"
        Me.cbSeasons.Size = New System.Drawing.Size(121, 21)
        Me.cbSeasons.TabIndex = 1
        '
        'dtpickPracticeDate
        '
        Me.dtpickPracticeDate.CustomFormat = "MMMM dd, yyyy"
        Me.dtpickPracticeDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpickPracticeDate.Location = New System.Drawing.Point(108, 78)
        Me.dtpickPracticeDate.Name = "dtpickPracticeDate"
        Me.dtpickPracticeDate.Size = New System.Drawing.Size(135, 20)
        Me.dtpickPracticeDate.TabIndex = 2
        '
        'txtShortDesc
        '
        Me.txtShortDesc.Location = New System.Drawing.Point(108, 110)
        Me.txtShortDesc.MaxLength = 255
        Me.txtShortDesc.Name = "txtShortDesc"
        Me.txtShortDesc.Size = New System.Drawing.Size(361, 20)
        Me.txtShortDesc.TabIndex = 3
        '
        'rtxtPlan
        '
        Me.rtxtPlan.Location = New System.Drawing.Point(108, 157)
        Me.rtxtPlan.Name = "rtxtPlan"
        Me.rtxtPlan.Size = New System.Drawing.Size(532, 305)
        Me.rtxtPlan.TabIndex = 4
        Me.rtxtPlan.Text = ""
        Me.rtxtPlan.WordWrap = False
        '
        'rtxtComments
        '
        Me.rtxtComments.Location = New System.Drawing.Point(108, 491)
        Me.rtxtComments.Name = "rtxtComments"
        Me.rtxtComments.Size = New System.Drawing.Size(532, 96)
        Me.rtxtComments.TabIndex = 5
        Me.rtxtComments.Text = ""
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(227, 605)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 6
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(308, 605)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(75, 23)
        Me.cmdPrint.TabIndex = 7
        Me.cmdPrint.Text = "Print"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDocument1
        '
        '
        'lblTeam
        '
        Me.lblTeam.AutoSize = True
        Me.lblTeam.Location = New System.Drawing.Point(65, 22)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(37, 13)
        Me.lblTeam.TabIndex = 8
        Me.lblTeam.Text = "Team:"
        '
        'lblSeason
        '
        Me.lblSeason.AutoSize = True
        Me.lblSeason.Location = New System.Drawing.Point(56, 54)
        Me.lblSeason.Name = "lblSeason"
        Me.lblSeason.Size = New System.Drawing.Size(46, 13)
        Me.lblSeason.TabIndex = 9
        Me.lblSeason.Text = "Season:"
        '
        'lblPracticeDate
        '
        Me.lblPracticeDate.AutoSize = True
        Me.lblPracticeDate.Location = New System.Drawing.Point(27, 85)
        Me.lblPracticeDate.Name = "lblPracticeDate"
        Me.lblPracticeDate.Size = New System.Drawing.Size(75, 13)
        Me.lblPracticeDate.TabIndex = 10
        Me.lblPracticeDate.Text = "Practice Date:"
        '
        'lblShortDesc
        '
        Me.lblShortDesc.AutoSize = True
        Me.lblShortDesc.Location = New System.Drawing.Point(12, 117)
        Me.lblShortDesc.Name = "lblShortDesc"
        Me.lblShortDesc.Size = New System.Drawing.Size(91, 13)
        Me.lblShortDesc.TabIndex = 11
        Me.lblShortDesc.Text = "Short Description:"
        '
        'lblPlan
        '
        Me.lblPlan.AutoSize = True
        Me.lblPlan.Location = New System.Drawing.Point(105, 141)
        Me.lblPlan.Name = "lblPlan"
        Me.lblPlan.Size = New System.Drawing.Size(31, 13)
        Me.lblPlan.TabIndex = 12
        Me.lblPlan.Text = "Plan:"
        '
        'lblComments
        '
        Me.lblComments.AutoSize = True
        Me.lblComments.Location = New System.Drawing.Point(105, 475)
        Me.lblComments.Name = "lblComments"
        Me.lblComments.Size = New System.Drawing.Size(59, 13)
        Me.lblComments.TabIndex = 13
        Me.lblComments.Text = "Comments:"
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(397, 605)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(75, 23)
        Me.cmdDelete.TabIndex = 14
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdSelectDrill
        '
        Me.cmdSelectDrill.Location = New System.Drawing.Point(565, 107)
        Me.cmdSelectDrill.Name = "cmdSelectDrill"
        Me.cmdSelectDrill.Size = New System.Drawing.Size(75, 23)
        Me.cmdSelectDrill.TabIndex = 16
        Me.cmdSelectDrill.Text = "Drills..."
        Me.cmdSelectDrill.UseVisualStyleBackColor = True
        '
        'frmPracticePlan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(656, 644)
        Me.Controls.Add(Me.cmdSelectDrill)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.lblComments)
        Me.Controls.Add(Me.lblPlan)
        Me.Controls.Add(Me.lblShortDesc)
        Me.Controls.Add(Me.lblPracticeDate)
        Me.Controls.Add(Me.lblSeason)
        Me.Controls.Add(Me.lblTeam)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.rtxtComments)
        Me.Controls.Add(Me.rtxtPlan)
        Me.Controls.Add(Me.txtShortDesc)
        Me.Controls.Add(Me.dtpickPracticeDate)
        Me.Controls.Add(Me.cbSeasons)
        Me.Controls.Add(Me.cbTeams)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPracticePlan"
        Me.Text = "Practice Plan"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cbTeams As System.Windows.Forms.ComboBox
    Friend WithEvents cbSeasons As System.Windows.Forms.ComboBox
    Friend WithEvents dtpickPracticeDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtShortDesc As System.Windows.Forms.TextBox
    Friend WithEvents rtxtPlan As System.Windows.Forms.RichTextBox
    Friend WithEvents rtxtComments As System.Windows.Forms.RichTextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents lblTeam As System.Windows.Forms.Label
    Friend WithEvents lblSeason As System.Windows.Forms.Label
    Friend WithEvents lblPracticeDate As System.Windows.Forms.Label
    Friend WithEvents lblShortDesc As System.Windows.Forms.Label
    Friend WithEvents lblPlan As System.Windows.Forms.Label
    Friend WithEvents lblComments As System.Windows.Forms.Label
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdSelectDrill As System.Windows.Forms.Button
End Class
