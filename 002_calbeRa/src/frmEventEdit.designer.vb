<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class frmEventEdit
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
	Public WithEvents chkMax As System.Windows.Forms.CheckBox
	Public WithEvents chkMin As System.Windows.Forms.CheckBox
	Public WithEvents fraMin As System.Windows.Forms.GroupBox
	Public WithEvents txtUnits As System.Windows.Forms.TextBox
	Public WithEvents chkEvent As System.Windows.Forms.CheckBox
	Public WithEvents txtEventLimit As System.Windows.Forms.TextBox
	Public WithEvents lblUnits As System.Windows.Forms.Label
	Public WithEvents _lblEvent_0 As System.Windows.Forms.Label
	Public WithEvents fraEvent As System.Windows.Forms.GroupBox
	Public WithEvents optCondition0 As System.Windows.Forms.RadioButton
	Public WithEvents optCondition5 As System.Windows.Forms.RadioButton
	Public WithEvents optCondition6 As System.Windows.Forms.RadioButton
	Public WithEvents optCondition4 As System.Windows.Forms.RadioButton
	Public WithEvents optCondition3 As System.Windows.Forms.RadioButton
	Public WithEvents optCondition2 As System.Windows.Forms.RadioButton
	Public WithEvents optCondition1 As System.Windows.Forms.RadioButton
	Public WithEvents fraCond As System.Windows.Forms.GroupBox
	Public WithEvents chkGlobal As System.Windows.Forms.CheckBox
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
        Me.fraMin = New System.Windows.Forms.GroupBox()
        Me.chkMax = New System.Windows.Forms.CheckBox()
        Me.chkMin = New System.Windows.Forms.CheckBox()
        Me.fraEvent = New System.Windows.Forms.GroupBox()
        Me.txtUnits = New System.Windows.Forms.TextBox()
        Me.chkEvent = New System.Windows.Forms.CheckBox()
        Me.txtEventLimit = New System.Windows.Forms.TextBox()
        Me.lblUnits = New System.Windows.Forms.Label()
        Me._lblEvent_0 = New System.Windows.Forms.Label()
        Me.fraCond = New System.Windows.Forms.GroupBox()
        Me.optCondition0 = New System.Windows.Forms.RadioButton()
        Me.optCondition5 = New System.Windows.Forms.RadioButton()
        Me.optCondition6 = New System.Windows.Forms.RadioButton()
        Me.optCondition4 = New System.Windows.Forms.RadioButton()
        Me.optCondition3 = New System.Windows.Forms.RadioButton()
        Me.optCondition2 = New System.Windows.Forms.RadioButton()
        Me.optCondition1 = New System.Windows.Forms.RadioButton()
        Me.chkGlobal = New System.Windows.Forms.CheckBox()
        Me.txtChannel = New System.Windows.Forms.TextBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.lblName = New System.Windows.Forms.Label()
        Me.fraMin.SuspendLayout()
        Me.fraEvent.SuspendLayout()
        Me.fraCond.SuspendLayout()
        Me.SuspendLayout()
        '
        'fraMin
        '
        Me.fraMin.BackColor = System.Drawing.SystemColors.Control
        Me.fraMin.Controls.Add(Me.chkMax)
        Me.fraMin.Controls.Add(Me.chkMin)
        Me.fraMin.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraMin.ForeColor = System.Drawing.SystemColors.Highlight
        Me.fraMin.Location = New System.Drawing.Point(8, 168)
        Me.fraMin.Name = "fraMin"
        Me.fraMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraMin.Size = New System.Drawing.Size(153, 73)
        Me.fraMin.TabIndex = 18
        Me.fraMin.TabStop = False
        Me.fraMin.Text = "Min/Max"
        '
        'chkMax
        '
        Me.chkMax.BackColor = System.Drawing.SystemColors.Control
        Me.chkMax.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMax.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMax.Location = New System.Drawing.Point(16, 24)
        Me.chkMax.Name = "chkMax"
        Me.chkMax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMax.Size = New System.Drawing.Size(105, 17)
        Me.chkMax.TabIndex = 20
        Me.chkMax.Text = "Ma&ximum"
        Me.chkMax.UseVisualStyleBackColor = False
        '
        'chkMin
        '
        Me.chkMin.BackColor = System.Drawing.SystemColors.Control
        Me.chkMin.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMin.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMin.Location = New System.Drawing.Point(16, 48)
        Me.chkMin.Name = "chkMin"
        Me.chkMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMin.Size = New System.Drawing.Size(105, 17)
        Me.chkMin.TabIndex = 19
        Me.chkMin.Text = "Mi&nimum"
        Me.chkMin.UseVisualStyleBackColor = False
        '
        'fraEvent
        '
        Me.fraEvent.BackColor = System.Drawing.SystemColors.Control
        Me.fraEvent.Controls.Add(Me.txtUnits)
        Me.fraEvent.Controls.Add(Me.chkEvent)
        Me.fraEvent.Controls.Add(Me.txtEventLimit)
        Me.fraEvent.Controls.Add(Me.lblUnits)
        Me.fraEvent.Controls.Add(Me._lblEvent_0)
        Me.fraEvent.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraEvent.ForeColor = System.Drawing.SystemColors.Highlight
        Me.fraEvent.Location = New System.Drawing.Point(8, 48)
        Me.fraEvent.Name = "fraEvent"
        Me.fraEvent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraEvent.Size = New System.Drawing.Size(153, 113)
        Me.fraEvent.TabIndex = 13
        Me.fraEvent.TabStop = False
        Me.fraEvent.Text = "Event Marker"
        '
        'txtUnits
        '
        Me.txtUnits.AcceptsReturn = True
        Me.txtUnits.BackColor = System.Drawing.SystemColors.Window
        Me.txtUnits.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUnits.Enabled = False
        Me.txtUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUnits.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtUnits.Location = New System.Drawing.Point(72, 80)
        Me.txtUnits.MaxLength = 0
        Me.txtUnits.Name = "txtUnits"
        Me.txtUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUnits.Size = New System.Drawing.Size(73, 20)
        Me.txtUnits.TabIndex = 4
        Me.txtUnits.Text = "Text4"
        '
        'chkEvent
        '
        Me.chkEvent.BackColor = System.Drawing.SystemColors.Control
        Me.chkEvent.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkEvent.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEvent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEvent.Location = New System.Drawing.Point(16, 24)
        Me.chkEvent.Name = "chkEvent"
        Me.chkEvent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkEvent.Size = New System.Drawing.Size(105, 17)
        Me.chkEvent.TabIndex = 5
        Me.chkEvent.Text = "&Event Enabled"
        Me.chkEvent.UseVisualStyleBackColor = False
        '
        'txtEventLimit
        '
        Me.txtEventLimit.AcceptsReturn = True
        Me.txtEventLimit.BackColor = System.Drawing.SystemColors.Window
        Me.txtEventLimit.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEventLimit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEventLimit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEventLimit.Location = New System.Drawing.Point(72, 56)
        Me.txtEventLimit.MaxLength = 0
        Me.txtEventLimit.Name = "txtEventLimit"
        Me.txtEventLimit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEventLimit.Size = New System.Drawing.Size(73, 20)
        Me.txtEventLimit.TabIndex = 3
        Me.txtEventLimit.Text = "Text3"
        '
        'lblUnits
        '
        Me.lblUnits.BackColor = System.Drawing.SystemColors.Control
        Me.lblUnits.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnits.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUnits.Location = New System.Drawing.Point(8, 83)
        Me.lblUnits.Name = "lblUnits"
        Me.lblUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUnits.Size = New System.Drawing.Size(33, 17)
        Me.lblUnits.TabIndex = 15
        Me.lblUnits.Text = "&Units :"
        '
        '_lblEvent_0
        '
        Me._lblEvent_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblEvent_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblEvent_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblEvent_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblEvent_0.Location = New System.Drawing.Point(8, 57)
        Me._lblEvent_0.Name = "_lblEvent_0"
        Me._lblEvent_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblEvent_0.Size = New System.Drawing.Size(65, 17)
        Me._lblEvent_0.TabIndex = 14
        Me._lblEvent_0.Text = "&Threshold :"
        '
        'fraCond
        '
        Me.fraCond.BackColor = System.Drawing.SystemColors.Control
        Me.fraCond.Controls.Add(Me.optCondition0)
        Me.fraCond.Controls.Add(Me.optCondition5)
        Me.fraCond.Controls.Add(Me.optCondition6)
        Me.fraCond.Controls.Add(Me.optCondition4)
        Me.fraCond.Controls.Add(Me.optCondition3)
        Me.fraCond.Controls.Add(Me.optCondition2)
        Me.fraCond.Controls.Add(Me.optCondition1)
        Me.fraCond.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraCond.ForeColor = System.Drawing.SystemColors.Highlight
        Me.fraCond.Location = New System.Drawing.Point(172, 48)
        Me.fraCond.Name = "fraCond"
        Me.fraCond.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraCond.Size = New System.Drawing.Size(132, 193)
        Me.fraCond.TabIndex = 12
        Me.fraCond.TabStop = False
        Me.fraCond.Text = "Condition"
        '
        'optCondition0
        '
        Me.optCondition0.BackColor = System.Drawing.SystemColors.Control
        Me.optCondition0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optCondition0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCondition0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optCondition0.Location = New System.Drawing.Point(8, 24)
        Me.optCondition0.Name = "optCondition0"
        Me.optCondition0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optCondition0.Size = New System.Drawing.Size(97, 17)
        Me.optCondition0.TabIndex = 21
        Me.optCondition0.TabStop = True
        Me.optCondition0.Tag = "0"
        Me.optCondition0.Text = "&None"
        Me.optCondition0.UseVisualStyleBackColor = False
        '
        'optCondition5
        '
        Me.optCondition5.BackColor = System.Drawing.SystemColors.Control
        Me.optCondition5.Cursor = System.Windows.Forms.Cursors.Default
        Me.optCondition5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCondition5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optCondition5.Location = New System.Drawing.Point(8, 144)
        Me.optCondition5.Name = "optCondition5"
        Me.optCondition5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optCondition5.Size = New System.Drawing.Size(97, 17)
        Me.optCondition5.TabIndex = 17
        Me.optCondition5.TabStop = True
        Me.optCondition5.Tag = "5"
        Me.optCondition5.Text = "&True"
        Me.optCondition5.UseVisualStyleBackColor = False
        '
        'optCondition6
        '
        Me.optCondition6.BackColor = System.Drawing.SystemColors.Control
        Me.optCondition6.Cursor = System.Windows.Forms.Cursors.Default
        Me.optCondition6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCondition6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optCondition6.Location = New System.Drawing.Point(8, 168)
        Me.optCondition6.Name = "optCondition6"
        Me.optCondition6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optCondition6.Size = New System.Drawing.Size(97, 17)
        Me.optCondition6.TabIndex = 16
        Me.optCondition6.TabStop = True
        Me.optCondition6.Tag = "6"
        Me.optCondition6.Text = "&False"
        Me.optCondition6.UseVisualStyleBackColor = False
        '
        'optCondition4
        '
        Me.optCondition4.BackColor = System.Drawing.SystemColors.Control
        Me.optCondition4.Cursor = System.Windows.Forms.Cursors.Default
        Me.optCondition4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCondition4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optCondition4.Location = New System.Drawing.Point(8, 120)
        Me.optCondition4.Name = "optCondition4"
        Me.optCondition4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optCondition4.Size = New System.Drawing.Size(97, 17)
        Me.optCondition4.TabIndex = 9
        Me.optCondition4.TabStop = True
        Me.optCondition4.Tag = "4"
        Me.optCondition4.Text = "N&ot Equal To"
        Me.optCondition4.UseVisualStyleBackColor = False
        '
        'optCondition3
        '
        Me.optCondition3.BackColor = System.Drawing.SystemColors.Control
        Me.optCondition3.Cursor = System.Windows.Forms.Cursors.Default
        Me.optCondition3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCondition3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optCondition3.Location = New System.Drawing.Point(8, 96)
        Me.optCondition3.Name = "optCondition3"
        Me.optCondition3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optCondition3.Size = New System.Drawing.Size(97, 17)
        Me.optCondition3.TabIndex = 8
        Me.optCondition3.TabStop = True
        Me.optCondition3.Tag = "3"
        Me.optCondition3.Text = "&Equal To"
        Me.optCondition3.UseVisualStyleBackColor = False
        '
        'optCondition2
        '
        Me.optCondition2.BackColor = System.Drawing.SystemColors.Control
        Me.optCondition2.Cursor = System.Windows.Forms.Cursors.Default
        Me.optCondition2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCondition2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optCondition2.Location = New System.Drawing.Point(8, 72)
        Me.optCondition2.Name = "optCondition2"
        Me.optCondition2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optCondition2.Size = New System.Drawing.Size(97, 17)
        Me.optCondition2.TabIndex = 7
        Me.optCondition2.TabStop = True
        Me.optCondition2.Tag = "2"
        Me.optCondition2.Text = "&Less Than"
        Me.optCondition2.UseVisualStyleBackColor = False
        '
        'optCondition1
        '
        Me.optCondition1.BackColor = System.Drawing.SystemColors.Control
        Me.optCondition1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optCondition1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCondition1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optCondition1.Location = New System.Drawing.Point(8, 48)
        Me.optCondition1.Name = "optCondition1"
        Me.optCondition1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optCondition1.Size = New System.Drawing.Size(97, 17)
        Me.optCondition1.TabIndex = 6
        Me.optCondition1.TabStop = True
        Me.optCondition1.Tag = "1"
        Me.optCondition1.Text = "&Greater Than"
        Me.optCondition1.UseVisualStyleBackColor = False
        '
        'chkGlobal
        '
        Me.chkGlobal.BackColor = System.Drawing.SystemColors.Control
        Me.chkGlobal.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkGlobal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGlobal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGlobal.Location = New System.Drawing.Point(32, 254)
        Me.chkGlobal.Name = "chkGlobal"
        Me.chkGlobal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkGlobal.Size = New System.Drawing.Size(97, 17)
        Me.chkGlobal.TabIndex = 10
        Me.chkGlobal.Text = "Make Global"
        Me.chkGlobal.UseVisualStyleBackColor = False
        '
        'txtChannel
        '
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
        Me.txtChannel.Size = New System.Drawing.Size(217, 20)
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
        Me.cmdCancel.Location = New System.Drawing.Point(229, 254)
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
        Me.cmdOK.Location = New System.Drawing.Point(148, 254)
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
        Me.lblName.Location = New System.Drawing.Point(16, 19)
        Me.lblName.Name = "lblName"
        Me.lblName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblName.Size = New System.Drawing.Size(41, 17)
        Me.lblName.TabIndex = 11
        Me.lblName.Text = "&Name :"
        '
        'frmEventEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(321, 285)
        Me.Controls.Add(Me.fraMin)
        Me.Controls.Add(Me.fraEvent)
        Me.Controls.Add(Me.fraCond)
        Me.Controls.Add(Me.chkGlobal)
        Me.Controls.Add(Me.txtChannel)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.lblName)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(190, 167)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEventEdit"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Local Events"
        Me.fraMin.ResumeLayout(False)
        Me.fraEvent.ResumeLayout(False)
        Me.fraEvent.PerformLayout()
        Me.fraCond.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
