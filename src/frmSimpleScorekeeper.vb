' Declares the scorekeeper form's WithEvents controls (buttons, labels, menu items, the plays
' grid, clock text boxes and a game timer) along with its private state: scorekeeper and
' customization objects, home and visitor selections, keypad mode and colours. The constructor
' only calls InitializeComponent, and Dispose releases the component container before the base
' form cleans up.
Option Explicit On


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSimpleScorekeeper
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmdORebound As System.Windows.Forms.Button
    Friend WithEvents cmdTurnover As System.Windows.Forms.Button
    Friend WithEvents lblSelPlayerTO As System.Windows.Forms.Label
    Friend WithEvents lblHomeTurnovers As System.Windows.Forms.Label
    Friend WithEvents lblVisTurnovers As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents grpKeypad As System.Windows.Forms.GroupBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewGameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenGameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveGameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CorrectStatsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewStatsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomizeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dgvLastPlays As System.Windows.Forms.DataGridView
    Friend WithEvents cmdShowScoreHistory As System.Windows.Forms.Button
    Friend WithEvents cmdStartStop As System.Windows.Forms.Button
    Friend WithEvents txtSeconds As System.Windows.Forms.TextBox
    Friend WithEvents txtMinutes As System.Windows.Forms.TextBox
    Friend WithEvents GameTimer As System.Windows.Forms.Timer
    Friend WithEvents cmdViewPlyrStats As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

#Region "Declarations"
    Private sk As clsScorekeeper
    Private cust As clsCustomize
    ''' <summary>
    ''' Both selection indexes and the keypad player number start at -1 rather than 0, and both side
    ''' flags start set to True, favouring the home team.
    ''' </summary>
    Private iSelHomePlayer As Integer = -1
    Private iSelVisPlayer As Integer = -1
    Private bKeyPadHome As Boolean = True
    Private iKeyPadPlayerNum As Integer = -1
    Private bHomePlayerSelected As Boolean = True
    Private myFormBackColor As System.Drawing.Color = Color.AliceBlue
    Private myButtonBackColor As System.Drawing.Color = Color.Transparent
    ''' <summary>
    ''' The field initializer creates this instance, so the stats form exists as soon as this form
    ''' is constructed, and WithEvents lets this class handle its events.
    ''' </summary>
    Public WithEvents frmPlayerStats As New frmPlayerStats

    ''' <summary>
    ''' The table is named "Plays" but starts with no columns or rows.
    ''' </summary>
    Private dtblPlays As New DataTable("Plays")
    Private notify As clsNotify
#End Region

    ''' <summary>
    ''' Field initializers, including the stats form and plays table, have already run when
    ''' InitializeComponent is called.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only when disposing is True and it is not Nothing, while the
        ' base form is disposed in every case.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
