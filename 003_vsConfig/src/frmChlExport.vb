' Shows a list of channel labels, lets the user narrow it by typing a prefix, and reports which
' channels were picked. LoadChannels refills the list from TempLabels, keeping labels whose
' uppercased start equals SortKey, and records each shown row's source index in ItemData. Key
' presses on the list grow or shrink SortKey and reload. OK copies the selected rows' source
' indexes into ReturnArray, and Cancel sets ChannelChanged to False.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmChlExport
    Inherits System.Windows.Forms.Form
    Dim SortKey As String
    ''' <summary>
    ''' Maps each list row to its index in TempLabels, for up to 1024 shown rows.
    ''' </summary>
    Dim ItemData(1023) As Short

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ChannelChanged = False
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        ' Count+1 slots make UBound equal the selection count: with two rows selected, slots 0 and
        ' 1 are filled and slot 2 stays unused.
        ReDim ReturnArray(lstChannels.SelectedItems.Count)

        Dim a As Short
        Dim i As Short

        i = 0

        For a = 0 To lstChannels.Items.Count - 1
            If lstChannels.GetSelected(a) Then
                ReturnArray(i) = ItemData(a)
                i = i + 1
            End If
        Next

        ' True only when at least one row was selected.
        If UBound(ReturnArray) > 0 Then
            ChannelChanged = True
        End If

        Me.Close()
    End Sub

    Private Sub frmChlExport_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Integer division moves the Shift, Control and Alt flags down to bits 1, 2 and 4.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Return

            Case System.Windows.Forms.Keys.Escape
                cmdCancel.PerformClick()
        End Select
    End Sub

    Public Sub LoadChannels()
        On Error GoTo ErrHandler
        Dim i As Short

        Dim a As Short

        lstChannels.Items.Clear()

        a = 0

        For i = 0 To TempChannels - 1
            ' An empty SortKey keeps every label; otherwise SortKey "AB" keeps both "abc" and
            ' "AB1".
            If UCase(VB.Left(TempLabels(i), Len(SortKey))) = SortKey Or SortKey = "" Then
                lstChannels.Items.Add(RTrim(TempLabels(i)))
                ' a counts the shown rows, so ItemData(a) pairs with list index a.
                ItemData(a) = i
                a = a + 1
            End If
        Next i
        If lstChannels.Items.Count > 0 Then
            lstChannels.SelectedIndex = 0
        End If

        Exit Sub
' Any error ends the load, leaving the rows added so far.
ErrHandler:

    End Sub

    Private Sub frmChlExport_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Starts unfiltered.
        SortKey = ""
        LoadChannels()
    End Sub

    Private Sub lstChannels_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lstChannels.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Application.DoEvents()

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Tab

            Case System.Windows.Forms.Keys.ControlKey, System.Windows.Forms.Keys.ShiftKey, System.Windows.Forms.Keys.Return
            Case System.Windows.Forms.Keys.Escape
                cmdCancel.PerformClick()
            Case System.Windows.Forms.Keys.Back
                If Len(SortKey) > 0 Then
                    SortKey = VB.Left(SortKey, Len(SortKey) - 1)
                    LoadChannels()
                End If
            Case 189
                ' Only Shift may be held; Control or Alt skips it.
                If (Shift And 7) = vbShiftMask Then
                    SortKey = SortKey & "_"
                    LoadChannels()
                End If

            ' For A–Z and Space the key code equals the character code, giving uppercase letters
            ' that match the UCase comparison.
            Case 65 To 90, System.Windows.Forms.Keys.Space
                SortKey = SortKey & Chr(KeyCode)
                LoadChannels()
			Case Else

		End Select
	End Sub
End Class
