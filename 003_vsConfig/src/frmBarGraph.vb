' Edits the channel and scale settings of a left and a right bar graph, which are held in
' SetupData. On load, both combo boxes are filled with the labels of enabled tmpChannel entries. A
' parallel array maps each combo position back to its channel number, and the stored settings are
' then selected and shown. OK writes the choices and the parsed scales back to SetupData; Cancel
' or Escape close without saving.
Option Strict Off
Option Explicit On
Friend Class frmBarGraph
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Entry n holds the tmpChannel index shown at position n of cboChannel0; 1024 entries cover
    ''' every possible channel.
    ''' </summary>
    Dim ItemData0(1023) As Short
    Dim ItemData1(1023) As Short

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        ' The combo position is turned back into a channel number through the map filled at load.
        SetupData.LeftGraph.Channel = ItemData0(cboChannel0.SelectedIndex)
        SetupData.RightGraph.Channel = ItemData1(cboChannel1.SelectedIndex)
        ' Val reads the leading numeric text and gives 0 when there is none, so "2.5V" becomes
        ' 2.5.
        SetupData.LeftGraph.LowerScale = Val(txtscale0.Text)
        SetupData.LeftGraph.UpperScale = Val(txtscale1.Text)
        SetupData.RightGraph.LowerScale = Val(txtscale2.Text)
        SetupData.RightGraph.UpperScale = Val(txtscale3.Text)
        Close()
    End Sub

    Private Sub frmBarGraph_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.Escape Then
            Close()
        End If
    End Sub

    Private Sub frmBarGraph_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim idx As Short
        Dim i As Short
        idx = 0
        ' idx counts only enabled channels, so combo positions stay contiguous; if only channels 0
        ' and 3 are enabled, ItemData0 starts {0, 3}.
        For i = 0 To 1023 Step 1
            If tmpChannel(i).Enabled Then
                cboChannel0.Items.Insert(idx, RTrim(tmpChannel(i).Label))
                ItemData0(idx) = i
                cboChannel1.Items.Insert(idx, RTrim(tmpChannel(i).Label))
                ItemData1(idx) = i
                idx = idx + 1
            End If
        Next i
        i = SetupData.LeftGraph.Channel
        ' The first item is selected as a default for when the stored channel is no longer listed;
        ' the loop below replaces it on a match.
        If cboChannel0.Items.Count > 0 Then cboChannel0.SelectedIndex = 0
        Dim index As Short = 0

        Dim loopTo As Short = cboChannel0.Items.Count - 1
        For index = 0 To loopTo Step 1
            If ItemData0(index) = i Then
                cboChannel0.SelectedIndex = index
            End If
        Next index
        i = SetupData.RightGraph.Channel
        If cboChannel1.Items.Count > 0 Then cboChannel1.SelectedIndex = 0
        Dim index0 As Short = 0
        Dim loopTo1 As Short = cboChannel1.Items.Count - 1
        For index0 = 0 To loopTo1 Step 1
            If ItemData1(index0) = i Then
                cboChannel1.SelectedIndex = index0
            End If
        Next index0
        txtscale0.Text = FormatDecimal(SetupData.LeftGraph.LowerScale)
        txtscale0.SelectionLength = Len(txtscale0.Text)
        txtscale1.Text = FormatDecimal(SetupData.LeftGraph.UpperScale)
        txtscale1.SelectionLength = Len(txtscale1.Text)
        txtscale2.Text = FormatDecimal(SetupData.RightGraph.LowerScale)
        txtscale2.SelectionLength = Len(txtscale2.Text)
        txtscale3.Text = FormatDecimal(SetupData.RightGraph.UpperScale)
        txtscale3.SelectionLength = Len(txtscale3.Text)
    End Sub


    Private Sub txtscale_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtscale0.Leave, txtscale1.Leave, txtscale2.Leave, txtscale3.Leave
        Dim index As Short = eventSender.tag

    End Sub

End Class
