' Manages which data files (outings), laps and channels are shown in each folder tab, and rebuilds
' the channel tree, available-channel tree, properties grid and graph tabs from that state. Almost
' every routine works on the shared indices FID (folder slot) and CID (outing slot within
' Folder(FID).File), so callers must set those first, and several routines change them as a side
' effect. A typical action shows a dialog, edits the Loaded, Displayed and Color flags in
' Folder(FID).File(CID).LapData(lap).Channel(n), then calls LoadTreeData. LoadTreeData redraws the
' tree, clamps the time window, counts tiles, refreshes properties and available channels, and
' redraws the selected graph. Folder and outing slots run from 0 to 15, and the Find* chain picks
' new current indices after anything is deleted.
Option Strict Off
Option Explicit On

Module DataFolder
	
	'- Holds information that is displayed in the properties
	Dim pLabel(64) As String
	Dim pData(64) As String
	
	'- Holds highly volitile form specific information - selected nodes
	Friend NodeTag As Short
	''' <summary>
	''' Read by tvwChannels_DoubleClick as the four-letter support tag when NodeTag is 4.
	''' </summary>
	Friend NodeText As String
	Dim SortKey As String
	Dim LastRow As Short
	
	'- top node for tree structure
    Public TopNode As System.Windows.Forms.TreeNode
	
	
	''' <summary>
	''' Needs a loaded outing in the current folder. After the channel dialog closes, each tag in
	''' TagIDArray (read up to UBound - 1, as everywhere in this module) is looked up in the current
	''' outing by FindChannelIndex, where -1 means absent. Each channel found is shown on the
	''' current lap and becomes the current channel in turn, so the last one found ends up current.
	''' The tree is rebuilt only when ChannelChanged is set.
	''' </summary>
	Public Sub AddAnotherChannel(ByVal txt As String) ' Add another channel to system
		Dim Index, i As Short
		If OutingLoaded(FID) Then
			MessageText = txt
            frmChlSelect.ShowDialog()
			If ChannelChanged Then
				For i = 0 To UBound(TagIDArray) - 1
					Index = FindChannelIndex(FID, CID, TagIDArray(i))
					If Index > -1 Then
						Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(Index).Displayed = True
						Folder(FID).CurrentChannel = Index
					End If
				Next i
				LoadTreeData()
			End If
		Else
            MsgBox("No Outing Loaded", MsgBoxStyle.Exclamation, "Add Channels")
		End If
	End Sub
	
	''' <summary>
	''' Creates a new folder tab and loads a first outing into it. The folder index is the current
	''' tab count, so the new folder's tab is TabPages.Item(NewFID); with 15 tabs open NewFID is 15
	''' and the limit message is shown instead. FID and CID point at the new folder's slot 0 while
	''' LoadDataFile runs. FID is then set back to the previous folder on both success and failure,
	''' and the new tab is selected last. A cancelled or blank name returns before any dialog, since
	''' InputBox returns an empty string on Cancel.
	''' </summary>
	Public Sub AddAnotherFolder() ' Add another csm file to the folder
		Dim i, NewFID As Short
		Dim Path As String
		Dim OldFDR, OldCID As Short
		
		OldFDR = FID
		OldCID = CID
		
		Dim strTITLE As String
		strTITLE = InputBox("Enter name for the new folder", "New Folder", "new")
		If strTITLE = "" Then Exit Sub
		
		With frmMDIForm
			.CMDialog1Open.ShowReadOnly = False
			.CMDialog1Open.InitialDirectory = DataDirectory
			.CMDialog1Open.FileName = ""
			.CMDialog1Open.Title = "Add New Folder"
			.CMDialog1Open.Filter = "Outing Data (*.DAT)|*.DAT;*.CNV"
			
			If .CMDialog1Open.ShowDialog() = System.Windows.Forms.DialogResult.OK Then 
				Path = .CMDialog1Open.FileName
                DataDirectory = ExtractDirectory(Path)
                NewFID = frmMDIForm.tabFolder.TabCount
                If NewFID < 15 Then
                    'Create the tab for the folder
                    frmMDIForm.tabFolder.TabPages.Add(NewFID + 1)

                    'Store the folder information
                    Folder(NewFID).Description = RTrim(strTITLE)
                    ' The tab was added with its number as text; the caption now shows at most 10
                    ' characters of the description, for example "Brake tests long run" becomes
                    ' "Brake test", and the full trimmed text goes into the tooltip.
                    frmMDIForm.tabFolder.TabPages.Item(NewFID).Text = Left(Folder(NewFID).Description, 10)
                    frmMDIForm.tabFolder.TabPages.Item(NewFID).ToolTipText = RTrim(Folder(NewFID).Description)
                    ' Marked loaded before the file is read, so the tab and FolderLoaded remain
                    ' even if LoadDataFile fails; only FID and CID are restored in that case.
                    Folder(NewFID).FolderLoaded = True
                    FID = NewFID
                    CID = 0


                    'Load the outing
                    If LoadDataFile(Path) Then
                        ' A first outing starts on its fastest lap with the engine RPM channel
                        ' shown, the same defaults AddAnotherOuting uses for the first outing of a
                        ' folder.
                        Folder(FID).File(CID).CurrentLap = Folder(FID).File(CID).FastestLap
                        Folder(FID).CurrentChannel = Folder(FID).File(CID).EngineRPMChannel
                        Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Loaded = True
                        Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(Folder(FID).CurrentChannel).Displayed = True

                    Else
                        'Restore the old folder ID as nothing was loaded.
                        CID = OldCID
                        FID = OldFDR
                    End If

                    ' FID goes back to the folder that was current before this call, whichever
                    ' branch ran above.
                    FID = OldFDR

                    frmMDIForm.tabFolder.SelectedIndex = NewFID
                Else
                    MsgBox("Maximum number of Folders loaded", MsgBoxStyle.Exclamation, "New Folder")
                    FID = OldFDR
                End If
			End If
		End With
	End Sub
	
	''' <summary>
	''' Adds a data file as a further outing of the current folder, skipping it when the same path
	''' is already loaded there. When the folder already holds an outing, the new one takes the next
	''' free slot, opens on its fastest lap and copies the display settings of CID's current lap.
	''' Otherwise it starts with only the engine RPM channel shown. A failed load puts CID back to
	''' the outing that was current before.
	''' </summary>
	Public Sub AddAnotherOuting() ' Add another csm file to the workbook
		Dim Path As String
		Dim LastID, ChannelIndex, i, OldCID As Short
		With frmMDIForm
			.CMDialog1Open.ShowReadOnly = False
			.CMDialog1Open.InitialDirectory = DataDirectory
			.CMDialog1Open.FileName = ""
			.CMDialog1Open.Title = "Add New Outing"
            .CMDialog1Open.Filter = "Outing Data (*.DAT)|*.DAT;*.DDF"

            If .CMDialog1Open.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
				Path = .CMDialog1Open.FileName
                DataDirectory = ExtractDirectory(Path)

                OldCID = CID
                If OutingNotLoaded(Path) Then
                    If OutingLoaded(FID) Then 'A file is already loaded so we need to copy channel settings
                        CID = NextAvailableCID(FID)

                        If LoadDataFile(Path) Then
                            Folder(FID).File(CID).CurrentLap = Folder(FID).File(CID).FastestLap
                            Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Loaded = True
                            ' Matching is by TagID through FindChannelIndex, so channel positions
                            ' in the two files need not line up, and channels missing from the new
                            ' file are skipped. Colors step on with NextColor so the new outing's
                            ' traces differ from the old ones, and the last displayed channel
                            ' copied becomes the folder's current channel.
                            For i = 0 To Folder(FID).File(OldCID).TotalChannels - 1
                                ChannelIndex = FindChannelIndex(FID, CID, Folder(FID).File(OldCID).Channel(i).TagID)
                                If ChannelIndex > -1 Then
                                    Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(ChannelIndex).Displayed = Folder(FID).File(OldCID).LapData(Folder(FID).File(OldCID).CurrentLap).Channel(i).Displayed
                                    Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(ChannelIndex).Color = NextColor(Folder(FID).File(OldCID).LapData(Folder(FID).File(OldCID).CurrentLap).Channel(i).Color)
                                    If Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(ChannelIndex).Displayed Then Folder(FID).CurrentChannel = ChannelIndex
                                End If
                            Next i

                        Else
                            CID = OldCID
                        End If

                    Else 'This is the first file in the directory so we need to load all default channels etc
                        CID = NextAvailableCID(FID)

                        If LoadDataFile(Path) Then
                            Folder(FID).File(CID).CurrentLap = Folder(FID).File(CID).FastestLap
                            Folder(FID).CurrentChannel = Folder(FID).File(CID).EngineRPMChannel

                            Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Loaded = True
                            Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(Folder(FID).CurrentChannel).Displayed = True

                        Else
                            CID = OldCID
                        End If
                    End If
                End If

                ' Runs even when the path was already loaded and nothing changed.
                LoadTreeData()

            End If 'File selected
		End With
		
	End Sub
	
	''' <summary>
	''' Loads one data file as an extra outing into every loaded folder, folders 0 to 15 in turn. In
	''' each folder the outing recorded as CurrentID supplies the channel display settings, the new
	''' outing's slot becomes CurrentID, and a failed load returns CID to that previous outing. FID
	''' is left pointing at the last loaded folder visited, and no duplicate-path check is made
	''' here.
	''' </summary>
	Public Sub AddGlobalOuting() ' Add another csm file to the workbook
		Dim i, j As Short
		Dim LastID As Short
		Dim Path As String
		Dim ChannelIndex As Short
		With frmMDIForm
            .CMDialog1Open.ShowReadOnly = False
            .CMDialog1Open.InitialDirectory = DataDirectory
			.CMDialog1Open.FileName = ""
			.CMDialog1Open.Title = "Add Global Outing"
            .CMDialog1Open.Filter = "Outing Data (*.DAT)|*.DAT;*.DDF"
            If .CMDialog1Open.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Path = .CMDialog1Open.FileName
                DataDirectory = ExtractDirectory(Path)


                For j = 0 To 15
                    If Folder(j).FolderLoaded Then
                        'Store the last outing index for the folder
                        LastID = Folder(j).CurrentID

                        ' FID has to be set before NextAvailableCID, LoadDataFile and the copying
                        ' below, which all address Folder(FID).
                        FID = j
                        CID = NextAvailableCID(FID)
                        If LoadDataFile(Path) Then
                            Folder(FID).CurrentID = CID
                            Folder(FID).File(CID).CurrentLap = Folder(FID).File(CID).FastestLap
                            Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Loaded = True
                            For i = 0 To Folder(FID).File(LastID).TotalChannels - 1
                                ChannelIndex = FindChannelIndex(FID, CID, Folder(FID).File(LastID).Channel(i).TagID)
                                If ChannelIndex > -1 Then
                                    Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(ChannelIndex).Displayed = Folder(FID).File(LastID).LapData(Folder(FID).File(LastID).CurrentLap).Channel(i).Displayed
                                    Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(ChannelIndex).Color = NextColor(Folder(FID).File(LastID).LapData(Folder(FID).File(LastID).CurrentLap).Channel(i).Color)
                                    If Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(ChannelIndex).Displayed Then Folder(FID).CurrentChannel = ChannelIndex
                                End If
                            Next i
                        Else
                            'Restore the old CID as nothing was loaded.
                            CID = LastID
                        End If
                    End If
                Next j
                ' One rebuild after all folders are loaded, for folder FID as it stands after the
                ' loop.
                LoadTreeData()
            End If 'File selected
        End With

	End Sub
	
	''' <summary>
	''' Returns True as soon as outing ID of folder FID shows any channel on the given lap. The
	''' result is set to False before the scan, so an error such as an unallocated LapData falls
	''' through to the handler and the function returns False.
	''' </summary>
	Function ChannelDisplayed(ByVal ID As Short, ByVal lap As Short) As Boolean ' Checks if a channel is currently displayed
		
		On Error GoTo ErrLABEL
		
		Dim i As Short
		ChannelDisplayed = False
		For i = 0 To Folder(FID).File(ID).TotalChannels - 1
			If Folder(FID).File(ID).LapData(lap).Channel(i).Displayed = True Then
				ChannelDisplayed = True
				Exit Function
			End If
		Next i
		
		Exit Function
		
		
ErrLABEL: 
	End Function
	
	''' <summary>
	''' Loads a new file into the current outing slot and unloads every other outing in the folder.
	''' The current outing must be loaded, and Cancel on the file dialog leaves everything as it
	''' was. OutingColorSet is read before LoadNewOuting so the outing-wide color can be put back on
	''' every lap of the new data. Afterwards the reports are marked for refresh and the datum is
	''' cleared, since it may point at one of the outings being dropped.
	''' </summary>
	Public Sub ReplaceAllOutings() ' Replace current table
		
		On Error GoTo ErrLABEL
		
		Dim Path As String
		Dim LastID, OldColor As Short
		Dim idx, i As Short
		
		If Not Folder(FID).File(CID).FileLoaded Then
            MsgBox("No Outings to replace", MsgBoxStyle.Exclamation, "Replace All Outings")
			Exit Sub
		End If
		
		With frmMDIForm
			.CMDialog1Open.ShowReadOnly = False
			.CMDialog1Open.InitialDirectory = DataDirectory
			.CMDialog1Open.FileName = ""
			.CMDialog1Open.Title = "Replace All Outings"
            .CMDialog1Open.Filter = "Outing Data (*.DAT)|*.DAT;*.DDF"

            If .CMDialog1Open.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Path = .CMDialog1Open.FileName
                DataDirectory = ExtractDirectory(Path)

                OldColor = OutingColorSet(CID)
                ' LoadNewOuting keeps the displayed channels and their colors by tag; if the file
                ' has vanished it only shows a message, and the old outing stays, with the saved
                ' color applied again.
                LoadNewOuting(Path)

                For i = 0 To Folder(FID).File(CID).LapCount - 1
                    Folder(FID).File(CID).LapData(i).LapColor = OldColor
                Next i
            Else
                Exit Sub
            End If
        End With

        'Set the refresh reports flag
        Folder(FID).RefreshReports = True


        'Reset the array pointers
        Folder(FID).DatumID = -1

        ' LastID is reused here as the outing slot being unloaded; the current slot CID is kept.
        For LastID = 0 To 15
            ' Flags are cleared before the arrays are released below, because once Channel and
            ' LapData are Nothing these loops would raise an error and end the routine through the
            ' handler.
            If (LastID <> CID) And Folder(FID).File(LastID).FileLoaded Then
                Folder(FID).File(LastID).FileLoaded = False
                For idx = 0 To Folder(FID).File(LastID).LapCount - 1
                    Folder(FID).File(LastID).LapData(idx).Loaded = False
                    For i = 0 To Folder(FID).File(LastID).TotalChannels - 1
                        Folder(FID).File(LastID).LapData(idx).Channel(i).Displayed = False
                    Next i
                Next idx

                'Lose all channel and math fns
                Folder(FID).File(LastID).Channel = Nothing
                ' With the arrays released and FileLoaded already False, the slot is free for
                ' NextAvailableCID, and the loops that test FileLoaded skip it.
                Folder(FID).File(LastID).LapData = Nothing
                Folder(FID).File(LastID).MathFn = Nothing
                Folder(FID).File(LastID).Constants_Renamed = Nothing

            End If
        Next LastID

        LoadTreeData()

		Exit Sub
		
