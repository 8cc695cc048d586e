' Declares, in one part of a partial form class, the menu item fields for undo, scrolling, zoom
' and position commands; because they are WithEvents, methods elsewhere in the class can take
' their events through Handles clauses.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.PowerPacks
Partial Friend Class frmMDIForm
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' These are Public, so code outside the form can reach and change each item directly.
	''' </summary>
	Public WithEvents mnuUndoLast As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuScrolLeft As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuScrollRight As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuZoom As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuZoomIn As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuZoomOut As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuZoomAll As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuZoomCursor As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuGotoStart As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuGotoEnd As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuMoveMin As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuMoveMax As System.Windows.Forms.ToolStripMenuItem
End Class
