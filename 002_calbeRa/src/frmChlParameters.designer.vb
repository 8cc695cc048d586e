<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChlParameters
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
	Public WithEvents chkVert As System.Windows.Forms.CheckBox
	Public WithEvents chkHoriz As System.Windows.Forms.CheckBox
	Public WithEvents fraGrid As System.Windows.Forms.GroupBox
	Public WithEvents txtMax As System.Windows.Forms.TextBox
	Public WithEvents txtMin As System.Windows.Forms.TextBox
	Public WithEvents lblMin As System.Windows.Forms.Label
	Public WithEvents lblMax As System.Windows.Forms.Label
	Public WithEvents fraScale As System.Windows.Forms.GroupBox
	Public WithEvents cboSize As System.Windows.Forms.ComboBox
	Public WithEvents optType1 As System.Windows.Forms.RadioButton
	Public WithEvents optType0 As System.Windows.Forms.RadioButton
	Public WithEvents lblSize As System.Windows.Forms.Label
	Public WithEvents fraPlot As System.Windows.Forms.GroupBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fraGrid = New System.Windows.Forms.GroupBox()
        Me.chkVert = New System.Windows.Forms.CheckBox()
        Me.chkHoriz = New System.Windows.Forms.CheckBox()
        Me.fraScale = New System.Windows.Forms.GroupBox()
        Me.txtMax = New System.Windows.Forms.TextBox()
        Me.txtMin = New System.Windows.Forms.TextBox()
        Me.lblMin = New System.Windows.Forms.Label()
        Me.lblMax = New System.Windows.Forms.Label()
        Me.fraPlot = New System.Windows.Forms.GroupBox()
        Me.cboSize = New System.Windows.Forms.ComboBox()
        Me.optType1 = New System.Windows.Forms.RadioButton()
        Me.optType0 = New System.Windows.Forms.RadioButton()
        Me.lblSize = New System.Windows.Forms.Label()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.fraGrid.SuspendLayout()
        Me.fraScale.SuspendLayout()
        Me.fraPlot.SuspendLayout()
        Me.SuspendLayout()
        '
        'fraGrid
        '
        Me.fraGrid.BackColor = System.Drawing.SystemColors.Control
        Me.fraGrid.Controls.Add(Me.chkVert)
        Me.fraGrid.Controls.Add(Me.chkHoriz)
        Me.fraGrid.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraGrid.ForeColor = System.Drawing.SystemColors.Highlight
        Me.fraGrid.Location = New System.Drawing.Point(8, 80)
        Me.fraGrid.Name = "fraGrid"
        Me.fraGrid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraGrid.Size = New System.Drawing.Size(153, 65)
        Me.fraGrid.TabIndex = 13
        Me.fraGrid.TabStop = False
        Me.fraGrid.Text = "Grids"
        '
        'chkVert
        '
        Me.chkVert.BackColor = System.Drawing.SystemColors.Control
        Me.chkVert.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkVert.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkVert.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkVert.Location = New System.Drawing.Point(8, 40)
        Me.chkVert.Name = "chkVert"
        Me.chkVert.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkVert.Size = New System.Drawing.Size(105, 17)
        Me.chkVert.TabIndex = 5
        Me.chkVert.Text = "&Vertical"
        Me.chkVert.UseVisualStyleBackColor = False
        '
        'chkHoriz
        '
        Me.chkHoriz.BackColor = System.Drawing.SystemColors.Control
        Me.chkHoriz.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkHoriz.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHoriz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHoriz.Location = New System.Drawing.Point(8, 16)
        Me.chkHoriz.Name = "chkHoriz"
        Me.chkHoriz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkHoriz.Size = New System.Drawing.Size(105, 17)
        Me.chkHoriz.TabIndex = 4
        Me.chkHoriz.Text = "&Horizontal"
        Me.chkHoriz.UseVisualStyleBackColor = False
        '
        'fraScale
        '
        Me.fraScale.BackColor = System.Drawing.SystemColors.Control
        Me.fraScale.Controls.Add(Me.txtMax)
        Me.fraScale.Controls.Add(Me.txtMin)
        Me.fraScale.Controls.Add(Me.lblMin)
        Me.fraScale.Controls.Add(Me.lblMax)
        Me.fraScale.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraScale.ForeColor = System.Drawing.SystemColors.Highlight
        Me.fraScale.Location = New System.Drawing.Point(8, 8)
        Me.fraScale.Name = "fraScale"
        Me.fraScale.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraScale.Size = New System.Drawing.Size(153, 67)
        Me.fraScale.TabIndex = 10
        Me.fraScale.TabStop = False
        Me.fraScale.Text = "X Axis"
        '
        'txtMax
        '
        Me.txtMax.AcceptsReturn = True
        Me.txtMax.BackColor = System.Drawing.SystemColors.Window
        Me.txtMax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMax.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMax.Location = New System.Drawing.Point(72, 40)
        Me.txtMax.MaxLength = 0
        Me.txtMax.Name = "txtMax"
        Me.txtMax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMax.Size = New System.Drawing.Size(65, 20)
        Me.txtMax.TabIndex = 1
        Me.txtMax.Text = "Text2"
        '
        'txtMin
        '
        Me.txtMin.AcceptsReturn = True
        Me.txtMin.BackColor = System.Drawing.SystemColors.Window
        Me.txtMin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMin.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMin.Location = New System.Drawing.Point(72, 16)
        Me.txtMin.MaxLength = 0
        Me.txtMin.Name = "txtMin"
        Me.txtMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMin.Size = New System.Drawing.Size(65, 20)
        Me.txtMin.TabIndex = 0
        Me.txtMin.Text = "Text1"
        '
        'lblMin
        '
        Me.lblMin.BackColor = System.Drawing.SystemColors.Control
        Me.lblMin.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMin.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMin.Location = New System.Drawing.Point(8, 19)
        Me.lblMin.Name = "lblMin"
        Me.lblMin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMin.Size = New System.Drawing.Size(49, 17)
        Me.lblMin.TabIndex = 12
        Me.lblMin.Text = "M&inimum :"
        '
        'lblMax
        '
        Me.lblMax.BackColor = System.Drawing.SystemColors.Control
        Me.lblMax.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMax.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMax.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMax.Location = New System.Drawing.Point(8, 43)
        Me.lblMax.Name = "lblMax"
        Me.lblMax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMax.Size = New System.Drawing.Size(57, 17)
        Me.lblMax.TabIndex = 11
        Me.lblMax.Text = "&Maximum :"
        '
        'fraPlot
        '
        Me.fraPlot.BackColor = System.Drawing.SystemColors.Control
        Me.fraPlot.Controls.Add(Me.cboSize)
        Me.fraPlot.Controls.Add(Me.optType1)
        Me.fraPlot.Controls.Add(Me.optType0)
        Me.fraPlot.Controls.Add(Me.lblSize)
        Me.fraPlot.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraPlot.ForeColor = System.Drawing.SystemColors.Highlight
        Me.fraPlot.Location = New System.Drawing.Point(177, 8)
        Me.fraPlot.Name = "fraPlot"
        Me.fraPlot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraPlot.Size = New System.Drawing.Size(120, 137)
        Me.fraPlot.TabIndex = 9
        Me.fraPlot.TabStop = False
        Me.fraPlot.Text = "Plot Type"
        '
        'cboSize
        '
        Me.cboSize.BackColor = System.Drawing.SystemColors.Window
        Me.cboSize.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSize.Enabled = False
        Me.cboSize.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSize.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSize.Location = New System.Drawing.Point(48, 72)
        Me.cboSize.Name = "cboSize"
        Me.cboSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSize.Size = New System.Drawing.Size(49, 22)
        Me.cboSize.TabIndex = 6
        Me.cboSize.Text = "Combo1"
        '
        'optType1
        '
        Me.optType1.BackColor = System.Drawing.SystemColors.Control
        Me.optType1.Cursor = System.Windows.Forms.Cursors.Default
        Me.optType1.Enabled = False
        Me.optType1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optType1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optType1.Location = New System.Drawing.Point(8, 40)
        Me.optType1.Name = "optType1"
        Me.optType1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optType1.Size = New System.Drawing.Size(73, 17)
        Me.optType1.TabIndex = 3
        Me.optType1.TabStop = True
        Me.optType1.Text = "&Dots"
        Me.optType1.UseVisualStyleBackColor = False
        '
        'optType0
        '
        Me.optType0.BackColor = System.Drawing.SystemColors.Control
        Me.optType0.Checked = True
        Me.optType0.Cursor = System.Windows.Forms.Cursors.Default
        Me.optType0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optType0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optType0.Location = New System.Drawing.Point(8, 16)
        Me.optType0.Name = "optType0"
        Me.optType0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optType0.Size = New System.Drawing.Size(73, 17)
        Me.optType0.TabIndex = 2
        Me.optType0.TabStop = True
        Me.optType0.Text = "&Lines"
        Me.optType0.UseVisualStyleBackColor = False
        '
        'lblSize
        '
        Me.lblSize.BackColor = System.Drawing.SystemColors.Control
        Me.lblSize.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSize.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSize.Location = New System.Drawing.Point(8, 75)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSize.Size = New System.Drawing.Size(33, 17)
        Me.lblSize.TabIndex = 14
        Me.lblSize.Text = "&Size :"
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(141, 156)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 7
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
        Me.cmdCancel.Location = New System.Drawing.Point(222, 156)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmChlParameters
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(307, 190)
        Me.Controls.Add(Me.fraGrid)
        Me.Controls.Add(Me.fraScale)
        Me.Controls.Add(Me.fraPlot)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChlParameters"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Local Parameters"
        Me.fraGrid.ResumeLayout(False)
        Me.fraScale.ResumeLayout(False)
        Me.fraScale.PerformLayout()
        Me.fraPlot.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