ErrLABEL: 
	End Sub
	
	
	''' <summary>
	''' Selects the tree node of the current channel by rebuilding its tag as four three-digit
	''' groups; for example FID 0, CID 2, lap 5 and channel 17 give "000:002:005:017". LoadTreeData
	''' builds channel tags in the same four-group shape, starting from the root tag. Only the
	''' channel nodes under the first lap of the root's second child are searched, and any error,
	''' such as that path not existing, ends the routine quietly.
	''' </summary>
	Public Sub ShowCurrentNode() ' Ensures the correct node is selected as we move through the channels
		
		On Error GoTo ErrLABEL
		
		Dim TN As System.Windows.Forms.TreeNode
		Dim Temp As String
		
        Temp = Format(FID, "000") & ":" & Format(CID, "000") & ":" & Format(Folder(FID).File(CID).CurrentLap, "000") & ":" & Format(Folder(FID).CurrentChannel, "000")
		
        For Each TN In frmMDIForm.tvwChannels.Nodes.Item(0).Nodes.Item(1).nodes.Item(0).nodes
            If Temp = TN.Tag Then
                ' NodeTag becomes 15, the channel-level tag length that AddReplaceChannel and
                ' AddReplaceLap test for.
                NodeTag = Len(Temp)
                frmMDIForm.tvwChannels.SelectedNode = TN
                Exit For
            End If
        Next
		
		Exit Sub
		
ErrLABEL: 
	End Sub
	
	''' <summary>
	''' Removes the current folder by moving the Folder slots above FID down one place, then
	''' rebuilds the tab strip between SaveLastState and ReadLastState. Tabs are removed from the
	''' highest index down to 1 so that each removal leaves the indices still to be visited
	''' unchanged, and tab 0 is kept. Afterwards folder 0 with outing slot 0 becomes current and is
	''' marked loaded.
	''' </summary>
	Public Sub DeleteCurrentFolder() ' Delete current folder
		
		On Error GoTo ErrLABEL
		
		Dim i, TotalTabs As Short
		
		'Deletes Current Folder
		Folder(FID).FolderLoaded = False
		' For FID 3 this copies slot 4 into 3, 5 into 4 and so on up to 15 into 14; when FID is 15
		' the loop does not run.
		For i = FID To 14
			Folder(i) = Folder(i + 1)
		Next i
		With frmMDIForm
			.SaveLastState()
            TotalTabs = .tabFolder.TabPages.Count - 1
            For i = TotalTabs To 1 Step -1
                .tabFolder.SelectedIndex = i
                .tabFolder.TabPages.Remove(.tabFolder.SelectedTab)
            Next i
            .ReadLastState()
        End With
        FID = 0
        CID = 0
        Folder(FID).FolderLoaded = True
		
		Exit Sub
		
ErrLABEL: 
	End Sub
	
	''' <summary>
	''' Returns the color of lap 0, or -1 as soon as any lap carries -1, the value the undo routines
	''' use for "no lap color". The other colors are not compared with lap 0, so laps colored 3, 3
	''' and 5 return 3, while 3, -1 and 3 return -1.
	''' </summary>
	Function OutingColorSet(ByVal ID As Short) As Short ' Returns the lap color or 0 if not all the same
		Dim idx As Short
        OutingColorSet = Folder(FID).File(ID).LapData(0).LapColor
        For idx = 0 To Folder(FID).File(ID).LapCount - 1
            If Folder(FID).File(ID).LapData(idx).LapColor = -1 Then
                OutingColorSet = -1
                Exit Function
            End If
        Next idx
		
	End Function
	
	
	''' <summary>
	''' Returns False when a loaded outing in the current folder has exactly the same path string,
	''' compared with the default binary, case-sensitive string comparison. Other folders are not
	''' searched, and with nothing loaded it returns True.
	''' </summary>
	Function OutingNotLoaded(ByRef FileName As String) As Boolean ' Checks if a file has already previously been opened
		
		Dim i As Short
		
		OutingNotLoaded = True
		
		For i = 0 To 15
            If Folder(FID).File(i).FileLoaded = True Then
                If FileName = Folder(FID).File(i).DataFileName Then
                    OutingNotLoaded = False
                    Exit For
                End If
            End If
        Next i
		
	End Function
	
	''' <summary>
	''' Shows the chosen channels on every loaded lap of every loaded outing in the current folder.
	''' Colors chain across laps: every channel on the first loaded lap takes its default ChlColor,
	''' and from the next loaded lap on, each channel takes NextColor of the color given just before
	''' it. For two outings with one loaded lap each and tags A then B, the first lap gets the
	''' defaults of A and B, the second gets NextColor of B's color for A and NextColor of that for
	''' B. The current channel is left unchanged.
	''' </summary>
	Public Sub AddGlobalChannels()
		
		On Error GoTo ErrLABEL
		
		Dim i, j, ChannelIndex, idx As Short
		Dim NewIndex As Boolean
		Dim OldColor As Short
		
		MessageText = "Add Channel(s) to all Outings"
        frmChlSelect.ShowDialog()
		If ChannelChanged Then
			NewIndex = False
			For i = 0 To 15
				If Folder(FID).File(i).FileLoaded Then
					For j = 0 To Folder(FID).File(i).LapCount - 1
						If Folder(FID).File(i).LapData(j).Loaded Then
							For ChannelIndex = 0 To UBound(TagIDArray) - 1
								idx = FindChannelIndex(FID, i, TagIDArray(ChannelIndex))
								If (idx <> -1) Then
									Folder(FID).File(i).LapData(j).Channel(idx).Displayed = True
									If NewIndex Then
										Folder(FID).File(i).LapData(j).Channel(idx).Color = NextColor(OldColor)
									Else
										Folder(FID).File(i).LapData(j).Channel(idx).Color = Folder(FID).File(i).Channel(idx).ChlColor
									End If
									OldColor = Folder(FID).File(i).LapData(j).Channel(idx).Color
								End If
							Next ChannelIndex
							' Set after each loaded lap, even one where no tag was found, so only
							' the first loaded lap visited uses default colors.
							NewIndex = True
						End If
					Next j
				End If
			Next i
			LoadTreeData()
		End If
		
		Exit Sub
		
