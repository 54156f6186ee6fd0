<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrintLineups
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintLineups))
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.lblTeam = New System.Windows.Forms.Label()
        Me.lblSeason = New System.Windows.Forms.Label()
        Me.lblGameNum = New System.Windows.Forms.Label()
        Me.lblPlayedAgainst = New System.Windows.Forms.Label()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.lblFont = New System.Windows.Forms.Label()
        Me.chkIncPosName = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'cmdPrint
        '
        Me.cmdPrint.Location = New System.Drawing.Point(12, 136)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(75, 23)
        Me.cmdPrint.TabIndex = 0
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
        Me.PrintPreviewDialog1.ShowIcon = False
        Me.PrintPreviewDialog1.Visible = False
        '
        'lblTeam
        '
        Me.lblTeam.AutoSize = True
        Me.lblTeam.Location = New System.Drawing.Point(12, 20)
        Me.lblTeam.Name = "lblTeam"
        Me.lblTeam.Size = New System.Drawing.Size(34, 13)
        Me.lblTeam.TabIndex = 1
        Me.lblTeam.Text = "Team"
        '
        'lblSeason
        '
        Me.lblSeason.AutoSize = True
        Me.lblSeason.Location = New System.Drawing.Point(12, 42)
        Me.lblSeason.Name = "lblSeason"
        Me.lblSeason.Size = New System.Drawing.Size(43, 13)
        Me.lblSeason.TabIndex = 2
        Me.lblSeason.Text = "Season"
        '
        'lblGameNum
        '
        Me.lblGameNum.AutoSize = True
        Me.lblGameNum.Location = New System.Drawing.Point(12, 65)
        Me.lblGameNum.Name = "lblGameNum"
        Me.lblGameNum.Size = New System.Drawing.Size(75, 13)
        Me.lblGameNum.TabIndex = 3
        Me.lblGameNum.Text = "Game Number"
        '
        'lblPlayedAgainst
        '
        Me.lblPlayedAgainst.AutoSize = True
        Me.lblPlayedAgainst.Location = New System.Drawing.Point(12, 89)
        Me.lblPlayedAgainst.Name = "lblPlayedAgainst"
        Me.lblPlayedAgainst.Size = New System.Drawing.Size(77, 13)
        Me.lblPlayedAgainst.TabIndex = 4
        Me.lblPlayedAgainst.Text = "Played Against"
        '
        'lblFont
        '
        Me.lblFont.AutoSize = True
        Me.lblFont.Location = New System.Drawing.Point(100, 141)
        Me.lblFont.Name = "lblFont"
        Me.lblFont.Size = New System.Drawing.Size(64, 13)
        Me.lblFont.TabIndex = 5
        Me.lblFont.Text = "Printed Font"
        '
        'chkIncPosName
        '
        Me.chkIncPosName.AutoSize = True
        Me.chkIncPosName.Checked = True
        Me.chkIncPosName.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIncPosName.Location = New System.Drawing.Point(15, 113)
        Me.chkIncPosName.Name = "chkIncPosName"
        Me.chkIncPosName.Size = New System.Drawing.Size(132, 17)
        Me.chkIncPosName.TabIndex = 6
        Me.chkIncPosName.Text = "Include Position Name"
        Me.chkIncPosName.UseVisualStyleBackColor = True
        '
        'frmPrintLineups
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(267, 175)
        Me.Controls.Add(Me.chkIncPosName)
        Me.Controls.Add(Me.lblFont)
        Me.Controls.Add(Me.lblPlayedAgainst)
        Me.Controls.Add(Me.lblGameNum)
        Me.Controls.Add(Me.lblSeason)
        Me.Controls.Add(Me.lblTeam)
        Me.Controls.Add(Me.cmdPrint)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmPrintLineups"
        Me.Text = "Print"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents lblTeam As System.Windows.Forms.Label
    Friend WithEvents lblSeason As System.Windows.Forms.Label
    Friend WithEvents lblGameNum As System.Windows.Forms.Label
    Friend WithEvents lblPlayedAgainst As System.Windows.Forms.Label
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents lblFont As System.Windows.Forms.Label
    Friend WithEvents chkIncPosName As System.Windows.Forms.CheckBox
End Class
