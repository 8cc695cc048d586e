''' <summary>
''' Edits the eight digital input channels held in SetupData.Digital: each has a type, a tooth
''' count, a tire diameter and a trigger edge. Load fills the combo boxes from Inputs and turns each
''' stored Type bit mask and Circumference into a selected index and a displayed diameter. The
''' shared cboType handler then shows or hides that channel's teeth and diameter boxes, and disables
''' cmdSysSpeed while any channel is System Speed. cmdSave checks that System RPM and System Speed
''' are each chosen at most once, writes types, diameters and teeth back into SetupData.Digital, and
''' calls CloseSetupFile. Bit 0 of SetupData.MetricUnits decides whether diameters are shown in mm
''' or inches, while the stored Circumference is diameter times pi in millimetres in both modes.
''' </summary>
Friend Class frmDigital4
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Display names for the eight type choices, filled in Load; a combo's SelectedIndex equals the
	''' bit position of that type in Digital().Type.
	''' </summary>
	Private Inputs(7) As String
	''' <summary>
	''' Inclusive upper bound of Inputs, so each fill loop adds eight items, indexes 0 to 7.
	''' </summary>
	Private Const INPUTTYPES As Short = 7
	
	''' <summary>
	''' Shared by all eight type combos; each combo's Tag must hold its channel number so the
	''' matching txtTeeth and txtCirc names can be built. Setting SelectedIndex in Load also raises
	''' this handler, which sets the initial visibility of each channel's boxes.
	''' </summary>
	Private Sub cboType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboType7.SelectedIndexChanged, cboType6.SelectedIndexChanged, cboType5.SelectedIndexChanged, cboType4.SelectedIndexChanged, cboType3.SelectedIndexChanged, cboType2.SelectedIndexChanged, cboType1.SelectedIndexChanged, cboType0.SelectedIndexChanged
		Dim Index As Short
        ' Starts as a detached TextBox, so if no txtCirc with this channel number is found, the
        ' Visible changes below touch nothing on the form.
        Dim T As New TextBox
        Index = eventSender.tag
        ' Finds the teeth box first, then searches again for the diameter box of the same channel;
        ' both must sit directly in fraDigitals to be found.
        For Each O As Control In fraDigitals.Controls
            If O.Name = "txtTeeth" & Index Then
                For Each O2 As Control In fraDigitals.Controls
                    If O2.Name = "txtCirc" & Index Then
                        T = O2
                        Exit For
                    End If
                Next
                ' RPM types show only the teeth box, speed types show teeth and diameter, and
                ' every other type, including an unselected combo at -1, hides both.
                Select Case eventSender.selectedindex
                    Case 0, 2 'System RPM, RPM
                        O.Visible = True
                        T.Visible = False
                    Case 1, 3 'System Speed and speed
                        O.Visible = True
                        T.Visible = True
                    Case Else
                        O.Visible = False
                        T.Visible = False
                End Select
                Exit For
            End If
        Next
        ' Re-enabled first, then disabled again if any combo, not just the one that changed, is at
        ' index 1 (System Speed).
        cmdSysSpeed.Enabled = True
        For Each O As Control In fraDigitals.Controls
            ' Matches by name, so every control in the frame whose name contains cboType is cast
            ' to ComboBox.
            If InStr(O.Name, "cboType") > 0 Then
                Dim Cbo As ComboBox
                Cbo = O
                If Cbo.SelectedIndex = 1 Then
                    cmdSysSpeed.Enabled = False
                    Exit For
                End If
            End If
        Next
	End Sub
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		Dim n As Short
        Dim c As Short
        ' Text that cannot be converted throws here, and the handler shows a message.
        ' Digital entries already assigned keep their new values, and CloseSetupFile is not
        ' called.
        On Error GoTo ErrHandler
        ' Counts channels set to System RPM (index 0); an unselected combo at -1 counts toward
        ' neither this nor the System Speed count. Example: channels 0 and 3 both at index 0 give
        ' n = 2, so the message shows and nothing is written.
        If cboType0.SelectedIndex = 0 Then n = n + 1
        If cboType1.SelectedIndex = 0 Then n = n + 1
        If cboType2.SelectedIndex = 0 Then n = n + 1
        If cboType3.SelectedIndex = 0 Then n = n + 1
        If cboType4.SelectedIndex = 0 Then n = n + 1
        If cboType5.SelectedIndex = 0 Then n = n + 1
        If cboType6.SelectedIndex = 0 Then n = n + 1
        If cboType7.SelectedIndex = 0 Then n = n + 1
        If n > 1 Then
            MsgBox("Only one  'System RPM'  type allowed", MsgBoxStyle.Exclamation, "System RPM")
            Exit Sub
        End If
        If cboType0.SelectedIndex = 1 Then c = c + 1
        If cboType1.SelectedIndex = 1 Then c = c + 1
        If cboType2.SelectedIndex = 1 Then c = c + 1
        If cboType3.SelectedIndex = 1 Then c = c + 1
        If cboType4.SelectedIndex = 1 Then c = c + 1
        If cboType5.SelectedIndex = 1 Then c = c + 1
        If cboType6.SelectedIndex = 1 Then c = c + 1
        If cboType7.SelectedIndex = 1 Then c = c + 1
        If c > 1 Then
            MsgBox("Only one  'System Speed'  type allowed", MsgBoxStyle.Exclamation, "System Speed")
            Exit Sub
        End If

        ' Type is stored as a one-bit mask, 2 to the power of the index: Speed, index 3, is stored
        ' as 8, and Load finds bit 3 as the lowest set bit and reselects index 3. The trigger
        ' combos are not read here.
        SetupData.Digital(0).Type = 2 ^ cboType0.SelectedIndex
        SetupData.Digital(1).Type = 2 ^ cboType1.SelectedIndex
        SetupData.Digital(2).Type = 2 ^ cboType2.SelectedIndex
        SetupData.Digital(3).Type = 2 ^ cboType3.SelectedIndex
        SetupData.Digital(4).Type = 2 ^ cboType4.SelectedIndex
        SetupData.Digital(5).Type = 2 ^ cboType5.SelectedIndex
        SetupData.Digital(6).Type = 2 ^ cboType6.SelectedIndex
        SetupData.Digital(7).Type = 2 ^ cboType7.SelectedIndex

        ' The text box holds a diameter, and multiplying by pi gives the circumference. Metric
        ' mode takes the entry as millimetres, so 600 gives 1884.9552.
        If (SetupData.MetricUnits And 1) > 0 Then
            SetupData.Digital(0).Circumference = CVLong(Val(CStr(txtCirc0.Text * 3.141592)))
            SetupData.Digital(1).Circumference = CVLong(Val(CStr(txtCirc1.Text * 3.141592)))
            SetupData.Digital(2).Circumference = CVLong(Val(CStr(txtCirc2.Text * 3.141592)))
            SetupData.Digital(3).Circumference = CVLong(Val(CStr(txtCirc3.Text * 3.141592)))
            SetupData.Digital(4).Circumference = CVLong(Val(CStr(txtCirc4.Text * 3.141592)))
            SetupData.Digital(5).Circumference = CVLong(Val(CStr(txtCirc5.Text * 3.141592)))
            SetupData.Digital(6).Circumference = CVLong(Val(CStr(txtCirc6.Text * 3.141592)))
            SetupData.Digital(7).Circumference = CVLong(Val(CStr(txtCirc7.Text * 3.141592)))
        Else
            ' Inches are first turned into millimetres: 24 gives 24 * 25.4 = 609.6, times 3.141592
            ' = 1915.1144832, so Circumference keeps the same unit in both modes.
            SetupData.Digital(0).Circumference = CVLong(Val(CStr(txtCirc0.Text * 25.4 * 3.141592)))
            SetupData.Digital(1).Circumference = CVLong(Val(CStr(txtCirc1.Text * 25.4 * 3.141592)))
            SetupData.Digital(2).Circumference = CVLong(Val(CStr(txtCirc2.Text * 25.4 * 3.141592)))
            SetupData.Digital(3).Circumference = CVLong(Val(CStr(txtCirc3.Text * 25.4 * 3.141592)))
            SetupData.Digital(4).Circumference = CVLong(Val(CStr(txtCirc4.Text * 25.4 * 3.141592)))
            SetupData.Digital(5).Circumference = CVLong(Val(CStr(txtCirc5.Text * 25.4 * 3.141592)))
            SetupData.Digital(6).Circumference = CVLong(Val(CStr(txtCirc6.Text * 25.4 * 3.141592)))
            SetupData.Digital(7).Circumference = CVLong(Val(CStr(txtCirc7.Text * 25.4 * 3.141592)))
        End If

        ' Val takes the leading number of the text and gives 0 when there is none, and CShort
        ' rounds it; a value beyond the Short range throws and jumps to ErrHandler.
        SetupData.Digital(0).Teeth = CShort(Val(txtTeeth0.Text))
        SetupData.Digital(1).Teeth = CShort(Val(txtTeeth1.Text))
        SetupData.Digital(2).Teeth = CShort(Val(txtTeeth2.Text))
        SetupData.Digital(3).Teeth = CShort(Val(txtTeeth3.Text))
        SetupData.Digital(4).Teeth = CShort(Val(txtTeeth4.Text))
        SetupData.Digital(5).Teeth = CShort(Val(txtTeeth5.Text))
        SetupData.Digital(6).Teeth = CShort(Val(txtTeeth6.Text))
        SetupData.Digital(7).Teeth = CShort(Val(txtTeeth7.Text))


        ' Reached only when every conversion above has succeeded.
        CloseSetupFile()
        Exit Sub
