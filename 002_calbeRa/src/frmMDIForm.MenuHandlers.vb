' Handles the main window's menu, toolbar, graph-tab key and channel-tree events, mostly by
' reading or changing shared state such as the Folder array indexed by FID and CID, the Groups
' list and the display flags. Most handlers work on the selected outing, Folder(FID).File(CID),
' and its CurrentLap, so they assume those indices point at a loaded file. Dialog forms hand their
' results back through shared variables such as SelectedChannel, ReturnString and ReturnIndex,
' which handlers read after ShowDialog returns. Changes reach the screen through shared routines
' like LoadTreeData, RedrawOpenWindows and DoTrackReport.
Option Strict Off
Option Explicit On

Imports System.ComponentModel

Partial Friend Class frmMDIForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the channels named in group Index on the current lap. The first search jumps to Good
    ''' as soon as any one of the group's tag IDs matches a channel in the file, compared without
    ''' case, and returns silently only when none match. Every channel is then hidden and each
    ''' matching channel is shown with its stored colour.
    ''' </summary>
    Sub OpenGroup(ByVal Index As Short)

        ' A runtime error, such as Index past the end of Groups or a group with no channel array,
        ' goes to the empty handler and the sub ends without a message.
        On Error GoTo ErrorHandler

        Dim I, J As Integer

        'Make sure we have an outing open

        If (OutingLoaded(FID)) Then

            'Make sure channels in this tab are in this outing
            'If not, abort the operation

            For I = 0 To UBound(Groups(Index).Channel)
                For J = 0 To Folder(FID).File(CID).TotalChannels - 1
                    If UCase(Groups(Index).Channel(I)) = UCase(Folder(FID).File(CID).Channel(J).TagID) Then GoTo Good
                Next J
            Next I

            'Some channels in this group are not in this outing.  Abort.

            Exit Sub

