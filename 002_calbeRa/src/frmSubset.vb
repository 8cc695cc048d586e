' Lets the user pick channels of the logged file at Folder(FID).File(CID) and writes a copy
' holding only those channels into a chosen folder. On load the list is filled with the file's
' channel labels and the destination defaults to the root of drive C. OK requires at least one
' selection and then calls CreateSubset. CreateSubset reads the source header into the shared
' LoggerHeader, rewrites it for the chosen channels, writes it out and appends each selected
' channel's raw bytes. FID and CID must point at a loaded file before the form opens.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmSubset
    Inherits System.Windows.Forms.Form

    Public Sub CreateSubset()

        On Error GoTo ErrHandler

        Dim Path As String
        ' The destination keeps the source's file name but sits in the folder typed or browsed
        ' into txtPath.
        Path = txtPath.Text & "\" & ExtractName(Folder(FID).File(CID).DataFileName)

        ' Without this guard, the Kill below would delete the very file still open for reading.
        If Path = Folder(FID).File(CID).DataFileName Then Call MsgBox("Source and Destination cannot have the same name", MsgBoxStyle.Exclamation, "Export Subset") : Exit Sub

        Dim SFileNum As Short
        SFileNum = FreeFile
        FileOpen(SFileNum, Folder(FID).File(CID).DataFileName, OpenMode.Binary)

        Dim DFileNum As Short
        DFileNum = FreeFile
        If FileExists(Path) Then Kill(Path)
        FileOpen(DFileNum, Path, OpenMode.Binary)

        Dim i As Short
        Dim j As Short

        Dim ThisChan As Integer
        Dim ThisData() As Byte

        ' Reads the header record from the start of the source; the same shared structure is
        ' edited below and written back out.
        FileGet(SFileNum, LoggerHeader)

        ' With the logbook box cleared, totals, start and load times, and all eight logbook
        ' entries are zeroed so the subset carries no logbook history.
        If chkLogBook.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            LoggerHeader.TotalTime = 0
            LoggerHeader.TotalDistance = 0
            LoggerHeader.LowStartTime = 0
            LoggerHeader.HighStartTime = 0
            LoggerHeader.LoadTime = 0
            LoggerHeader.TotalRevs = 0
            LoggerHeader.MaximumRPM = 0
            For i = 0 To 7
                LoggerHeader.LogbookData(i).AboveLimit = 0
                LoggerHeader.LogbookData(i).Maximums = 0
                LoggerHeader.LogbookData(i).TotalTime = 0
            Next
        End If

        ' j counts kept channels. Because j never exceeds i, each entry is moved down before its
        ' old slot could be overwritten. For example, selecting list items 1 and 3 moves
        ' SampleRate(1) to slot 0 and SampleRate(3) to slot 1. This relies on list index i
        ' matching the header's SampleRate index.
        j = 0

        For i = 0 To (lstChannel.Items.Count - 1)
            If lstChannel.GetSelected(i) = True Then
                LoggerHeader.SampleRate(j).ChannelID = LoggerHeader.SampleRate(i).ChannelID
                LoggerHeader.SampleRate(j).DataLength = LoggerHeader.SampleRate(i).DataLength
                LoggerHeader.SampleRate(j).SampleRate = LoggerHeader.SampleRate(i).SampleRate
                ' A non-cyclic file keeps each channel's current addresses. A cyclic file takes
                ' the end address from the next entry's start address, so entry i+1 must exist.
                If Folder(FID).File(CID).CyclicCounter = 0 Then
                    LoggerHeader.SampleRate(j).StartAddress = LoggerHeader.SampleRate(i).StartAddress
                    LoggerHeader.SampleRate(j).CurrentAddress = LoggerHeader.SampleRate(i).CurrentAddress
                    LoggerHeader.SampleRate(j).StartExtAddress = LoggerHeader.SampleRate(i).StartExtAddress
                    LoggerHeader.SampleRate(j).CurrentExtAddress = LoggerHeader.SampleRate(i).CurrentExtAddress
                Else
                    LoggerHeader.SampleRate(j).StartAddress = LoggerHeader.SampleRate(i).StartAddress
                    LoggerHeader.SampleRate(j).CurrentAddress = LoggerHeader.SampleRate(i + 1).StartAddress
                    LoggerHeader.SampleRate(j).StartExtAddress = LoggerHeader.SampleRate(i).StartExtAddress
                    LoggerHeader.SampleRate(j).CurrentExtAddress = LoggerHeader.SampleRate(i + 1).StartExtAddress
                End If
                j = j + 1
            End If
        Next i

        LoggerHeader.StandardChannels = j
        If Folder(FID).File(CID).CyclicCounter > 0 Then
            ' ThisChan is reused here as a time offset. For example, Timer32Bit 1000, Rollover 600
            ' and CyclicCounter 2 give an offset of 700 and a new Timer32Bit of 300, and a lap
            ' time of 900 becomes 200. Clearing CyclicCounter then marks the output as non-cyclic.
            ThisChan = LoggerHeader.Timer32Bit - LoggerHeader.Rollover / Folder(FID).File(CID).CyclicCounter
            LoggerHeader.Timer32Bit = LoggerHeader.Rollover / Folder(FID).File(CID).CyclicCounter
            For i = 0 To LoggerHeader.LapCount - 1
                LoggerHeader.LapTimes(i) = LoggerHeader.LapTimes(i) - ThisChan
            Next
            LoggerHeader.CyclicCounter = 0
        End If

        ' The header goes first, and channel blocks follow in list order, matching the compacted
        ' SampleRate entries.
        FilePut(DFileNum, LoggerHeader)

        For i = 0 To (lstChannel.Items.Count - 1)
            If lstChannel.GetSelected(i) = True Then
                ' Each block is located by the channel's FileOffset and sized by NumberBytes from
                ' the in-memory channel table, not from the header addresses.
                Seek(SFileNum, Folder(FID).File(CID).Channel(i).FileOffset)
                ReDim ThisData(0 To Folder(FID).File(CID).Channel(i).NumberBytes - 1)
                FileGet(SFileNum, ThisData)
                FilePut(DFileNum, ThisData)
            End If
        Next i

        FileClose(SFileNum)
        FileClose(DFileNum)

        Exit Sub

