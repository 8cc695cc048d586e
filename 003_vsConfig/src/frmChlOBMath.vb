' A dialog for picking one math channel from the shared TempMathData table, narrowed by a prefix
' typed into the list. LoadChannels fills lstChannels with the names that match SortKey and
' records each row's source index in ItemData. Typing into the list edits SortKey and reloads the
' list. OK, double-click or Enter store the chosen source index in SelectedChannel, while Cancel
' or Escape store -1.
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmChlOBMath
	Inherits System.Windows.Forms.Form
	
	'UPGRADE_NOTE: DefInt A-Z statement was removed. Variables were explicitly declared as type Short. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="92AFE8A7-40EF-475C-84C4-E86CF4439B3B"'
	
	Private SortKey As String ' Sort key used to search for specific channel name
	''' <summary>
	''' Maps a row of the filtered list to its index in TempMathData. Only the first rows written by
	''' the latest load are valid.
	''' </summary>
	Private ItemData(1023) As Short ' List index to channel number translation Table
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		' A value of -1 tells the caller that no channel was chosen.
		SelectedChannel = -1
		Me.Close()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		' An empty list has no channel to return; the dialog stays open.
		If lstChannels.SelectedIndex < 0 Then Exit Sub
		SelectedChannel = ItemData(lstChannels.SelectedIndex)
		Me.DialogResult = System.Windows.Forms.DialogResult.OK
	End Sub
	
	Private Sub frmChlOBMath_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Integer division by &H10000 drops the key code and keeps the modifier bits, where Shift
		' is 1, Control is 2 and Alt is 4. For example, Shift+Minus gives 1.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		' Only Escape acts here, and the other listed keys do nothing.
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Left
			Case System.Windows.Forms.Keys.Right
			Case System.Windows.Forms.Keys.Up
			Case System.Windows.Forms.Keys.Down
			Case System.Windows.Forms.Keys.Tab
			Case System.Windows.Forms.Keys.Return
			Case System.Windows.Forms.Keys.Escape
				cmdCancel.PerformClick()
		End Select
	End Sub
	
	Public Sub LoadChannels()
		
		Dim I As Short
		Dim ChlName As String
		Dim NextItem As Short
		
		On Error GoTo LoadChannels_Error
		
		lstChannels.Items.Clear()
		
		NextItem = 0
		
		For I = 0 To TempMathChannels - 1
			' This is a case-blind prefix test: with SortKey "TE", the name "Temp1" gives "TE" and
			' is listed. An empty key lists every channel.
			If (VB.UCase(VB.Left(TempMathData(I).Name, VB.Len(SortKey))) = SortKey) Or (SortKey = "") Then
				
				ChlName = RTrim(TempMathData(I).Name)
				lstChannels.Items.Insert(NextItem, ChlName)
				ItemData(NextItem) = I
				
				NextItem = NextItem + 1
				
			End If
		Next I
		
		' Selecting the first row gives OK and Enter a row to act on.
		If lstChannels.Items.Count > 0 Then lstChannels.SelectedIndex = 0
		
		Exit Sub
		
' Any error ends the load without a message and keeps the rows added so far.
LoadChannels_Error: 
		
	End Sub
	
	Private Sub frmChlOBMath_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		SortKey = ""
		
		LoadChannels()
	End Sub
	
	Private Sub lstChannels_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstChannels.DoubleClick
		If lstChannels.SelectedIndex < 0 Then Exit Sub
		SelectedChannel = ItemData(lstChannels.SelectedIndex)
		Me.DialogResult = System.Windows.Forms.DialogResult.OK
	End Sub
	
	Private Sub lstChannels_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lstChannels.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		System.Windows.Forms.Application.DoEvents()
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Left
				'Disable Arrow Keys
			Case System.Windows.Forms.Keys.Right
				'Disable Arrow Keys
			Case System.Windows.Forms.Keys.Up
				'Disable Arrow Keys
			Case System.Windows.Forms.Keys.Down
				'Disable Arrow Keys
			Case System.Windows.Forms.Keys.Tab
			Case System.Windows.Forms.Keys.ControlKey
			Case System.Windows.Forms.Keys.ShiftKey
			Case System.Windows.Forms.Keys.Return
				If lstChannels.SelectedIndex >= 0 Then
					SelectedChannel = ItemData(lstChannels.SelectedIndex)
					Me.DialogResult = System.Windows.Forms.DialogResult.OK
				End If
			Case System.Windows.Forms.Keys.Escape
			Case System.Windows.Forms.Keys.Back
				' Backspace drops the last typed character and reloads, which widens the filter.
				If Len(SortKey) > 0 Then
					SortKey = VB.Left(SortKey, Len(SortKey) - 1)
					LoadChannels()
				End If
			Case System.Windows.Forms.Keys.OemMinus
				' This needs Shift alone, because Ctrl+Shift gives 3 and fails the test.
				If (Shift And 7) = 1 Then ' SHIFT + MINUS = UNDERSCORE
					SortKey = SortKey & "_"
					LoadChannels()
				End If
			Case System.Windows.Forms.Keys.A To System.Windows.Forms.Keys.Z, System.Windows.Forms.Keys.Space
				' Key codes A to Z equal the uppercase character codes and Space is 32, so Chr
				' adds an uppercase character that matches the UCase test in LoadChannels.
				SortKey = SortKey & Chr(KeyCode)
				LoadChannels()
			Case Else
		End Select
	End Sub
End Class
