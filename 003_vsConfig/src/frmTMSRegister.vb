' Shows a list of 64 channels for the current car and edits the ambient pressure setting. Load
' calls LoadTMSData, shows the stored pressure, selects channel 0 and fills the list. Clicking a
' row records its channel in SelectedChannel. Double-click or Enter opens frmTMSEdit, and the list
' is rebuilt only if ChannelChanged is set. OK stores the pressure, calls CloseSetupFile and then
' SaveTMSData, and closes the form.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Class frmTMSRegister
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Maps a type code of 0 to 3 to a position label; any other code gives an empty string, which
	''' leaves the list's type column blank.
	''' </summary>
	Function FindTMSType(ByVal t As Short) As String

		Select Case t

			Case 0
				FindTMSType = "L Front"

			Case 1
				FindTMSType = "R Front"

			Case 2
				FindTMSType = "L Rear"

			Case 3
				FindTMSType = "R Rear"

			Case Else
				FindTMSType = ""

		End Select

	End Function

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

		Dim Temp As Short

		' Ambient pressure is stored in tenths of psi, e.g. 14.7 becomes 147; text that is not a
		' number gives 0, and values above 3276.7 are held at the Short's maximum.
		Temp = Math.Min(Math.Max(Val(Me.txtPressure.Text) * 10, 0), Short.MaxValue)

		If Temp < 0 Then Temp = 0

		SetupData.TMSAmbient = Temp

		CloseSetupFile()

		SaveTMSData()

		' Closes the form by reusing the Cancel handler.
		cmdCancel.PerformClick()

	End Sub

	Private Sub frmTMSRegister_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case KeyCode

			Case System.Windows.Forms.Keys.Escape

				Call cmdCancel.PerformClick()

		End Select
	End Sub

	Sub EditOneChannel()

		frmTMSEdit.ShowDialog()

		If ChannelChanged Then
			Call LoadChannelData()
		End If

	End Sub

	Private Sub frmTMSRegister_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

		LoadTMSData()

		Me.txtPressure.Text = FormatDecimal((SetupData.TMSAmbient / 10))

		Me.txtPressure.SelectionLength = Len(Me.txtPressure.Text)

		SelectedChannel = 0

		LoadChannelData()

	End Sub

	Private Sub lvwTMS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwTMS.Click

		' Tag holds the row's channel number, set when LoadChannelData builds the list.
		SelectedChannel = sender.FocusedItem.tag

	End Sub

	Private Sub lvwTMS_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lvwTMS.DoubleClick
		EditOneChannel()
	End Sub

	Private Sub lvwTMS_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lvwTMS.KeyDown

		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case KeyCode

			Case System.Windows.Forms.Keys.Enter

				EditOneChannel()

		End Select
	End Sub

	Sub LoadChannelData()

		Dim lvItem As System.Windows.Forms.ListViewItem
		Dim index As Short = -1
		Dim i As Short
		Dim Temp As String
		Dim Temp2 As Single

		' Any error, such as CurrentCar being outside tmsData, jumps to Done, leaving a partly
		' filled list with no selection.
		On Error GoTo Done

		Me.lvwTMS.Items.Clear()

		For i = 0 To 63

			lvItem = Me.lvwTMS.Items.Add("")

			lvItem.Text = Format(i, "000")
			lvItem.Tag = i

			' Joins four IDs into three-digit groups, so IDs 1, 2, 3 and 4 give "001-002-003-004".
			Temp = Format(tmsData(CurrentCar - 1).Data(i).ID0, "000")
			Temp = Temp & "-" & Format(tmsData(CurrentCar - 1).Data(i).ID1, "000")
			Temp = Temp & "-" & Format(tmsData(CurrentCar - 1).Data(i).ID2, "000")
			Temp = Temp & "-" & Format(tmsData(CurrentCar - 1).Data(i).ID3, "000")

			Me.lvwTMS.Items(i).SubItems.Add(Temp)
			Me.lvwTMS.Items(i).SubItems.Add(FindTMSType(tmsData(CurrentCar - 1).Data(i).Type))

			' An offset of 128 stands for zero. A stored 0 counts as unset and is written back to
			' tmsData as 128. So 130 shows "02" and 120 shows "-08".
			If tmsData(CurrentCar - 1).Data(i).Offset = 0 Then tmsData(CurrentCar - 1).Data(i).Offset = 128

			Temp2 = tmsData(CurrentCar - 1).Data(i).Offset - 128

			Me.lvwTMS.Items(i).SubItems.Add(Format(Temp2, "00"))

			If i = SelectedChannel Then

				index = lvItem.Index

			End If

		Next i

		' Reselects the row for SelectedChannel, so the selection survives a rebuild.
		If index >= 0 Then Me.lvwTMS.Items(index).Selected = True

Done:

	End Sub
End Class
