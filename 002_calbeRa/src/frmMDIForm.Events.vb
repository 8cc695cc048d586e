Option Strict Off
Option Explicit On

''' <summary>
''' The main window's menu items, toolbar buttons, tabs and tree, joined to the methods that do
''' their work. Items that do the same share one handler.
''' </summary>
Partial Friend Class frmMDIForm
    Inherits System.Windows.Forms.Form

    ' Auto update (Timer1): the newest data file time seen in DataDirectory, and the current
    ' outing's file and length at the last tick.
    Private NewestData As Date
    Private TelemFile As String
    Private TelemLength As Long

#Region "Outings, folders, laps and channels"
    Private Sub mnuAddOutings_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAddOutings.Click, mnuAddOuting.Click, mnuAddOut.Click
        AddAnotherOuting()
    End Sub

    Private Sub mnuReplaceOutings_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuReplaceOutings.Click, mnuReplaceOuting.Click, mnuReplaceOut.Click, ToolStripButton2.Click
        ReplaceCurrentOuting()
    End Sub

    Private Sub mnuReplaceAllOutings_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuReplaceAllOutings.Click
        ReplaceAllOutings()
    End Sub

    Private Sub mnuAddGlobalOuting_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAddGlobalOuting.Click
        AddGlobalOuting()
    End Sub

    Private Sub mnuReplaceGlobalOuting_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuReplaceGlobalOuting.Click
        ReplaceGlobalOuting()
    End Sub

    Private Sub mnuDeleteOuting_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDeleteOuting.Click, mnuDeleteCurrentOut.Click
        DeleteCurrentOuting(CID)
    End Sub

    Private Sub mnuOutingColor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOutingColor.Click
        ChangeOutingColor()
    End Sub

    Private Sub mnuUndoOutingColor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuUndoOutingColor.Click
        UndoOutingColor()
    End Sub

    ''' <summary>
    ''' A hidden outing stays loaded; the plots skip it and the tree shows it in grey.
    ''' </summary>
    Private Sub mnuOutingHidden_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOutingHidden.Click
        Folder(FID).File(CID).OutingHidden = Not Folder(FID).File(CID).OutingHidden
        LoadTreeData()
    End Sub

    Private Sub mnuOutingProperties_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOutingProperties.Click
        ReturnString = Folder(FID).File(CID).DataFileName
        ShowForOuting(frmProperties)
    End Sub

    Private Sub mnuEditOuting_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEditOuting.Click
        ' The outing's SessionInfo changes, and the tree shows it.
        ShowForOuting(frmOuting)
        LoadTreeData()
    End Sub

    Private Sub mnuAddNewFolder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAddNewFolder.Click, mnuAddFolder.Click, mnuAddFolders.Click, ToolStripButton1.Click
        AddAnotherFolder()
    End Sub

    Private Sub mnuDeleteFolder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDeleteFolder.Click, mnuDeleteFolders.Click
        DeleteCurrentFolder()
        LoadTreeData()
    End Sub

    Private Sub mnuEditFolder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEditFolder.Click
        Dim Name As String = InputBox("Enter name for the folder", "Edit Folder", RTrim(Folder(FID).Description))
        ' InputBox gives "" on Cancel, which keeps the old name.
        If Name = "" Then Exit Sub
        Folder(FID).Description = RTrim(Name)
        tabFolder.TabPages.Item(FID).Text = Strings.Left(Folder(FID).Description, 10)
        tabFolder.TabPages.Item(FID).ToolTipText = Folder(FID).Description
        LoadTreeData()
    End Sub

    Private Sub mnuHideFolder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHideFolder.Click
        ' The left pane holds the folder's tree and its details.
        SplitMain.Panel1Collapsed = Not SplitMain.Panel1Collapsed
        mnuHideFolder.Checked = SplitMain.Panel1Collapsed
    End Sub

    Private Sub mnuAddLaps_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAddLaps.Click, mnuAddLap.Click
        AddAnotherLap()
    End Sub

    ''' <summary>
    ''' The toolbar buttons act on the selected tree node: on a lap or channel they replace, on the
    ''' datum they pick the datum lap, elsewhere they add.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton3.Click
        AddReplaceLap()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton4.Click
        AddReplaceChannel()
    End Sub

    Private Sub mnuReplaceCurrentLap_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuReplaceCurrentLap.Click, mnuReplaceLap.Click
        ReplaceCurrentLap()
    End Sub

    Private Sub mnuNextLap_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuNextLap.Click, mnuReplaceNextLap.Click, ToolStripButton25.Click
        ReplaceWithNextLap()
    End Sub

    Private Sub mnuPreviousLap_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPreviousLap.Click, mnuReplacePrevious.Click, ToolStripButton24.Click
        ReplaceWithPrevious()
    End Sub

    Private Sub mnuAddNextLap_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAddNextLap.Click
        AddNextLap()
    End Sub

    Private Sub mnuAddPreviousLap_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAddPreviousLap.Click
        AddPreviousLap()
    End Sub

    Private Sub mnuDeleteLap_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDeleteLap.Click, mnuDeleteCurrentLap.Click
        DeleteCurrentLap()
    End Sub

    Private Sub mnuSetLapColor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSetLapColor.Click
        ChangeLapColor()
    End Sub

    Private Sub mnuUndoLapColor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuUndoLapColor.Click
        UndoLapColor()
    End Sub

    Private Sub mnuHideLaps_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuHideLaps.Click
        ShowForOuting(frmLapHide)
    End Sub

    Private Sub mnuSelectDatum_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSelectDatum.Click
        AddReplaceDatum()
    End Sub

    Private Sub mnuSelectDatumLap_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSelectDatumLap.Click, mnuDatumLap.Click
        ReplaceDatumLap()
    End Sub

    Private Sub mnuKillDatum_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuKillDatum.Click
        DeleteDatum()
    End Sub

    Private Sub mnuAddChannels_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAddChannels.Click, mnuAddChannel.Click
        AddAnotherChannel("Add Channel(s) to Lap")
    End Sub

    Private Sub mnuReplaceCurrent_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuReplaceCurrent.Click, mnuReplaceChannel.Click
        ReplaceCurrentChannel()
    End Sub

    Private Sub mnuAddGlobalCh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAddGlobalCh.Click, mnuAddGlobal.Click
        AddGlobalChannels()
    End Sub

    Private Sub mnuReplaceAllCh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuReplaceAllCh.Click, mnuReplaceAllChannels.Click
        ReplaceAllChannels()
    End Sub

    Private Sub mnuReplaceGlobalCh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuReplaceGlobalCh.Click, mnuReplaceGlobal.Click
        ReplaceGlobalChannel()
    End Sub

    Private Sub mnuDeleteGlobalCh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDeleteGlobalCh.Click, mnuDeleteGlobal.Click
        DeleteGlobalChannel()
    End Sub

    Private Sub mnuDeleteCurrent_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDeleteCurrent.Click, mnuDeleteChannel.Click, mnuAxisDelete.Click, mnuHistoDelete.Click
        DeleteCurrentChannel()
    End Sub

    Private Sub mnuChannelScalings_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuChannelScalings.Click, mnuScalings.Click, mnuAxisScale.Click, picGraph.DoubleClick
        GraphScalings()
    End Sub

    Private Sub mnuChannelParameters_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuChannelParameters.Click, mnuParameters.Click, mnuAxisParameters.Click
        GraphParameters()
    End Sub

    Private Sub mnuEvents_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEvents.Click, mnuAxisEvents.Click
        GraphEvents()
    End Sub

    Private Sub mnuChlData_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuChlData.Click, ToolStripButton14.Click
        SelectedChannel = Folder(FID).CurrentChannel
        ShowForOuting(frmChlData)
    End Sub

    ''' <summary>
    ''' Puts every outing's channels back to their definitions in CHANNEL.DSC, undoing the scalings
    ''' set since the outings were loaded.
    ''' </summary>
    Private Sub mnuRemoveScalings_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRemoveScalings.Click
        Dim i, ch As Short
        For i = 0 To 15
            If Folder(FID).File(i).FileLoaded Then
                For ch = 0 To Folder(FID).File(i).TotalChannels - 1
                    LoadChannelData(i, ch, Folder(FID).File(i).Channel(ch).RecordNumber)
                Next ch
            End If
        Next i
        ResetCalibrationFlags()
        LoadTreeData()
    End Sub
