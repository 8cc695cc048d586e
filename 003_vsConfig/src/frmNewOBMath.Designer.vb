<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmNewOBMath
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
	Public WithEvents txtID As System.Windows.Forms.TextBox
	Public WithEvents txtDataIn As System.Windows.Forms.TextBox
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents lblChannel1 As System.Windows.Forms.Label
	Public WithEvents lblID As System.Windows.Forms.Label
	Public WithEvents lblChannel0 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtID = New System.Windows.Forms.TextBox
        Me.txtDataIn = New System.Windows.Forms.TextBox
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.lblChannel1 = New System.Windows.Forms.Label
        Me.lblID = New System.Windows.Forms.Label
        Me.lblChannel0 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txtID
        '
        Me.txtID.AcceptsReturn = True
        Me.txtID.BackColor = System.Drawing.SystemColors.Window
        Me.txtID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtID.Enabled = False
        Me.txtID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtID.Location = New System.Drawing.Point(8, 72)
        Me.txtID.MaxLength = 0
        Me.txtID.Name = "txtID"
        Me.txtID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtID.Size = New System.Drawing.Size(185, 20)
        Me.txtID.TabIndex = 5
        '
        'txtDataIn
        '
        Me.txtDataIn.AcceptsReturn = True
        Me.txtDataIn.BackColor = System.Drawing.SystemColors.Window
        Me.txtDataIn.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDataIn.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDataIn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDataIn.Location = New System.Drawing.Point(8, 27)
        Me.txtDataIn.MaxLength = 0
        Me.txtDataIn.Name = "txtDataIn"
        Me.txtDataIn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDataIn.Size = New System.Drawing.Size(185, 20)
        Me.txtDataIn.TabIndex = 0
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(208, 16)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 1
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
        Me.cmdCancel.Location = New System.Drawing.Point(208, 48)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'lblChannel1
        '
        Me.lblChannel1.BackColor = System.Drawing.SystemColors.Control
        Me.lblChannel1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblChannel1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChannel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChannel1.Location = New System.Drawing.Point(8, 56)
        Me.lblChannel1.Name = "lblChannel1"
        Me.lblChannel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblChannel1.Size = New System.Drawing.Size(97, 17)
        Me.lblChannel1.TabIndex = 6
        Me.lblChannel1.Text = "&ID Name :"
        '
        'lblID
        '
        Me.lblID.BackColor = System.Drawing.SystemColors.Control
        Me.lblID.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblID.Location = New System.Drawing.Point(8, 104)
        Me.lblID.Name = "lblID"
        Me.lblID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblID.Size = New System.Drawing.Size(161, 17)
        Me.lblID.TabIndex = 4
        Me.lblID.Text = "Label1"
        '
        'lblChannel0
        '
        Me.lblChannel0.BackColor = System.Drawing.SystemColors.Control
        Me.lblChannel0.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblChannel0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChannel0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChannel0.Location = New System.Drawing.Point(8, 11)
        Me.lblChannel0.Name = "lblChannel0"
        Me.lblChannel0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblChannel0.Size = New System.Drawing.Size(97, 17)
        Me.lblChannel0.TabIndex = 3
        Me.lblChannel0.Text = "&Channel Name :"
        '
        'frmNewOBMath
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(293, 126)
        Me.Controls.Add(Me.txtID)
        Me.Controls.Add(Me.txtDataIn)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.lblChannel1)
        Me.Controls.Add(Me.lblID)
        Me.Controls.Add(Me.lblChannel0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNewOBMath"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "New Math Channel"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
