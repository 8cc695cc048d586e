''' <summary>
''' Edits the scale and offset calibration of 64 ECU channels in a grid, and stores them in
''' SetupData on OK. Load fills each row from tmpChannel and SetupData.ECUCal. Edited cells turn
''' red. OK copies the grid back and then calls CloseSetupFile. Cancel and Escape close the form
''' without copying anything.
''' </summary>
Friend Class frmECUCal
    Inherits System.Windows.Forms.Form

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim J As Short

		For J = 0 To 63
			' Val takes the leading number of the cell text, so "1.5V" stores 1.5 and non-numeric
			' text stores 0.
			SetupData.ECUCal(J).EScale = Val(DGMaps.Item(1, J).Value)
			SetupData.ECUCal(J).EOffset = Val(DGMaps.Item(2, J).Value)
			' Each OK resets Security_Renamed and MaxRate to 0 for all 64 entries, whatever they
			' held.
			SetupData.ECUCal(J).Security_Renamed = 0
            SetupData.ECUCal(J).MaxRate = 0
		Next J

		CloseSetupFile()


	End Sub

	Private Sub frmECUCal_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		Dim I As Short

		DGMaps.RowCount = 64


		For I = 0 To 63
			' Headers show channel numbers, so row 0 reads "128" and row 63 reads "191".
			DGMaps.Rows(I).HeaderCell.Value = Format(128 + I, "000")
		Next I

		For I = 0 To 63
			' The label comes from tmpChannel index I + 128, but the values come from ECUCal index
			' I.
			DGMaps.Item(0, I).Value = tmpChannel(CInt(I + 128)).Label
			DGMaps.Item(1, I).Value = SetupData.ECUCal(I).EScale
			DGMaps.Item(2, I).Value = SetupData.ECUCal(I).EOffset

		Next I

	End Sub

    Private Sub DGMaps_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGMaps.CellEndEdit
        Dim I As Short
        Dim C As Short

        I = e.RowIndex
        C = e.ColumnIndex

        ' Nothing in this form resets the red colour while it stays open.
        DGMaps.Rows(I).Cells(C).Style.ForeColor = System.Drawing.Color.Red

    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub frmECUCal_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Arrow, Tab and Return cases do nothing, and only Escape acts.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Left
            Case System.Windows.Forms.Keys.Right
            Case System.Windows.Forms.Keys.Up
            Case System.Windows.Forms.Keys.Down
            Case System.Windows.Forms.Keys.Tab
            Case System.Windows.Forms.Keys.Return
            Case System.Windows.Forms.Keys.Escape
                Me.Close()
        End Select
    End Sub


End Class
