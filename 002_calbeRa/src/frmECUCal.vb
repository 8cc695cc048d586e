' Edits the slope and intercept of the current file's channels whose IDs fall from 128 to 191,
' shown in a grid. Load copies those channels into DGMaps rows in channel order. OK writes the
' edited values back by walking the same channels with the same filter, so row nc lines up with
' the nc-th matching channel. Edited cells turn red, and Escape cancels without saving.
Option Strict Off
Option Explicit On

Friend Class frmECUCal
	Inherits System.Windows.Forms.Form

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Dim nc As Short
		Dim cnt As Short
		
		nc = 0
        ' Rows are matched to channels by position, so this loop must filter exactly as the Load
        ' loop does.
        For cnt = 0 To Folder(FID).File(CID).StandardChannels - 1
        Select Case Folder(FID).File(CID).Channel(cnt).ChannelID
            Case 128 To 191
                ' Val reads the leading number of the cell's text, so text without a leading
                ' number becomes 0.
                Folder(FID).File(CID).Channel(cnt).Slope = Val(DGMaps(1, nc).Value)
                Folder(FID).File(CID).Channel(cnt).Intercept = Val(DGMaps(2, nc).Value)
                nc = nc + 1
        End Select
    Next
		
        frmMDIForm.lstMessages.Items.Add(">Updating ECU Calibrations")
    frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
    Me.Close()
	
	End Sub
	
	Private Sub frmECUCal_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
	
	    ' Only Escape has an action here; the other listed keys match a case but do nothing.
	    Select Case KeyCode
		    Case System.Windows.Forms.Keys.Left
		    Case System.Windows.Forms.Keys.Right
		    Case System.Windows.Forms.Keys.Up
		    Case System.Windows.Forms.Keys.Down
		    Case System.Windows.Forms.Keys.Tab
		    Case System.Windows.Forms.Keys.Return
		    Case System.Windows.Forms.Keys.Escape
                cmdCancel.PerformClick()

	    End Select
	End Sub
	
	Private Sub frmECUCal_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
        Dim cnt As Short
        Dim nc As Short

        ' The grid starts with one row, and each matching channel adds one more, so a spare blank
        ' row is left at the end; for example, three matching channels give four rows.
        DGMaps.RowCount = 1

        nc = 0


        For cnt = 0 To Folder(FID).File(CID).StandardChannels - 1
            Select Case Folder(FID).File(CID).Channel(cnt).ChannelID
                Case 128 To 191
                    DGMaps.Rows(nc).HeaderCell.Value = Format(Folder(FID).File(CID).Channel(cnt).ChannelID, "000")
                    DGMaps(0, nc).Value = Folder(FID).File(CID).Channel(cnt).Label
                    DGMaps(1, nc).Value = Folder(FID).File(CID).Channel(cnt).Slope
                    DGMaps(2, nc).Value = Folder(FID).File(CID).Channel(cnt).Intercept
                    nc = nc + 1
                    DGMaps.RowCount = DGMaps.RowCount + 1
            End Select
        Next


	End Sub
	
	Private Sub DGMaps_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGMaps.CellEndEdit
		Dim r As Short
		Dim c As Short
		
        r = e.RowIndex
        c = e.ColumnIndex

        ' Red text marks cells changed since loading, and nothing here resets it.
        DGMaps.Rows(r).Cells(c).Style.ForeColor = Color.Red


	End Sub
	
	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
		
        HtmlHelp(Me.Handle.ToInt32, HelpFileName, 15, 5100)

	End Sub
	
End Class
