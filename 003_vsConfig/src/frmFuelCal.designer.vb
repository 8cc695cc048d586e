<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmFuelCal
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents optCount0 As System.Windows.Forms.RadioButton
	Public WithEvents optCount1 As System.Windows.Forms.RadioButton
	Public WithEvents txtTotalFuel As System.Windows.Forms.TextBox
	Public WithEvents txtTotal As System.Windows.Forms.Label
	Public WithEvents gbxTotal As System.Windows.Forms.GroupBox
	Public WithEvents txtCal As System.Windows.Forms.TextBox
	Public WithEvents txtGals As System.Windows.Forms.TextBox
	Public WithEvents txtTank As System.Windows.Forms.TextBox
	Public WithEvents txtCorrection As System.Windows.Forms.TextBox
	Public WithEvents lblCal As System.Windows.Forms.Label
	Public WithEvents lblGals As System.Windows.Forms.Label
	Public WithEvents lblTank As System.Windows.Forms.Label
	Public WithEvents lblCorrection As System.Windows.Forms.Label
	Public WithEvents gbxTank As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.txtTotalFuel = New System.Windows.Forms.TextBox
		Me.txtCal = New System.Windows.Forms.TextBox
		Me.txtTank = New System.Windows.Forms.TextBox
		Me.txtCorrection = New System.Windows.Forms.TextBox
		Me.lblGals = New System.Windows.Forms.Label
		Me.gbxTotal = New System.Windows.Forms.GroupBox
		Me.optCount0 = New System.Windows.Forms.RadioButton
		Me.optCount1 = New System.Windows.Forms.RadioButton
		Me.txtTotal = New System.Windows.Forms.Label
		Me.gbxTank = New System.Windows.Forms.GroupBox
		Me.txtGals = New System.Windows.Forms.TextBox
		Me.lblCal = New System.Windows.Forms.Label
		Me.lblTank = New System.Windows.Forms.Label
		Me.lblCorrection = New System.Windows.Forms.Label
		Me.gbxChannel = New System.Windows.Forms.GroupBox
		Me.cboFuel = New System.Windows.Forms.ComboBox
		Me.cmdSave = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.gbxTotal.SuspendLayout()
		Me.gbxTank.SuspendLayout()
		Me.gbxChannel.SuspendLayout()
		Me.SuspendLayout()
		'
		'txtTotalFuel
		'
		Me.txtTotalFuel.AcceptsReturn = True
		Me.txtTotalFuel.BackColor = System.Drawing.SystemColors.Window
		Me.txtTotalFuel.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTotalFuel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTotalFuel.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTotalFuel.Location = New System.Drawing.Point(132, 21)
		Me.txtTotalFuel.MaxLength = 0
		Me.txtTotalFuel.Name = "txtTotalFuel"
		Me.txtTotalFuel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTotalFuel.Size = New System.Drawing.Size(86, 20)
		Me.txtTotalFuel.TabIndex = 3
		Me.txtTotalFuel.Text = "Text3"
		Me.ToolTip1.SetToolTip(Me.txtTotalFuel, "Fuel Allocated")
		'
		'txtCal
		'
		Me.txtCal.AcceptsReturn = True
		Me.txtCal.BackColor = System.Drawing.SystemColors.Window
		Me.txtCal.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCal.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCal.Location = New System.Drawing.Point(132, 94)
		Me.txtCal.MaxLength = 0
		Me.txtCal.Name = "txtCal"
		Me.txtCal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCal.Size = New System.Drawing.Size(86, 20)
		Me.txtCal.TabIndex = 9
		Me.txtCal.Text = "Text1"
		Me.ToolTip1.SetToolTip(Me.txtCal, "Pulse Calibration")
		'
		'txtTank
		'
		Me.txtTank.AcceptsReturn = True
		Me.txtTank.BackColor = System.Drawing.SystemColors.Window
		Me.txtTank.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTank.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTank.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTank.Location = New System.Drawing.Point(132, 18)
		Me.txtTank.MaxLength = 0
		Me.txtTank.Name = "txtTank"
		Me.txtTank.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTank.Size = New System.Drawing.Size(86, 20)
		Me.txtTank.TabIndex = 6
		Me.txtTank.Text = "Text3"
		Me.ToolTip1.SetToolTip(Me.txtTank, "Tank Size")
		'
		'txtCorrection
		'
		Me.txtCorrection.AcceptsReturn = True
		Me.txtCorrection.BackColor = System.Drawing.SystemColors.Window
		Me.txtCorrection.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCorrection.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCorrection.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCorrection.Location = New System.Drawing.Point(132, 69)
		Me.txtCorrection.MaxLength = 0
		Me.txtCorrection.Name = "txtCorrection"
		Me.txtCorrection.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCorrection.Size = New System.Drawing.Size(86, 20)
		Me.txtCorrection.TabIndex = 8
		Me.txtCorrection.Text = "Text1"
		Me.ToolTip1.SetToolTip(Me.txtCorrection, "Fuel Correction")
		'
		'lblGals
		'
		Me.lblGals.BackColor = System.Drawing.Color.Transparent
		Me.lblGals.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGals.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGals.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGals.Location = New System.Drawing.Point(8, 47)
		Me.lblGals.Name = "lblGals"
		Me.lblGals.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGals.Size = New System.Drawing.Size(89, 17)
		Me.lblGals.TabIndex = 13
		Me.lblGals.Text = "&Units/Segment :"
		Me.ToolTip1.SetToolTip(Me.lblGals, "Dash Units/Segment")
		'
		'gbxTotal
		'
		Me.gbxTotal.BackColor = System.Drawing.Color.Transparent
		Me.gbxTotal.Controls.Add(Me.optCount0)
		Me.gbxTotal.Controls.Add(Me.optCount1)
		Me.gbxTotal.Controls.Add(Me.txtTotalFuel)
		Me.gbxTotal.Controls.Add(Me.txtTotal)
		Me.gbxTotal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.gbxTotal.Location = New System.Drawing.Point(12, 78)
		Me.gbxTotal.Name = "gbxTotal"
		Me.gbxTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.gbxTotal.Size = New System.Drawing.Size(239, 109)
		Me.gbxTotal.TabIndex = 16
		Me.gbxTotal.TabStop = False
		Me.gbxTotal.Text = "Total"
		'
		'optCount0
		'
		Me.optCount0.BackColor = System.Drawing.Color.Transparent
		Me.optCount0.Cursor = System.Windows.Forms.Cursors.Default
		Me.optCount0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optCount0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optCount0.Location = New System.Drawing.Point(14, 51)
		Me.optCount0.Name = "optCount0"
		Me.optCount0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optCount0.Size = New System.Drawing.Size(75, 19)
		Me.optCount0.TabIndex = 4
		Me.optCount0.TabStop = True
		Me.optCount0.Text = "Count &Up"
		Me.optCount0.UseVisualStyleBackColor = False
		'
		'optCount1
		'
		Me.optCount1.BackColor = System.Drawing.Color.Transparent
		Me.optCount1.Cursor = System.Windows.Forms.Cursors.Default
		Me.optCount1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optCount1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optCount1.Location = New System.Drawing.Point(14, 76)
		Me.optCount1.Name = "optCount1"
		Me.optCount1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optCount1.Size = New System.Drawing.Size(57, 21)
		Me.optCount1.TabIndex = 5
		Me.optCount1.TabStop = True
		Me.optCount1.Text = "&Down"
		Me.optCount1.UseVisualStyleBackColor = False
		'
		'txtTotal
		'
		Me.txtTotal.BackColor = System.Drawing.Color.Transparent
		Me.txtTotal.Cursor = System.Windows.Forms.Cursors.Default
		Me.txtTotal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTotal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.txtTotal.Location = New System.Drawing.Point(8, 21)
		Me.txtTotal.Name = "txtTotal"
		Me.txtTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTotal.Size = New System.Drawing.Size(81, 17)
		Me.txtTotal.TabIndex = 17
		Me.txtTotal.Text = "&Total Allocated :"
		'
		'gbxTank
		'
		Me.gbxTank.BackColor = System.Drawing.Color.Transparent
		Me.gbxTank.Controls.Add(Me.txtCal)
		Me.gbxTank.Controls.Add(Me.txtGals)
		Me.gbxTank.Controls.Add(Me.txtTank)
		Me.gbxTank.Controls.Add(Me.txtCorrection)
		Me.gbxTank.Controls.Add(Me.lblCal)
		Me.gbxTank.Controls.Add(Me.lblGals)
		Me.gbxTank.Controls.Add(Me.lblTank)
		Me.gbxTank.Controls.Add(Me.lblCorrection)
		Me.gbxTank.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.gbxTank.Location = New System.Drawing.Point(12, 193)
		Me.gbxTank.Name = "gbxTank"
		Me.gbxTank.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.gbxTank.Size = New System.Drawing.Size(239, 123)
		Me.gbxTank.TabIndex = 10
		Me.gbxTank.TabStop = False
		Me.gbxTank.Text = "Tank"
		'
		'txtGals
		'
		Me.txtGals.AcceptsReturn = True
		Me.txtGals.BackColor = System.Drawing.SystemColors.Window
		Me.txtGals.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtGals.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtGals.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtGals.Location = New System.Drawing.Point(132, 44)
		Me.txtGals.MaxLength = 0
		Me.txtGals.Name = "txtGals"
		Me.txtGals.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtGals.Size = New System.Drawing.Size(86, 20)
		Me.txtGals.TabIndex = 7
		Me.txtGals.Text = "Text4"
		'
		'lblCal
		'
		Me.lblCal.BackColor = System.Drawing.Color.Transparent
		Me.lblCal.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCal.Location = New System.Drawing.Point(8, 94)
		Me.lblCal.Name = "lblCal"
		Me.lblCal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCal.Size = New System.Drawing.Size(97, 17)
		Me.lblCal.TabIndex = 15
		Me.lblCal.Text = "&Pulse Calibration:"
		'
		'lblTank
		'
		Me.lblTank.BackColor = System.Drawing.Color.Transparent
		Me.lblTank.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblTank.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblTank.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTank.Location = New System.Drawing.Point(8, 23)
		Me.lblTank.Name = "lblTank"
		Me.lblTank.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblTank.Size = New System.Drawing.Size(89, 17)
		Me.lblTank.TabIndex = 12
		Me.lblTank.Text = "&Fuel Tank Size :"
		'
		'lblCorrection
		'
		Me.lblCorrection.BackColor = System.Drawing.Color.Transparent
		Me.lblCorrection.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCorrection.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCorrection.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCorrection.Location = New System.Drawing.Point(8, 71)
		Me.lblCorrection.Name = "lblCorrection"
		Me.lblCorrection.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCorrection.Size = New System.Drawing.Size(89, 17)
		Me.lblCorrection.TabIndex = 11
		Me.lblCorrection.Text = "&Correction :"
		'
		'gbxChannel
		'
		Me.gbxChannel.BackColor = System.Drawing.Color.Transparent
		Me.gbxChannel.Controls.Add(Me.cboFuel)
		Me.gbxChannel.Location = New System.Drawing.Point(11, 12)
		Me.gbxChannel.Name = "gbxChannel"
		Me.gbxChannel.Size = New System.Drawing.Size(240, 60)
		Me.gbxChannel.TabIndex = 17
		Me.gbxChannel.TabStop = False
		Me.gbxChannel.Text = "Fuel Channel"
		'
		'cboFuel
		'
		Me.cboFuel.BackColor = System.Drawing.SystemColors.Window
		Me.cboFuel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboFuel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboFuel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboFuel.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboFuel.Location = New System.Drawing.Point(9, 22)
		Me.cboFuel.Name = "cboFuel"
		Me.cboFuel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboFuel.Size = New System.Drawing.Size(210, 22)
		Me.cboFuel.TabIndex = 15
		'
		'cmdSave
		'
		Me.cmdSave.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cmdSave.Location = New System.Drawing.Point(267, 21)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.Size = New System.Drawing.Size(75, 23)
		Me.cmdSave.TabIndex = 45
		Me.cmdSave.Text = "Save"
		Me.cmdSave.UseVisualStyleBackColor = True
		'
		'cmdCancel
		'
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Location = New System.Drawing.Point(267, 50)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
		Me.cmdCancel.TabIndex = 44
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = True
		'
		'frmFuelCal
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(356, 333)
		Me.Controls.Add(Me.cmdSave)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.gbxChannel)
		Me.Controls.Add(Me.gbxTotal)
		Me.Controls.Add(Me.gbxTank)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmFuelCal"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Fuel Calibration"
		Me.gbxTotal.ResumeLayout(False)
		Me.gbxTotal.PerformLayout()
		Me.gbxTank.ResumeLayout(False)
		Me.gbxTank.PerformLayout()
		Me.gbxChannel.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents gbxChannel As System.Windows.Forms.GroupBox
	Public WithEvents cboFuel As System.Windows.Forms.ComboBox
	Friend WithEvents cmdSave As System.Windows.Forms.Button
	Friend WithEvents cmdCancel As System.Windows.Forms.Button
#End Region 
End Class
