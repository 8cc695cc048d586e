Partial Class frmMDIForm
    Inherits System.Windows.Forms.Form

    Public WithEvents mnuConstants As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEditPalette As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SetupSheetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents mnuRegisterLCU As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
	Friend WithEvents mnuSystemLevel As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuGT1 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuGT2 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuLevel3 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuLevel4 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuQD2 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuLogger As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuOutingData As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuLoggingTable As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuSystemAlarms As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuDashSetup As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuTellTales As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuQualifyingMode As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuEngineLogbook As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuFuelCalibration As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuAnalogCalibration As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuECuCals As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuDigitalChannels As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuTelemetry As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuTXDOutput As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuPower As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuAuxOutputs As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuEditConstants As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator

End Class
