''' <summary>
''' Lets the user set the Excel template file, the Excel program path and the fast-laps flag, and
''' manage the report list held in modExcelReports.eData. Load copies the shared settings into the
''' controls and fills the list through LoadAllReports. Clicking a list item stores that item's
''' array index in SelectedReport, which Edit and Delete rely on. Every list rebuild resets
''' SelectedReport to -1, so the user must click an item again. OK writes the settings back, saves
''' and reloads the reports, and sets ReturnValue to True, while Cancel sets it to False.
''' </summary>
Friend Class frmReportSetup
	Inherits System.Windows.Forms.Form
	
	'DISPLAY CHOOSE DIRETORY DIALOG
	'OR FILE TYPE OPEN EXCEL EXE FILE

	Private Sub cmdApp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdApp.Click
		
		Dim ExcelPath As String = String.Empty
		
		' Any error jumps to UserCanceled. Error 76 switches the current directory to the
		' application folder and resumes at the next statement, while error 2 and all other errors
		' just leave the sub.
		On Error GoTo UserCanceled
		
		With frmMDIForm.CMDialog1Open
			'Set attributes

			.ShowReadOnly = False
			.InitialDirectory = "C:\Program Files\Microsoft Office"
			.FileName = ""
			.Title = "Application Path"
			.Filter = "Excel (*.EXE)|*.EXE"

			' Only an OK result copies the chosen file into txtPath, so cancelling the dialog
			' keeps the old text.
			If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
				ExcelPath = .FileName
				Me.txtPath.Text = ExcelPath
			End If
		End With
		
		Exit Sub
		
UserCanceled: 
		Select Case Err.Number
			Case 76
				ChDir(My.Application.Info.DirectoryPath)
				Resume Next
			Case 2
		End Select
		
	End Sub
	Private Sub cmdApply_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdApply.Click
        ' Apply stores the values without saving or closing, and LTrim strips only leading spaces.
        ExcelReportName = LTrim(Me.txtReport.Text)
        ExcelPathName = LTrim(Me.txtPath.Text)
	End Sub
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		ReturnValue = False
		Me.Close()
	End Sub
	Private Sub cmdCreate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCreate.Click
		
		' Points SelectedReport one past the last report, for example 3 when three exist, before
		' the edit dialog opens.
		SelectedReport = NumberExcelReports
		
		Call frmEditReports.ShowDialog()
		
		Call LoadAllReports()
		
	End Sub
	Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
		
		Dim i As Short
		
		On Error GoTo cmdDelete_Click_Err
		
		
		' -1 means no item is selected, the state LoadAllReports leaves behind.
		If SelectedReport = - 1 Then Exit Sub
		
		' Shifts the later entries down over the deleted one. With 4 reports and SelectedReport 1,
		' eData(2) moves to 1 and eData(3) moves to 2, then the count drops to 3. If the last
		' entry is selected, the loop runs zero times and only the count shrinks.
		For i = SelectedReport To NumberExcelReports - 2
			modExcelReports.eData(i) = modExcelReports.eData(i + 1)
		Next i
		
		modExcelReports.NumberExcelReports = NumberExcelReports - 1
		Call LoadAllReports()
		
		Exit Sub
cmdDelete_Click_Err: 
		
	End Sub
	Private Sub cmdEdit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEdit.Click
		If SelectedReport = - 1 Then Exit Sub

        Call frmEditReports.ShowDialog()

        ' Rebuilding the list shows any edits and also clears the selection.
        Call LoadAllReports()
	End Sub
    Private Sub cmdFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdFile.Click

        Dim ExcelFile As String = String.Empty

        On Error GoTo UserCanceled

        With frmMDIForm.CMDialog1Open
            'Set attributes

            .ShowReadOnly = False
            .InitialDirectory = ReportDirectory
            .FileName = ""
            .Title = "Report Template"
            .Filter = "Reports (*.XLS)|*.XLS"

            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ExcelFile = .FileName
                Me.txtReport.Text = ExcelFile
            End If
        End With

        Exit Sub

