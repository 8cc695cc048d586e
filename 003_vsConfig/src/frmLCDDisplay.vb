' Edits the dash display part of the shared SetupData: four display pages of six channels each,
' the neutral lamp colour, the time format, the start RPM and the shift point. Load copies
' SetupData into the menus and controls. The page menu items and option buttons, told apart by
' their Tag values, pick CurrentPage, and LoadButtonNames must run after each page change so the
' six labels match. Channel choices go through frmChannels using the shared SelectedChannel. Save
' writes the menu, combo and text state back and then calls CloseSetupFile.
Imports VB = Microsoft.VisualBasic
Partial Public Class frmLCDDisplay
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Page index 0 to 3 into SetupData.Page whose six channels the labels show.
	''' </summary>
	Private CurrentPage As Short
	Private Itemdata(1023) As Short
	
	Private Sub frmLCDDisplay_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = e.KeyCode
		Dim Shift As Short = e.KeyData \ &H10000
		' Only Escape acts, closing the form; the navigation keys listed are accepted and ignored.
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Up
				'NOP
			Case System.Windows.Forms.Keys.Down
				'NOP
			Case System.Windows.Forms.Keys.Right
				'NOP
			Case System.Windows.Forms.Keys.Left
				'NOP
			Case System.Windows.Forms.Keys.Enter
				'NOP
			Case System.Windows.Forms.Keys.Tab
				'NOP
			Case System.Windows.Forms.Keys.Escape
				Close()
		End Select
	End Sub
	
	Private Sub frmLCDDisplay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' Any error jumps to the empty label, so Load stops silently and the remaining controls
		' keep their designer defaults.
		On Error GoTo hell
		CurrentPage = 0
		mnuRace.Checked = True
		optPage0.Checked = True
		LoadButtonNames()
		' NeutralLamp holds a single bit value (0, 1, 2, 4 or 8); any other value leaves no colour
		' item checked.
		Select Case SetupData.NeutralLamp
			Case 0
				mnuNone.Checked = True
			Case 1
				mnuGreen.Checked = True
			Case 2
				mnuYellow.Checked = True
			Case 4
				mnuOrange.Checked = True
			Case 8
				mnuRed.Checked = True
		End Select
		' Only bit 0 of TimeFormat decides the format.
		If (SetupData.TimeFormat And 1) > 0 Then
			mnuStandard.Checked = True
		Else
			mnuTruncated.Checked = True
		End If
		cboRPM.Items.Clear()
		cboRPM.Items.Add(7000)
		cboRPM.Items.Add(8000)
		cboRPM.Items.Add(9000)
		cboRPM.Items.Add(10000)
		cboRPM.Items.Add(11000)
		cboRPM.Items.Add(12000)
		cboRPM.Items.Add(13000)
		cboRPM.Items.Add(14000)
		cboRPM.Items.Add(15000)
		cboRPM.Items.Add(16000)
		' Clamping to 10..100 keeps the combo index within its ten items, e.g. 10 gives index 0
		' (7000) and 100 gives index 9 (16000).
		If SetupData.StartRPM < 10 Then
			SetupData.StartRPM = 10
		End If
		If SetupData.StartRPM > 100 Then
			SetupData.StartRPM = 100
		End If
		cboRPM.SelectedIndex = SetupData.StartRPM / 10 - 1
		' ShiftPoint is stored in hundreds of RPM, so 90 shows as 9000.
		txtShift.Text = SetupData.ShiftPoint * 100

		Exit Sub
hell: 
	End Sub
	
	Public Sub GetGearChannel()
		SelectedChannel = SetupData.GearChannel
		If frmChannels.ShowDialog() = DialogResult.OK Then
			SetupData.GearChannel = SelectedChannel
		End If
	End Sub
	
	Public Sub GetRPMChannel()
		SelectedChannel = SetupData.RPMChannel
		If frmChannels.ShowDialog() = DialogResult.OK Then
			SetupData.RPMChannel = SelectedChannel
		End If
	End Sub
	
	Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
		On Error GoTo hell
		If mnuStandard.Checked Then
			SetupData.TimeFormat = 1
		Else
			SetupData.TimeFormat = 0
		End If
		' Inverse of Load's index mapping: 11000 gives 110 - 60 = 50, which Load turns back into
		' index 50 / 10 - 1 = 4, i.e. 11000 again.
		SetupData.StartRPM = cboRPM.SelectedItem / 100 - 60
		Dim tmpValue As Single = Val(txtShift.Text) / 100
		' The offset tmp is kept within 0..63, so ShiftPoint ends up between StartRPM - 4 and
		' StartRPM + 59. Example: "20000" with StartRPM 50 gives 200 + 4 - 50 = 154, clamped to
		' 63, so ShiftPoint is 109.
		Dim tmp As Integer = tmpValue + 4 - SetupData.StartRPM
		If tmp < 0 Then
			tmp = 0
		End If
		If tmp > 63 Then
			tmp = 63
		End If
		SetupData.ShiftPoint = tmp + SetupData.StartRPM - 4
		Dim i As Short
		' All four annunciator entries are cleared on every save.
		For i = 0 To 3
			SetupData.Annunciators(i) = 0
		Next i

		' Errors from this call or any earlier step reach the handler below and are shown with
		' Err.Description.
		CloseSetupFile()

		Exit Sub
hell: 
		MsgBox("The setup could not be saved: " & Err.Description, MsgBoxStyle.Exclamation)
	End Sub
	
	''' <summary>
	''' For each of the four pages, packs the precisions of channel pairs into one value each: items
	''' 0 to 2 come from the page's six channels, and items 3 and 4 come from the four Sats
	''' channels. The second channel of a pair goes in the high nibble, e.g. precisions 1 and 2 give
	''' 2 * 16 + 1 = 33.
	''' </summary>
	Public Sub UpdateDashPrecision()
		Dim tmp As Byte
		Dim tmp2 As Byte
		Dim Index As Short
		Dim ItemCount As Short
		Dim c As Short
		Dim x As Short
		For c = 0 To 3
			x = 0
			For ItemCount = 0 To 2
				Index = ValidateChannel(SetupData.Page(c).Channel(x))
				tmp = tmpChannel(Index).Precision
				Index = ValidateChannel(SetupData.Page(c).Channel(x + 1))
				tmp2 = tmpChannel(Index).Precision
				SetupData.DashPrecision(c).Decimals(ItemCount) = (tmp2 * 16) + tmp
				x = x + 2
			Next ItemCount
			x = 0
			For ItemCount = 3 To 4
				Index = ValidateChannel(SetupData.Sats(c).Channel(x))
				tmp = tmpChannel(Index).Precision
				Index = ValidateChannel(SetupData.Sats(c).Channel(x + 1))
				tmp2 = tmpChannel(Index).Precision
				SetupData.DashPrecision(c).Decimals(ItemCount) = (tmp2 * 16) + tmp
				x = x + 2
			Next ItemCount
		Next c
	End Sub
	
	''' <summary>
	''' Refreshes the six labels from CurrentPage's channels; RTrim removes the trailing spaces from
	''' each channel label.
	''' </summary>
	Public Sub LoadButtonNames()
		Dim Index As Short
		Index = ValidateChannel(SetupData.Page(CurrentPage).Channel(0))
		lblChannel0.Text = RTrim(tmpChannel(Index).Label)
		Index = ValidateChannel(SetupData.Page(CurrentPage).Channel(1))
		lblChannel1.Text = RTrim(tmpChannel(Index).Label)
		Index = ValidateChannel(SetupData.Page(CurrentPage).Channel(2))
		lblChannel2.Text = RTrim(tmpChannel(Index).Label)
		Index = ValidateChannel(SetupData.Page(CurrentPage).Channel(3))
		lblChannel3.Text = RTrim(tmpChannel(Index).Label)
		Index = ValidateChannel(SetupData.Page(CurrentPage).Channel(4))
		lblChannel4.Text = RTrim(tmpChannel(Index).Label)
		Index = ValidateChannel(SetupData.Page(CurrentPage).Channel(5))
		lblChannel5.Text = RTrim(tmpChannel(Index).Label)
	End Sub
	
	''' <summary>
	''' Seeds the dialog with the slot's current channel; only OK stores the new choice and
	''' refreshes the labels, and cancelling leaves SetupData unchanged.
	''' </summary>
	Public Sub GetNewChannel(ByRef Index As Short)
		SelectedChannel = SetupData.Page(CurrentPage).Channel(Index)
		If frmChannels.ShowDialog() = DialogResult.OK Then
			SetupData.Page(CurrentPage).Channel(Index) = SelectedChannel
			LoadButtonNames()
		End If
	End Sub
	
	Public Sub mnuGearChannel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGearChannel.Click
		GetGearChannel()
	End Sub
	
	''' <summary>
	''' Each menu's Tag is its page index. Checking the option button raises optPage_CheckedChanged,
	''' which also sets CurrentPage, so this handler sets the page and reloads the labels afterwards
	''' to make its own choice the final one.
	''' </summary>
	Public Sub mnuPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRace.Click, mnuWarmUp.Click, mnuSystem.Click, mnuQualify.Click
		Dim Index As Short = eventSender.tag
		mnuRace.Checked = False
		mnuWarmUp.Checked = False
		mnuSystem.Checked = False
		mnuQualify.Checked = False
		Select Case Index
			Case 0
				mnuRace.Checked = True
				optPage0.Checked = True
			Case 1
				mnuWarmUp.Checked = True
				optPage1.Checked = True
			Case 2
				mnuSystem.Checked = True
				optPage2.Checked = True
			Case 3
				mnuQualify.Checked = True
				optPage3.Checked = True
		End Select
		CurrentPage = Index
		LoadButtonNames()
	End Sub
	
	Public Sub mnuRPMChannel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRPMChannel.Click
		GetRPMChannel()
	End Sub
	
	''' <summary>
	''' Runs on every CheckedChanged, whether the sender became checked or was cleared, and in both
	''' cases makes that sender's Tag the current page.
	''' </summary>
	Private Sub optPage_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optPage0.CheckedChanged, optPage1.CheckedChanged, optPage2.CheckedChanged, optPage3.CheckedChanged
		Dim Index As Short = eventSender.tag
		mnuRace.Checked = False
		mnuWarmUp.Checked = False
		mnuSystem.Checked = False
		mnuQualify.Checked = False
		Select Case Index
			Case 0
				mnuRace.Checked = True
			Case 1
				mnuWarmUp.Checked = True
			Case 2
				mnuSystem.Checked = True
			Case 3
				mnuQualify.Checked = True
		End Select
		CurrentPage = Index
		LoadButtonNames()
	End Sub
	
	Private Sub mnuContents_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuContents.Click
		' Opens HelpFileName's help, owned by this form's window handle.
		HtmlHelp(Handle.ToInt32, HelpFileName, 1, 0)
	End Sub
	
	Private Sub mnuAlarms_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAlarms.Click
		frmAlarms.ShowDialog()
	End Sub
	
	Private Sub mnuShiftLamps_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShiftLamps.Click
		frmShiftLamps.ShowDialog()
	End Sub
	
	Private Sub mnuSatellites_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSatellites.Click
		frmSatellites.ShowDialog()
	End Sub
	
	Private Sub mnuAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
		frmAbout.ShowDialog()
	End Sub
	
	Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExit.Click
		Close()
	End Sub
	
	''' <summary>
	''' All six displays share this handler, and each display's Tag gives its slot 0 to 5 on the
	''' current page.
	''' </summary>
	Private Sub SevenSegmentAnalog1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SevenSegmentAnalog1.DoubleClick, SevenSegmentAnalog2.DoubleClick, SevenSegmentAnalog3.DoubleClick, SevenSegmentAnalog4.DoubleClick, SevenSegmentAnalog5.DoubleClick, SevenSegmentAnalog6.DoubleClick
		Dim Index As Short = sender.tag
		GetNewChannel(Index)
	End Sub
	
	''' <summary>
	''' Tags 0 to 4 map to the bit values 0, 1, 2, 4 and 8, the reverse of Load's mapping; the
	''' change applies to SetupData at once, not at save.
	''' </summary>
	Private Sub mnuNone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRed.Click, mnuOrange.Click, mnuYellow.Click, mnuGreen.Click, mnuNone.Click
		Dim Index As Short = sender.tag
		mnuNone.Checked = False
		mnuGreen.Checked = False
		mnuYellow.Checked = False
		mnuOrange.Checked = False
		mnuRed.Checked = False
		sender.checked = True
		Select Case Index
			Case 0
				SetupData.NeutralLamp = 0
			Case 1
				SetupData.NeutralLamp = 1
			Case 2
				SetupData.NeutralLamp = 2
			Case 3
				SetupData.NeutralLamp = 4
			Case 4
				SetupData.NeutralLamp = 8
		End Select
	End Sub
	
	''' <summary>
	''' Only the menu checks change here; cmdSave_Click turns mnuStandard.Checked into TimeFormat.
	''' </summary>
	Private Sub mnuStandard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStandard.Click
		mnuStandard.Checked = True
		mnuTruncated.Checked = False
	End Sub
	
	Private Sub mnuTruncated_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTruncated.Click
		mnuStandard.Checked = False
		mnuTruncated.Checked = True
	End Sub
End Class
