' Shows and edits the slope, intercept and calibration type of each channel of
' Folder(FID).File(CID) whose ChannelID lies from 224 to 255. Load fills one grid row per such
' channel, in channel order. OK walks the channels in that same order and writes row J back to the
' J-th matching channel, so both loops must select channels identically. Cancel or Escape closes
' without writing anything back.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmCANCal
    Inherits System.Windows.Forms.Form

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()

    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Dim I, J As Short
        Dim ChannelID As Short
        Dim ErrorText As String

        ' J counts only matching channels, so it is the grid row for channel I; if channels 0 and
        ' 2 match, they use rows 0 and 1.
        J = 0

        'Determines which cells are the calibration cells
        For I = 0 To Folder(FID).File(CID).StandardChannels - 1

            ChannelID = Folder(FID).File(CID).Channel(I).ChannelID
            If ChannelID >= 224 And ChannelID <= 255 Then
                ' Val reads the leading number of the cell text and gives 0 when there is none, so
                ' a blank or non-numeric cell stores 0.
                Folder(FID).File(CID).Channel(I).Slope = Val(DGMaps.Item(1, J).Value)
                Folder(FID).File(CID).Channel(I).Intercept = Val(DGMaps.Item(2, J).Value)
                Folder(FID).File(CID).Channel(I).CalType = Val(DGMaps.Item(3, J).Value)
                J = J + 1
            End If

        Next

        ErrorText = ">Updating CAN Calibrations"
        frmMDIForm.lstMessages.Items.Add(ErrorText)
        ' Scrolls the message list so the newest entry is visible.
        frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1

        Me.Close()

    End Sub

    Private Sub frmECUCal_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Only Escape acts here; the other listed keys are ignored.
        Select Case CShort(eventArgs.KeyCode)

            Case Keys.Left

            Case Keys.Right

            Case Keys.Up

            Case Keys.Down

            Case Keys.Tab

            Case Keys.Return

            'Escape exits without saving
            Case Keys.Escape
                cmdCancel.PerformClick()

        End Select

    End Sub

    Private Sub frmECUCal_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim ChannelID As Short
        Dim I, J As Short

        ' Starting at one row and adding one per match keeps a row ready for the next channel, so
        ' RowCount ends one above the number of matches.
        DGMaps.RowCount = 1 'Initial row count for datagrid
        J = 0
        For I = 0 To Folder(FID).File(CID).StandardChannels - 1
            ChannelID = Folder(FID).File(CID).Channel(I).ChannelID
            If ChannelID >= 224 And ChannelID <= 255 Then
                DGMaps.Rows(J).HeaderCell.Value = VB.Format(ChannelID, "000")
                DGMaps.Item(0, J).Value = Folder(FID).File(CID).Channel(I).Label
                DGMaps.Item(1, J).Value = Folder(FID).File(CID).Channel(I).Slope
                DGMaps.Item(2, J).Value = Folder(FID).File(CID).Channel(I).Intercept
                DGMaps.Item(3, J).Value = Folder(FID).File(CID).Channel(I).CalType
                J = J + 1
                DGMaps.RowCount = DGMaps.RowCount + 1 'Increment row count
            End If
        Next I

    End Sub

    'Turns text to red when edit is complete
    Private Sub DGMaps_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGMaps.CellEndEdit
        Dim Row, Column As Short

        Row = e.RowIndex
        Column = e.ColumnIndex

        ' The red colour is never reset, so every edited cell stays marked until the form closes.
        DGMaps.Rows(Row).Cells(Column).Style.ForeColor = Color.Red
    End Sub

	Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click
		HtmlHelp(Me.Handle.ToInt32, HelpFileName, HH_HELP_CONTEXT, 5100)
	End Sub

End Class