#End Region

#Region "Available channels (tvwAvailable, ChannelTag is the channel index)"
    Private Sub mnuAddToAvail_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAddToAvail.Click
        Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(Val(ChannelTag)).Displayed = True
        Folder(FID).CurrentChannel = Val(ChannelTag)
        LoadTreeData()
    End Sub

    Private Sub mnuReplaceCurrentAvail_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuReplaceCurrentAvail.Click
        Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(Folder(FID).CurrentChannel).Displayed = False
        mnuAddToAvail_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Shows the channel on every loaded lap of every outing in the folder, matched by TagID.
    ''' </summary>
    Private Sub mnuAddGlobalAvail_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAddGlobalAvail.Click
        Dim i, j, ch As Short
        Dim TagID As String = Folder(FID).File(CID).Channel(Val(ChannelTag)).TagID
        For i = 0 To 15
            If Folder(FID).File(i).FileLoaded Then
                ch = FindChannelIndex(FID, i, TagID)
                For j = 0 To Folder(FID).File(i).LapCount - 1
                    If ch <> -1 AndAlso Folder(FID).File(i).LapData(j).Loaded Then Folder(FID).File(i).LapData(j).Channel(ch).Displayed = True
                Next j
            End If
        Next i
        Folder(FID).CurrentChannel = Val(ChannelTag)
        LoadTreeData()
    End Sub

    Private Sub ScalingsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ScalingsToolStripMenuItem.Click
        Dim Current As Short = Folder(FID).CurrentChannel
        Folder(FID).CurrentChannel = Val(ChannelTag)
        GraphScalings()
        Folder(FID).CurrentChannel = Current
    End Sub
#End Region

#Region "Tree and tabs"
    ''' <summary>
    ''' A node's tag is "000" for the folder, "000:D" for the datum, then one ":nnn" per level
    ''' for outing, lap and channel (see LoadTreeData). Selecting a node makes its outing, lap and
    ''' channel current; DataFolder keeps the tag's length and the tag for its add/replace actions.
    ''' </summary>
    Private Sub SelectNode(ByVal Node As TreeNode)
        NodeTag = CStr(Node.Tag)
        tvwChannels.SelectedNode = Node
        If Len(NodeTag) >= 7 Then
            CID = Val(Mid(NodeTag, 5, 3))
            Folder(FID).CurrentID = CID
            If Len(NodeTag) >= 11 Then Folder(FID).File(CID).CurrentLap = Val(Mid(NodeTag, 9, 3))
            If Len(NodeTag) = 15 Then Folder(FID).CurrentChannel = Val(Mid(NodeTag, 13, 3))
            ShowProperties()
            LoadAvailableChannels()
            RedrawOpenWindows()
        End If
        ' Set last: LoadAvailableChannels resets DataFolder's node tag.
        DataFolder.NodeTag = Len(NodeTag)
        DataFolder.NodeText = NodeTag
    End Sub

    Private Sub tvwChannels_NodeMouseClick(ByVal sender As Object, ByVal e As TreeNodeMouseClickEventArgs) Handles tvwChannels.NodeMouseClick
        SelectNode(e.Node)
    End Sub

    ''' <summary>
    ''' Enter makes the node that the arrow keys have moved to current, as a click does.
    ''' </summary>
    Private Sub tvwChannels_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tvwChannels.KeyDown
        If e.KeyCode = Keys.Enter AndAlso tvwChannels.SelectedNode IsNot Nothing Then SelectNode(tvwChannels.SelectedNode)
    End Sub

    ''' <summary>
    ''' The status bar names the node under the pointer, whose text the narrow pane may cut.
    ''' </summary>
    Private Sub tvwChannels_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles tvwChannels.MouseMove
        Dim Node As TreeNode = tvwChannels.GetNodeAt(e.X, e.Y)
        stbHelp2.Text = If(Node Is Nothing, "", Node.Text)
    End Sub

    ''' <summary>
    ''' Switching folders makes the folder's outing current, loads its track and rebuilds the tree.
    ''' Load and AddAnotherFolder set SelectedIndex to get this done.
    ''' </summary>
    Private Sub tabFolder_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tabFolder.SelectedIndexChanged
        If tabFolder.SelectedIndex < 0 Then Exit Sub
        FID = tabFolder.SelectedIndex
        CID = Folder(FID).CurrentID
        If Folder(FID).CurrentTrack <> "" Then LoadTrack()
        LoadTreeData()
    End Sub

    Private Sub tabGraphs_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tabGraphs.SelectedIndexChanged
        If tabGraphs.SelectedIndex >= 0 AndAlso OutingLoaded(FID) Then OpenSelectedTab()
    End Sub

    Private Sub tabDetails_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tabDetails.SelectedIndexChanged
        CurrentView = tabDetails.SelectedIndex
    End Sub
