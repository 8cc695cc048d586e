Friend Class frmShiftLamps
    Inherits System.Windows.Forms.Form
    Public Sub SaveChanges()
        Dim I As Short
        Dim J As Short
        'Get values.
        For I = 0 To 4
            For J = 0 To 6
                ' Only columns 0 to 4 and rows 0 to 6 are copied back, the same block that Load
                ' fills; other cells are never saved.
                SetupData.ShiftLampRPM(I).Gear(J) = CVLong(DGMaps.Item(I, J).value)
            Next
        Next
        Me.Close()
    End Sub
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        SaveChanges()
    End Sub
    Private Sub frmShiftLamps_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Only Escape acts here; the other listed keys fall through with no effect.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Down 'Down arrow
            Case System.Windows.Forms.Keys.Up
            Case System.Windows.Forms.Keys.Left
            Case System.Windows.Forms.Keys.Right
            Case System.Windows.Forms.Keys.Tab
            Case System.Windows.Forms.Keys.Return
            Case System.Windows.Forms.Keys.Escape 'Close.
                Me.Close()
        End Select
    End Sub
    Private Sub frmShiftLamps_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim I As Short
        Dim J As Short
        ' Seven rows make row J line up with the label for gear J+1, which is the Gear(J) index
        ' used below.
        DGMaps.RowCount = 7
        DGMaps.Rows(0).HeaderCell.Value = "1st Gear"
        DGMaps.Rows(1).HeaderCell.Value = "2nd Gear"
        DGMaps.Rows(2).HeaderCell.Value = "3rd Gear"
        DGMaps.Rows(3).HeaderCell.Value = "4th Gear"
        DGMaps.Rows(4).HeaderCell.Value = "5th Gear"
        DGMaps.Rows(5).HeaderCell.Value = "6th Gear"
        DGMaps.Rows(6).HeaderCell.Value = "7th Gear"
        'Display values.
        For I = 0 To 4
            For J = 0 To 6
                DGMaps.Item(I, J).value = CStr(SetupData.ShiftLampRPM(I).Gear(J))
            Next
        Next
    End Sub
    Public Sub mnuFill_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFill.Click
        Dim I As Short
        Dim J As Short
        On Error GoTo ErrHandler
        ' NumericText sets the prompt frmDataIn shows, and NumericValue holds the number it
        ' returns on OK.
        NumericText = "Fill Range With"
        If frmDataIn.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            ' Every cell is visited and only the selected ones are overwritten, so any selection
            ' shape works.
            For I = 0 To DGMaps.ColumnCount - 1
                For J = 0 To DGMaps.RowCount - 1
                    If DGMaps.Item(I, J).Selected Then
                        DGMaps.Item(I, J).value = NumericValue
                    End If
                Next
            Next
            DGMaps.ClearSelection()
        End If
        Exit Sub
' On any run-time error control jumps here and the handler ends, so cells already changed keep
' their new values.
ErrHandler:
    End Sub
    Public Sub mnuOffset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOffset.Click
        Dim I As Short
        Dim J As Short
        On Error GoTo ErrHandler
        ' Zero is the default, so an OK with no new number leaves the cells unchanged.
        NumericValue = 0
        NumericText = "Offset Range With"
        If frmDataIn.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            For I = 0 To DGMaps.ColumnCount - 1
                For J = 0 To DGMaps.RowCount - 1
                    If DGMaps.Item(I, J).Selected Then
                        ' Adds to the existing value, for example a selected 3000 with an offset
                        ' of 200 becomes 3200.
                        DGMaps.Item(I, J).value += NumericValue
                    End If
                Next
            Next
            DGMaps.ClearSelection()
        End If
        Exit Sub
ErrHandler:
    End Sub
    ''' <summary>
    ''' Accepts "", "-", "." and "-." as well as numbers, so text that is still being typed passes.
    ''' </summary>
    Private Function ValidateNumeric(ByRef strText As String) As Boolean
        ValidateNumeric = CStr(strText) = "" Or CStr(strText) = "-" Or CStr(strText) = "-." Or CStr(strText) = "." Or IsNumeric(strText)
    End Function
    Private Sub DGMaps_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DGMaps.MouseUp
        ' The context menu appears only for multi-cell selections, and Paste is enabled only while
        ' the clipboard holds text.
        If DGMaps.SelectedCells.Count > 1 Then
            If My.Computer.Clipboard.ContainsText Then
                mnuPaste.Enabled = True
            Else
                mnuPaste.Enabled = False
            End If
            ' Show takes screen coordinates, so the mouse position is converted from grid to screen
            ' coordinates.
            mnuEditShift.Show(DGMaps.PointToScreen(e.Location))
        End If
    End Sub
    Private Sub mnuCut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCut.Click
    End Sub
    Private Sub mnuCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCopy.Click
    End Sub
    Private Sub mnuPaste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPaste.Click
    End Sub
End Class
