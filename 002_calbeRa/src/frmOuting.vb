''' <summary>
''' Edits the session, outing, start-lap and pace-lap numbers of the data file picked by the shared
''' Folder(FID).File(CID) indices, so FID and CID must point at a valid entry before the form is
''' shown. Load copies the record's values into the text boxes. OK range-checks each value, stores
''' it in the record, rebuilds the bracketed session label and writes the numbers into the binary
''' data file before closing. Escape routes to Cancel, which closes without saving.
''' </summary>
Friend Class frmOuting
    Inherits System.Windows.Forms.Form

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click

        Me.Close()

    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

        On Error GoTo err_cmdOK_Click

        Dim iVal As Short

        iVal = CShort(Val(txtSession.Text))
        ' Non-numeric text gives 0 from Val, so it falls back to 1; numbers too large for a Short
        ' overflow in CShort and go to the error handler instead.
        If iVal < 1 Or iVal > 999 Then iVal = 1
        Folder(FID).File(CID).Session = iVal

        iVal = CShort(Val(txtOuting.Text))
        If iVal < 1 Or iVal > 999 Then iVal = 1
        Folder(FID).File(CID).Outing = iVal

        iVal = CShort(Val(txtLap.Text))
        If iVal < 1 Or iVal > 999 Then iVal = 1
        Folder(FID).File(CID).StartLap = iVal

        iVal = CShort(Val(txtPace.Text))
        ' Pace laps alone may be 0, but an out-of-range entry still resets to 1.
        If iVal < 0 Or iVal > 999 Then iVal = 1
        Folder(FID).File(CID).PaceLaps = iVal

        ' With start lap 5 and 2 pace laps, the race lap is 3.
        Folder(FID).File(CID).RaceLap = CShort(Folder(FID).File(CID).StartLap - Folder(FID).File(CID).PaceLaps)

        ' Session 2, outing 3, start lap 5 yields "[002.003.005]".
        Dim sStr As String = "["
        sStr = sStr & Format(Folder(FID).File(CID).Session, "000") & "."
        sStr = sStr & Format(Folder(FID).File(CID).Outing, "000") & "."
        sStr = sStr & Format(Folder(FID).File(CID).StartLap, "000")
        sStr = sStr & "]"
        Folder(FID).File(CID).SessionInfo = sStr

        Dim ifile As Short = CShort(FreeFile())
        FileOpen(ifile, (Folder(FID).File(CID).DataFileName), OpenMode.Binary)

        ' Binary-mode positions are 1-based. Three 16-bit values are written back to back from
        ' here, each stored one lower than shown, so session 1 is written as 0.
        Seek(ifile, 77)
        iVal = CShort(Folder(FID).File(CID).Session - 1)
        FilePut(ifile, iVal)
        iVal = CShort(Folder(FID).File(CID).Outing - 1)
        FilePut(ifile, iVal)
        iVal = CShort(Folder(FID).File(CID).StartLap - 1)
        FilePut(ifile, iVal)

        ' Pace laps are stored as entered, with no offset.
        Seek(ifile, 125)
        iVal = Folder(FID).File(CID).PaceLaps
        FilePut(ifile, iVal)

        FileClose(ifile)

        Me.Close()
        Exit Sub

err_cmdOK_Click:
        ' Record fields assigned before the failure keep their new values.
        MsgBox("Error updating outing info ", MsgBoxStyle.Exclamation, "Outing Info")
        Exit Sub

    End Sub

    Private Sub frmComments_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode

            Case System.Windows.Forms.Keys.Escape
                cmdCancel.PerformClick()
            Case Else
                ' Do Nothing

        End Select

    End Sub

    Private Sub frmComments_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim sName As String = UCase(ExtractName(Folder(FID).File(CID).DataFileName))

        txtName.Text = sName & " - " & Folder(FID).File(CID).SessionInfo
        txtDate.Text = RTrim(Folder(FID).File(CID).FileDate)

        txtSession.Text = Format(Folder(FID).File(CID).Session, "000")
        ' Selecting the whole text lets typing replace the old value.
        txtSession.SelectionLength = Len(txtSession.Text)
        txtOuting.Text = Format(Folder(FID).File(CID).Outing, "000")
        txtOuting.SelectionLength = Len(txtOuting.Text)
        txtLap.Text = Format(Folder(FID).File(CID).StartLap, "000")
        txtLap.SelectionLength = Len(txtLap.Text)
        txtPace.Text = Format(Folder(FID).File(CID).PaceLaps, "000")
        txtPace.SelectionLength = Len(txtPace.Text)

    End Sub

End Class