#End Region

#Region "Graphs, views and tools"
    Private Sub mnuSynchronizeOuting_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSynchronizeOuting.Click, ToolStripButton27.Click
        SyncStartTimes()
    End Sub

    Private Sub mnuMeasure_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuMeasure.Click, ToolStripButton15.Click
        OpenMeasureWindow()
    End Sub

    Private Sub mnuShowTrack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuShowTrack.Click, TrackWindowToolStripMenuItem.Click, ToolStripButton7.Click
        OpenTrackWindow()
    End Sub

    Private Sub mnuLogBook_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuLogBook.Click, LogBookToolStripMenuItem.Click
        ShowForOuting(frmLogbook)
    End Sub

    Private Sub mnuRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuRefresh.Click
        LoadTreeData()
    End Sub

    Private Sub mnuTrackClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuTrackClose.Click
        CloseSelectedGraph()
    End Sub

    Private Sub mnuTrackBands_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuTrackBands.Click
        DoBanding = Not DoBanding
        mnuTrackBands.Checked = DoBanding
        DoTrackReport()
    End Sub

    ''' <summary>
    ''' The View menu and the View Graph button tick the graphs that are open; the track window
    ''' needs a current track.
    ''' </summary>
    Private Sub mnuView_DropDownOpening(ByVal sender As Object, ByVal e As EventArgs) Handles mnuView.DropDownOpening, ToolStripSplitButton1.DropDownOpening
        Dim i As Short
        Dim Items() As ToolStripMenuItem = {mnuGraph, mnuDistance, mnuFrequencyPlot, mnuXYPlots, mnuHistogram, mnuNumericData, TimePlotToolStripMenuItem, DistanceToolStripMenuItem, FrequencyToolStripMenuItem, XYPlotToolStripMenuItem, HistogramToolStripMenuItem, NumericToolStripMenuItem}
        Dim Graphs() As String = {"Time Plot", "Distance Plot", "Frequency Plot", "XY Plot", "Histogram", "Numeric Plot"}
        For i = 0 To 11
            Items(i).Checked = False
            For Each Page As TabPage In tabGraphs.TabPages
                If CStr(Page.Tag) = Graphs(i Mod 6) Then Items(i).Checked = True
            Next
        Next i
        mnuShowTrack.Enabled = Folder(FID).CurrentTrack <> ""
        TrackWindowToolStripMenuItem.Enabled = mnuShowTrack.Enabled
        mnuEntireOuting.Checked = EntireOuting
        mnuMeasure.Checked = MeasureCursor
        mnuEventMarkers.Checked = EventMarkers
    End Sub

    ''' <summary>
    ''' Outside road-race format Insert Beacon sets the run start instead; converted files cannot
    ''' be zeroed.
    ''' </summary>
    Private Sub mnuZoomTools_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mnuZoomTools.Opening
        mnuUndoLast.Enabled = Folder(FID).UndoTimeIndex <> 0
        mnuInsertBeacon.Text = If(RoadRaceFormat, "&Insert Beacon", "Set &Start Time")
        mnuZeroChannels.Enabled = Folder(FID).File(CID).SerialNumber <> 9999
    End Sub

    Private Sub mnuZeroShocks_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuZeroShocks.Click
        With Folder(FID).File(CID)
            ZeroAtCursor("Zero Shocks", .LFShockChannel, .RFShockChannel, .LRShockChannel, .RRShockChannel)
        End With
    End Sub

    Private Sub mnuZeroGSensors_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuZeroGSensors.Click
        With Folder(FID).File(CID)
            ZeroAtCursor("Zero G Sensors", .LateralGChannel, .LongGChannel)
        End With
    End Sub

    ''' <summary>
    ''' Gives each channel the offset that makes it read 0 at the cursor, in memory and in its
    ''' calibration record in the data file, as the Zero Channels dialog does.
    ''' </summary>
    Private Sub ZeroAtCursor(ByVal Title As String, ByVal ParamArray Channels() As Short)
        Dim FNum As Short
        Dim srec As CalibrationRecord
        On Error GoTo ZeroErr
        If Not OutingLoaded(FID) Or Folder(FID).File(CID).SerialNumber = 9999 Then Exit Sub
        If MsgBox("Zero channels at : " & LTrim(FormatTime(Folder(FID).File(CID).CurrentTime)), MsgBoxStyle.YesNo + MsgBoxStyle.Question, Title) = MsgBoxResult.No Then Exit Sub
        For Each ch As Short In Channels
            ' Only logger channels 0 to 63 have a calibration record.
            If ch >= 0 AndAlso ch < Folder(FID).File(CID).StandardChannels AndAlso Folder(FID).File(CID).Channel(ch).ChannelID <= 63 Then
                ' Calibrated before the file is opened here, as it reads the samples from it.
                CalibrateChannel(CID, Folder(FID).File(CID).CurrentLap, ch)
                With Folder(FID).File(CID)
                    .Channel(ch).Offset = .Channel(ch).Offset - .LapData(.CurrentLap).Channel(ch).CalData(CInt(.CurrentTime * .Channel(ch).Frequency))
                    FNum = FreeFile()
                    FileOpen(FNum, .DataFileName, OpenMode.Binary)
                    FilePut(FNum, .Channel(ch).Offset, 8193 + .Channel(ch).ChannelID * Len(srec) + 2)
                    FileClose(FNum)
                End With
            End If
        Next
        ResetCurrentIDFlags()
        RedrawOpenWindows()
        Exit Sub
