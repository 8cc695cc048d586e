' Mouse, menu and toolbar handlers for the main window's graph area. Mouse events on picGraph map
' pixel positions into each loaded file's visible time or distance window: hovering moves the
' cursor, a left drag in the plot zooms, a left drag in the bottom strip pans, and a right click
' opens a context menu chosen by region and plot type. MouseMove stores the hover position in
' MxPos, and MouseUp uses it as the drag anchor, so MouseUp depends on MouseMove having run first.
' The other handlers toggle shared display flags or set shared values, then hand the work to
' shared routines, most often RedrawOpenWindows or LoadTreeData.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.IO
Imports DWORD = System.Int32
Imports calbeRa.modGlobals
Imports calbeRa.modAnalysis
Imports calbeRa.modGraphics
Imports calbeRa.modLogger

Partial Friend Class frmMDIForm
	Inherits System.Windows.Forms.Form

	Private Sub picGraph_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picGraph.MouseMove

		Dim NewMoveTime As Single
		Dim NewMoveDistance As Single
		Dim Channel As Short
		Dim PosX As Long
		Dim PosY As Long
		Dim Index As Integer
		Dim File As Integer
		PosX = CLng(e.Location.X)
		PosY = CLng(e.Location.Y)


		' Hover only: while the left button is held, MxPos and the per-file current positions keep
		' their values from the moment the drag started. MouseUp needs those values as the drag
		' anchor.
		If Not e.Button = System.Windows.Forms.MouseButtons.Left Then
			' The graph has a 50-pixel margin on each side, so the plot spans Width-100 pixels.
			' Clamping keeps the cursor inside that span.
			If PosX < 50 Then PosX = 50
			If PosX > picGraph.Width - 50 Then PosX = picGraph.Width - 50

			Select Case CurrentPlot
				' Maps the pixel linearly onto each file slot's visible time window, whether or
				' not a file is loaded. For example, with Width 600, PosX 300 and a window of 10
				' to 30, the offset is 250*20/500 = 10, so CurrentTime becomes 20.
				Case 0
					For File = 0 To 15
						NewMoveTime = ((PosX - 50) * (Folder(FID).File(File).EndTime - Folder(FID).File(File).StartTime) / (picGraph.Width - 50 - 50))
						Folder(FID).File(File).CurrentTime = NewMoveTime + Folder(FID).File(File).StartTime
					Next File
					ShowNumerics()
				' Same mapping over the distance window. CurrentTime is then looked up from the
				' distance on the file's current lap, so time-based readouts stay in step.
				Case 1
					For File = 0 To 15
						NewMoveDistance = ((PosX - 50) * (Folder(FID).File(File).EndDistance - Folder(FID).File(File).StartDistance) / (picGraph.Width - 50 - 50))
						Folder(FID).File(File).CurrentDistance = NewMoveDistance + Folder(FID).File(File).StartDistance
						Folder(FID).File(File).CurrentTime = GetCurrentTime(File, Folder(FID).File(File).CurrentLap, Folder(FID).File(File).CurrentDistance)
					Next File
					ShowNumerics()
				Case 4
					' The frequency cursor is the pixel's share of the frequency span, minus half
					' of EndFrequency.
					NewMoveTime = ((PosX - 50) * (Folder(FID).EndFrequency - Folder(FID).StartFrequency) / (picGraph.Width - 50 - 50))
					Folder(FID).CurrentFrequency = NewMoveTime - Folder(FID).EndFrequency / 2
					ShowFrequencyData(PosX, PosY)
				Case 2
					ShowXYData(PosX, PosY)
				Case 3
					ShowHistogramData(PosX, PosY)
			End Select
			' The clamped hover position becomes the anchor that MouseUp measures drags against.
			MxPos = PosX
			MyPos = PosY
			MoveCursor()
		ElseIf e.Button = System.Windows.Forms.MouseButtons.Left Then
		End If
		' The absolute position is recorded on every move, including during a left drag.
		ABSxPos = PosX
		ABSyPos = PosY
	End Sub

	Private Sub picGraph_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picGraph.MouseDown
		Dim PosY As Long
		PosY = CLng(e.Location.Y)
		' Shows the drag type being started: a split cursor for zooming in the plot area, or a
		' hand for panning in the bottom 35-pixel strip.
		If e.Button = System.Windows.Forms.MouseButtons.Left Then
			If PosY < picGraph.Height - 35 Then
				Cursor = System.Windows.Forms.Cursors.VSplit
			Else
				Cursor = System.Windows.Forms.Cursors.Hand
			End If
		End If
	End Sub

	Private Sub picGraph_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picGraph.MouseUp

		Dim CPos As System.Drawing.Point
		Dim MenuX As Integer
		Dim MenuY As Integer
		Dim PosX As Long
		Dim PosY As Long
		Dim File As Integer
		Dim NewStart As Single
		Dim NewStop As Single
		Dim LapID As Short

		PosX = CLng(e.Location.X)
		PosY = CLng(e.Location.Y)

		' Ends the drag feedback set by MouseDown and returns focus to the graph tabs.
		Cursor = System.Windows.Forms.Cursors.Default
		tabGraphs.Focus()

		Select Case e.Button
			Case System.Windows.Forms.MouseButtons.Left
				' The plot area is above the bottom 35-pixel strip. Below that line, a left drag
				' pans instead of zooming.
				If PosY < picGraph.Height - 35 Then
					If PosX < 50 Then PosX = 50
					If PosX > picGraph.Width - 50 Then PosX = picGraph.Width - 50
					' A zoom only happens for a rightward drag longer than 1% of the control
					' width. Leftward or short drags fall through to a plain click.
					If PosX - MxPos > picGraph.Width / 100 Then
						' The new time window runs from CurrentTime, which was set while hovering
						' at the anchor, to the time under the release point. For example, with
						' Width 600, a window of 0 to 100, anchor 150 and release 400: the start
						' is 100*100/500 = 20 and the end is 350*100/500 = 70. The release offset
						' must be computed before StartTime is overwritten.
						If CurrentPlot = 0 Then
							' The window is saved before any file changes, so Undo restores the
							' whole group of files together.
							SaveUndoTimes()
							For File = 0 To 15
								If Folder(FID).File(File).FileLoaded Then
									NewStart = CSng(((PosX - 50) * (Folder(FID).File(File).EndTime - Folder(FID).File(File).StartTime) / (picGraph.Width - 50 - 50)))
									NewStart = NewStart + Folder(FID).File(File).StartTime
									Folder(FID).File(File).StartTime = CInt(Folder(FID).File(File).CurrentTime)
									Folder(FID).File(File).EndTime = CInt(NewStart)
									' Distance bounds are recalculated from the new integer times,
									' so the distance view matches.
									Folder(FID).File(File).StartDistance = GetCurrentDistance(File, Folder(FID).File(File).StartTime)
									Folder(FID).File(File).EndDistance = GetCurrentDistance(File, Folder(FID).File(File).EndTime)
								End If
							Next File
							' Cached min/max/average values belong to the old window, so they are
							' cleared before redrawing.
							ResetMinMaxAvgFlags()
							RedrawOpenWindows()
						ElseIf CurrentPlot = 1 Then
							SaveUndoTimes()
							For File = 0 To 15
								If Folder(FID).File(File).FileLoaded Then
									NewStop = CSng(((PosX - 50) * (Folder(FID).File(File).EndDistance - Folder(FID).File(File).StartDistance) / (picGraph.Width - 50 - 50)))
									NewStop = NewStop + Folder(FID).File(File).StartDistance
									Folder(FID).File(File).StartDistance = Folder(FID).File(File).CurrentDistance
									Folder(FID).File(File).EndDistance = NewStop
									LapID = Folder(FID).File(File).CurrentLap
									Folder(FID).File(File).StartTime = GetCurrentTime(File, LapID, Folder(FID).File(File).StartDistance)
									Folder(FID).File(File).EndTime = GetCurrentTime(File, LapID, Folder(FID).File(File).EndDistance)
								End If
							Next File
							ResetMinMaxAvgFlags()
							RedrawOpenWindows()
						Else
							'do nothing
						End If
					Else
						' A click without a zoom only redraws when the measure cursor is on in
						' time or distance plots, or in XY plots.
						Select Case CurrentPlot
							Case 0, 1
								If MeasureCursor Then
									RedrawOpenWindows()
								End If
							Case 2
								RedrawOpenWindows()
						End Select
					End If

				Else
					' Pan: the pixel drag is scaled into the window span and subtracted, so
					' dragging right moves the window earlier. For example, span 100, plot width
					' 500 and a drag of +50 px give a shift of 10, so 30 to 130 becomes 20 to 120.
					If CurrentPlot = 0 Then
						SaveUndoTimes()
						For File = 0 To 15
							If Folder(FID).File(File).FileLoaded Then
								NewStart = CSng(((PosX - MxPos) * (Folder(FID).File(File).EndTime - Folder(FID).File(File).StartTime) / (picGraph.Width - 50 - 50)))
								Folder(FID).File(File).StartTime = CInt(Folder(FID).File(File).StartTime - NewStart)
								' If the start would go below zero, it is pinned at 0 and the end
								' is not moved, so the window shrinks rather than shifts.
								If Folder(FID).File(File).StartTime < 0 Then Folder(FID).File(File).StartTime = 0 Else Folder(FID).File(File).EndTime = CInt(Folder(FID).File(File).EndTime - NewStart)
							End If
						Next File
					ElseIf CurrentPlot = 1 Then
						SaveUndoTimes()
						For File = 0 To 15
							If Folder(FID).File(File).FileLoaded Then
								NewStop = CSng(((PosX - MxPos) * (Folder(FID).File(File).EndDistance - Folder(FID).File(File).StartDistance) / (picGraph.Width - 50 - 50)))
								Folder(FID).File(File).StartDistance = Folder(FID).File(File).StartDistance - NewStop
								If Folder(FID).File(File).StartDistance < 0 Then Folder(FID).File(File).StartDistance = 0 Else Folder(FID).File(File).EndDistance = Folder(FID).File(File).EndDistance - NewStop
							End If
						Next File
					Else
						'do nothing
					End If
					ResetMinMaxAvgFlags()
					RedrawOpenWindows()
				End If

			Case System.Windows.Forms.MouseButtons.Right
				' The menu position is the click offset plus the graph's place in the layout
				' (splitter distance and picGraph location, plus the split container's top).
				MenuX = CInt(SplitMain.SplitterDistance + picGraph.Location.X + PosX)
				CPos = SplitMain.Location
				MenuY = CInt(CPos.Y + picGraph.Location.Y + PosY)
				' The left margin is the axis area. Histograms get their own axis menu, plot type
				' 6 gets none, and every other plot type gets the shared axis menu.
				If PosX < 50 Then
					If CurrentPlot = 3 Then
						mnuHistoAxis.Show(MenuX, MenuY)
					ElseIf CurrentPlot = 6 Then
					Else
						mnuCurrentAxis.Show(MenuX, MenuY)
					End If
				ElseIf PosX > 50 And PosX < picGraph.Width - 50 Then
					Select Case CurrentPlot
						Case 0, 1
							' Undo is offered only when at least one window has been saved by
							' SaveUndoTimes.
							If Folder(FID).UndoTimeIndex = 0 Then mnuUndoLast.Enabled = False Else mnuUndoLast.Enabled = True
							mnuZoomTools.Show(MenuX, MenuY)
						Case 2
							mnuXYPlot.Show(MenuX, MenuY)
						Case 3
							mnuHistoAxis.Show(MenuX, MenuY)
						Case 8
							mnuTrackReport.Show(MenuX, MenuY)
					End Select
				End If

			Case System.Windows.Forms.MouseButtons.Middle

		End Select

	End Sub


	Private Sub DGFolder_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DGFolder.CellMouseClick
		Dim CellID As Short
		Dim Idx As Short
		Dim RowIndex As Short
		CellID = CShort(e.ColumnIndex)
		RowIndex = CShort(e.RowIndex)
		With Me
			' Rows 0, 4, 12, 16 and 22 act as group headers. Clicking one flips the visibility of
			' the rows beneath it up to the next header. Clicks on other rows change nothing.
			Select Case RowIndex
				Case 0
					For Idx = 1 To 3
						.DGFolder.Rows(Idx).Visible = Not .DGFolder.Rows(Idx).Visible
					Next
				Case 4
					For Idx = 5 To 11
						.DGFolder.Rows(Idx).Visible = Not .DGFolder.Rows(Idx).Visible
					Next
				Case 12
					For Idx = 13 To 15
						.DGFolder.Rows(Idx).Visible = Not .DGFolder.Rows(Idx).Visible
					Next
				Case 16
					For Idx = 17 To 21
						.DGFolder.Rows(Idx).Visible = Not .DGFolder.Rows(Idx).Visible
					Next
				Case 22
					For Idx = 23 To 28
						.DGFolder.Rows(Idx).Visible = Not .DGFolder.Rows(Idx).Visible
					Next
			End Select
		End With
	End Sub

	Private Sub mnuLockLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLockLayout.Click
		LayoutLocked = Not LayoutLocked
		mnuLockLayout.Checked = LayoutLocked
		SetLayoutLocks()
	End Sub

	''' <summary>
	''' Copies the LayoutLocked flag onto all three main splitters, so they are either all fixed or
	''' all movable.
	''' </summary>
	Public Sub SetLayoutLocks()
		If LayoutLocked Then
			SplitMain.IsSplitterFixed = True
			SplitGraph.IsSplitterFixed = True
			SplitFolder.IsSplitterFixed = True
		Else
			SplitMain.IsSplitterFixed = False
			SplitGraph.IsSplitterFixed = False
			SplitFolder.IsSplitterFixed = False
		End If
	End Sub

	''' <summary>
	''' The new splitter distance is kept in a shared setting, and the graphs are redrawn to fit the
	''' resized area.
	''' </summary>
	Private Sub SplitMain_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitMain.SplitterMoved
		MainSplitterSize = SplitMain.SplitterDistance
		RedrawOpenWindows()
	End Sub
	Private Sub SplitGraph_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitGraph.SplitterMoved
		GraphSplitterSize = SplitGraph.SplitterDistance
		RedrawOpenWindows()
	End Sub
	''' <summary>
	''' Moving the folder splitter only records its size. Unlike the other splitters, it does not
	''' trigger a redraw.
	''' </summary>
	Private Sub SplitFolder_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitFolder.SplitterMoved
		FolderSplitterSize = SplitFolder.SplitterDistance
	End Sub
	Private Sub SplitCursor_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitCursor.SplitterMoved
		CursorSplitterSize = SplitCursor.SplitterDistance
		RedrawOpenWindows()
	End Sub

	Private Sub mnuUndoLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUndoLast.Click
		UndoLastTimes()
	End Sub

	Private Sub mnuScrolLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuScrolLeft.Click, ToolStripButton20.Click
		ScrollLeft()
	End Sub

	Private Sub mnuScrollRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuScrollRight.Click, ToolStripButton21.Click
		ScrollRight()
	End Sub

	Private Sub mnuZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZoomIn.Click, ToolStripButton9.Click
		ZoomGraphIn()
	End Sub

	Private Sub mnuZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZoomOut.Click, ToolStripButton10.Click
		ZoomGraphOut()
	End Sub

	Private Sub mnuZoomAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZoomAll.Click, ToolStripButton11.Click
		SetEntireOuting()
	End Sub

	Private Sub mnuZoomCursor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuZoomCursor.Click
		ZoomCursor()
	End Sub

	Private Sub mnuGotoStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGotoStart.Click, TSBGotoStart.Click
		ZoomGraphStart()
	End Sub

	Private Sub mnuGotoEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGotoEnd.Click, TSBGotoEnd.Click
		ZoomGraphEnd()
	End Sub

	Private Sub mnuMoveMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMoveMax.Click
		GotoMaximum()
	End Sub

	Private Sub mnuMoveMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMoveMin.Click
		GotoMinimum()
	End Sub

	Private Sub mnuInsertBeacon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInsertBeacon.Click
		' In road race format this inserts a beacon. Otherwise it sets the run's start time
		' instead.
		If RoadRaceFormat Then
			InsertBeacon()
		Else
			SetRunStartTime()
		End If
	End Sub

	Private Sub mnuEventMarkers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEventMarkers.Click
		If EventMarkers Then
			EventMarkers = False
			mnuEventMarkers.Checked = False
		Else
			EventMarkers = True
			mnuEventMarkers.Checked = True
		End If
		RedrawOpenWindows()
	End Sub

	Private Sub mnuTileGraphs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTileGraphs.Click
		If TileGraphs Then
			TileGraphs = False
			mnuTileGraphs.Checked = False
		Else
			TileGraphs = True
			mnuTileGraphs.Checked = True
		End If
		RedrawOpenWindows()
	End Sub

	Private Sub mnuEntireOuting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEntireOuting.Click, ToolStripButton12.Click
		SetEntireOuting()
	End Sub

	''' <summary>
	''' Each graph command opens a graph by passing its plot name as a string to OpenSelectedGraph.
	''' </summary>
	Public Sub mnuGraph_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuGraph.Click, TimePlotToolStripMenuItem.Click
		OpenSelectedGraph("Time Plot")
	End Sub

	Private Sub mnuDistance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDistance.Click, DistanceToolStripMenuItem.Click
		OpenSelectedGraph("Distance Plot")
	End Sub

	Private Sub mnuFrequencyPlot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFrequencyPlot.Click, FrequencyToolStripMenuItem.Click
		OpenSelectedGraph("Frequency Plot")
	End Sub

	Private Sub mnuXYPlots_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuXYPlots.Click, XYPlotToolStripMenuItem.Click
		OpenSelectedGraph("XY Plot")
	End Sub

	Private Sub mnuHistogram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHistogram.Click, HistogramToolStripMenuItem.Click
		OpenSelectedGraph("Histogram")
	End Sub

	Private Sub mnuNumericData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNumericData.Click, NumericToolStripMenuItem.Click
		OpenSelectedGraph("Numeric Plot")
	End Sub

	Private Sub mnuPrintSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintSetup.Click
		' Page and printer settings are reset every time. Only the chosen orientation is copied to
		' the print document before printing starts.
		PageSetupDialog1.PageSettings = New System.Drawing.Printing.PageSettings()
		PageSetupDialog1.PrinterSettings = New System.Drawing.Printing.PrinterSettings()
		If PageSetupDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
			PrintDocument1.DefaultPageSettings.Landscape = PageSetupDialog1.PageSettings.Landscape
			mnuPrint.PerformClick()
		End If
	End Sub

	Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click, ToolStripButton6.Click, mnuGraphPrint.Click
		Dim g As Graphics
		With picGraph
			' The previous capture is disposed before being replaced, because memoryImage is
			' shared by printing and saving.
			If memoryImage IsNot Nothing Then memoryImage.Dispose()
			memoryImage = New Bitmap(.Size.Width, .Size.Height)
			g = Graphics.FromImage(memoryImage)
			' Copies the graph's on-screen pixels into the bitmap. The source corner is built from
			' layout offsets: splitter distance, split container top, toolstrip height and tab
			' strip height.
			g.CopyFromScreen(SplitMain.SplitterDistance, SplitMain.Location.Y + ToolStrip1.Height + tabGraphs.Height, 0, 0, .Size)
		End With
		PrintDocument1.Print()
		g.Dispose()

	End Sub

	Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
		' Draws the captured bitmap scaled to fill the page margins.
		e.Graphics.DrawImage(memoryImage, e.MarginBounds)
	End Sub

	Private Sub mnuGraphSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGraphSave.Click
		Dim g As Graphics
		Dim FileName As String
		With picGraph
			If memoryImage IsNot Nothing Then memoryImage.Dispose()
			memoryImage = New Bitmap(.Size.Width, .Size.Height)
			g = Graphics.FromImage(memoryImage)
			g.CopyFromScreen(SplitMain.SplitterDistance, SplitMain.Location.Y + ToolStrip1.Height + tabGraphs.Height, 0, 0, .Size)
			' The image is saved as a GIF in the data directory, named after the selected tab's
			' text. A later save of the same tab replaces the earlier file.
			FileName = DataDirectory & "\"
			FileName = FileName & tabGraphs.TabPages.Item(tabGraphs.SelectedIndex).Text & ".gif"
			memoryImage.Save(FileName, System.Drawing.Imaging.ImageFormat.Gif)
			g.Dispose()
		End With

	End Sub

	Private Sub mnuFile_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile.DropDownOpening
		Dim Index As Integer
		' Replacing outings is enabled only when the current file slot holds a loaded file.
		If Not Folder(FID).File(CID).FileLoaded Then
			mnuReplaceOutings.Enabled = False
		Else
			mnuReplaceOutings.Enabled = True
		End If
		' All ten recent-file entries are hidden first, then only the non-empty slots are shown
		' with their paths.
		For Index = 0 To 9
			mnuRecentFiles.DropDownItems(Index).Visible = False
		Next
		For Index = 0 To 9
			If RecentFiles(Index) <> "" Then
				mnuRecentFiles.DropDownItems(Index).Visible = True
				mnuRecentFiles.DropDownItems(Index).Text = RecentFiles(Index)
			End If
		Next

	End Sub

	Private Sub mnuR0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuR0.Click, mnuR1.Click, mnuR2.Click, mnuR3.Click, mnuR4.Click, mnuR5.Click, mnuR6.Click, mnuR7.Click, mnuR8.Click, mnuR9.Click
		Dim Lap As Short
		Dim Selection As String
		Dim ColorSet As Integer
		' The clicked item's Tag is the index into RecentFiles. It is read late-bound, which works
		' because Option Strict is off.
		Selection = RecentFiles(sender.tag)
		' The outing colour set is read before loading, and it is applied to every lap of the
		' newly loaded file.
		ColorSet = OutingColorSet(CID)
		' An outing that is already loaded is not reloaded, but the tree is refreshed either way.
		If OutingNotLoaded(Selection) Then
			LoadNewOuting(Selection)
			For Lap = 0 To Folder(FID).File(CID).LapCount - 1
				Folder(FID).File(CID).LapData(Lap).LapColor = ColorSet
			Next
		End If
		LoadTreeData()
	End Sub

	Private Sub mnuWindow_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWindow.DropDownClosed
		Dim I As Integer
		For I = 0 To tabGraphs.TabCount - 1
			' Removes the per-tab items that DropDownOpening added after the menu's first eight
			' fixed entries. This relies on the tab count not having changed since the menu
			' opened.
			mnuWindow.DropDownItems.RemoveAt(8)
		Next I
	End Sub

	Private Sub mnuWindow_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWindow.DropDownOpening
		Dim I As Integer
		Dim NewMenuItem As ToolStripMenuItem
		Dim MAX_ITEMS As Integer = tabGraphs.TabCount - 1
		' Adds one item per graph tab, carrying the tab's text and Tag, and checks the selected
		' tab. DropDownClosed removes these items again.
		For I = 0 To MAX_ITEMS
			NewMenuItem = New ToolStripMenuItem()
			NewMenuItem.Name = tabGraphs.TabPages.Item(I).Text
			NewMenuItem.Text = tabGraphs.TabPages.Item(I).Text
			NewMenuItem.Tag = tabGraphs.TabPages.Item(I).Tag
			If I = tabGraphs.SelectedIndex Then NewMenuItem.Checked = True
			mnuWindow.DropDownItems.Add(NewMenuItem)
		Next
	End Sub

	Private Sub mnuECUCalibration_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuECUCalibration.Click, ToolStripButton17.Click
		OpenECUEditWindow()
	End Sub

	Private Sub mnuXYConnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuXYConnect.Click
		XYConnected = Not XYConnected
		RedrawOpenWindows()
	End Sub

	Private Sub mnuSelectXAxis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectXAxis.Click
		' MessageText sets the channel dialog's prompt. After OK, the selected channel's TagID
		' becomes the X axis for XY plots.
		MessageText = "Select X Axis"
		If frmChannels.ShowDialog() = Windows.Forms.DialogResult.OK Then
			AxisXYChannel = Folder(FID).File(CID).Channel(SelectedChannel).TagID
			RedrawOpenWindows()
		End If
	End Sub

	Private Sub mnuHistoTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHistoTime.Click
		HistoTimeScale = Not HistoTimeScale
		RedrawOpenWindows()
	End Sub

	''' <summary>
	''' Reads the colour of the current channel on the current lap of the current file. If the user
	''' picks a different colour, it is written to both the lap's channel and the file's channel,
	''' and the tree is reloaded.
	''' </summary>
	Public Sub ChangeChannelColor()
		Dim CurrentColor As Integer
		Dim NewColor As Integer
		CurrentColor = Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(Folder(FID).CurrentChannel).Color
		NewColor = GetNewColor(CShort(CurrentColor), True)
		If NewColor <> CurrentColor Then
			Folder(FID).File(CID).LapData(Folder(FID).File(CID).CurrentLap).Channel(Folder(FID).CurrentChannel).Color = NewColor
			Folder(FID).File(CID).Channel(Folder(FID).CurrentChannel).ChlColor = CShort(NewColor)
			LoadTreeData()
		End If
	End Sub
	Private Sub mnuChannelColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTraceColor.Click, mnuChannelColor.Click, mnuAxisColor.Click, mnuHistoColor.Click
		ChangeChannelColor()
	End Sub

	Private Sub mnuNextAxis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNextAxis.Click, mnuNextHisto.Click
		NextCurrentChannel()
	End Sub

	Private Sub mnuPreviousAxis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPreviousAxis.Click, mnuPreviousHisto.Click
		PreviousCurrentChannel()
	End Sub

	Private Sub mnuCloseWindow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCloseWindow.Click
		CloseSelectedGraph()
	End Sub

	Private Sub mnuCloseAllWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCloseAllWindows.Click
		CloseAllGraphs()
	End Sub

	Private Sub mnuHistoScalings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHistoScalings.Click
		GraphScalings()
	End Sub

	Private Sub mnuHistoParameters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHistoParameters.Click
		GraphParameters()
	End Sub

	Private Sub mnuHistoBins_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHistoBins.Click
		' NumericValue and NumericText are shared with the input dialog. The result is clamped to
		' 4 to 32 bins, so an entry of 50 becomes 32.
		NumericValue = HistogramBins
		NumericText = "Histogram Bins"
		If frmDataIn.ShowDialog() = Windows.Forms.DialogResult.OK Then
			If NumericValue < 4 Then NumericValue = 4
			If NumericValue > 32 Then NumericValue = 32
			HistogramBins = CShort(NumericValue)
			RedrawOpenWindows()
		End If
	End Sub
	Private Sub mnuHistoScale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHistoScale.Click
		NumericValue = HistogramScale
		NumericText = "Histogram Scale"
		If frmDataIn.ShowDialog() = Windows.Forms.DialogResult.OK Then
			' The histogram scale is clamped to 10 to 100. Nothing changes if the dialog is
			' cancelled.
			If NumericValue < 10 Then NumericValue = 10
			If NumericValue > 100 Then NumericValue = 100
			HistogramScale = NumericValue
			RedrawOpenWindows()
		End If
	End Sub

	Private Sub mnuXYLineFit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuXYLineFit.Click
		XYLineFit = Not XYLineFit
		' Line fit and curve fit cannot both be on: turning one on turns the other off.
		If XYLineFit Then XYCurveFit = False
		RedrawOpenWindows()
	End Sub

	Private Sub mnuXYCurveFit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuXYCurveFit.Click
		XYCurveFit = Not XYCurveFit
		If XYCurveFit Then XYLineFit = False
		RedrawOpenWindows()
	End Sub

	Private Sub mnuShiftBeacon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShiftBeacon.Click
		' Every beacon edit first needs an outing loaded in the current folder. After a successful
		' edit, the current-ID flags are reset so positions are found again.
		If OutingLoaded(FID) Then
			If frmShiftBeacon.ShowDialog() = Windows.Forms.DialogResult.OK Then
				ResetCurrentIDFlags()
				RedrawOpenWindows()
			End If
		Else
			MsgBox("No Outing Loaded", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Edit Beacons")
		End If
	End Sub

	Private Sub mnuDeleteBeacon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteBeacon.Click
		If OutingLoaded(FID) Then
			' After the beacon dialog returns OK, the tree is reloaded rather than just redrawn,
			' because the beacon data has changed.
			If frmInsertBeacon.ShowDialog() = Windows.Forms.DialogResult.OK Then
				ResetCurrentIDFlags()
				LoadTreeData()
			End If
		Else
			MsgBox("No Outing Loaded", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Edit Beacons")
		End If
	End Sub

	Private Sub mnuDeleteAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDeleteAll.Click
		If OutingLoaded(FID) Then
			DeleteAllBeacons()
			ResetCurrentIDFlags()
			LoadTreeData()
		Else
			MsgBox("No Outing Loaded", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Edit Beacons")
		End If
	End Sub

	Private Sub mnuChlMacro0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChlMacro0.Click, mnuChlMacro1.Click, mnuChlMacro2.Click, mnuChlMacro3.Click, mnuChlMacro4.Click, mnuChlMacro5.Click, mnuChlMacro6.Click, mnuChlMacro7.Click, mnuChlMacro8.Click, mnuChlMacro9.Click
		Dim Group As Integer
		' The menu item's Tag carries the channel group number that is opened.
		Group = sender.tag
		OpenGroup(Group)
	End Sub
End Class
