Option Strict Off
Option Explicit On
''' <summary>
''' Edits UserSegments(0..7), the distances from the lap start at which the user's sections end;
''' a zero ends the list. NumericValue brings the lap distance. ChannelChanged is True after OK.
''' </summary>
Friend Class frmUserSplits
	Inherits System.Windows.Forms.Form

	Private Sub frmUserSplits_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim I As Short
		ChannelChanged = False
		lblLength.Text = "Lap Distance : " & FormatDecimal(NumericValue)
		grdSplits.Rows.Clear()
		For I = 0 To 7
			grdSplits.Rows.Add(CStr(I + 1), CStr(UserSegments(I)))
		Next I
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim I As Short
		grdSplits.EndEdit()
		For I = 0 To 7
			UserSegments(I) = Val(CStr(grdSplits.Rows(I).Cells(1).Value))
		Next I
		ChannelChanged = True
		Me.Close()
	End Sub

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		ChannelChanged = False
		Me.Close()
	End Sub
End Class