ZeroErr:
        If FNum <> 0 Then FileClose(FNum)
        MsgBox("Error updating channel offsets", MsgBoxStyle.Exclamation, Title)
    End Sub

    ''' <summary>
    ''' Live display of the wire-frame model: each tick moves the cursor on by LiveTimeInterval ms
    ''' (100, 50 or 25 for full, half or quarter speed) until the end of the window.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer2.Tick
        With Folder(FID).File(CID)
            .CurrentTime = .CurrentTime + LiveTimeInterval
            If .CurrentTime >= .EndTime Or Not ChassisVisible Then
                Timer2.Enabled = False
                Exit Sub
            End If
            If CurrentPlot = 0 Then MxPos = 50 + (.CurrentTime - .StartTime) * (picGraph.Width - 100) / (.EndTime - .StartTime)
        End With
        MoveCursor()
    End Sub

    ''' <summary>
    ''' Auto update, while the main window is the active one. On New Data: a data file written in
    ''' DataDirectory since the last look replaces the current outing. On Telemetry Data: the
    ''' current outing is reloaded when its file has grown. The first look only takes the state.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        Dim Name As String
        Dim NewFile As String = ""
        Dim Latest As Date = NewestData
        Dim FNum As Short
        Dim Length As Long
        On Error GoTo TickErr
        If Form.ActiveForm IsNot Me Or Not OutingLoaded(FID) Then Exit Sub
        Name = Dir(DataDirectory & "\*.DAT")
        Do While Name <> ""
            ' File.GetLastWriteTime, unlike FileDateTime, also reads the fixed C:\ paths under Mono.
            If IO.File.GetLastWriteTime(DataDirectory & "\" & Name) > Latest Then
                Latest = IO.File.GetLastWriteTime(DataDirectory & "\" & Name)
                NewFile = DataDirectory & "\" & Name
            End If
            Name = Dir()
        Loop
        If Not UpdateOnNewData Or NewestData = Nothing Or Not OutingNotLoaded(NewFile) Then NewFile = ""
        NewestData = Latest
        Name = Folder(FID).File(CID).DataFileName
        FNum = FreeFile()
        FileOpen(FNum, Name, OpenMode.Binary, OpenAccess.Read)
        Length = LOF(FNum)
        FileClose(FNum)
        If UpdateOnTelemData And NewFile = "" And Name = TelemFile And Length > TelemLength Then NewFile = Name
        TelemFile = Name
        TelemLength = Length
        If NewFile <> "" Then
            LoadNewOuting(NewFile)
            LoadTreeData()
        End If
        Exit Sub
TickErr:
        If FNum <> 0 Then FileClose(FNum)
    End Sub
#End Region

#Region "Calibration, math, track, exports and reports"
    Private Sub mnuCalEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCalEdit.Click, ToolStripButton16.Click
        OpenCalEditWindow()
    End Sub

    Private Sub mnuOldZeroChannels_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOldZeroChannels.Click
        OpenZeroChannels()
    End Sub

    Private Sub mnuDefineMath_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDefineMath.Click, ToolStripButton18.Click
        OpenEditMathWindow()
    End Sub

    Private Sub mnuDefineConst_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDefineConst.Click, ToolStripButton19.Click
        OpenEditConstantWindow()
    End Sub

    Private Sub mnuCurrentTrack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuCurrentTrack.Click
        CMDialog1Open.InitialDirectory = TrackDirectory
        CMDialog1Open.FileName = ""
        CMDialog1Open.Title = "Set Current Track"
        CMDialog1Open.Filter = "Track Map (*.MAP)|*.MAP"
        If CMDialog1Open.ShowDialog() <> DialogResult.OK Then Exit Sub
        Folder(FID).CurrentTrack = CMDialog1Open.FileName
        ' LoadTrack clears CurrentTrack when the map cannot be read.
        LoadTrack()
        ResetLapCorrections()
        LoadTreeData()
        If Folder(FID).CurrentTrack <> "" Then OpenTrackWindow()
    End Sub

    Private Sub mnuUnloadTrack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuUnloadTrack.Click
        Folder(FID).CurrentTrack = ""
        frmViewTrack.Hide()
        ResetLapCorrections()
        LoadTreeData()
    End Sub

    Private Sub mnuNewMap_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuNewMap.Click
        ShowForOuting(frmTrackNew)
        LoadTreeData()
    End Sub

    Private Sub mnuTrackData_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuTrackData.Click
        EditTrackData()
    End Sub

    Private Sub mnuEditSplits_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEditSplits.Click
        frmTrackSplits.ShowDialog()
    End Sub

    Private Sub mnuQualifyMode_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuQualifyMode.Click
        ShowForOuting(frmQualifying)
    End Sub

    ''' <summary>
    ''' Menus of the Track menu that work on the current track or outing are enabled accordingly.
    ''' </summary>
    Private Sub mnuTrack_DropDownOpening(ByVal sender As Object, ByVal e As EventArgs) Handles mnuTrack.DropDownOpening
        mnuUnloadTrack.Enabled = Folder(FID).CurrentTrack <> ""
        mnuTrackData.Enabled = mnuUnloadTrack.Enabled
        mnuEditSplits.Enabled = mnuUnloadTrack.Enabled
        mnuNewMap.Enabled = OutingLoaded(FID)
        mnuEditBeacons.Enabled = mnuNewMap.Enabled
        mnuQualifyMode.Enabled = mnuNewMap.Enabled
    End Sub

    Private Sub mnuUserExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuUserExport.Click
        CMDialog1Save.OverwritePrompt = True
        CMDialog1Save.InitialDirectory = DataDirectory
        CMDialog1Save.FileName = ""
        CMDialog1Save.Title = "User Export"
        CMDialog1Save.Filter = "Text (*.CSV)|*.CSV|Binary (*.BIN)|*.BIN|Matlab (*.MAT)|*.MAT"
        If CMDialog1Save.ShowDialog() <> DialogResult.OK Then Exit Sub
        Select Case CMDialog1Save.FilterIndex
            Case 1 : ExportAsciiData(CMDialog1Save.FileName)
            Case 2 : ExportBinaryData(CMDialog1Save.FileName)
            Case 3 : ExportMatlabData(CMDialog1Save.FileName)
        End Select
    End Sub

    ''' <summary>
    ''' The outing's header is the logger setup it was recorded with; it is saved as a setup file
    ''' (*.STP) that the configuration program imports.
    ''' </summary>
    Private Sub mnuExportCalFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuExportCalFile.Click
        Dim FNum As Short
        On Error GoTo ExportErr
        If Not OutingLoaded(FID) Then Exit Sub
        CMDialog1Save.OverwritePrompt = True
        CMDialog1Save.InitialDirectory = LibsDirectory
        CMDialog1Save.FileName = ""
        CMDialog1Save.Title = "Export Setup"
        CMDialog1Save.Filter = "Setup Files (*.STP)|*.STP"
        If CMDialog1Save.ShowDialog() <> DialogResult.OK Then Exit Sub
        FNum = FreeFile()
        FileOpen(FNum, Folder(FID).File(CID).DataFileName, OpenMode.Binary, OpenAccess.Read)
        FileGet(FNum, LoggerHeader, 1)
        FileClose(FNum)
        If FileExists(CMDialog1Save.FileName) Then Kill(CMDialog1Save.FileName)
        FileOpen(FNum, CMDialog1Save.FileName, OpenMode.Binary)
        FilePut(FNum, LoggerHeader)
        FileClose(FNum)
        Exit Sub
