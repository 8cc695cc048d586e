' Shows a read-only properties dialog for the file selected by Folder(FID).File(CID), filling its
' labels once on load from that record and ReturnString. Load also derives a session tag and the
' quickest lap from the stored lap times. OK and Cancel both only close the form.
Option Strict Off
Option Explicit On

Friend Class frmProperties
    Inherits System.Windows.Forms.Form


    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub


    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

    Private Sub frmProperties_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Escape
                ' Escape reuses Cancel's close path rather than closing the form directly.
                cmdCancel.PerformClick()
            Case System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Left
            Case System.Windows.Forms.Keys.Enter
            Case System.Windows.Forms.Keys.Tab
        End Select
    End Sub


    Private Sub frmProperties_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim a As Short
        Dim s As String
        Dim LA As Short
        Dim tmp, BT As Integer
        Dim MA As Integer

        ' Any error during loading, such as an index outside LapData, jumps to the empty handler,
        ' so later labels stay unset and no message appears.
        On Error GoTo FormLoadError

        lblName.Text = ExtractName(ReturnString)
        lblLocation.Text = ReturnString
        lblCreated.Text = Folder(FID).File(CID).LongFileDate
        lblSize.Text = Folder(FID).File(CID).FileSize
        lblDriver.Text = Folder(FID).File(CID).Driver
        LblCarName.Text = Folder(FID).File(CID).CarName
        lblTrack.Text = Folder(FID).File(CID).Track
        ' For Session 7, Outing 2 and StartLap 15 this builds "[007.002.015]".
        s = "["
        s = s & Format(Folder(FID).File(CID).Session, "000") & "."
        s = s & Format(Folder(FID).File(CID).Outing, "000") & "."
        s = s & Format(Folder(FID).File(CID).StartLap, "000")
        s = s & "]"
        lblSession.Text = s

        ' Caps the scan at 255 laps.
        If (Folder(FID).File(CID).LapCount > 255) Then
            LA = 255
        Else
            LA = Folder(FID).File(CID).LapCount
        End If
        BT = 360000000
        MA = 0
        ' Keeps the smallest difference of consecutive LapTimes above 15000; with LapCount 10, a
        ' runs 1 to 7. If fewer than four laps exist or none qualify, MA stays 0 and the span from
        ' lap 0 to lap 1 is shown.
        For a = 1 To LA - 3
            tmp = Folder(FID).File(CID).LapData(a + 1).LapTimes - Folder(FID).File(CID).LapData(a).LapTimes
            If tmp < BT And tmp > 15000 Then
                BT = tmp
                MA = a
            End If
        Next a

        tmp = Folder(FID).File(CID).LapData(MA + 1).LapTimes - Folder(FID).File(CID).LapData(MA).LapTimes
        s = GetTimeOrSpeed((tmp))

        ' With RaceLap 4 and LapCount 10 the range reads "5-15".
        lblFastLap.Text = (Folder(FID).File(CID).RaceLap + 1) & "-" & Folder(FID).File(CID).RaceLap + Folder(FID).File(CID).LapCount + 1 & "  (" & s & " fast lap)"


        lblComment1.Text = Folder(FID).File(CID).Comment1
        lblComment2.Text = Folder(FID).File(CID).Comment2

        ' Shows the serial as four digits, the firmware to one decimal place and the checksum in
        ' hex with an H suffix.
        s = Format(CVInt(Folder(FID).File(CID).SerialNumber), "0000") & " : V" & Format(Folder(FID).File(CID).Firmware, "0.0") & " - " & Format(Hex(Folder(FID).File(CID).CheckSum), "0000") & "H"
        lblLCU.Text = s

        Exit Sub
FormLoadError:

    End Sub

End Class
