' Defines the designer half of a setup-sheet dialog form. The constructor builds the controls
' through InitializeComponent, and Dispose releases the designer's component container before the
' base form cleans up. The fields hold the controls that the rest of the partial class works with:
' OK and Cancel buttons, combo boxes, a group of text boxes and a comments box.
Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmSetupSheet
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		' The base form must be constructed before InitializeComponent creates and adds controls
		' to it.
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is True only on an explicit Dispose call, so the container is not touched
		' during finalization.
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' Runs whether Disposing is True or False, so the base form always gets to release its own
		' resources.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	''' <summary>
	''' WithEvents lets handler methods in the class attach to these controls' events with Handles
	''' clauses.
	''' </summary>
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents ImageList1 As System.Windows.Forms.ImageList
	Friend WithEvents cboNumber As System.Windows.Forms.ComboBox
	Friend WithEvents Label25 As System.Windows.Forms.Label
	Friend WithEvents stbSetup As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
	Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
	Friend WithEvents txtM1320 As System.Windows.Forms.TextBox
	Friend WithEvents Label26 As System.Windows.Forms.Label
	Friend WithEvents Label27 As System.Windows.Forms.Label
	Friend WithEvents cboLane As System.Windows.Forms.ComboBox
	Friend WithEvents txtElapsed As System.Windows.Forms.TextBox
	Friend WithEvents Label28 As System.Windows.Forms.Label
	Friend WithEvents txtM1000 As System.Windows.Forms.TextBox
	Friend WithEvents Label29 As System.Windows.Forms.Label
	Friend WithEvents txtM660 As System.Windows.Forms.TextBox
	Friend WithEvents Label30 As System.Windows.Forms.Label
	Friend WithEvents txtM330 As System.Windows.Forms.TextBox
	Friend WithEvents Label31 As System.Windows.Forms.Label
	Friend WithEvents txtM60 As System.Windows.Forms.TextBox
	Friend WithEvents Label32 As System.Windows.Forms.Label
	Friend WithEvents txtT1000 As System.Windows.Forms.TextBox
	Friend WithEvents Label33 As System.Windows.Forms.Label
	Friend WithEvents txtT660 As System.Windows.Forms.TextBox
	Friend WithEvents Label34 As System.Windows.Forms.Label
	Friend WithEvents txtT330 As System.Windows.Forms.TextBox
	Friend WithEvents Label35 As System.Windows.Forms.Label
	Friend WithEvents txtT60 As System.Windows.Forms.TextBox
	Friend WithEvents Label36 As System.Windows.Forms.Label
	Friend WithEvents txtReaction As System.Windows.Forms.TextBox
	Friend WithEvents Label37 As System.Windows.Forms.Label
	Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
	Friend WithEvents txtComments As System.Windows.Forms.TextBox
#End Region

	''' <summary>
	''' At class level Dim makes a private instance field, which starts as Nothing for each new
	''' form.
	''' </summary>
	Dim SavedTrack As String

End Class
