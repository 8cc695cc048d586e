' Dialog for editing one number. On load it shows NumericValue formatted in the text box and
' NumericText as the window title. OK parses the text back into NumericValue. Cancel or Escape
' closes the dialog and leaves NumericValue as it was.
Option Strict Off
Option Explicit On
Friend Class frmDataIn
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		
		' Val reads the leading number and ignores what follows, so "12.5abc" gives 12.5 and an
		' empty box gives 0.
		NumericValue = Val(txtDataIn.Text)
        Me.Close()
		
	End Sub
	
	Private Sub frmDataIn_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode

            ' Arrow, Tab and Return keys are deliberately left alone here.
            Case System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Return

            Case System.Windows.Forms.Keys.Escape

                cmdCancel.PerformClick()
        End Select
    End Sub
	
	Private Sub frmDataIn_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
        txtDataIn.Text = LTrim$(FormatDecimal(NumericValue))

        ' Selects the whole text, so the first keystroke replaces the old value.
        txtDataIn.SelectionLength = Len(txtDataIn.Text)
        Me.Text = NumericText
		
	End Sub
	
	Private Sub txtDataIn_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtDataIn.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Enter in the text box acts as OK.
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            cmdOK.PerformClick()
        End If
    End Sub
End Class