ErrHandler:
        MsgBox("Could not save: " & Err.Description, MsgBoxStyle.Exclamation, "Save")
    End Sub
	
	Private Sub cmdSysSpeed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		frmSysSpeed.ShowDialog()
	End Sub
	
	''' <summary>
	''' Only Escape acts, closing the form without saving; the other listed keys fall into empty
	''' cases and do nothing.
	''' </summary>
	Private Sub frmDigital4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = e.KeyCode
		Dim Shift As Short = e.KeyData \ &H10000
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Right
			Case System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Tab
			Case System.Windows.Forms.Keys.Up
			Case System.Windows.Forms.Keys.Escape
				Me.Close()
		End Select
	End Sub
	
	Private Sub frmDigital4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		
		Dim s, i, D As Short
        ' The same bit 0 test picks the conversion in cmdSave, so the unit shown here always
        ' matches the unit read back on save.
        If (SetupData.MetricUnits And 1) > 0 Then
            lblCirc.Text = "Tire Dia. (mm)"
        Else
            lblCirc.Text = "Tire Dia. (in)"
        End If

        Inputs(0) = "System RPM"
        Inputs(1) = "System Speed"
        Inputs(2) = "RPM"
        Inputs(3) = "Speed"
        Inputs(4) = "Frequency"
        Inputs(5) = "Pulse Count"
        Inputs(6) = "Fuel Used"
        Inputs(7) = "Reserved"

        'Channel 1
        lblDigital0.Text = TruncateName(tmpChannel(64).Label, 14)
        cboType0.Items.Clear()
        For s = 0 To INPUTTYPES
            cboType0.Items.add(Inputs(s))
        Next
        ' The lowest set bit among 0 to 7 becomes the selected index; if none is set, the cleared
        ' combo keeps no selection. Higher bits such as the trigger flags are ignored by this
        ' loop.
        i = SetupData.Digital(0).Type
        For D = 0 To 7
            If (i And 2 ^ D) > 0 Then
                cboType0.SelectedIndex = D
                Exit For
            End If
        Next
        txtTeeth0.Text = CStr(SetupData.Digital(0).Teeth)
        If (SetupData.MetricUnits And 1) > 0 Then
            ' Reverses the save conversion: a stored 1915 in inch mode shows 1915 / 25.4 /
            ' 3.141592 = 23.9986, formatted as 24.00.
            txtCirc0.Text = Format(SetupData.Digital(0).Circumference / 3.141592, "0.00")
        Else
            txtCirc0.Text = Format(SetupData.Digital(0).Circumference / 25.4 / 3.141592, "0.00")
        End If
        cboTrig0.Items.Clear()
        cboTrig0.Items.Add("Rising")
        cboTrig0.Items.Add("Falling")
        ' Bit 256 selects Rising and bit 512 Falling; 256 is tested first, so it wins when both
        ' are set, and with neither set the combo defaults to Rising.
        If CBool(i And 256) Then
            cboTrig0.SelectedIndex = 0
        ElseIf (i And 512) > 0 Then
            cboTrig0.SelectedIndex = 1
        Else
            cboTrig0.SelectedIndex = 0
        End If

        'Channel 2
        lblDigital1.Text = TruncateName(tmpChannel(65).Label, 14)
        cboType1.Items.Clear()
        For s = 0 To INPUTTYPES
            cboType1.Items.add(Inputs(s))
        Next
        i = SetupData.Digital(1).Type
        For D = 0 To 7
            If (i And 2 ^ D) > 0 Then
                cboType1.SelectedIndex = D
                Exit For
            End If
        Next
        txtTeeth1.Text = CStr(SetupData.Digital(1).Teeth)
        If (SetupData.MetricUnits And 1) > 0 Then
            txtCirc1.Text = Format(SetupData.Digital(1).Circumference / 3.141592, "0.00")
        Else
            txtCirc1.Text = Format(SetupData.Digital(1).Circumference / 25.4 / 3.141592, "0.00")
        End If
        cboTrig1.Items.Clear()
        cboTrig1.Items.Add("Rising")
        cboTrig1.Items.Add("Falling")
        If CBool(i And 256) Then
            cboTrig1.SelectedIndex = 0
        ElseIf (i And 512) > 0 Then
            cboTrig1.SelectedIndex = 1
        Else
            cboTrig1.SelectedIndex = 0
        End If

        'Channel 3
        lblDigital2.Text = TruncateName(tmpChannel(66).Label, 14)
        cboType2.Items.Clear()
        For s = 0 To INPUTTYPES
            cboType2.Items.add(Inputs(s))
        Next
        i = SetupData.Digital(2).Type
        For D = 0 To 7
            If (i And 2 ^ D) > 0 Then
                cboType2.SelectedIndex = D
                Exit For
            End If
        Next
        txtTeeth2.Text = CStr(SetupData.Digital(2).Teeth)
        If (SetupData.MetricUnits And 1) > 0 Then
            txtCirc2.Text = Format(SetupData.Digital(2).Circumference / 3.141592, "0.00")
        Else
            txtCirc2.Text = Format(SetupData.Digital(2).Circumference / 25.4 / 3.141592, "0.00")
        End If
        cboTrig2.Items.Clear()
        cboTrig2.Items.Add("Rising")
        cboTrig2.Items.Add("Falling")
        If CBool(i And 256) Then
            cboTrig2.SelectedIndex = 0
        ElseIf (i And 512) > 0 Then
            cboTrig2.SelectedIndex = 1
        Else
            cboTrig2.SelectedIndex = 0
        End If

        'Channel 4
        lblDigital3.Text = TruncateName(tmpChannel(67).Label, 14)
        cboType3.Items.Clear()
        For s = 0 To INPUTTYPES
            cboType3.Items.add(Inputs(s))
        Next
        i = SetupData.Digital(3).Type
        For D = 0 To 7
            If (i And 2 ^ D) > 0 Then
                cboType3.SelectedIndex = D
                Exit For
            End If
        Next
        txtTeeth3.Text = CStr(SetupData.Digital(3).Teeth)
        If (SetupData.MetricUnits And 1) > 0 Then
            txtCirc3.Text = Format(SetupData.Digital(3).Circumference / 3.141592, "0.00")
        Else
            txtCirc3.Text = Format(SetupData.Digital(3).Circumference / 25.4 / 3.141592, "0.00")
        End If
        cboTrig3.Items.Clear()
        cboTrig3.Items.Add("Rising")
        cboTrig3.Items.Add("Falling")
        If CBool(i And 256) Then
            cboTrig3.SelectedIndex = 0
        ElseIf (i And 512) > 0 Then
            cboTrig3.SelectedIndex = 1
        Else
            cboTrig3.SelectedIndex = 0

        End If
        'Channel 5
        lblDigital4.Text = TruncateName(tmpChannel(68).Label, 14)
        cboType4.Items.Clear()
        For s = 0 To INPUTTYPES
            cboType4.Items.add(Inputs(s))
        Next
        i = SetupData.Digital(4).Type
        For D = 0 To 7
            If (i And 2 ^ D) > 0 Then
                cboType4.SelectedIndex = D
                Exit For
            End If
        Next
        txtTeeth4.Text = CStr(SetupData.Digital(4).Teeth)
        If (SetupData.MetricUnits And 1) > 0 Then
            txtCirc4.Text = Format(SetupData.Digital(4).Circumference / 3.141592, "0.00")
        Else
            txtCirc4.Text = Format(SetupData.Digital(4).Circumference / 25.4 / 3.141592, "0.00")
        End If
        cboTrig4.Items.Clear()
        cboTrig4.Items.Add("Rising")
        cboTrig4.Items.Add("Falling")
        If CBool(i And 256) Then
            cboTrig4.SelectedIndex = 0
        ElseIf (i And 512) > 0 Then
            cboTrig4.SelectedIndex = 1
        Else
            cboTrig4.SelectedIndex = 0
        End If
        'Channel 6
        lblDigital5.Text = TruncateName(tmpChannel(69).Label, 14)
        cboType5.Items.Clear()
        For s = 0 To INPUTTYPES
            cboType5.Items.add(Inputs(s))
        Next
        i = SetupData.Digital(5).Type
        For D = 0 To 7
            If (i And 2 ^ D) > 0 Then
                cboType5.SelectedIndex = D
                Exit For
            End If
        Next
        txtTeeth5.Text = CStr(SetupData.Digital(5).Teeth)
        If (SetupData.MetricUnits And 1) > 0 Then
            txtCirc5.Text = Format(SetupData.Digital(5).Circumference / 3.141592, "0.00")
        Else
            txtCirc5.Text = Format(SetupData.Digital(5).Circumference / 25.4 / 3.141592, "0.00")
        End If
        cboTrig5.Items.Clear()
        cboTrig5.Items.Add("Rising")
        cboTrig5.Items.Add("Falling")
        If CBool(i And 256) Then
            cboTrig5.SelectedIndex = 0
        ElseIf (i And 512) > 0 Then
            cboTrig5.SelectedIndex = 1
        Else
            cboTrig5.SelectedIndex = 0

        End If
        'Channel 7
        lblDigital6.Text = TruncateName(tmpChannel(83).Label, 14)
        cboType6.Items.Clear()
        For s = 0 To INPUTTYPES
            cboType6.Items.add(Inputs(s))
        Next
        i = SetupData.Digital(6).Type
        For D = 0 To 7
            If (i And 2 ^ D) > 0 Then
                cboType6.SelectedIndex = D
                Exit For
            End If
        Next
        txtTeeth6.Text = CStr(SetupData.Digital(6).Teeth)
        If (SetupData.MetricUnits And 1) > 0 Then
            txtCirc6.Text = Format(SetupData.Digital(6).Circumference / 3.141592, "0.00")
        Else
            txtCirc6.Text = Format(SetupData.Digital(6).Circumference / 25.4 / 3.141592, "0.00")
        End If
        cboTrig6.Items.Clear()
        cboTrig6.Items.Add("Rising")
        cboTrig6.Items.Add("Falling")
        If CBool(i And 256) Then
            cboTrig6.SelectedIndex = 0
        ElseIf (i And 512) > 0 Then
            cboTrig6.SelectedIndex = 1
        Else
            cboTrig6.SelectedIndex = 0

        End If
        'Channel 8
        lblDigital7.Text = TruncateName(tmpChannel(84).Label, 14)
        cboType7.Items.Clear()
        For s = 0 To INPUTTYPES
            cboType7.Items.add(Inputs(s))
        Next
        i = SetupData.Digital(7).Type
        For D = 0 To 7
            If (i And 2 ^ D) > 0 Then
                cboType7.SelectedIndex = D
                Exit For
            End If
        Next
        txtTeeth7.Text = CStr(SetupData.Digital(7).Teeth)
        If (SetupData.MetricUnits And 1) > 0 Then
            txtCirc7.Text = Format(SetupData.Digital(7).Circumference / 3.141592, "0.00")
        Else
            txtCirc7.Text = Format(SetupData.Digital(7).Circumference / 25.4 / 3.141592, "0.00")
        End If
        cboTrig7.Items.Clear()
        cboTrig7.Items.Add("Rising")
        cboTrig7.Items.Add("Falling")
        If CBool(i And 256) Then
            cboTrig7.SelectedIndex = 0
        ElseIf (i And 512) > 0 Then
            cboTrig7.SelectedIndex = 1
        Else
            cboTrig7.SelectedIndex = 0

        End If
    End Sub
	
	''' <summary>
	''' Handles only txtCirc0.Leave. A positive entry is rewritten as Val reads it, so 24.00 becomes
	''' 24 and 12.5cm becomes 12.5; zero, negative or non-numeric text becomes 1.
	''' </summary>
	Private Sub txtCirc_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCirc0.Leave
		Dim ta As String
		ta = eventSender.text
		If Val(ta) > 0 Then
			eventSender.Text = CStr(Val(ta))
		Else
			eventSender.Text = CStr(1)
		End If
	End Sub
	
	''' <summary>
	''' Handles only txtTeeth0.Leave. A positive entry is rewritten as Val reads it; otherwise the
	''' box reverts to the saved Teeth of the channel in its Tag, so the Tag must hold a valid
	''' Digital index from 0 to 7.
	''' </summary>
	Private Sub txtTeeth_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTeeth0.Leave
		Dim ta As String
		Dim i As Short
		ta = eventSender.text
		i = eventSender.tag
		If Val(ta) > 0 Then
			eventSender.Text = CStr(Val(ta))
		Else
			eventSender.Text = CStr(SetupData.Digital(i).Teeth)
		End If
	End Sub
	
	''' <summary>
	''' Opens frmSysSpeed modally; the cboType handler disables this button while any channel is set
	''' to System Speed.
	''' </summary>
	Private Sub cmdSysSpeed_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSysSpeed.Click
		frmSysSpeed.ShowDialog()
	End Sub
	
	''' <summary>
	''' Closes without writing to SetupData; only cmdSave copies the form's values into it.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
End Class
