Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
''' <summary>
''' Edits the shared SplitSegments list in place; a copy taken at load lets Cancel, Exit and Escape
''' put it back.
''' </summary>
Friend Class frmTrackSplits
  Inherits System.Windows.Forms.Form
  ''' <summary>
  ''' Half-width in pixels of the square hit zone around each trackpoint, so a click must land
  ''' within a 20 x 20 box.
  ''' </summary>
  Const CLICKZONE As Short = 10 'Mouse Click area on GPS Track
  '
  Dim TempSplitCount As Short 'Temporary Count of Splits
  Dim TempSplitSegments() As Integer 'Temporary Starts of Split Segments
  ''' <summary>
  ''' Index into TrackData, not into SplitSegments; zero hides the cursor.
  ''' </summary>
  Dim CurrentSplit As Short 'Identify current selected Split Segment
  ''' <summary>
  ''' Index into SplitSegments of the split chosen by right-click; set only there.
  ''' </summary>
  Dim CurrentSegment As Short 'Identify current selected Segment List Number

  '----------------------------------------------------------------------------------------------------------------
  ' frmTrackSplits_Load : Initialise Data
  '----------------------------------------------------------------------------------------------------------------
  Private Sub frmTrackSplits_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

    NumericText = "Split Distance"
    TempSplitCount = SplitCount
    ' ReDim to TempSplitCount gives TempSplitCount + 1 slots, so the inclusive loop also copies
    ' the top slot.
    ReDim TempSplitSegments(TempSplitCount)
    Dim I As Short
    For I = 0 To TempSplitCount
      TempSplitSegments(I) = SplitSegments(I)
    Next
    CurrentSplit = 250
    DrawSplitTrack()
  End Sub


  '----------------------------------------------------------------------------------------------------------------
  ' frmTrackSplits_FormStart : Add a new Split to the Array
  ' AddNewSplit
  '----------------------------------------------------------------------------------------------------------------
  Sub AddNewSplit()

    'If splits are being created so 
    '-------------------------------
    If CurrentSplit > 0 Then
      ' Get user to enter save split number
      '------------------------------------
      NumericValue = TrackData(CurrentSplit).TPDistance
      ' NumericValue holds the distance at the cursor when the dialog opens and is read back after
      ' OK.
      If frmDataIn.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
        ' Only distances above zero and up to TrackDistance are taken; anything else is dropped
        ' without a message.
        If NumericValue > 0 And NumericValue <= TrackDistance Then
          ' expand array of splits if required 
          '-----------------------------------
          SplitSegments(SplitCount) = NumericValue
          ' The new value sits in the top slot, index SplitCount, so the sort must run before the
          ' count is raised. The array then grows by one, leaving a top slot for the end-of-track
          ' value written on save.
          ShuffleSplits()
          DrawSplitTrack() 'Redraw Split Segments
          ' Increase array control variable
          '--------------------------------
          ReDim Preserve SplitSegments(UBound(SplitSegments) + 1)
          SplitCount = SplitCount + 1
          SplitSegments(SplitCount) = TrackDistance
        End If
      End If
    End If

  End Sub

  '----------------------------------------------------------------------------------------------------------------
  ' frmTrackSplits_FormStart : Clear all current Splits - start again
  ' ClearAllSplits
  '----------------------------------------------------------------------------------------------------------------
  Sub ClearAllSplits()

    If MsgBox("Delete all currently defined Splits", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Edit Splits") = MsgBoxResult.Yes Then
      ' Leaves two slots: a zero start at index 0 and a top slot that save fills with
      ' TrackDistance.
      SplitCount = 1
      ReDim SplitSegments(SplitCount)
      SplitSegments(0) = 0
      DrawSplitTrack() 'Redraw Split Segments
    End If

  End Sub

  '----------------------------------------------------------------------------------------------------------------
  ' frmTrackSplits_FormStart : Draw a marker at each Split
  ' DrawAllSplits(ByRef g As System.Drawing.Graphics)
  '----------------------------------------------------------------------------------------------------------------
  Sub DrawAllSplits(ByRef g As System.Drawing.Graphics)
    ' Any runtime error ends the drawing without a message, keeping markers already drawn.
    On Error GoTo ErrorHandler

    Dim Scr As System.Drawing.Point
    Dim ColourPointer As Short
    Dim I As Short

    ' Starts at 1 so the zero start marker at index 0 gets no cross. Walks trackpoints in order
    ' and moves to the next split once the distance reaches it, so SplitSegments must be sorted
    ' ascending; two splits between the same pair of trackpoints share the next point.
    ColourPointer = 1
    If SplitCount > 0 Then
      ' Scroll through all trackpoints
      '-------------------------------
      For I = 0 To XYDataValues - 1
        If TrackData(I).TPDistance >= SplitSegments(ColourPointer) Then
          ' The first trackpoint never gets a cross.
          If I > 0 And I < XYDataValues Then

            ' Calculate the screen coordinates of the current point
            '------------------------------------------------------
            Scr.X = TrackStartX + (TrackData(I).TPXPos * PixelsPerMeter) + 1.5
            Scr.Y = TrackStartY + (TrackData(I).TPYPos * PixelsPerMeter) + 1.5
            ' Draw new segment
            '-----------------
            g.DrawLine(Pens.Black, Scr.X - 12, Scr.Y, Scr.X + 12, Scr.Y)
            g.DrawLine(Pens.Black, Scr.X, Scr.Y - 12, Scr.X, Scr.Y + 12)

          End If
          ColourPointer = ColourPointer + 1
          If ColourPointer > SplitCount Then Exit Sub
        End If
      Next I

    End If

    Exit Sub
ErrorHandler:

  End Sub
  '----------------------------------------------------------------------------------------------------------------
  ' DrawSplitCursor(ByRef g As System.Drawing.Graphics)
  ' This procedure handles the drawing of the splittrack cursor
  '----------------------------------------------------------------------------------------------------------------
  Sub DrawSplitCursor(ByRef g As System.Drawing.Graphics, ByVal i As Short)
    Dim tempX As Short 'Location of Cursor X
    Dim tempY As Short 'Location of Cursor Y

    ' Tests the field, not the parameter; with CurrentSplit at 0 neither the cursor nor the labels
    ' change.
    If CurrentSplit <> 0 Then

      tempX = (TrackStartX + TrackData(i).TPXPos * PixelsPerMeter + 1.5)
      tempY = (TrackStartY + TrackData(i).TPYPos * PixelsPerMeter + 1.5)

      g.DrawLine(Pens.Black, tempX, 0, tempX, picTrkSplit.Height)
      g.DrawLine(Pens.Black, 0, tempY, picTrkSplit.Width, tempY)


      ' Only the label text changes; the distance is shown as stored, not converted.
      If Folder(FID).File(CID).MetricUnits Then
        lblData.Text = "Distance : " & TrackData(i).TPDistance & " mtrs"
      Else
        lblData.Text = "Distance : " & TrackData(i).TPDistance & " feet"
      End If
      ' Position is stored as degrees times 10,000,000: 515000000 shows as "Lat : 51.5000 deg".
      lblLat.Text = "Lat : " + Format(TrackData(i).TPSGPSLat / 10000000, "0.0000") & " deg"
      lblLong.Text = "Long : " + Format(TrackData(i).TPSGPSLong / 10000000, "0.0000") & " deg"

    End If
  End Sub

  '----------------------------------------------------------------------------------------------------------------
  ' frmTrackSplits_FormStart : Reload the original Splits
  ' ReloadTempSplits
  '----------------------------------------------------------------------------------------------------------------
  Sub ReloadTempSplits()
    Dim I As Short

    ' Reload the Temporary Splits
    '----------------------------
    SplitCount = TempSplitCount
    ' Replaces the array, dropping any edits made since load.
    ReDim SplitSegments(SplitCount)
    For I = 0 To SplitCount
      SplitSegments(I) = TempSplitSegments(I)
    Next

  End Sub

  '----------------------------------------------------------------------------------------------------------------
  ' frmTrackSplits_FormStart : Restore the default Splits
  ' RestoreAllSplits
  '----------------------------------------------------------------------------------------------------------------
  Sub RestoreAllSplits()
    Dim I As Short

    If MsgBox("Restore all default Splits", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Edit Splits") = MsgBoxResult.Yes Then
      ' SegmentMarkers must hold TrackSegments + 1 entries, index 0 to TrackSegments.
      SplitCount = TrackSegments
      ReDim SplitSegments(TrackSegments)
      For I = 0 To TrackSegments
        SplitSegments(I) = SegmentMarkers(I)
      Next
      DrawSplitTrack() 'Redraw Split Segments
    End If

  End Sub

  '----------------------------------------------------------------------------------------------------------------
  ' frmTrackSplits_FormStart : Save And Exit - Sort the Splits first
  ' SaveAllSplits()
  '----------------------------------------------------------------------------------------------------------------
  Sub SaveAllSplits()
    Dim templong As Integer 'Holds Swap temp Longs
    Dim I As Short 'Local counter
    Dim temp As Short 'Holds Sort Loop Status


    ' Sort the grid (most times should only be a single pass)
    '--------------------------------------------------------

    Do
      temp = 0
      ' Sorts indices 0 to SplitCount - 1 only, since the top slot is overwritten with
      ' TrackDistance straight after.
      For I = 0 To SplitCount - 2
        If SplitSegments(I) > SplitSegments(I + 1) Then
          ' swap
          '-----
          templong = SplitSegments(I)
          SplitSegments(I) = SplitSegments(I + 1)
          SplitSegments(I + 1) = templong
          temp = I
        End If
      Next I
    Loop While temp

    ' Must add the end of track as a split marker
    '--------------------------------------------

    SplitSegments(SplitCount) = TrackDistance

    SaveNewSplits()

    ' Closes whether or not anything was written.
    Dim myForm As frmTrackSplits = Me
    myForm.Close()

  End Sub
  '----------------------------------------------------------------------------------------------------------------
  ' SaveNewSplits : Write the new splits data
  '----------------------------------------------------------------------------------------------------------------
  Sub SaveNewSplits()
    Dim I As Short
    Dim Name As String
    Dim FileNo As Short

    ' Assign current directory name
    '------------------------------
    Name = Folder(FID).CurrentTrack

    ' With no splits nothing is written and the copy taken at load is put back instead.
    If SplitCount > 0 Then
      ' Open the 'Saves' file for the current FID 
      '-------------------------------------------
      FileNo = FreeFile()
      ' Binary mode without a record number writes at the current position, so the header
      ' overwrites the start of the file and the rest stays as it was.
      FileOpen(FileNo, Name, OpenMode.Binary) 'Open(Track File Name)

      ' Update the track header
      '-------------------------
      TrackHeader.THSplitCount = SplitCount
      ' THSplitSegments must have at least SplitCount + 1 slots, as index SplitCount carries the
      ' end-of-track value.
      For I = 0 To SplitCount
        TrackHeader.THSplitSegments(I) = SplitSegments(I)
      Next I

      ' save the track header 
      '-----------------------
      FilePut(FileNo, TrackHeader)
      FileClose(FileNo)
    Else
      ReloadTempSplits()
    End If
  End Sub

  '----------------------------------------------------------------------------------------------------------------
  ' frmTrackSplits_FormStart : Shuffle Splits
  ' ShuffleSplits
  '----------------------------------------------------------------------------------------------------------------
  Sub ShuffleSplits() 'Shuffle Splits
    Dim templong As Integer 'Holds Swap temp Longs
    Dim I As Short 'Local counter
    Dim temp As Short 'Holds Sort Loop Status

    ' Sort the grid (most times should only be a single pass)
    '--------------------------------------------------------
    Do

      temp = 0
      ' Unlike the save sort, this includes the top slot at index SplitCount, where AddNewSplit
      ' places a new value.
      For I = 0 To SplitCount - 1
        If SplitSegments(I) > SplitSegments(I + 1) Then
          ' swap
          '-----
          templong = SplitSegments(I)
          SplitSegments(I) = SplitSegments(I + 1)
          SplitSegments(I + 1) = templong
          temp = I
        End If
      Next I

    Loop While temp

  End Sub

  Private Sub cmdAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click
    AddNewSplit()
  End Sub

  Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
    'Reload the original Temporary List

    ReloadTempSplits()

    Dim myForm As frmTrackSplits = Me
    myForm.Close()

  End Sub

  Private Sub cmdClear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClear.Click
    ClearAllSplits()
  End Sub

  Private Sub cmdRestore_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRestore.Click
    RestoreAllSplits()
  End Sub

  Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
    SaveAllSplits()
  End Sub

  Private Sub frmTrackSplits_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
    Dim Shift As Short = e.KeyData \ &H10000
    '
    Select Case e.KeyCode
      Case System.Windows.Forms.Keys.Left
      Case System.Windows.Forms.Keys.Right
      Case System.Windows.Forms.Keys.Up
      Case System.Windows.Forms.Keys.Down
      ' Steps ten trackpoints and wraps: at 5, PageUp gives -5 and jumps to XYDataValues. Passing
      ' XYDataValues wraps to 0, which hides the cursor.
      Case System.Windows.Forms.Keys.PageUp 'Step Back in route
        CurrentSplit = CurrentSplit - 10
        If CurrentSplit < 0 Then CurrentSplit = XYDataValues
        DrawSplitTrack()
      Case System.Windows.Forms.Keys.PageDown 'Step Forward in route
        CurrentSplit = CurrentSplit + 10
        If CurrentSplit > XYDataValues Then CurrentSplit = 0
        DrawSplitTrack()
      Case System.Windows.Forms.Keys.Tab
      Case System.Windows.Forms.Keys.Return
      ' Goes through the Cancel button, so Escape also restores the load-time splits.
      Case System.Windows.Forms.Keys.Escape : cmdCancel.PerformClick()
    End Select
  End Sub

  '----------------------------------------------------------------------------------------------------------------
  ' DrawSplitTrack
  ' This procedure handles the drawing of the all splitTracks
  '----------------------------------------------------------------------------------------------------------------
  Sub DrawSplitTrack()
    On Error GoTo ErrorHandler
    Dim bmp As Bitmap
    Dim g As Graphics

    ' Drawn off-screen first and then copied into the picture box. On an error before the copy,
    ' the old image stays.
    bmp = New Bitmap(picTrkSplit.Width, picTrkSplit.Height)

    g = Graphics.FromImage(bmp)
    ' Layers go track, split markers, then cursor, so the cursor is drawn on top.
    g.Clear(Color.White)

    ' Draw Track Route with markers
    '------------------------------
    Call DrawTrack(g, Me.picTrkSplit)

    ' Draw the Markers
    '-----------------
    Call DrawAllSplits(g)
    ' Draw the Cursor
    '----------------
    Call DrawSplitCursor(g, CurrentSplit)
    g.Dispose()

    Dim oldImage As Image = picTrkSplit.Image
    picTrkSplit.Image = New Bitmap(bmp)
    If oldImage IsNot Nothing Then oldImage.Dispose()
    bmp.Dispose()

    Exit Sub
ErrorHandler:

  End Sub

  Public Sub mnuAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAbout.Click
    frmAbout.ShowDialog()
  End Sub

  Public Sub mnuAddSplit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAddSplit.Click
    AddNewSplit()
  End Sub

  Public Sub mnuClearSplit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuClearSplit.Click
    ClearAllSplits()
  End Sub

  Public Sub mnuDeleteSplit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuDeleteSplit.Click
    On Error GoTo ErrorHandler
    Dim I As Short

    ' If splits are being created so 
    '-------------------------------
    If CurrentSegment > 0 Then
      ' Index 0 is the start of track and is never deleted. Entries above CurrentSegment move down
      ' one and the array keeps its size: [0, 500, 900, 2000] with count 3, deleting index 1,
      ' gives [0, 900, 2000, 2000] with count 2.
      For I = CurrentSegment To SplitCount - 1
        SplitSegments(I) = SplitSegments(I + 1)
      Next I
      SplitCount = SplitCount - 1
      DrawSplitTrack() 'Redraw Split Segments

    End If

    Exit Sub
ErrorHandler:

  End Sub

  Public Sub mnuEditSplit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditSplit.Click

    ' If splits are being created so 
    '-------------------------------
    If CurrentSplit > 0 Then
      NumericValue = TrackData(CurrentSplit).TPDistance
      ' Get user to enter save split number
      '------------------------------------
      If frmDataIn.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

        If NumericValue > 0 And NumericValue <= TrackDistance Then
          ' Just update the Split array
          '----------------------------
          SplitSegments(CurrentSegment) = NumericValue
          ShuffleSplits()
          DrawSplitTrack() 'Redraw Split Segments
        End If
      End If
    End If

  End Sub

  Public Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
    ' Same as Cancel: the load-time splits are restored before closing.
    ReloadTempSplits()

    Dim myForm As frmTrackSplits = Me
    myForm.Close()

  End Sub

  Public Sub mnuPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrint.Click
  End Sub

  Public Sub mnuPrintSetup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrintSetup.Click
  End Sub

  Public Sub mnuRestore_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuRestore.Click
    RestoreAllSplits()
  End Sub

  Public Sub mnuSaveSplits_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSaveSplits.Click
    SaveAllSplits()
  End Sub

  Private Sub picTrkSplit_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTrkSplit.MouseUp
    Dim x2 As Single = CSng(e.Location.X)
    Dim y2 As Single = CSng(e.Location.Y)
    '
    Dim I As Short
    Dim J As Short
    Dim XP As Object
    Dim YP As Integer
    '
    Select Case e.Button
      Case System.Windows.Forms.MouseButtons.Right 'Right Mouse - Select / Delete Cutting Mark

        ' The first trackpoint inside the click zone wins; the scan stops there even if no split
        ' is near it.
        For I = 0 To XYDataValues
          XP = TrackStartX + (TrackData(I).TPXPos * PixelsPerMeter)
          YP = TrackStartY + (TrackData(I).TPYPos * PixelsPerMeter)
          If x2 > (XP - CLICKZONE) And x2 < (XP + CLICKZONE) _
                  And y2 > YP - CLICKZONE And y2 < YP + CLICKZONE Then
            ' is there a Split near
            '---------------------------------------------------------------
            For J = 0 To SplitCount
              ' A split counts as near when within 200 distance units of the clicked trackpoint.
              ' Both indices are set only when one is found, and the first match opens the context
              ' menu.
              If Math.Abs(TrackData(I).TPDistance - SplitSegments(J)) < 200 Then
                CurrentSplit = I
                CurrentSegment = J
                mnuSplits.Show(x2 + Me.Left + picTrkSplit.Left, y2 + Me.Top + picTrkSplit.Top)
                Exit For
              End If
            Next J
            Exit For
          End If
        Next I
        '
      Case System.Windows.Forms.MouseButtons.Left ' Left Mouse  'Set Current Trackpoint or Split segment
        ' Left click moves the cursor only. CurrentSegment keeps its value from the last
        ' right-click, so Edit and Delete still act on that split.
        For I = 0 To XYDataValues
          XP = TrackStartX + (TrackData(I).TPXPos * PixelsPerMeter)
          YP = TrackStartY + (TrackData(I).TPYPos * PixelsPerMeter)
          If x2 > (XP - CLICKZONE) And x2 < (XP + CLICKZONE) _
                  And y2 > YP - CLICKZONE And y2 < YP + CLICKZONE Then
            ' Set the current trackpoint
            '---------------------------------------------------------------
            CurrentSplit = I
            DrawSplitTrack()
            Exit For
          End If
        Next I

    End Select

  End Sub

End Class
