' Shows a dialog that sets the display scaling of one channel and saves it as a record in the
' setup directory's CHANNEL.DSC file. On load, the decimals and group combo boxes are filled, and
' then EditChannel puts default values into every control, so those lists must exist before it
' runs. OK copies the control values and a set of fixed defaults into the shared ChlData record
' and writes it at slot DefRecordCount after the file header. It then calls ReadConfiguration and
' closes the form.
Option Strict Off
Option Explicit On
Friend Class frmMathScales
	Inherits System.Windows.Forms.Form
	
	Public Sub EditChannel()
		
        ' Only the label comes from the existing ChlData; every other control is reset to
        ' defaults. Setting each SelectionLength to the text length selects the whole default, so
        ' typing replaces it.
        txtChannel.Text = RTrim(ChlData.Label)
        txtChannel.SelectionLength = Len(txtChannel.Text)
        txtChlUnits.Text = ""
        txtChlUnits.SelectionLength = Len(txtChlUnits.Text)
        txtscale0.Text = FormatDecimal(0)
        txtscale0.SelectionLength = Len(txtscale0.Text)
        txtscale1.Text = FormatDecimal(5)
        txtscale1.SelectionLength = Len(txtscale1.Text)
        txtscreen0.Text = FormatDecimal(0)
        txtscreen0.SelectionLength = Len(txtscreen0.Text)
        txtscreen1.Text = FormatDecimal(100)
        txtscreen1.SelectionLength = Len(txtscreen1.Text)
        chkAuto.CheckState = System.Windows.Forms.CheckState.Checked
        ' This needs the ten GroupNames entries added in Load; index 9 is the last of them.
        cboGroup.SelectedIndex = 9
        cboDec.SelectedIndex = 1
        lblColor.Tag = 0
        ' The Tag holds the palette index, and cmdOK_Click saves it as ChlColor.
        lblColor.BackColor = System.Drawing.Color.FromArgb(ColorPalette(lblColor.Tag))
	End Sub
	
    Private Sub chkAuto_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkAuto.CheckStateChanged

        ' Only the two scale boxes are disabled; their values are still saved on OK.
        If (chkAuto.CheckState = System.Windows.Forms.CheckState.Checked) Then
            txtscale0.Enabled = False
            txtscale1.Enabled = False
        Else
            txtscale0.Enabled = True
            txtscale1.Enabled = True
        End If

    End Sub
	
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()

    End Sub
	
    Private Sub cmdColor_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdColor.Click

    End Sub
	
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Dim ChlFile As String
        Dim RecordSize, RecordNumber As Integer
        Dim FileNumber As Short

        ChlFile = RTrim(SetupDirectory) & "\CHANNEL.DSC"

        RecordNumber = DefRecordCount
        ChlData.RecordNumber = RecordNumber
        ChlData.Units = txtChlUnits.Text
        ' Val reads only a leading number, so "abc" gives 0. CShort below throws if the screen
        ' value is outside the Short range.
        ChlData.LowerLimit = CSng(Val(txtscale0.Text))
        ChlData.UpperLimit = CSng(Val(txtscale1.Text))
        ChlData.ScreenMin = CShort(Val(txtscreen0.Text))
        ChlData.ScreenMax = CShort(Val(txtscreen1.Text))
        If (chkAuto.CheckState = System.Windows.Forms.CheckState.Checked) Then
            ChlData.AutoScale = True
        Else
            ChlData.AutoScale = False
        End If
        ChlData.Group = CShort(cboGroup.SelectedIndex)
        ChlData.Decimals = CShort(cboDec.SelectedIndex)
        ChlData.ChlColor = CShort(lblColor.Tag)

        ' These fields are overwritten with fixed values whatever ChlData held before.
        ChlData.Type = 0
        ChlData.FilterPoints = 0
        ChlData.Security_Renamed = 0
        ChlData.DataLength = 2
        ChlData.EventLimit = 0
        ChlData.EventHigh = 5
        ChlData.EventMarker = False
        ChlData.EventType = 0
        ChlData.FilterType = 0
        ChlData.FilterWindow = 0
        ChlData.FilterKernel = 0
        ChlData.FilterLow = 500
        ChlData.FilterHigh = 1000
        ChlData.Precision = 0
        ChlData.FFTLowerLimit = 0
        ChlData.FFTUpperLimit = 100
        ChlData.FFTAutoScale = True
        ChlData.FFTDecimals = 1

        FileNumber = FreeFile
        FileOpen(FileNumber, ChlFile, OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)
        ' Binary file positions start at 1, so the record sits after the header at RecordNumber
        ' times the record length, plus one. For example, a 10-byte header, 100-byte records and
        ' record 2 give 10 + 200 + 1 = 211.
        RecordSize = Len(tHeader) + (RecordNumber * Len(ChlData)) + 1
        Seek(FileNumber, RecordSize)
        FilePut(FileNumber, ChlData)

        FileClose(FileNumber)

        ' This runs after FileClose, so the record just written is already in the file when the
        ' configuration is read.
        ReadConfiguration()

        Me.Close()
		
	End Sub
	
    Private Sub frmMathScales_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode

            Case System.Windows.Forms.Keys.Left

            Case System.Windows.Forms.Keys.Right

            Case System.Windows.Forms.Keys.Up

            Case System.Windows.Forms.Keys.Down

            Case System.Windows.Forms.Keys.Tab

            Case System.Windows.Forms.Keys.Return

            Case System.Windows.Forms.Keys.Escape ' The ESC key was pressed
                ' PerformClick goes through cmdCancel_Click, so Escape closes the form without
                ' saving.
                cmdCancel.PerformClick()

        End Select

    End Sub

    Private Sub frmMathScales_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim I As Short

        cboDec.Items.Clear()
        cboDec.Items.Add(CStr(0))
        cboDec.Items.Add(CStr(1))
        cboDec.Items.Add(CStr(2))
        cboDec.Items.Add(CStr(3))
        cboDec.Items.Add(CStr(4))

        cboGroup.Items.Clear()
        For I = 0 To 9
            cboGroup.Items.Add(GroupNames(I))
        Next I
        EditChannel()

    End Sub
End Class
