' A channel picker dialog lists the channels of Folder(FID).File(CID) and lets the user narrow the
' list by typing a prefix. Load sizes the ItemData array and fills the list. Each keystroke in the
' list edits SortKey and rebuilds the list through LoadChannels. OK or a double click writes the
' chosen channel's index to SelectedChannel.
Option Explicit On
Friend Class frmChannels
    Inherits System.Windows.Forms.Form
    Private SortKey As String
    ''' <summary>
    ''' Maps each visible list position to its channel index, because filtering makes the two
    ''' differ.
    ''' </summary>
    Private ItemData() As Integer
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()

    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        ' Nothing is selected, so DialogResult is cleared and no channel is chosen.
        If lstChannels.SelectedIndex < 0 Then DialogResult = System.Windows.Forms.DialogResult.None : Exit Sub
        SelectedChannel = ItemData(lstChannels.SelectedIndex)
        Me.Close()

    End Sub

    Private Sub frmChannels_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier flags sit above bit 16 of KeyData. Shift gives 1, Control 2 and Alt 4.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Left

            Case System.Windows.Forms.Keys.Right

            Case System.Windows.Forms.Keys.Up

            Case System.Windows.Forms.Keys.Down

            Case System.Windows.Forms.Keys.Tab

            Case System.Windows.Forms.Keys.Escape
                cmdCancel.PerformClick()

            Case System.Windows.Forms.Keys.Return

        End Select
    End Sub

    Public Sub LoadChannels()
        ' On any error the routine jumps to the label and ends silently, which can leave the list
        ' partly filled.
        On Error GoTo EHLoadChannels

        lstChannels.Items.Clear()

        Dim iX As Short
        Dim iC As Short = 0
        For iX = 0 To Folder(FID).File(CID).TotalChannels - 1
            ' The match ignores case, because SortKey holds only uppercase letters, spaces and
            ' underscores. With SortKey "AB", a label "abc1" passes.
            If UCase(Strings.Left(Folder(FID).File(CID).Channel(iX).Label, Len(SortKey))) = SortKey Or SortKey = "" Then
                lstChannels.Items.Add(TruncateName(Folder(FID).File(CID).Channel(iX).Label, 22))
                ' iC counts only matching channels, so it never exceeds TotalChannels.
                ItemData(iC) = iX
                iC = iC + 1
            End If
        Next iX

        If lstChannels.Items.Count > 0 Then lstChannels.SelectedIndex = 0
        If lstChannels.Items.Count > 0 Then lstChannels.SetSelected(lstChannels.SelectedIndex, True)

        If SortKey = "" Then
            TSLabel1.Text = "SortKey = None"
        Else
            TSLabel1.Text = "SortKey = " & SortKey
        End If

        Exit Sub
EHLoadChannels:
    End Sub

    Public Sub frmChannels_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Text = MessageText

        ' This gives TotalChannels + 1 slots. That is enough because no more than every channel
        ' can match, and it must run before LoadChannels.
        ReDim ItemData(Folder(FID).File(CID).TotalChannels)

        SortKey = ""

        Call LoadChannels()


    End Sub

    Private Sub lstChannels_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstChannels.DoubleClick
        If lstChannels.SelectedIndex < 0 Then Exit Sub
        SelectedChannel = ItemData(lstChannels.SelectedIndex)
        ' OK stores the same value again and then closes the form.
        cmdOK.PerformClick()

    End Sub

    Private Sub lstChannels_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles lstChannels.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        System.Windows.Forms.Application.DoEvents()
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
                Me.Close()

            Case System.Windows.Forms.Keys.Back
                If Len(SortKey) > 0 Then
                    SortKey = Strings.Left(SortKey, Len(SortKey) - 1)
                    Call LoadChannels()
                End If

            Case System.Windows.Forms.Keys.OemMinus
                ' The value 1 after masking means Shift alone is held, so Shift+Minus adds an
                ' underscore.
                If (Shift And 7) = 1 Then
                    SortKey = SortKey & "_"
                    Call LoadChannels()
                End If

            ' The key codes for A to Z match uppercase ASCII, 65 to 90, and Space is 32. Chr
            ' therefore appends the typed character directly.
            Case System.Windows.Forms.Keys.A To System.Windows.Forms.Keys.Z, System.Windows.Forms.Keys.Space
                SortKey = SortKey & Chr(KeyCode)
                Call LoadChannels()

            Case Else

        End Select

    End Sub

End Class
