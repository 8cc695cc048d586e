' Shows and edits the telemetry serial-port settings. On Load, port, parity, data bits and stop
' bits are read from the registry through GetSetting, and the baud comes from
' modLogger.SetupData.TelemetryBaud; each value checks one radio button. OK maps the radio buttons
' back to values, writes the four COM values with SaveSetting, and puts the baud only into
' SetupData. Option Strict Off allows the numeric and string mixing used throughout.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Friend Class frmSerialPort
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' These hold the registry strings between Load and OK. The form never edits DataBits, so OK
	''' writes back whatever Load read, for example "8" by default.
	''' </summary>
	Private Port As String
	Private Parity As String
	Private DataBits As String
	Private StopBits As String

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click

		Me.Close()

	End Sub

	''' <summary>
	''' A case with no checked match falls back to port 1, baud 72 or parity "N".
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

		If optPort0.Checked Then
			' The integer is implicitly converted, so Port becomes the string "1".
			Port = 1
		ElseIf optPort1.Checked Then 
			Port = 2
		ElseIf optPort2.Checked Then 
			Port = 3
		ElseIf optPort3.Checked Then 
			Port = 4
		Else
			Port = 1
		End If

		If optStop0.Checked Then
			StopBits = 1
		Else
			StopBits = 2
		End If

		If optBaud0.Checked Then
			' The baud is never saved to the registry here. It only changes SetupData in place.
			modLogger.SetupData.TelemetryBaud = 288
		ElseIf optBaud1.Checked Then 
			modLogger.SetupData.TelemetryBaud = 144
		ElseIf optBaud2.Checked Then
			modLogger.SetupData.TelemetryBaud = 72
		ElseIf optBaud3.Checked Then 
			modLogger.SetupData.TelemetryBaud = 36
		ElseIf optBaud4.Checked Then
			modLogger.SetupData.TelemetryBaud = 18
		ElseIf optBaud5.Checked Then
			modLogger.SetupData.TelemetryBaud = 12
		Else
			modLogger.SetupData.TelemetryBaud = 72
		End If

		If optParity0.Checked Then
			Parity = "E"
		ElseIf optParity1.Checked Then 
			Parity = "O"
		Else
			Parity = "N"
		End If

		' This relies on Load having run first, so that DataBits is already filled.
		SaveSetting("Power to Win 9.0\Telemetry", "ComSettings", "Port", Port)
		SaveSetting("Power to Win 9.0\Telemetry", "ComSettings", "Parity", Parity)
		SaveSetting("Power to Win 9.0\Telemetry", "ComSettings", "DataBits", DataBits)
		SaveSetting("Power to Win 9.0\Telemetry", "ComSettings", "StopBits", StopBits)

		Me.Close()

	End Sub

	''' <summary>
	''' Only Escape does anything, by triggering Cancel. The other listed keys are matched and then
	''' ignored.
	''' </summary>
	Private Sub frmSerialPort_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000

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

	Private Sub frmSerialPort_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		' The last argument is the default, used when the key is absent.
		Port = GetSetting("Power to Win 9.0\Telemetry", "ComSettings", "Port", "1")
		Parity = GetSetting("Power to Win 9.0\Telemetry", "ComSettings", "Parity", "N")
		DataBits = GetSetting("Power to Win 9.0\Telemetry", "ComSettings", "DataBits", "8")
		StopBits = GetSetting("Power to Win 9.0\Telemetry", "ComSettings", "StopBits", "2")

		Select Case Port
			Case "1"
				optPort0.Checked = True
			Case "2"
				optPort1.Checked = True
			Case "3"
				optPort2.Checked = True
			Case "4"
				optPort3.Checked = True
			Case Else
				optPort0.Checked = True
		End Select

		' This is a numeric comparison: "1" checks optStop0, and "2" or any other number checks
		' optStop1.
		If StopBits = 1 Then
			optStop0.Checked = True
		Else
			optStop1.Checked = True
		End If

		Select Case Parity
			Case "E"
				optParity0.Checked = True
			Case "O"
				optParity1.Checked = True
			Case "N"
				optParity2.Checked = True
			Case Else
				optParity2.Checked = True
		End Select

		Select Case modLogger.SetupData.TelemetryBaud
			Case 288
				optBaud0.Checked = True
			Case 144
				optBaud1.Checked = True
			Case 72
				optBaud2.Checked = True
			Case 36
				optBaud3.Checked = True
			Case 18
				optBaud4.Checked = True
			Case 12
				optBaud5.Checked = True
			Case Else
				optBaud2.Checked = True
		End Select

		' The button is disabled after selection, so a stored 12 still shows as checked.
		optBaud5.Enabled = False

	End Sub

End Class
