' Edits the dashboard LED display settings held in the shared SetupData structure: display
' intensity, neutral lamp colour, time format, dash version, and which channel each of seven
' display positions shows on four pages. Load copies SetupData into the menu checks, option
' buttons and combo box. Page changes, double-clicks and menu picks then edit SetupData directly,
' and channel choices pass to and from the frmChannels dialog through the shared SelectedChannel
' variable. Save writes intensity, time format and version back, packs decimal precisions for
' every page, and calls CloseSetupFile. CurrentPage decides which page the labels and channel
' edits apply to, so it must be set before LoadButtonNames or GetNewChannel run.
Option Strict Off
Option Explicit On
Friend Class frmLEDDisplay
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Page index 0–3 being edited; set by Load and both page handlers, read by LoadButtonNames and
	''' GetNewChannel.
	''' </summary>
	Private CurrentPage As Short
	Private Itemdata(1023) As Short
	''' <summary>
	''' Codes stored in SetupData.Intensity; Load maps them back to option buttons 0–2 and segment
	''' shades, and cmdSave maps the buttons back to codes.
	''' </summary>
	Private Const INTENS_OFF As Short = 0
	Private Const INTENS_LOW As Short = 1
	Private Const INTENS_MED As Short = 6
	Private Const INTENS_HIGH As Short = 15
	
	
	Private Sub frmSteering_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = e.KeyCode
		' Modifier bits from the upper word of KeyData, e.g. Shift (&H10000) gives 1, Control
		' gives 2, Alt gives 4.
		Dim Shift As Short = e.KeyData \ &H10000
		
		' Only key code 27 (Escape) does anything: it closes the form.
		Select Case KeyCode
			Case 37
			Case 38
			Case 39
			Case 40
			Case 9
			Case 13
			Case 27
				Me.Close()
		End Select
	End Sub
	
	Private Sub frmSteering_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' An error jumps to PROC_ERR, which ends the handler silently and leaves the later
		' controls unset.
		On Error GoTo PROC_ERR
		
		    
		    ' LoadButtonNames reads CurrentPage, so it is set first; checking optPage0 can also
		    ' raise optPage_CheckedChanged, which sets the same page.
		    CurrentPage = 0
		    
		    mnuRace.Checked = True
		    optPage0.Checked = True
		    
		    LoadButtonNames()
		    
		    ' The stored code picks the option button and shade, e.g. 6 selects optInt1 and shade
		    ' 1; unknown codes fall back to high. The explicit call applies the shade even when
		    ' the button was already checked and raises no CheckedChanged.
		    Select Case SetupData.Intensity
		        Case INTENS_LOW
		            optInt0.Checked = True
		            UpdateSegmentColors(0)
		        Case INTENS_MED
		            optInt1.Checked = True
		            UpdateSegmentColors(1)
		        Case INTENS_HIGH
		            optInt2.Checked = True
		            UpdateSegmentColors(2)
		        Case Else
		            optInt2.Checked = True
		            UpdateSegmentColors(2)
		    End Select
		    
		    ' Lamp colours are stored as single-bit values 0, 1, 2, 4, 8; any other value leaves
		    ' no lamp item checked.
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
		    
		    ' Only bit 0 decides, e.g. 3 gives Standard and 2 gives Truncated.
		    If (SetupData.TimeFormat And 1) > 0 Then
		        mnuStandard.Checked = True
		    Else
		        mnuTruncated.Checked = True
		    End If
		    
		    
		    cboVersion.Items.Add("Standard")
		    cboVersion.Items.Add("Honda")
		    cboVersion.Items.Add("Cosworth")
		    cboVersion.Items.Add("Toyota")
		    
		    ' Codes 0, 1, 2, 4 map to list positions 0–3, so "Toyota" is stored as 4; unknown
		    ' codes show "Standard". cmdSave applies the reverse mapping.
		    Select Case SetupData.DashVersion_Renamed
		        Case 0
		            cboVersion.SelectedIndex = 0
		        Case 1
		            cboVersion.SelectedIndex = 1
		        Case 2
		            cboVersion.SelectedIndex = 2
		        Case 4
		            cboVersion.SelectedIndex = 3
		        Case Else
		            cboVersion.SelectedIndex = 0
		    End Select
		    
		    ' An RPM channel outside 0–1023 is reset to 128.
		    If SetupData.RPMChannel < 0 Then
		        SetupData.RPMChannel = 128
		    End If
		    
		    If SetupData.RPMChannel > 1023 Then
		        SetupData.RPMChannel = 128
		    End If
		    
		    
		    Exit Sub
		PROC_ERR: 
	End Sub
	
	''' <summary>
	''' Seeds SelectedChannel with the current gear channel for frmChannels. On OK it copies the
	''' choice to GearChannel and to slot 5 of all four pages, so the gear position shows one
	''' channel on every page and only lblChannel5 needs refreshing.
	''' </summary>
	Public Sub GetGearChannel()
		Dim i As Short
		
		SelectedChannel = SetupData.GearChannel
		If frmChannels.ShowDialog = System.Windows.Forms.DialogResult.OK Then
			SetupData.GearChannel = SelectedChannel ' To gear...
			For i = 0 To 3
				SetupData.Page(i).Channel(5) = SelectedChannel ' and all pages
			Next i
			lblChannel5.Text = RTrim(tmpChannel(SelectedChannel).Label)
		End If
	End Sub
	
	''' <summary>
	''' Same dialog exchange as GetGearChannel; no label shows the RPM channel, so nothing is
	''' refreshed, and Cancel leaves it unchanged.
	''' </summary>
	Public Sub GetRPMChannel()
		SelectedChannel = SetupData.RPMChannel
		If frmChannels.ShowDialog = System.Windows.Forms.DialogResult.OK Then
			SetupData.RPMChannel = SelectedChannel ' To RPM...
		End If
	End Sub
	
	''' <summary>
	''' Index 0–2 picks red at 70%, 85% or full strength, e.g. index 0 gives CInt(178.5) = 178
	''' because of banker's rounding. Any other index leaves RedColor 0, which FromArgb turns into
	''' fully transparent black. All seven segment displays get the same colour.
	''' </summary>
	Public Sub UpdateSegmentColors(ByVal Index As Short)
		Dim RedColor As Integer
		
		
		Select Case Index
			Case 0
				RedColor = System.Drawing.Color.FromArgb(CInt(255 * 0.7), 0, 0).ToArgb
			Case 1
				RedColor = System.Drawing.Color.FromArgb(CInt(255 * 0.85), 0, 0).ToArgb
			Case 2
				RedColor = System.Drawing.Color.Red.ToArgb
		End Select
		
		SevenSegmentAnalog1.Segment.ColorOn = System.Drawing.Color.FromArgb(RedColor)
		SevenSegmentAnalog2.Segment.ColorOn = System.Drawing.Color.FromArgb(RedColor)
		SevenSegmentAnalog3.Segment.ColorOn = System.Drawing.Color.FromArgb(RedColor)
		SevenSegmentAnalog4.Segment.ColorOn = System.Drawing.Color.FromArgb(RedColor)
		SevenSegmentAnalog5.Segment.ColorOn = System.Drawing.Color.FromArgb(RedColor)
		SevenSegmentAnalog6.Segment.ColorOn = System.Drawing.Color.FromArgb(RedColor)
		SevenSegmentAnalog7.Segment.ColorOn = System.Drawing.Color.FromArgb(RedColor)
		
	End Sub
	
	Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
		' Any error skips the remaining steps, including CloseSetupFile, and is reported to the user.
		On Error GoTo PROC_ERR
		
		' With no button checked, high intensity is stored.
		If optInt0.Checked = True Then
			SetupData.Intensity = INTENS_LOW
		ElseIf optInt1.Checked = True Then 
			SetupData.Intensity = INTENS_MED
		ElseIf optInt2.Checked = True Then 
			SetupData.Intensity = INTENS_HIGH
		Else
			SetupData.Intensity = INTENS_HIGH
		End If
		
		If mnuStandard.Checked = True Then
			SetupData.TimeFormat = 1
		Else
			SetupData.TimeFormat = 0
		End If
		
		' Precisions are recomputed from the current channel choices on all pages before the file
		' is closed.
		UpdateDashPrecision()
		
		' A SelectedIndex of -1 matches no case and leaves the stored version unchanged.
		Select Case cboVersion.SelectedIndex
			Case 0
				SetupData.DashVersion_Renamed = 0
			Case 1
				SetupData.DashVersion_Renamed = 1
			Case 2
				SetupData.DashVersion_Renamed = 2
			Case 3
				SetupData.DashVersion_Renamed = 4
		End Select
		
		' Runs only after every SetupData field above has been updated.
		CloseSetupFile()
		
		
		Exit Sub
		PROC_ERR: 
		MsgBox("Settings were not saved: " & Err.Description, MsgBoxStyle.Exclamation)
	End Sub
	
	''' <summary>
	''' For each page, packs the precisions of two channels into one value: high nibble from the
	''' second channel, low nibble from the first. Decimals 0–2 come from page channel pairs (0,1),
	''' (2,3), (4,5), and Decimals 3–4 from satellite pairs (0,1), (2,3). E.g. precisions 1 and 2
	''' give 2*16+1 = 33. Each channel passes through ValidateChannel before it indexes tmpChannel.
	''' </summary>
	Public Sub UpdateDashPrecision()
		Dim Chan1Prec As Byte
		Dim Chan2Prec As Byte
		Dim Loopchan As Short
		Dim i As Short
		Dim j As Short
		Dim lc2 As Short
		For j = 0 To 3
			lc2 = 0
			' lc2 steps 0, 2, 4, so each i reads Channel(lc2) and Channel(lc2+1).
			For i = 0 To 2
				Loopchan = ValidateChannel(SetupData.Page(j).Channel((lc2)))
				Chan1Prec = tmpChannel(Loopchan).Precision
				Loopchan = ValidateChannel(SetupData.Page(j).Channel((lc2 + 1)))
				Chan2Prec = tmpChannel(Loopchan).Precision
				SetupData.DashPrecision(j).Decimals(i) = Chan2Prec * 16 + Chan1Prec
				lc2 = (lc2 + 2)
			Next i
			' Reset so the satellite pairs start at Sats channel 0.
			lc2 = 0
			For i = 3 To 4
				Loopchan = ValidateChannel(SetupData.Sats(j).Channel((lc2)))
				Chan1Prec = tmpChannel(Loopchan).Precision
				
				Loopchan = ValidateChannel(SetupData.Sats(j).Channel((lc2 + 1)))
				Chan2Prec = tmpChannel(Loopchan).Precision
				
				SetupData.DashPrecision(j).Decimals(i) = Chan2Prec * 16 + Chan1Prec
				lc2 = (lc2 + 2)
			Next i
			
			
		Next j
	End Sub
	
	''' <summary>
	''' Labels 0–5 show page channels 0–5 of CurrentPage, and label 6 shows satellite channel 0.
	''' Each index passes through ValidateChannel before it indexes tmpChannel, and RTrim drops
	''' trailing spaces from the stored label.
	''' </summary>
	Public Sub LoadButtonNames()
		Dim IChannel As Short
		
		IChannel = ValidateChannel(SetupData.Page(CurrentPage).Channel(0))
		lblChannel0.Text = RTrim(tmpChannel(IChannel).Label)
		IChannel = ValidateChannel(SetupData.Page(CurrentPage).Channel(1))
		lblChannel1.Text = RTrim(tmpChannel(IChannel).Label)
		IChannel = ValidateChannel(SetupData.Page(CurrentPage).Channel(2))
		lblChannel2.Text = RTrim(tmpChannel(IChannel).Label)
		IChannel = ValidateChannel(SetupData.Page(CurrentPage).Channel(3))
		lblChannel3.Text = RTrim(tmpChannel(IChannel).Label)
		IChannel = ValidateChannel(SetupData.Page(CurrentPage).Channel(4))
		lblChannel4.Text = RTrim(tmpChannel(IChannel).Label)
		IChannel = ValidateChannel(SetupData.Page(CurrentPage).Channel(5))
		lblChannel5.Text = RTrim(tmpChannel(IChannel).Label)
		
		IChannel = ValidateChannel(SetupData.Sats(CurrentPage).Channel(0))
		lblChannel6.Text = RTrim(tmpChannel(IChannel).Label)
	End Sub
	
	''' <summary>
	''' Index 6 maps to Sats(CurrentPage).Channel(0), other indexes to page channel Index. Cancel
	''' leaves SetupData and the labels unchanged.
	''' </summary>
	Public Sub GetNewChannel(ByRef Index As Short)
		If Index = 6 Then
			SelectedChannel = SetupData.Sats(CurrentPage).Channel(0)
		Else
			SelectedChannel = SetupData.Page(CurrentPage).Channel(Index)
		End If
		
		If frmChannels.ShowDialog = System.Windows.Forms.DialogResult.OK Then
			If Index = 6 Then
				SetupData.Sats(CurrentPage).Channel(0) = SelectedChannel
			Else
				SetupData.Page(CurrentPage).Channel(Index) = SelectedChannel
			End If
			LoadButtonNames()
		End If
	End Sub
	
	Private Sub lblChannel_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblChannel0.DoubleClick, lblChannel1.DoubleClick, lblChannel2.DoubleClick, lblChannel3.DoubleClick, lblChannel4.DoubleClick, lblChannel5.DoubleClick, lblChannel6.DoubleClick
		' Tag holds the position 0–6, converted late-bound under Option Strict Off. Position 5 is
		' the gear channel shared by all pages, so it goes to GetGearChannel.
		Dim Index As Short = eventSender.tag
		If Index = 5 Then
			GetGearChannel()
		Else
			GetNewChannel(Index)
		End If
	End Sub
	
	Public Sub mnuBarGraphs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBarGraphs.Click
		frmBarGraph.ShowDialog()
	End Sub
	
	Public Sub mnuGearChannel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGearChannel.Click
		GetGearChannel()
	End Sub
	
	Public Sub mnuPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRace.Click, mnuWarmUp.Click, mnuSystem.Click, mnuQualify.Click
		' Tag 0–3 is the page. Checking optPage also raises optPage_CheckedChanged, which repeats
		' the menu update. A tag outside 0–3 leaves all page items unchecked but still sets
		' CurrentPage.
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
	''' Tag 0–2 is passed straight through as the shade index; SetupData.Intensity changes only on
	''' save.
	''' </summary>
	Private Sub optInt_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optInt0.CheckedChanged, optInt1.CheckedChanged, optInt2.CheckedChanged
		Dim Index As Short = eventSender.tag
		
		UpdateSegmentColors(Index)
	End Sub
	
	Private Sub optPage_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optPage0.CheckedChanged, optPage1.CheckedChanged, optPage2.CheckedChanged, optPage3.CheckedChanged
		' Mirrors the chosen page into the menu checks and reloads the labels, like mnuPage_Click.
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
	
	Private Sub mnuContents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContents.Click
		HtmlHelp(Me.Handle.ToInt32, HelpFileName, 1, 0)
	End Sub
	
	Private Sub mnuAlarms_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAlarms.Click
		frmAlarms.ShowDialog()
	End Sub
	
	Private Sub mnuShiftLamps_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShiftLamps.Click
		frmShiftLamps.ShowDialog()
	End Sub
	
	Private Sub mnuSatellites_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSatellites.Click
		frmSatellites.ShowDialog()
	End Sub
	
	Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
		frmAbout.ShowDialog()
	End Sub
	
	Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
		Me.Close()
	End Sub
	
	Private Sub SevenSegmentAnalog1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SevenSegmentAnalog1.DoubleClick, SevenSegmentAnalog2.DoubleClick, SevenSegmentAnalog3.DoubleClick, SevenSegmentAnalog4.DoubleClick, SevenSegmentAnalog5.DoubleClick, SevenSegmentAnalog6.DoubleClick, SevenSegmentAnalog7.DoubleClick
		' Routes by Tag in the same way as lblChannel_DoubleClick.
		Dim Index As Short = sender.tag
		If Index = 5 Then
			GetGearChannel()
		Else
			GetNewChannel(Index)
		End If
	End Sub
	
	Private Sub LedBar1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LedBar1.DoubleClick, LedBar2.DoubleClick
		frmBarGraph.ShowDialog()
	End Sub
	
	Private Sub mnuNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNone.Click, mnuGreen.Click, mnuYellow.Click, mnuOrange.Click, mnuRed.Click
		' Tag 0–4 maps to the bit values 0, 1, 2, 4, 8, e.g. tag 3 stores 4. Unlike the other
		' settings, the lamp colour is written to SetupData at once, not on save.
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
	''' Only the menu checks change here; cmdSave reads them into TimeFormat.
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
