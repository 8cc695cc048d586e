<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFFTEdit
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
	Public WithEvents chkGlobal As System.Windows.Forms.CheckBox
	Public WithEvents txtFFTscale0 As System.Windows.Forms.TextBox
	Public WithEvents txtFFTscale1 As System.Windows.Forms.TextBox
	Public WithEvents chkFFTAuto As System.Windows.Forms.CheckBox
	Public WithEvents cboFFTDec As System.Windows.Forms.ComboBox
	Public WithEvents _lblFFTScale_1 As System.Windows.Forms.Label
	Public WithEvents _lblFFTScale_0 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents _fraEdit_6 As System.Windows.Forms.GroupBox
	Public WithEvents txtChannel As System.Windows.Forms.TextBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents lblName As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkGlobal = New System.Windows.Forms.CheckBox()
        Me._fraEdit_6 = New System.Windows.Forms.GroupBox()
        Me.txtFFTscale0 = New System.Windows.Forms.TextBox()
        Me.txtFFTscale1 = New System.Windows.Forms.TextBox()
        Me.chkFFTAuto = New System.Windows.Forms.CheckBox()
        Me.cboFFTDec = New System.Windows.Forms.ComboBox()
        Me._lblFFTScale_1 = New System.Windows.Forms.Label()
        Me._lblFFTScale_0 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtChannel = New System.Windows.Forms.TextBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.lblName = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me._fraEdit_6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkGlobal
        '
        Me.chkGlobal.BackColor = System.Drawing.SystemColors.Control
        Me.chkGlobal.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkGlobal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGlobal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGlobal.Location = New System.Drawing.Point(21, 227)
        Me.chkGlobal.Name = "chkGlobal"
        Me.chkGlobal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkGlobal.Size = New System.Drawing.Size(92, 17)
        Me.chkGlobal.TabIndex = 7
        Me.chkGlobal.Text = "Ma&ke Global"
        Me.chkGlobal.UseVisualStyleBackColor = False
        '
        '_fraEdit_6
        '
        Me._fraEdit_6.BackColor = System.Drawing.SystemColors.Control
        Me._fraEdit_6.Controls.Add(Me.txtFFTscale0)
        Me._fraEdit_6.Controls.Add(Me.txtFFTscale1)
        Me._fraEdit_6.Controls.Add(Me.chkFFTAuto)
        Me._fraEdit_6.Controls.Add(Me.cboFFTDec)
        Me._fraEdit_6.Controls.Add(Me._lblFFTScale_1)
        Me._fraEdit_6.Controls.Add(Me._lblFFTScale_0)
        Me._fraEdit_6.Controls.Add(Me.Label2)
        Me._fraEdit_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraEdit_6.ForeColor = System.Drawing.SystemColors.Highlight
        Me._fraEdit_6.Location = New System.Drawing.Point(12, 103)
        Me._fraEdit_6.Name = "_fraEdit_6"
        Me._fraEdit_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraEdit_6.Size = New System.Drawing.Size(273, 105)
        Me._fraEdit_6.TabIndex = 9
        Me._fraEdit_6.TabStop = False
        Me._fraEdit_6.Text = "Scaling"
        '
        'txtFFTscale0
        '
        Me.txtFFTscale0.AcceptsReturn = True
        Me.txtFFTscale0.BackColor = System.Drawing.SystemColors.Window
        Me.txtFFTscale0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFFTscale0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFFTscale0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFFTscale0.Location = New System.Drawing.Point(88, 40)
        Me.txtFFTscale0.MaxLength = 0
        Me.txtFFTscale0.Name = "txtFFTscale0"
        Me.txtFFTscale0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFFTscale0.Size = New System.Drawing.Size(57, 20)
        Me.txtFFTscale0.TabIndex = 4
        Me.txtFFTscale0.Text = "Text2"
        '
        'txtFFTscale1
        '
        Me.txtFFTscale1.AcceptsReturn = True
        Me.txtFFTscale1.BackColor = System.Drawing.SystemColors.Window
        Me.txtFFTscale1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFFTscale1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFFTscale1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFFTscale1.Location = New System.Drawing.Point(88, 16)
        Me.txtFFTscale1.MaxLength = 0
        Me.txtFFTscale1.Name = "txtFFTscale1"
        Me.txtFFTscale1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFFTscale1.Size = New System.Drawing.Size(57, 20)
        Me.txtFFTscale1.TabIndex = 3
        Me.txtFFTscale1.Text = "Text3"
        '
        'chkFFTAuto
        '
        Me.chkFFTAuto.BackColor = System.Drawing.SystemColors.Control
        Me.chkFFTAuto.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFFTAuto.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFFTAuto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFFTAuto.Location = New System.Drawing.Point(24, 72)
        Me.chkFFTAuto.Name = "chkFFTAuto"
        Me.chkFFTAuto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFFTAuto.Size = New System.Drawing.Size(89, 17)
        Me.chkFFTAuto.TabIndex = 5
        Me.chkFFTAuto.Text = "&Auto Scale"
        Me.chkFFTAuto.UseVisualStyleBackColor = False
        '
        'cboFFTDec
        '
        Me.cboFFTDec.BackColor = System.Drawing.SystemColors.Window
        Me.cboFFTDec.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboFFTDec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFFTDec.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFFTDec.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboFFTDec.Location = New System.Drawing.Point(200, 16)
        Me.cboFFTDec.Name = "cboFFTDec"
        Me.cboFFTDec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboFFTDec.Size = New System.Drawing.Size(57, 22)
        Me.cboFFTDec.TabIndex = 6
        '
        '_lblFFTScale_1
        '
        Me._lblFFTScale_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblFFTScale_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFFTScale_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblFFTScale_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblFFTScale_1.Location = New System.Drawing.Point(8, 43)
        Me._lblFFTScale_1.Name = "_lblFFTScale_1"
        Me._lblFFTScale_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFFTScale_1.Size = New System.Drawing.Size(73, 17)
        Me._lblFFTScale_1.TabIndex = 12
        Me._lblFFTScale_1.Text = "&Lower Scale :"
        '
        '_lblFFTScale_0
        '
        Me._lblFFTScale_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblFFTScale_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblFFTScale_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblFFTScale_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblFFTScale_0.Location = New System.Drawing.Point(8, 19)
        Me._lblFFTScale_0.Name = "_lblFFTScale_0"
        Me._lblFFTScale_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblFFTScale_0.Size = New System.Drawing.Size(73, 17)
        Me._lblFFTScale_0.TabIndex = 11
        Me._lblFFTScale_0.Text = "&Upper Scale :"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(160, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(49, 17)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "&DPS :"
        '
        'txtChannel
        '
        Me.txtChannel.AcceptsReturn = True
        Me.txtChannel.BackColor = System.Drawing.SystemColors.Window
        Me.txtChannel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtChannel.Enabled = False
        Me.txtChannel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtChannel.Location = New System.Drawing.Point(9, 40)
        Me.txtChannel.MaxLength = 0
        Me.txtChannel.Name = "txtChannel"
        Me.txtChannel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtChannel.Size = New System.Drawing.Size(241, 20)
        Me.txtChannel.TabIndex = 2
        Me.txtChannel.Text = "Text1"
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(210, 223)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(129, 223)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.SystemColors.Control
        Me.lblName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.Location = New System.Drawing.Point(9, 21)
        Me.lblName.Name = "lblName"
        Me.lblName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblName.Size = New System.Drawing.Size(41, 17)
        Me.lblName.TabIndex = 8
        Me.lblName.Text = "&Name :"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtChannel)
        Me.GroupBox1.Controls.Add(Me.lblName)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(273, 75)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Channel"
        '
        'frmFFTEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(299, 258)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chkGlobal)
        Me.Controls.Add(Me._fraEdit_6)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(190, 167)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFFTEdit"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Edit FFT Scalings"
        Me._fraEdit_6.ResumeLayout(False)
        Me._fraEdit_6.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

	End Sub
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
#End Region 
End Class
