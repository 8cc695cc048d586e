''' <summary>
''' Edits the shared onboard-constant table in a grid: Load lists oConstant up to OnboardConstants,
''' and OK rebuilds the table from the grid, saves it and then sets ConstantChanged.
''' </summary>
Friend Class frmOBConstants
	Inherits System.Windows.Forms.Form

	Private Sub frmOBConstants_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim I As Short
		ConstantChanged = False
		grdConstants.Rows.Clear()
		For I = 0 To OnboardConstants - 1
			grdConstants.Rows.Add(RTrim(oConstant(I).Label), oConstant(I).Value)
		Next I
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim I, N As Short

		On Error GoTo ErrorHandler
		' Commits a cell still being edited, so that its text is read below.
		grdConstants.EndEdit()
		' Rows without a label are dropped; the setup record holds 64 constants.
		ReDim oConstant(MAXOBCONSTANTS)
		N = 0
		For I = 0 To grdConstants.Rows.Count - 1
			' N runs from 0 to MAXOBCONSTANTS, filling each slot the ReDim made; any further
			' labelled rows are ignored.
			If Trim(grdConstants.Rows(I).Cells(0).Value & "") <> "" And N <= MAXOBCONSTANTS Then
				oConstant(N).Label = Trim(grdConstants.Rows(I).Cells(0).Value)
				oConstant(N).Value = Trim(grdConstants.Rows(I).Cells(1).Value & "")
				N = N + 1
			End If
		Next I
		OnboardConstants = N
		SaveOBConstants()
		ConstantChanged = True
		Exit Sub

' ConstantChanged keeps the False that Load set when any step fails.
ErrorHandler:
		MsgBox("Error saving constants", MsgBoxStyle.Exclamation, "Onboard Constants")
	End Sub
End Class
