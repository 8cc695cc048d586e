' A dialog for editing the shared chart values ScaleMin, ScaleMax, HorizontalGrid and
' VerticalGrid. Load copies these values into the text boxes and check boxes. OK parses the
' controls back into the shared values and closes. Cancel, or Escape, closes without writing
' anything, so the shared values stay as they were when Load displayed them.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Friend Class frmChlParameters
	Inherits System.Windows.Forms.Form

	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Close()
	End Sub
	
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		' Val reads only the leading number, so "12abc" becomes 12 and non-numeric text becomes 0.
		' Nothing here checks that ScaleMin stays below ScaleMax.
		ScaleMin = CSng(Val(txtMin.Text))
		ScaleMax = CSng(Val(txtMax.Text))
		
		If chkHoriz.CheckState = System.Windows.Forms.CheckState.Checked Then
			HorizontalGrid = True
		Else
			HorizontalGrid = False
		End If
		
		If chkVert.CheckState = System.Windows.Forms.CheckState.Checked Then
			VerticalGrid = True
		Else
			VerticalGrid = False
		End If

        Me.Close()
        
	End Sub
	
	
	Private Sub frmChlParameters_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Modifier flags sit above bit 16 of KeyData, so integer division by &H10000 moves them
		' down; Shift alone gives 1.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Return
				Return
			Case System.Windows.Forms.Keys.Left
				Return
			Case System.Windows.Forms.Keys.Right
				Return
			Case System.Windows.Forms.Keys.Up
				Return
			Case System.Windows.Forms.Keys.Down
				Return
			Case System.Windows.Forms.Keys.Tab '  Allow tab.
				Return
			' Escape goes through the Cancel button, so it takes the same close-without-saving
			' path.
			Case System.Windows.Forms.Keys.Escape
                cmdCancel.PerformClick()

        End Select

    End Sub


    Private Sub frmChlParameters_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        txtMin.Text = FormatDecimal(ScaleMin)
        ' Selecting the whole text lets typing replace the old value at once.
        txtMin.SelectionLength = Len(txtMin.Text)

        txtMax.Text = FormatDecimal(ScaleMax)
        txtMax.SelectionLength = Len(txtMax.Text)

        ' The type option and size list reset to the first choice, size 1, on every load.
        optType0.Checked = True
        optType1.Checked = False

        cboSize.Items.Clear()

        cboSize.Items.Add(CStr(1))
        cboSize.Items.Add(CStr(2))
        cboSize.Items.Add(CStr(3))
        cboSize.Items.Add(CStr(4))
        cboSize.Items.Add(CStr(5))

        cboSize.SelectedIndex = 0

        If HorizontalGrid Then
            chkHoriz.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chkHoriz.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

        If VerticalGrid Then
            chkVert.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chkVert.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If

    End Sub
End Class
