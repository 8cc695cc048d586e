Partial Class frmMDIForm
    Inherits System.Windows.Forms.Form

    Public WithEvents mnuOnTelemetryData As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAutoUpdate As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepZoom As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuTileGraphs As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSelectDatumLap As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuData As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuChlMacro0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuChlMacro1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuChlMacro2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuChlMacro3 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuChlMacro4 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuChlMacro5 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuChlMacro6 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuChlMacro7 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuChlMacro8 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuChlMacro9 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuMacros As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuReportSetup As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuReport As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepHide As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuHideLaps As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepCRpt As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuCloseReports As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuMemoryReport As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuReportS As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuLockLayout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuWindow As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuContents As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuIndex As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSearch As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepEmail As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuEmailSupport As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepAbout As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
End Class