ErrLABEL: 
	End Sub
	
	
	''' <summary>
	''' GetNewColor returning -1 means no color was picked, and then nothing changes; otherwise only
	''' the current lap of the current outing is recolored.
	''' </summary>
	Public Sub ChangeLapColor()
        Dim lc As Short
        lc = GetNewColor(-1, False)
		If lc <> -1 Then 
			Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).LapColor = lc
			LoadTreeData()
		End If
		
	End Sub
	
	''' <summary>
	''' Finds every loaded outing in every loaded folder whose file name matches the current
	''' outing's (trailing spaces ignored) and loads the chosen file into each one through
	''' LoadNewOuting. Each match becomes FID, CID and that folder's CurrentID before loading, so
	''' FID and CID end at the last match. The file is skipped in any folder that already has it
	''' loaded, checked against that folder because FID was just set.
	''' </summary>
	Public Sub ReplaceGlobalOuting() 'Replace the global outing
		Dim i, j As Short
		Dim Path As String
        Dim CurrentFile As String
        ' Taken before the dialog and the loop, so the matching uses the file that was current
        ' when the command started.
        CurrentFile = Folder(FID).File(CID).DataFileName
		With frmMDIForm
			.CMDialog1Open.ShowReadOnly = False
			.CMDialog1Open.InitialDirectory = DataDirectory
			.CMDialog1Open.FileName = ""
			.CMDialog1Open.Title = "Replace Global Outing"
            .CMDialog1Open.Filter = "Outing Data (*.DAT)|*.DAT;*.DDF"

            'Load the folder name if a file has been selected
            If .CMDialog1Open.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Path = .CMDialog1Open.FileName
                DataDirectory = ExtractDirectory(Path)

                For i = 0 To 15
                    If Folder(i).FolderLoaded Then
                        For j = 0 To 15
                            If Folder(i).File(j).FileLoaded Then
                                If RTrim(CurrentFile) = RTrim(Folder(i).File(j).DataFileName) Then
                                    FID = i
                                    CID = j
                                    Folder(FID).CurrentID = CID

                                    If OutingNotLoaded(Path) Then
                                        LoadNewOuting(Path)
                                    End If
                                End If
                            End If
                        Next j
                    End If
                Next i

                LoadTreeData()
            End If
		End With
		
	End Sub
	
	''' <summary>
	''' -1 is the "no lap color" value that OutingColorSet tests for.
	''' </summary>
	Public Sub UndoLapColor()
		Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).LapColor = -1
		LoadTreeData()
	End Sub
	
	''' <summary>
	''' Applies the picked color to every lap of the current outing, loaded or not, so
	''' OutingColorSet then reports that color.
	''' </summary>
	Public Sub ChangeOutingColor()
		Dim i As Short
        Dim oc As Short
        oc = GetNewColor(-1, False)
		If oc <> -1 Then
			For i = 0 To Folder(FID).File(CID).LapCount - 1
				Folder(FID).File(CID).LapData(i).LapColor = oc
			Next i
			LoadTreeData()
		End If
		
	End Sub
	
	''' <summary>
	''' Removes the datum: DatumID -1 is the value LoadTreeData tests to show "Datum - (None)" and
	''' disable the datum lap menus. Math channels with a Delta term then have their flags reset
	''' before the tree is rebuilt.
	''' </summary>
	Public Sub DeleteDatum()
		Folder(FID).DatumID = -1
		Folder(FID).DatumLap = 0
		ResetDeltaMathChannels()
		LoadTreeData()
	End Sub
	
	
	''' <summary>
	''' SelectedChannel is set from the folder's current channel before either dialog opens, and
	''' when CurrentPlot is 4 the FFT dialog is used instead. After OK on the scale dialog with
	''' FilterChanged set, every loaded outing has its copy of that channel reset, and so does every
	''' slot from StandardChannels + 2 to TotalChannels, the same base ResetDeltaMathChannels uses
	''' for math channel positions. Open windows are redrawn on any OK.
	''' </summary>
	Public Sub GraphScalings() ' Update the graph scalings
        SelectedChannel = Folder(FID).CurrentChannel
        If CurrentPlot = 4 Then
            If frmFFTEdit.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                RedrawOpenWindows()
            End If 
        Else
            If frmScaleEdit.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                Dim i As Short
                Dim j As Short

                For i = 0 to 15
                    If Folder(FID).File(i).FileLoaded Then
                        If FilterChanged Then
                            ' The tag comes from the current outing CID, and the index is looked
                            ' up separately in outing i because channel positions can differ
                            ' between outings.
                            j = FindChannelIndex(FID, i, Folder(FID).File(CID).Channel(SelectedChannel).TagID)
                            If j <> -1 Then ResetChannelFlags(i, j)
                            ' With StandardChannels 40 and TotalChannels 50 this resets slots 42
                            ' through 50.
                            For j = Folder(FID).File(i).StandardChannels + 2 To Folder(FID).File(i).TotalChannels
                                ResetChannelFlags(i, j)
                            Next j
                        End If
                    End If
                Next i
                    RedrawOpenWindows()
            End If
        End If
	End Sub
	
	
	''' <summary>
	''' The dialog's result is not used; the redraw depends on ChannelChanged instead.
	''' </summary>
	Public Sub FFTGraphScalings() ' Update the graph scalings
		
		
		SelectedChannel = Folder(FID).CurrentChannel
		
        frmFFTEdit.ShowDialog()
        If ChannelChanged Then RedrawOpenWindows()
		
	End Sub
	
	
	''' <summary>
	''' Redraws only when the event dialog closes with OK.
	''' </summary>
	Public Sub GraphEvents()
		
		SelectedChannel = Folder(FID).CurrentChannel
		If frmEventEdit.ShowDialog() = System.Windows.Forms.DialogResult.OK Then RedrawOpenWindows()
		
	End Sub
	
	
	''' <summary>
	''' Makes the first channel shown on that lap of outing ID the folder's current channel and
	''' returns True. When none is shown the function returns False, its default, and CurrentChannel
	''' keeps its old value; the delete routines use that False to tell that a lap has become empty.
	''' </summary>
	Function FindCurrentChannel(ByVal ID As Short, ByVal lap As Short) As Boolean ' Finds the first displayed channel on the chosen ID and sets the current channel
		Dim i As Short
        For i = 0 To Folder(FID).File(ID).TotalChannels - 1
            If Folder(FID).File(ID).LapData(lap).Channel(i).Displayed Then
                FindCurrentChannel = True
                Folder(FID).CurrentChannel = i
                Exit Function
            End If
        Next i
	End Function
	
	
	''' <summary>
	''' Makes the first loaded lap of outing ID its current lap and picks that lap's first shown
	''' channel. Returns False when no lap is loaded, which DeleteCurrentChannel,
	''' DeleteGlobalChannel and DeleteCurrentLap take as the signal to delete the whole outing.
	''' </summary>
	Function FindCurrentLap(ByVal ID As Short) As Boolean
		Dim i As Short
        For i = 0 To Folder(FID).File(ID).LapCount - 1
            If Folder(FID).File(ID).LapData(i).Loaded Then
                FindCurrentLap = True
                Folder(FID).File(ID).CurrentLap = i
                Call FindCurrentChannel(ID, Folder(FID).File(ID).CurrentLap)
                Exit Function
            End If
        Next i
	End Function
	
	''' <summary>
	''' Scans slots 0 to 15 for an outing that is loaded and not hidden, making it CID and the
	''' folder's CurrentID. The result is True once any such outing is met, but the scan only stops
	''' at one that also has a loaded lap; if none has, CID is left at the last visible loaded
	''' outing. Returns False, leaving CID alone, when every outing is unloaded or hidden, which
	''' DeleteCurrentOuting answers by closing all graphs.
	''' </summary>
	Function FindCurrentOuting() As Boolean
		Dim i As Short
		FindCurrentOuting = False
        For i = 0 To 15
            If (Folder(FID).File(i).FileLoaded = True) And (Folder(FID).File(i).OutingHidden = False) Then
                FindCurrentOuting = True
                CID = i
                Folder(FID).CurrentID = CID
                If FindCurrentLap(CID) Then
                    ' FindCurrentLap has already chosen the channel; this call picks the same
                    ' first shown channel again.
                    Call FindCurrentChannel(CID, Folder(FID).File(CID).CurrentLap)
                    Exit For
                End If
            End If
        Next i
		
	End Function
	
	''' <summary>
	''' Walks the folders in order, making each loaded one FID until FindCurrentOuting finds a
	''' visible outing in it. FID therefore ends on the first such folder, or on the last loaded
	''' folder when none has one, and is unchanged when no folder is loaded. Returns True if any
	''' folder is loaded.
	''' </summary>
	Function FindCurrentFolder() As Boolean
		Dim i As Short
		FindCurrentFolder = False
		For i = 0 To 15
			If Folder(i).FolderLoaded Then
				FindCurrentFolder = True
				FID = i
				If FindCurrentOuting() Then Exit For
			End If
		Next i
		
	End Function
	
	
	''' <summary>
	''' Reloads the current outing slot from FileName while keeping the channels shown on its
	''' current lap. The tag, shown flag and color of every channel are saved first, because
	''' LoadDataFile fills the same CID slot. After loading they are applied by tag to the new
	''' current lap, skipping tags the new file lacks. If nothing ends up shown the engine RPM
	''' channel is shown, and a datum set on this outing is cleared, since its lap came from the
	''' replaced data.
	''' </summary>
	Public Sub LoadNewOuting(ByRef FileName As String) 'Loads a new outing asuming the filename is correct and valid. Replaces current file
		
		Dim idx As Short
		Dim i As Short
		Dim ChannelIndex As Short
		Dim TagID() As String
		Dim Displayed() As Boolean
		Dim Color() As Short
		
		'Channel not changed, then reload all channels that were previously loaded
		If FileExists(FileName) Then
            ' ReDim n gives indices 0 to n, so with TotalChannels 40 the arrays hold 41 entries,
            ' and the restore loop's UBound(TagID) - 1 = 39 covers exactly the saved entries 0 to
            ' 39.
            ReDim TagID(Folder(FID).File(CID).TotalChannels)
            ReDim Displayed(Folder(FID).File(CID).TotalChannels)
            ReDim Color(Folder(FID).File(CID).TotalChannels)
            For i = 0 To Folder(FID).File(CID).TotalChannels - 1
                TagID(i) = Folder(FID).File(CID).Channel(i).TagID
                Displayed(i) = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(i).Displayed
                Color(i) = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(i).Color
            Next i

            If LoadDataFile(FileName) Then
                ' Without EntireOuting the new outing starts on lap 0 and LastCurrentLap remembers
                ' the fastest lap; with it both point at the fastest lap.
                If Not EntireOuting Then
                    Folder(FID).File(CID).CurrentLap = 0
                    Folder(FID).File(CID).LastCurrentLap = Folder(FID).File(CID).FastestLap
                Else
                    Folder(FID).File(CID).CurrentLap = Folder(FID).File(CID).FastestLap
                    Folder(FID).File(CID).LastCurrentLap = Folder(FID).File(CID).CurrentLap
                End If
                Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Loaded = True
                For i = 0 To UBound(TagID) - 1
                    ChannelIndex = FindChannelIndex(FID, CID, TagID(i))
                    If ChannelIndex > -1 Then
                        Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(ChannelIndex).Displayed = Displayed(i)
                        Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(ChannelIndex).Color = Color(i)
                        ' The last restored channel that is shown becomes current.
                        If Displayed(i) Then Folder(FID).CurrentChannel = ChannelIndex
                    End If
                Next i

                If Not ChannelDisplayed(CID, Folder(FID).File(CID).CurrentLap) Then
                    Folder(FID).CurrentChannel = Folder(FID).File(CID).EngineRPMChannel
                    Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(Folder(FID).CurrentChannel).Displayed = True
                End If

                If CID = Folder(FID).DatumID Then
                    Folder(FID).DatumID = -1
                    Folder(FID).DatumLap = 0
                    ResetDeltaMathChannels()
                End If

            End If

        Else 'File no longer exists

            MsgBox("Unable to open file " & FileName, MsgBoxStyle.Exclamation, "File Open")

        End If
		
	End Sub
	
	
	''' <summary>
	''' Returns the first slot of folder ID whose FileLoaded is False. When all 16 slots are loaded
	''' the loop never assigns, so the result is 0, the default for Short.
	''' </summary>
	Function NextAvailableCID(ByVal ID As Short) As Short ' Find the next available CID
		Dim i As Short
		
		For i = 0 To 15
			If Not Folder(ID).File(i).FileLoaded Then
				NextAvailableCID = i
				Exit For
			End If
		Next i
		
	End Function
	
	''' <summary>
	''' Replaces only the current outing with a chosen file, keeping its shown channels through
	''' LoadNewOuting and putting the outing-wide color from OutingColorSet back on every lap. A
	''' path already loaded in this folder is skipped, though the tree is rebuilt either way; with
	''' no outing loaded in CID only a message appears.
	''' </summary>
	Public Sub ReplaceCurrentOuting() 'Replace the current outing
		
		Dim Path As String
		Dim OldColor, i As Short
		
		If Not Folder(FID).File(CID).FileLoaded Then
            MsgBox("No Outings to replace", MsgBoxStyle.Exclamation, "Replace Outing")
        Else
            With frmMDIForm
                .CMDialog1Open.ShowReadOnly = False
                .CMDialog1Open.InitialDirectory = DataDirectory
                .CMDialog1Open.FileName = ""
                .CMDialog1Open.Title = "Replace Outing"
                .CMDialog1Open.Filter = "Outing Data (*.DAT)|*.DAT;*.CNV"

                If .CMDialog1Open.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    Path = .CMDialog1Open.FileName
                    DataDirectory = ExtractDirectory(Path)

                    OldColor = OutingColorSet(CID)
                    If OutingNotLoaded(Path) Then
                        LoadNewOuting(Path)
                        For i = 0 To Folder(FID).File(CID).LapCount - 1
                            Folder(FID).File(CID).LapData(i).LapColor = OldColor
                        Next i
                    End If
                    LoadTreeData()
                End If
            End With
        End If
		
	End Sub
	
	''' <summary>
	''' Adds the lap after the current one, copying the current lap's shown channels with each color
	''' stepped on by NextColor so the new traces differ, and makes it current. On the last lap
	''' nothing happens: with LapCount 10 and CurrentLap 9 the test 9 &lt; 9 fails. Refused while
	''' EntireOuting is set.
	''' </summary>
	Public Sub AddNextLap()
		
		Dim k As Short
		Dim i As Short
		
		If Not EntireOuting Then
			k = Folder(FID).File(CID).CurrentLap
			If k < Folder(FID).File(CID).LapCount - 1 Then
				For i = 0 To Folder(FID).File(CID).TotalChannels - 1
					Folder(FID).File(CID).LapData(k + 1).Channel(i).Displayed = Folder(FID).File(CID).LapData(k).Channel(i).Displayed
					Folder(FID).File(CID).LapData(k + 1).Channel(i).Color = NextColor(Folder(FID).File(CID).LapData(k).Channel(i).Color)
				Next i
				Folder(FID).File(CID).LapData(k + 1).Loaded = True
				Folder(FID).File(CID).CurrentLap = k + 1
				LoadTreeData()
			End If
		Else
            MsgBox("Cannot add lap when 'Entire Outing' is selected", MsgBoxStyle.Exclamation, "Add Laps")
		End If
		
	End Sub
	
	''' <summary>
	''' Mirror of AddNextLap toward lap k - 1; on lap 0 nothing happens.
	''' </summary>
	Public Sub AddPreviousLap()
		
		Dim i As Short
		Dim k As Short
		
		If Not EntireOuting Then
			k = Folder(FID).File(CID).CurrentLap
			If k > 0 Then
				For i = 0 To Folder(FID).File(CID).TotalChannels - 1
					Folder(FID).File(CID).LapData(k - 1).Channel(i).Displayed = Folder(FID).File(CID).LapData(k).Channel(i).Displayed
					Folder(FID).File(CID).LapData(k - 1).Channel(i).Color = NextColor(Folder(FID).File(CID).LapData(k).Channel(i).Color)
				Next i
				Folder(FID).File(CID).LapData(k - 1).Loaded = True
				Folder(FID).File(CID).CurrentLap = k - 1
				LoadTreeData()
			End If
		Else
            MsgBox("Cannot add lap when 'Entire Outing' is selected", MsgBoxStyle.Exclamation, "Add Laps")
		End If
		
	End Sub
	
	''' <summary>
	''' On a channel node (tag length 15) the current channel is replaced; on the root, datum,
	''' outing or lap levels (3, 5, 7, 11), or 0 after a tree rebuild, channels are added to the
	''' current lap. Other values do nothing.
	''' </summary>
	Public Sub AddReplaceChannel() ' Either add or replace a channel
		
		Select Case NodeTag
			Case 0, 1, 3, 5, 7, 11
                AddAnotherChannel("Add Channel(s) to Lap")
			Case 15
				ReplaceCurrentChannel()
		End Select
		
	End Sub
	
	''' <summary>
	''' The tree is rebuilt and delta math channels reset only when the datum dialog closes with OK.
	''' </summary>
	Public Sub AddReplaceDatum()
        If frmDatumFile.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ResetDeltaMathChannels()
            LoadTreeData()
        End If
	End Sub
	
	''' <summary>
	''' The datum node (5) selects a new datum lap, the root and outing levels (0, 3, 7) add laps,
	''' and a lap or channel node (11, 15) replaces the current lap.
	''' </summary>
	Public Sub AddReplaceLap()
		
		Select Case NodeTag
			Case 5
				ReplaceDatumLap()
			Case 0, 3, 7
                AddAnotherLap()
			Case 11, 15
				ReplaceCurrentLap()
		End Select
		
	End Sub
	
	''' <summary>
	''' Needs a loaded outing and EntireOuting off. Each lap index returned in ReturnArray (read up
	''' to UBound - 1) copies the shown channels of the lap that is current at that moment, with
	''' colors stepped by NextColor, and then becomes current itself, so colors chain through the
	''' selection. With current lap 2 and laps 4 and 6 chosen, lap 4 copies lap 2 and lap 6 copies
	''' lap 4, two NextColor steps from lap 2.
	''' </summary>
	Public Sub AddAnotherLap()
        Dim i, j, OldID As Short
        If OutingLoaded(FID) And Not EntireOuting Then
            MessageText = "Add Lap(s) To Outing"
            If frmLapSelect.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                For i = 0 To UBound(ReturnArray) - 1
                    OldID = ReturnArray(i)
                    For j = 0 To Folder(FID).File(CID).TotalChannels - 1
                        Folder(FID).File(CID).LapData(OldID).Channel(j).Displayed = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(j).Displayed
                        Folder(FID).File(CID).LapData(OldID).Channel(j).Color = NextColor(Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(j).Color)
                    Next j
                    Folder(FID).File(CID).LapData(OldID).Loaded = True
                    Folder(FID).File(CID).CurrentLap = OldID
                Next i
                LoadTreeData()
            End If
        Else
            If Not OutingLoaded(FID) Then
                MsgBox("No Outing Loaded", MsgBoxStyle.Exclamation, "Add Laps")
            Else
                MsgBox("Cannot add a lap when 'Entire Outing' is selected", MsgBoxStyle.Exclamation, "Add Laps")
            End If
        End If
	End Sub
	
	''' <summary>
	''' Hides the current channel and cascades upward: a lap left with no shown channel is unloaded,
	''' and an outing left with no loaded lap is deleted through DeleteCurrentOuting, which rebuilds
	''' the tree itself. FindCurrentChannel and FindCurrentLap also choose the new current channel
	''' and lap on the way.
	''' </summary>
	Public Sub DeleteCurrentChannel() ' Deletes the current channel
		
		On Error GoTo ErrLABEL
		
		
		If OutingLoaded(FID) Then
			
			Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(Folder(FID).CurrentChannel).Displayed = False
			If Not FindCurrentChannel(CID, Folder(FID).File(CID).CurrentLap) Then
				Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Loaded = False
				If Not FindCurrentLap(CID) Then
					DeleteCurrentOuting(CID)
				Else
					LoadTreeData()
				End If
			Else
				LoadTreeData()
			End If
			
		End If
		
		Exit Sub
		
ErrLABEL: 
	End Sub
	
	
	''' <summary>
	''' Hides the current channel, matched by tag, on every loaded lap of every loaded outing in the
	''' folder, with the same cascade as DeleteCurrentChannel: empty laps are unloaded and outings
	''' with no loaded lap are deleted. FindCurrentChannel and FindCurrentLap run for each outing,
	''' so they move CurrentChannel and each outing's CurrentLap as they go.
	''' </summary>
	Public Sub DeleteGlobalChannel() ' Deletes the current Global channel
		
		On Error GoTo ErrLABEL
		
		Dim i, j, idx As Short
		Dim TagID As String
		
		' The tag is read from outing CID before the loop, because the channel's index can differ
		' in each outing and is looked up again per slot.
		TagID = Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).TagID
		
		If OutingLoaded(FID) Then
			For i = 0 To 15
				If Folder(FID).File(i).FileLoaded Then
					j = FindChannelIndex(FID, i, TagID)
					If j <> -1 Then
						For idx = 0 To Folder(FID).File(i).LapCount - 1
							If Folder(FID).File(i).LapData(idx).Loaded Then
								Folder(FID).File(i).LapData(idx).Channel(j).Displayed = False
                                If Not FindCurrentChannel(i, idx) Then Folder(FID).File(i).LapData(idx).Loaded = False
							End If
						Next idx
						If Not FindCurrentLap(i) Then
							DeleteCurrentOuting(i)
						End If
					End If
				End If
			Next i
			LoadTreeData()
		End If
		
		Exit Sub
		
ErrLABEL: 
	End Sub
	
	
	''' <summary>
	''' Hides every channel on the current lap, unloads it, and moves to the first loaded lap left,
	''' or deletes the outing when none is. Refused while EntireOuting is set.
	''' </summary>
	Public Sub DeleteCurrentLap()
		
		On Error GoTo ErrLABEL
		
		Dim i As Short
		
		If Not EntireOuting Then
			For i = 0 To Folder(FID).File(CID).TotalChannels - 1
				Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(i).Displayed = False
			Next i
			Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Loaded = False
			If Not FindCurrentLap(CID) Then
				DeleteCurrentOuting(CID)
			Else
				LoadTreeData()
			End If
		Else
            MsgBox("Cannot delete lap when 'Entire Outing' is selected", MsgBoxStyle.Exclamation, "Delete Lap")
		End If
		
		Exit Sub
		
ErrLABEL: 
	End Sub
	
	
	''' <summary>
	''' Unloads outing slot ID, which need not be CID since DeleteGlobalChannel passes its loop
	''' index. Reports are marked for refresh and the datum is dropped when it was this outing, with
	''' DatumLap left as it is. Flags are cleared before the arrays are released, as in
	''' ReplaceAllOutings, and FindCurrentOuting then picks a new current outing; when none is
	''' visible all graphs are closed before the tree is rebuilt.
	''' </summary>
	Public Sub DeleteCurrentOuting(ByVal ID As Short) ' Deletes the current outing
		
		On Error GoTo ErrLABEL
		
		Dim i, j As Short
		
		Folder(FID).File(ID).FileLoaded = False
		Folder(FID).RefreshReports = True
		If ID = Folder(FID).DatumID Then Folder(FID).DatumID = -1
		For i = 0 To Folder(FID).File(ID).LapCount - 1
			Folder(FID).File(ID).LapData(i).Loaded = False
			For j = 0 To Folder(FID).File(ID).TotalChannels - 1
				Folder(FID).File(ID).LapData(i).Channel(j).Displayed = False
			Next j
		Next i
		
		'Lose all channel and math fns
		Folder(FID).File(ID).Channel = Nothing
		Folder(FID).File(ID).LapData = Nothing
		Folder(FID).File(ID).MathFn = Nothing
		Folder(FID).File(ID).Constants_Renamed = Nothing
		
		'Find the next outing
		If Not FindCurrentOuting() Then
			'No outing selected now so close all graphs.
			CloseAllGraphs()
		End If
		
		LoadTreeData()
		
		Exit Sub
		
ErrLABEL: 
	End Sub
	
	''' <summary>
	''' Like AddGlobalChannels, but every loaded lap first has all its channels hidden, so the
	''' chosen channels replace whatever was shown. The same color chaining applies, and the current
	''' channel follows the chosen tags only in the outing recorded as CurrentID, ending on the last
	''' one found there.
	''' </summary>
	Public Sub ReplaceAllChannels() ' Replaces the current channel
		
		On Error GoTo ErrLABEL
		
		Dim OldColor As Short
		Dim NewIndex As Boolean
		Dim i, j, ChannelIndex, idx As Short
		
		MessageText = "Replace All Channel(s) in Outings"
        frmChlSelect.ShowDialog()
		If ChannelChanged Then
			NewIndex = False
			For i = 0 To 15
				If Folder(FID).File(i).FileLoaded Then
					For j = 0 To Folder(FID).File(i).LapCount - 1
						If Folder(FID).File(i).LapData(j).Loaded Then
							'Reset the channels first - then add channels
							For ChannelIndex = 0 To Folder(FID).File(i).TotalChannels - 1
								Folder(FID).File(i).LapData(j).Channel(ChannelIndex).Displayed = False
							Next ChannelIndex
							For ChannelIndex = 0 To UBound(TagIDArray) - 1
								idx = FindChannelIndex(FID, i, TagIDArray(ChannelIndex))
								If idx > -1 Then
									Folder(FID).File(i).LapData(j).Channel(idx).Displayed = True
									If NewIndex Then
										Folder(FID).File(i).LapData(j).Channel(idx).Color = NextColor(OldColor)
									Else
										Folder(FID).File(i).LapData(j).Channel(idx).Color = Folder(FID).File(i).Channel(idx).ChlColor
									End If
									If i = Folder(FID).CurrentID Then Folder(FID).CurrentChannel = idx
									OldColor = Folder(FID).File(i).LapData(j).Channel(idx).Color
								End If
							Next ChannelIndex
							NewIndex = True
						End If
					Next j
				End If
			Next i
			LoadTreeData()
		End If
		
		Exit Sub
		
ErrLABEL: 
	End Sub
	
	''' <summary>
	''' Swaps the folder's current channel for the first channel chosen in the dialog, on every
	''' loaded lap of every loaded outing where that channel is shown; only TagIDArray(0) is used.
	''' ID and TagID hold channel indices found by tag in each outing. Colors chain as in
	''' AddGlobalChannels, and NewIndex turns True after each loaded lap visited even when nothing
	''' was swapped there, so default colors are used only in the first loaded lap of the first
	''' outing that has the channel.
	''' </summary>
	Public Sub ReplaceGlobalChannel() ' Replaces the current Global channel
		
		Dim newID As String
		Dim ID, TagID, OldColor As Short
		Dim NewIndex As Boolean
		Dim i, j As Short
		
		MessageText = "Replace Channel in all Outings"
        frmChlSelect.ShowDialog()
		If ChannelChanged Then
			' Read after the dialog closes, from the current outing's current channel.
			newID = Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).TagID
			NewIndex = False
			For i = 0 To 15
				If Folder(FID).File(i).FileLoaded Then
					ID = FindChannelIndex(FID, i, newID)
					If ID > -1 Then
						For j = 0 To Folder(FID).File(i).LapCount - 1
							If Folder(FID).File(i).LapData(j).Loaded Then
								If Folder(FID).File(i).LapData(j).Channel(ID).Displayed Then
									Folder(FID).File(i).LapData(j).Channel(ID).Displayed = False
									TagID = FindChannelIndex(FID, i, TagIDArray(0))
									If TagID > -1 Then 
										Folder(FID).File(i).LapData(j).Channel(TagID).Displayed = True
										If NewIndex Then
											Folder(FID).File(i).LapData(j).Channel(TagID).Color = NextColor(OldColor)
										Else
											Folder(FID).File(i).LapData(j).Channel(TagID).Color = Folder(FID).File(i).Channel(TagID).ChlColor
										End If 
										If i = Folder(FID).CurrentID Then Folder(FID).CurrentChannel = TagID
										OldColor = Folder(FID).File(i).LapData(j).Channel(TagID).Color
									End If
								End If
                                NewIndex = True
                            End If
                        Next j
                    End If
                End If
            Next i
            LoadTreeData()
        End If


	End Sub
	
	''' <summary>
	''' Hides the current channel on the current lap and shows every channel chosen in the dialog,
	''' the last one found becoming current; colors on the lap are left as they were. If no chosen
	''' tag exists in the outing, the lap is left with the old channel hidden and CurrentChannel
	''' still pointing at it.
	''' </summary>
	Public Sub ReplaceCurrentChannel() ' Replace current channel
		
		Dim i, TagID As Short
		
		MessageText = "Replace Channel in Lap"
        frmChlSelect.ShowDialog()
		If ChannelChanged Then
			Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(Folder(FID).CurrentChannel).Displayed = False
			For i = 0 To UBound(TagIDArray) - 1
				TagID = FindChannelIndex(FID, CID, TagIDArray(i))
				If TagID > -1 Then
					Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(TagID).Displayed = True
					Folder(FID).CurrentChannel = TagID
				End If
			Next i
			LoadTreeData()
		End If
		
	End Sub
	
	''' <summary>
	''' Moves the current lap's shown channels and colors, unchanged, to the first lap chosen in the
	''' dialog and makes that lap current. The old lap's channels are hidden only when the chosen
	''' lap is a different one.
	''' </summary>
	Public Sub ReplaceCurrentLap() ' Replaces the current lap with the one selected
		Dim i, j, k As Short
		
		If Not EntireOuting Then
            MessageText = "Replace Lap in Outing"
            If frmLapSelect.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                k = ReturnArray(0)
                For i = 0 To Folder(FID).File(CID).TotalChannels - 1
                    Folder(FID).File(CID).LapData(k).Channel(i).Displayed = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(i).Displayed
                    If k <> Folder(FID).File(CID).CurrentLap Then Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(i).Displayed = False
                    Folder(FID).File(CID).LapData(k).Channel(i).Color = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(i).Color
                Next i
                ' Loaded is cleared on the old lap before it is set on the new one: when the same
                ' lap is chosen both lines hit it, and this order leaves it loaded.
                Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Loaded = False
                Folder(FID).File(CID).LapData(k).Loaded = True
                Folder(FID).File(CID).CurrentLap = k

                LoadTreeData()
            End If
        Else
            MsgBox("Cannot replace lap when 'Entire Outing' is selected", MsgBoxStyle.Exclamation, "Replace Lap")
        End If
		
	End Sub
	
	
	''' <summary>
	''' Rebuilds the channel tree for folder FID and then refreshes everything that depends on it.
	''' Each node's tag is its parent's tag plus a fixed-width group, giving "000" for the root,
	''' "000:D" for the datum, "000:003" for outing 3, "000:003:002" for its lap 2 and
	''' "000:003:002:017" for channel 17; NodeTag and ShowCurrentNode rely on this shape. After the
	''' tree, the current outing's time window is clamped, tiles are counted, and properties,
	''' available channels and open graphs are refreshed in that order. Any error ends the rebuild
	''' where it happened, skipping the later steps.
	''' </summary>
	Public Sub LoadTreeData() ' Loads up the data into the tree
		
		On Error GoTo ErrLABEL
		
		Dim TH As System.Windows.Forms.TreeNode
		Dim i, j, k, m, Root, iOut, iCurrent, g, LastI As Short
        Dim LapTime As Integer
        Dim iDatum As Integer
        Dim Temp3 As Single
        Dim TempTime As Single
        Dim Session As String
        Dim Temp As String

		'Hide track info to start with and clear the treeview.
		With frmMDIForm
            .DGFolder.Dock = DockStyle.Fill
            .tvwChannels.Nodes.Clear()

            'Set the root node
            iCurrent = -1
            ' NodeTag goes back to 0 because the old nodes are gone; AddReplaceChannel and
            ' AddReplaceLap treat 0 like the root.
            NodeTag = 0
            TH = .tvwChannels.Nodes.Add("Root")
            TH.Text = "Folder - " & Folder(FID).Description
            TH.ImageIndex = 0
            TH.SelectedImageIndex = 0
            TH.Tag = "000"
            TH.ContextMenuStrip = .mnuFolder

            'The Datum child
            Root = TH.Index
            ' Counted up below, one per channel node added.
            Folder(FID).ChannelsDisplayed = 0

            If Not HideDatumNode Then
                LastI = TH.Index
                TH = .tvwChannels.Nodes(0).Nodes.Add("Child")
                If Folder(FID).DatumID <> -1 Then
                    ' LapTimes holds lap boundary times, so lap n lasts LapTimes(n + 1) -
                    ' LapTimes(n); with LapTimes(3) = 1000 and LapTimes(4) = 66200, lap 3 is 65200
                    ' before GetTimeOrSpeed formats it.
                    LapTime = (Folder(FID).File(Folder(FID).DatumID).LapData(Folder(FID).DatumLap + 1).LapTimes - Folder(FID).File(Folder(FID).DatumID).LapData(Folder(FID).DatumLap).LapTimes)
                    Temp = "Datum - " & Folder(FID).File(Folder(FID).DatumID).SessionInfo & " - "
                    ' The lap number shown is RaceLap + DatumLap in three digits, for example
                    ' RaceLap 10 and DatumLap 3 give "013".
                    TH.Text = Temp & Format((Folder(FID).File(Folder(FID).DatumID).RaceLap + Folder(FID).DatumLap), "000") & "  ("
                    TH.Text = TH.Text & LTrim(GetTimeOrSpeed((LapTime))) & ")"
                    frmMDIForm.mnuSelectDatumLap.Enabled = True
                    frmMDIForm.mnuDatumLap.Enabled = True
                Else
                    TH.Text = "Datum - (None)"
                    frmMDIForm.mnuSelectDatumLap.Enabled = False
                    frmMDIForm.mnuDatumLap.Enabled = False
                End If
                TH.ImageIndex = 2
                TH.SelectedImageIndex = 2
                TH.Tag = .tvwChannels.Nodes(LastI).Tag & ":D"
                TH.ContextMenuStrip = .mnuDatum
            End If

            'Populate the Outing Children
            For i = 0 To 15
                If Folder(FID).File(i).FileLoaded Then
                    'Adds the outing node
                    TH = .tvwChannels.Nodes(0).Nodes.Add("Child")
                    ' Two label layouts: track, session code from GetSession and date, or, with
                    ' RoadRaceFormat, session info, driver and track.
                    If Not RoadRaceFormat Then
                        Session = GetSession(Folder(FID).File(i).nSession)
                        TH.Text = RTrim(Folder(FID).File(i).Track) & " - " & Session & " - " & Folder(FID).File(i).FileDate
                    Else
                        TH.Text = Folder(FID).File(i).SessionInfo & " - " & RTrim(Folder(FID).File(i).Driver) & " - " & RTrim(Folder(FID).File(i).Track)
                    End If
                    TH.ImageIndex = 1
                    TH.SelectedImageIndex = 1
                    TH.Tag = .tvwChannels.Nodes(Root).Tag & ":" & Format(i, "000")
                    TH.ContextMenuStrip = .mnuOuting
                    iOut = TH.Index

                    For j = 0 To Folder(FID).File(i).LapCount - 1
                        If Folder(FID).File(i).LapData(j).Loaded Then
                            TH = .tvwChannels.Nodes(0).Nodes(iOut).Nodes.Add("Grandchild")
                            ' With EntireOuting the lap node stands for the whole outing, so its
                            ' time runs from boundary 0 to boundary LapCount.
                            If EntireOuting Then
                                LapTime = (Folder(FID).File(i).LapData(Folder(FID).File(i).LapCount).LapTimes - Folder(FID).File(i).LapData(0).LapTimes)
                                TH.Text = RTrim(Folder(FID).File(i).Driver) & " (" & LTrim(FormatTime(LapTime)) & ")"
                            Else
                                LapTime = (Folder(FID).File(i).LapData(j + 1).LapTimes - Folder(FID).File(i).LapData(j).LapTimes)
                                ' Shown as RaceLap + j in three digits, so RaceLap 10 and lap 2
                                ' give "012" followed by the lap time.
                                TH.Text = Format(Folder(FID).File(i).RaceLap + j, "000") & " - (" & LTrim(GetTimeOrSpeed((LapTime))) & ")"
                            End If
                            TH.ImageIndex = 2
                            TH.SelectedImageIndex = 2
                            TH.Tag = .tvwChannels.Nodes(0).Nodes(iOut).Tag & ":" & Format(j, "000")
                            TH.ContextMenuStrip = .mnuLap
                            ' Laps of a hidden outing are drawn gray; FindCurrentOuting and
                            ' GetTileCount also skip hidden outings.
                            If Folder(FID).File(i).OutingHidden Then
                                TH.ForeColor = Color.Gray
                            Else
                                TH.ForeColor = ForegroundColor
                            End If
                        End If
                        ' k takes the index of the node added last, which for a loaded lap is that
                        ' lap's node; the channel nodes below are added under
                        ' Nodes(iOut).Nodes(k).
                        k = TH.Index

                        'Populate the Channels
                        For m = 0 To Folder(FID).File(i).TotalChannels - 1
                            If Folder(FID).File(i).LapData(j).Channel(m).Displayed Then
                                TH = .tvwChannels.Nodes(0).Nodes(iOut).Nodes(k).Nodes.Add("Great Grandchild")
                                TH.Text = RTrim(Folder(FID).File(i).Channel(m).Label)
                                If Not Folder(FID).File(i).OutingHidden Then
                                    If SetColorNodes Then
                                        TH.ForeColor = Color.FromArgb(GetColorPalette(i, j, m))
                                    Else
                                        TH.ForeColor = ForegroundColor
                                    End If
                                Else
                                    TH.ForeColor = Color.Gray
                                End If
                                ' The channel ID range picks the icon: 0-63 gives 3, 64-111 gives
                                ' 4, 112-127 gives 5, 128-191 gives 6, 192-255 gives 11, 256-351
                                ' gives 3 again and anything else 7, so ID 100 shows icon 4.
                                ' LoadAvailableChannels uses the same table, and the two must be
                                ' kept in step.
                                Select Case Folder(FID).File(i).Channel(m).ChannelID
                                    Case 0 To 63
                                        TH.ImageIndex = 3
                                        TH.SelectedImageIndex = 3
                                    Case 64 To 111
                                        TH.ImageIndex = 4
                                        TH.SelectedImageIndex = 4
                                    Case 112 To 127
                                        TH.ImageIndex = 5
                                        TH.SelectedImageIndex = 5
                                    Case 128 To 191
                                        TH.ImageIndex = 6
                                        TH.SelectedImageIndex = 6
                                    Case 192 To 255
                                        TH.ImageIndex = 11
                                        TH.SelectedImageIndex = 11
                                        'To ensure any old csm file loads up correctly
                                    Case 256 To 287
                                        TH.ImageIndex = 3
                                        TH.SelectedImageIndex = 3
                                    Case 288 To 351
                                        TH.ImageIndex = 3
                                        TH.SelectedImageIndex = 3
                                    Case Else
                                        TH.ImageIndex = 7
                                        TH.SelectedImageIndex = 7
                                End Select
                                TH.Tag = .tvwChannels.Nodes(0).Nodes(iOut).Nodes(k).Tag & ":" & Format(m, "000")
                                TH.ContextMenuStrip = .mnuChannel
                                ' iCurrent records the node index of the current channel on the
                                ' current outing's current lap.
                                If (Folder(FID).CurrentID = i And Folder(FID).File(i).CurrentLap = j And m = Folder(FID).CurrentChannel) Then iCurrent = TH.Index
                                Folder(FID).ChannelsDisplayed = Folder(FID).ChannelsDisplayed + 1
                            End If
                        Next m
                    Next j
                End If
            Next i
            .tvwChannels.Nodes.Item(0).ExpandAll()
            ' Index 1 is the first outing only while the datum node occupies index 0, hence the
            ' HideDatumNode test.
            If Not HideDatumNode AndAlso .tvwChannels.Nodes.Item(0).Nodes.Count > 1 Then
                .tvwChannels.Nodes.Item(0).Nodes.Item(1).ExpandAll()
                .tvwChannels.Nodes.Item(0).Nodes.Item(1).Nodes.Item(0).ExpandAll()
            End If


            ' Get the longest lap and set the workingarray array.
            If OutingLoaded(FID) Then
                ' The window checks below run only when the folder has an outing loaded, since
                ' they read and write the CID slot's StartTime and EndTime.
                FindLongestLap()

                Temp3 = FindMaxEndTime()

                'Set the maximum end time

                'Performs some bounds checking on starttime and endtime.
                If (Folder(FID).UndoTimeIndex = 0) Then
                    ' UndoTimeIndex 0 resets the window to the full range 0 to the maximum end
                    ' time. Otherwise the existing window is kept but clamped: with a maximum of
                    ' 90, a window of 20 to 120 becomes 20 to 90, while 100 to 120 starts past the
                    ' end and is reset to 0 to 90.
                    Folder(FID).File(CID).StartTime = 0
                    Folder(FID).File(CID).EndTime = Temp3
                Else
                    If Folder(FID).File(CID).StartTime > Temp3 Then
                        Folder(FID).File(CID).StartTime = 0
                        Folder(FID).File(CID).EndTime = Temp3
                    Else
                        If Folder(FID).File(CID).EndTime > Temp3 Then
                            Folder(FID).File(CID).EndTime = Temp3
                        End If
                    End If
                End If
                Call GetTileCount()
            End If

            ' The support branch is added on every rebuild, even with no outing; its four items
            ' carry four-letter tags, matching the NodeTag 4 case that tvwChannels_DoubleClick
            ' handles for them.
            TH = .tvwChannels.Nodes(0).Nodes.Add("Child")
            TH.Text = "Support"
            TH.Expand()
            TH.ImageIndex = 11
            TH.SelectedImageIndex = 11
            g = TH.Index
            TH = .tvwChannels.Nodes(0).Nodes(g).Nodes.Add("GrandChild")
            ' The track item shows the name and official length only when the folder has a current
            ' track, and "(Empty)" otherwise.
            If RTrim(Folder(FID).CurrentTrack) <> "" Then
                TH.Text = RTrim(TrackName) & " - " & OfficialLength
            Else
                TH.Text = "(Empty)"
            End If
            TH.ImageIndex = 8
            TH.SelectedImageIndex = 8
            TH.Tag = "TRAK"
            TH = .tvwChannels.Nodes(0).Nodes(g).Nodes.Add("GrandChild")
            TH.Text = "Def : " & RTrim(DefVersion)
            TH.ImageIndex = 9
            TH.SelectedImageIndex = 9
            TH.Tag = "CDEF"
            TH = .tvwChannels.Nodes(0).Nodes(g).Nodes.Add("GrandChild")
            TH.Text = "Math Channels"
            TH.ImageIndex = 7
            TH.SelectedImageIndex = 7
            TH.Tag = "MATH"
            TH = .tvwChannels.Nodes(0).Nodes(g).Nodes.Add("GrandChild")
            TH.Text = "Constants"
            TH.ImageIndex = 10
            TH.SelectedImageIndex = 10
            TH.Tag = "CNST"
            .tvwChannels.Nodes(0).Nodes(g).Expand()

            'load the properties for the active outing and refresh open maps
            ShowProperties()
            ' Available channels follow the properties grid, and the redraw comes last so graphs
            ' use the time window clamped above.
            LoadAvailableChannels()

            'Redraw any open windows
            RedrawOpenWindows()

        End With


		Exit Sub

