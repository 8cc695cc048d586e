''' <summary>
''' Draws a horizontal bar chart of the current file's data at the current time, one bar per row for
''' eight fixed channel IDs, inside picNGK. DrawNGK renders into an off-screen bitmap and calls
''' DrawData once per row; DrawData finds the matching channel, reads its calibrated value through
''' CalibrateData and scales it between the channel's lower and upper limits. The row for ID 226
''' also calls DrawAxes, so the shared scale and row labels use that channel's limits. The chart is
''' redrawn on load and after each resize, and NGKVisible stays True while the form is open.
''' </summary>
Public Class frmNGK
    Private Sub frmNGK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call DrawNGK()
        NGKVisible = True
        ' Makes the form's window a child of the MDI form's window through the Win32 SetParent
        ' call.
        lngreturn = SetParent(Me.Handle.ToInt32, frmMDIForm.Handle.ToInt32)
    End Sub
    Public Sub DrawNGK()
        Dim h, i, j As Int32
        ' Drawing off-screen and swapping the finished bitmap in keeps partial drawings from
        ' showing; the old image is disposed only after it has been replaced.
        Dim g As Bitmap = New Bitmap(Me.picNGK.Width, Me.picNGK.Height)
        Dim l As Graphics = Graphics.FromImage(g)
        l.Clear(Color.White)
        ' The third argument is the row slot, from 0 at the top to 7 at the bottom.
        Call DrawData(226, l, 0)
        Call DrawData(227, l, 1)
        Call DrawData(228, l, 2)
        Call DrawData(229, l, 3)
        Call DrawData(234, l, 4)
        Call DrawData(235, l, 5)
        Call DrawData(236, l, 6)
        Call DrawData(237, l, 7)
        l.Dispose()
        Dim old As Image = Me.picNGK.Image
        Me.picNGK.Image = g
        If old IsNot Nothing Then old.Dispose()
    End Sub
    Public Sub DrawData(ByVal ID As Int32, ByRef g As Graphics, ByVal i As Int32)
        Dim j, k As Int32
        Dim c As Single
        Dim y, z As Int32
        Dim x As Single
        Dim o, p As Int32
        Dim v As Color
        Dim w As SolidBrush
        Dim u As Point()
        Dim q1 As Point, q2 As Point, q3 As Point, q4 As Point
        y = 50
        ' Any runtime error jumps to AFRExit and leaves only this row undrawn; the later calls
        ' still draw theirs.
        On Error GoTo AFRExit
        ' Row height is the picture height minus the 35-pixel top and bottom margins and 20 spare
        ' pixels, split eight ways: a height of 410 gives (410-90)/8 = 40.
        z = (Me.picNGK.Height - 35 - 35 - 20) / 8
        ' Stops at the first channel with this ID; if none matches, the row stays blank.
        For j = 0 To Folder(FID).File(CID).StandardChannels - 1
            If Folder(FID).File(CID).Channel(j).ChannelID = ID Then
                c = CalibrateData(j)
                If ID = 226 Then
                    Call DrawAxes(j, g)
                End If
                ' Pixels per unit across the plot width; a zero range sets the scale to 0 instead
                ' of dividing by zero.
                If Folder(FID).File(CID).Channel(j).UpperLimit - Folder(FID).File(CID).Channel(j).LowerLimit <> 0 Then
                    x = (Me.picNGK.Width - 50 - 50) / (Folder(FID).File(CID).Channel(j).UpperLimit - Folder(FID).File(CID).Channel(j).LowerLimit)
                Else
                    x = 0
                End If
                ' With width 600 and limits 0 to 20 the scale is 500/20 = 25, so a value of 8
                ' gives a 200-pixel bar; values below the lower limit give a negative width.
                k = CInt((c - Folder(FID).File(CID).Channel(j).LowerLimit) * x)
                ' y restarts at 50 on every call, so with z = 40 row 3 starts at 170.
                y = y + (i * z)
                q1.X = 51 : q1.Y = y
                q2.X = 51 + k : q2.Y = y
                ' Bars fill three quarters of a row and start one pixel right of the vertical axis
                ' at x = 50.
                q3.X = 51 + k : q3.Y = y + (z * 0.75)
                q4.X = 51 : q4.Y = y + (z * 0.75)
                ReDim u(0 To 3)
                u(0) = q1
                u(1) = q2
                u(2) = q3
                u(3) = q4
                v = Color.FromArgb(ColorPalette(Folder(FID).File(CID).Channel(j).ChlColor))
                w = New SolidBrush(v)
                g.FillPolygon(w, u)
                w.Dispose()
                Exit For
            End If
        Next j
