' Lets the user pick channels from the current file, Folder(FID).File(CID), and manage named
' channel groups. Typing letters, space or underscore in the channel list builds a prefix filter
' (SortKey), and DisplayChannels rebuilds the list from it. ItemData maps each visible row back to
' its channel index. Saving or deleting a group writes through frmMDIForm.SaveChannelGroups,
' reloads with ReadChannelGroups, and then redraws the group list. OK copies the selected TagIDs
' into modGlobals.TagIDArray for the caller.
Option Strict Off
Option Explicit On
Friend Class frmChlSelect
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Upper-case prefix typed by the user; an empty string means no filter.
    ''' </summary>
    Private SortKey As String
	''' <summary>
	''' Row index in lstChannel to channel index in the file, valid only up to the current row
	''' count.
	''' </summary>
	Private ItemData() As Integer
	
	Public Sub DisplayChannels()
		
		Dim Ptr, AddPtr As Short
		
		On Error GoTo DisplayError
		
		lstChannel.Items.Clear()
		' Sized for every channel so that the unfiltered case fits; slots past the last added row
		' stay unused.
		ReDim ItemData(Folder(FID).File(CID).TotalChannels)
		
		AddPtr = 0
		For Ptr = 0 To Folder(FID).File(CID).TotalChannels - 1
			' Case-insensitive prefix match, because SortKey only ever holds upper-case letters,
			' space or underscore. For example, SortKey "TE" matches the label "temp1", since Left
			' gives "te", which upper-cases to "TE".
			If UCase(Microsoft.VisualBasic.Left(Folder(FID).File(CID).Channel(Ptr).Label, Len(SortKey))) = SortKey Or SortKey = "" Then
				lstChannel.Items.Add(TruncateName(Folder(FID).File(CID).Channel(Ptr).Label, 22))
				ItemData(AddPtr) = Ptr
				AddPtr = AddPtr + 1
			End If
		Next Ptr
		
		' Preselects the first row so that a selection exists straight after filtering.
		If lstChannel.Items.Count > 0 Then
			lstChannel.SelectedIndex = 0
			lstChannel.SetSelected(lstChannel.SelectedIndex, True)
		End If
		
		If SortKey = "" Then
			stbData2.Text = "(None)"
		Else
			stbData2.Text = SortKey
		End If
		
		Exit Sub
		
' Any error leaves the list as far as it was built.
DisplayError: 
		
	End Sub
	
	Public Sub DisplayGroups()
		
		Dim GroupPtr As Short
		
		lstGroup.Items.Clear()
		
		For GroupPtr = 0 To NumberGroups - 1
			lstGroup.Items.Add(Groups(GroupPtr).Label)
		Next GroupPtr
		
	End Sub
	
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		
		frmMDIForm.ReadChannelGroups()
		modGlobals.ChannelChanged = False
		
		Close()
		
	End Sub
	
	Private Sub cmdDel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDel.Click
		
		Dim GroupPtr As Short
		Dim SrcPtr As Short
		Dim NumberChannels As Short
		Dim DestPtr As Short
		
		On Error GoTo DeleteGroupError
		
		
		DestPtr = lstGroup.SelectedIndex
		If DestPtr = -1 Then Exit Sub
		' Shifts every later group down one slot over the deleted one. The loop stops at Count-2
		' because each step reads GroupPtr+1. For example, deleting index 0 of A,B,C gives B,C,
		' and NumberGroups drops to 2.
		For GroupPtr = DestPtr To lstGroup.Items.Count - 2
			Groups(GroupPtr).Label = Groups(GroupPtr + 1).Label
			
			NumberChannels = UBound(Groups(GroupPtr + 1).Channel)
			' The channel array is resized to match the source before copying, so no stale members
			' remain.
			ReDim Groups(GroupPtr).Channel(NumberChannels)
			
			For SrcPtr = 0 To NumberChannels
				Groups(GroupPtr).Channel(SrcPtr) = Groups(GroupPtr + 1).Channel(SrcPtr)
			Next SrcPtr
		Next GroupPtr
		
		
		NumberGroups = NumberGroups - 1
		
		For DestPtr = 0 To lstChannel.Items.Count - 1
			lstChannel.SetSelected(DestPtr, False)
		Next DestPtr
		
		' Saves and then reloads, so the in-memory groups match what was stored.
		frmMDIForm.SaveChannelGroups()
		frmMDIForm.ReadChannelGroups()
		DisplayGroups()

		Exit Sub
		
DeleteGroupError: 
		
		
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		
		Dim DestPtr, SrcPtr As Short
		
		' Upper bound equals the selected count, leaving one spare slot. One selected row gives
		' UBound 1, so the test below sees a selection, and none gives UBound 0.
		ReDim modGlobals.TagIDArray(lstChannel.SelectedItems.Count)
		
		DestPtr = 0
		For SrcPtr = 0 To lstChannel.Items.Count - 1
			If lstChannel.GetSelected(SrcPtr) = True Then
				' ItemData turns the filtered row back into the real channel index.
				modGlobals.TagIDArray(DestPtr) = Folder(FID).File(CID).Channel(ItemData(SrcPtr)).TagID
				DestPtr = DestPtr + 1
			End If
		Next SrcPtr
		
		If UBound(modGlobals.TagIDArray) > 0 Then
			modGlobals.ChannelChanged = True
		End If
		frmMDIForm.SaveChannelGroups()
		frmMDIForm.ReadChannelGroups()
		
		Close()
		
	End Sub
	
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click

        Dim SrcPtr, DestPtr, GroupPtr As Short
        Dim NumberChannels As Short

        If lstChannel.SelectedItems.Count > 0 Then
            ' Modal dialog: ReturnString holds the group name (empty means cancelled), and
            ' ReturnIndex is -1 for a new group or the index of the group to overwrite.
            frmChlGroups.ShowDialog()
            If modGlobals.ReturnString <> "" Then
                If modGlobals.ReturnIndex = -1 Then
                    GroupPtr = NumberGroups
                    ' Grows the array before NumberGroups is raised, so the new last slot exists.
                    ReDim Preserve Groups(NumberGroups + 1)
                    NumberGroups = NumberGroups + 1
                Else
                    GroupPtr = modGlobals.ReturnIndex
                End If

                Groups(GroupPtr).Label = modGlobals.ReturnString
                ' One slot per selected row; the existing members are replaced, not merged.
                ReDim Groups(GroupPtr).Channel(lstChannel.SelectedItems.Count - 1)

                NumberChannels = 0
                For DestPtr = 0 To lstChannel.Items.Count - 1
                    If lstChannel.GetSelected(DestPtr) = True Then
                        Groups(GroupPtr).Channel(NumberChannels) = Folder(FID).File(CID).Channel(ItemData(DestPtr)).TagID
                        NumberChannels = NumberChannels + 1
                    End If
                Next DestPtr

                frmMDIForm.SaveChannelGroups()
                frmMDIForm.ReadChannelGroups()
                DisplayGroups()

            End If
        End If

    End Sub
	
	Private Sub frmChlSelect_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		
		Dim KeyCode As Short = eventArgs.KeyCode
		' KeyData carries the modifiers above the key code: Shift gives 1, Ctrl 2 and Alt 4.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		'CONTROL SELECTION
		Select Case KeyCode
				'Any special keys (e.g. CTRL, Enter, -, ., etc) are handled here
				
			Case System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Enter
				'Ignore this key
				
			Case System.Windows.Forms.Keys.Escape
				' Escape anywhere on the form behaves as Cancel.
				cmdCancel.PerformClick()
				
		End Select
		
	End Sub
	
	Private Sub frmChlSelect_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Text = modGlobals.MessageText
		' In group-editing mode OK is disabled, so no channel selection is returned.
		If Text = "Edit Channel Groups" Then
			cmdOK.Enabled = False
		Else 
			cmdOK.Enabled = True
		End If
		
		DisplayGroups()

        ' Starts unfiltered so that ItemData covers every channel.
        SortKey = ""
        DisplayChannels()

        ' Focus goes to the channel list so that typing filters at once.
        Me.ActiveControl = lstChannel

    End Sub
	
	Private Sub lstChannel_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstChannel.DoubleClick
		
		'Pass a click onto the OK button
		cmdOK.PerformClick()
		
	End Sub
	
	Private Sub lstChannel_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstChannel.Enter
		
		' Delete acts on groups, so it is turned off while the channel list has focus.
		cmdDel.Enabled = False
		
	End Sub
	
    Private Sub lstChannel_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lstChannel.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        'Force other Windows events to be checked (i.e. let redraw events proceed)
        System.Windows.Forms.Application.DoEvents()

        'CONTROL SELECTION
        Select Case KeyCode
            'Any special keys (e.g. CTRL, Enter, -, ., etc) are handled here

            Case System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.ControlKey, System.Windows.Forms.Keys.ShiftKey
                'Function key changed, return to let key changed routine handle change

            Case System.Windows.Forms.Keys.Enter
                cmdOK.PerformClick()

            Case System.Windows.Forms.Keys.Escape
                cmdCancel.PerformClick()

            Case System.Windows.Forms.Keys.Back
                If Len(SortKey) > 0 Then
                    ' Backspace removes the last filter character and widens the list again.
                    SortKey = Microsoft.VisualBasic.Left(SortKey, Len(SortKey) - 1)
                    DisplayChannels()
                End If

            Case System.Windows.Forms.Keys.OemMinus
                'Allow underscore (Shift + minus)
                If (Shift And &H7) = 1 Then
                    SortKey = SortKey & "_"
                    DisplayChannels()
                End If

            ' Key codes A–Z are the upper-case character codes, so Chr gives upper-case letters
            ' that match the UCase comparison in DisplayChannels.
            Case System.Windows.Forms.Keys.A To System.Windows.Forms.Keys.Z, System.Windows.Forms.Keys.Space
                'Allow letters

                SortKey = SortKey & Chr(KeyCode)
                DisplayChannels()

            Case Else
                'All other keys are ignored

        End Select

    End Sub
	
	Private Sub lstGroup_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstGroup.SelectedIndexChanged
		
		Dim ChannelPtr As Short
		Dim MemberPtr As Short
		Dim DestPtr As Short
		
		On Error GoTo SelectError
		
		' The filter is cleared first so that every channel is listed and can be matched against
		' the group.
		If SortKey <> "" Then
			SortKey = ""
			DisplayChannels()
		End If
		
		If lstGroup.SelectedIndex <> - 1 Then
			For DestPtr = 0 To lstChannel.Items.Count - 1
				lstChannel.SetSelected(DestPtr, False)
                ChannelPtr = ItemData(DestPtr)
                For MemberPtr = 0 To UBound(Groups(lstGroup.SelectedIndex).Channel)
                    ' A row is selected if its TagID equals any group member, ignoring case. Rows
                    ' with no match stay deselected from the line above.
                    If UCase(Folder(FID).File(CID).Channel(ChannelPtr).TagID) = UCase(Groups(lstGroup.SelectedIndex).Channel(MemberPtr)) Then
                        lstChannel.SetSelected(DestPtr, True)
                    End If
                Next MemberPtr
            Next DestPtr
		End If
		
		Exit Sub
		
SelectError: 
		
	End Sub
	
	Private Sub lstGroup_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstGroup.Enter
		
		' Delete is enabled only when there is a group to remove.
		If lstGroup.Items.Count > 0 Then
			cmdDel.Enabled = True
		End If
		
	End Sub

End Class
