<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMRTelem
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
	Public WithEvents cmdDebug As System.Windows.Forms.Button
	Public WithEvents ImageList1 As System.Windows.Forms.ImageList
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMRTelem))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdDebug = New System.Windows.Forms.Button
		Me.ImageList1 = New System.Windows.Forms.ImageList(components)
		Me.gbxServer = New System.Windows.Forms.GroupBox
		Me.cboDefault = New System.Windows.Forms.ComboBox
		Me.txtPort = New System.Windows.Forms.TextBox
		Me.txtAddress = New System.Windows.Forms.TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.cmdPort = New System.Windows.Forms.Button
		Me.cmdSave = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.TabControl1 = New System.Windows.Forms.TabControl
		Me.TabPage1 = New System.Windows.Forms.TabPage
		Me.lblChannels = New System.Windows.Forms.Label
		Me.lblBand = New System.Windows.Forms.Label
		Me.DGMaps = New System.Windows.Forms.DataGridView
		Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.mnuEditRates = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
		Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem
		Me.TabPage2 = New System.Windows.Forms.TabPage
		Me.XColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
		Me.gbxServer.SuspendLayout()
		Me.TabControl1.SuspendLayout()
		Me.TabPage1.SuspendLayout()
		CType(Me.DGMaps, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.ContextMenuStrip1.SuspendLayout()
		Me.TabPage2.SuspendLayout()
		Me.SuspendLayout()
		'
		'cmdDebug
		'
		Me.cmdDebug.BackColor = System.Drawing.SystemColors.Control
		Me.cmdDebug.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdDebug.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdDebug.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdDebug.Location = New System.Drawing.Point(17, 181)
		Me.cmdDebug.Name = "cmdDebug"
		Me.cmdDebug.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdDebug.Size = New System.Drawing.Size(75, 23)
		Me.cmdDebug.TabIndex = 10
		Me.cmdDebug.Text = "Debug"
		Me.cmdDebug.UseVisualStyleBackColor = True
		Me.cmdDebug.Visible = False
		'
		'ImageList1
		'
		Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImageList1.TransparentColor = System.Drawing.Color.White
		Me.ImageList1.Images.SetKeyName(0, "Sensor.ico")
		Me.ImageList1.Images.SetKeyName(1, "DIGITAL.ico")
		Me.ImageList1.Images.SetKeyName(2, "Group.ico")
		Me.ImageList1.Images.SetKeyName(3, "ECU-CAL.ico")
		Me.ImageList1.Images.SetKeyName(4, "math.ico")
		Me.ImageList1.Images.SetKeyName(5, "Telemetry.ico")
		Me.ImageList1.Images.SetKeyName(6, "")
		'
		'gbxServer
		'
		Me.gbxServer.BackColor = System.Drawing.Color.Transparent
		Me.gbxServer.Controls.Add(Me.cboDefault)
		Me.gbxServer.Controls.Add(Me.txtPort)
		Me.gbxServer.Controls.Add(Me.txtAddress)
		Me.gbxServer.Controls.Add(Me.Label2)
		Me.gbxServer.Controls.Add(Me.Label3)
		Me.gbxServer.Controls.Add(Me.Label4)
		Me.gbxServer.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.gbxServer.Location = New System.Drawing.Point(17, 15)
		Me.gbxServer.Name = "gbxServer"
		Me.gbxServer.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.gbxServer.Size = New System.Drawing.Size(220, 121)
		Me.gbxServer.TabIndex = 6
		Me.gbxServer.TabStop = False
		Me.gbxServer.Text = "Server"
		'
		'cboDefault
		'
		Me.cboDefault.BackColor = System.Drawing.SystemColors.Window
		Me.cboDefault.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboDefault.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboDefault.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboDefault.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboDefault.Location = New System.Drawing.Point(90, 24)
		Me.cboDefault.Name = "cboDefault"
		Me.cboDefault.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboDefault.Size = New System.Drawing.Size(105, 22)
		Me.cboDefault.TabIndex = 2
		'
		'txtPort
		'
		Me.txtPort.AcceptsReturn = True
		Me.txtPort.BackColor = System.Drawing.SystemColors.Window
		Me.txtPort.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPort.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPort.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPort.Location = New System.Drawing.Point(90, 56)
		Me.txtPort.MaxLength = 0
		Me.txtPort.Name = "txtPort"
		Me.txtPort.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPort.Size = New System.Drawing.Size(105, 20)
		Me.txtPort.TabIndex = 3
		Me.txtPort.Text = "Text1"
		'
		'txtAddress
		'
		Me.txtAddress.AcceptsReturn = True
		Me.txtAddress.BackColor = System.Drawing.SystemColors.Window
		Me.txtAddress.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtAddress.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtAddress.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAddress.Location = New System.Drawing.Point(90, 82)
		Me.txtAddress.MaxLength = 0
		Me.txtAddress.Name = "txtAddress"
		Me.txtAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtAddress.Size = New System.Drawing.Size(105, 20)
		Me.txtAddress.TabIndex = 4
		Me.txtAddress.Text = "Text2"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(6, 27)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(65, 17)
		Me.Label2.TabIndex = 8
		Me.Label2.Text = "Default :"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.Transparent
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(6, 56)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(81, 17)
		Me.Label3.TabIndex = 7
		Me.Label3.Text = "Port Number :"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.Color.Transparent
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(6, 82)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(81, 17)
		Me.Label4.TabIndex = 6
		Me.Label4.Text = "Address :"
		'
		'cmdPort
		'
		Me.cmdPort.Location = New System.Drawing.Point(17, 152)
		Me.cmdPort.Name = "cmdPort"
		Me.cmdPort.Size = New System.Drawing.Size(75, 23)
		Me.cmdPort.TabIndex = 42
		Me.cmdPort.Text = "Serial Port"
		Me.cmdPort.UseVisualStyleBackColor = True
		'
		'cmdSave
		'
		Me.cmdSave.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cmdSave.Location = New System.Drawing.Point(211, 464)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.Size = New System.Drawing.Size(75, 23)
		Me.cmdSave.TabIndex = 45
		Me.cmdSave.Text = "Save"
		Me.cmdSave.UseVisualStyleBackColor = True
		'
		'cmdCancel
		'
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Location = New System.Drawing.Point(292, 464)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
		Me.cmdCancel.TabIndex = 44
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = True
		'
		'TabControl1
		'
		Me.TabControl1.Controls.Add(Me.TabPage1)
		Me.TabControl1.Controls.Add(Me.TabPage2)
		Me.TabControl1.Location = New System.Drawing.Point(12, 12)
		Me.TabControl1.Name = "TabControl1"
		Me.TabControl1.SelectedIndex = 0
		Me.TabControl1.Size = New System.Drawing.Size(355, 436)
		Me.TabControl1.TabIndex = 46
		'
		'TabPage1
		'
		Me.TabPage1.Controls.Add(Me.lblChannels)
		Me.TabPage1.Controls.Add(Me.lblBand)
		Me.TabPage1.Controls.Add(Me.DGMaps)
		Me.TabPage1.Location = New System.Drawing.Point(4, 23)
		Me.TabPage1.Name = "TabPage1"
		Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage1.Size = New System.Drawing.Size(347, 409)
		Me.TabPage1.TabIndex = 0
		Me.TabPage1.Text = "Telemetry"
		Me.TabPage1.UseVisualStyleBackColor = True
		'
		'lblChannels
		'
		Me.lblChannels.BackColor = System.Drawing.Color.Transparent
		Me.lblChannels.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblChannels.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblChannels.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblChannels.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblChannels.Location = New System.Drawing.Point(17, 377)
		Me.lblChannels.Name = "lblChannels"
		Me.lblChannels.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblChannels.Size = New System.Drawing.Size(313, 17)
		Me.lblChannels.TabIndex = 43
		Me.lblChannels.Text = "Enabled"
		'
		'lblBand
		'
		Me.lblBand.BackColor = System.Drawing.Color.Transparent
		Me.lblBand.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.lblBand.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBand.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBand.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblBand.Location = New System.Drawing.Point(17, 348)
		Me.lblBand.Name = "lblBand"
		Me.lblBand.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBand.Size = New System.Drawing.Size(313, 17)
		Me.lblBand.TabIndex = 42
		Me.lblBand.Text = "Samples"
		'
		'DGMaps
		'
		Me.DGMaps.AllowUserToAddRows = False
		Me.DGMaps.AllowUserToDeleteRows = False
		Me.DGMaps.AllowUserToResizeColumns = False
		Me.DGMaps.AllowUserToResizeRows = False
		Me.DGMaps.BackgroundColor = System.Drawing.SystemColors.Window
		Me.DGMaps.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.DGMaps.ColumnHeadersHeight = 20
		Me.DGMaps.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
		Me.DGMaps.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XColumn, Me.Column1})
		Me.DGMaps.ContextMenuStrip = Me.ContextMenuStrip1
		Me.DGMaps.Location = New System.Drawing.Point(16, 17)
		Me.DGMaps.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
		Me.DGMaps.Name = "DGMaps"
		Me.DGMaps.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
		Me.DGMaps.RowHeadersWidth = 40
		Me.DGMaps.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
		Me.DGMaps.RowTemplate.Height = 16
		Me.DGMaps.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.DGMaps.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.DGMaps.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
		Me.DGMaps.Size = New System.Drawing.Size(314, 311)
		Me.DGMaps.TabIndex = 38
		'
		'ContextMenuStrip1
		'
		Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditRates, Me.ToolStripSeparator1, Me.mnuExit})
		Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
		Me.ContextMenuStrip1.Size = New System.Drawing.Size(148, 54)
		'
		'mnuEditRates
		'
		Me.mnuEditRates.Image = My.Resources.Resources.new_edit
		Me.mnuEditRates.Name = "mnuEditRates"
		Me.mnuEditRates.Size = New System.Drawing.Size(147, 22)
		Me.mnuEditRates.Text = "Edit Rates(s)"
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(144, 6)
		'
		'mnuExit
		'
		Me.mnuExit.Name = "mnuExit"
		Me.mnuExit.Size = New System.Drawing.Size(147, 22)
		Me.mnuExit.Text = "Exit"
		'
		'TabPage2
		'
		Me.TabPage2.Controls.Add(Me.gbxServer)
		Me.TabPage2.Controls.Add(Me.cmdPort)
		Me.TabPage2.Controls.Add(Me.cmdDebug)
		Me.TabPage2.Location = New System.Drawing.Point(4, 23)
		Me.TabPage2.Name = "TabPage2"
		Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage2.Size = New System.Drawing.Size(347, 409)
		Me.TabPage2.TabIndex = 1
		Me.TabPage2.Text = "Server"
		Me.TabPage2.UseVisualStyleBackColor = True
		'
		'XColumn
		'
		Me.XColumn.HeaderText = "Channel"
		Me.XColumn.Name = "XColumn"
		Me.XColumn.ReadOnly = True
		Me.XColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.XColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.XColumn.Width = 180
		'
		'Column1
		'
		Me.Column1.HeaderText = "Rate"
		Me.Column1.Name = "Column1"
		Me.Column1.ReadOnly = True
		Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.Column1.Width = 75
		'
		'frmMRTelem
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(378, 496)
		Me.Controls.Add(Me.TabControl1)
		Me.Controls.Add(Me.cmdSave)
		Me.Controls.Add(Me.cmdCancel)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmMRTelem"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Telemetry Setup"
		Me.gbxServer.ResumeLayout(False)
		Me.gbxServer.PerformLayout()
		Me.TabControl1.ResumeLayout(False)
		Me.TabPage1.ResumeLayout(False)
		CType(Me.DGMaps, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ContextMenuStrip1.ResumeLayout(False)
		Me.TabPage2.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Public WithEvents gbxServer As System.Windows.Forms.GroupBox
	Public WithEvents cboDefault As System.Windows.Forms.ComboBox
	Public WithEvents txtPort As System.Windows.Forms.TextBox
	Public WithEvents txtAddress As System.Windows.Forms.TextBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents cmdPort As System.Windows.Forms.Button
	Friend WithEvents cmdSave As System.Windows.Forms.Button
	Friend WithEvents cmdCancel As System.Windows.Forms.Button
	Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
	Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents lblChannels As System.Windows.Forms.Label
	Public WithEvents lblBand As System.Windows.Forms.Label
	Friend WithEvents DGMaps As System.Windows.Forms.DataGridView
	Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
	Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
	Friend WithEvents mnuEditRates As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents XColumn As System.Windows.Forms.DataGridViewTextBoxColumn
	Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
#End Region
End Class
