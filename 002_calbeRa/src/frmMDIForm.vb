' Declares the controls and fields behind a Windows Forms window: file open, save and colour
' dialogs, a tooltip, several context menus with their items and separators, two split containers,
' a tree view with an image list, a tab control, a status strip, a timer, and two public string
' fields. Option Strict Off lets the whole file use late binding and implicit narrowing
' conversions without compile errors. Fields declared WithEvents can be named in Handles clauses,
' so event handlers bind to them by name.
Option Strict Off

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmMDIForm
	Inherits System.Windows.Forms.Form
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	''' <summary>
	''' ToolTip1 and the three dialog fields are not WithEvents, so no Handles clause can attach to
	''' them; any handler for their events needs AddHandler. The class is Friend, so Public here
	''' still limits access to the same assembly.
	''' </summary>
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public CMDialog1Open As System.Windows.Forms.OpenFileDialog
	Public CMDialog1Save As System.Windows.Forms.SaveFileDialog
	Public CMDialog1Color As System.Windows.Forms.ColorDialog
	''' <summary>
	''' With WithEvents, assigning a new object to the field detaches Handles-bound handlers from
	''' the old object and attaches them to the new one. Setting the field to Nothing detaches them.
	''' </summary>
	Friend WithEvents mnuEditFolder As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuAddFolder As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuDeleteFolder As System.Windows.Forms.ToolStripMenuItem
	''' <summary>
	''' mnuDatum, mnuChannel and mnuZoomTools are ContextMenuStrip fields, separate from the
	''' ToolStripMenuItem fields declared around them.
	''' </summary>
	Friend WithEvents mnuDatum As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents mnuSelectDatum As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuDatumLap As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuKillDatum As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuChannel As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents mnuAddChannel As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuReplaceChannel As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuAddGlobal As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuReplaceAllChannels As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuReplaceGlobal As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuScalings As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuParameters As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuChannelColor As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuEvents As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuDeleteChannel As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuDeleteGlobal As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents SplitGraph As System.Windows.Forms.SplitContainer
	Friend WithEvents SplitFolder As System.Windows.Forms.SplitContainer
	Friend WithEvents tvwChannels As System.Windows.Forms.TreeView
	Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
	Friend WithEvents tabGraphs As System.Windows.Forms.TabControl
	Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
	Friend WithEvents ssMessage As System.Windows.Forms.StatusStrip
	Friend WithEvents ssMessage1 As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents mnuZoomTools As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuWireFrame As System.Windows.Forms.ToolStripMenuItem
	''' <summary>
	''' Timer2 is WithEvents, so a Tick handler can bind to it through a Handles clause.
	''' </summary>
	Friend WithEvents Timer2 As System.Windows.Forms.Timer
	Friend WithEvents mnuZeroChannels As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuNGK As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuRunData As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuDriveShaft As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuSparkAdvance As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuOpenGroupEditor As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuSynchronizeOuting As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripButton27 As System.Windows.Forms.ToolStripButton
	Friend WithEvents mnuZeroShocks As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuZeroGSensors As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator59 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuRefresh As System.Windows.Forms.ToolStripMenuItem
	''' <summary>
	''' NodeTag and ChannelTag start as Nothing until assigned. In Visual Basic, comparing Nothing
	''' to "" with = gives True, but calling a member such as Length on Nothing throws.
	''' </summary>
	Public NodeTag As String
	Public ChannelTag As String
End Class
