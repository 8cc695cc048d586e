Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmChannels
	Inherits System.Windows.Forms.Form
	
	Dim SortKey As String
	''' <summary>
	''' Maps list position to channel number. Its 1024 slots hold index 0 for "[Not Selected]" plus
	''' up to 1023 channels, numbered 0 to 1022.
	''' </summary>
	Private ItemData(1023) As Short
	' channel that was selected when the form opened, put back on cancel
	Private OriginalChannel As Short
	
	
	Public Sub LoadChannels()
		
		Dim ChanCount As Short
		Dim CurChan As Short
		Dim CurItem As Short
        Dim txt As String
		
		' Any error ends the load without a message, leaving whatever rows were already added.
		On Error GoTo LoadChannels_Error
		
		' load the list with the enabled channels
		lstChannels.Items.Clear()
		ChanCount = 0
		
		' first add the not selected option
		txt = "[Not Selected]"
		lstChannels.Items.Insert(ChanCount, txt)
		' 1023 lies outside the scanned range 0 to 1022, so it can never be mistaken for a real
		' channel.
		ItemData(ChanCount) = 1023
		ChanCount = 1
        CurChan = 0

        Do
            ' add any that are enabled AND match the sort key
            If (tmpChannel(CurChan).Enabled And (UCase(VB.Left(tmpChannel(CurChan).Label, Len(SortKey))) = SortKey Or SortKey = "")) Then
                txt = RTrim(tmpChannel(CurChan).Label)
                lstChannels.Items.Insert(ChanCount, txt)
                ItemData(ChanCount) = CurChan
                If CurChan = SelectedChannel Then ' added for selecting current channel first
                    CurItem = ChanCount
                End If
                ChanCount = ChanCount + 1
            End If
            CurChan = CurChan + 1
        Loop While CurChan <= 1022

        If lstChannels.Items.Count > 0 Then
            ' Channel rows start at index 1, so CurItem stays 0 when the stored channel is
            ' filtered out, and "[Not Selected]" is chosen instead.
            If CurItem > 0 Then
                lstChannels.SelectedIndex = CurItem
            Else
                lstChannels.SelectedIndex = 0
            End If
        End If
        If SortKey = "" Then
            stbFilter1.Enabled = False
            stbFilter2.Enabled = False
            stbFilter2.Text = "None"
        Else
            stbFilter1.Enabled = True
            stbFilter2.Enabled = True
            stbFilter2.Text = SortKey
        End If
		Exit Sub
		
LoadChannels_Error: 
		Exit Sub
	End Sub
	
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		SelectedChannel = OriginalChannel
		Me.Close()
	End Sub
	
	
	
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		
		SelectedChannel = ItemData(lstChannels.SelectedIndex)
		
		Me.Close()
		
	End Sub
	
    Private Sub frmChannels_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing by &H10000 moves the modifier flags down to Shift = 1, Control = 2, Alt = 4.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Left
            Case System.Windows.Forms.Keys.Right
            Case System.Windows.Forms.Keys.Up
            Case System.Windows.Forms.Keys.Down
            Case System.Windows.Forms.Keys.Tab
            Case System.Windows.Forms.Keys.Return

            ' KeyPreview is on, so this handler sees Escape before the list does, which is why the
            ' list's own Escape case is empty.
            Case System.Windows.Forms.Keys.Escape
                Me.cmdCancel.PerformClick()

        End Select

    End Sub

    Private Sub frmChannels_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' note - this loads all enabled channels, Frmchannels never loads the configuration into Uci though, it just
        ' retrieves the channel numbers.
        SortKey = ""
        OriginalChannel = SelectedChannel
        LoadChannels()

    End Sub

    Private Sub lstChannels_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstChannels.Click
        SelectedChannel = ItemData(lstChannels.SelectedIndex)
    End Sub

    Private Sub lstChannels_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstChannels.DoubleClick

        SelectedChannel = ItemData(lstChannels.SelectedIndex)
        Me.cmdOK.PerformClick()

    End Sub

    Private Sub lstChannels_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lstChannels.KeyDown

        'used to assist in finding channels, channel names typed in go to the matching search item and are
        ' appended to the end of the Sort Key. "_" is the wildcard in this, so for sensor types use _1 etc,
        ' if the user types a "_" (Shift and the minus key) then it is added to the Sort Key. The backspace key removes
        ' the last character of the Sort Key again and reloads.

        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        System.Windows.Forms.Application.DoEvents()

        Select Case KeyCode

            Case 37, 39, 38, 40, System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.ControlKey, System.Windows.Forms.Keys.ShiftKey

            Case System.Windows.Forms.Keys.Enter
                SelectedChannel = ItemData(lstChannels.SelectedIndex)
                Me.Close()

            Case System.Windows.Forms.Keys.Escape

            Case System.Windows.Forms.Keys.Back
                If VB.Len(SortKey) > 0 Then
                    SortKey = VB.Left(SortKey, VB.Len(SortKey) - 1)
                    LoadChannels()
                End If

            Case System.Windows.Forms.Keys.OemMinus ' the minus key
                ' Shift must be the only modifier; with Control or Alt also held, the minus key is
                ' ignored.
                If (Shift And 7) = 1 Then ' only with Shift held, giving "_"
                    SortKey = SortKey & "_"
                    LoadChannels()
                End If

            Case System.Windows.Forms.Keys.A To System.Windows.Forms.Keys.Z, System.Windows.Forms.Keys.Space

                ' Key codes for A to Z equal the upper-case character codes, e.g. 65 gives "A",
                ' and Space gives " ", so the key lines up with the upper-cased labels.
                SortKey = SortKey & Chr(KeyCode)
                LoadChannels()

            Case Else

        End Select


    End Sub
End Class
