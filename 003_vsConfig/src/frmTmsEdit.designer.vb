<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTMSEdit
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
	Public WithEvents cboOffset As System.Windows.Forms.ComboBox
	Public WithEvents cboType As System.Windows.Forms.ComboBox
	Public WithEvents txtSensor As System.Windows.Forms.TextBox
	Public WithEvents lblType As System.Windows.Forms.Label
	Public WithEvents lblSensor As System.Windows.Forms.Label
	Public WithEvents lblOffset As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents txtID0 As System.Windows.Forms.TextBox
	Public WithEvents txtID1 As System.Windows.Forms.TextBox
	Public WithEvents txtID2 As System.Windows.Forms.TextBox
	Public WithEvents txtID3 As System.Windows.Forms.TextBox
	Public WithEvents _lblID_0 As System.Windows.Forms.Label
	Public WithEvents _lblID_1 As System.Windows.Forms.Label
	Public WithEvents _lblID_2 As System.Windows.Forms.Label
	Public WithEvents _lblID_3 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.cboOffset = New System.Windows.Forms.ComboBox
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.txtSensor = New System.Windows.Forms.TextBox
        Me.lblType = New System.Windows.Forms.Label
        Me.lblSensor = New System.Windows.Forms.Label
        Me.lblOffset = New System.Windows.Forms.Label
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.txtID0 = New System.Windows.Forms.TextBox
        Me.txtID1 = New System.Windows.Forms.TextBox
        Me.txtID2 = New System.Windows.Forms.TextBox
        Me.txtID3 = New System.Windows.Forms.TextBox
        Me._lblID_0 = New System.Windows.Forms.Label
        Me._lblID_1 = New System.Windows.Forms.Label
        Me._lblID_2 = New System.Windows.Forms.Label
        Me._lblID_3 = New System.Windows.Forms.Label
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.cboOffset)
        Me.Frame2.Controls.Add(Me.cboType)
        Me.Frame2.Controls.Add(Me.txtSensor)
        Me.Frame2.Controls.Add(Me.lblType)
        Me.Frame2.Controls.Add(Me.lblSensor)
        Me.Frame2.Controls.Add(Me.lblOffset)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.Location = New System.Drawing.Point(151, 8)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(169, 121)
        Me.Frame2.TabIndex = 13
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Setup"
        '
        'cboOffset
        '
        Me.cboOffset.BackColor = System.Drawing.SystemColors.Window
        Me.cboOffset.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboOffset.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOffset.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOffset.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOffset.Location = New System.Drawing.Point(64, 46)
        Me.cboOffset.Name = "cboOffset"
        Me.cboOffset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboOffset.Size = New System.Drawing.Size(75, 22)
        Me.cboOffset.TabIndex = 17
        '
        'cboType
        '
        Me.cboType.BackColor = System.Drawing.SystemColors.Window
        Me.cboType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboType.Location = New System.Drawing.Point(8, 88)
        Me.cboType.Name = "cboType"
        Me.cboType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboType.Size = New System.Drawing.Size(131, 22)
        Me.cboType.TabIndex = 7
        '
        'txtSensor
        '
        Me.txtSensor.AcceptsReturn = True
        Me.txtSensor.BackColor = System.Drawing.SystemColors.Window
        Me.txtSensor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSensor.Enabled = False
        Me.txtSensor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSensor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSensor.Location = New System.Drawing.Point(64, 16)
        Me.txtSensor.MaxLength = 0
        Me.txtSensor.Name = "txtSensor"
        Me.txtSensor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSensor.Size = New System.Drawing.Size(75, 20)
        Me.txtSensor.TabIndex = 6
        Me.txtSensor.Text = "Text1"
        '
        'lblType
        '
        Me.lblType.BackColor = System.Drawing.SystemColors.Control
        Me.lblType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblType.Location = New System.Drawing.Point(8, 72)
        Me.lblType.Name = "lblType"
        Me.lblType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblType.Size = New System.Drawing.Size(57, 17)
        Me.lblType.TabIndex = 16
        Me.lblType.Text = "&Location :"
        '
        'lblSensor
        '
        Me.lblSensor.BackColor = System.Drawing.SystemColors.Control
        Me.lblSensor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSensor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSensor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSensor.Location = New System.Drawing.Point(8, 19)
        Me.lblSensor.Name = "lblSensor"
        Me.lblSensor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSensor.Size = New System.Drawing.Size(49, 17)
        Me.lblSensor.TabIndex = 15
        Me.lblSensor.Text = "&Index :"
        '
        'lblOffset
        '
        Me.lblOffset.BackColor = System.Drawing.SystemColors.Control
        Me.lblOffset.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOffset.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOffset.Location = New System.Drawing.Point(8, 47)
        Me.lblOffset.Name = "lblOffset"
        Me.lblOffset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOffset.Size = New System.Drawing.Size(49, 17)
        Me.lblOffset.TabIndex = 14
        Me.lblOffset.Text = "&Offset :"
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.txtID0)
        Me.Frame1.Controls.Add(Me.txtID1)
        Me.Frame1.Controls.Add(Me.txtID2)
        Me.Frame1.Controls.Add(Me.txtID3)
        Me.Frame1.Controls.Add(Me._lblID_0)
        Me.Frame1.Controls.Add(Me._lblID_1)
        Me.Frame1.Controls.Add(Me._lblID_2)
        Me.Frame1.Controls.Add(Me._lblID_3)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.Location = New System.Drawing.Point(8, 8)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(128, 121)
        Me.Frame1.TabIndex = 8
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Sensor ID"
        '
        'txtID0
        '
        Me.txtID0.AcceptsReturn = True
        Me.txtID0.BackColor = System.Drawing.SystemColors.Window
        Me.txtID0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtID0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtID0.Location = New System.Drawing.Point(57, 14)
        Me.txtID0.MaxLength = 3
        Me.txtID0.Name = "txtID0"
        Me.txtID0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtID0.Size = New System.Drawing.Size(55, 20)
        Me.txtID0.TabIndex = 2
        Me.txtID0.Text = "Text1"
        '
        'txtID1
        '
        Me.txtID1.AcceptsReturn = True
        Me.txtID1.BackColor = System.Drawing.SystemColors.Window
        Me.txtID1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtID1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtID1.Location = New System.Drawing.Point(57, 38)
        Me.txtID1.MaxLength = 3
        Me.txtID1.Name = "txtID1"
        Me.txtID1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtID1.Size = New System.Drawing.Size(55, 20)
        Me.txtID1.TabIndex = 3
        Me.txtID1.Text = "Text1"
        '
        'txtID2
        '
        Me.txtID2.AcceptsReturn = True
        Me.txtID2.BackColor = System.Drawing.SystemColors.Window
        Me.txtID2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtID2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtID2.Location = New System.Drawing.Point(57, 64)
        Me.txtID2.MaxLength = 3
        Me.txtID2.Name = "txtID2"
        Me.txtID2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtID2.Size = New System.Drawing.Size(55, 20)
        Me.txtID2.TabIndex = 4
        Me.txtID2.Text = "Text1"
        '
        'txtID3
        '
        Me.txtID3.AcceptsReturn = True
        Me.txtID3.BackColor = System.Drawing.SystemColors.Window
        Me.txtID3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtID3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtID3.Location = New System.Drawing.Point(57, 88)
        Me.txtID3.MaxLength = 3
        Me.txtID3.Name = "txtID3"
        Me.txtID3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtID3.Size = New System.Drawing.Size(55, 20)
        Me.txtID3.TabIndex = 5
        Me.txtID3.Text = "Text1"
        '
        '_lblID_0
        '
        Me._lblID_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblID_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblID_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblID_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblID_0.Location = New System.Drawing.Point(8, 19)
        Me._lblID_0.Name = "_lblID_0"
        Me._lblID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblID_0.Size = New System.Drawing.Size(33, 17)
        Me._lblID_0.TabIndex = 12
        Me._lblID_0.Text = "ID 0 :"
        '
        '_lblID_1
        '
        Me._lblID_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblID_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblID_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblID_1.Location = New System.Drawing.Point(8, 43)
        Me._lblID_1.Name = "_lblID_1"
        Me._lblID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblID_1.Size = New System.Drawing.Size(33, 17)
        Me._lblID_1.TabIndex = 11
        Me._lblID_1.Text = "ID 1 :"
        '
        '_lblID_2
        '
        Me._lblID_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblID_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblID_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblID_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblID_2.Location = New System.Drawing.Point(8, 67)
        Me._lblID_2.Name = "_lblID_2"
        Me._lblID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblID_2.Size = New System.Drawing.Size(33, 17)
        Me._lblID_2.TabIndex = 10
        Me._lblID_2.Text = "ID 2 :"
        '
        '_lblID_3
        '
        Me._lblID_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblID_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblID_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblID_3.Location = New System.Drawing.Point(8, 91)
        Me._lblID_3.Name = "_lblID_3"
        Me._lblID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblID_3.Size = New System.Drawing.Size(33, 17)
        Me._lblID_3.TabIndex = 9
        Me._lblID_3.Text = "ID 3 :"
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(245, 139)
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
        Me.cmdOK.Location = New System.Drawing.Point(159, 139)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'frmTMSEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(336, 173)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTMSEdit"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit TMS ID's"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