UserCanceled:
        Select Case Err.Number
            Case 76
                ChDir(My.Application.Info.DirectoryPath)
                Resume Next
            Case 2
        End Select

    End Sub
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

		' Same as Apply plus the fast-laps flag. SaveExcelReports then runs before
		' LoadExcelReports, so deletions and edits made on this form are written before the list
		' is reloaded.
		ExcelReportName = LTrim(Me.txtReport.Text)
		ExcelPathName = LTrim(Me.txtPath.Text)
		
			
		If Me.chkFast.CheckState = System.Windows.Forms.CheckState.Checked Then
            OnlyFastLaps = True
        Else
            OnlyFastLaps = False
        End If
		
        SaveExcelReports()

        LoadExcelReports()

        ReturnValue = True
		
		Me.Close()
		
	End Sub
	Private Sub frmReportSetup_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Shift takes the modifier bits by dividing KeyData by &H10000.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode

            Case System.Windows.Forms.Keys.Tab

            Case System.Windows.Forms.Keys.Enter

            Case System.Windows.Forms.Keys.Up

            Case System.Windows.Forms.Keys.Down

            Case System.Windows.Forms.Keys.Left

            Case System.Windows.Forms.Keys.Right

            ' Escape behaves like the Cancel button.
            Case System.Windows.Forms.Keys.Escape
                cmdCancel.PerformClick()
        End Select

    End Sub
    Sub LoadAllReports()
	
		' This initial item is discarded, because each Add below returns the item that X then
		' refers to.
		Dim X As New System.Windows.Forms.ListViewItem
		Dim i As Short
		
		On Error GoTo LoadReportsErr
		
		Me.cmdEdit.Enabled = False
		Me.cmdDelete.Enabled = False
		Me.cmdCreate.Enabled = True
		
		'CLEAR LISTVIEW BOX
        Me.lvwReports.Items.Clear()

        '** LOAD ALL EXCEL REPORTS INTO LIST VIEW **

        For i = 0 To CShort(NumberExcelReports - 1)

            ' With zero reports the loop body never runs and the list stays empty.
            X = Me.lvwReports.Items.Add("")

            ' Tag keeps the eData index, which lvwReports_Click reads back into SelectedReport, so
            ' the list rows must map to array slots.
            X.Tag = i

            X.Text = modExcelReports.eData(i).Name

            ' Picks an icon for each of the five sheet types. Any other type leaves ImageIndex at
            ' its default.
            Select Case modExcelReports.eData(i).Type
                Case CInt(SheetType.FastestLap)
                    X.ImageIndex = 0
                Case CInt(SheetType.ChannelSheet)
                    X.ImageIndex = 1
                Case CInt(SheetType.GroupWorksheet)
                    X.ImageIndex = 2
                Case CInt(SheetType.ConstantsWorksheet)
                    X.ImageIndex = 3
                Case CInt(SheetType.FTchart)
                    X.ImageIndex = 4
            End Select

            ' The second column shows the type text from CurrentType and the third shows the
            ' report's Number.
            X.SubItems.Add(CurrentType(modExcelReports.eData(i).Type))
            X.SubItems.Add(CStr(modExcelReports.eData(i).Number))
        Next i

        ' Edit and Delete are enabled only when rows exist, and both still refuse to act while
        ' SelectedReport is -1.
        If Me.lvwReports.Items.Count > 0 Then
            Me.cmdDelete.Enabled = True
            Me.cmdEdit.Enabled = True
        Else
            Me.cmdDelete.Enabled = False
            Me.cmdEdit.Enabled = False
        End If

		'DE-SELECT CURRENT REPORT
		SelectedReport = - 1
		
		Exit Sub
LoadReportsErr: 
		
	End Sub
	Private Sub frmReportSetup_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.txtReport.Text = ExcelReportName
        Me.txtPath.Text = ExcelPathName
		
		' The checkbox mirrors OnlyFastLaps, and cmdOK_Click writes it back.
		If OnlyFastLaps Then
			Me.chkFast.CheckState = System.Windows.Forms.CheckState.Checked
		Else
			Me.chkFast.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
		
		Call LoadAllReports()
	End Sub
	Private Sub lvwReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwReports.Click
		
		Dim i As Short
		
		For i = 0 To Me.lvwReports.Items.Count - 1
            ' If several rows are selected, the last one wins. If none is selected, SelectedReport
            ' keeps its previous value.
            If (Me.lvwReports.Items.Item(i).Selected) Then SelectedReport = Me.lvwReports.Items(i).Tag
		Next i
		
	End Sub
	Private Sub lvwReports_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lvwReports.DoubleClick
        ' Double-clicking a row opens it for editing, using the selection that the preceding click
        ' stored.
        Me.cmdEdit.PerformClick()
    End Sub
    Private Sub lvwReports_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs)
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode

            Case System.Windows.Forms.Keys.Left '** LEFT ARROW **

            Case System.Windows.Forms.Keys.Right

            Case System.Windows.Forms.Keys.Enter

        End Select

    End Sub
End Class
