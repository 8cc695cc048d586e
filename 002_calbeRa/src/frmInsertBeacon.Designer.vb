<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class frmInsertBeacon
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
	Public WithEvents chkDistance As System.Windows.Forms.CheckBox
	Public WithEvents cmdDelete As System.Windows.Forms.Button
	Public WithEvents cmdInsert As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents lstLaps As System.Windows.Forms.ListBox
    Public WithEvents lblLaps As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdDelete = New System.Windows.Forms.Button
		Me.cmdInsert = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdOK = New System.Windows.Forms.Button
		Me.lblLaps = New System.Windows.Forms.Label
		Me.chkDistance = New System.Windows.Forms.CheckBox
		Me.lstLaps = New System.Windows.Forms.ListBox
		Me.SuspendLayout()
		Me.cmdDelete.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDelete.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDelete.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdDelete.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDelete.Location = New System.Drawing.Point(219, 53)
		Me.cmdDelete.Name = "cmdDelete"
		Me.cmdDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDelete.Size = New System.Drawing.Size(75, 23)
		Me.cmdDelete.TabIndex = 2
		Me.cmdDelete.Text = "Delete"
		Me.ToolTip1.SetToolTip(Me.cmdDelete, "Delete Lap")
		Me.cmdDelete.UseVisualStyleBackColor = True
		Me.cmdInsert.BackColor = System.Drawing.SystemColors.Control
		Me.cmdInsert.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdInsert.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdInsert.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdInsert.Location = New System.Drawing.Point(219, 24)
		Me.cmdInsert.Name = "cmdInsert"
		Me.cmdInsert.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdInsert.Size = New System.Drawing.Size(75, 23)
		Me.cmdInsert.TabIndex = 1
		Me.cmdInsert.Text = "Insert"
		Me.ToolTip1.SetToolTip(Me.cmdInsert, "Add New Time")
		Me.cmdInsert.UseVisualStyleBackColor = True
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(219, 123)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
		Me.cmdCancel.TabIndex = 4
		Me.cmdCancel.Text = "Cancel"
		Me.ToolTip1.SetToolTip(Me.cmdCancel, "Exit")
		Me.cmdCancel.UseVisualStyleBackColor = True
		Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cmdOK.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Location = New System.Drawing.Point(219, 94)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.Size = New System.Drawing.Size(75, 23)
		Me.cmdOK.TabIndex = 3
		Me.cmdOK.Text = "OK"
		Me.ToolTip1.SetToolTip(Me.cmdOK, "Save Changes")
		Me.cmdOK.UseVisualStyleBackColor = True
		Me.lblLaps.BackColor = System.Drawing.SystemColors.Control
		Me.lblLaps.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLaps.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLaps.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblLaps.Location = New System.Drawing.Point(8, 8)
		Me.lblLaps.Name = "lblLaps"
		Me.lblLaps.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLaps.Size = New System.Drawing.Size(145, 17)
		Me.lblLaps.TabIndex = 5
		Me.lblLaps.Text = "&Available Laps :"
		Me.ToolTip1.SetToolTip(Me.lblLaps, "New LapTime")
		Me.chkDistance.BackColor = System.Drawing.SystemColors.Control
		Me.chkDistance.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkDistance.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkDistance.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDistance.Location = New System.Drawing.Point(11, 342)
		Me.chkDistance.Name = "chkDistance"
		Me.chkDistance.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkDistance.Size = New System.Drawing.Size(153, 17)
		Me.chkDistance.TabIndex = 6
		Me.chkDistance.Text = "Distance Based"
		Me.chkDistance.UseVisualStyleBackColor = False
		Me.lstLaps.BackColor = System.Drawing.SystemColors.Window
		Me.lstLaps.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstLaps.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstLaps.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstLaps.ItemHeight = 14
		Me.lstLaps.Location = New System.Drawing.Point(8, 24)
		Me.lstLaps.Name = "lstLaps"
		Me.lstLaps.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstLaps.Size = New System.Drawing.Size(195, 298)
		Me.lstLaps.TabIndex = 0
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(312, 371)
        Me.Controls.Add(Me.chkDistance)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdInsert)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.lstLaps)
        Me.Controls.Add(Me.lblLaps)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(277, 234)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInsertBeacon"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Insert/Delete Beacon"
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
