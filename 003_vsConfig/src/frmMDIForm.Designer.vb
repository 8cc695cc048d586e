Partial Class frmMDIForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents mnuAddNewFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuCurrentFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepImport As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuImport As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSaveAs As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepPassword As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuPassword As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuChangePassword As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuConvert_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuConvert_2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepEdit As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuEditConvert As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuConvertData As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepPrint As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuPrintSetup As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepExit As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuChannelData As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepECUCal As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuSepTMS As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuTMS_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTMS_1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTMS_2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTMS_3 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTMSType As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTMSRegister As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuChannels As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuRestoreAll As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuLockLayout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuCloseWindow As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuCloseAll As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuWindow As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
End Class
