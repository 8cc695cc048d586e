<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmBarGraph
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
	Public WithEvents txtscale3 As System.Windows.Forms.TextBox
	Public WithEvents txtscale2 As System.Windows.Forms.TextBox
	Public WithEvents cboChannel1 As System.Windows.Forms.ComboBox
	Public WithEvents _lblScale_3 As System.Windows.Forms.Label
	Public WithEvents _lblScale_2 As System.Windows.Forms.Label
	Public WithEvents _fraEdit_0 As System.Windows.Forms.GroupBox
	Public WithEvents cboChannel0 As System.Windows.Forms.ComboBox
	Public WithEvents txtscale0 As System.Windows.Forms.TextBox
	Public WithEvents txtscale1 As System.Windows.Forms.TextBox
	Public WithEvents _lblScale_0 As System.Windows.Forms.Label
	Public WithEvents _lblScale_1 As System.Windows.Forms.Label
	Public WithEvents _fraEdit_1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._fraEdit_0 = New System.Windows.Forms.GroupBox()
        Me.txtscale3 = New System.Windows.Forms.TextBox()
        Me.txtscale2 = New System.Windows.Forms.TextBox()
        Me.cboChannel1 = New System.Windows.Forms.ComboBox()
        Me._lblScale_3 = New System.Windows.Forms.Label()
        Me._lblScale_2 = New System.Windows.Forms.Label()
        Me._fraEdit_1 = New System.Windows.Forms.GroupBox()
        Me.cboChannel0 = New System.Windows.Forms.ComboBox()
        Me.txtscale0 = New System.Windows.Forms.TextBox()
        Me.txtscale1 = New System.Windows.Forms.TextBox()
        Me._lblScale_0 = New System.Windows.Forms.Label()
        Me._lblScale_1 = New System.Windows.Forms.Label()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me._fraEdit_0.SuspendLayout()
        Me._fraEdit_1.SuspendLayout()
        Me.SuspendLayout()
        '
        '_fraEdit_0
        '
        Me._fraEdit_0.BackColor = System.Drawing.SystemColors.Control
        Me._fraEdit_0.Controls.Add(Me.txtscale3)
        Me._fraEdit_0.Controls.Add(Me.txtscale2)
        Me._fraEdit_0.Controls.Add(Me.cboChannel1)
        Me._fraEdit_0.Controls.Add(Me._lblScale_3)
        Me._fraEdit_0.Controls.Add(Me._lblScale_2)
        Me._fraEdit_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraEdit_0.Location = New System.Drawing.Point(205, 8)
        Me._fraEdit_0.Name = "_fraEdit_0"
        Me._fraEdit_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraEdit_0.Size = New System.Drawing.Size(174, 113)
        Me._fraEdit_0.TabIndex = 11
        Me._fraEdit_0.TabStop = False
        Me._fraEdit_0.Text = "Right Channel"
        '
        'txtscale3
        '
        Me.txtscale3.AcceptsReturn = True
        Me.txtscale3.BackColor = System.Drawing.SystemColors.Window
        Me.txtscale3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtscale3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtscale3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtscale3.Location = New System.Drawing.Point(106, 56)
        Me.txtscale3.MaxLength = 0
        Me.txtscale3.Name = "txtscale3"
        Me.txtscale3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtscale3.Size = New System.Drawing.Size(59, 20)
        Me.txtscale3.TabIndex = 6
        Me.txtscale3.Text = "Text3"
        '
        'txtscale2
        '
        Me.txtscale2.AcceptsReturn = True
        Me.txtscale2.BackColor = System.Drawing.SystemColors.Window
        Me.txtscale2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtscale2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtscale2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtscale2.Location = New System.Drawing.Point(106, 80)
        Me.txtscale2.MaxLength = 0
        Me.txtscale2.Name = "txtscale2"
        Me.txtscale2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtscale2.Size = New System.Drawing.Size(59, 20)
        Me.txtscale2.TabIndex = 7
        Me.txtscale2.Text = "Text2"
        '
        'cboChannel1
        '
        Me.cboChannel1.BackColor = System.Drawing.SystemColors.Window
        Me.cboChannel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboChannel1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboChannel1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboChannel1.Location = New System.Drawing.Point(8, 24)
        Me.cboChannel1.Name = "cboChannel1"
        Me.cboChannel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboChannel1.Size = New System.Drawing.Size(157, 22)
        Me.cboChannel1.TabIndex = 5
        '
        '_lblScale_3
        '
        Me._lblScale_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblScale_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblScale_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblScale_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblScale_3.Location = New System.Drawing.Point(8, 59)
        Me._lblScale_3.Name = "_lblScale_3"
        Me._lblScale_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblScale_3.Size = New System.Drawing.Size(73, 17)
        Me._lblScale_3.TabIndex = 13
        Me._lblScale_3.Text = "&Upper Scale :"
        '
        '_lblScale_2
        '
        Me._lblScale_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblScale_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblScale_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblScale_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblScale_2.Location = New System.Drawing.Point(8, 83)
        Me._lblScale_2.Name = "_lblScale_2"
        Me._lblScale_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblScale_2.Size = New System.Drawing.Size(73, 17)
        Me._lblScale_2.TabIndex = 12
        Me._lblScale_2.Text = "&Lower Scale :"
        '
        '_fraEdit_1
        '
        Me._fraEdit_1.BackColor = System.Drawing.SystemColors.Control
        Me._fraEdit_1.Controls.Add(Me.cboChannel0)
        Me._fraEdit_1.Controls.Add(Me.txtscale0)
        Me._fraEdit_1.Controls.Add(Me.txtscale1)
        Me._fraEdit_1.Controls.Add(Me._lblScale_0)
        Me._fraEdit_1.Controls.Add(Me._lblScale_1)
        Me._fraEdit_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraEdit_1.Location = New System.Drawing.Point(8, 8)
        Me._fraEdit_1.Name = "_fraEdit_1"
        Me._fraEdit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraEdit_1.Size = New System.Drawing.Size(179, 113)
        Me._fraEdit_1.TabIndex = 8
        Me._fraEdit_1.TabStop = False
        Me._fraEdit_1.Text = "Left Channel"
        '
        'cboChannel0
        '
        Me.cboChannel0.BackColor = System.Drawing.SystemColors.Window
        Me.cboChannel0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboChannel0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboChannel0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboChannel0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboChannel0.Location = New System.Drawing.Point(8, 24)
        Me.cboChannel0.Name = "cboChannel0"
        Me.cboChannel0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboChannel0.Size = New System.Drawing.Size(157, 22)
        Me.cboChannel0.TabIndex = 2
        '
        'txtscale0
        '
        Me.txtscale0.AcceptsReturn = True
        Me.txtscale0.BackColor = System.Drawing.SystemColors.Window
        Me.txtscale0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtscale0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtscale0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtscale0.Location = New System.Drawing.Point(106, 80)
        Me.txtscale0.MaxLength = 0
        Me.txtscale0.Name = "txtscale0"
        Me.txtscale0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtscale0.Size = New System.Drawing.Size(59, 20)
        Me.txtscale0.TabIndex = 4
        Me.txtscale0.Text = "Text2"
        '
        'txtscale1
        '
        Me.txtscale1.AcceptsReturn = True
        Me.txtscale1.BackColor = System.Drawing.SystemColors.Window
        Me.txtscale1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtscale1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtscale1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtscale1.Location = New System.Drawing.Point(106, 56)
        Me.txtscale1.MaxLength = 0
        Me.txtscale1.Name = "txtscale1"
        Me.txtscale1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtscale1.Size = New System.Drawing.Size(59, 20)
        Me.txtscale1.TabIndex = 3
        Me.txtscale1.Text = "Text3"
        '
        '_lblScale_0
        '
        Me._lblScale_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblScale_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblScale_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblScale_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblScale_0.Location = New System.Drawing.Point(8, 83)
        Me._lblScale_0.Name = "_lblScale_0"
        Me._lblScale_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblScale_0.Size = New System.Drawing.Size(73, 17)
        Me._lblScale_0.TabIndex = 10
        Me._lblScale_0.Text = "&Lower Scale :"
        '
        '_lblScale_1
        '
        Me._lblScale_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblScale_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblScale_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblScale_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblScale_1.Location = New System.Drawing.Point(8, 59)
        Me._lblScale_1.Name = "_lblScale_1"
        Me._lblScale_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblScale_1.Size = New System.Drawing.Size(73, 17)
        Me._lblScale_1.TabIndex = 9
        Me._lblScale_1.Text = "&Upper Scale :"
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(223, 131)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(304, 131)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmBarGraph
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(389, 162)
        Me.Controls.Add(Me._fraEdit_0)
        Me.Controls.Add(Me._fraEdit_1)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBarGraph"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Bargraph Channels"
        Me._fraEdit_0.ResumeLayout(False)
        Me._fraEdit_0.PerformLayout()
        Me._fraEdit_1.ResumeLayout(False)
        Me._fraEdit_1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
