' Runs a two-channel oscilloscope display. A timer samples two selected channels through USBComm
' and draws each one as a connected line over a graticule bitmap held in picScope. The traces are
' painted straight onto the control, not into that bitmap, so each call to DrawGraticule replaces
' the image and clears them at the start of a sweep. Time base and volts-per-division come from
' fixed tables indexed by scroll bar values. Channel choices, scales and cursor state are read
' from saved settings on Load and written back on close.
Imports System.Drawing.Drawing2D

Friend Class frmOscilloscope
	Inherits System.Windows.Forms.Form

	'COMMON SCOPE PARAMETERS
	Const NUMBERDIVISIONS As Short = 10
	Const MAXTIMEVALUES As Short = 7
	Const MAXVOLTVALUES As Short = 8
	Const TOPMARGIN As Short = 5
	Const LEFTMARGIN As Short = 5
	Const BOTTOMMARGIN As Short = 10
	Const RIGHTMARGIN As Short = 10

	''' <summary>
	''' Milliseconds elapsed in the current sweep, where a sweep lasts ten divisions of the selected
	''' time base.
	''' </summary>
	Dim TimeCounter As Integer
	''' <summary>
	''' Milliseconds per division, indexed by updTime.Value; indexes 0 to 7 give eight entries.
	''' </summary>
	Dim TimeOptions(MAXTIMEVALUES) As Short
	''' <summary>
	''' Volts per division, indexed by the volt scroll bars' values 0 to 8.
	''' </summary>
	Dim VoltOptions(MAXVOLTVALUES) As Single
	''' <summary>
	''' End point of the previous segment, with X shared by both traces and Y kept per trace, so
	''' each tick draws one joining line per channel.
	''' </summary>
	Dim LastX As Single
	Dim LastY0 As Single
	Dim LastY1 As Single
	''' <summary>
	''' Per-channel offset in volts, added to every sample including grounded ones.
	''' </summary>
	Dim VOffset(1) As Single
	Dim ID1 As Short
	Dim ID2 As Short

	'Function called after changing any of the scope parameters
	Public Sub DrawGraticule()

		Dim vidx As Short
		Dim hidx As Short
		Dim nIncrementX As Single
		Dim nIncrementY As Single
		Dim tic_X As Single
		Dim tic_Y As Single

		' The grid is drawn off-screen and then copied into picScope.Image, and the old image is
		' disposed only after the swap so the control never points at a disposed bitmap.
		Dim MyBM As New Bitmap(picScope.Width, picScope.Height)
		Dim g As Graphics = Graphics.FromImage(MyBM)

		g.Clear(Color.White)

		Dim GridPen As New Pen(Color.Gray)
		GridPen.DashStyle = DashStyle.Dot

		g.DrawRectangle(Pens.Black, LEFTMARGIN, TOPMARGIN, picScope.Width - RIGHTMARGIN - LEFTMARGIN, picScope.Height - BOTTOMMARGIN - TOPMARGIN)

		nIncrementX = (picScope.Width - TOPMARGIN - RIGHTMARGIN) / NUMBERDIVISIONS
		nIncrementY = (picScope.Height - TOPMARGIN - RIGHTMARGIN) / NUMBERDIVISIONS

		For vidx = 1 To NUMBERDIVISIONS - 1
			tic_X = (vidx) * nIncrementX + LEFTMARGIN
			tic_Y = (vidx) * nIncrementY + TOPMARGIN

			' Division 5 of 10 is the centre and gets solid axes plus minor ticks every fifth of a
			' division, 50 along each axis; the other eight lines in each direction are dotted.
			If vidx = NUMBERDIVISIONS / 2 Then
				g.DrawLine(Pens.Black, LEFTMARGIN, tic_Y, picScope.Width - RIGHTMARGIN, tic_Y)
				g.DrawLine(Pens.Black, tic_X, TOPMARGIN, tic_X, picScope.Height - BOTTOMMARGIN)
				For hidx = 1 To NUMBERDIVISIONS * 5

					g.DrawLine(Pens.Gray, tic_X - 3, TOPMARGIN + hidx * (nIncrementY / 5), tic_X + 3, TOPMARGIN + hidx * (nIncrementY / 5))
					g.DrawLine(Pens.Gray, LEFTMARGIN + hidx * (nIncrementX / 5), tic_Y - 3, LEFTMARGIN + hidx * (nIncrementX / 5), tic_Y + 3)

				Next hidx

			Else
				g.DrawLine(GridPen, LEFTMARGIN, tic_Y, picScope.Width - RIGHTMARGIN, tic_Y)
				g.DrawLine(GridPen, tic_X, TOPMARGIN, tic_X, picScope.Height - BOTTOMMARGIN)
			End If

		Next vidx

		GridPen.Dispose()
		g.Dispose()

		Dim OldImage As Image = picScope.Image
		picScope.Image = New Bitmap(MyBM)
		MyBM.Dispose()
		If OldImage IsNot Nothing Then OldImage.Dispose()

	End Sub

	Private Sub chkCursor_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles chkCursor.CheckStateChanged
		' CheckState 1 is Checked; Timer1_Tick only writes the labels while this stays checked.
		If chkCursor.CheckState = 1 Then
			lblCursor0.Visible = True
			lblCursor1.Visible = True
		Else
			lblCursor0.Visible = False
			lblCursor1.Visible = False
		End If
	End Sub

	Private Sub cmdInput_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdInput1.Click, cmdInput0.Click
		' The button's Tag selects the trace, with 0 for the first and anything else for the
		' second. The current ID goes into the shared variable before the dialog, and its result
		' is read back from the same variable, where -1 leaves the channel unchanged.
		Dim Index As Short = eventSender.tag
		If Index = 0 Then
			SelectedChannel = ID1
		Else
			SelectedChannel = ID2
		End If
		frmChlAnalog.ShowDialog()

		'If a channel has been selected, configure accordingly

		If SelectedChannel <> -1 Then
			If Index = 0 Then
				ID1 = SelectedChannel
				fraInput0.Text = RTrim(tmpChannel(ID1).Label)
			Else
				ID2 = SelectedChannel
				fraInput1.Text = RTrim(tmpChannel(ID2).Label)
			End If
		End If
		SaveSetting("Power to Win 9.0\Setup", "ChannelData", "ChannelID", CStr(ID1))

	End Sub
	Private Sub frmOscilloscope_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
		' Any error before the timer is enabled ends Load with a message, leaving the scope idle. An
		' example is a stored setting outside a scroll bar's range.
		On Error GoTo myerror
		'Initialize configuration
		DrawGraticule()
		TimeCounter = 0

		'Initialize Time Options
		TimeOptions(0) = 10
		TimeOptions(1) = 20
		TimeOptions(2) = 50
		TimeOptions(3) = 100
		TimeOptions(4) = 200
		TimeOptions(5) = 500
		TimeOptions(6) = 1000
		TimeOptions(7) = 2000
		' The stored index defaults to 3, which is 100 per division, so the label reads 0.1.
		updTime.Value = GetSetting("Power to Win 9.0\Setup", "Oscilloscope", "TimeBase", 3)
		lblTimeBase.Text = FormatDecimal(TimeOptions(updTime.Value) / 1000)

		'Initialize Voltage Options
		VoltOptions(0) = 0.01
		VoltOptions(1) = 0.02
		VoltOptions(2) = 0.05
		VoltOptions(3) = 0.1
		VoltOptions(4) = 0.2
		VoltOptions(5) = 0.5
		VoltOptions(6) = 1
		VoltOptions(7) = 2
		VoltOptions(8) = 5
		' The default index 5 gives 0.5 per division.
		updVolts1.Value = GetSetting("Power to Win 9.0\Setup", "Oscilloscope", "Volt/Div1", 5)
		updVolts2.Value = GetSetting("Power to Win 9.0\Setup", "Oscilloscope", "Volt/Div2", 5)
		lblVolts0.Text = FormatDecimal(VoltOptions(updVolts1.Value))
		lblVolts1.Text = FormatDecimal(VoltOptions(updVolts2.Value))


		VOffset(0) = 0
		VOffset(1) = 0

		' Both traces start at the bottom-left corner of the plot.
		LastX = LEFTMARGIN
		LastY0 = picScope.Height - BOTTOMMARGIN
		LastY1 = picScope.Height - BOTTOMMARGIN

		ID1 = GetSetting("Power to Win 9.0\Setup", "Oscilloscope", "ChannelOne", 0)
		fraInput0.Text = RTrim(tmpChannel(ID1).Label)
		ID2 = GetSetting("Power to Win 9.0\Setup", "Oscilloscope", "ChannelTwo", 0)
		fraInput1.Text = RTrim(tmpChannel(ID2).Label)
		chkCursor.CheckState = GetSetting("Power to Win 9.0\Setup", "Oscilloscope", "Cursor", 0)
		' 20000 is at least every sweep length (at most 2000 x 10), so the first tick wraps the
		' counter to zero, redraws the grid and starts from the left edge.
		TimeCounter = CShort(TimeOptions(7) * 10)

		' The timer is enabled last so the first tick sees filled tables and channel IDs.
		Timer1.Enabled = True

		Exit Sub

myerror:
		MsgBox(Err.Description)

	End Sub
	Private Sub frmOscilloscope_FormClosed(ByVal eventSender As Object, ByVal eventArgs As FormClosedEventArgs) Handles MyBase.FormClosed
		' These keys match the ones read in Load, so the next opening restores these choices.
		SaveSetting("Power to Win 9.0\Setup", "Oscilloscope", "ChannelOne", CStr(ID1))
		SaveSetting("Power to Win 9.0\Setup", "Oscilloscope", "ChannelTwo", CStr(ID2))
		SaveSetting("Power to Win 9.0\Setup", "Oscilloscope", "TimeBase", CStr(updTime.Value))
		SaveSetting("Power to Win 9.0\Setup", "Oscilloscope", "Volt/Div1", CStr(updVolts1.Value))
		SaveSetting("Power to Win 9.0\Setup", "Oscilloscope", "Volt/Div2", CStr(updVolts2.Value))
		SaveSetting("Power to Win 9.0\Setup", "Oscilloscope", "Cursor", CStr(chkCursor.CheckState))
	End Sub

	'This function is called on every cycle and
	'updates data on the scope
	Private Sub Timer1_Tick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Timer1.Tick
		Dim ch0 As Single
		Dim ch1 As Single
		Dim nTime As Integer
		Dim NewX As Single
		Dim Sampling As Single
		Dim NewY0 As Single
		Dim NewY1 As Single
		Dim g As Graphics

		' Draws on the control's surface rather than into picScope.Image, so segments last until
		' the next graticule swap.
		g = picScope.CreateGraphics()
		nTime = TimeOptions(updTime.Value)
		TimeCounter = TimeCounter + (Timer1.Interval)
		' For example, at 100 ms/div a sweep is 1000 ms, and once the counter passes that the
		' trace restarts at the left margin.
		If TimeCounter > (nTime * NUMBERDIVISIONS) Then
			TimeCounter = 0
			DrawGraticule()
			LastX = LEFTMARGIN
		End If

		' X is elapsed time scaled to the plot width. With a 410-pixel control, 395 pixels span
		' the sweep, so at 100 ms/div and 500 ms elapsed, NewX = 5 + 395/1000*500 = 202.5.
		NewX = (CSng((picScope.Width - LEFTMARGIN - RIGHTMARGIN) / (nTime * NUMBERDIVISIONS))) * (TimeCounter)
		NewX = LEFTMARGIN + NewX
		Sampling = CSng(((picScope.Width - LEFTMARGIN - RIGHTMARGIN) / (nTime * NUMBERDIVISIONS)) * Timer1.Interval)

		'Get signal from channel 1
		If optGND0.Checked = True Then
			ch0 = 0 + VOffset(0)
		Else
			Dim reading As Integer = USBComm.GetChannelValue(ID1)
			' 4096 counts map to 5, so a reading of 2048 gives 2.5.
			Dim analogReading As Single = CSng(reading * 5) / 4096
			ch0 = analogReading + VOffset(0)
		End If

		' Pixels per volt, measured up from the bottom margin. At 0.5 per division and a 310-pixel
		' control this is 295/5 = 59, so 2.5 plots at 300 - 147.5 = 152.5.
		NewY0 = CSng(picScope.Height - TOPMARGIN - BOTTOMMARGIN) / (VoltOptions(updVolts1.Value) * CSng(NUMBERDIVISIONS))
		NewY0 = (picScope.Height - BOTTOMMARGIN) - (NewY0 * ch0)

		g.DrawLine(Pens.Blue, LastX, LastY0, NewX, NewY0)

		'Get signal from channel 2
		If optGND1.Checked = True Then
			ch1 = 0 + VOffset(1)
		Else
			Dim reading2 As Integer = USBComm.GetChannelValue(ID2)
			' Uses the same count scaling and offset as channel 1, but with its own
			' volts-per-division.
			ch1 = CSng(reading2 * 5) / 4096 + VOffset(1)
		End If
		NewY1 = CSng(picScope.Height - TOPMARGIN - BOTTOMMARGIN) / (VoltOptions(updVolts2.Value) * CSng(NUMBERDIVISIONS))
		NewY1 = (picScope.Height - BOTTOMMARGIN) - (NewY1 * ch1)
		g.DrawLine(Pens.Red, LastX, LastY1, NewX, NewY1)

		' Saved so the next tick continues each trace from here.
		LastX = NewX
		LastY0 = NewY0
		LastY1 = NewY1

		'Display Cursor Values
		If chkCursor.CheckState = 1 Then
			lblCursor0.Text = "CH 1 : " & FormatDecimal((ch0))
			lblCursor1.Text = "CH 2 : " & FormatDecimal((ch1))
		End If

		g.Dispose()

	End Sub

	Private Sub updTime_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles updTime.Scroll
		Dim idx As Short = updTime.Value
		' The table holds milliseconds and the label shows seconds, so 2000 becomes 2.
		lblTimeBase.Text = FormatDecimal(TimeOptions(idx) / 1000)
	End Sub

	Private Sub updVolts1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles updVolts1.Scroll
		Dim idx As Short = updVolts1.Value
		' Only the label changes here, because Timer1_Tick reads the scroll value directly on its
		' next tick.
		lblVolts0.Text = FormatDecimal(VoltOptions(updVolts1.Value))
	End Sub

	Private Sub updVolts2_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles updVolts2.Scroll
		Dim idx As Short = updVolts2.Value
		lblVolts1.Text = FormatDecimal(VoltOptions(updVolts2.Value))
	End Sub
End Class
