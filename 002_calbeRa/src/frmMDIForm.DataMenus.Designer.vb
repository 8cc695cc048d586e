Partial Class frmMDIForm
    Inherits System.Windows.Forms.Form

    Public WithEvents mnuCurrentTrack As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNewMap As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuUnloadTrack As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepBcn As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuShiftBeacon As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDeleteBeacon As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDeleteAll As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuEditBeacons As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepQmode As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuQualifyMode As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepData As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuEditSplits As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTrackData As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTrack As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHideFolder As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuRemove As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuRemoveScalings As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepOut As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuAddFolders As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepDelFolders As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuDeleteFolders As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFolders As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAddOut As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuReplaceOut As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepReplaceAllOut As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuReplaceAllOutings As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepDelOut As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuDeleteCurrentOut As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOutings As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuNextLap As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPreviousLap As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepAdd As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuAddLaps As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuReplaceCurrentLap As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepDelLap As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuDeleteCurrentLap As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuLaps As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuAddChannels As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuReplaceCurrent As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepReplaceAll As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuAddGlobalCh As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuReplaceAllCh As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuReplaceGlobalCh As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepScalings As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuChannelScalings As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuChannelParameters As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTraceColor As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepDelete As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuDeleteCurrent As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuDeleteGlobalCh As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuChannels As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuSepAuto As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuOnNewData As System.Windows.Forms.ToolStripMenuItem

End Class
