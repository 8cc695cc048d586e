''' <summary>
''' An options dialog that copies shared program settings into its controls on Load and writes them
''' back when OK is clicked. Load fills each list and combo box in a fixed order, then selects or
''' checks entries from the stored values, and cmdOK_Click reads them back by the same positions, so
''' the two methods must keep identical item orders. Colors picked through
''' frmMDIForm.GetPaletteColor are held only in label BackColor values until OK stores them as ARGB
''' integers. Times are kept in thousandths and shown in the dialog divided by 1000. Apply runs OK's
''' handler, so it also closes the form, and Cancel or Escape closes without saving.
''' </summary>
Friend Class frmOptions
	Inherits System.Windows.Forms.Form
	
	Private Sub cboScheme_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboScheme.SelectedIndexChanged
		
		' Index 2 is "Custom", the third scheme added in Load. Because Load sets SelectedIndex,
		' this handler also runs while loading, so the frame starts in the right state.
		If cboScheme.SelectedIndex = 2 Then
			fraCustom.Enabled = True
		Else
			fraCustom.Enabled = False
		End If
	End Sub
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	''' <summary>
	''' The grid color chosen here lives only in lblColor.BackColor until cmdOK_Click saves it as
	''' PrintGridColor.
	''' </summary>
	Private Sub cmdColor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		lblColor.BackColor = frmMDIForm.GetPaletteColor(lblColor.BackColor)
	End Sub
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		
		' The theme is stored as the combo index 0 to 2, in the order Load adds the schemes.
		ColorTheme = cboScheme.SelectedIndex
		' ToArgb packs the label color into an Integer, and Load turns it back with
		' Color.FromArgb.
		CustomBackground = lblBackground.BackColor.ToArgb()
		CustomForeground = lblForeground.BackColor.ToArgb()
		
		' The check boxes are inverted, so a checked box turns the bar off. Load sets them with
		' the same inversion.
		If chkStatus.CheckState = System.Windows.Forms.CheckState.Checked Then
			StatusBarOn = False
		Else
			StatusBarOn = True
		End If
		
		If chkTool.CheckState = System.Windows.Forms.CheckState.Checked Then
			ToolBarOn = False
		Else
			ToolBarOn = True
		End If
		
		' Positions 0 to 16 must match the order Load adds items to lstOptions. Inserting an item
		' there shifts every later flag read here.
		VerticalGrid = lstOptions.GetItemChecked(0)
		HorizontalGrid = lstOptions.GetItemChecked(1)
		VerticalCursor = lstOptions.GetItemChecked(2)
		HorizontalCursor = lstOptions.GetItemChecked(3)
		
		' Item 4, "Mask Lap Beacons", is the inverse of ProcessBeacon.
		ProcessBeacon = Not lstOptions.GetItemChecked(4)
        TrackOnTop = lstOptions.GetItemChecked(5)
        AutoMoveTrack = lstOptions.GetItemChecked(6)
        ShowFastLap = lstOptions.GetItemChecked(7)
		TurnMarkerOn = lstOptions.GetItemChecked(8)
		ShowStatistics = lstOptions.GetItemChecked(9)
        NumericCursor = lstOptions.GetItemChecked(10)
        AutoFilterET = lstOptions.GetItemChecked(11)
        FillHistogram = lstOptions.GetItemChecked(12)
		SetColorNodes = lstOptions.GetItemChecked(13)
		HideDatumNode = lstOptions.GetItemChecked(14)
		RoadRaceFormat = lstOptions.GetItemChecked(15)
        OpenSetupSheet = lstOptions.GetItemChecked(16)
		
		' The Track menu follows the road race flag as soon as OK is clicked.
		frmMDIForm.mnuTrack.Enabled = RoadRaceFormat
		
        ' The item value itself is stored, not its index. For example, the third zoom entry stores
        ' 50, and Load finds it again with FindString.
        ZoomPercent = cboZoom.Items(cboZoom.SelectedIndex)
        ScrollPercent = cboScroll.Items(cboScroll.SelectedIndex)
		
		' The boxes hold seconds and the stored values are thousandths, so "2.5" becomes 2500. Val
		' reads only the leading number, so text that does not start with a number gives 0.
		UserStartTime = Val(txtBegin.Text) * 1000
		UserEndTime = Val(txtEnd.Text) * 1000
		
		
		PRINTLEFTLEGEND = Val(txtMargins0.Text)
		PRINTRIGHTLEGEND = Val(txtMargins1.Text)
		PRINTTOPLEGEND = Val(txtMargins2.Text)
		PRINTBOTTOMLEGEND = Val(txtMargins3.Text)
		
        ' This stores the item string, "1" to "10", as the legend count.
        PrintLegendCount = cboLegend.Items(cboLegend.SelectedIndex)
		' The style index 0 to 3 maps to Solid, Dash, Dot and Dash-Dot, as added in Load.
		PrintGridStyle = cboLineStyle.SelectedIndex
		PrintGridColor = lblColor.BackColor.ToArgb()
		
		If chkGridFine.CheckState = System.Windows.Forms.CheckState.Checked Then
			PrintGridCompact = True
		Else
			PrintGridCompact = False
		End If
		
		Me.Close()
		
	End Sub
	Private Sub frmOptions_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		' Only Escape (27) has an action. Arrow keys (37 to 40), Tab (9) and Enter (13) fall into
		' empty cases and do nothing.
		Select Case KeyCode
			Case 37
				
			Case 39
				
			Case 38
				
			Case 40
				
			Case 9
				
			Case 13
				
			Case 27
				cmdCancel.PerformClick()
		End Select
		
	End Sub
    Private Sub frmOptions_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Any error jumps to FailLoadOptions, which reports it and disables OK and Apply, since
        ' every control after the failing step keeps its designer default.
        On Error GoTo FailLoadOptions


        'start the color schemes
        cboScheme.Items.Clear()
        cboScheme.Items.Add("Classic White")
        cboScheme.Items.Add("Classic Black")
        cboScheme.Items.Add("Custom")

        ' ColorTheme is used directly as an index into the three schemes. A value outside 0 to 2
        ' raises an error and jumps to FailLoadOptions.
        cboScheme.SelectedIndex = ColorTheme

        'Start custom background and foreground
        lblBackground.BackColor = System.Drawing.Color.FromArgb(CustomBackground)
        lblForeground.BackColor = System.Drawing.Color.FromArgb(CustomForeground)

        If Not StatusBarOn Then
            chkStatus.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chkStatus.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If Not ToolBarOn Then
            chkTool.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chkTool.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        ' This item order is the contract with the fixed indexes in cmdOK_Click.
        lstOptions.Items.Clear()
        lstOptions.Items.Add("Show Vertical Grid")
        lstOptions.Items.Add("Show Horizonal Grid")
        lstOptions.Items.Add("X axis Cursor - On")
        lstOptions.Items.Add("Y axis Cursor - On")
        lstOptions.Items.Add("Mask Lap Beacons")
        lstOptions.Items.Add("Track Map always on top")
        lstOptions.Items.Add("Floating Track Map")
        lstOptions.Items.Add("Default to Fastest Lap")
        lstOptions.Items.Add("Show Turn Markers")
        lstOptions.Items.Add("Show Channel Statistics")
        lstOptions.Items.Add("Set Numeric Cursor - On")
        lstOptions.Items.Add("Auto Filter Compare ET")
        lstOptions.Items.Add("Paint Histogram Tiles")
        lstOptions.Items.Add("Color Channel Nodes")
        lstOptions.Items.Add("Hide Datum Node")
        lstOptions.Items.Add("Road Race Format")
        lstOptions.Items.Add("Always Open Setup Sheet")
        lstOptions.SelectedIndex = 0

        ' After Clear every item is unchecked, so only flags that are true need setting.
        If VerticalGrid Then
            lstOptions.SetItemChecked(0, True)
        End If

        If HorizontalGrid Then
            lstOptions.SetItemChecked(1, True)
        End If

        If VerticalCursor Then
            lstOptions.SetItemChecked(2, True)
        End If

        If HorizontalCursor Then
            lstOptions.SetItemChecked(3, True)
        End If

        ' This entry is checked when beacons are not processed, the same inversion as in
        ' cmdOK_Click.
        If Not ProcessBeacon Then
            lstOptions.SetItemChecked(4, True)
        End If

        If TrackOnTop Then
            lstOptions.SetItemChecked(5, True)
        End If

        If AutoMoveTrack Then
            lstOptions.SetItemChecked(6, True)
        End If

        If ShowFastLap Then
            lstOptions.SetItemChecked(7, True)
        End If

        If TurnMarkerOn Then
            lstOptions.SetItemChecked(8, True)
        End If

        If ShowStatistics Then
            lstOptions.SetItemChecked(9, True)
        End If

        If NumericCursor Then
            lstOptions.SetItemChecked(10, True)
        End If

        If AutoFilterET Then
            lstOptions.SetItemChecked(11, True)
        End If

        If FillHistogram Then
            lstOptions.SetItemChecked(12, True)
        End If

        If SetColorNodes Then
            lstOptions.SetItemChecked(13, True)
        End If

        If HideDatumNode Then
            lstOptions.SetItemChecked(14, True)
        End If

        If RoadRaceFormat Then
            lstOptions.SetItemChecked(15, True)
        End If

        If OpenSetupSheet Then
            lstOptions.SetItemChecked(16, True)
        End If

        cboZoom.Items.Clear()
        cboZoom.Items.Clear()
        cboZoom.Items.Add(10)
        cboZoom.Items.Add(25)
        cboZoom.Items.Add(50)
        cboZoom.Items.Add(75)

        ' FindString returns the first item whose text starts with the value, or -1, which leaves
        ' nothing selected. For example, a ScrollPercent of 7 would select "75".
        cboZoom.SelectedIndex = cboZoom.FindString(ZoomPercent)

        cboScroll.Items.Clear()
        cboScroll.Items.Add(5)
        cboScroll.Items.Add(10)
        cboScroll.Items.Add(25)
        cboScroll.Items.Add(50)
        cboScroll.Items.Add(75)

        cboScroll.SelectedIndex = cboScroll.FindString(ScrollPercent)

        ' Margins are shown exactly as stored. cmdOK_Click reads them back with Val.
        txtMargins0.Text = PRINTLEFTLEGEND
        txtMargins1.Text = PRINTRIGHTLEGEND
        txtMargins2.Text = PRINTTOPLEGEND
        txtMargins3.Text = PRINTBOTTOMLEGEND

        cboLegend.Items.Clear()
        cboLegend.Items.Add(CStr(1))
        cboLegend.Items.Add(CStr(2))
        cboLegend.Items.Add(CStr(3))
        cboLegend.Items.Add(CStr(4))
        cboLegend.Items.Add(CStr(5))
        cboLegend.Items.Add(CStr(6))
        cboLegend.Items.Add(CStr(7))
        cboLegend.Items.Add(CStr(8))
        cboLegend.Items.Add(CStr(9))
        cboLegend.Items.Add(CStr(10))

        ' The search runs from the top, so a count of 1 matches "1" at index 0 before "10". "10"
        ' is found only when the count is 10.
        cboLegend.SelectedIndex = cboLegend.FindString(PrintLegendCount)

        cboLineStyle.Items.Clear()
        cboLineStyle.Items.Add("Solid")
        cboLineStyle.Items.Add("Dash")
        cboLineStyle.Items.Add("Dot")
        cboLineStyle.Items.Add("Dash-Dot")
        ' PrintGridStyle is an index into the four line styles just added.
        cboLineStyle.SelectedIndex = PrintGridStyle

        lblColor.BackColor = System.Drawing.Color.FromArgb(PrintGridColor)

        If PrintGridCompact Then
            chkGridFine.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chkGridFine.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        ' Stored thousandths are shown as seconds, for example 2500 becomes 2.5, the reverse of
        ' cmdOK_Click.
        txtBegin.Text = FormatDecimal(UserStartTime / 1000)
        txtEnd.Text = FormatDecimal(UserEndTime / 1000)
        ' OK and Apply are enabled only after every step above has succeeded.
        cmdOK.Enabled = True
        cmdApply.Enabled = True

        Exit Sub
' On failure, the controls after the failing step keep their designer values. Disabling OK and
' Apply stops those values from being saved over the real settings.
FailLoadOptions:
        cmdOK.Enabled = False
        cmdApply.Enabled = False
        MsgBox("Options could not be loaded: " & Err.Description, MsgBoxStyle.Exclamation)

    End Sub
    ''' <summary>
    ''' Like the foreground button below, the picked color stays in the label until OK saves it as
    ''' CustomBackground.
    ''' </summary>
    Private Sub cmdBackColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBackColor.Click
        lblBackground.BackColor = frmMDIForm.GetPaletteColor(lblBackground.BackColor)
    End Sub
    Private Sub cmdForeColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdForeColor.Click
        lblForeground.BackColor = frmMDIForm.GetPaletteColor(lblForeground.BackColor)
    End Sub

    ''' <summary>
    ''' Apply simply triggers OK, so it saves every setting and also closes the dialog.
    ''' </summary>
    Private Sub cmdApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdApply.Click
        cmdOK.PerformClick()
    End Sub
End Class
