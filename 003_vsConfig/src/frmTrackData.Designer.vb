<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTrackData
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
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.gbxTrack = New System.Windows.Forms.GroupBox
        Me.txtLength = New System.Windows.Forms.TextBox
        Me.txtMask = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblTrack = New System.Windows.Forms.Label
        Me.lblMask = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.gbxComments = New System.Windows.Forms.GroupBox
        Me.txtComment2 = New System.Windows.Forms.TextBox
        Me.txtComment1 = New System.Windows.Forms.TextBox
        Me.gbxDriver = New System.Windows.Forms.GroupBox
        Me.txtCar = New System.Windows.Forms.TextBox
        Me.txtDriver = New System.Windows.Forms.TextBox
        Me.lblCar = New System.Windows.Forms.Label
        Me.lblDriver = New System.Windows.Forms.Label
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.gbxTrack.SuspendLayout()
        Me.gbxComments.SuspendLayout()
        Me.gbxDriver.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbxTrack
        '
        Me.gbxTrack.BackColor = System.Drawing.Color.Transparent
        Me.gbxTrack.Controls.Add(Me.txtLength)
        Me.gbxTrack.Controls.Add(Me.txtMask)
        Me.gbxTrack.Controls.Add(Me.txtName)
        Me.gbxTrack.Controls.Add(Me.lblTrack)
        Me.gbxTrack.Controls.Add(Me.lblMask)
        Me.gbxTrack.Controls.Add(Me.lblName)
        Me.gbxTrack.Location = New System.Drawing.Point(12, 187)
        Me.gbxTrack.Name = "gbxTrack"
        Me.gbxTrack.Size = New System.Drawing.Size(302, 104)
        Me.gbxTrack.TabIndex = 16
        Me.gbxTrack.TabStop = False
        Me.gbxTrack.Text = "Track Data"
        '
        'txtLength
        '
        Me.txtLength.AcceptsReturn = True
        Me.txtLength.BackColor = System.Drawing.SystemColors.Window
        Me.txtLength.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLength.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLength.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLength.Location = New System.Drawing.Point(137, 45)
        Me.txtLength.MaxLength = 0
        Me.txtLength.Name = "txtLength"
        Me.txtLength.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLength.Size = New System.Drawing.Size(92, 20)
        Me.txtLength.TabIndex = 16
        '
        'txtMask
        '
        Me.txtMask.AcceptsReturn = True
        Me.txtMask.BackColor = System.Drawing.SystemColors.Window
        Me.txtMask.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMask.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMask.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMask.Location = New System.Drawing.Point(137, 71)
        Me.txtMask.MaxLength = 0
        Me.txtMask.Name = "txtMask"
        Me.txtMask.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMask.Size = New System.Drawing.Size(92, 20)
        Me.txtMask.TabIndex = 17
        '
        'txtName
        '
        Me.txtName.AcceptsReturn = True
        Me.txtName.BackColor = System.Drawing.SystemColors.Window
        Me.txtName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtName.Location = New System.Drawing.Point(137, 19)
        Me.txtName.MaxLength = 16
        Me.txtName.Name = "txtName"
        Me.txtName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtName.Size = New System.Drawing.Size(150, 20)
        Me.txtName.TabIndex = 15
        '
        'lblTrack
        '
        Me.lblTrack.BackColor = System.Drawing.Color.Transparent
        Me.lblTrack.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTrack.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTrack.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTrack.Location = New System.Drawing.Point(12, 48)
        Me.lblTrack.Name = "lblTrack"
        Me.lblTrack.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTrack.Size = New System.Drawing.Size(106, 17)
        Me.lblTrack.TabIndex = 20
        Me.lblTrack.Text = "&Track Length (mile) :"
        '
        'lblMask
        '
        Me.lblMask.BackColor = System.Drawing.Color.Transparent
        Me.lblMask.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMask.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMask.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMask.Location = New System.Drawing.Point(12, 74)
        Me.lblMask.Name = "lblMask"
        Me.lblMask.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMask.Size = New System.Drawing.Size(116, 17)
        Me.lblMask.TabIndex = 19
        Me.lblMask.Text = "&Beacon Mask (sec) :"
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.Location = New System.Drawing.Point(12, 22)
        Me.lblName.Name = "lblName"
        Me.lblName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblName.Size = New System.Drawing.Size(106, 17)
        Me.lblName.TabIndex = 18
        Me.lblName.Text = "Track &Name :"
        '
        'gbxComments
        '
        Me.gbxComments.BackColor = System.Drawing.Color.Transparent
        Me.gbxComments.Controls.Add(Me.txtComment2)
        Me.gbxComments.Controls.Add(Me.txtComment1)
        Me.gbxComments.Location = New System.Drawing.Point(12, 94)
        Me.gbxComments.Name = "gbxComments"
        Me.gbxComments.Size = New System.Drawing.Size(302, 87)
        Me.gbxComments.TabIndex = 17
        Me.gbxComments.TabStop = False
        Me.gbxComments.Text = "Comments"
        '
        'txtComment2
        '
        Me.txtComment2.AcceptsReturn = True
        Me.txtComment2.BackColor = System.Drawing.SystemColors.Window
        Me.txtComment2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtComment2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtComment2.Location = New System.Drawing.Point(14, 48)
        Me.txtComment2.MaxLength = 32
        Me.txtComment2.Name = "txtComment2"
        Me.txtComment2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComment2.Size = New System.Drawing.Size(273, 20)
        Me.txtComment2.TabIndex = 5
        '
        'txtComment1
        '
        Me.txtComment1.AcceptsReturn = True
        Me.txtComment1.BackColor = System.Drawing.SystemColors.Window
        Me.txtComment1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtComment1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComment1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtComment1.Location = New System.Drawing.Point(15, 19)
        Me.txtComment1.MaxLength = 32
        Me.txtComment1.Name = "txtComment1"
        Me.txtComment1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComment1.Size = New System.Drawing.Size(273, 20)
        Me.txtComment1.TabIndex = 4
        '
        'gbxDriver
        '
        Me.gbxDriver.BackColor = System.Drawing.Color.Transparent
        Me.gbxDriver.Controls.Add(Me.txtCar)
        Me.gbxDriver.Controls.Add(Me.txtDriver)
        Me.gbxDriver.Controls.Add(Me.lblCar)
        Me.gbxDriver.Controls.Add(Me.lblDriver)
        Me.gbxDriver.Location = New System.Drawing.Point(12, 12)
        Me.gbxDriver.Name = "gbxDriver"
        Me.gbxDriver.Size = New System.Drawing.Size(302, 76)
        Me.gbxDriver.TabIndex = 18
        Me.gbxDriver.TabStop = False
        Me.gbxDriver.Text = "Driver"
        '
        'txtCar
        '
        Me.txtCar.AcceptsReturn = True
        Me.txtCar.BackColor = System.Drawing.SystemColors.Window
        Me.txtCar.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCar.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCar.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCar.Location = New System.Drawing.Point(79, 45)
        Me.txtCar.MaxLength = 8
        Me.txtCar.Name = "txtCar"
        Me.txtCar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCar.Size = New System.Drawing.Size(137, 20)
        Me.txtCar.TabIndex = 17
        '
        'txtDriver
        '
        Me.txtDriver.AcceptsReturn = True
        Me.txtDriver.BackColor = System.Drawing.SystemColors.Window
        Me.txtDriver.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDriver.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDriver.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDriver.Location = New System.Drawing.Point(79, 19)
        Me.txtDriver.MaxLength = 16
        Me.txtDriver.Name = "txtDriver"
        Me.txtDriver.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDriver.Size = New System.Drawing.Size(137, 20)
        Me.txtDriver.TabIndex = 16
        '
        'lblCar
        '
        Me.lblCar.BackColor = System.Drawing.Color.Transparent
        Me.lblCar.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCar.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCar.Location = New System.Drawing.Point(12, 46)
        Me.lblCar.Name = "lblCar"
        Me.lblCar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCar.Size = New System.Drawing.Size(61, 17)
        Me.lblCar.TabIndex = 19
        Me.lblCar.Text = "&Car Name :"
        '
        'lblDriver
        '
        Me.lblDriver.BackColor = System.Drawing.Color.Transparent
        Me.lblDriver.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDriver.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDriver.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDriver.Location = New System.Drawing.Point(12, 22)
        Me.lblDriver.Name = "lblDriver"
        Me.lblDriver.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDriver.Size = New System.Drawing.Size(49, 17)
        Me.lblDriver.TabIndex = 18
        Me.lblDriver.Text = "&Driver :"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(239, 309)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 19
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdSave
        '
        Me.cmdSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdSave.Location = New System.Drawing.Point(158, 309)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 20
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'frmTrackData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(327, 344)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.gbxDriver)
        Me.Controls.Add(Me.gbxComments)
        Me.Controls.Add(Me.gbxTrack)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTrackData"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Outing Data"
        Me.gbxTrack.ResumeLayout(False)
        Me.gbxTrack.PerformLayout()
        Me.gbxComments.ResumeLayout(False)
        Me.gbxComments.PerformLayout()
        Me.gbxDriver.ResumeLayout(False)
        Me.gbxDriver.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbxTrack As System.Windows.Forms.GroupBox
    Public WithEvents lblTrack As System.Windows.Forms.Label
    Public WithEvents lblMask As System.Windows.Forms.Label
    Public WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents gbxComments As System.Windows.Forms.GroupBox
    Friend WithEvents gbxDriver As System.Windows.Forms.GroupBox
    Public WithEvents lblCar As System.Windows.Forms.Label
    Public WithEvents lblDriver As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents txtComment1 As System.Windows.Forms.TextBox
    Friend WithEvents txtLength As System.Windows.Forms.TextBox
    Friend WithEvents txtMask As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtComment2 As System.Windows.Forms.TextBox
    Friend WithEvents txtCar As System.Windows.Forms.TextBox
    Friend WithEvents txtDriver As System.Windows.Forms.TextBox
#End Region 
End Class
