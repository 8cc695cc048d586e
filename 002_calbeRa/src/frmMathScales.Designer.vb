<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMathScales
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
	Public WithEvents txtChannel As System.Windows.Forms.TextBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cboDec As System.Windows.Forms.ComboBox
	Public WithEvents txtChlUnits As System.Windows.Forms.TextBox
	Public WithEvents cmdColor As System.Windows.Forms.Button
	Public WithEvents cboGroup As System.Windows.Forms.ComboBox
	Public WithEvents lblDec As System.Windows.Forms.Label
	Public WithEvents lblUnits As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents lblColor As System.Windows.Forms.Label
	Public WithEvents lblGroup As System.Windows.Forms.Label
	Public WithEvents _fraEdit_2 As System.Windows.Forms.GroupBox
	Public WithEvents txtscreen1 As System.Windows.Forms.TextBox
	Public WithEvents txtscreen0 As System.Windows.Forms.TextBox
	Public WithEvents chkAuto As System.Windows.Forms.CheckBox
	Public WithEvents txtscale1 As System.Windows.Forms.TextBox
	Public WithEvents txtscale0 As System.Windows.Forms.TextBox
	Public WithEvents _lblScreen_0 As System.Windows.Forms.Label
	Public WithEvents _lblScreen_1 As System.Windows.Forms.Label
	Public WithEvents _lblScale_1 As System.Windows.Forms.Label
	Public WithEvents _lblScale_0 As System.Windows.Forms.Label
	Public WithEvents _fraEdit_1 As System.Windows.Forms.GroupBox
	Public WithEvents lblName As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.txtChannel = New System.Windows.Forms.TextBox
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdOK = New System.Windows.Forms.Button
		Me._fraEdit_2 = New System.Windows.Forms.GroupBox
		Me.cboDec = New System.Windows.Forms.ComboBox
		Me.txtChlUnits = New System.Windows.Forms.TextBox
		Me.cmdColor = New System.Windows.Forms.Button
		Me.cboGroup = New System.Windows.Forms.ComboBox
		Me.lblDec = New System.Windows.Forms.Label
		Me.lblUnits = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.lblColor = New System.Windows.Forms.Label
		Me.lblGroup = New System.Windows.Forms.Label
		Me._fraEdit_1 = New System.Windows.Forms.GroupBox
		Me.txtscreen1 = New System.Windows.Forms.TextBox
		Me.txtscreen0 = New System.Windows.Forms.TextBox
		Me.chkAuto = New System.Windows.Forms.CheckBox
		Me.txtscale1 = New System.Windows.Forms.TextBox
		Me.txtscale0 = New System.Windows.Forms.TextBox
		Me._lblScreen_0 = New System.Windows.Forms.Label
		Me._lblScreen_1 = New System.Windows.Forms.Label
		Me._lblScale_1 = New System.Windows.Forms.Label
		Me._lblScale_0 = New System.Windows.Forms.Label
		Me.lblName = New System.Windows.Forms.Label
		Me._fraEdit_2.SuspendLayout()
		Me._fraEdit_1.SuspendLayout()
		Me.SuspendLayout()
		Me.txtChannel.AcceptsReturn = True
		Me.txtChannel.BackColor = System.Drawing.SystemColors.Window
		Me.txtChannel.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtChannel.Enabled = False
		Me.txtChannel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtChannel.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtChannel.Location = New System.Drawing.Point(64, 16)
		Me.txtChannel.MaxLength = 0
		Me.txtChannel.Name = "txtChannel"
		Me.txtChannel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtChannel.Size = New System.Drawing.Size(241, 20)
		Me.txtChannel.TabIndex = 19
		Me.txtChannel.Text = "Channel"
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(256, 211)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
		Me.cmdCancel.TabIndex = 1
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = True
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Location = New System.Drawing.Point(176, 211)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.Size = New System.Drawing.Size(75, 23)
		Me.cmdOK.TabIndex = 0
		Me.cmdOK.Text = "OK"
		Me.cmdOK.UseVisualStyleBackColor = True
		Me._fraEdit_2.BackColor = System.Drawing.SystemColors.Control
		Me._fraEdit_2.Controls.Add(Me.cboDec)
		Me._fraEdit_2.Controls.Add(Me.txtChlUnits)
		Me._fraEdit_2.Controls.Add(Me.cmdColor)
		Me._fraEdit_2.Controls.Add(Me.cboGroup)
		Me._fraEdit_2.Controls.Add(Me.lblDec)
		Me._fraEdit_2.Controls.Add(Me.lblUnits)
		Me._fraEdit_2.Controls.Add(Me.Label7)
		Me._fraEdit_2.Controls.Add(Me.lblColor)
		Me._fraEdit_2.Controls.Add(Me.lblGroup)
		Me._fraEdit_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraEdit_2.ForeColor = System.Drawing.SystemColors.Highlight
		Me._fraEdit_2.Location = New System.Drawing.Point(176, 48)
		Me._fraEdit_2.Name = "_fraEdit_2"
		Me._fraEdit_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraEdit_2.Size = New System.Drawing.Size(153, 153)
		Me._fraEdit_2.TabIndex = 15
		Me._fraEdit_2.TabStop = False
		Me._fraEdit_2.Text = "Display"
		Me.cboDec.BackColor = System.Drawing.SystemColors.Window
		Me.cboDec.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboDec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboDec.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboDec.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboDec.Location = New System.Drawing.Point(80, 123)
		Me.cboDec.Name = "cboDec"
		Me.cboDec.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboDec.Size = New System.Drawing.Size(57, 22)
		Me.cboDec.TabIndex = 11
		Me.txtChlUnits.AcceptsReturn = True
		Me.txtChlUnits.BackColor = System.Drawing.SystemColors.Window
		Me.txtChlUnits.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtChlUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtChlUnits.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtChlUnits.Location = New System.Drawing.Point(56, 16)
		Me.txtChlUnits.MaxLength = 0
		Me.txtChlUnits.Name = "txtChlUnits"
		Me.txtChlUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtChlUnits.Size = New System.Drawing.Size(73, 20)
		Me.txtChlUnits.TabIndex = 7
		Me.txtChlUnits.Text = "Text4"
		Me.cmdColor.BackColor = System.Drawing.SystemColors.Control
		Me.cmdColor.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdColor.Enabled = False
		Me.cmdColor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdColor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdColor.Location = New System.Drawing.Point(118, 94)
		Me.cmdColor.Name = "cmdColor"
		Me.cmdColor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdColor.Size = New System.Drawing.Size(20, 21)
		Me.cmdColor.TabIndex = 10
		Me.cmdColor.Text = "..."
		Me.cmdColor.UseVisualStyleBackColor = True
		Me.cboGroup.BackColor = System.Drawing.SystemColors.Window
		Me.cboGroup.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboGroup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboGroup.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboGroup.Location = New System.Drawing.Point(8, 59)
		Me.cboGroup.Name = "cboGroup"
		Me.cboGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboGroup.Size = New System.Drawing.Size(129, 22)
		Me.cboGroup.TabIndex = 8
		Me.lblDec.BackColor = System.Drawing.SystemColors.Control
		Me.lblDec.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDec.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDec.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDec.Location = New System.Drawing.Point(8, 128)
		Me.lblDec.Name = "lblDec"
		Me.lblDec.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDec.Size = New System.Drawing.Size(57, 17)
		Me.lblDec.TabIndex = 21
		Me.lblDec.Text = "&Decimals :"
		Me.lblUnits.BackColor = System.Drawing.SystemColors.Control
		Me.lblUnits.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblUnits.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblUnits.Location = New System.Drawing.Point(8, 19)
		Me.lblUnits.Name = "lblUnits"
		Me.lblUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUnits.Size = New System.Drawing.Size(41, 17)
		Me.lblUnits.TabIndex = 18
		Me.lblUnits.Text = "&Units :"
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(8, 96)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(33, 17)
		Me.Label7.TabIndex = 17
		Me.Label7.Text = "&Color :"
		Me.lblColor.BackColor = System.Drawing.SystemColors.Control
		Me.lblColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblColor.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblColor.Enabled = False
		Me.lblColor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblColor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblColor.Location = New System.Drawing.Point(48, 98)
		Me.lblColor.Name = "lblColor"
		Me.lblColor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblColor.Size = New System.Drawing.Size(61, 11)
		Me.lblColor.TabIndex = 9
		Me.lblGroup.BackColor = System.Drawing.SystemColors.Control
		Me.lblGroup.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblGroup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGroup.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblGroup.Location = New System.Drawing.Point(8, 44)
		Me.lblGroup.Name = "lblGroup"
		Me.lblGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGroup.Size = New System.Drawing.Size(41, 17)
		Me.lblGroup.TabIndex = 16
		Me.lblGroup.Text = "&Group :"
		Me._fraEdit_1.BackColor = System.Drawing.SystemColors.Control
		Me._fraEdit_1.Controls.Add(Me.txtscreen1)
		Me._fraEdit_1.Controls.Add(Me.txtscreen0)
		Me._fraEdit_1.Controls.Add(Me.chkAuto)
		Me._fraEdit_1.Controls.Add(Me.txtscale1)
		Me._fraEdit_1.Controls.Add(Me.txtscale0)
		Me._fraEdit_1.Controls.Add(Me._lblScreen_0)
		Me._fraEdit_1.Controls.Add(Me._lblScreen_1)
		Me._fraEdit_1.Controls.Add(Me._lblScale_1)
		Me._fraEdit_1.Controls.Add(Me._lblScale_0)
		Me._fraEdit_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraEdit_1.ForeColor = System.Drawing.SystemColors.Highlight
		Me._fraEdit_1.Location = New System.Drawing.Point(8, 48)
		Me._fraEdit_1.Name = "_fraEdit_1"
		Me._fraEdit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraEdit_1.Size = New System.Drawing.Size(161, 153)
		Me._fraEdit_1.TabIndex = 12
		Me._fraEdit_1.TabStop = False
		Me._fraEdit_1.Text = "Graph Scaling"
		Me.txtscreen1.AcceptsReturn = True
		Me.txtscreen1.BackColor = System.Drawing.SystemColors.Window
		Me.txtscreen1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtscreen1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtscreen1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtscreen1.Location = New System.Drawing.Point(88, 96)
		Me.txtscreen1.MaxLength = 0
		Me.txtscreen1.Name = "txtscreen1"
		Me.txtscreen1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtscreen1.Size = New System.Drawing.Size(57, 20)
		Me.txtscreen1.TabIndex = 5
		Me.txtscreen1.Text = "Text3"
		Me.txtscreen0.AcceptsReturn = True
		Me.txtscreen0.BackColor = System.Drawing.SystemColors.Window
		Me.txtscreen0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtscreen0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtscreen0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtscreen0.Location = New System.Drawing.Point(88, 120)
		Me.txtscreen0.MaxLength = 0
		Me.txtscreen0.Name = "txtscreen0"
		Me.txtscreen0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtscreen0.Size = New System.Drawing.Size(57, 20)
		Me.txtscreen0.TabIndex = 6
		Me.txtscreen0.Text = "Text2"
		Me.chkAuto.BackColor = System.Drawing.SystemColors.Control
		Me.chkAuto.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkAuto.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkAuto.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAuto.Location = New System.Drawing.Point(16, 72)
		Me.chkAuto.Name = "chkAuto"
		Me.chkAuto.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkAuto.Size = New System.Drawing.Size(89, 17)
		Me.chkAuto.TabIndex = 4
		Me.chkAuto.Text = "&Auto Scale"
		Me.chkAuto.UseVisualStyleBackColor = False
		Me.txtscale1.AcceptsReturn = True
		Me.txtscale1.BackColor = System.Drawing.SystemColors.Window
		Me.txtscale1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtscale1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtscale1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtscale1.Location = New System.Drawing.Point(88, 16)
		Me.txtscale1.MaxLength = 0
		Me.txtscale1.Name = "txtscale1"
		Me.txtscale1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtscale1.Size = New System.Drawing.Size(57, 20)
		Me.txtscale1.TabIndex = 2
		Me.txtscale1.Text = "Text3"
		Me.txtscale0.AcceptsReturn = True
		Me.txtscale0.BackColor = System.Drawing.SystemColors.Window
		Me.txtscale0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtscale0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtscale0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtscale0.Location = New System.Drawing.Point(88, 40)
		Me.txtscale0.MaxLength = 0
		Me.txtscale0.Name = "txtscale0"
		Me.txtscale0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtscale0.Size = New System.Drawing.Size(57, 20)
		Me.txtscale0.TabIndex = 3
		Me.txtscale0.Text = "Text2"
		Me._lblScreen_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblScreen_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblScreen_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblScreen_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblScreen_0.Location = New System.Drawing.Point(8, 99)
		Me._lblScreen_0.Name = "_lblScreen_0"
		Me._lblScreen_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblScreen_0.Size = New System.Drawing.Size(81, 17)
		Me._lblScreen_0.TabIndex = 25
		Me._lblScreen_0.Text = "Screen &Max :"
		Me._lblScreen_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblScreen_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblScreen_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblScreen_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblScreen_1.Location = New System.Drawing.Point(8, 123)
		Me._lblScreen_1.Name = "_lblScreen_1"
		Me._lblScreen_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblScreen_1.Size = New System.Drawing.Size(81, 17)
		Me._lblScreen_1.TabIndex = 24
		Me._lblScreen_1.Text = "Screen M&in :"
		Me._lblScale_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblScale_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblScale_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblScale_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblScale_1.Location = New System.Drawing.Point(8, 19)
		Me._lblScale_1.Name = "_lblScale_1"
		Me._lblScale_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblScale_1.Size = New System.Drawing.Size(73, 17)
		Me._lblScale_1.TabIndex = 14
		Me._lblScale_1.Text = "&Upper Scale :"
		Me._lblScale_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblScale_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblScale_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblScale_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblScale_0.Location = New System.Drawing.Point(8, 43)
		Me._lblScale_0.Name = "_lblScale_0"
		Me._lblScale_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblScale_0.Size = New System.Drawing.Size(73, 17)
		Me._lblScale_0.TabIndex = 13
		Me._lblScale_0.Text = "&Lower Scale :"
		Me.lblName.BackColor = System.Drawing.SystemColors.Control
		Me.lblName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblName.Location = New System.Drawing.Point(16, 19)
		Me.lblName.Name = "lblName"
		Me.lblName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblName.Size = New System.Drawing.Size(41, 17)
		Me.lblName.TabIndex = 20
		Me.lblName.Text = "&Name :"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(344, 248)
		Me.Controls.Add(Me.txtChannel)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdOK)
		Me.Controls.Add(Me._fraEdit_2)
		Me.Controls.Add(Me._fraEdit_1)
		Me.Controls.Add(Me.lblName)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(190, 167)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmMathScales"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Math Scalings"
		Me._fraEdit_2.ResumeLayout(False)
		Me._fraEdit_2.PerformLayout()
		Me._fraEdit_1.ResumeLayout(False)
		Me._fraEdit_1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
End Class
