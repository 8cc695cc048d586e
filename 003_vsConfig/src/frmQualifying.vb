' Edits the qualifying-mode settings held in the shared SetupData structure: eight split times and
' distances, the split count, the mode flag byte and the LED on-time. Load copies SetupData into
' the controls with unit conversions, the Leave handlers reformat edits and refresh the computed
' lap total, and Save converts the controls back into SetupData before calling CloseSetupFile.
' Import fills the same controls from a text file but writes nothing to SetupData until Save is
' clicked. The combo's selected index is the split count minus one, and changing it zeroes every
' split past that count.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmQualifying
    Inherits System.Windows.Forms.Form
    ' 09/22/00 - Progress version of QuallyfyMode data files.
    '            u16 Split Datums[8]           - Provides Milli-Second Accurate Datums to Standard LapTimes.
    '            u8  QualLEDTime               - Contains the Number of Seconds Tenth the LED Lamps are on.   2D, 2E
    '            u8  SplitDistances[8]         - Provides the Distance Information from Start to each Split - 32, 33, 34, 35, 36, 37, 38, 39
    '            u8  MaximumSplits             - Specifies the Number of Splits that will Define the Length of a Lap.
    '            u8  QualifyMode               -
    '                bit 7     : Lamp Enabled  - If set to 1, than a Lamp will be Energized at VSEnableMode Time
    '                bit 6     : Learning Mode - If set to 1, then the Lap Times will Adjust Recorded Times.
    '                bit 5     : Distance Based - If set to 1, then the Lap Times Assume Uniform Distance
    '                bit 3     : Lamp 3
    '                bit 2     : Lamp 2
    '                bit 1     : Lamp 1
    '                bit 0     : Lamp 0


    Public Sub UpdateLaptime()
        Dim S As Single

        ' Sums all eight split boxes whatever the chosen split count; boxes past the count are
        ' normally zero because the cboSplit handler clears them. Val reads the leading number and
        ' gives 0 for empty or non-numeric text.
        S = Val(txtSplit0.Text)
        S = S + Val(txtSplit1.Text)
        S = S + Val(txtSplit2.Text)
        S = S + Val(txtSplit3.Text)
        S = S + Val(txtSplit4.Text)
        S = S + Val(txtSplit5.Text)
        S = S + Val(txtSplit6.Text)
        S = S + Val(txtSplit7.Text)

        ' Seconds become milliseconds before FormatTime: splits 1.25 and 2.50 give 3.75, then
        ' 3750. CInt rounds to the nearest whole number.
        S = S * 1000.0#
        txtLap.Text = FormatTime(CInt(S))

    End Sub
    Private Sub cboSplit_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSplit.SelectedIndexChanged

        ' Each test clears one split at or past the selected count, so SelectedIndex 2 (three
        ' splits) zeroes splits 3 to 7 and keeps 0 to 2. Split 0 is never cleared.
        If cboSplit.SelectedIndex < 1 Then
            txtSplit1.Text = Format(0, "0.00")
            txtSplitD1.Text = Format(0, "00")
        End If
        If cboSplit.SelectedIndex < 2 Then
            txtSplit2.Text = Format(0, "0.00")
            txtSplitD2.Text = Format(0, "00")
        End If
        If cboSplit.SelectedIndex < 3 Then
            txtSplit3.Text = Format(0, "0.00")
            txtSplitD3.Text = Format(0, "00")
        End If
        If cboSplit.SelectedIndex < 4 Then
            txtSplit4.Text = Format(0, "0.00")
            txtSplitD4.Text = Format(0, "00")
        End If
        If cboSplit.SelectedIndex < 5 Then
            txtSplit5.Text = Format(0, "0.00")
            txtSplitD5.Text = Format(0, "00")
        End If
        If cboSplit.SelectedIndex < 6 Then
            txtSplit6.Text = Format(0, "0.00")
            txtSplitD6.Text = Format(0, "00")
        End If
        If cboSplit.SelectedIndex < 7 Then
            txtSplit7.Text = Format(0, "0.00")
            txtSplitD7.Text = Format(0, "00")
        End If

        ' Recomputed after clearing so txtLap matches the remaining splits.
        UpdateLaptime()

    End Sub
    Private Sub cmdImport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdImport.Click
        Dim sString As String
        Dim nFile As Short
        Dim nNext As Short
        Dim nIndex As Short
        Dim Datums(7) As Single
        Dim Distance(7) As Integer

        On Error GoTo ErrorHandler

        frmMDIForm.CMDialog1Open.ShowReadOnly = False
        frmMDIForm.CMDialog1Open.InitialDirectory = SetupDirectory
        frmMDIForm.CMDialog1Open.FileName = ""
        frmMDIForm.CMDialog1Open.Title = "Qualify Mode"
        frmMDIForm.CMDialog1Open.Filter = "Qualify Mode (*.QMT)|*.QMT"

        If frmMDIForm.CMDialog1Open.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            sString = frmMDIForm.CMDialog1Open.FileName

            ' nFile stays 0 until FreeFile hands out a handle, which lets the error handler tell
            ' whether a file was opened.
            nFile = FreeFile
            FileOpen(nFile, sString, OpenMode.Input)

            sString = LineInput(nFile)

            ' The first line only has to contain the marker text somewhere; anything else is
            ' rejected with a message.
            If InStr(sString, "Qualifying Mode V2") > 0 Then

                ' Input reads one delimited field, which ends at a comma or line end, so it need
                ' not be a whole line.
                Input(nFile, sString)
                txtImport.Text = sString

                ' Each later line is read as "seconds,distance"; "1.25,40" gives datum 1.25 and
                ' distance 40. A blank or comma-less line leaves its slot at zero but still uses
                ' up a slot.
                nIndex = 0
                Do Until EOF(nFile)
                    sString = LineInput(nFile)
                    If sString <> "" Then
                        nNext = InStr(1, sString, ",") '=========================
                        If nNext > 0 Then
                            Datums(nIndex) = Val(VB.Left(sString, nNext - 1))
                            ' Mid keeps only the text after the comma, which Val turns into the
                            ' distance.
                            sString = Mid(sString, nNext + 1, Len(sString) - nNext)
                            Distance(nIndex) = Val(sString)
                        End If
                    End If
                    ' At most eight slots are read; the loop stops after the eighth or at end of
                    ' file.
                    nIndex = nIndex + 1
                    If nIndex > 7 Then Exit Do
                Loop

                '===================== Update the Lap Number =================
                cboSplit.SelectedIndex = nIndex - 1

                '===================== Update the Datums =====================
                txtSplit0.Text = Format(Datums(0), "0.00")
                ' Setting SelectedIndex just above fires the combo handler, which zeroes the later
                ' splits; these assignments then overwrite all eight boxes from the arrays, whose
                ' unread slots are zero. Reading five lines gives SelectedIndex 4.
                txtSplitD0.Text = Format(Distance(0), "0")
                txtSplit1.Text = Format(Datums(1), "0.00")
                txtSplitD1.Text = Format(Distance(1), "0")
                txtSplit2.Text = Format(Datums(2), "0.00")
                txtSplitD2.Text = Format(Distance(2), "0")
                txtSplit3.Text = Format(Datums(3), "0.00")
                txtSplitD3.Text = Format(Distance(3), "0")
                txtSplit4.Text = Format(Datums(4), "0.00")
                txtSplitD4.Text = Format(Distance(4), "0")
                txtSplit5.Text = Format(Datums(5), "0.00")
                txtSplitD5.Text = Format(Distance(5), "0")
                txtSplit6.Text = Format(Datums(6), "0.00")
                txtSplitD6.Text = Format(Distance(6), "0")
                txtSplit7.Text = Format(Datums(7), "0.00")
                txtSplitD7.Text = Format(Distance(7), "0")

                UpdateLaptime()
            Else
                MsgBox("Invalid Qualifying mode file", MsgBoxStyle.Exclamation, "Qualify Mode")
            End If

            ' Closed for both accepted and rejected files.
            FileClose(nFile)
        End If


        Exit Sub
