' Copies chassis dimensions, tire and shock sizes, corner weights and engine settings from shared
' properties on frmChassis into the dialog's text boxes. On OK it writes them back, but only after
' every listed field passes IsNumeric. Four labels act as colour swatches, each set through the
' colour dialog on frmMDIForm. A separate group of text boxes recomputes motion ratio, angle
' correction, wheel rate and natural frequency whenever any of its inputs changes. Those results
' are only displayed and are never stored on frmChassis.
Imports PLUSManaged.OSC
Imports System.Math

Public Class frmChassisSetup

    ''' <summary>
    ''' Used as a full turn in radians by CalcWheelRate: degrees / 360 * PI_2 gives the angle in
    ''' radians, so 30 degrees becomes 0.5237.
    ''' </summary>
    Private Const PI_2 As Single = 6.284

    Private Sub frmChassisSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'chassis dimenions
        txtWheelbase.Text = FormatDecimal(115.0!)
        txtFrontTrack.Text = FormatDecimal(frmChassis.FrontTrack)
        txtRearTrack.Text = FormatDecimal(frmChassis.RearTrack)
        txtFrontArmHeight.Text = FormatDecimal(frmChassis.FrontArmHeight)
        txtFrontDia.Text = FormatDecimal(frmChassis.FrontTireDiameter)
        txtFrontWidth.Text = FormatDecimal(frmChassis.FrontTireWidth)
        txtFrontWheel.Text = FormatDecimal(frmChassis.FrontWheel)
        txtFrontShock.Text = FormatDecimal(frmChassis.FrontShockLength)
        txtControlArm.Text = FormatDecimal(frmChassis.FrontControlArm)
        txtSAI.Text = FormatDecimal(frmChassis.SteeringAxis)
        txtRearDia.Text = FormatDecimal(frmChassis.RearTireDiameter)
        txtRearWidth.Text = FormatDecimal(frmChassis.RearTireWidth)
        txtRearWheel.Text = FormatDecimal(frmChassis.RearWheel)
        txtRearShock.Text = FormatDecimal(frmChassis.RearShockLength)
        txtTopControl.Text = FormatDecimal(frmChassis.TopControlArm)
        txtBottomControl.Text = FormatDecimal(frmChassis.BottomControlArm)
        txtFourLinkWidth.Text = FormatDecimal(frmChassis.FourLinkWidth)
        txtDifferentail.Text = FormatDecimal(frmChassis.RearSpread)
        txtChassis.Text = FormatDecimal(frmChassis.FrontSpread)

        txtLF.Text = FormatDecimal(frmChassis.LFCornerWeight)
        txtRF.Text = FormatDecimal(frmChassis.RFCornerWeight)
        txtLR.Text = FormatDecimal(frmChassis.LRCornerWeight)
        txtRR.Text = FormatDecimal(frmChassis.RRCornerWeight)
        txtDriver.Text = FormatDecimal(frmChassis.DriverWeight)

        txtEngine.Text = FormatDecimal(frmChassis.EngineX)
        txtConverter.Text = FormatDecimal(frmChassis.BellHousingX)
        txtTransmission.Text = FormatDecimal(frmChassis.GearBoxX)
        txtSetBack.Text = FormatDecimal(frmChassis.EngineSetBack)
        txtDriveShaft.Text = FormatDecimal(frmChassis.DriveShaftDia)
        txtSize.Text = FormatDecimal(frmChassis.Displacement)

        ' The swatch colours start from these constants on every load and are not written to
        ' frmChassis.
        lblSuspension.BackColor = Drawing.Color.Blue
        lblTires.BackColor = Drawing.Color.Black
        lblShocks.BackColor = Drawing.Color.Red
        lblEngine.BackColor = Drawing.Color.LightGray

        chkDriveline.Checked = frmChassis.DisplayDriveline
        chkBodyWork.Checked = frmChassis.DisplayBodyWork

        ' Clearing first leaves the list with exactly the nine entries below, so their order
        ' decides what each stored EngineType number means.
        cboEngine.Items.Clear()

        cboEngine.Items.Add("Musi")
        cboEngine.Items.Add("Sonnys")
        cboEngine.Items.Add("Albert")
        cboEngine.Items.Add("Buck")
        cboEngine.Items.Add("Reher")
        cboEngine.Items.Add("Faulton")
        cboEngine.Items.Add("Morris")
        cboEngine.Items.Add("BAE")
        cboEngine.Items.Add("Other")

        ' EngineType is used directly as a list index: -1 leaves nothing selected, and a value
        ' outside -1 to 8 throws ArgumentOutOfRangeException.
        cboEngine.SelectedIndex = frmChassis.EngineType


    End Sub

    Private Sub frmChassisSetup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub


    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click


        ' CSng throws on text that isn't a number, so every field is checked before any is
        ' written to frmChassis.
        For Each t As TextBox In New TextBox() {txtFrontTrack, txtRearTrack, txtFrontArmHeight, txtSetBack, _
                txtFrontDia, txtFrontWidth, txtFrontWheel, txtFrontShock, txtControlArm, txtSAI, _
                txtRearDia, txtRearWidth, txtRearWheel, txtRearShock, txtTopControl, txtBottomControl, _
                txtFourLinkWidth, txtDifferentail, txtChassis, txtLF, txtRF, txtLR, txtRR, txtDriver, _
                txtEngine, txtConverter, txtTransmission, txtDriveShaft, txtSize}
            ' Val-style blanks are rejected here, so an empty field stops the save rather than
            ' becoming zero.
            If Not IsNumeric(t.Text) Then
                MsgBox("Please enter a number.")
                t.Focus()
                ' Setting DialogResult back to None keeps the dialog open, so the user can correct
                ' the field that now has focus.
                Me.DialogResult = DialogResult.None
                Exit Sub
            End If
        Next
        frmChassis.FrontTrack = CSng(txtFrontTrack.Text)
        frmChassis.RearTrack = CSng(txtRearTrack.Text)
        frmChassis.FrontArmHeight = CSng(txtFrontArmHeight.Text)
        frmChassis.EngineSetBack = CSng(txtSetBack.Text)

        frmChassis.FrontTireDiameter = CSng(txtFrontDia.Text)
        frmChassis.FrontTireWidth = CSng(txtFrontWidth.Text)
        frmChassis.FrontWheel = CSng(txtFrontWheel.Text)
        frmChassis.FrontShockLength = CSng(txtFrontShock.Text)
        frmChassis.FrontControlArm = CSng(txtControlArm.Text)
        frmChassis.SteeringAxis = CSng(txtSAI.Text)

        frmChassis.RearTireDiameter = CSng(txtRearDia.Text)
        frmChassis.RearTireWidth = CSng(txtRearWidth.Text)
        frmChassis.RearWheel = CSng(txtRearWheel.Text)
        frmChassis.RearShockLength = CSng(txtRearShock.Text)
        frmChassis.TopControlArm = CSng(txtTopControl.Text)
        frmChassis.BottomControlArm = CSng(txtBottomControl.Text)
        frmChassis.FourLinkWidth = CSng(txtFourLinkWidth.Text)
        frmChassis.RearSpread = CSng(txtDifferentail.Text)
        frmChassis.FrontSpread = CSng(txtChassis.Text)

        frmChassis.LFCornerWeight = CSng(txtLF.Text)
        frmChassis.RFCornerWeight = CSng(txtRF.Text)
        frmChassis.LRCornerWeight = CSng(txtLR.Text)
        frmChassis.RRCornerWeight = CSng(txtRR.Text)
        frmChassis.DriverWeight = CSng(txtDriver.Text)

        frmChassis.DisplayDriveline = chkDriveline.Checked
        frmChassis.DisplayBodyWork = chkBodyWork.Checked

        frmChassis.EngineX = CSng(txtEngine.Text)
        frmChassis.BellHousingX = CSng(txtConverter.Text)
        frmChassis.GearBoxX = CSng(txtTransmission.Text)
        frmChassis.DriveShaftDia = CSng(txtDriveShaft.Text)
        frmChassis.Displacement = CSng(txtSize.Text)

        ' Stores -1 when no engine is selected, which the load step feeds straight back into
        ' SelectedIndex.
        frmChassis.EngineType = cboEngine.SelectedIndex


    End Sub

    Private Sub lblSuspension_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSuspension.Click, lblTires.Click, lblShocks.Click, lblEngine.Click

        If frmMDIForm.CMDialog1Color.ShowDialog() = DialogResult.OK Then
            ' sender is typed Object, so BackColor is resolved late-bound at run time on whichever
            ' of the four labels was clicked.
            sender.backcolor = frmMDIForm.CMDialog1Color.Color
        End If
    End Sub

    Private Sub txtSringCenter_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSringCenter.TextChanged, txtTireCenter.TextChanged, txtSpringAngle.TextChanged, txtSpringRate.TextChanged, txtCornerWeight.TextChanged
        ' A change in any one of the five inputs recomputes every derived field.
        CalcWheelRate()
    End Sub

    Public Sub CalcWheelRate()

        'Motion Ratio Calculation
        Dim Temp As Single
        Dim MR As Single
        Dim sa As Single
        Dim acf As Single
        Dim dblFreq As Single
        Dim SR As Single 'Spring Rate
        Dim dbl_CornerWT As Single

        'Calculate Motion Ratio.
        MR = CDbl(Val(txtSringCenter.Text)) / CDbl(Val(txtTireCenter.Text))
        txtMR.Text = FormatDecimal(MR)

        'Actual Spring Rate of the vehicle.
        SR = Val(txtSpringRate.Text)
        sa = Val(txtSpringAngle.Text)
        ' The spring angle is in degrees and is converted to radians before Cos. Example: 30
        ' degrees gives an acf of about 0.866.
        acf = Cos((sa / 360) * PI_2)
        txtACF.Text = FormatDecimal(acf)

        'Wheel Rate Calculation
        Temp = SR * ((MR ^ 2) * acf)
        txtWheelRate.Text = FormatDecimal(Temp)

        'Calculate the Natural Frequency
        dbl_CornerWT = CDbl(Val(txtCornerWeight.Text))

        ' Takes the square root of wheel rate over corner weight and scales it by 187.8. Example:
        ' 192.5 / 400 = 0.481, whose root 0.694 gives 130.3. A zero corner weight gives Infinity,
        ' and a negative ratio gives NaN.
        dblFreq = 187.8 * ((Temp / dbl_CornerWT) ^ 0.5)
        ' Divides by 60 to turn the per-minute figure into per second, so 130.3 becomes about
        ' 2.17.
        dblFreq = dblFreq / 60
        txtFrequency.Text = FormatDecimal(dblFreq)

    End Sub

End Class