ErrLABEL:

    End Sub

    ''' <summary>
    ''' Groups every shown channel of every visible loaded outing and loaded lap into tiles by
    ''' TagID. The first occurrence of a tag opens a new tile with TilePosition 0; each later
    ''' occurrence gets that TileIndex and the tile's next count as TilePosition. If outing 0 shows
    ''' RPM and Speed and outing 1 shows RPM, RPM is tile 0 (positions 0 and 1), Speed is tile 1,
    ''' and NumberOfTiles is 2. Both ReDims clear the arrays on every call, so the counts start at
    ''' 0.
    ''' </summary>
    Public Sub GetTileCount() ' Gets the visible tile count
        Dim i, j, k, idx, TileIndex, Tiles As Short
        Dim found As Boolean
        Dim TagID() As String
        ReDim TileChannels(1023)
        ReDim TagID(1023)

        On Error GoTo ErrLABEL

        Tiles = 0

        For i = 0 To 15
            If Folder(FID).File(i).FileLoaded And (Not Folder(FID).File(i).OutingHidden) Then
                For j = 0 To Folder(FID).File(i).LapCount - 1
                    If Folder(FID).File(i).LapData(j).Loaded Then
                        For k = 0 To Folder(FID).File(i).TotalChannels - 1
                            If Folder(FID).File(i).LapData(j).Channel(k).Displayed Then
                                found = False
                                For idx = 0 To Tiles
                                    ' The stored tag is cut to 16 characters before it is compared
                                    ' with the trimmed channel tag.
                                    If Left(TagID(idx), 16) = RTrim(Folder(FID).File(i).Channel(k).TagID) Then
                                        Folder(FID).File(i).LapData(j).Channel(k).TileIndex = idx
                                        TileChannels(idx) = TileChannels(idx) + 1
                                        Folder(FID).File(i).LapData(j).Channel(k).TilePosition = TileChannels(idx)
                                        found = True
                                        Exit For
                                    End If
                                Next idx
                                If Not found Then
                                    Folder(FID).File(i).LapData(j).Channel(k).TilePosition = 0
                                    TagID(Tiles) = RTrim(Folder(FID).File(i).Channel(k).TagID)
                                    Folder(FID).File(i).LapData(j).Channel(k).TileIndex = Tiles
                                    Tiles = Tiles + 1
                                End If
                            End If
                        Next k
                    End If
                Next j
            End If
        Next i
        ' Left unchanged if an error, such as a 1025th distinct tag overrunning the 1024-entry
        ' arrays, sends control to the handler.
        NumberOfTiles = Tiles

        Exit Sub

