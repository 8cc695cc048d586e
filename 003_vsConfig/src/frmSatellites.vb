''' <summary>
''' Shows which channel is assigned to each of four slots on one of four satellite pages in
''' SetupData. The user switches pages with option buttons and reassigns a slot by clicking an LED,
''' which opens frmChannels as a dialog. CurrentPage picks the SetupData.Sats entry that is read and
''' written, and SelectedChannel carries the value to and from the dialog. LoadSatNames redraws the
''' four labels after load, after a page change and after a confirmed pick.
''' </summary>
Friend Class frmSatellites
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index into SetupData.Sats, set to 0 on load and to the Tag of the option button that
    ''' changed.
    ''' </summary>
    Dim CurrentPage As Short

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Me.Close()

    End Sub

    Private Sub frmSatellites_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Right Then

        ElseIf KeyCode = System.Windows.Forms.Keys.Left Then

        ElseIf KeyCode = System.Windows.Forms.Keys.Escape Then

            Me.Close()

        End If

    End Sub

    Public Sub GetNewChannel(ByRef Index As Short)

        ' Preloads the dialog with the current assignment; only an OK result writes it back, so
        ' Cancel leaves SetupData unchanged.
        SelectedChannel = SetupData.Sats(CurrentPage).Channel(Index)

        If (frmChannels.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            SetupData.Sats(CurrentPage).Channel(Index) = SelectedChannel
            LoadSatNames()
        End If

    End Sub

    Public Sub LoadSatNames()

        Dim Index As Integer
        Dim lIndex As Integer

        For Index = 0 To 3

            lIndex = (SetupData.Sats(CurrentPage).Channel(Index))
            ' The value from ValidateChannel, not the raw stored number, is used to index
            ' tmpChannel.
            lIndex = ValidateChannel(lIndex)

            Select Case Index
                Case 0
                    lblChannel0.Text = RTrim(tmpChannel(lIndex).Label)
                Case 1
                    lblChannel1.Text = RTrim(tmpChannel(lIndex).Label)
                Case 2
                    lblChannel2.Text = RTrim(tmpChannel(lIndex).Label)
                Case 3
                    lblChannel3.Text = RTrim(tmpChannel(lIndex).Label)
            End Select

        Next Index

    End Sub

    Private Sub frmSatellites_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        CurrentPage = 0

        LoadSatNames()

    End Sub

    Private Sub LED_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LED4.Click, LED3.Click, LED2.Click, LED1.Click

        Dim Index As Short

        ' The clicked LED's Tag, converted late-bound to Short, becomes the slot index passed on.
        Index = eventSender.tag
        GetNewChannel(Index)

    End Sub

    Private Sub optPage_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optPage3.CheckedChanged, optPage2.CheckedChanged, optPage1.CheckedChanged, optPage0.CheckedChanged
        Dim Index As Short = eventSender.tag
        ' The option button's Tag is used as the page number.
        CurrentPage = Index
        LoadSatNames()
    End Sub

    Private Sub LED1_ValueChanged(ByVal sender As Object, ByVal e As Iocomp.Classes.ValueDoubleEventArgs) Handles LED1.ValueChanged

    End Sub
End Class
