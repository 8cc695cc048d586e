<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditBands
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
	Public WithEvents cmdChannel As System.Windows.Forms.Button
	Public WithEvents txtData5 As System.Windows.Forms.TextBox
	Public WithEvents txtData4 As System.Windows.Forms.TextBox
	Public WithEvents txtData3 As System.Windows.Forms.TextBox
	Public WithEvents txtData2 As System.Windows.Forms.TextBox
	Public WithEvents txtData1 As System.Windows.Forms.TextBox
	Public WithEvents txtData0 As System.Windows.Forms.TextBox
	Public WithEvents lblColor4 As System.Windows.Forms.Label
	Public WithEvents lblColor3 As System.Windows.Forms.Label
	Public WithEvents lblColor2 As System.Windows.Forms.Label
	Public WithEvents lblColor1 As System.Windows.Forms.Label
	Public WithEvents lblColor0 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents lblChannel As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtChannel = New System.Windows.Forms.TextBox
        Me.cmdChannel = New System.Windows.Forms.Button
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.txtData5 = New System.Windows.Forms.TextBox
        Me.txtData4 = New System.Windows.Forms.TextBox
        Me.txtData3 = New System.Windows.Forms.TextBox
        Me.txtData2 = New System.Windows.Forms.TextBox
        Me.txtData1 = New System.Windows.Forms.TextBox
        Me.txtData0 = New System.Windows.Forms.TextBox
        Me.lblColor4 = New System.Windows.Forms.Label
        Me.lblColor3 = New System.Windows.Forms.Label
        Me.lblColor2 = New System.Windows.Forms.Label
        Me.lblColor1 = New System.Windows.Forms.Label
        Me.lblColor0 = New System.Windows.Forms.Label
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.lblChannel = New System.Windows.Forms.Label
        Me._cmdChannel_5 = New System.Windows.Forms.Button
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtChannel
        '
        Me.txtChannel.AcceptsReturn = True
        Me.txtChannel.BackColor = System.Drawing.SystemColors.Window
        Me.txtChannel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtChannel.Enabled = False
        Me.txtChannel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtChannel.Location = New System.Drawing.Point(8, 24)
        Me.txtChannel.MaxLength = 0
        Me.txtChannel.Name = "txtChannel"
        Me.txtChannel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtChannel.Size = New System.Drawing.Size(209, 20)
        Me.txtChannel.TabIndex = 21
        Me.txtChannel.Text = "Text1"
        '
        'cmdChannel
        '
        Me.cmdChannel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdChannel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdChannel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdChannel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdChannel.Location = New System.Drawing.Point(232, 24)
        Me.cmdChannel.Name = "cmdChannel"
        Me.cmdChannel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdChannel.Size = New System.Drawing.Size(20, 21)
        Me.cmdChannel.TabIndex = 20
        Me.cmdChannel.Text = "..."
        Me.cmdChannel.UseVisualStyleBackColor = True
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txtData5)
        Me.Frame1.Controls.Add(Me.txtData4)
        Me.Frame1.Controls.Add(Me.txtData3)
        Me.Frame1.Controls.Add(Me.txtData2)
        Me.Frame1.Controls.Add(Me.txtData1)
        Me.Frame1.Controls.Add(Me.txtData0)
        Me.Frame1.Controls.Add(Me.lblColor4)
        Me.Frame1.Controls.Add(Me.lblColor3)
        Me.Frame1.Controls.Add(Me.lblColor2)
        Me.Frame1.Controls.Add(Me.lblColor1)
        Me.Frame1.Controls.Add(Me.lblColor0)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame1.Location = New System.Drawing.Point(8, 56)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(153, 217)
        Me.Frame1.TabIndex = 14
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Bands"
        '
        'txtData5
        '
        Me.txtData5.AcceptsReturn = True
        Me.txtData5.BackColor = System.Drawing.SystemColors.Window
        Me.txtData5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtData5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtData5.Location = New System.Drawing.Point(8, 184)
        Me.txtData5.MaxLength = 0
        Me.txtData5.Name = "txtData5"
        Me.txtData5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtData5.Size = New System.Drawing.Size(63, 20)
        Me.txtData5.TabIndex = 10
        Me.txtData5.Text = "Text1"
        '
        'txtData4
        '
        Me.txtData4.AcceptsReturn = True
        Me.txtData4.BackColor = System.Drawing.SystemColors.Window
        Me.txtData4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtData4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtData4.Location = New System.Drawing.Point(8, 152)
        Me.txtData4.MaxLength = 0
        Me.txtData4.Name = "txtData4"
        Me.txtData4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtData4.Size = New System.Drawing.Size(63, 20)
        Me.txtData4.TabIndex = 8
        Me.txtData4.Text = "Text1"
        '
        'txtData3
        '
        Me.txtData3.AcceptsReturn = True
        Me.txtData3.BackColor = System.Drawing.SystemColors.Window
        Me.txtData3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtData3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtData3.Location = New System.Drawing.Point(8, 120)
        Me.txtData3.MaxLength = 0
        Me.txtData3.Name = "txtData3"
        Me.txtData3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtData3.Size = New System.Drawing.Size(63, 20)
        Me.txtData3.TabIndex = 6
        Me.txtData3.Text = "Text1"
        '
        'txtData2
        '
        Me.txtData2.AcceptsReturn = True
        Me.txtData2.BackColor = System.Drawing.SystemColors.Window
        Me.txtData2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtData2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtData2.Location = New System.Drawing.Point(8, 88)
        Me.txtData2.MaxLength = 0
        Me.txtData2.Name = "txtData2"
        Me.txtData2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtData2.Size = New System.Drawing.Size(63, 20)
        Me.txtData2.TabIndex = 4
        Me.txtData2.Text = "Text1"
        '
        'txtData1
        '
        Me.txtData1.AcceptsReturn = True
        Me.txtData1.BackColor = System.Drawing.SystemColors.Window
        Me.txtData1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtData1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtData1.Location = New System.Drawing.Point(8, 56)
        Me.txtData1.MaxLength = 0
        Me.txtData1.Name = "txtData1"
        Me.txtData1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtData1.Size = New System.Drawing.Size(63, 20)
        Me.txtData1.TabIndex = 2
        Me.txtData1.Text = "Text1"
        '
        'txtData0
        '
        Me.txtData0.AcceptsReturn = True
        Me.txtData0.BackColor = System.Drawing.SystemColors.Window
        Me.txtData0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtData0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtData0.Location = New System.Drawing.Point(8, 24)
        Me.txtData0.MaxLength = 0
        Me.txtData0.Name = "txtData0"
        Me.txtData0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtData0.Size = New System.Drawing.Size(63, 20)
        Me.txtData0.TabIndex = 0
        Me.txtData0.Text = "Text1"
        '
        'lblColor4
        '
        Me.lblColor4.BackColor = System.Drawing.SystemColors.Control
        Me.lblColor4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor4.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor4.Location = New System.Drawing.Point(90, 171)
        Me.lblColor4.Name = "lblColor4"
        Me.lblColor4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor4.Size = New System.Drawing.Size(48, 11)
        Me.lblColor4.TabIndex = 19
        '
        'lblColor3
        '
        Me.lblColor3.BackColor = System.Drawing.SystemColors.Control
        Me.lblColor3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor3.Location = New System.Drawing.Point(90, 138)
        Me.lblColor3.Name = "lblColor3"
        Me.lblColor3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor3.Size = New System.Drawing.Size(48, 11)
        Me.lblColor3.TabIndex = 18
        '
        'lblColor2
        '
        Me.lblColor2.BackColor = System.Drawing.SystemColors.Control
        Me.lblColor2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor2.Location = New System.Drawing.Point(90, 108)
        Me.lblColor2.Name = "lblColor2"
        Me.lblColor2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor2.Size = New System.Drawing.Size(48, 11)
        Me.lblColor2.TabIndex = 17
        '
        'lblColor1
        '
        Me.lblColor1.BackColor = System.Drawing.SystemColors.Control
        Me.lblColor1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor1.Location = New System.Drawing.Point(90, 75)
        Me.lblColor1.Name = "lblColor1"
        Me.lblColor1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor1.Size = New System.Drawing.Size(48, 11)
        Me.lblColor1.TabIndex = 16
        '
        'lblColor0
        '
        Me.lblColor0.BackColor = System.Drawing.SystemColors.Control
        Me.lblColor0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblColor0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblColor0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColor0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblColor0.Location = New System.Drawing.Point(90, 43)
        Me.lblColor0.Name = "lblColor0"
        Me.lblColor0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblColor0.Size = New System.Drawing.Size(48, 11)
        Me.lblColor0.TabIndex = 15
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(184, 64)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 11
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(184, 96)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 12
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'lblChannel
        '
        Me.lblChannel.BackColor = System.Drawing.SystemColors.Control
        Me.lblChannel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblChannel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChannel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChannel.Location = New System.Drawing.Point(8, 8)
        Me.lblChannel.Name = "lblChannel"
        Me.lblChannel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblChannel.Size = New System.Drawing.Size(153, 17)
        Me.lblChannel.TabIndex = 13
        Me.lblChannel.Text = "Channel :"
        '
        '_cmdChannel_5
        '
        Me._cmdChannel_5.BackColor = System.Drawing.SystemColors.Control
        Me._cmdChannel_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmdChannel_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdChannel_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._cmdChannel_5.Location = New System.Drawing.Point(232, 24)
        Me._cmdChannel_5.Name = "_cmdChannel_5"
        Me._cmdChannel_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmdChannel_5.Size = New System.Drawing.Size(20, 21)
        Me._cmdChannel_5.TabIndex = 20
        Me._cmdChannel_5.Text = "..."
        Me._cmdChannel_5.UseVisualStyleBackColor = True
        '
        'frmEditBands
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(277, 290)
        Me.Controls.Add(Me.txtChannel)
        Me.Controls.Add(Me.cmdChannel)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.lblChannel)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditBands"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Band Colors"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Public WithEvents _cmdChannel_5 As System.Windows.Forms.Button
#End Region
End Class
