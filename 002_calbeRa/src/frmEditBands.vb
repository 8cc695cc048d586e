' Edits one set of band settings held in shared variables: a channel tag, six numeric values and
' five colors. Load copies BandChannel, BandData and BandColor into the controls, and OK writes
' the controls back before closing. Cancel and Escape close without writing, so the shared values
' stay as they were.
Option Strict Off
Option Explicit On

Friend Class frmEditBands
    Inherits System.Windows.Forms.Form

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click

        Me.Close()
    End Sub


    Private Sub cmdChannel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChannel.Click
        MessageText = "Select Channel"
        frmChannels.ShowDialog()
        ' A SelectedChannel of -1 leaves the text box unchanged; otherwise the tag comes from the
        ' channel list of the current FID and CID entry.
        If SelectedChannel = -1 Then Exit Sub
        Me.txtChannel.Text = Folder(FID).File(CID).Channel(SelectedChannel).TagID

    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

      BandChannel = txtChannel.Text
      ' Val reads only the leading number, so "12abc" gives 12 and non-numeric text gives 0.
      BandData(0) = val(txtData0.Text)
      BandData(1) = val(txtData1.Text)
      BandData(2) = val(txtData2.Text)
      BandData(3) = val(txtData3.Text)
      BandData(4) = val(txtData4.Text)
      BandData(5) = val(txtData5.Text)
      ' ToArgb keeps alpha as well, which matches the FromArgb calls in Load.
      BandColor(0) = lblColor0.BackColor.ToArgb
      BandColor(1) = lblColor1.BackColor.ToArgb
      BandColor(2) = lblColor2.BackColor.ToArgb
      BandColor(3) = lblColor3.BackColor.ToArgb
      BandColor(4) = lblColor4.BackColor.ToArgb
      Me.Close()
      
    End Sub

    Private Sub frmEditBands_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Only Escape does anything; the other listed keys are matched and ignored.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Tab
            Case System.Windows.Forms.Keys.Return
            Case System.Windows.Forms.Keys.Up
            Case System.Windows.Forms.Keys.Down
            Case System.Windows.Forms.Keys.Right
            Case System.Windows.Forms.Keys.Left
            Case System.Windows.Forms.Keys.Escape : cmdCancel.PerformClick()
        End Select
    End Sub


    Private Sub frmEditBands_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load


        ' RTrim drops trailing spaces from the stored tag before it is shown.
        txtChannel.Text = RTrim(BandChannel)
        txtData0.Text = FormatDecimal(BandData(0))
        txtData1.Text = FormatDecimal(BandData(1))
        txtData2.Text = FormatDecimal(BandData(2))
        txtData3.Text = FormatDecimal(BandData(3))
        txtData4.Text = FormatDecimal(BandData(4))
        txtData5.Text = FormatDecimal(BandData(5))
        lblColor0.BackColor = System.Drawing.Color.FromArgb(BandColor(0))
        lblColor1.BackColor = System.Drawing.Color.FromArgb(BandColor(1))
        lblColor2.BackColor = System.Drawing.Color.FromArgb(BandColor(2))
        lblColor3.BackColor = System.Drawing.Color.FromArgb(BandColor(3))
        lblColor4.BackColor = System.Drawing.Color.FromArgb(BandColor(4))

    End Sub
	
	''' <summary>
	''' One handler serves all five color labels, and sender is the clicked label, reached
	''' late-bound because Option Strict is off.
	''' </summary>
	Private Sub lblColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblColor4.Click, lblColor3.Click, lblColor2.Click, lblColor1.Click, lblColor0.Click
		sender.backcolor = frmMDIForm.GetPaletteColor(sender.backColor)
	End Sub
End Class
