''' <summary>
''' Adds a car under the next free car number. On load, NextAvailableCar picks the number and the
''' form offers a default name. On OK, car 1's calibration file is copied to that number's file, and
''' the record is read, renamed, given the driver and written back in place. A result of -1 means no
''' number is free, and OK stays disabled.
''' </summary>
Friend Class frmCreateCar
	Inherits System.Windows.Forms.Form

	Private Car As Short

	Private Sub frmCreateCar_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Car = NextAvailableCar()
		txtName.Text = ""
		txtDriver.Text = ""
		If Car = -1 Then
			Me.Text = "Add New Car - all 10 cars are in use"
			cmdOK.Enabled = False
		Else
			Me.Text = "Add New Car " & Format(Car, "00")
			txtName.Text = "Car " & Car
			cmdOK.Enabled = True
		End If
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim CarPath As String
		Dim fnum As Short
		Dim NewCar As SetupRecord

		On Error GoTo ErrHandler
		' A new car starts as a copy of car 1, as OpenSetupFile does for a missing car file, under
		' its own name and driver.
		CarPath = SetupDirectory & "\@LCU" & Car & ".Cal"
		FileCopy(SetupDirectory & "\@LCU1.Cal", CarPath)
		NewCar.Initialize()
		fnum = FreeFile()
		FileOpen(fnum, CarPath, OpenMode.Binary)
		FileGet(fnum, NewCar)
		NewCar.CarName = txtName.Text
		NewCar.Driver = txtDriver.Text
		' Seeking back to position 1 makes FilePut overwrite the record just read instead of
		' writing after it.
		Seek(fnum, 1)
		FilePut(fnum, NewCar)
		FileClose(fnum)
		Me.DialogResult = System.Windows.Forms.DialogResult.OK
		Exit Sub
ErrHandler:
		' fnum is still 0 if the copy failed before FreeFile ran, so no file is closed.
		If fnum <> 0 Then FileClose(fnum)
		MsgBox("Can't create file: " & CarPath, MsgBoxStyle.Exclamation, "Add New Car")
	End Sub
End Class
