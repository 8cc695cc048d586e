' A dialog lists channel definitions from the shared ChannelDef array and returns the chosen
' record number through the shared ReturnIndex, with -1 meaning cancelled. Load clears the filter
' prefix and fills the list. Letter, space, Shift+minus and Backspace keys typed in the list then
' grow or shrink that prefix and rebuild the list. OK, Enter or a double-click map the selected
' row back to its record through ItemData.
Option Strict Off
Option Explicit On
Friend Class frmChlDefID
    Inherits System.Windows.Forms.Form
    Dim SortKey As String
    ''' <summary>
    ''' Maps each list row to its ChannelDef index, because filtering makes row positions differ
    ''' from record numbers.
    ''' </summary>
    Dim ItemData(1023) As Short
    Public Sub LoadChannels()
        ' Any error ends the reload quietly, keeping rows already inserted.
        On Error GoTo UsrError

        Dim Index, Index2 As Short

        lstChannels.Items.Clear()

        Index2 = 0
        For Index = 0 To (DefRecordCount - 1)
            ' Only the label is upper-cased, because SortKey is built from uppercase key codes:
            ' label "abc" with SortKey "AB" compares "AB" = "AB". An empty SortKey matches every
            ' record.
            If UCase(Strings.Left(ChannelDef(Index).Label, Len(SortKey))) = SortKey Or SortKey = "" Then
                lstChannels.Items.Insert(Index2, CStr(Index) & " - " & RTrim(ChannelDef(Index).Label))
                ItemData(Index2) = Index
                Index2 = Index2 + 1
            End If
        Next Index

        lstChannels.SelectedIndex = 0

        Exit Sub
UsrError:
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' -1 tells the caller nothing was chosen.
        ReturnIndex = -1
        Me.Close()
    End Sub


    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        If lstChannels.SelectedIndex >= 0 Then
            ReturnIndex = ItemData(lstChannels.SelectedIndex)
            Me.Close()
        Else
            ' Setting None keeps the dialog open when no row is selected.
            Me.DialogResult = System.Windows.Forms.DialogResult.None
        End If
    End Sub

    Private Sub frmChlDefID_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier flags sit above bit 16 of KeyData, giving Shift=1, Ctrl=2, Alt=4.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
            Case 37 'Left
            Case 39 'Right
            Case 38 'Up
            Case 40 'Down
            Case 9 'Tab
            Case 13 'Enter
            Case 27 'Esc
                cmdCancel.PerformClick()
        End Select
    End Sub


    Private Sub frmChlDefID_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        SortKey = ""
        LoadChannels()
        ' ReturnIndex stays 0 if the form closes without OK, Cancel or a pick.
        ReturnIndex = 0
    End Sub

    Private Sub lstChannels_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstChannels.DoubleClick
        If lstChannels.SelectedIndex >= 0 Then
            ReturnIndex = ItemData(lstChannels.SelectedIndex)
            Me.Close()
        End If
    End Sub


    Private Sub lstChannels_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lstChannels.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        System.Windows.Forms.Application.DoEvents()

        Select Case KeyCode
            Case 37 'Left
            Case 39 'Right
            Case 38 'Up
            Case 40 'Down
            Case 9 'Tab
            Case 17 'Ctrl
            Case 16 'Shift
            Case 13
                If lstChannels.SelectedIndex >= 0 Then
                    ReturnIndex = ItemData(lstChannels.SelectedIndex)
                    Me.Close()
                End If

            Case 27 'Esc

            Case 8 'Backspace
                If Len(SortKey) > 0 Then
                    SortKey = Strings.Left(SortKey, Len(SortKey) - 1)
                    LoadChannels()
                End If
            Case 189 'Minus
                ' Exactly Shift held, with no Ctrl or Alt, makes Shift+minus add an underscore.
                If (Shift And 7) = 1 Then
                    SortKey = SortKey & "_"
                    LoadChannels()
                End If
            ' Codes 65 to 90 equal uppercase ASCII letters, so pressing b (66) appends "B".
            Case 65 To 90, 32
                SortKey = SortKey & CStr(Chr(KeyCode))
                LoadChannels()
            Case Else

        End Select
    End Sub

End Class
