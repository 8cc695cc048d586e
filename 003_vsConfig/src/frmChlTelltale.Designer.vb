Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmChlTelltale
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
	Public WithEvents txtRPM As System.Windows.Forms.TextBox
	Public WithEvents chkRPM As System.Windows.Forms.CheckBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents fraLimits As System.Windows.Forms.GroupBox
	Public WithEvents optMax As System.Windows.Forms.RadioButton
	Public WithEvents optMin As System.Windows.Forms.RadioButton
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.txtRPM = New System.Windows.Forms.TextBox
		Me.fraLimits = New System.Windows.Forms.GroupBox
		Me.chkEnable = New System.Windows.Forms.CheckBox
		Me.chkRPM = New System.Windows.Forms.CheckBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.optMax = New System.Windows.Forms.RadioButton
		Me.optMin = New System.Windows.Forms.RadioButton
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdOK = New System.Windows.Forms.Button
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.cboChannel = New System.Windows.Forms.ComboBox
		Me.fraLimits.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'txtRPM
		'
		Me.txtRPM.AcceptsReturn = True
		Me.txtRPM.BackColor = System.Drawing.SystemColors.Window
		Me.txtRPM.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtRPM.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtRPM.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtRPM.Location = New System.Drawing.Point(88, 16)
		Me.txtRPM.MaxLength = 0
		Me.txtRPM.Name = "txtRPM"
		Me.txtRPM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtRPM.Size = New System.Drawing.Size(92, 20)
		Me.txtRPM.TabIndex = 8
		Me.txtRPM.Text = "Text3"
		Me.ToolTip1.SetToolTip(Me.txtRPM, "Alarm Adjustment")
		'
		'fraLimits
		'
		Me.fraLimits.BackColor = System.Drawing.SystemColors.Control
		Me.fraLimits.Controls.Add(Me.chkEnable)
		Me.fraLimits.Controls.Add(Me.txtRPM)
		Me.fraLimits.Controls.Add(Me.chkRPM)
		Me.fraLimits.Controls.Add(Me.Label1)
		Me.fraLimits.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraLimits.Location = New System.Drawing.Point(14, 147)
		Me.fraLimits.Name = "fraLimits"
		Me.fraLimits.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraLimits.Size = New System.Drawing.Size(207, 109)
		Me.fraLimits.TabIndex = 7
		Me.fraLimits.TabStop = False
		Me.fraLimits.Text = "Limits"
		'
		'chkEnable
		'
		Me.chkEnable.BackColor = System.Drawing.SystemColors.Control
		Me.chkEnable.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkEnable.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkEnable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkEnable.Location = New System.Drawing.Point(16, 77)
		Me.chkEnable.Name = "chkEnable"
		Me.chkEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkEnable.Size = New System.Drawing.Size(129, 17)
		Me.chkEnable.TabIndex = 12
		Me.chkEnable.Text = "&Enable Telltale"
		Me.chkEnable.UseVisualStyleBackColor = False
		'
		'chkRPM
		'
		Me.chkRPM.BackColor = System.Drawing.SystemColors.Control
		Me.chkRPM.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkRPM.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkRPM.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkRPM.Location = New System.Drawing.Point(16, 54)
		Me.chkRPM.Name = "chkRPM"
		Me.chkRPM.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkRPM.Size = New System.Drawing.Size(150, 17)
		Me.chkRPM.TabIndex = 9
		Me.chkRPM.Text = "RPM &Qualified"
		Me.chkRPM.UseVisualStyleBackColor = False
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(8, 19)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(65, 17)
		Me.Label1.TabIndex = 10
		Me.Label1.Text = "&RPM Limit :"
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.optMax)
		Me.Frame1.Controls.Add(Me.optMin)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.Location = New System.Drawing.Point(12, 76)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(209, 65)
		Me.Frame1.TabIndex = 4
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Type"
		'
		'optMax
		'
		Me.optMax.BackColor = System.Drawing.SystemColors.Control
		Me.optMax.Cursor = System.Windows.Forms.Cursors.Default
		Me.optMax.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optMax.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optMax.Location = New System.Drawing.Point(13, 42)
		Me.optMax.Name = "optMax"
		Me.optMax.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optMax.Size = New System.Drawing.Size(73, 17)
		Me.optMax.TabIndex = 6
		Me.optMax.TabStop = True
		Me.optMax.Text = "Maximum"
		Me.optMax.UseVisualStyleBackColor = False
		'
		'optMin
		'
		Me.optMin.BackColor = System.Drawing.SystemColors.Control
		Me.optMin.Checked = True
		Me.optMin.Cursor = System.Windows.Forms.Cursors.Default
		Me.optMin.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optMin.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optMin.Location = New System.Drawing.Point(13, 19)
		Me.optMin.Name = "optMin"
		Me.optMin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optMin.Size = New System.Drawing.Size(65, 17)
		Me.optMin.TabIndex = 5
		Me.optMin.TabStop = True
		Me.optMin.Text = "Minimum"
		Me.optMin.UseVisualStyleBackColor = False
		'
		'cmdCancel
		'
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(236, 47)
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
		Me.cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Location = New System.Drawing.Point(236, 16)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.Size = New System.Drawing.Size(75, 23)
		Me.cmdOK.TabIndex = 0
		Me.cmdOK.Text = "OK"
		Me.cmdOK.UseVisualStyleBackColor = True
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.cboChannel)
		Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(209, 58)
		Me.GroupBox1.TabIndex = 12
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Channel"
		'
		'cboChannel
		'
		Me.cboChannel.BackColor = System.Drawing.SystemColors.Window
		Me.cboChannel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboChannel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboChannel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboChannel.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboChannel.Location = New System.Drawing.Point(13, 19)
		Me.cboChannel.Name = "cboChannel"
		Me.cboChannel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboChannel.Size = New System.Drawing.Size(179, 22)
		Me.cboChannel.TabIndex = 4
		'
		'frmChlTelltale
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(325, 272)
		Me.Controls.Add(Me.GroupBox1)
		Me.Controls.Add(Me.fraLimits)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdOK)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmChlTelltale"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Select Channel"
		Me.fraLimits.ResumeLayout(False)
		Me.fraLimits.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.GroupBox1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents chkEnable As System.Windows.Forms.CheckBox
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Public WithEvents cboChannel As System.Windows.Forms.ComboBox
#End Region 
End Class
