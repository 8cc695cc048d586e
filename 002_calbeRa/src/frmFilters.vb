Friend Class frmFilters
	Inherits System.Windows.Forms.Form

	' The filter being edited. It is tmpChannel(SelectedChannel), the channel record that the
	' channel dialogs edit, unless the program's own part of this form (GetFilter/PutFilter) takes
	' another record.
	Private Rec As ConfigurationRecord

	Partial Private Sub GetFilter(ByRef Done As Boolean)
	End Sub

	Partial Private Sub PutFilter(ByRef Done As Boolean)
	End Sub

	Private Sub frmFilters_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim i As Short
		Dim Done As Boolean
		cboType.Items.Clear()
		For i = 0 To 5
			cboType.Items.Add(DisplayFilter(i))
		Next i
		cboWindow.Items.Clear()
		For i = 0 To 3
			cboWindow.Items.Add(DisplayFilterWindow(i))
		Next i

		GetFilter(Done)
		If Not Done Then Rec = tmpChannel(SelectedChannel)
		If Rec.FilterType >= 0 And Rec.FilterType <= 5 Then cboType.SelectedIndex = Rec.FilterType Else cboType.SelectedIndex = 0
		If Rec.FilterWindow >= 0 And Rec.FilterWindow <= 3 Then cboWindow.SelectedIndex = Rec.FilterWindow Else cboWindow.SelectedIndex = 0
		txtPoints.Text = CStr(Rec.FilterPoints)
		txtKernel.Text = CStr(Rec.FilterKernel)
		' Cut-offs are stored in hundredths of a Hz and shown in Hz.
		txtLow.Text = CStr(Rec.FilterLow / 100)
		txtHigh.Text = CStr(Rec.FilterHigh / 100)
	End Sub

	Private Sub cboType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboType.SelectedIndexChanged
		' 1 Smooth uses the points; 2 Low-pass the low cut-off, 3 High-pass the high one, 4 and 5
		' (band) both; 2 to 5 use the window and the kernel.
		Dim t As Short = cboType.SelectedIndex
		txtPoints.Enabled = (t = 1)
		cboWindow.Enabled = (t > 1)
		txtKernel.Enabled = (t > 1)
		txtLow.Enabled = (t = 2 Or t > 3)
		txtHigh.Enabled = (t > 2)
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim Done As Boolean
		Rec.FilterType = cboType.SelectedIndex
		Rec.FilterWindow = cboWindow.SelectedIndex
		Rec.FilterPoints = CShort(Math.Min(Val(txtPoints.Text), 32767))
		Rec.FilterKernel = CShort(Math.Min(Val(txtKernel.Text), 32767))
		Rec.FilterLow = CShort(Math.Min(Val(txtLow.Text) * 100, 32767))
		Rec.FilterHigh = CShort(Math.Min(Val(txtHigh.Text) * 100, 32767))
		PutFilter(Done)
		If Not Done Then tmpChannel(SelectedChannel) = Rec
		FilterChanged = True
		Me.Close()
	End Sub

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
End Class
