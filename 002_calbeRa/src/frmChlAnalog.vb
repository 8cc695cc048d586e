' Presents a picker of enabled channels from tmpChannel slots 0 to 63 and returns the chosen slot
' number through SelectedChannel. Load sizes ItemData, clears the typed filter and fills the list.
' Each keystroke in the list edits SortKey and refills the list. ItemData maps each visible row to
' its slot, so it is rebuilt together with the rows.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Class frmChlAnalog
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Uppercase label prefix typed by the user; when empty, every enabled channel is shown.
    ''' </summary>
    Private SortKey As String
    Private ItemData() As Integer

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        ' With no row selected, SelectedChannel keeps its previous value.
        If lstChannels.SelectedIndex >= 0 Then SelectedChannel = ItemData(lstChannels.SelectedIndex)
        Me.Close()
    End Sub

    Private Sub frmChlAnalog_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing by &H10000 moves the Shift, Control and Alt flags to the values 1, 2 and 4.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
            Case Keys.Up
            Case Keys.Right
            Case Keys.Down
            Case Keys.Left
            Case Keys.Escape
                cmdCancel.PerformClick()
            Case Keys.Tab
            Case Keys.Return
        End Select
    End Sub

    Sub LoadChannels()
        On Error GoTo ErrHandler
        Dim Index As Short
        Dim ItemIndex As Short


        lstChannels.Items.Clear()

        ItemIndex = 0
        For Index = 0 To 63
            ' Labels are uppercased before comparing, so SortKey "TE" matches "temp 1".
            If tmpChannel(Index).Enabled And (UCase(VB.Left(tmpChannel(Index).Label, Len(SortKey))) = SortKey Or SortKey = "") Then
                lstChannels.Items.Insert(ItemIndex, RTrim(tmpChannel(Index).Label))
                ' Row ItemIndex remembers its slot; if only slots 0 and 2 are enabled, row 1 maps
                ' to slot 2.
                ItemData(ItemIndex) = Index
                ItemIndex = ItemIndex + 1
            End If

        Next Index

        ' When nothing matches, this raises an error that the handler swallows, leaving the list
        ' empty with no selection.
        lstChannels.SelectedIndex = 0
        Exit Sub

ErrHandler:
    End Sub

    Private Sub frmChlAnalog_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Text = MessageText

        ReDim ItemData(Folder(FID).File(CID).TotalChannels)

        SortKey = ""

        LoadChannels()

    End Sub

    Private Sub lstChannels_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstChannels.DoubleClick
        If lstChannels.SelectedIndex < 0 Then Exit Sub
        SelectedChannel = ItemData(lstChannels.SelectedIndex)
        cmdOK.PerformClick()
    End Sub

    Private Sub lstChannels_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lstChannels.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Application.DoEvents()

        Select Case KeyCode
            Case Keys.Left, Keys.Right, Keys.Up, Keys.Down, Keys.Tab, Keys.ControlKey, Keys.ShiftKey, Keys.Enter
            Case Keys.Escape
                Me.Close()

            Case Keys.Back
                If Len(SortKey) > 0 Then
                    SortKey = VB.Left(SortKey, Len(SortKey) - 1)
                    LoadChannels()
                End If

            Case 189
                ' The underscore is appended only when Shift is held alone, without Control or
                ' Alt.
                If (Shift And 7) = 1 Then
                    SortKey = SortKey & "_"
                    LoadChannels()
                End If

            Case 65 To 90, Keys.Space
                ' Key codes 65 to 90 are A to Z, so Chr gives the uppercase letter that the UCase
                ' comparison expects.
                SortKey = SortKey & Chr(KeyCode)
                LoadChannels()
            Case Else
        End Select

    End Sub
End Class
