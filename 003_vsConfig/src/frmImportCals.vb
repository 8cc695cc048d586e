''' <summary>
''' Lets the user pick one calibration channel from an Excel library workbook and leaves that
''' record's index in LibraryChannel. Cancel, Escape, an empty selection or a reload sets
''' LibraryChannel to -1. On load the form opens the workbook, reads the header, points ws at the
''' sheet matching the selected tab and calls ReadLibrarySheet. ReadLibrarySheet fills ImportHeader
''' and ImportData, then calls LoadChannels to rebuild the list. Typing in the list narrows it by a
''' name prefix held in SortKey, and changing tabs rereads the matching sheet into the same list
''' view.
''' </summary>
Friend Class frmImportCals
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds only uppercase letters, spaces and underscores appended by lvwImport_KeyDown; empty
    ''' means no filter.
    ''' </summary>
    Dim SortKey As String '' used to hold sort characters from keydown handler
    Public Sub LoadChannels()
        On Error GoTo WasError
        lvwImport.Items.Clear() ' empty the list box
        LibraryChannel = -1
        Dim i As Short
        For i = 0 To ImportHeader.Count - 1
            ' Only the name is upper-cased, so the match ignores case; for example, SortKey "TE"
            ' matches "temp1" because its first two characters become "TE".
            If (UCase(Microsoft.VisualBasic.Left(ImportData(i).Name, Len(SortKey))) = SortKey) Or (SortKey = "") Then
                Dim x As System.Windows.Forms.ListViewItem = lvwImport.Items.Add("")
                x.Text = ImportData(i).Name
                x.ImageIndex = 0
                ' The Tag keeps the ImportData index, so a selection in a filtered list still maps
                ' back to the right record.
                x.Tag = i
                x.SubItems.Add(ImportData(i).PartNumber)
                x.SubItems.Add(ImportData(i).Range)
                x.SubItems.Add(ImportData(i).Units)
                x.SubItems.Add(GetCalType(ImportData(i).Type))
            End If
        Next i

        ' The status strip shows the active filter text, or "None" with both panels disabled.
        If SortKey = "" Then
            stbFilter.Items(0).Enabled = False
            stbFilter.Items(1).Enabled = False
            stbFilter.Items(1).Text = "None"
        Else
            stbFilter.Items(0).Enabled = True
            stbFilter.Items(1).Enabled = True
            stbFilter.Items(1).Text = SortKey
        End If
        Exit Sub
WasError:

    End Sub
    Public Sub ReadLibrarySheet()
        On Error GoTo WasError
        Dim i, j, r As Short

        ImportHeader.Count = ReadFromExcel(5, 2)
        ' ReDim gives elements 0 to Count, but only the first Count are filled and listed.
        ReDim ImportData(ImportHeader.Count)
        '' initialize the data records
        For i = 0 To ImportHeader.Count - 1
            ImportData(i).Initialize()
        Next i

        ' Record i is read at second index 2 + 3i. Name, part number, range, units, type and pair
        ' count sit at 12 to 17, bit values from 20 on, and count values at the same positions one
        ' step further. For example, record 1 uses 5 and 6.
        r = 2
        '' save the data to the object arrays
        For i = 0 To ImportHeader.Count - 1
            ImportData(i).Name = ReadFromExcel(12, r)
            ImportData(i).PartNumber = ReadFromExcel(13, r)
            ImportData(i).Range = ReadFromExcel(14, r)
            ImportData(i).Units = ReadFromExcel(15, r)
            ImportData(i).Type = ReadFromExcel(16, r)
            ' Val returns 0 for non-numeric text, so such a record loads no bit/count pairs.
            ImportData(i).Count = Val(ReadFromExcel(17, r))
            '' load the bit and count values
            For j = 0 To ImportData(i).Count - 1
                ImportData(i).bv(j) = Val(ReadFromExcel(20 + j, r))
                ImportData(i).cv(j) = (Val(ReadFromExcel(20 + j, r + 1)))
            Next j
            r = r + 3

        Next i
        ' A newly read sheet starts unfiltered.
        SortKey = ""
        LibraryChannel = -1
        LoadChannels()
        Exit Sub
WasError:
        ' Any read failure leaves the sheet treated as empty and clears the list, so records from
        ' a previous sheet cannot be chosen.
        ImportHeader.Count = 0
        LibraryChannel = -1
        lvwImport.Items.Clear()
        MsgBox("Unable to read this library sheet: " & Err.Description)
    End Sub
    ''' <summary>
    ''' Codes outside 0 to 4 display as a blank type.
    ''' </summary>
    Function GetCalType(ByVal t As Short) As String
        Select Case t
            Case 0
                GetCalType = "Interpolate"
            Case 1
                GetCalType = "Linear"
            Case 2
                GetCalType = "Quadratic"
            Case 3
                GetCalType = "Table with Hold"
            Case 4
                GetCalType = "Scale & Offset"
            Case Else
                GetCalType = ""
        End Select
    End Function

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        LibraryChannel = -1
        Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        ' LibraryChannel is left as the selection handler set it.
        Close()
    End Sub

    Private Sub frmImportCals_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        OpenExcelLibrary()
        ImportHeader.Description = ReadFromExcel(2, 2)
        ImportHeader.Version = ReadFromExcel(3, 2)
        ImportHeader.FileDate = ReadFromExcel(4, 2)
        Text = ImportHeader.Description & " - Version: " & ImportHeader.Version
        ' Excel's Worksheets collection is 1-based, while tab indexes start at 0.
        ws = wb.Worksheets(TabControl1.SelectedIndex + 1) 'set worksheet to current page tab
        ReadLibrarySheet()
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub lvwImport_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvwImport.DoubleClick
        cmdOK.PerformClick()
    End Sub

    Private Sub lvwImport_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwImport.SelectedIndexChanged
        Dim i As Short
        For i = 0 To lvwImport.Items.Count - 1
            If lvwImport.Items.Item(i).Selected Then
                ' The Tag of the first selected item gives the ImportData index.
                LibraryChannel = CShort(lvwImport.SelectedItems.Item(0).Tag)
                Exit Sub
            End If
        Next i
        LibraryChannel = -1
    End Sub

    Private Sub lvwImport_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lvwImport.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by &H10000 moves the modifier flags down, so bit 1 is Shift, 2 is
        ' Control and 4 is Alt.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        System.Windows.Forms.Application.DoEvents()

        Select Case KeyCode
            ' Navigation and modifier keys leave the filter unchanged so browsing doesn't rebuild
            ' the list.
            Case System.Windows.Forms.Keys.Left
                Exit Sub
            Case System.Windows.Forms.Keys.Right
                Exit Sub
            Case System.Windows.Forms.Keys.Up
                Exit Sub
            Case System.Windows.Forms.Keys.Down
                Exit Sub
            Case System.Windows.Forms.Keys.Tab
                Exit Sub
            Case System.Windows.Forms.Keys.ControlKey
                Exit Sub
            Case System.Windows.Forms.Keys.ShiftKey
                Exit Sub
            Case System.Windows.Forms.Keys.Enter
                cmdOK.PerformClick()
            Case System.Windows.Forms.Keys.Escape
                LibraryChannel = -1
                Close()
            Case System.Windows.Forms.Keys.Back
                If Len(SortKey) > 0 Then
                    SortKey = Microsoft.VisualBasic.Left(SortKey, Len(SortKey) - 1)
                    LoadChannels()
                End If
            Case 189 '' minus
                '' Requires Shift, yet show as "="
                If (Shift And 7) = 1 Then
                    SortKey = SortKey & "_"
                    LoadChannels()
                End If
            Case Else
                ' Key codes A to Z equal the uppercase character codes, so Chr gives the uppercase
                ' letter, and 32 adds a space; any other key is ignored.
                If (KeyCode >= System.Windows.Forms.Keys.A And KeyCode <= System.Windows.Forms.Keys.Z) Or (KeyCode = 32) Then
                    SortKey = SortKey & Chr(KeyCode)
                    LoadChannels()
                Else
                End If
        End Select

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        On Error GoTo WasError
        ' assign current page to listview
        lvwImport.Parent = TabControl1.SelectedTab
        ' set worksheet based on page selected
        ws = wb.Worksheets(TabControl1.SelectedIndex + 1)
        ReadLibrarySheet()
        Exit Sub
WasError:

    End Sub
End Class
