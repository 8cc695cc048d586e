''' <summary>
''' Edits a list of conversion records, each holding two names and a rate as strings, kept in a
''' fixed 1024-slot array whose live part is marked by ConvertCount. On load the records are read
''' from a section of the application's settings and shown in lvwConvert, where each item's Tag
''' holds its array index so that clicks can set SelectedName. Add, edit and delete change only the
''' array, set BoolDirty and rebuild the list view. Nothing is stored until SaveChanges replaces the
''' whole settings section. Closing with unsaved changes asks whether to save, and printing walks
''' the array page by page, with PrintIndex marking where the next page resumes.
''' </summary>
Friend Class frmEditConvert
    Inherits System.Windows.Forms.Form
	''' <summary>
	''' Index into Convert of the current record, or -1 when there is none; it is set from the
	''' clicked item's Tag and reset on every list rebuild.
	''' </summary>
	Private SelectedName As Short
	Private ConvertCount As Short
	''' <summary>
	''' Set by every add, edit and delete, cleared only when SaveChanges succeeds, and checked when
	''' the form closes.
	''' </summary>
	Private BoolDirty As Boolean
	''' <summary>
	''' Next record to print, carried from one PrintPage call to the next within a print job and
	''' reset to 0 when the job ends or fails.
	''' </summary>
	Private PrintIndex As Short
	Private Structure ConvertRecord
		Dim eName As String
		Dim cName As String
		Dim rate_Renamed As String
	End Structure
	''' <summary>
	''' Only slots 0 to ConvertCount - 1 are live, and deletion shifts later records down so that
	''' the live slots stay contiguous.
	''' </summary>
	Private Convert(1023) As ConvertRecord
	
	''' <summary>
	''' Removes the record at sConst by copying each following record one slot down, and ignores -1
	''' (no selection). With ConvertCount 3 and sConst 0, slots 1 and 2 move to 0 and 1 and the
	''' count becomes 2. Callers rebuild the list view afterwards because item Tags still hold the
	''' old indexes.
	''' </summary>
	Public Sub DeleteRecord(ByVal sConst As Short)
		Dim iIndexC As Short
		If sConst <> -1 Then
			For iIndexC = sConst To ConvertCount - 1
				Convert(iIndexC).cName = Convert(iIndexC + 1).cName
				Convert(iIndexC).eName = Convert(iIndexC + 1).eName
				Convert(iIndexC).rate_Renamed = Convert(iIndexC + 1).rate_Renamed
			Next iIndexC
			ConvertCount = ConvertCount - 1
			If ConvertCount = 0 Then SelectedName = -1
			BoolDirty = True
		End If
	End Sub
	
	''' <summary>
	''' Existing entries are deleted first so that removed records do not survive. Each record is
	''' then written with cName as the key and "eName,rate" as the value, so a later record with the
	''' same cName overwrites an earlier one. On an error the message is shown and BoolDirty stays
	''' set.
	''' </summary>
	Public Sub SaveChanges()
		
		On Error GoTo ErrHandler
		Dim sArray(,) As String
		Dim iIndexC As Short
		sArray = GetAllSettings("Power to Win 9.0\Setup", "Convert")
		If Not IsNothing(sArray) Then DeleteSetting("Power to Win 9.0\Setup", "Convert")
		For iIndexC = 0 To ConvertCount - 1
			SaveSetting("Power to Win 9.0\Setup", "Convert", Convert(iIndexC).cName, Convert(iIndexC).eName & "," & Convert(iIndexC).rate_Renamed)
		Next iIndexC
		BoolDirty = False
		
		Exit Sub
ErrHandler: 
		MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Save Convert")
		
	End Sub
	
	''' <summary>
	''' Rebuilds lvwConvert from the array, using each item's array index as its Tag, which
	''' lvwConvert_Click reads back into SelectedName.
	''' </summary>
	Public Sub ShowConvertNames()
		Dim iIndexC As Short
		Dim LItem As System.Windows.Forms.ListViewItem
		lvwConvert.Items.Clear()
		For iIndexC = 0 To ConvertCount - 1
			LItem = lvwConvert.Items.Add("")
			LItem.Text = Convert(iIndexC).cName
			LItem.ImageIndex = 0
			LItem.Tag = iIndexC
			lvwConvert.Items.Item(iIndexC).SubItems.Add(Convert(iIndexC).eName)
			lvwConvert.Items.Item(iIndexC).SubItems.Add(LTrim(Convert(iIndexC).rate_Renamed))
		Next iIndexC
		' Rebuilding always resets the selection to the first entry, shown selected, or to none
		' when the list is empty.
		If ConvertCount > 0 Then
			SelectedName = 0
			lvwConvert.Items.Item(0).Selected = True
		Else
			SelectedName = -1
		End If
		
	End Sub
	
	''' <summary>
	''' Column 0 of each settings pair holds the key (cName) and column 1 holds the value, which is
	''' split at its first comma. For example, "abc,1.5" gives eName "abc" and rate "1.5", and any
	''' further commas stay in the rate. An error ends the load silently, keeping what was read so
	''' far.
	''' </summary>
	Public Sub LoadConvertNames()
		
		On Error GoTo ErrHandler
		Dim sArray(,) As String
		Dim ConvertLine As String
		Dim iIndexC, iIndexC2 As Short
		sArray = GetAllSettings("Power to Win 9.0\Setup", "Convert")
		If Not IsNothing(sArray) Then
			ConvertCount = UBound(sArray) + 1
			For iIndexC = 0 To ConvertCount - 1
				ConvertLine = sArray(iIndexC, 1)
				iIndexC2 = InStr(1, ConvertLine, ",")
				If iIndexC2 > 0 Then
					Convert(iIndexC).cName = sArray(iIndexC, 0)
					Convert(iIndexC).eName = Strings.Left(ConvertLine, iIndexC2 - 1)
					Convert(iIndexC).rate_Renamed = Strings.Right(ConvertLine, Len(ConvertLine) - iIndexC2)
				End If
			Next iIndexC
		End If
		
ErrHandler: 
	End Sub
	
	
	Private Sub frmEditConvert_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
	End Sub
	
	''' <summary>
	''' The array must be filled before ShowConvertNames builds the list and sets the first
	''' selection.
	''' </summary>
	Private Sub frmEditConvert_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		Dim iIndexC As Short
		BoolDirty = False
		LoadConvertNames()
		ShowConvertNames()
		
		
		
		
	End Sub
	
	''' <summary>
	''' Only prompts: the close goes ahead whatever the answer, since Cancel is written back
	''' unchanged.
	''' </summary>
	Private Sub frmEditConvert_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		Dim Cancel As Boolean = eventArgs.Cancel
		Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
		If BoolDirty Then
			If MsgBox("Save Convert Changes ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Save Convert") = MsgBoxResult.Yes Then SaveChanges()
		End If
		eventArgs.Cancel = Cancel
	End Sub
	
	Private Sub lvwConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwConvert.Click
		' Depends on Tag holding the array index that ShowConvertNames assigned.
		SelectedName = sender.focuseditem.tag
	End Sub
	Private Sub lvwConvert_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvwConvert.DoubleClick
		EditConvert()
	End Sub
	
	Private Sub lvwConvert_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lvwConvert.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Left
			Case System.Windows.Forms.Keys.Right
			' Delete and Return act like the Delete and Edit menu commands.
			Case System.Windows.Forms.Keys.Delete
				DeleteRecord(SelectedName)
				ShowConvertNames()
			Case System.Windows.Forms.Keys.Return
				EditConvert()
		End Select
		
	End Sub
	
	
	Public Sub mnuCreate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuCreate.Click
		AddConvert()
		
	End Sub
	
	Public Sub mnuDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDelete.Click
		DeleteRecord(SelectedName)
		ShowConvertNames()
		
	End Sub
	Public Sub mnuEditor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditor.Click
		EditConvert()
		
	End Sub
	
	''' <summary>
	''' Passes the selected record to frmNewConvert through StringArray and copies the values back
	''' only if ChannelChanged is set after the dialog closes. BoolDirty is set even when nothing
	''' was changed.
	''' </summary>
	Public Sub EditConvert()
		Dim StringNums(0 To 2) As String
		If SelectedName <> -1 Then
			StringArray = StringNums
			StringArray(0) = RTrim(Convert(SelectedName).cName)
			StringArray(1) = RTrim(Convert(SelectedName).eName)
			StringArray(2) = RTrim(Convert(SelectedName).rate_Renamed)
            frmNewConvert.ShowDialog()
			If ChannelChanged Then
				Convert(SelectedName).cName = RTrim(StringArray(0))
				Convert(SelectedName).eName = RTrim(StringArray(1))
				Convert(SelectedName).rate_Renamed = RTrim(StringArray(2))
			End If
			ShowConvertNames()
			BoolDirty = True
		End If
		
	End Sub
	
	''' <summary>
	''' Opens the same dialog with default values and appends the result at slot ConvertCount only
	''' if ChannelChanged is set. The rebuild afterwards selects the first entry, not the new one.
	''' </summary>
	Public Sub AddConvert()
		Dim StringNums(0 To 2) As String
		
		StringArray = StringNums
		StringArray(0) = "New Name"
		StringArray(1) = ""
		StringArray(2) = "0.1"
        frmNewConvert.ShowDialog()
		If ChannelChanged Then
			Convert(ConvertCount).cName = RTrim(StringArray(0))
			Convert(ConvertCount).eName = RTrim(StringArray(1))
			Convert(ConvertCount).rate_Renamed = RTrim(StringArray(2))
			ConvertCount = ConvertCount + 1
		End If
		ShowConvertNames()
		BoolDirty = True
	End Sub
    Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub
    Public Sub mnuPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrint.Click
        PrintDocument1.Print()
    End Sub
    Public Sub mnuPrintSetup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrintSetup.Click
        ' Points the shared page setup dialog of frmMDIForm at this document's settings, so the
        ' choices apply to the print that OK starts at once.
        With frmMDIForm.PageSetupDialog1
            .PageSettings = PrintDocument1.DefaultPageSettings
            .PrinterSettings = PrintDocument1.PrinterSettings
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then Me.mnuPrint.PerformClick()
        End With

    End Sub
    ''' <summary>
    ''' A successful save clears BoolDirty, so the close that follows does not prompt again.
    ''' </summary>
    Public Sub mnuSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSave.Click
        SaveChanges()
        Me.Close()
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        frmAbout.ShowDialog()
    End Sub


    ''' <summary>
    ''' Runs once per page, drawing the heading at the top of each page and then the records from
    ''' PrintIndex onward.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        On Error GoTo PrintErr
        Dim myFont As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Dim idxC As Short
        Dim myBrush As System.Drawing.SolidBrush = New System.Drawing.SolidBrush(System.Drawing.Color.Black)
        Dim YPos As Integer
        Dim ConvStr As String
        Dim HeadStr As String

        HeadStr = "Conversion Definitions"
        YPos = 10
        e.Graphics.DrawString(HeadStr, myFont, System.Drawing.Brushes.Black, 10, YPos)
        YPos += 30
        ' Lines are drawn 20 units apart, after a 30-unit gap below the heading; lines that do not
        ' fit go on the next page.
        For idxC = PrintIndex To ConvertCount - 1
            ' Each page draws at least one record. With MarginBounds.Bottom at 1000, lines go at
            ' 40, 60 and so on up to 980, so 48 records fit. The next one, at 1000, fails because
            ' 1020 > 1000, and printing resumes from it on the next page.
            If YPos + 20 > e.MarginBounds.Bottom And idxC > PrintIndex Then
                PrintIndex = idxC
                e.HasMorePages = True
                Exit For
            End If
            ConvStr = Convert(idxC).cName & " = " & Convert(idxC).eName & " @ " & Convert(idxC).rate_Renamed
            e.Graphics.DrawString(ConvStr, myFont, System.Drawing.Brushes.Black, 10, YPos)
            YPos += 20
        Next
        ' Resetting here lets the next print job start from the first record.
        If Not e.HasMorePages Then PrintIndex = 0
        myFont.Dispose()
        myBrush.Dispose()

        Exit Sub
PrintErr:
        PrintIndex = 0
        If Not myFont Is Nothing Then myFont.Dispose()
        If Not myBrush Is Nothing Then myBrush.Dispose()
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Printing")
        Exit Sub
    End Sub

    Private Sub mnuContents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuContents.Click
        ' Opens the table of contents of the help file.
        HtmlHelp(Me.Handle.ToInt32, HelpFileName, HH_DISPLAY_TOC, 0)
    End Sub
End Class
