Partial Class frmMDIForm
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents mnuAddOutings As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuReplaceOutings As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepIMport As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuUserExport As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSubset As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepRef As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuSepSetup As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuExportCalFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEXport As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOptions As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepPass As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuPassword As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepAddFolder As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuAddNewFolder As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepPrint As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuPrintSetup As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepExit As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuGraph As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDistance As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFrequencyPlot As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEntireOuting As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepXY As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuXYPlots As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHistogram As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnu3DPlot As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNumericData As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepTrack As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuShowTrack As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuMeasure As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEventMarkers As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepLog As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuLogBook As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuView As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuChlData As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEditOuting As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepMath As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuDefineMath As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDefineConst As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepPalette As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuColorPalette As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepCalEdit As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuCalEdit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuECUCalibration As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepZero As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuOldZeroChannels As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