ErrLABEL:
    End Sub

    ''' <summary>
    ''' For each loaded outing of folder FID, resets the flags of every math channel that has a term
    ''' of Type 3 whose Value is "Delta". Math channel m sits at StandardChannels + 2 + m, so with
    ''' StandardChannels 40, math channel 3 is slot 45; a channel with several such terms is reset
    ''' once per term.
    ''' </summary>
    Public Sub ResetDeltaMathChannels() 'Resets all channel flags for ALL outings
        Dim i, m, k, FnPos As Short
        Dim j As String

        On Error GoTo ErrLABEL

        For i = 0 To 15
            If Folder(FID).File(i).FileLoaded Then
                For m = 0 To MathChannels - 1
                    For k = 0 To Folder(FID).File(i).MathFn(m).Dimensions - 1
                        'Update the transform arrays - reset the disposition flags too
                        j = Folder(FID).File(i).MathFn(m).Fn(k).Value
                        If Folder(FID).File(i).MathFn(m).Fn(k).Type = 3 Then
                            If (j = "Delta") Then
                                FnPos = Folder(FID).File(i).StandardChannels + 2 + m
                                ResetChannelFlags(i, FnPos)
                            End If
                        End If
                    Next k
                Next m
            End If
        Next i

        Exit Sub

ErrLABEL:

    End Sub

    ''' <summary>
    ''' Lets a new lap of the datum outing be chosen. CID and CurrentID are switched to the datum
    ''' outing while the lap dialog is shown, then put back before LoadTreeData so the tree and
    ''' properties come back on the outing that was current. The restore after the If covers Cancel;
    ''' on OK it repeats the one already made. Delta math channels are reset before DatumLap takes
    ''' the first chosen lap, and nothing happens when no datum is set.
    ''' </summary>
    Public Sub ReplaceDatumLap() ' Replaces the datum lap from the current datum outing
        Dim Temp As Short

        If Folder(FID).DatumID <> -1 Then
            Temp = Folder(FID).CurrentID
            CID = Folder(FID).DatumID
            Folder(FID).CurrentID = CID
            MessageText = "Select Datum Lap"
            If frmLapSelect.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ResetDeltaMathChannels()
                Folder(FID).DatumLap = ReturnArray(0)
                CID = Temp
                Folder(FID).CurrentID = CID
                LoadTreeData()
            End If
            CID = Temp
            Folder(FID).CurrentID = CID
        End If
    End Sub

    ''' <summary>
    ''' Sets every lap back to -1, so OutingColorSet reports -1 afterwards.
    ''' </summary>
    Public Sub UndoOutingColor()
        Dim i As Short
        For i = 0 To Folder(FID).File(CID).LapCount - 1
            Folder(FID).File(CID).LapData(i).LapColor = -1
        Next i
        LoadTreeData()
    End Sub

    ''' <summary>
    ''' Moves the current lap's shown channels and colors to the next lap, unloading the current
    ''' lap, and makes the next lap current; on the last lap nothing happens. Unlike AddNextLap, the
    ''' colors are copied without a NextColor step.
    ''' </summary>
    Public Sub ReplaceWithNextLap() 'Replace this lap with the next
        Dim k, i As Short

        If Not EntireOuting Then
            k = Folder(FID).File(CID).CurrentLap
            If k < Folder(FID).File(CID).LapCount - 1 Then
                For i = 0 To Folder(FID).File(CID).TotalChannels - 1
                    Folder(FID).File(CID).LapData(k + 1).Channel(i).Displayed = Folder(FID).File(CID).LapData(k).Channel(i).Displayed
                    Folder(FID).File(CID).LapData(k).Channel(i).Displayed = False
                    Folder(FID).File(CID).LapData(k + 1).Channel(i).Color = Folder(FID).File(CID).LapData(k).Channel(i).Color
                Next i
                Folder(FID).File(CID).LapData(k).Loaded = False
                Folder(FID).File(CID).LapData(k + 1).Loaded = True
                Folder(FID).File(CID).CurrentLap = k + 1
                LoadTreeData()
            End If
        Else
            MsgBox("Cannot replace lap when 'Entire Outing' is selected", MsgBoxStyle.Exclamation, "Replace Lap")
        End If

    End Sub

    ''' <summary>
    ''' Mirror of ReplaceWithNextLap toward lap k - 1; on lap 0 nothing happens.
    ''' </summary>
    Public Sub ReplaceWithPrevious() ' Replace with the previous lap
        Dim i As Short
        Dim k As Short

        If Not EntireOuting Then
            k = Folder(FID).File(CID).CurrentLap
            If k > 0 Then
                For i = 0 To Folder(FID).File(CID).TotalChannels - 1
                    Folder(FID).File(CID).LapData(k - 1).Channel(i).Displayed = Folder(FID).File(CID).LapData(k).Channel(i).Displayed
                    Folder(FID).File(CID).LapData(k).Channel(i).Displayed = False
                    Folder(FID).File(CID).LapData(k - 1).Channel(i).Color = Folder(FID).File(CID).LapData(k).Channel(i).Color
                Next i
                Folder(FID).File(CID).LapData(k).Loaded = False
                Folder(FID).File(CID).LapData(k - 1).Loaded = True
                Folder(FID).File(CID).CurrentLap = k - 1
                LoadTreeData()
            End If
        Else
            MsgBox("Cannot replace lap when 'Entire Outing' is selected", MsgBoxStyle.Exclamation, "Replace Lap")
        End If

    End Sub

    ''' <summary>
    ''' Only the channel level (NodeTag 15) acts, opening GraphScalings for the current channel; the
    ''' other levels and the four support tags under NodeTag 4 have empty branches.
    ''' </summary>
    Private Sub tvwChannels_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) 'Double click to replace a channel
		
		Dim NodeName As String
		Select Case NodeTag
			Case 3
			Case 5
			Case 7
			Case 11
			Case 15
                GraphScalings()
                'Non navigable elements - support
			Case 4
				NodeName = NodeText
				Select Case NodeName
					Case "TRAK"
					Case "CDEF"
					Case "MATH"
					Case "CNST"
				End Select
		End Select
	End Sub
	
	''' <summary>
	''' Returns the index of the first channel shown on the current lap of the current outing, or 0,
	''' the Short default, when none is shown.
	''' </summary>
	Function NewChannelIndex() As Short ' Get the currently selected channel index
		
		Dim i As Short
		
		For i = 0 To Folder(FID).File(CID).TotalChannels - 1
			If Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(i).Displayed = True Then
				NewChannelIndex = i
				Exit For
			End If
		Next i
		
	End Function
	
	''' <summary>
	''' Keeps the time window at least 10 units wide: with StartTime 30 and EndTime 35 the end
	''' becomes 40 and the routine returns without drawing, and the next call passes the check.
	''' Otherwise, while the folder has an outing loaded, the selected graph tab is drawn and
	''' DoExcelReports runs.
	''' </summary>
	Public Sub RedrawOpenWindows()
		
		On Error GoTo ErrLABEL
		
        If (Folder(FID).File(CID).EndTime - Folder(FID).File(CID).StartTime) < 10 Then
            Folder(FID).File(CID).EndTime = Folder(FID).File(CID).StartTime + 10
            Exit Sub
        End If

        'Open the selected tab - this also updates the tab
        If OutingLoaded(FID) Then
            OpenSelectedTab()
            DoExcelReports()
        End If
		
		Exit Sub
		
