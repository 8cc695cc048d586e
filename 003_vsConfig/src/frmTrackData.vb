' Shows the fields of the shared SetupData record in text boxes for editing and copies them back
' on Save, then calls CloseSetupFile. Track length is kept in thousandths and the beacon mask in
' tenths, so Load divides and Save multiplies by the same factors. Cancel and Escape close the
' form without touching SetupData.
Imports System

Friend Class frmTrackData
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		
		'setupdata record
		'driver name
		'car name
		'comment 1
		'comment 2
		'track name
		'track length        - long
		'beacon mask         - integer
		
		SetupData.Driver = txtDriver.Text
		SetupData.CarName = txtCar.Text
		SetupData.Comment1 = txtComment1.Text
		SetupData.Comment2 = txtComment2.Text
		SetupData.TrackName = txtName.Text
		' Val yields 0 for non-numeric text, and the entry is scaled by 1000, so "2.5" is stored
		' as 2500.
		SetupData.TrackLength = CVLong(Val(txtLength.Text) * 1000)
		' Stored in tenths, so 1.5 becomes 15.
		SetupData.BeaconMask = Val(txtMask.Text) * 10
		
		' Runs only after every field has been copied into SetupData.
		CloseSetupFile()
		
	End Sub
	
    Private Sub frmTrackData_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles MyBase.KeyDown
		
		Dim KeyCode As Short = eventArgs.KeyCode
		' Modifier bits sit above the low 16 bits of KeyData, and dividing by 65536 shifts them
		' down.
		Dim Shift As Short = eventArgs.KeyData \ 65536
		
		Select Case KeyCode
			Case vbKeyLeft, vbKeyUp
				
			Case vbKeyRight, vbKeyDown
				
			Case vbKeyTab
				
			Case vbKeyReturn
				
			Case vbKeyEscape
				Me.Close()
				
		End Select
	End Sub
	
	
	Private Sub frmTrackData_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		'setupdata record
		'driver name
		'car name
		'comment 1
		'comment 2
		'track name
		'track length        - long
		'beacon mask         - integer
		
		txtDriver.Text = RTrim(SetupData.Driver)
		' RTrim drops trailing padding, so the selection covers only the visible text.
		txtDriver.SelectionLength = Len(txtDriver.Text)
		
		txtCar.Text = RTrim(SetupData.CarName)
		txtCar.SelectionLength = Len(txtCar.Text)
		
		txtComment1.Text = RTrim(SetupData.Comment1)
		txtComment1.SelectionLength = Len(txtComment1.Text)
		
		txtComment2.Text = RTrim(SetupData.Comment2)
		txtComment2.SelectionLength = Len(txtComment2.Text)
		
		txtName.Text = RTrim(SetupData.TrackName)
		txtName.SelectionLength = Len(txtName.Text)
		
		' Reverses the save scaling, so 2500 shows as 2.5.
		txtLength.Text = FormatDecimal(CVInt(SetupData.TrackLength) / 1000)
		txtLength.SelectionLength = Len(txtLength.Text)
		
		txtMask.Text = FormatDecimal(SetupData.BeaconMask / 10)
		txtMask.SelectionLength = Len(txtMask.Text)
		
		' Bit 0 of MetricUnits picks the unit shown.
		If (SetupData.MetricUnits And &H1) > 0 Then
			lblTrack.Text = "Track Length (km)"
		Else
			lblTrack.Text = "Track Length (mile)"
		End If
		
	End Sub
	
	Private Sub txtLength_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLength.Leave
		
		' A zero, negative or non-numeric entry reverts to the stored length.
		If Val(txtLength.Text) > 0 Then
			txtLength.Text = FormatDecimal(Val(txtLength.Text))
        Else
			txtLength.Text = FormatDecimal(CVInt(SetupData.TrackLength) / 1000)
		End If
		
	End Sub
	
	Private Sub txtMask_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMask.Leave
		
		' Clamps to 0.75 through 25, so 30 becomes 25, which Save stores as 250.
		If Val(txtMask.Text) < 0.75 Then
			txtMask.Text = FormatDecimal(0.75)
		ElseIf Val(txtMask.Text) > 25 Then 
			txtMask.Text = FormatDecimal(25)
        Else
			txtMask.Text = FormatDecimal(Val(txtMask.Text))
		End If
		
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
End Class
