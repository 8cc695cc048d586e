''' <summary>
''' Lists the Excel reports held in the shared eData array and lets the user choose one to make
''' active. On load, SelectedReport is reset to -1 and LoadAllReports builds one row per report,
''' showing the type label, an icon and the trimmed name, and tagging the row with its eData index.
''' Clicking a row copies that tag into SelectedReport. Open, or a double-click, clears Active on
''' reports sharing the chosen report's type and then marks the chosen one active.
''' </summary>
Friend Class frmOpenReports
    Inherits System.Windows.Forms.Form
    Public Sub LoadAllReports()
        On Error GoTo Err_

        Dim i As Short
        Dim itmX As ListViewItem

        With lvwReports
            .Items.Clear()

            For i = 0 To NumberExcelReports - 1
                itmX = .Items.Add("")
                itmX.Text = CurrentType(eData(i).Type)
                ' The Tag keeps the eData index, so the click handler can map a row back to its
                ' report whatever order the list shows.
                itmX.Tag = i
                ' A type outside these five cases leaves the item's default ImageIndex.
                Select Case eData(i).Type
                    Case eReport.lap
                        itmX.ImageIndex = eType.lap
                    Case eReport.Split
                        itmX.ImageIndex = eType.Split
                    Case eReport.global
                        itmX.ImageIndex = eType.global
                    Case eReport.events
                        itmX.ImageIndex = eType.events
                    Case eReport.track
                        itmX.ImageIndex = eType.track
                End Select
                itmX.SubItems.Add(RTrim(eData(i).Name))
            Next i
        End With

        Exit Sub
Err_:
    End Sub
    ''' <summary>
    ''' Unknown type codes return an empty label.
    ''' </summary>
    Public Function CurrentType(ByVal t As Short) As String
        CurrentType = ""
        Select Case t
            Case eReport.lap
                CurrentType = "Lap"
            Case eReport.global
                CurrentType = "Global"
            Case eReport.Split
                CurrentType = "Split"
            Case eReport.events
                CurrentType = "Event"
            Case eReport.track
                CurrentType = "Track"

        End Select
    End Function
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ReturnValue = False
        Me.Close
    End Sub
    Private Sub cmdOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOpen.Click
        Dim i As Short
        Dim t As Short
        Dim n As Short

        ' -1 means no row was clicked since load, so Open just closes without changing any Active
        ' flag.
        If SelectedReport <> -1 Then
            t = eData(SelectedReport).Type

            For i = 0 To NumberExcelReports
                If eData(i).Type = t Then eData(i).Active = False
            Next i

            ' Setting the flag after the clearing loop ensures the chosen report is not switched
            ' off again by it.
            eData(SelectedReport).Active = True
        End If

        Me.Close
    End Sub
    Private Sub frmOpenReports_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Escape
                cmdCancel.PerformClick
        End Select
    End Sub
    Private Sub frmOpenReports_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Cleared so that a selection from an earlier showing of the form is not reused.
        SelectedReport = -1
        LoadAllReports
    End Sub
    Private Sub lvwReports_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwReports.Click
        Dim i As Short
        ' When several rows are selected, the last one in list order wins.
        For i = 0 To lvwReports.Items.Count - 1
            If lvwReports.Items(i).Selected = True Then SelectedReport = lvwReports.Items(i).Tag
        Next i
    End Sub
    Private Sub lvwReports_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvwReports.DoubleClick
        ' A double-click goes through the Open path, so it changes Active flags exactly as the
        ' Open button does.
        cmdOpen.PerformClick
    End Sub
End Class
