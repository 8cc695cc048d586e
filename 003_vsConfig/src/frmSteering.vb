' Edits a display setup held in the shared SetupData structure. Load copies SetupData into option
' buttons, menu check marks and the version combo, and then shows the channel labels for page 0.
' Channel picks go through the frmChannels dialog, which reads and returns the shared
' SelectedChannel variable; label and gear-channel changes are written to SetupData at once.
' cmdSave_Click writes the brightness, time format and version choices, packs per-channel decimal
' precision, and then calls CloseSetupFile. CurrentPage chooses which of the four pages the six
' channel labels show, and the page menu and page option buttons are kept in step with each other.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmSteering
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Index into SetupData.Page, 0 to 3, taken from the Tag of a page menu item or page option
    ''' button; LoadButtonNames and GetNewChannel read it.
    ''' </summary>
    Dim CurrentPage As Short

    Dim Itemdata(1023) As Short

	
    ''' <summary>
    ''' Brightness codes stored in SetupData.Intensity; Load maps 1, 6 and 15 back to optInt0,
    ''' optInt1 and optInt2, and any other value to the highest setting.
    ''' </summary>
    Const INTENS_OFF As Short = 0
    Const INTENS_LOW As Short = 1
    Const INTENS_MED As Short = 6
    Const INTENS_HIGH As Short = 15
    
    ''' <summary>
    ''' Only Escape has an action, closing the form; Tab, the arrow keys and Return are matched but
    ''' do nothing.
    ''' </summary>
    Private Sub frmSteering_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyAscii As Short = CShort(e.KeyCode)
        ' Dividing by &H10000 moves the modifier bits of KeyData down, so Shift alone gives 1,
        ' Ctrl gives 2 and Alt gives 4.
        Dim Shift As Short = e.KeyData \ &H10000

        Select Case KeyAscii
            Case System.Windows.Forms.Keys.Tab

            Case System.Windows.Forms.Keys.Down

            Case System.Windows.Forms.Keys.Up

            Case System.Windows.Forms.Keys.Left

            Case System.Windows.Forms.Keys.Right

            Case System.Windows.Forms.Keys.Return

            Case vbKeyEscape
                Me.Close()
        End Select
    End Sub


    Private Sub frmSteering_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any error jumps to DisplayError, which ends the sub quietly, so every later step (for
        ' example the RPM channel range check) is skipped.
        On Error GoTo DisplayError

        CurrentPage = 0
        mnuRace.Checked = True
        optPage0.Checked = True

        ' CurrentPage must already be 0 here, because LoadButtonNames reads it.
        Call LoadButtonNames()

        Select Case SetupData.Intensity
            Case 1
                optInt0.Checked = True
                Call UpdateSegmentColors(0)
            Case 6
                optInt1.Checked = True
                Call UpdateSegmentColors(1)
            Case 15
                optInt2.Checked = True
                Call UpdateSegmentColors(2)
            Case Else
                optInt2.Checked = True
                Call UpdateSegmentColors(2)
        End Select

        ' Only the single-bit values 0, 1, 2, 4 and 8 check a colour item; any other stored value
        ' leaves the whole lamp menu unchecked.
        Select Case SetupData.NeutralLamp
            Case 0
                mnuNone.Checked = True
            Case 1
                mnuGreen.Checked = True
            Case 2
                mnuYellow.Checked = True
            Case 4
                mnuOrange.Checked = True
            Case 8
                mnuRed.Checked = True
        End Select

        ' Only bit 0 is tested, so a stored 3 shows as truncated; cmdSave_Click later writes back
        ' only 0 or 1.
        If SetupData.TimeFormat And 1 Then
            mnuTruncated.Checked = True
        Else
            mnuStandard.Checked = True
        End If

        ' Combo index 3 stands for stored version 4, and an unknown stored value shows as index 0;
        ' cmdSave_Click reverses this mapping.
        cboVersion.Items.Add("Standard")
        cboVersion.Items.Add("Honda")
        cboVersion.Items.Add("Cosworth")
        cboVersion.Items.Add("Toyota")
        Select Case SetupData.DashVersion_Renamed
            Case 0
                cboVersion.SelectedIndex = 0
            Case 1
                cboVersion.SelectedIndex = 1
            Case 2
                cboVersion.SelectedIndex = 2
            Case 4
                cboVersion.SelectedIndex = 3
            Case Else
                cboVersion.SelectedIndex = 0
        End Select

        'Check for valid RPM Channel number
        If SetupData.RPMChannel < 0 Then
            SetupData.RPMChannel = 128
        End If
        ' The accepted range is therefore 0 to 1023, and 2000 or -1 both become 128.
        If SetupData.RPMChannel > 1023 Then
            SetupData.RPMChannel = 128
        End If
        Exit Sub
DisplayError:
    End Sub

    ''' <summary>
    ''' On OK the chosen channel becomes the gear channel and also slot 5 of all four pages, so the
    ''' gear slot stays the same on every page; Cancel leaves SetupData untouched. The label uses
    ''' the selection directly, without ValidateChannel.
    ''' </summary>
    Sub GetGearChannel()
        Dim X As Short

        SelectedChannel = SetupData.GearChannel
        If frmChannels.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            SetupData.GearChannel = SelectedChannel
            X = 0
            Do While X <= 3
                SetupData.Page(X).Channel(5) = SelectedChannel
                X = X + 1
            Loop
            Me.lblChannel5.Text = RTrim$(tmpChannel(SelectedChannel).Label)

        End If
    End Sub


    ''' <summary>
    ''' Same dialog pattern as GetGearChannel, but no label shows the RPM channel, so nothing on the
    ''' form is refreshed.
    ''' </summary>
    Sub GetRPMChannel()
        SelectedChannel = SetupData.RPMChannel
        If frmChannels.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            SetupData.RPMChannel = SelectedChannel
        End If
    End Sub
    ''' <summary>
    ''' Index is 0, 1 or 2 from an optInt button's Tag; it only changes the preview colour, and
    ''' SetupData.Intensity is written later by cmdSave_Click.
    ''' </summary>
    Public Sub UpdateSegmentColors(ByVal Index As Short)
        'Fade colors for Lower Intensity
        Dim SegmentOnColor As Integer = Nothing
        Select Case Index
            Case 0
                ' Red.R is 255, so 255 * 0.7 = 178.5 rounds to even, giving 178; index 1 gives 255
                ' * 0.85 = 216.75, which becomes 217.
                SegmentOnColor = System.Drawing.Color.FromArgb(CInt(System.Drawing.Color.Red.R * 0.7), 0, 0).ToArgb
            Case 1
                SegmentOnColor = System.Drawing.Color.FromArgb(CInt(System.Drawing.Color.Red.R * 0.85), 0, 0).ToArgb
            Case 2
                SegmentOnColor = System.Drawing.Color.Red.ToArgb
        End Select

        ' An index outside 0 to 2 leaves SegmentOnColor at 0, and FromArgb(0) is black with zero
        ' alpha.
        Me.SevenSegmentAnalog1.Segment.ColorOn = System.Drawing.Color.FromArgb(SegmentOnColor)
        Me.SevenSegmentAnalog2.Segment.ColorOn = System.Drawing.Color.FromArgb(SegmentOnColor)
        Me.SevenSegmentAnalog3.Segment.ColorOn = System.Drawing.Color.FromArgb(SegmentOnColor)
        Me.SevenSegmentAnalog4.Segment.ColorOn = System.Drawing.Color.FromArgb(SegmentOnColor)
        Me.SevenSegmentAnalog5.Segment.ColorOn = System.Drawing.Color.FromArgb(SegmentOnColor)
        Me.SevenSegmentAnalog6.Segment.ColorOn = System.Drawing.Color.FromArgb(SegmentOnColor)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' An error ends the save with a message, and CloseSetupFile is not called.
        On Error GoTo SaveError
        'Get Brightness
        If optInt0.Checked Then
            SetupData.Intensity = INTENS_LOW
        Else
            If optInt1.Checked Then
                SetupData.Intensity = INTENS_MED
            Else
                ' With no brightness option checked the high value is stored, matching the default
                ' used by Load.
                If optInt2.Checked = True Then
                    SetupData.Intensity = INTENS_HIGH
                Else
                    SetupData.Intensity = INTENS_HIGH
                End If
            End If
        End If

        ' Time format is only taken from the menu check marks at save time; the menu click
        ' handlers just move the check.
        If mnuStandard.Checked Then
            SetupData.TimeFormat = 0
        Else
            SetupData.TimeFormat = 1
        End If
        ' Runs before CloseSetupFile, so DashPrecision already reflects this session's channel
        ' choices when that call is made.
        Call UpdateDashPrecision()
        ' A SelectedIndex of -1 matches no case and leaves the stored version unchanged.
        Select Case cboVersion.SelectedIndex
            Case 0
                SetupData.DashVersion_Renamed = 0
            Case 1
                SetupData.DashVersion_Renamed = 1
            Case 2
                SetupData.DashVersion_Renamed = 2
            Case 3
                SetupData.DashVersion_Renamed = 4
        End Select

        Call CloseSetupFile()
        Exit Sub
SaveError:
        MsgBox("The setup could not be saved: " & Err.Description, MsgBoxStyle.Exclamation)
    End Sub
    ''' <summary>
    ''' For each of the four pages, the precisions of two channels are packed into one value: the
    ''' second channel goes in the high nibble and the first in the low. For example, precisions 2
    ''' and 1 give 1 * 16 + 2 = 18 (&amp;H12). Every channel number passes through ValidateChannel
    ''' before it indexes tmpChannel.
    ''' </summary>
    Public Sub UpdateDashPrecision()
        Dim I As Short
        Dim J As Short
        Dim K As Short
        Dim ChannelIndex As Short
        Dim Decimal0 As Byte
        Dim Decimal1 As Byte
        I = 0
        Do While I <= 3
            J = 0
            K = 0
            ' Decimals 0 to 2 come from page channel pairs (0,1), (2,3) and (4,5).
            Do While K <= 2
                ChannelIndex = ValidateChannel(SetupData.Page(I).Channel(J))
                Decimal0 = tmpChannel(ChannelIndex).Precision
                ChannelIndex = ValidateChannel(SetupData.Page(I).Channel(J + 1))
                Decimal1 = tmpChannel(ChannelIndex).Precision
                SetupData.DashPrecision(I).Decimals(K) = Decimal1 * 16 + Decimal0
                J = J + 2
                K = K + 1
            Loop
            J = 0
            K = 3
            ' Decimals 3 and 4 come from satellite channel pairs (0,1) and (2,3) of the same index
            ' I.
            Do While K <= 4
                ChannelIndex = ValidateChannel(SetupData.Sats(I).Channel(J))
                Decimal0 = tmpChannel(ChannelIndex).Precision
                ChannelIndex = ValidateChannel(SetupData.Sats(I).Channel(J + 1))
                Decimal1 = tmpChannel(ChannelIndex).Precision
                SetupData.DashPrecision(I).Decimals(K) = Decimal1 * 16 + Decimal0
                J = J + 2
                K = K + 1
            Loop
            I = I + 1
        Loop

    End Sub

    ''' <summary>
    ''' Refreshes all six labels from the current page, with trailing spaces of each channel label
    ''' trimmed; slot 5 holds the gear channel.
    ''' </summary>
    Sub LoadButtonNames()
        Dim X As Short

        X = ValidateChannel(SetupData.Page(CurrentPage).Channel(0))
        Me.lblChannel0.Text = RTrim$(tmpChannel(X).Label)

        X = ValidateChannel(SetupData.Page(CurrentPage).Channel(1))
        Me.lblChannel1.Text = RTrim$(tmpChannel(X).Label)

        X = ValidateChannel(SetupData.Page(CurrentPage).Channel(2))
        Me.lblChannel2.Text = RTrim$(tmpChannel(X).Label)

        X = ValidateChannel(SetupData.Page(CurrentPage).Channel(3))
        Me.lblChannel3.Text = RTrim$(tmpChannel(X).Label)

        X = ValidateChannel(SetupData.Page(CurrentPage).Channel(4))
        Me.lblChannel4.Text = RTrim$(tmpChannel(X).Label)

        X = ValidateChannel(SetupData.Page(CurrentPage).Channel(5))
        Me.lblChannel5.Text = RTrim$(tmpChannel(X).Label)

    End Sub
    ''' <summary>
    ''' Index is 0 to 4 here, because slot 5 is sent to GetGearChannel by both double-click
    ''' handlers; on OK only the current page's slot changes, and then all labels are reloaded.
    ''' </summary>
    Sub GetNewChannel(ByRef Index As Short)
        SelectedChannel = SetupData.Page(CurrentPage).Channel(Index)

        If frmChannels.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            SetupData.Page(CurrentPage).Channel(Index) = SelectedChannel
            LoadButtonNames()
        End If
    End Sub
    ''' <summary>
    ''' The control's Tag gives the slot number and is converted late-bound to Short.
    ''' </summary>
    Private Sub lblChannel_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblChannel0.DoubleClick, lblChannel1.DoubleClick, lblChannel2.DoubleClick, lblChannel3.DoubleClick, lblChannel4.DoubleClick, lblChannel5.DoubleClick
        Dim Index As Short = eventSender.tag
        If Index = 5 Then
            Call GetGearChannel()
        Else
            Call GetNewChannel(Index)
        End If
    End Sub
    Public Sub mnuBarGraphs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuBarGraphs.Click
        frmBarGraph.ShowDialog()
    End Sub
    Public Sub mnuGearChannel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGearChannel.Click
        Call GetGearChannel()
    End Sub
    ''' <summary>
    ''' Setting optPageN.Checked can also raise optPage_CheckedChanged, which repeats the same
    ''' check-mark and label work for the same tag.
    ''' </summary>
    Public Sub mnuPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRace.Click, mnuWarmUp.Click, mnuSystem.Click, mnuQualify.Click
        Dim Index As Short = eventSender.tag
        mnuRace.Checked = False
        mnuWarmUp.Checked = False
        mnuSystem.Checked = False
        mnuQualify.Checked = False
        Select Case Index
            Case 0
                mnuRace.Checked = True
                optPage0.Checked = True
            Case 1
                mnuWarmUp.Checked = True
                optPage1.Checked = True
            Case 2
                mnuSystem.Checked = True
                optPage2.Checked = True
            Case 3
                mnuQualify.Checked = True
                optPage3.Checked = True
        End Select
        CurrentPage = Index
        Call LoadButtonNames()
    End Sub
    Public Sub mnuRPMChannel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRPMChannel.Click
        Call GetRPMChannel()
    End Sub

    ''' <summary>
    ''' Each button's Tag (0, 1 or 2) is passed to UpdateSegmentColors as the brightness level.
    ''' </summary>
    Private Sub optInt_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optInt0.CheckedChanged, optInt1.CheckedChanged, optInt2.CheckedChanged
        Dim Index As Short = eventSender.tag
        Call UpdateSegmentColors(Index)
    End Sub

    ''' <summary>
    ''' Keeps the page menu check marks matched to the option buttons, then makes the tagged page
    ''' current and reloads its labels.
    ''' </summary>
    Private Sub optPage_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optPage0.CheckedChanged, optPage1.CheckedChanged, optPage2.CheckedChanged, optPage3.CheckedChanged
        Dim Index As Short = eventSender.tag
        mnuRace.Checked = False
        mnuWarmUp.Checked = False
        mnuSystem.Checked = False
        mnuQualify.Checked = False
        Select Case Index
            Case 0
                mnuRace.Checked = True
            Case 1
                mnuWarmUp.Checked = True
            Case 2
                mnuSystem.Checked = True
            Case 3
                mnuQualify.Checked = True
        End Select
        CurrentPage = Index
        Call LoadButtonNames()
    End Sub
    Private Sub mnuContents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContents.Click
        Call HtmlHelp(Me.Handle.ToInt32, HelpFileName, 1, 0)
    End Sub
    Private Sub mnuAlarms_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAlarms.Click
        frmAlarms.ShowDialog()
    End Sub
    Private Sub mnuShiftLamps_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShiftLamps.Click
        frmShiftLamps.ShowDialog()
    End Sub
    Private Sub mnuSatellites_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSatellites.Click
        frmSatellites.ShowDialog()
    End Sub
    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        frmAbout.ShowDialog()
    End Sub
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Display Tags follow the label slots, so display 6 (Tag 5) edits the gear channel on every
    ''' page.
    ''' </summary>
    Private Sub SevenSegmentAnalog1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SevenSegmentAnalog1.DoubleClick, SevenSegmentAnalog2.DoubleClick, SevenSegmentAnalog3.DoubleClick, SevenSegmentAnalog4.DoubleClick, SevenSegmentAnalog5.DoubleClick, SevenSegmentAnalog6.DoubleClick
        Dim Index As Short = sender.tag
        If Index = 5 Then
            Call GetGearChannel()
        Else
            Call GetNewChannel(Index)
        End If
    End Sub
    Private Sub LedBar1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LedBar1.DoubleClick, LedBar2.DoubleClick
        frmBarGraph.ShowDialog()
    End Sub
    ''' <summary>
    ''' Tags 0 to 4 map to single-bit lamp values, so tag 3 stores 4 and tag 4 stores 8. Unlike the
    ''' time format, the value goes into SetupData as soon as the item is clicked.
    ''' </summary>
    Private Sub mnuNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNone.Click, mnuGreen.Click, mnuYellow.Click, mnuOrange.Click, mnuRed.Click
        Dim Index As Short = sender.tag
        mnuNone.Checked = False
        mnuGreen.Checked = False
        mnuYellow.Checked = False
        mnuOrange.Checked = False
        mnuRed.Checked = False
        sender.checked = True
        Select Case Index
            Case 0
                SetupData.NeutralLamp = 0
            Case 1
                SetupData.NeutralLamp = 1
            Case 2
                SetupData.NeutralLamp = 2
            Case 3
                SetupData.NeutralLamp = 4
            Case 4
                SetupData.NeutralLamp = 8
        End Select
    End Sub
    ''' <summary>
    ''' Only the check marks change here; cmdSave_Click turns them into SetupData.TimeFormat.
    ''' </summary>
    Private Sub mnuStandard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStandard.Click
        mnuStandard.Checked = True
        mnuTruncated.Checked = False
    End Sub
    Private Sub mnuTruncated_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTruncated.Click
        mnuStandard.Checked = False
        mnuTruncated.Checked = True
    End Sub
End Class