ErrorHandler:

        ' For error 76 the current directory is moved to the application folder and Resume Next
        ' carries on with the statement after the one that failed. Any other error closes the file
        ' if one was opened, shows the message and ends the sub.
        Select Case Err.Number
            Case 76   '       File Not Found
                ChDir(My.Application.Info.DirectoryPath) 'App.path
                Resume Next
            Case Else
                If nFile > 0 Then FileClose(nFile)
                MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Qualify Mode")
        End Select

    End Sub
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        Dim lTotal As Integer
        Dim lIndex As Integer

        lTotal = 0
        ' Seconds are stored as hundredths, so 1.25 becomes 125.
        SetupData.SplitDatums(0) = Val(txtSplit0.Text) * 100.0#
        ' Distances go through CShort, so fractions are rounded to a whole number.
        SetupData.SplitDistances(0) = CShort(Val(txtSplitD0.Text))
        ' lTotal sums the stored hundredths, so FastLapTime is in hundredths, not the milliseconds
        ' shown in txtLap: 1.25 and 2.50 give 375. A total above 32767 makes CShort throw, and
        ' this sub has no handler.
        lTotal = lTotal + SetupData.SplitDatums(0)
        SetupData.SplitDatums(1) = Val(txtSplit1.Text) * 100.0#
        SetupData.SplitDistances(1) = CShort(Val(txtSplitD1.Text))
        lTotal = lTotal + SetupData.SplitDatums(1)
        SetupData.SplitDatums(2) = Val(txtSplit2.Text) * 100.0#
        SetupData.SplitDistances(2) = CShort(Val(txtSplitD2.Text))
        lTotal = lTotal + SetupData.SplitDatums(2)
        SetupData.SplitDatums(3) = Val(txtSplit3.Text) * 100.0#
        SetupData.SplitDistances(3) = CShort(Val(txtSplitD3.Text))
        lTotal = lTotal + SetupData.SplitDatums(3)
        SetupData.SplitDatums(4) = Val(txtSplit4.Text) * 100.0#
        SetupData.SplitDistances(4) = CShort(Val(txtSplitD4.Text))
        lTotal = lTotal + SetupData.SplitDatums(4)
        SetupData.SplitDatums(5) = Val(txtSplit5.Text) * 100.0#
        SetupData.SplitDistances(5) = CShort(Val(txtSplitD5.Text))
        lTotal = lTotal + SetupData.SplitDatums(5)
        SetupData.SplitDatums(6) = Val(txtSplit6.Text) * 100.0#
        SetupData.SplitDistances(6) = CShort(Val(txtSplitD6.Text))
        lTotal = lTotal + SetupData.SplitDatums(6)
        SetupData.SplitDatums(7) = Val(txtSplit7.Text) * 100.0#
        SetupData.SplitDistances(7) = CShort(Val(txtSplitD7.Text))
        lTotal = lTotal + SetupData.SplitDatums(7)

        SetupData.FastLapTime = CShort(lTotal)

        ' Rebuilt from zero so unchecked boxes clear their bits; the weights follow the bit layout
        ' above, and bit 4 is never set. All seven boxes checked give 128+64+32+15 = 239.
        SetupData.QualifyMode = 0
        If chkQualify.CheckState = System.Windows.Forms.CheckState.Checked Then SetupData.QualifyMode = SetupData.QualifyMode + 128.0#
        If chkLearn.CheckState = System.Windows.Forms.CheckState.Checked Then SetupData.QualifyMode = SetupData.QualifyMode + 64.0#
        If chkDistance.CheckState = System.Windows.Forms.CheckState.Checked Then SetupData.QualifyMode = SetupData.QualifyMode + 32.0#
        If chkLamp0.CheckState = System.Windows.Forms.CheckState.Checked Then SetupData.QualifyMode = SetupData.QualifyMode + 1.0#
        If chkLamp1.CheckState = System.Windows.Forms.CheckState.Checked Then SetupData.QualifyMode = SetupData.QualifyMode + 2.0#
        If chkLamp2.CheckState = System.Windows.Forms.CheckState.Checked Then SetupData.QualifyMode = SetupData.QualifyMode + 4.0#
        If chkLamp3.CheckState = System.Windows.Forms.CheckState.Checked Then SetupData.QualifyMode = SetupData.QualifyMode + 8.0#

        ' Seconds become tenths: 2.5 gives 25. txtLED_Leave keeps the box between 0 and 25, so the
        ' stored value runs 0 to 250.
        SetupData.QualLEDTime = CShort(Val(txtLED.Text) * 10.0#)

        ' The split count is the combo index plus one.
        SetupData.MaximumSplits = cboSplit.SelectedIndex + 1

        ' Every SetupData field is set before CloseSetupFile is called.
        CloseSetupFile()

    End Sub
    Private Sub frmQualifying_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Only Escape acts, closing the form without saving; the other listed keys fall into empty
        ' cases.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Up
            Case System.Windows.Forms.Keys.Left
            Case System.Windows.Forms.Keys.Right
            Case System.Windows.Forms.Keys.Down
            Case System.Windows.Forms.Keys.Return
            Case System.Windows.Forms.Keys.Tab
            Case System.Windows.Forms.Keys.Escape
                Me.Close()
        End Select
    End Sub
    Private Sub frmQualifying_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim nIndex As Short

        ' Items hold 1 to 8, so an item's index is its split count minus one.
        For nIndex = 0 To 7
            cboSplit.Items.Add(nIndex + 1)
        Next nIndex
        ' Index 0 is the default, so a MaximumSplits outside 1 to 8 shows one split. Setting it
        ' fires the combo handler, which clears splits 1 to 7 before the boxes below reload them.
        cboSplit.SelectedIndex = 0

        For nIndex = 0 To cboSplit.Items.Count - 1
            ' Picks the item whose value equals the stored split count.
            If cboSplit.Items(nIndex) = SetupData.MaximumSplits Then cboSplit.SelectedIndex = nIndex
        Next nIndex

        ' Each flag bit sets its check box; bits that are clear leave the box as it was.
        If (SetupData.QualifyMode And &H80L) > 0 Then chkQualify.CheckState = System.Windows.Forms.CheckState.Checked
        If (SetupData.QualifyMode And &H40L) > 0 Then chkLearn.CheckState = System.Windows.Forms.CheckState.Checked
        If (SetupData.QualifyMode And &H20L) > 0 Then chkDistance.CheckState = System.Windows.Forms.CheckState.Checked
        If (SetupData.QualifyMode And &H1L) > 0 Then chkLamp0.CheckState = System.Windows.Forms.CheckState.Checked
        If (SetupData.QualifyMode And &H2L) > 0 Then chkLamp1.CheckState = System.Windows.Forms.CheckState.Checked
        If (SetupData.QualifyMode And &H4L) > 0 Then chkLamp2.CheckState = System.Windows.Forms.CheckState.Checked
        If (SetupData.QualifyMode And &H8L) > 0 Then chkLamp3.CheckState = System.Windows.Forms.CheckState.Checked

        ' Hundredths go back to seconds, 125 shows as "1.25". All eight splits are shown even past
        ' the split count.
        txtSplit0.Text = Format(SetupData.SplitDatums(0) / 100.0#, "0.00")
        txtSplitD0.Text = Format(SetupData.SplitDistances(0), "0")
        txtSplit1.Text = Format(SetupData.SplitDatums(1) / 100.0#, "0.00")
        txtSplitD1.Text = Format(SetupData.SplitDistances(1), "0")
        txtSplit2.Text = Format(SetupData.SplitDatums(2) / 100.0#, "0.00")
        txtSplitD2.Text = Format(SetupData.SplitDistances(2), "0")
        txtSplit3.Text = Format(SetupData.SplitDatums(3) / 100.0#, "0.00")
        txtSplitD3.Text = Format(SetupData.SplitDistances(3), "0")
        txtSplit4.Text = Format(SetupData.SplitDatums(4) / 100.0#, "0.00")
        txtSplitD4.Text = Format(SetupData.SplitDistances(4), "0")
        txtSplit5.Text = Format(SetupData.SplitDatums(5) / 100.0#, "0.00")
        txtSplitD5.Text = Format(SetupData.SplitDistances(5), "0")
        txtSplit6.Text = Format(SetupData.SplitDatums(6) / 100.0#, "0.00")
        txtSplitD6.Text = Format(SetupData.SplitDistances(6), "0")
        txtSplit7.Text = Format(SetupData.SplitDatums(7) / 100.0#, "0.00")
        txtSplitD7.Text = Format(SetupData.SplitDistances(7), "0")

        ' Tenths go back to seconds, 25 shows as "2.50".
        txtLED.Text = Format(SetupData.QualLEDTime / 10.0#, "0.00")
        txtLED.SelectionLength = Len(txtLED.Text)

        ' Lap total is computed once all split boxes hold their stored values.
        UpdateLaptime()

    End Sub
    Private Sub txtLED_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLED.Leave
        Dim S As Single

        ' Clamps to 0 to 25 seconds: 30 becomes "25.00" and non-numeric text becomes "0.00".
        S = Val(txtLED.Text)
        If S < 0 Then S = 0.0#
        If S > 25 Then S = 25.0#
        txtLED.Text = Format(S, "0.00")

    End Sub
    Private Sub txtSplit_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSplit7.Leave, txtSplit6.Leave, txtSplit5.Leave, txtSplit4.Leave, txtSplit3.Leave, txtSplit2.Leave, txtSplit1.Leave, txtSplit0.Leave
        Dim S As Single

        ' One handler serves all eight split boxes through the late-bound sender; "1.5" is
        ' rewritten as "1.50" before the lap total is refreshed.
        S = Val(sender.text)
        sender.text = Format(S, "0.00")

        UpdateLaptime()

    End Sub
    Private Sub txtSplitD_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSplitD0.Leave, txtSplitD1.Leave, txtSplitD2.Leave, txtSplitD3.Leave, txtSplitD4.Leave, txtSplitD5.Leave, txtSplitD6.Leave, txtSplitD7.Leave


    End Sub
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' Closes without writing to SetupData, so edits and imported values are dropped.
        Me.Close()
    End Sub
End Class