ErrLABEL: 
	End Sub
	
	''' <summary>
	''' Draws the graph whose type is stored as the selected tab's Tag; a blank tag, which
	''' CloseSelectedGraph and CloseAllGraphs leave on tab 0, draws nothing. RemoveTrackLabels runs
	''' before any graph is drawn, and unknown types fall through doing nothing.
	''' </summary>
	Public Sub OpenSelectedTab() ' Opens and raises the selected graph window
		
		Dim gType As String
		
		With frmMDIForm
            
            gType = .tabGraphs.TabPages.Item(.tabGraphs.SelectedIndex).Tag
            If gType <> "" Then


                'Remove all trackmap channels before closing the window
                RemoveTrackLabels()

                Select Case gType

                'A tab is selected so open it
                    Case "Time Plot"
                        TimePlot.DrawTimePlot()
                    Case "Distance Plot"
                        DistancePlot.DrawDistancePlot()
                    Case "Frequency Plot"
                        FrequencyPlot.DrawFrequencyPlot()
                    Case "XY Plot"
                        XYPlot.DrawXYPlot()
                    Case "Histogram"
                        HistoPlot.DrawHistogramPlot()
                    Case "Numeric Plot"
                        DoNumericPlot()
                    Case "Track Report"
                        TrackReport.DoTrackReport()
                    Case Else
                End Select
            End If

        End With
		
	End Sub
	
	
	''' <summary>
	''' Opens a graph type at most once: when a tab with that tag exists, MapAlreadyLoaded selects
	''' it and nothing more happens. Otherwise the last tab is reused if its text is blank, or a new
	''' tab is added, and it gets the type as text, tag and icon. Setting SelectedIndex to the value
	''' it already has raises no selection change, so in that case the tab is drawn here directly.
	''' Each opening is logged in lstMessages, scrolled to the newest line.
	''' </summary>
	Public Sub OpenSelectedGraph(ByVal gType As String) ' Opens the graph
		
		Dim s As String
		
		With frmMDIForm
			
			If OutingLoaded(FID) Then
				If Not MapAlreadyLoaded(gType) Then
                    ' The tab count is passed as the new tab's text and replaced on the next line.
                    If .tabGraphs.TabPages.Item(.tabGraphs.TabCount - 1).Text <> "" Then .tabGraphs.TabPages.Add(.tabGraphs.TabCount)
                    'A new tab is opening so make it the same as the tag
                    .tabGraphs.TabPages.Item(.tabGraphs.TabCount - 1).Text = gType
                    .tabGraphs.TabPages.Item(.tabGraphs.TabCount - 1).Tag = gType
                    .tabGraphs.TabPages.Item(.tabGraphs.TabCount - 1).ImageIndex = GetImageIndex(gType)
                    'A new tab is opening so make it the selected tab and open it
                    If .tabGraphs.SelectedIndex = .tabGraphs.TabCount - 1 Then
						OpenSelectedTab()
					Else
                        .tabGraphs.SelectedIndex = .tabGraphs.TabCount - 1
					End If
                    s = ">Opening: " & gType
                    .lstMessages.Items.Add(s)
                    .lstMessages.TopIndex = .lstMessages.Items.Count - 1
                End If
            Else
                MsgBox("No Outing Loaded", MsgBoxStyle.Exclamation, "Graph Window")
            End If
        End With
		
		
	End Sub
	
	''' <summary>
	''' Unlisted types, including "Track Report", get icon 6.
	''' </summary>
	Function GetImageIndex(ByVal name As String) As Short ' Gets the image index for the respective graphtype
		
		Select Case name
			
			Case "Time Plot" 
                GetImageIndex = 0
			Case "Distance Plot" 
                GetImageIndex = 1
			Case "Frequency Plot" 
                GetImageIndex = 2
			Case "XY Plot" 
                GetImageIndex = 3
			Case "Histogram" 
                GetImageIndex = 4
			Case "Numeric Plot" 
                GetImageIndex = 5
			Case Else
                GetImageIndex = 6
		End Select
		
	End Function
	
	''' <summary>
	''' Has a side effect: the first tab whose Tag equals g becomes selected. Returns False, the
	''' default, when no tab matches.
	''' </summary>
	Function MapAlreadyLoaded(ByVal g As String) As Boolean ' Check if the selected map is already loaded
		
		'Checks if the selected tab with tag value gType is already open
		
		Dim i As Integer
		
		With frmMDIForm
            For i = 0 To .tabGraphs.TabCount - 1
                If .tabGraphs.TabPages.Item(i).Tag = g Then
                    .tabGraphs.SelectedIndex = i
                    MapAlreadyLoaded = True
                    Exit For
                End If
            Next i
        End With
		
	End Function
	
	''' <summary>
	''' Closes the selected graph tab, first deactivating the selected report entry when it is a
	''' Track Report. The last remaining tab is blanked instead of removed, so the strip keeps tab 0
	''' for OpenSelectedTab and for OpenSelectedGraph to reuse.
	''' </summary>
	Sub CloseSelectedGraph() ' Closes the total displayed graph
		
		
		With frmMDIForm
			
			If .tabGraphs.TabPages.Item(.tabGraphs.SelectedIndex).Tag = "Track Report" Then
				eData(SelectedReport).Active = False
			End If
			If .tabGraphs.TabCount = 1 Then
                .tabGraphs.TabPages.Item(0).Text = ""
                .tabGraphs.TabPages.Item(0).Tag = ""
            Else
                'remove selected tab
                .tabGraphs.TabPages.Remove(.tabGraphs.SelectedTab)
            End If
        End With

	End Sub
	
	''' <summary>
	''' Removes every tab from the last down to index 1, selecting each first because removal goes
	''' through SelectedTab, then blanks tab 0 so one empty tab remains. RemoveTrackLabels is called
	''' first, and a Track Report tab deactivates the selected report entry before it goes.
	''' </summary>
	Public Sub CloseAllGraphs() ' Closes all open graphs
		
		Const MapCount As Short = 6
		
		Dim i As Integer
		Dim s As String
		With frmMDIForm
            'Remove all trackmap channels before closing the window
            RemoveTrackLabels()


            For i = .tabGraphs.TabCount - 1 To 1 Step -1
                If .tabGraphs.TabPages.Item(i).Tag = "Track Report" Then
                    eData(SelectedReport).Active = False
                End If
                .tabGraphs.SelectedIndex = i
                .tabGraphs.TabPages.Remove(.tabGraphs.SelectedTab)
            Next i
            .tabGraphs.TabPages.Item(0).Text = ""
            .tabGraphs.TabPages.Item(0).Tag = ""
            s = ">Closing all maps"
            .lstMessages.Items.Add(s)
            .lstMessages.TopIndex = .lstMessages.Items.Count - 1
        End With
		
	End Sub
	
	
	''' <summary>
	''' Fills the two-column properties grid for the current outing, lap and channel, row by row
	''' through RCount. The 29 rows set by RowCount match exactly the rows written, 0 through 28, so
	''' a new row also needs RowCount raised. Section headers (Outing, Details, Lap Info, Channel,
	''' System) are bold on a button-face background. An error stops filling at that row, and later
	''' rows keep whatever they showed before.
	''' </summary>
	Public Sub ShowProperties() ' Displays the properties of the outing
		
		On Error GoTo ErrLABEL
		
		Dim RCount, FL As Short
		
		Dim Laps As Single
        Dim FontBold As Font
        Dim LapTime As Integer

		' Created new on every call.
		FontBold = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold)

		With frmMDIForm
			.DGFolder.ColumnHeadersVisible = False
			.DGFolder.RowHeadersVisible = False
			.DGFolder.ReadOnly = True
			.DGFolder.Visible = True
            .DGFolder.ContextMenuStrip = Nothing
			.DGFolder.ColumnCount = 2
			.DGFolder.RowCount = 29
			.DGFolder.Columns(0).Width = 80
			.DGFolder.Columns(1).Width = 180
			.DGFolder.MultiSelect = False
			
			'***************************************************************************
			RCount = 0 'Outing Header TITLE
            .DGFolder.Item(0, RCount).Value = " " & "+" & Space(3) & "Outing"
			.DGFolder.Rows(RCount).Cells(0).Style.BackColor = SystemColors.ButtonFace
			.DGFolder.Rows(RCount).Cells(1).Style.BackColor = SystemColors.ButtonFace
			.DGFolder.Rows(RCount).Cells(0).Style.Font = FontBold
			
			'*****************************************************************************
			RCount = RCount + 1 ' Outing Header FILE
            .DGFolder.Item(0, RCount).Value = "File"
            .DGFolder.Item(1, RCount).Value = Folder(FID).File(CID).SessionInfo
			
			'*****************************************************************************
			RCount = RCount + 1 ' Outing Header DATE
            .DGFolder.Item(0, RCount).Value = "Date"
            .DGFolder.Item(1, RCount).Value = Folder(FID).File(CID).FileDate
			
			'*****************************************************************************
			RCount = RCount + 1 ' Outing Color
            .DGFolder.Item(0, RCount).Value = "Color"
            ' When OutingColorSet gives -1 the number itself is shown; otherwise "####" is painted
            ' in lap 0's palette color.
            If OutingColorSet(CID) = -1 Then
                .DGFolder.Item(1, RCount).Value = OutingColorSet(CID)
            Else
                .DGFolder.Item(1, RCount).Value = "####"
                .DGFolder.Rows(RCount).Cells(1).Style.ForeColor = Color.FromArgb(ColorPalette(Folder(FID).File(CID).LapData(0).LapColor))
            End If

            '***************************************************************************
            RCount = RCount + 1
            .DGFolder.Item(0, RCount).Value = " " & "+" & Space(3) & "Details"
			.DGFolder.Rows(RCount).Cells(0).Style.BackColor = SystemColors.ButtonFace
			.DGFolder.Rows(RCount).Cells(1).Style.BackColor = SystemColors.ButtonFace
			.DGFolder.Rows(RCount).Cells(0).Style.Font = FontBold
			'*****************************************************************************
			RCount = RCount + 1 ' Outing DRIVER
            .DGFolder.Item(0, RCount).Value = "Driver"
            .DGFolder.Item(1, RCount).Value = Folder(FID).File(CID).Driver
			'*****************************************************************************
			RCount = RCount + 1 ' Outing CHASSIS
            .DGFolder.Item(0, RCount).Value = "Chassis"
            .DGFolder.Item(1, RCount).Value = Folder(FID).File(CID).CarName
			'*****************************************************************************
			RCount = RCount + 1 ' Outing TRACK
            .DGFolder.Item(0, RCount).Value = "Track"
            .DGFolder.Item(1, RCount).Value = Folder(FID).File(CID).Track
			'*****************************************************************************
			RCount = RCount + 1 ' Outing LAPS
            .DGFolder.Item(0, RCount).Value = "Laps"
            ' The range runs from RaceLap + 1 to RaceLap + LapCount + 1, so RaceLap 4 with 10 laps
            ' shows "5-15".
            .DGFolder.Item(1, RCount).Value = Folder(FID).File(CID).RaceLap + 1 & "-" & Folder(FID).File(CID).RaceLap + Folder(FID).File(CID).LapCount + 1

            '*****************************************************************************
            RCount = RCount + 1
            .DGFolder.Item(0, RCount).Value = "Fast Lap"
            FL = Folder(FID).File(CID).FastestLap
            ' Lap times are differences of consecutive LapTimes entries, as in LoadTreeData.
            LapTime = (Folder(FID).File(CID).LapData(FL + 1).LapTimes - Folder(FID).File(CID).LapData(FL).LapTimes)
            .DGFolder.Item(1, RCount).Value = GetTimeOrSpeed(LapTime)
            '*****************************************************************************
            RCount = RCount + 1
            .DGFolder.Item(0, RCount).Value = "Comment 1"
            .DGFolder.Item(1, RCount).Value = Folder(FID).File(CID).Comment1

            RCount = RCount + 1
            .DGFolder.Item(0, RCount).Value = "Comment 2"
            .DGFolder.Item(1, RCount).Value = Folder(FID).File(CID).Comment2


            RCount = RCount + 1
            .DGFolder.Item(0, RCount).Value = " " & "+" & Space(3) & "Lap Info"

            .DGFolder.Rows(RCount).Cells(0).Style.BackColor = SystemColors.ButtonFace
            .DGFolder.Rows(RCount).Cells(1).Style.BackColor = SystemColors.ButtonFace
            .DGFolder.Rows(RCount).Cells(0).Style.Font = FontBold
            '*****************************************************************************
            RCount = RCount + 1
            .DGFolder.Item(0, RCount).Value = "Lap"
            ' The lap number is RaceLap + CurrentLap, without the + 1 used in the Laps row.
            .DGFolder.Item(1, RCount).Value = Folder(FID).File(CID).RaceLap + Folder(FID).File(CID).CurrentLap
            '*****************************************************************************
            RCount = RCount + 1
            .DGFolder.Item(0, RCount).Value = "Lap Time"

            LapTime = (Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap + 1).LapTimes - Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).LapTimes)

            .DGFolder.Item(1, RCount).Value = GetTimeOrSpeed(LapTime)

            '*****************************************************************************
            RCount = RCount + 1
            .DGFolder.Item(0, RCount).Value = "Lap Color"
            .DGFolder.Item(1, RCount).Value = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).LapColor

            '*****************************************************************************
            RCount = RCount + 1
            .DGFolder.Item(0, RCount).Value = " " & "+" & Space(3) & "Channel"

            .DGFolder.Rows(RCount).Cells(0).Style.BackColor = SystemColors.ButtonFace
            .DGFolder.Rows(RCount).Cells(1).Style.BackColor = SystemColors.ButtonFace
            .DGFolder.Rows(RCount).Cells(0).Style.Font = FontBold
            '*****************************************************************************
            RCount = RCount + 1
            .DGFolder.Item(0, RCount).Value = "Channel"
            .DGFolder.Item(1, RCount).Value = Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).Label
            '*****************************************************************************
            RCount = RCount + 1
            .DGFolder.Item(0, RCount).Value = "Units"

            .DGFolder.Item(1, RCount).Value = Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).Units
            '*****************************************************************************
            RCount = RCount + 1
            .DGFolder.Item(0, RCount).Value = "Color"

            .DGFolder.Item(1, RCount).Value = "####"
            .DGFolder.Rows(RCount).Cells(1).Style.ForeColor = Color.FromArgb(ColorPalette(Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(Folder(FID).CurrentChannel).Color))
            '*****************************************************************************
            RCount = RCount + 1
            .DGFolder.Item(0, RCount).Value = "Filter"
            .DGFolder.Item(1, RCount).Value = DisplayFilter(Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).FilterType)
            '*****************************************************************************
            RCount = RCount + 1
            .DGFolder.Item(0, RCount).Value = "Rate"
            ' Frequency is multiplied by 1000 and shown without decimals, so 0.05 shows as "50
            ' Hz".
            .DGFolder.Item(1, RCount).Value = Format(1000 * Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).Frequency, "0") & " " & "Hz"
            '*****************************************************************************
            RCount = RCount + 1
            .DGFolder.Item(0, RCount).Value = " " & "+" & Space(3) & "System"

            .DGFolder.Rows(RCount).Cells(0).Style.BackColor = SystemColors.ButtonFace
            .DGFolder.Rows(RCount).Cells(1).Style.BackColor = SystemColors.ButtonFace
            .DGFolder.Rows(RCount).Cells(0).Style.Font = FontBold
            '*****************************************************************************
            RCount = RCount + 1
            .DGFolder.Item(0, RCount).Value = "ECU"
            .DGFolder.Item(1, RCount).Value = Folder(FID).File(CID).SerialNumber
            '*****************************************************************************
            RCount = RCount + 1
            .DGFolder.Item(0, RCount).Value = "Memory"

            ' Shown to one decimal place followed by "MB".
            Laps = Folder(FID).File(CID).MemInstalled
            Laps = (Laps * 1024) / 1024
            .DGFolder.Item(1, RCount).Value = Format(Laps, "0.0") & " " & "MB"
            '*****************************************************************************
            RCount = RCount + 1
            .DGFolder.Item(0, RCount).Value = "Cyclic"
            .DGFolder.Item(1, RCount).Value = Folder(FID).File(CID).CyclicCounter
            '*****************************************************************************
            RCount = RCount + 1
            .DGFolder.Item(0, RCount).Value = "Resets"
            .DGFolder.Item(1, RCount).Value = Folder(FID).File(CID).STBCResets
            '*****************************************************************************
            RCount = RCount + 1
            .DGFolder.Item(0, RCount).Value = "Firmware"
            .DGFolder.Item(1, RCount).Value = Format(Folder(FID).File(CID).Firmware, "0.0")
            '*****************************************************************************
            RCount = RCount + 1
            .DGFolder.Item(0, RCount).Value = "Checksum"
            ' Four upper-case hex digits with an H suffix, so 255 shows as "00FFH".
            .DGFolder.Item(1, RCount).Value = Folder(FID).File(CID).CheckSum.ToString("X4") & "H"
            RCount = RCount + 1
        End With
		
		Exit Sub
		
