' Dialog for editing track settings. Load copies shared values (official length, name, comment,
' the average-speed flag, and the current folder's correction and minimum lap time) into the
' controls. Leave handlers normalise each numeric box, and OK writes everything back only when a
' name is given. FID and CID must index valid entries before the form loads.
Option Strict Off
Option Explicit On
Friend Class frmTrackData
	Inherits System.Windows.Forms.Form


	''' <summary>
	''' Cancel writes nothing back, so all shared values stay as loaded.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

		If txtName.Text <> "" Then
			' Val reads only leading numeric text, so "12abc" stores 12 and non-numeric text
			' stores 0.
			Folder(FID).TrackCorrection = Val(txtCorrection.Text)
            Folder(FID).MinimumLaptime = Val(txtMinLap.Text)
			TrackName = txtName.Text
			OfficialLength = Val(txtLength.Text)
			TrackComment = txtComment.Text
			' Load uses the same mapping: optLapTime1 means AverageSpeed is True.
			AverageSpeed = optLapTime1.Checked
			Me.Close()
		Else
			' Setting DialogResult to None keeps a modal dialog open so the user can correct the
			' name.
			Me.DialogResult = System.Windows.Forms.DialogResult.None
			MsgBox("Please enter a valid track name", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Track Data")
			txtName.Focus()
			Exit Sub
		End If

	End Sub

	Private Sub frmTrackData_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		' Only Escape acts. It goes through cmdCancel, so it behaves exactly like clicking Cancel.
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Left
			Case System.Windows.Forms.Keys.Right
			Case System.Windows.Forms.Keys.Up
			Case System.Windows.Forms.Keys.Down
			Case System.Windows.Forms.Keys.Tab
			Case System.Windows.Forms.Keys.Return
			Case System.Windows.Forms.Keys.Escape
				cmdCancel.PerformClick()
			Case Else
		End Select
	End Sub

    Private Sub frmTrackData_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        txtLength.Text = FormatDecimal(OfficialLength)
        ' Selecting the whole text lets typing replace the value.
        txtLength.SelectionLength = Len(txtLength.Text)
        txtCorrection.Text = FormatDecimal(Folder(FID).TrackCorrection)
        txtCorrection.SelectionLength = Len(txtCorrection.Text)
        txtMinLap.Text = FormatDecimal(Folder(FID).MinimumLaptime)
        txtMinLap.SelectionLength = Len(txtMinLap.Text)
        If AverageSpeed Then
            optLapTime1.Checked = True
        Else
            optLapTime0.Checked = True
        End If
        txtName.Text = RTrim(TrackName)
        txtName.SelectionLength = Len(txtName.Text)
        txtComment.Text = RTrim(TrackComment)
        txtComment.SelectionLength = Len(txtComment.Text)
        ' Only bit 0 of MetricUnits chooses the unit label.
        If Folder(FID).File(CID).MetricUnits And 1 Then
            lblUnits.Text = "(km)"
        Else
            lblUnits.Text = "(miles)"
        End If
    End Sub

	Private Sub txtCorrection_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCorrection.Leave
		Dim CurVal As Double

		CurVal = Val(txtCorrection.Text)
		' Clamps the correction to 0–25, so 30 becomes 25 and -2 becomes 0.
		If CurVal < 0 Then
			txtCorrection.Text = FormatDecimal(0)
		Else
			If CurVal > 25 Then
				txtCorrection.Text = FormatDecimal(25)
			Else
				txtCorrection.Text = FormatDecimal(Val(txtCorrection.Text))
			End If
		End If

	End Sub

	Private Sub txtLength_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLength.Leave
		' Zero, negative or non-numeric input reverts to the stored OfficialLength.
		If Val(txtLength.Text) > 0 Then
			txtLength.Text = FormatDecimal(Val(txtLength.Text))
		Else
			txtLength.Text = FormatDecimal(OfficialLength)
		End If

	End Sub

    Private Sub txtMinLap_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMinLap.Leave
        If Val(txtMinLap.Text) > 0 Then
            txtMinLap.Text = FormatDecimal(Val(txtMinLap.Text))
        Else
            ' Zero, negative or non-numeric input falls back to 15.
            txtMinLap.Text = FormatDecimal(15)
        End If
    End Sub
End Class
