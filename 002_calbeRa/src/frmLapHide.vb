Option Explicit On
Imports VB = Microsoft.VisualBasic
''' <summary>
''' Lets the user mark laps of the current file, Folder(FID).File(CID), as hidden. Load fills a
''' checked list whose item order matches the LapData indexes, and OK writes each check state back
''' to Hidden.
''' </summary>
Friend Class frmLapHide
	Inherits System.Windows.Forms.Form

       Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
           Me.Close()
       End Sub

       Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
           Dim I As Short

           For I = CShort(0) To CShort(lstLaps.Items.Count - 1)
               If lstLaps.GetItemChecked(I) Then
                   Folder(FID).File(CID).LapData(I).Hidden = True
               Else
                   Folder(FID).File(CID).LapData(I).Hidden = False
               End If
           Next I

           Me.Close()
       End Sub

       Private Sub frmLapHide_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
           Dim KeyCode As Short = eventArgs.KeyCode
           Dim Shift As Short = eventArgs.KeyData \ &H10000

           ' Arrow keys, Tab and Return match an empty case and do nothing. Escape acts like
           ' Cancel.
           Select Case KeyCode
               Case System.Windows.Forms.Keys.Left, System.Windows.Forms.Keys.Right, System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Tab, System.Windows.Forms.Keys.Return

               Case System.Windows.Forms.Keys.Escape
                   Call cmdCancel.PerformClick()
               Case Else
           End Select
       End Sub

       ''' <summary>
       ''' Lap I's value is LapData(I+1).LapTimes minus LapData(I).LapTimes, so LapData must hold
       ''' LapCount+1 entries. The label number is RaceLap+I, padded to three digits.
       ''' </summary>
       Private Sub frmLapHide_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
           Dim S As String
           Dim I As Short
           Dim Lap As Short
           Dim Value As Integer

           lstLaps.Items.Clear()

           For I = CShort(0) To CShort(Folder(FID).File(CID).LapCount - 1)
               Value = Folder(FID).File(CID).LapData(I + 1).LapTimes - Folder(FID).File(CID).LapData(I).LapTimes
               Lap = Folder(FID).File(CID).RaceLap + I
               If AverageSpeed Then
                   If Value > 0 Then
                       ' Speed is OfficialLength*3600000/Value. For example, OfficialLength 2 and
                       ' Value 72000 give 100. A Value of zero or less shows " --- " instead of
                       ' dividing.
                       S = VB.Format(Lap, "000") & Space(4) & FormatDecimal(OfficialLength * 3600000 / Value)
                   Else
                       S = VB.Format(Lap, "000") & Space(4) & " --- "
                   End If
               Else
                   S = VB.Format(Lap, "000") & Space(4) & FormatTime(Value)
               End If
               lstLaps.Items.Add(S)

               If Folder(FID).File(CID).LapData(I).Hidden Then
                   lstLaps.SetItemChecked(I, True)
               End If
           Next I

           ' CurrentLap must lie between 0 and LapCount-1, or setting SelectedIndex throws.
           lstLaps.SelectedIndex = Folder(FID).File(CID).CurrentLap

       End Sub

       ''' <summary>
       ''' A double-click applies the check states through the OK handler.
       ''' </summary>
       Private Sub lstLaps_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstLaps.DoubleClick
           cmdOK.PerformClick()
           Me.Close()
       End Sub

       Private Sub lstLaps_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lstLaps.KeyDown
           Dim KeyCode As Short = eventArgs.KeyCode
           Dim Shift As Short = eventArgs.KeyData \ &H10000

           Select Case KeyCode
               ' Return applies the check states through the OK handler, in the same way as a
               ' double-click.
               Case System.Windows.Forms.Keys.Return
                   cmdOK.PerformClick()
               Case Else
           End Select

       End Sub

   End Class
