<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSatellites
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
	Public WithEvents optPage2 As System.Windows.Forms.RadioButton
	Public WithEvents optPage1 As System.Windows.Forms.RadioButton
	Public WithEvents optPage0 As System.Windows.Forms.RadioButton
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents _Label1_3 As System.Windows.Forms.Label
	Public WithEvents _Label1_2 As System.Windows.Forms.Label
	Public WithEvents _Label1_1 As System.Windows.Forms.Label
	Public WithEvents _Label1_0 As System.Windows.Forms.Label
	Public WithEvents lblChannel3 As System.Windows.Forms.Label
	Public WithEvents lblChannel2 As System.Windows.Forms.Label
	Public WithEvents lblChannel1 As System.Windows.Forms.Label
	Public WithEvents lblChannel0 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.optPage3 = New System.Windows.Forms.RadioButton()
        Me.optPage2 = New System.Windows.Forms.RadioButton()
        Me.optPage1 = New System.Windows.Forms.RadioButton()
        Me.optPage0 = New System.Windows.Forms.RadioButton()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me._Label1_3 = New System.Windows.Forms.Label()
        Me._Label1_2 = New System.Windows.Forms.Label()
        Me._Label1_1 = New System.Windows.Forms.Label()
        Me._Label1_0 = New System.Windows.Forms.Label()
        Me.lblChannel3 = New System.Windows.Forms.Label()
        Me.lblChannel2 = New System.Windows.Forms.Label()
        Me.lblChannel1 = New System.Windows.Forms.Label()
        Me.lblChannel0 = New System.Windows.Forms.Label()
        Me.LED1 = New Iocomp.Instrumentation.Standard.SevenSegmentAnalog()
        Me.LED2 = New Iocomp.Instrumentation.Standard.SevenSegmentAnalog()
        Me.LED3 = New Iocomp.Instrumentation.Standard.SevenSegmentAnalog()
        Me.LED4 = New Iocomp.Instrumentation.Standard.SevenSegmentAnalog()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.optPage3)
        Me.Frame2.Controls.Add(Me.optPage2)
        Me.Frame2.Controls.Add(Me.optPage1)
        Me.Frame2.Controls.Add(Me.optPage0)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.Location = New System.Drawing.Point(207, 8)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(103, 118)
        Me.Frame2.TabIndex = 9
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Page"
        '
        'optPage3
        '
        Me.optPage3.BackColor = System.Drawing.SystemColors.Control
        Me.optPage3.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPage3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPage3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPage3.Location = New System.Drawing.Point(8, 85)
        Me.optPage3.Name = "optPage3"
        Me.optPage3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPage3.Size = New System.Drawing.Size(73, 17)
        Me.optPage3.TabIndex = 9
        Me.optPage3.TabStop = True
        Me.optPage3.Tag = "3"
        Me.optPage3.Text = "Qualify"
        Me.optPage3.UseVisualStyleBackColor = False
        '
        'optPage2
        '
        Me.optPage2.BackColor = System.Drawing.SystemColors.Control
        Me.optPage2.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPage2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPage2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPage2.Location = New System.Drawing.Point(8, 62)
        Me.optPage2.Name = "optPage2"
        Me.optPage2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPage2.Size = New System.Drawing.Size(73, 17)
        Me.optPage2.TabIndex = 8
        Me.optPage2.TabStop = True
        Me.optPage2.Tag = "2"
        Me.optPage2.Text = "System"
        Me.optPage2.UseVisualStyleBackColor = False
        '
        'optPage1
        '
        Me.optPage1.BackColor = System.Drawing.SystemColors.Control
        Me.optPage1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPage1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPage1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPage1.Location = New System.Drawing.Point(8, 39)
        Me.optPage1.Name = "optPage1"
        Me.optPage1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPage1.Size = New System.Drawing.Size(73, 17)
        Me.optPage1.TabIndex = 7
        Me.optPage1.TabStop = True
        Me.optPage1.Tag = "1"
        Me.optPage1.Text = "Warm up"
        Me.optPage1.UseVisualStyleBackColor = False
        '
        'optPage0
        '
        Me.optPage0.BackColor = System.Drawing.SystemColors.Control
        Me.optPage0.Checked = True
        Me.optPage0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPage0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPage0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPage0.Location = New System.Drawing.Point(8, 16)
        Me.optPage0.Name = "optPage0"
        Me.optPage0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPage0.Size = New System.Drawing.Size(73, 17)
        Me.optPage0.TabIndex = 6
        Me.optPage0.TabStop = True
        Me.optPage0.Tag = "0"
        Me.optPage0.Text = "Race"
        Me.optPage0.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(207, 144)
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
        Me.cmdCancel.Location = New System.Drawing.Point(207, 176)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        '_Label1_3
        '
        Me._Label1_3.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_3.Location = New System.Drawing.Point(8, 200)
        Me._Label1_3.Name = "_Label1_3"
        Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_3.Size = New System.Drawing.Size(17, 17)
        Me._Label1_3.TabIndex = 17
        Me._Label1_3.Text = "4."
        '
        '_Label1_2
        '
        Me._Label1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_2.Location = New System.Drawing.Point(8, 144)
        Me._Label1_2.Name = "_Label1_2"
        Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_2.Size = New System.Drawing.Size(17, 17)
        Me._Label1_2.TabIndex = 16
        Me._Label1_2.Text = "3."
        '
        '_Label1_1
        '
        Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_1.Location = New System.Drawing.Point(8, 88)
        Me._Label1_1.Name = "_Label1_1"
        Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_1.Size = New System.Drawing.Size(17, 17)
        Me._Label1_1.TabIndex = 15
        Me._Label1_1.Text = "2."
        '
        '_Label1_0
        '
        Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label1_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label1_0.Location = New System.Drawing.Point(8, 32)
        Me._Label1_0.Name = "_Label1_0"
        Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label1_0.Size = New System.Drawing.Size(17, 17)
        Me._Label1_0.TabIndex = 14
        Me._Label1_0.Text = "1."
        '
        'lblChannel3
        '
        Me.lblChannel3.BackColor = System.Drawing.SystemColors.Control
        Me.lblChannel3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblChannel3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChannel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChannel3.Location = New System.Drawing.Point(24, 176)
        Me.lblChannel3.Name = "lblChannel3"
        Me.lblChannel3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblChannel3.Size = New System.Drawing.Size(137, 17)
        Me.lblChannel3.TabIndex = 13
        Me.lblChannel3.Text = "Label1"
        '
        'lblChannel2
        '
        Me.lblChannel2.BackColor = System.Drawing.SystemColors.Control
        Me.lblChannel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblChannel2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChannel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChannel2.Location = New System.Drawing.Point(24, 120)
        Me.lblChannel2.Name = "lblChannel2"
        Me.lblChannel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblChannel2.Size = New System.Drawing.Size(137, 17)
        Me.lblChannel2.TabIndex = 12
        Me.lblChannel2.Text = "Label1"
        '
        'lblChannel1
        '
        Me.lblChannel1.BackColor = System.Drawing.SystemColors.Control
        Me.lblChannel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblChannel1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChannel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChannel1.Location = New System.Drawing.Point(24, 64)
        Me.lblChannel1.Name = "lblChannel1"
        Me.lblChannel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblChannel1.Size = New System.Drawing.Size(137, 17)
        Me.lblChannel1.TabIndex = 11
        Me.lblChannel1.Text = "Label1"
        '
        'lblChannel0
        '
        Me.lblChannel0.BackColor = System.Drawing.SystemColors.Control
        Me.lblChannel0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblChannel0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChannel0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChannel0.Location = New System.Drawing.Point(24, 8)
        Me.lblChannel0.Name = "lblChannel0"
        Me.lblChannel0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblChannel0.Size = New System.Drawing.Size(137, 17)
        Me.lblChannel0.TabIndex = 10
        Me.lblChannel0.Text = "Label1"
        '
        'LED1
        '
        Me.LED1.LoadingBegin()
        Me.LED1.Location = New System.Drawing.Point(27, 20)
        Me.LED1.Name = "LED1"
        Me.LED1.Segment.ColorOn = System.Drawing.Color.Red
        Me.LED1.ShowSign = False
        Me.LED1.Size = New System.Drawing.Size(148, 41)
        Me.LED1.Tag = "0"
        Me.LED1.LoadingEnd()
        '
        'LED2
        '
        Me.LED2.LoadingBegin()
        Me.LED2.Location = New System.Drawing.Point(27, 76)
        Me.LED2.Name = "LED2"
        Me.LED2.Segment.ColorOn = System.Drawing.Color.Red
        Me.LED2.ShowSign = False
        Me.LED2.Size = New System.Drawing.Size(148, 41)
        Me.LED2.Tag = "1"
        Me.LED2.LoadingEnd()
        '
        'LED3
        '
        Me.LED3.LoadingBegin()
        Me.LED3.Location = New System.Drawing.Point(27, 132)
        Me.LED3.Name = "LED3"
        Me.LED3.Segment.ColorOn = System.Drawing.Color.Red
        Me.LED3.ShowSign = False
        Me.LED3.Size = New System.Drawing.Size(148, 41)
        Me.LED3.Tag = "2"
        Me.LED3.LoadingEnd()
        '
        'LED4
        '
        Me.LED4.LoadingBegin()
        Me.LED4.Location = New System.Drawing.Point(27, 188)
        Me.LED4.Name = "LED4"
        Me.LED4.Segment.ColorOn = System.Drawing.Color.Red
        Me.LED4.ShowSign = False
        Me.LED4.Size = New System.Drawing.Size(148, 41)
        Me.LED4.Tag = "3"
        Me.LED4.LoadingEnd()
        '
        'frmSatellites
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(322, 245)
        Me.Controls.Add(Me.LED4)
        Me.Controls.Add(Me.LED3)
        Me.Controls.Add(Me.LED2)
        Me.Controls.Add(Me.LED1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me._Label1_3)
        Me.Controls.Add(Me._Label1_2)
        Me.Controls.Add(Me._Label1_1)
        Me.Controls.Add(Me._Label1_0)
        Me.Controls.Add(Me.lblChannel3)
        Me.Controls.Add(Me.lblChannel2)
        Me.Controls.Add(Me.lblChannel1)
        Me.Controls.Add(Me.lblChannel0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSatellites"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Satellites"
        Me.Frame2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents optPage3 As System.Windows.Forms.RadioButton
    Friend WithEvents LED1 As Iocomp.Instrumentation.Standard.SevenSegmentAnalog
    Friend WithEvents LED2 As Iocomp.Instrumentation.Standard.SevenSegmentAnalog
    Friend WithEvents LED3 As Iocomp.Instrumentation.Standard.SevenSegmentAnalog
    Friend WithEvents LED4 As Iocomp.Instrumentation.Standard.SevenSegmentAnalog
#End Region
End Class