ExportErr:
        If FNum <> 0 Then FileClose(FNum)
        MsgBox("Error exporting setup file", MsgBoxStyle.Exclamation, "Export Setup")
    End Sub

    Private Sub mnuDriveShaft_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuDriveShaft.Click
        DriveshaftData()
    End Sub

    Private Sub mnuSparkAdvance_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSparkAdvance.Click
        SparkAdvanceData()
    End Sub

    Private Sub mnuSubset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSubset.Click
        ShowForOuting(frmSubset)
    End Sub

    Private Sub mnuReport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuReport.Click, ToolStripButton8.Click
        OpenReportWindow()
    End Sub

    Private Sub mnuReportSetup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuReportSetup.Click
        frmReportSetup.ShowDialog()
    End Sub

    Private Sub mnuEditSetup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEditSetup.Click, ToolStripButton5.Click
        ShowForOuting(frmSetupSheet)
    End Sub

    Private Sub mnuWireFrame_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuWireFrame.Click
        ShowForOuting(frmChassis, False)
    End Sub

    Private Sub mnuNGK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuNGK.Click
        ShowForOuting(frmNGK, False)
    End Sub

    Private Sub mnuMemoryReport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuMemoryReport.Click
        ShowForOuting(frmMemory, False)
    End Sub

    ''' <summary>
    ''' Shows a window that works on the current outing, modal unless Modal is False, or says that
    ''' none is loaded.
    ''' </summary>
    Private Sub ShowForOuting(ByVal Window As Form, Optional ByVal Modal As Boolean = True)
        If Not OutingLoaded(FID) Then
            MsgBox("No Outing Loaded", MsgBoxStyle.Exclamation, Window.Text)
        ElseIf Modal Then
            Window.ShowDialog()
        Else
            Window.Show()
        End If
    End Sub
