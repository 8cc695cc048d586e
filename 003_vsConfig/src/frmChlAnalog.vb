' Shows a picker dialog listing the enabled analog channels among the first 64 entries of
' tmpChannel, and returns the chosen channel's index through SelectedChannel, or -1 when cancelled
' or nothing is selected. Typing letters, space or underscore in the list extends a prefix filter,
' and Backspace shortens it. Each change reruns LoadChannels, which rebuilds the list and the
' ItemData map from list row to channel index. OK, Enter, click and double-click all read that
' map, so it must stay in step with the list rows.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmChlAnalog
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Holds only upper-case letters, spaces and underscores, because it is built from key codes;
	''' empty means no filter.
	''' </summary>
	Dim SortKey As String 'used to filter channels
	
	''' <summary>
	''' After LoadChannels, only the first J rows are valid, each holding the tmpChannel index shown
	''' at that list row.
	''' </summary>
	Private ItemData(1023) As Short
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		' -1 tells the caller that no channel was chosen.
		SelectedChannel = - 1
		Me.Close()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		If lstChannels.SelectedIndex >= 0 Then
			SelectedChannel = ItemData(lstChannels.SelectedIndex)
		Else
			SelectedChannel = - 1
		End If
		Me.Close()
	End Sub
	
	Private Sub frmChlAnalog_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' KeyData keeps modifier flags above bit 16, so integer division leaves Shift as 1,
		' Control as 2 and Alt as 4.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Return 'ENTER
			Case System.Windows.Forms.Keys.Tab 'TAB
			Case System.Windows.Forms.Keys.Up 'UP
				'OK
			Case System.Windows.Forms.Keys.Down 'DOWN
				'OK
			Case System.Windows.Forms.Keys.Right 'RIGHT
				'OK
			Case System.Windows.Forms.Keys.Left 'LEFT
				'OK
			Case System.Windows.Forms.Keys.Escape 'ESCAPE
				cmdCancel.PerformClick()
		End Select
		
	End Sub
	
	Public Sub LoadChannels()
		Dim Z As Object
		Dim I, J As Short
		On Error GoTo LoadChannels_Error
		
		lstChannels.Items.Clear()
		
		J = 0
		
		For I = 0 To 63
            'Always insert analog channels here
            If tmpChannel(I).Enabled And (UCase(VB.Left(tmpChannel(I).Label, Len(SortKey))) = SortKey Or SortKey = "") Then
                Z = RTrim(tmpChannel(I).Label)
                ' J always equals the current item count, so each insert appends.
                lstChannels.Items.Insert(J, Z)
                ItemData(J) = I
                J = J + 1
            End If
        Next I
		
		' Preselects the first row so Enter or OK returns a channel without a click.
		If lstChannels.Items.Count > 0 Then lstChannels.SelectedIndex = 0
		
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
		
	End Sub
	
	Private Sub frmChlAnalog_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		SortKey = ""
		LoadChannels()
	End Sub
	
	Private Sub lstChannels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstChannels.Click
		If lstChannels.SelectedIndex >= 0 Then
			SelectedChannel = ItemData(lstChannels.SelectedIndex)
		End If
	End Sub
	
	Private Sub lstChannels_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstChannels.DoubleClick
		If lstChannels.SelectedIndex >= 0 Then
			SelectedChannel = ItemData(lstChannels.SelectedIndex)
		End If
		cmdOK.PerformClick()
	End Sub
	
	Private Sub lstChannels_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lstChannels.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		System.Windows.Forms.Application.DoEvents() 'allow windows events to process during this procedure
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.ControlKey, System.Windows.Forms.Keys.ShiftKey
				'allow movement
			Case System.Windows.Forms.Keys.Return 'ENTER
				If lstChannels.SelectedIndex >= 0 Then
					SelectedChannel = ItemData(lstChannels.SelectedIndex)
				Else
					SelectedChannel = - 1
				End If
				Me.Close()
			Case System.Windows.Forms.Keys.Escape 'ESCAPE
				Me.Close()
			Case System.Windows.Forms.Keys.Back 'BACKSPACE
				If Len(SortKey) > 0 Then
					SortKey = Strings.Left(SortKey, Len(SortKey) - 1)
					LoadChannels()
				End If
			Case System.Windows.Forms.Keys.OemMinus 'minus sign
				' The result is 1 only when Shift is held without Control or Alt, which turns the
				' minus key into an underscore.
				If (Shift And 7) = 1 Then 'underscore
					SortKey = SortKey & "_"
					LoadChannels()
				Else
					'DO NOTHING
				End If
			' The Keys.A to Keys.Z values equal the character codes of upper-case letters, and
			' Keys.Space is 32, so Chr(KeyCode) gives upper-case text whether or not Shift is
			' held.
			Case System.Windows.Forms.Keys.A To System.Windows.Forms.Keys.Z, System.Windows.Forms.Keys.Space
				'A-Z or SPACE
				SortKey = SortKey & Chr(KeyCode)
				LoadChannels()
			Case Else
				'DO NOTHING
		End Select
	End Sub
End Class
