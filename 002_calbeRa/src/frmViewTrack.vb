Option Strict Off
Option Explicit On
''' <summary>
''' The track window: the current track with a cross-hair (xTrack/yTrack, parented to picTrack by
''' CreateCursors) at the cursor's distance on the current lap. Closing only hides it, so the
''' cross-hair lines stay.
''' </summary>
Friend Class frmViewTrack
	Inherits System.Windows.Forms.Form
	' Scale of the map drawn here; the globals follow whichever map was drawn last.
	Dim MapScale As Single
	Dim StartX As Integer
	Dim StartY As Integer

	Public Sub ShowTrack()
		Dim bmp As New Bitmap(Math.Max(picTrack.Width, 1), Math.Max(picTrack.Height, 1))
		Dim g As Graphics = Graphics.FromImage(bmp)
		g.Clear(Color.White)
		DrawTrack(g, picTrack)
		g.Dispose()
		MapScale = PixelsPerMeter
		StartX = TrackStartX
		StartY = TrackStartY
		picTrack.Image = bmp
		Text = RTrim(TrackName)
		DrawCursor()
	End Sub

	Public Sub DrawCursor()
		Dim i As Integer
		Dim d As Single
		If XYDataValues < 1 Or MapScale = 0 Then Exit Sub
		d = GetCurrentDistance(CID, Folder(FID).File(CID).CurrentTime)
		Do While i < XYDataValues - 1 AndAlso TrackData(i).TPDistance < d
			i = i + 1
		Loop
		xTrack.X1 = StartX + TrackData(i).TPXPos * MapScale
		xTrack.X2 = xTrack.X1
		xTrack.Y1 = 0
		xTrack.Y2 = picTrack.Height
		yTrack.X1 = 0
		yTrack.X2 = picTrack.Width
		yTrack.Y1 = StartY + TrackData(i).TPYPos * MapScale
		yTrack.Y2 = yTrack.Y1
	End Sub

	Private Sub frmViewTrack_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		SetBounds(TrackLocation.Left, TrackLocation.Top, TrackLocation.Width, TrackLocation.Height)
		TopMost = TrackOnTop
		ShowTrack()
	End Sub

	Private Sub picTrack_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles picTrack.Resize
		If Visible Then ShowTrack()
	End Sub

	Private Sub frmViewTrack_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		TrackLocation.Top = Top
		TrackLocation.Left = Left
		TrackLocation.Width = Width
		TrackLocation.Height = Height
		SaveSetting("Power to Win 9.0\Analysis", "Track", "TrackTop", CStr(Top))
		SaveSetting("Power to Win 9.0\Analysis", "Track", "TrackLeft", CStr(Left))
		SaveSetting("Power to Win 9.0\Analysis", "Track", "TrackWidth", CStr(Width))
		SaveSetting("Power to Win 9.0\Analysis", "Track", "TrackHeight", CStr(Height))
		If e.CloseReason = CloseReason.UserClosing Then
			e.Cancel = True
			Hide()
		End If
	End Sub
End Class