' Reached only through the GoTo above, so at least one group channel exists in this file.
Good:
            'Close all open windows

            For J = 0 To Folder(FID).File(CID).TotalChannels - 1
                ' Hiding every channel first leaves only the group's channels displayed
                ' afterwards.
                Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(J).Displayed = False
            Next J

            'Add all the channels in this tab

            For I = 0 To UBound(Groups(Index).Channel)
                For J = 0 To Folder(FID).File(CID).TotalChannels - 1
                    ' Exit For stops at the first file channel with a matching tag, so a tag that
                    ' appears twice in the file is shown only once. CurrentChannel ends as the
                    ' file index of the last group channel that was found.
                    If UCase(Groups(Index).Channel(I)) = UCase(Folder(FID).File(CID).Channel(J).TagID) Then
                        Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(J).Displayed = True
                        Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(J).Color = Folder(FID).File(CID).Channel(J).ChlColor
                        Folder(FID).CurrentChannel = J
                        Exit For
                    End If
                Next J
            Next I

            ' Rebuilds the tree so it reflects the new Displayed flags.
            LoadTreeData()

        Else
            'Not currently open
            MsgBox("No Outing Loaded", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Channel Macro")
        End If

        Return

        'Error handling
ErrorHandler:
    End Sub

    ''' <summary>
    ''' The three axis items share this handler, and each item's Tag (0, 1 or 2) chooses the X, Y or
    ''' Z axis. A Tag with any other value leaves all three unchanged. The channel picked in
    ''' frmChannels arrives as the index SelectedChannel, and its TagID is what gets stored.
    ''' </summary>
    Private Sub mnuAxes0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAxes0.Click, mnuAxes1.Click, mnuAxes2.Click

        MessageText = "Select 3D Axis"

        If frmChannels.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Select Case sender.tag
                Case 0 : AxisX3DChannel = Folder(FID).File(CID).Channel(SelectedChannel).TagID
                Case 1 : AxisY3DChannel = Folder(FID).File(CID).Channel(SelectedChannel).TagID
                Case 2 : AxisZ3DChannel = Folder(FID).File(CID).Channel(SelectedChannel).TagID
            End Select
        End If

    End Sub

    ''' <summary>
    ''' This toggle and the three below it flip their own check mark and copy the new state into the
    ''' matching shared flag that the drawing code reads.
    ''' </summary>
    Private Sub mnuActiveSlice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuActiveSlice.Click
        mnuActiveSlice.Checked = Not mnuActiveSlice.Checked
        ActiveSlice = mnuActiveSlice.Checked
    End Sub

    Private Sub mnuGridLines_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGridLines.Click
        mnuGridLines.Checked = Not mnuGridLines.Checked
        GridLines = mnuGridLines.Checked
    End Sub

    Private Sub mnuPaintGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPaintGrid.Click
        mnuPaintGrid.Checked = Not mnuPaintGrid.Checked
        PaintGrid = mnuPaintGrid.Checked
    End Sub

    Private Sub mnu3DConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu3DConnect.Click
        mnu3DConnect.Checked = Not mnu3DConnect.Checked
        Connected3D = mnu3DConnect.Checked
    End Sub

    Private Sub mnuGraphClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGraphClose.Click
        CloseSelectedGraph()
    End Sub

    ''' <summary>
    ''' Closes every graph tab whose caption differs from the selected tab's. Index advances only
    ''' past a tab that is kept, because removing a tab shifts the next one into the same position.
    ''' Example: with tabs A, B, C and B selected, A is removed (B moves to 0), Index steps to 1, C
    ''' is removed, and the loop stops at one tab.
    ''' </summary>
    Private Sub mnuGraphCloseAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGraphCloseAll.Click

        On Error GoTo ErrorHandler

        Dim Index As Short
        Dim Title As String

        Title = tabGraphs.TabPages(tabGraphs.SelectedIndex).Text

        Index = 0
        Do While tabGraphs.TabCount > 1
            If Title <> tabGraphs.TabPages(Index).Text Then
                tabGraphs.TabPages.Remove(tabGraphs.TabPages(Index))
            Else
                Index = Index + 1
            End If
        Loop

        Exit Sub

ErrorHandler:

    End Sub

    ''' <summary>
    ''' Arrow keys move the cursor time by one sample period, CLng(1 / Frequency) of the current
    ''' channel. Alt multiplies the step by 10 and Shift by 100. Alt is tested first, so it wins
    ''' when both are held. Example: Frequency 0.01 gives a step of 100, 1000 with Alt and 10000
    ''' with Shift.
    ''' </summary>
    Private Sub tabGraphs_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tabGraphs.KeyDown

        Dim NewX As Integer
        Dim Distance As Integer
        Dim Increment As Long
        Dim BumpSize As Long
        Dim Y As Integer

        Y = Cursor.Position.Y

        Increment = CLng(1 / Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).Frequency)

        BumpSize = 100

        'Bump up the horizontal movement if shift or alt is pressed

        If e.Alt Then
            Increment = Increment * 10
        ElseIf e.Shift Then
            Increment = Increment * 100
        End If

        Select Case e.KeyCode

            Case Keys.Left

                'Left arrow key pressed
                'Move the crosshair to the left and update the image window

                If Folder(FID).File(CID).CurrentTime - Increment > Folder(FID).File(CID).StartTime Then

                    Folder(FID).File(CID).CurrentTime = Folder(FID).File(CID).CurrentTime - Increment

                    If CurrentPlot = 0 Then
                        ' Maps time onto the picture width, leaving a 50-pixel margin on each
                        ' side. Example: width 1050, start 0, end 10000 and current 2500 give 50 +
                        ' 2500 * 950 / 10000 = 287.5, which becomes 288 when stored in the Integer
                        ' NewX.
                        NewX = 50 + (Folder(FID).File(CID).CurrentTime - Folder(FID).File(CID).StartTime) * (picGraph.Width - 50 - 50) / (Folder(FID).File(CID).EndTime - Folder(FID).File(CID).StartTime)
                    ElseIf CurrentPlot = 1 Then
                        ' Distance plots map the distance at the current time instead, using the
                        ' file's StartDistance to EndDistance range.
                        Distance = GetCurrentDistance(CID, Folder(FID).File(CID).CurrentTime)
                        NewX = 50 + (Distance - Folder(FID).File(CID).StartDistance) * (picGraph.Width - 50 - 50) / (Folder(FID).File(CID).EndDistance - Folder(FID).File(CID).StartDistance)
                    Else
                    End If

                    ' NewX starts at 0 on each call, so for any other CurrentPlot value only this
                    ' offset remains. The result is the splitter position plus 3 pixels, applied
                    ' to Cursor.Position, which works in screen coordinates. The vertical position
                    ' is the one read at entry.
                    NewX = NewX + SplitMain.SplitterDistance + 3

                    Cursor.Position = New Point(NewX, Y)

                End If


            Case Keys.Right

                ' Mirror of the left-arrow case: the move is allowed only while the new time stays
                ' strictly before EndTime.
                If Folder(FID).File(CID).CurrentTime + Increment < Folder(FID).File(CID).EndTime Then

                    Folder(FID).File(CID).CurrentTime = Folder(FID).File(CID).CurrentTime + Increment

                    If CurrentPlot = 0 Then
                        NewX = 50 + (Folder(FID).File(CID).CurrentTime - Folder(FID).File(CID).StartTime) * (picGraph.Width - 50 - 50) / (Folder(FID).File(CID).EndTime - Folder(FID).File(CID).StartTime)
                    ElseIf CurrentPlot = 1 Then
                        Distance = GetCurrentDistance(CID, Folder(FID).File(CID).CurrentTime)
                        NewX = 50 + (Distance - Folder(FID).File(CID).StartDistance) * (picGraph.Width - 50 - 50) / (Folder(FID).File(CID).EndDistance - Folder(FID).File(CID).StartDistance)
                    Else
                    End If

                    NewX = NewX + SplitMain.SplitterDistance + 3

                    Cursor.Position = New Point(NewX, Y)

                End If

            ' U, L, R and W act only with Control held. Without it they are still marked handled
            ' and do nothing.
            Case Keys.U

                'Undo time changes

                If e.Control Then
                    UndoLastTimes()
                End If

            Case Keys.L

                'Shift plot left

                If e.Control Then
                    ScrollLeft()
                End If

            Case Keys.R

                'Shift plot right

                If e.Control Then
                    ScrollRight()
                End If

            Case Keys.W

                'All the way left

                If e.Control Then
                    SetEntireOuting()
                End If


            ' Comma and period bump the start time by 100 with or without modifiers, while the
            ' Bump menu items use 50.
            Case Keys.Oemcomma

                'Bump the start time left

                BumpLeft(BumpSize)

            Case Keys.OemPeriod

                'Bump the start time right

                BumpRight(BumpSize)

            ' These keys are listed so they fall into an empty case, which leaves them with no
            ' action.
            Case Keys.Up
            Case Keys.Down
            Case Keys.Tab
            Case Keys.Enter
            Case Keys.Escape

        End Select

        ' Every key, listed or not, is marked handled, so the tab control never applies its own
        ' key handling.
        e.Handled = True

    End Sub

    Private Sub mnuTrackEditBands_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTrackEditBands.Click

        ' The track report is rebuilt only when the band editor closes with OK.
        If frmEditBands.ShowDialog() = Windows.Forms.DialogResult.OK Then
            DoTrackReport()
        End If

    End Sub

    Private Sub mnuCheckForUpdates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCheckForUpdates.Click
        CheckForUpdates()
    End Sub

    ''' <summary>
    ''' Copy is enabled only while at least one message is selected.
    ''' </summary>
    Private Sub Messages_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Messages.Opening

        If lstMessages.SelectedItems.Count > 0 Then
            mnuCopyMessage.Enabled = True
        Else
            mnuCopyMessage.Enabled = False
        End If

    End Sub

    Private Sub mnuClearMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClearMessage.Click

        lstMessages.Items.Clear()

    End Sub

    Private Sub mnuSelectMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectMessage.Click

        Dim I As Integer

        'Select all items in list box

        For I = 0 To lstMessages.Items.Count - 1
            lstMessages.SetSelected(I, True)
        Next I

    End Sub

    ''' <summary>
    ''' Each selected message is followed by a line feed, including the last one. The text goes to
    ''' the clipboard and every item is then deselected.
    ''' </summary>
    Private Sub mnuCopyMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopyMessage.Click

        Dim I As Integer
        Dim Text As String

        'Copy selected messages to clipboard and clear the selection.

        Text = ""

        For Each item As Object In lstMessages.SelectedItems
            Text = Text & CStr(item.ToString) & vbLf
        Next

        Clipboard.SetText(Text)

        For I = 0 To lstMessages.Items.Count - 1
            lstMessages.SetSelected(I, False)
        Next I


    End Sub

    Private Sub mnuHelpMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpMessage.Click

        HtmlHelp(Me.Handle.ToInt32, HelpFileName, 2, 0)

    End Sub

    ''' <summary>
    ''' Check marks are refreshed from the shared flags each time the menu opens, so they stay
    ''' correct even when the flags change elsewhere.
    ''' </summary>
    Private Sub mnuXYPlot_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mnuXYPlot.Opening

        mnuXYCurveFit.Checked = XYCurveFit
        mnuXYLineFit.Checked = XYLineFit

        mnuXYCurveFit.Text = "y = ax" & Chr(178) & " + bx + c"

        mnuXYConnect.Checked = XYConnected

    End Sub

    Private Sub mnuHistoAxis_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mnuHistoAxis.Opening
        mnuHistoTime.Checked = HistoTimeScale
    End Sub

    ''' <summary>
    ''' Runs only when slot 0 of folder 0 has no file loaded. After an alert it loads the sample
    ''' file into that slot and opens a time plot showing channels 25 to 27 on lap 2. That step
    ''' assumes the sample contains at least three laps and 28 channels.
    ''' </summary>
    Sub LoadSampleData()

        Dim Name As String

        If Folder(0).File(0).FileLoaded = False Then

            Alert.Caption = "Load Outing"
            Alert.Label = "No outings are currently loaded: The application will open the sample data"

            frmAlert.ShowDialog()

            'Select the sample outing and load it

            DataDirectory = "C:\Power to Win 9.0\Sample"
            ' DataDirectory is shared and still points at the sample folder when this sub ends.
            Name = DataDirectory & "\sample.dat"

            ' The current-outing indices are reset to 0 before the load, so everything after it
            ' works on the slot that receives the sample.
            FID = 0 : CID = 0

            If LoadDataFile(Name) = True Then
                ' The folder tab shows only the first 10 characters of the description, while the
                ' tooltip shows the whole description with trailing spaces trimmed.
                tabFolder.TabPages(0).Text = Microsoft.VisualBasic.Left(Folder(0).Description, 10)
                tabFolder.TabPages(0).ToolTipText = RTrim(Folder(0).Description)

                Folder(0).File(0).LapData(2).Loaded = True
                Folder(0).File(0).LapData(2).Channel(25).Displayed = True
                Folder(0).File(0).LapData(2).Channel(26).Displayed = True
                Folder(0).File(0).LapData(2).Channel(27).Displayed = True

                Folder(0).CurrentID = 0
                Folder(0).File(0).CurrentLap = 2
                Folder(0).CurrentChannel = 25

                OpenSelectedGraph("Time Plot")

                LoadTreeData()

            End If
        End If

    End Sub

    ''' <summary>
    ''' After confirmation, this collapses the current outing to a single lap, keeps which channels
    ''' were displayed, and rewrites only the logger header at the start of the data file. The file
    ''' stays open while GetLapDistances uses FNo and is closed only at the end.
    ''' </summary>
    Public Sub DeleteAllBeacons()

        Dim FNo As Integer

        If MsgBox("OK to permanently delete all beacons ? ", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete Beacons") = MsgBoxResult.No Then
            Exit Sub
        End If

        'LoggerHeader points to the current outing

        FNo = FreeFile()
        FileOpen(FNo, Folder(FID).File(CID).DataFileName, OpenMode.Binary)

        ' VB file positions start at 1, so this reads the header from the very start of the file.
        Seek(FNo, 1)
        FileGet(FNo, LoggerHeader)

        Dim I As Integer
        ' The array bound is inclusive, so Switches has TotalChannels + 1 entries. The copy-back
        ' loop's UBound - 1 limit restores exactly TotalChannels flags.
        Dim Switches(Folder(FID).File(CID).TotalChannels) As Boolean
        Dim Temp(0) As Integer

        'Save a list of displayed channels, clear all
        'records, replace with the list of displayed channels

        For I = 0 To Folder(FID).File(CID).TotalChannels - 1
            Switches(I) = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(I).Displayed
        Next I

        ' Creates two lap records, 0 and 1. Only lap 0 gets a channel array, and lap 1 holds just
        ' the end time set below.
        Folder(FID).File(CID).LapData = New LapRecord(1) {}
        Folder(FID).File(CID).LapData(0).Channel = New DataRecord(Folder(FID).File(CID).TotalChannels) {}

        Folder(FID).File(CID).LapCount = 1
        Folder(FID).File(CID).FastestLap = 0
        Folder(FID).File(CID).CurrentLap = 0

        GetLapDistances(CID, FNo)
        LoadChannelColors()

        For I = 0 To UBound(Switches) - 1
            Folder(FID).File(CID).LapData(0).Channel(I).Displayed = Switches(I)
        Next

        Folder(FID).File(CID).LapData(0).Loaded = True
        Folder(FID).File(CID).LapData(0).LapTimes = 0                           'Offset in forced down-sample..
        ' Example: Timer32Bit 120000 puts the end of the single lap at 119500, both in memory and
        ' in the header written back.
        Folder(FID).File(CID).LapData(1).LapTimes = LoggerHeader.Timer32Bit - 500   'End of final lap

        LoggerHeader.LapCount = 1
        LoggerHeader.LapTimes(0) = LoggerHeader.Timer32Bit - 500


        ' Persist the changes back to the data file


        Seek(FNo, 1)
        FilePut(FNo, LoggerHeader)

        ' FileClose takes a list of file numbers, so this array closes just FNo.
        Temp(0) = FNo
        FileClose(Temp)

    End Sub

    ''' <summary>
    ''' frmChlGroups returns a name in ReturnString, which is empty on cancel, and a target in
    ''' ReturnIndex, which is -1 for a new group or else the index of an existing one. The group's
    ''' members are the channels displayed on the current lap.
    ''' </summary>
    Private Sub mnuSaveNewGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveNewGroup.Click

        Dim I As Integer
        Dim Count As Integer
        Dim CurrentLap As Integer
        Dim TotalChannels As Integer
        Dim Index As Integer

        frmChlGroups.ShowDialog()

        If ReturnString = "" Then Exit Sub

        CurrentLap = Folder(FID).File(CID).CurrentLap

        Count = 0
        For I = 0 To Folder(FID).File(CID).TotalChannels - 1
            If Folder(FID).File(CID).LapData(CurrentLap).Channel(I).Displayed = True Then Count = Count + 1
        Next I

        ' A new group needs at least two displayed channels.
        If ReturnIndex = -1 And Count <= 1 Then Exit Sub

        'Add a new group or update an existing group

        If ReturnIndex = -1 Then

            ' A new group goes at slot NumberGroups, and the array is grown to NumberGroups + 2
            ' elements. Example: three groups (0 to 2) give Index 3, Groups resized to 0 to 4, and
            ' NumberGroups 4.
            Index = NumberGroups

            ReDim Preserve Groups(Index + 1)

            NumberGroups = NumberGroups + 1

        Else

            Index = ReturnIndex

        End If

        ' The label is changed in memory even when Count is 1 or less. In that case the block
        ' below is skipped, so nothing is written to the groups file.
        Groups(Index).Label = ReturnString

        'Save the list of displayed channels

        If Count > 1 Then

            ' The channel list is resized to exactly Count entries and filled with tag IDs in file
            ' channel order. The groups are then saved and read back from disk.
            ReDim Preserve Groups(Index).Channel(Count - 1)
            TotalChannels = 0

            For I = 0 To Folder(FID).File(CID).TotalChannels - 1
                If Folder(FID).File(CID).LapData(CurrentLap).Channel(I).Displayed = True Then
                    Groups(Index).Channel(TotalChannels) = Folder(FID).File(CID).Channel(I).TagID
                    TotalChannels = TotalChannels + 1
                End If
            Next I

            'Save channel groups file

            SaveChannelGroups()

            'Reload channel groups

            ReadChannelGroups()

        End If

    End Sub

    Private Sub mnuBumpLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBumpLeft.Click
        BumpLeft(50)
    End Sub

    Private Sub mnuBumpRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBumpRight.Click
        BumpRight(50)
    End Sub

    Private Sub mnuLicenseStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLicenseStatus.Click
        LicenseStatus.ShowDialog()
    End Sub

    Private Sub mnuPurchaseProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPurchaseProduct.Click
        PurchaseLicense()
    End Sub

    Private Sub mnuHelp_DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelp.DropDownOpening

        ' Update checks are unavailable in evaluation mode.
        If m_IsEvaluation = True Then
            mnuCheckForUpdates.Enabled = False
        Else
            mnuCheckForUpdates.Enabled = True
        End If

    End Sub

    Private Sub ToolStripButton23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton23.Click
        ' Toggles auto-scaling for the current channel only, then redraws every open window so the
        ' change shows.
        Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).AutoScale = Not Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).AutoScale
        RedrawOpenWindows()
    End Sub

    Private Sub mnuOuting_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mnuOuting.Opening

        If Folder(FID).File(CID).OutingHidden = True Then
            mnuOutingHidden.Checked = True
        Else
            mnuOutingHidden.Checked = False
        End If

        ' A value of -1 means no colour has been set for this outing. The lap menu below uses the
        ' same rule for LapColor.
        If OutingColorSet(CID) = -1 Then
            mnuOutingColor.Checked = False
        Else
            mnuOutingColor.Checked = True
        End If

    End Sub

    Private Sub mnuLap_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mnuLap.Opening

        Dim Lap As Integer

        Lap = Folder(FID).File(CID).CurrentLap

        If Folder(FID).File(CID).LapData(Lap).LapColor = -1 Then
            mnuSetLapColor.Checked = False
        Else
            mnuSetLapColor.Checked = True
        End If

    End Sub

    Private Sub mnuGoogleRemote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGoogleRemote.Click, ToolStripButton26.Click

        Dim Address As String

        Address = "https://remotedesktop.google.com/access/"

        ' The remote-access page opens in the default browser only if a ping to a public host
        ' succeeds.
        If My.Computer.Network.Ping("www.google.com") Then
            System.Diagnostics.Process.Start(Address)
        Else
            MsgBox("You are currently not connected to the Internet", MsgBoxStyle.Information, "Internet")
        End If

    End Sub

    ''' <summary>
    ''' No Handles clause binds this sub to an event here. If a process of that name is already
    ''' running it stops there. Otherwise it tries the two install paths in order and offers a
    ''' download only when neither exists. Exceptions from Process.Start end in a single error
    ''' message.
    ''' </summary>
    Private Sub mnuTeamviewer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim Address, Path1, Path2 As String
        Dim List As System.Diagnostics.Process()
        Dim Found As Boolean = False

        Address = "http://download.teamviewer.com/download/TeamViewer_Setup_en-jip.exe"
        Path1 = "C:\Program Files (x86)\TeamViewer\teamviewer.exe"
        Path2 = "C:\Program Files\TeamViewer\teamviewer.exe"

        'Search for a running TeamViewer process

        List = Process.GetProcessesByName("teamviewer")

        If List.Length > 0 Then
            MsgBox("An instance of TeamViewer is already running on this computer.", MsgBoxStyle.Information, "TeamViewer")
            Exit Sub
        End If

        Try
            If My.Computer.FileSystem.FileExists(Path1) Then
                System.Diagnostics.Process.Start(Path1)
            ElseIf My.Computer.FileSystem.FileExists(Path2) Then
                System.Diagnostics.Process.Start(Path2)
            Else
                ' OkOnly has the value zero, so combining it with YesNo still shows a Yes/No box.
                If MsgBox("Unable to locate or start TeamViewer. Do you want to download and install this application now ?", MsgBoxStyle.YesNo Or MsgBoxStyle.OkOnly, "Teamviewer") = MsgBoxResult.Yes Then
                    System.Diagnostics.Process.Start(Address)
                End If
            End If
        Catch ex As Exception
            MsgBox("There was a problem starting this application.", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "Teamviewer")
        End Try

    End Sub

    Private Sub ExportToServer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToServer.Click

        ' The upload is attempted only when the current slot holds a loaded file.
        If Folder(FID).File(CID).FileLoaded = True Then

            Callbacks.UploadToCloud(Folder(FID).File(CID).DataFileName)

        End If

    End Sub

    Private Sub mnuCANCalibration_Click(sender As Object, e As EventArgs) Handles mnuCANCalibration.Click

        OpenCANEditWindow()

    End Sub

    Private Sub mnuDiagnostics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDiagnostics.Click
        frmDiagnostics.ShowDialog()
    End Sub

    Private Sub tvwAvailable_ItemDrag(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles tvwAvailable.ItemDrag

        ' Nodes tagged -1 cannot be dragged. A left-button drag offers Move and a right-button
        ' drag offers Copy, so a drop target can tell the two apart by the effect.
        If e.Item.tag <> -1 Then
            If e.Button = MouseButtons.Left Then
                DoDragDrop(e.Item, DragDropEffects.Move)
            ElseIf e.Button = MouseButtons.Right Then
                DoDragDrop(e.Item, DragDropEffects.Copy)
            End If
        End If

    End Sub

    Private Sub tvwAvailable_NodeMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles tvwAvailable.NodeMouseClick
        ' Remembers the tag of the node clicked last, for use by other handlers.
        ChannelTag = e.Node.Tag
    End Sub

    ''' <summary>
    ''' Returns the colour chosen in the dialog, or OldColor unchanged when the dialog is cancelled.
    ''' OldColor is not modified even though it is passed ByRef.
    ''' </summary>
    Public Function GetPaletteColor(ByRef OldColor As System.Drawing.Color) As System.Drawing.Color
        If CMDialog1Color.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            GetPaletteColor = CMDialog1Color.Color
        Else
            GetPaletteColor = OldColor
        End If
    End Function

End Class
