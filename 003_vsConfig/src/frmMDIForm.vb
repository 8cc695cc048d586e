' Declares the fields of the designer-managed half of a partial MDI form class that inherits Form:
' one tooltip component plus menu strip items and separators. Option Strict Off in this file
' allows late binding and implicit narrowing conversions.
Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmMDIForm
#Region "Declarations"
    Inherits System.Windows.Forms.Form
#End Region

#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' Public and without WithEvents, so no Handles clause can bind to this tooltip's events.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets methods attach to these items' events through Handles clauses; Friend keeps
    ''' them visible across the assembly.
    ''' </summary>
    Friend WithEvents mnuGT As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Field declaration order does not set menu order; that comes from the order items are added
    ''' to a parent's item collection.
    ''' </summary>
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuCANInterface As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuKBit250 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuKBit500 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMBit1000 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuOBDIIInterface As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SAEStandardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator33 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AudiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LamborghiniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PorscheToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FerrariToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AstonMartinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuConvert_1 As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
