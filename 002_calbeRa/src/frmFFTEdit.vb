' Dialog for editing one channel's FFT scale limits, autoscale flag and decimal places. The
' channel is the one at Folder(FID).File(CID).Channel(SelectedChannel). Load fills the decimals
' list and then calls EditChannel, which copies the channel's settings into the controls. OK
' writes the control values to every loaded file's channel that shares the selected channel's
' TagID, then saves the configuration if chkGlobal is checked. Cancel, or Escape, closes the
' dialog without writing anything.
Option Strict Off
Option Explicit On

Friend Class frmFFTEdit
	Inherits System.Windows.Forms.Form
	
	Public Sub EditChannel()
		' Any error is shown and disables OK, since later fields keep their designer text.
		On Error GoTo EditChannelError
		
		txtChannel.Text = Trim(Folder(FID).File(CID).Channel(SelectedChannel).Label)
		
		txtFFTscale0.Text = FormatFFTDPS(CID, SelectedChannel, Folder(FID).File(CID).Channel(SelectedChannel).FFTLowerLimit)
		' SelectionStart stays at 0, so this selects the whole value and typing replaces it.
		txtFFTscale0.SelectionLength = Len(txtFFTscale0.Text)
		
		txtFFTscale1.Text = FormatFFTDPS(CID, SelectedChannel, Folder(FID).File(CID).Channel(SelectedChannel).FFTUpperLimit)
		txtFFTscale1.SelectionLength = Len(txtFFTscale1.Text)
		
		If Folder(FID).File(CID).Channel(SelectedChannel).FFTAutoScale = True Then
			chkFFTAuto.CheckState = System.Windows.Forms.CheckState.Checked
			txtFFTscale0.Enabled = False
			txtFFTscale1.Enabled = False
		Else
			chkFFTAuto.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		
		' Only indexes below the item count (0 to 4 after Load) are applied; a stored 5 leaves the
		' combo without a selection.
		If Folder(FID).File(CID).Channel(SelectedChannel).FFTDecimals < cboFFTDec.Items.Count Then cboFFTDec.SelectedIndex = Folder(FID).File(CID).Channel(SelectedChannel).FFTDecimals
		
		cmdOK.Enabled = True
		Exit Sub
EditChannelError: 
		MsgBox(Err.Description)
		cmdOK.Enabled = False
	End Sub
	
	Private Sub chkFFTAuto_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkFFTAuto.CheckStateChanged
		If chkFFTAuto.CheckState = System.Windows.Forms.CheckState.Checked Then
			txtFFTscale0.Enabled = False
			txtFFTscale1.Enabled = False
		Else
			txtFFTscale0.Enabled = True
			txtFFTscale1.Enabled = True
		End If
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim TagID As String
		Dim i As Short
		Dim doChannel As Short
		' Channels are matched across files by TagID rather than by index, so the same signal is
		' updated even when its position differs between files.
		TagID = Folder(FID).File(CID).Channel(SelectedChannel).TagID
		
		' Checks the 16 file slots 0 to 15 in turn and skips any file that is not loaded or has no
		' channel with this tag (-1).
		For i = 0 To 15
			If Folder(FID).File(i).FileLoaded = True Then
				doChannel = FindChannelIndex(FID, i, TagID)
				If doChannel <> -1 Then
					' Val reads the leading number, so "12abc" gives 12 and non-numeric text gives
					' 0. The limits are written even when autoscale leaves the boxes disabled.
					Folder(FID).File(i).Channel(doChannel).FFTLowerLimit = Val(txtFFTscale0.Text)
					Folder(FID).File(i).Channel(doChannel).FFTUpperLimit = Val(txtFFTscale1.Text)
					If chkFFTAuto.CheckState = System.Windows.Forms.CheckState.Checked Then
						Folder(FID).File(i).Channel(doChannel).FFTAutoScale = True
					Else
						Folder(FID).File(i).Channel(doChannel).FFTAutoScale = False
					End If
					' The list holds "0" to "4" in order, so the selected index equals the number
					' of decimals.
					Folder(FID).File(i).Channel(doChannel).FFTDecimals = cboFFTDec.SelectedIndex
				End If
			End If
		Next i 
		
		If chkGlobal.CheckState = System.Windows.Forms.CheckState.Checked Then SaveConfiguration(SelectedChannel)
		
		Me.Close()
	End Sub
	
	Private Sub frmFFTEdit_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Shifts the modifier bits of KeyData down into the low bits.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		' Only Escape has an effect: it runs Cancel, so the dialog closes without saving.
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Left
			Case System.Windows.Forms.Keys.Right
			Case System.Windows.Forms.Keys.Up
			Case System.Windows.Forms.Keys.Down
				
			Case System.Windows.Forms.Keys.Tab
				
			Case System.Windows.Forms.Keys.Return
				
			Case System.Windows.Forms.Keys.Escape
				cmdCancel.PerformClick()
		End Select
	End Sub
	
	Private Sub frmFFTEdit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' The list must be filled before EditChannel runs, because EditChannel checks the stored
		' decimals against Items.Count.
		cboFFTDec.Items.Clear()
		cboFFTDec.Items.Add(CStr(0))
		cboFFTDec.Items.Add(CStr(1))
		cboFFTDec.Items.Add(CStr(2))
		cboFFTDec.Items.Add(CStr(3))
		cboFFTDec.Items.Add(CStr(4))
		
		EditChannel()
	End Sub
End Class