ErrLABEL: 
	End Sub
	
	''' <summary>
	''' Rebuilds the available-channel tree for the current outing: a root, one node for the outing
	''' labelled as in LoadTreeData, and under it one node for each channel not shown on the current
	''' lap. Each channel node's tag is its index in three digits, for example "017", while the root
	''' and outing carry "-1". The tree is then scrolled back to the row of TopNode.
	''' </summary>
	Public Sub LoadAvailableChannels() 'Displays the channels available for selection
		
		On Error GoTo ErrLABEL
		
		Dim i, j, n As Short
		Dim TH As New System.Windows.Forms.TreeNode
		Dim Session As String
		
		
		With frmMDIForm
            .tvwAvailable.Dock = DockStyle.Fill
            .tvwAvailable.Visible = True
            .tvwAvailable.Nodes.Clear()

            i = -1
            NodeTag = 0
            TH = .tvwAvailable.Nodes.Add("Root")
            TH.Text = "Available Channels"
            TH.ImageIndex = 0
            TH.SelectedImageIndex = 0
            TH.Tag = "-1"
            ' j is the root's index, 0, so Nodes(0).Nodes(j) below is the outing node just added.
            j = TH.Index

            If Folder(FID).File(CID).FileLoaded Then 'root for each shown ID
                TH = .tvwAvailable.Nodes(0).Nodes.Add("Child")
                If Not RoadRaceFormat Then
                    Callbacks.txt = GetSession(Folder(FID).File(CID).nSession)
                    TH.Text = RTrim(Folder(FID).File(CID).Track) & " - " & Callbacks.txt & " - " & Folder(FID).File(CID).FileDate
                Else
                    TH.Text = Folder(FID).File(CID).SessionInfo & " - " & RTrim(Folder(FID).File(CID).Driver) & " - " & RTrim(Folder(FID).File(CID).Track)
                End If
                TH.ImageIndex = 1
                TH.SelectedImageIndex = 1
                TH.Tag = "-1"

                For n = 0 To Folder(FID).File(CID).TotalChannels - 1
                    If Not Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(n).Displayed Then
                        TH = .tvwAvailable.Nodes(0).Nodes(j).nodes.Add("Grandchild")
                        TH.Text = RTrim(Folder(FID).File(CID).Channel(n).Label)
                        ' Same ID-to-icon table as LoadTreeData; changes belong in both.
                        Select Case Folder(FID).File(CID).Channel(n).ChannelID
                            Case 0 To 63
                                TH.ImageIndex = 3
                                TH.SelectedImageIndex = 3
                            Case 64 To 111
                                TH.ImageIndex = 4
                                TH.SelectedImageIndex = 4
                            Case 112 To 127
                                TH.ImageIndex = 5
                                TH.SelectedImageIndex = 5
                            Case 128 To 191
                                TH.ImageIndex = 6
                                TH.SelectedImageIndex = 6
                            Case 192 To 255
                                TH.ImageIndex = 11
                                TH.SelectedImageIndex = 11
                            Case 256 To 287
                                TH.ImageIndex = 3
                                TH.SelectedImageIndex = 3
                            Case 288 To 351
                                TH.ImageIndex = 3
                                TH.SelectedImageIndex = 3
                            Case Else
                                TH.ImageIndex = 7
                                TH.SelectedImageIndex = 7
                        End Select
                        TH.Tag = Format(n, "000")
                        TH.ContextMenuStrip = .mnuAvailable
                    End If
                Next n


            End If
            .tvwAvailable.Nodes(0).ExpandAll()
            ' If TopNode is Nothing or its index is beyond the new list, the error ends the
            ' routine here, after the tree is already filled.
            .tvwAvailable.TopNode = .tvwAvailable.Nodes.Item(0).Nodes.Item(0).Nodes(TopNode.Index)

        End With
		
		Exit Sub
		
ErrLABEL: 
	End Sub
	
	''' <summary>
	''' Builds a session code: a letter for x (0 T, 1 W, 2 Q, 3 E, anything else T) followed by x +
	''' 1, with x first clamped to 0 through 9. So 2 gives "Q3", 7 gives "T8", 15 gives "T10" and -3
	''' gives "T1". x is ByVal, so the clamp does not reach the caller.
	''' </summary>
	Public Function GetSession(ByVal x As Integer) As String
		
		Select Case x
			Case 0
				GetSession = "T"
			Case 1
				GetSession = "W"
			Case 2
				GetSession = "Q"
			Case 3
				GetSession = "E"
			Case Else
				GetSession = "T"
		End Select
		
		If (x < 0) Then
			x = 0
		ElseIf (x > 9) Then 
			x = 9
		End If
		
		GetSession = GetSession & CStr(x + 1)
		
	End Function
End Module
