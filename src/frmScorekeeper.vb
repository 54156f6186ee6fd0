' Declares the fields and lifetime plumbing of a Windows Forms window, and the other halves of
' this partial class attach behaviour to them. Each control field is declared WithEvents, so
' handler methods with Handles clauses connect to it when a control is assigned. Alongside the
' controls sit private state objects and selection values, all set by field initializers before
' the constructor body runs. The constructor must call InitializeComponent before any control
' field is touched, because each WithEvents field is Nothing until that call assigns it. Dispose
' releases the designer's component container on an explicit dispose and then always hands off to
' the base form.
Imports System.Data.OleDb
Imports System.Drawing.Color

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmScorekeeper
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new control to a WithEvents field detaches Handles-bound handlers from the old
    ''' value and attaches them to the new one, so replacing a control at run time keeps its event
    ''' wiring.
    ''' </summary>
    Friend WithEvents lblBreak As System.Windows.Forms.Label
    Friend WithEvents lblGame As System.Windows.Forms.Label
    Friend WithEvents cmdKeyPos As System.Windows.Forms.Button
    Friend WithEvents cmdKeyPadVis As System.Windows.Forms.Button
    Friend WithEvents cmdKey9 As System.Windows.Forms.Button
    Friend WithEvents cmdKeyPadHome As System.Windows.Forms.Button
    Friend WithEvents cmdKey8 As System.Windows.Forms.Button
    Friend WithEvents txtKeyPadVal As System.Windows.Forms.TextBox
    Friend WithEvents cmdKey7 As System.Windows.Forms.Button
    Friend WithEvents cmdKey4 As System.Windows.Forms.Button
    Friend WithEvents cmdKey0 As System.Windows.Forms.Button
    Friend WithEvents cmdKey5 As System.Windows.Forms.Button
    Friend WithEvents cmdKey3 As System.Windows.Forms.Button
    Friend WithEvents cmdKey6 As System.Windows.Forms.Button
    Friend WithEvents cmdKey2 As System.Windows.Forms.Button
    Friend WithEvents cmdKey1 As System.Windows.Forms.Button
    Friend WithEvents cmdBlock As System.Windows.Forms.Button
    Friend WithEvents cmdShot1 As System.Windows.Forms.Button
    Friend WithEvents cmdShot2 As System.Windows.Forms.Button
    Friend WithEvents cmdSteal As System.Windows.Forms.Button
    Friend WithEvents cmdShot3 As System.Windows.Forms.Button
    Friend WithEvents cmdDRebound As System.Windows.Forms.Button
    Friend WithEvents cmdAssist As System.Windows.Forms.Button
    Friend WithEvents cmdFoul As System.Windows.Forms.Button
    Friend WithEvents cmd1pt As System.Windows.Forms.Button
    Friend WithEvents cmd2pt As System.Windows.Forms.Button
    Friend WithEvents cmd3pt As System.Windows.Forms.Button
    Friend WithEvents lblSelPlayerFT As System.Windows.Forms.Label
    Friend WithEvents lblSelPlayerSteals As System.Windows.Forms.Label
    Friend WithEvents lblSelPlayerBlocks As System.Windows.Forms.Label
    Friend WithEvents lblSelPlayerAssists As System.Windows.Forms.Label
    Friend WithEvents lblSelPlayerRebs As System.Windows.Forms.Label
    Friend WithEvents lblSelPlayerShots As System.Windows.Forms.Label
    Friend WithEvents lblSelPlayerFouls As System.Windows.Forms.Label
    Friend WithEvents lblSelPlayerPts As System.Windows.Forms.Label
    Friend WithEvents cmdHomePlayer5 As System.Windows.Forms.Button
    Friend WithEvents cmdHomePlayer4 As System.Windows.Forms.Button
    Friend WithEvents cmdHomePlayer3 As System.Windows.Forms.Button
    Friend WithEvents cmdHomePlayer2 As System.Windows.Forms.Button
    Friend WithEvents cmdHomePlayer1 As System.Windows.Forms.Button
    Friend WithEvents cmdVisPlayer5 As System.Windows.Forms.Button
    Friend WithEvents cmdVisPlayer4 As System.Windows.Forms.Button
    Friend WithEvents cmdVisPlayer3 As System.Windows.Forms.Button
    Friend WithEvents cmdVisPlayer2 As System.Windows.Forms.Button
    Friend WithEvents cmdVisPlayer1 As System.Windows.Forms.Button
    Friend WithEvents lblSelPlayer As System.Windows.Forms.Label
    Friend WithEvents lblHomePts As System.Windows.Forms.Label
    Friend WithEvents lblHomeFouls As System.Windows.Forms.Label
    Friend WithEvents lblHomeShots As System.Windows.Forms.Label
    Friend WithEvents lblHomeRebs As System.Windows.Forms.Label
    Friend WithEvents lblHomeAssists As System.Windows.Forms.Label
    Friend WithEvents lblHomeBlocks As System.Windows.Forms.Label
    Friend WithEvents lblHomeSteals As System.Windows.Forms.Label
    Friend WithEvents lblHomeShots1 As System.Windows.Forms.Label
    Friend WithEvents lblHomeHead As System.Windows.Forms.Label
    Friend WithEvents lblVisHead As System.Windows.Forms.Label
    Friend WithEvents lblVisShots1 As System.Windows.Forms.Label
    Friend WithEvents lblVisSteals As System.Windows.Forms.Label
    Friend WithEvents lblVisBlocks As System.Windows.Forms.Label
    Friend WithEvents lblVisAssists As System.Windows.Forms.Label
    Friend WithEvents lblVisRebs As System.Windows.Forms.Label
    Friend WithEvents lblVisShots As System.Windows.Forms.Label
    Friend WithEvents lblVisFouls As System.Windows.Forms.Label
    Friend WithEvents lblVisPts As System.Windows.Forms.Label
    ''' <summary>
    ''' The dialog is a component rather than a child control, so it is not in the form's Controls
    ''' collection.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents numBreak As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmdORebound As System.Windows.Forms.Button
    Friend WithEvents cmdTurnover As System.Windows.Forms.Button
    Friend WithEvents lblSelPlayerTO As System.Windows.Forms.Label
    Friend WithEvents lblHomeTurnovers As System.Windows.Forms.Label
    Friend WithEvents lblVisTurnovers As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents grpKeypad As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The menu items below are reached through this strip's item tree, and their Click events fire
    ''' only once they are added to it.
    ''' </summary>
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
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so Tick handlers can update controls
    ''' such as txtMinutes and txtSeconds without marshalling.
    ''' </summary>
    Friend WithEvents GameTimer As System.Windows.Forms.Timer

    ''' <summary>
    ''' Field initializers run before the constructor body, so sk and cust already exist when
    ''' InitializeComponent runs and when any handler it wires up fires.
    ''' </summary>
    Private sk As New clsScorekeeper
    Private cust As New clsCustomize
    ''' <summary>
    ''' Both selection indices start at -1, which no zero-based index can hold, so code that reads
    ''' them before a player is chosen must allow for -1.
    ''' </summary>
    Private iSelHomePlayer As Integer = -1
    Private iSelVisPlayer As Integer = -1
    ''' <summary>
    ''' Both Boolean flags start True, so the home side is the default before the user makes any
    ''' choice.
    ''' </summary>
    Private bKeyPadHome As Boolean = True
    Private iKeyPadPlayerNum As Integer = -1
    Private bHomePlayerSelected As Boolean = True

    ''' <summary>
    ''' AliceBlue and Transparent are written bare because of the Imports System.Drawing.Color at
    ''' the top; removing that import breaks these two lines.
    ''' </summary>
    Private myFormBackColor As System.Drawing.Color = AliceBlue
    Private myButtonBackColor As System.Drawing.Color = Transparent

    ''' <summary>
    ''' This second form is created together with this one and exists even if never shown; being
    ''' Public and WithEvents, other code can reach it and this class can handle its events.
    ''' </summary>
    Public WithEvents frmPlayerStats As New frmPlayerStats
    ''' <summary>
    ''' A new DataTable has no columns, so columns must be defined before any row is added or bound
    ''' to a grid.
    ''' </summary>
    Private dtblPlays As New DataTable("Plays")
    Private notify As New clsNotify

    ''' <summary>
    ''' Nothing may use a control field before InitializeComponent returns; code placed above that
    ''' call would find those fields still Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False the call comes from finalization, where other managed objects
        ' may already be finalized, so the container is disposed only on an explicit Dispose and
        ' only if one was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's own handle and child controls are
        ' released even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

End Class