#End Region

#Region "Application"
    Private Sub mnuOptions_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOptions.Click
        If frmOptions.ShowDialog() <> DialogResult.OK Then Exit Sub
        SetColorTheme()
        ToolStrip1.Visible = ToolBarOn
        stbMain.Visible = StatusBarOn
        LoadTreeData()
    End Sub

    Private Sub mnuColorPalette_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuColorPalette.Click, ToolStripButton13.Click
        If frmEditPalette.ShowDialog() = DialogResult.OK Then LoadTreeData()
    End Sub

    Private Sub mnuOpenGroupEditor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOpenGroupEditor.Click
        MessageText = "Edit Channel Groups"
        frmChlSelect.ShowDialog()
    End Sub

    Private Sub mnuOnNewData_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOnNewData.Click
        UpdateOnNewData = Not UpdateOnNewData
        mnuOnNewData.Checked = UpdateOnNewData
    End Sub

    Private Sub mnuOnTelemetryData_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuOnTelemetryData.Click
        UpdateOnTelemData = Not UpdateOnTelemData
        mnuOnTelemetryData.Checked = UpdateOnTelemData
    End Sub

    ''' <summary>
    ''' The third argument is the HTML Help command: 1, 2 and 3 open the contents, index and search.
    ''' </summary>
    Private Sub mnuContents_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuContents.Click, ToolStripButton22.Click
        HtmlHelp(Me.Handle.ToInt32, HelpFileName, 1, 0)
    End Sub

    Private Sub mnuIndex_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuIndex.Click
        HtmlHelp(Me.Handle.ToInt32, HelpFileName, 2, 0)
    End Sub

    Private Sub mnuSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuSearch.Click
        HtmlHelp(Me.Handle.ToInt32, HelpFileName, 3, 0)
    End Sub

    ''' <summary>
    ''' The login sets SecurityLevel, which the channel dialogs read when they open.
    ''' </summary>
    Private Sub mnuPassword_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuPassword.Click
        frmLogin.ShowDialog()
    End Sub

    Private Sub mnuEmailSupport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEmailSupport.Click
        SendMail()
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuAbout.Click
        frmAbout.ShowDialog()
    End Sub

    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuExit.Click
        ' Closing raises FormClosed, which saves the session.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves what the next start reads: the loaded outings (LastState), the open graphs (the
    ''' Graphs section, one key per graph type; a track report belongs to its Excel report and is
    ''' not reopened) and the settings; then closes the Excel reports.
    ''' </summary>
    Private Sub frmMDIForm_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        SaveLastState()
        If Not GetAllSettings(AppAnalysis, "Graphs") Is Nothing Then DeleteSetting(AppAnalysis, "Graphs")
        For Each Page As TabPage In tabGraphs.TabPages
            If CStr(Page.Tag) <> "" And CStr(Page.Tag) <> "Track Report" Then SaveSetting(AppAnalysis, "Graphs", CStr(Page.Tag), CStr(tabGraphs.TabPages.IndexOf(Page)))
        Next
        SaveRegistryData()
        CloseExcelReports()
    End Sub
#End Region

End Class