ErrHandler:
        ' Codes 61, 68 and 71 get friendlier messages; any other error shows its own description.
        ' Both files are closed either way.
        Select Case Err.Number
            Case 61
                MsgBox("Insufficient disk space", MsgBoxStyle.Exclamation, "Create Subset")
            Case 68, 71
                MsgBox("Disk or drive not ready", MsgBoxStyle.Exclamation, "Create Subset")
            Case Else
                MsgBox(Err.Description, MsgBoxStyle.Exclamation, "Create Subset")
        End Select
        FileClose(SFileNum)
        FileClose(DFileNum)

    End Sub

    Public Sub DisplayChannels()
        Dim j As Short
        lstChannel.Items.Clear()
        For j = 0 To Folder(FID).File(CID).TotalChannels - 1
            lstChannel.Items.Add(TruncateName(Folder(FID).File(CID).Channel(j).Label, 22))
        Next
        ' Preselects the first channel, which assumes the file has at least one.
        lstChannel.SelectedIndex = 0
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        If lstChannel.SelectedItems.Count > 0 Then
            ' The form closes even when CreateSubset reported an error, because the handler
            ' returns normally.
            CreateSubset()
            Me.Close()
        Else
            MsgBox("At least one channel must be selected", MsgBoxStyle.Exclamation, "Export Subset")
        End If
    End Sub

    Private Sub frmSubset_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Left
            Case System.Windows.Forms.Keys.Right
            Case System.Windows.Forms.Keys.Up
            Case System.Windows.Forms.Keys.Down
            Case System.Windows.Forms.Keys.Tab
            Case System.Windows.Forms.Keys.Return
            ' Escape is routed to the Cancel button; the other listed keys fall through with no
            ' action.
            Case System.Windows.Forms.Keys.Escape
                cmdCancel.PerformClick()
        End Select
    End Sub

    Private Sub frmSubset_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        txtPath.Text = "C:\"
        Call DisplayChannels()

    End Sub

    Private Sub lstChannel_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lstChannel.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Left
            Case System.Windows.Forms.Keys.Right
            Case System.Windows.Forms.Keys.Up
            Case System.Windows.Forms.Keys.Down
            Case System.Windows.Forms.Keys.Tab
            Case System.Windows.Forms.Keys.ControlKey
            Case System.Windows.Forms.Keys.ShiftKey
            Case System.Windows.Forms.Keys.Return
            Case System.Windows.Forms.Keys.Escape
        End Select
    End Sub

    Private Sub cmdPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPath.Click

            ' The browser starts in DataDirectory, and only an OK result replaces the destination
            ' text.
            Me.CMDialog1Browse.SelectedPath = DataDirectory
            Me.CMDialog1Browse.Description = "Select Folder"
            Me.CMDialog1Browse.ShowNewFolderButton = True
            If Me.CMDialog1Browse.ShowDialog() = DialogResult.OK Then
                Dim selectedFolder As String = Me.CMDialog1Browse.SelectedPath
                Me.txtPath.Text = selectedFolder
            End If


    End Sub
End Class
