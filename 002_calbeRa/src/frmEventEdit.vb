' Dialog that edits one channel's event-marker settings: the enable flag, a trigger condition,
' min/max flags and a numeric limit, with the channel's label and units shown alongside. On load,
' EditChannel fills the controls from the channel picked by the shared Folder, FID, CID and
' SelectedChannel state. OK writes the settings back to the channel with the same tag in each
' loaded file of the folder, packing the condition and the min/max flags into one EventType
' bitmask. OK can also save the channel as configuration, and Escape acts as Cancel.
Option Strict Off
Option Explicit On
Friend Class frmEventEdit
    Inherits System.Windows.Forms.Form

    Public Sub EditChannel()
        ' Any error stops filling the fields early, is shown and disables OK. Fields not yet set
        ' keep their designer text, such as "Text3".
        On Error GoTo EndSub

        txtChannel.Text = RTrim(Folder(FID).File(CID).Channel(SelectedChannel).Label)
        txtUnits.Text = RTrim(Folder(FID).File(CID).Channel(SelectedChannel).Units)

        If Folder(FID).File(CID).Channel(SelectedChannel).EventMarker Then
            chkEvent.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chkEvent.CheckState = System.Windows.Forms.CheckState.Unchecked
            ' The limit box is disabled only here; when the marker is on, its enabled state stays
            ' as the designer left it.
            txtEventLimit.Enabled = False
        End If

        ' set trigger condition radio button
        If (Folder(FID).File(CID).Channel(SelectedChannel).EventType And 1) > 0 Then
            ' The lowest set bit among 1 to 32 decides the button. For example, EventType 6 (bits
            ' 2 and 4) checks optCondition2, and a value with none of those bits checks
            ' optCondition0.
            optCondition1.Checked = True
        Else
            If (Folder(FID).File(CID).Channel(SelectedChannel).EventType And 2) > 0 Then
                optCondition2.Checked = True
            Else
                If (Folder(FID).File(CID).Channel(SelectedChannel).EventType And 4) > 0 Then
                    optCondition3.Checked = True
                Else
                    If (Folder(FID).File(CID).Channel(SelectedChannel).EventType And 8) > 0 Then
                        optCondition4.Checked = True
                    Else
                        If (Folder(FID).File(CID).Channel(SelectedChannel).EventType And 16) > 0 Then
                            optCondition5.Checked = True
                        Else
                            If (Folder(FID).File(CID).Channel(SelectedChannel).EventType And 32) > 0 Then
                                optCondition6.Checked = True
                            Else
                                optCondition0.Checked = True
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' set min/max checkboxes
        If (Folder(FID).File(CID).Channel(SelectedChannel).EventType And 256) > 0 Then
            ' Bits 256 and 512 are read apart from the condition bits, so EventType 258 gives
            ' optCondition2 plus chkMin. Neither box is cleared when its bit is absent.
            chkMin.CheckState = System.Windows.Forms.CheckState.Checked
        End If
        If (Folder(FID).File(CID).Channel(SelectedChannel).EventType And 512) > 0 Then
            chkMax.CheckState = System.Windows.Forms.CheckState.Checked
        End If

        txtEventLimit.Text = FormatDecimal(Folder(FID).File(CID).Channel(SelectedChannel).EventLimit)
        ' This selects as many characters as the limit text holds, measured from the current caret
        ' position.
        txtEventLimit.SelectionLength = Len(txtEventLimit.Text)
        cmdOK.Enabled = True
        Exit Sub
' The error handler jumps here, so fields after the failing statement are left unset.
EndSub:
        MsgBox(Err.Description)
        cmdOK.Enabled = False
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' Cancel closes the form without writing anything back.
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Dim bitmask As Short
        Dim CurrentTag As String
        Dim ch As Short, i As Short
        ' The tag, not the index, matches the same channel across files, because its index may
        ' differ from file to file.
        CurrentTag = Folder(FID).File(CID).Channel(SelectedChannel).TagID

        ' update file or channel defaults
        For i = 0 To 15

            ' Only the 16 file slots 0 to 15 are visited, and only the loaded ones are changed.
            If Folder(FID).File(i).FileLoaded Then

                ch = FindChannelIndex(FID, i, CurrentTag)

                ' FindChannelIndex gives -1 when a file has no channel with this tag, and that
                ' file is skipped.
                If ch <> -1 Then
                    If chkEvent.CheckState = System.Windows.Forms.CheckState.Checked Then
                        Folder(FID).File(i).Channel(ch).EventMarker = True
                    Else
                        Folder(FID).File(i).Channel(ch).EventMarker = False
                    End If

                    ' Val reads the leading number only, so "12.5abc" stores 12.5, and text with
                    ' no number stores 0.
                    Folder(FID).File(i).Channel(ch).EventLimit = Val(txtEventLimit.Text)

                    ' The bitmask is rebuilt from the controls for each file, so every matched
                    ' channel gets the same value.
                    bitmask = 0
                    ' update condition radio button
                    If optCondition0.Checked Then
                        bitmask = 0
                    Else
                        If optCondition1.Checked Then
                            bitmask = 1
                        Else
                            If optCondition2.Checked Then
                                bitmask = 2
                            Else
                                If optCondition3.Checked Then
                                    bitmask = 4
                                Else
                                    If optCondition4.Checked Then
                                        bitmask = 8
                                    Else
                                        If optCondition5.Checked Then
                                            bitmask = 16
                                        Else
                                            If optCondition6.Checked Then
                                                bitmask = 32
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If

                    ' add min/max bits
                    If chkMin.CheckState = System.Windows.Forms.CheckState.Checked Then bitmask = bitmask + 256
                    ' For example, optCondition3 with both boxes checked gives 4 + 256 + 512 =
                    ' 772.
                    If chkMax.CheckState = System.Windows.Forms.CheckState.Checked Then bitmask = bitmask + 512

                    ' The whole EventType is replaced, so any bits outside the condition and
                    ' min/max bits are cleared.
                    Folder(FID).File(i).Channel(ch).EventType = bitmask
                End If

            End If

        Next i

        ' update current configuration for new files
        If chkGlobal.CheckState = System.Windows.Forms.CheckState.Checked Then SaveConfiguration(SelectedChannel)

        ' The form closes only after all files are updated and the optional configuration save is
        ' done.
        Me.Close()

    End Sub

    Private Sub frmEventEdit_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short, Shift As Short
        KeyCode = eventArgs.KeyCode
        ' Integer division by &H10000 shifts the modifier flags of KeyData down into the low bits.
        Shift = (eventArgs.KeyData \ &H10000)

        ' Only Escape does anything; the other listed keys fall into empty cases and are ignored.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Left
            Case System.Windows.Forms.Keys.Right
            Case System.Windows.Forms.Keys.Up
            Case System.Windows.Forms.Keys.Down
            Case System.Windows.Forms.Keys.Tab
            Case System.Windows.Forms.Keys.Return
            Case System.Windows.Forms.Keys.Escape
                Call cmdCancel.PerformClick()
        End Select

    End Sub

    Private Sub frmEventEdit_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Loading fills the controls and decides whether OK is enabled.
        Call EditChannel()
    End Sub
End Class