SkipChannel:
        Exit Sub
AFRExit:

    End Sub
    Public Sub DrawAxes(ByVal ch As Int32, ByRef g As Graphics)
        Dim x, tx As Int32
        Dim i, j As Int32
        Dim mylabel As Single
        Dim value As Single
        Dim f As New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular)
        Dim ab As New SolidBrush(Color.Black)
        i = (Me.picNGK.Height - 35 - 35 - 20) / 8
        ' Value per tick, with 50 ticks across the range.
        mylabel = (Folder(FID).File(CID).Channel(ch).UpperLimit - Folder(FID).File(CID).Channel(ch).LowerLimit) / 50
        ' Each tick position is rounded to whole pixels on its own, so the ticks line up with the
        ' bars.
        tx = (Me.picNGK.Width - 50 - 50) / 50
        For x = 0 To 49
            ' Each tick is placed on its own: with width 600, tick 5 lands at 50 + 5*500/50 = 100.
            j = 50 + CInt(x * (Me.picNGK.Width - 50 - 50) / 50)
            ' Only every fifth tick is labelled, so the last label is lower limit plus 45 tick
            ' steps.
            If x Mod 5 = 0 Then
                value = Folder(FID).File(CID).Channel(ch).LowerLimit + (x * mylabel)
                g.DrawString(FormatDecimal(value), f, ab, j, Me.picNGK.Height - 35 + 8)
                g.DrawLine(Pens.Black, j, Me.picNGK.Height - 35, j, Me.picNGK.Height - 35 + 5)
            End If
        Next x
        g.DrawLine(Pens.Black, 45, Me.picNGK.Height - 35, (Me.picNGK.Width - 50), Me.picNGK.Height - 35)
        j = Me.picNGK.Width - 50 + 10
        tx = Me.picNGK.Height - 35
        g.DrawString("AFR", f, ab, j, tx)
        g.DrawLine(Pens.Black, 50, Me.picNGK.Height - 35, 50, 35)

        j = 10
        For x = 0 To 7
            ' Labels sit 5 pixels above each bar's top at 50 + row times row height.
            tx = 45 + (x * i)
            txt = "NGK " & x + 1
            g.DrawString(txt, f, ab, j, tx)
        Next x
        f.Dispose()
        ab.Dispose()
    End Sub
    Public Function CalibrateData(ByVal ch As Int32) As Single
        Call CalibrateChannel(CID, Folder(FID).File(CID).CurrentLap, CInt(ch))
        ' Sample index is time times frequency, truncated: 12.34 s at 20 Hz gives 246. Only
        ' indexes strictly between 0 and the upper bound are read; anything else returns 0.
        Dim i As Single = Int(Folder(FID).File(CID).CurrentTime * Folder(FID).File(CID).Channel(ch).Frequency)
        If i > 0 And i < UBound(Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(ch).CalData) Then
            CalibrateData = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(ch).CalData(i)
        Else
            CalibrateData = 0
        End If
    End Function
    Private Sub frmNGK_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim vbKey As Integer
        Dim vbKeyLoWord As Short
        Dim vbKeyHiWord As Short

        'retrieve the key code value
        vbKey = e.KeyCode
        vbKeyLoWord = vbKey
        ' Dividing by &H10000 keeps the modifier bits that KeyData holds above the key code.
        vbKeyHiWord = e.KeyData \ &H10000

        ' Only Escape does something; the other listed keys are matched and ignored.
        Select Case vbKeyLoWord
            Case Keys.Enter
            Case Keys.Up
            Case Keys.Down
            Case Keys.Right
            Case Keys.Left
            Case Keys.Tab
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub
    Private Sub picNGK_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picNGK.MouseMove
        Select Case e.Button
            Case Windows.Forms.MouseButtons.Left
                ReleaseCapture()
                ' Sending &HA1 with 2 after releasing capture makes Windows treat the drag as a
                ' title-bar drag, so dragging the chart moves the form.
                lngreturn = SendMessage(CInt(Me.Handle), &HA1, 2, 0)
            Case Windows.Forms.MouseButtons.Right
        End Select
    End Sub
    Private Sub frmNGK_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        ' Redrawing only when the resize ends gives a bitmap that matches the final size.
        Call DrawNGK()
    End Sub
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub
    Private Sub frmNGK_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        NGKVisible = False
    End Sub
End Class
