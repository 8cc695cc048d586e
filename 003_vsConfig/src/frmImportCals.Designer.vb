<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmImportCals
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
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents _stbFilter_Panel1 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents _stbFilter_Panel2 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents stbFilter As System.Windows.Forms.StatusStrip
	Public WithEvents ImageList1 As System.Windows.Forms.ImageList
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportCals))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.ImageList1 = New System.Windows.Forms.ImageList(components)
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdOK = New System.Windows.Forms.Button
		Me.stbFilter = New System.Windows.Forms.StatusStrip
		Me._stbFilter_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
		Me._stbFilter_Panel2 = New System.Windows.Forms.ToolStripStatusLabel
		Me.TabControl1 = New System.Windows.Forms.TabControl
		Me.TabPage1 = New System.Windows.Forms.TabPage
		Me.lvwImport = New System.Windows.Forms.ListView
		Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
		Me.TabPage2 = New System.Windows.Forms.TabPage
		Me.TabPage3 = New System.Windows.Forms.TabPage
		Me.TabPage4 = New System.Windows.Forms.TabPage
		Me.stbFilter.SuspendLayout()
		Me.TabControl1.SuspendLayout()
		Me.TabPage1.SuspendLayout()
		Me.SuspendLayout()
		' 
		'ImageList1
		' 
		Me.ImageList1.ImageStream = DirectCast(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImageList1.TransparentColor = System.Drawing.Color.White
		Me.ImageList1.Images.SetKeyName(0, "Sensor.ico")
		Me.ImageList1.Images.SetKeyName(1, "DIGITAL.ico")
		Me.ImageList1.Images.SetKeyName(2, "Group.ico")
		Me.ImageList1.Images.SetKeyName(3, "ECU-CAL.ico")
		Me.ImageList1.Images.SetKeyName(4, "math.ico")
		Me.ImageList1.Images.SetKeyName(5, "Telemetry.ico")
		Me.ImageList1.Images.SetKeyName(6, "")
		' 
		'cmdCancel
		' 
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(474, 339)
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
		Me.cmdOK.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOK.Location = New System.Drawing.Point(393, 339)
		Me.cmdOK.Name = "cmdOK"
		Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOK.Size = New System.Drawing.Size(75, 23)
		Me.cmdOK.TabIndex = 0
		Me.cmdOK.Text = "OK"
		Me.cmdOK.UseVisualStyleBackColor = True
		' 
		'stbFilter
		' 
		Me.stbFilter.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.stbFilter.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._stbFilter_Panel1, Me._stbFilter_Panel2})
		Me.stbFilter.Location = New System.Drawing.Point(0, 375)
		Me.stbFilter.Name = "stbFilter"
		Me.stbFilter.Size = New System.Drawing.Size(566, 22)
		Me.stbFilter.TabIndex = 2
		' 
		'_stbFilter_Panel1
		' 
		Me._stbFilter_Panel1.AutoSize = False
		Me._stbFilter_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
		Me._stbFilter_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me._stbFilter_Panel1.Enabled = False
		Me._stbFilter_Panel1.Margin = New System.Windows.Forms.Padding(0)
		Me._stbFilter_Panel1.Name = "_stbFilter_Panel1"
		Me._stbFilter_Panel1.Size = New System.Drawing.Size(96, 22)
		Me._stbFilter_Panel1.Text = "Filter :"
		Me._stbFilter_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		' 
		'_stbFilter_Panel2
		' 
		Me._stbFilter_Panel2.AutoSize = False
		Me._stbFilter_Panel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
		Me._stbFilter_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me._stbFilter_Panel2.Enabled = False
		Me._stbFilter_Panel2.Margin = New System.Windows.Forms.Padding(0)
		Me._stbFilter_Panel2.Name = "_stbFilter_Panel2"
		Me._stbFilter_Panel2.Size = New System.Drawing.Size(455, 22)
		Me._stbFilter_Panel2.Spring = True
		Me._stbFilter_Panel2.Text = "(None)"
		Me._stbFilter_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		' 
		'TabControl1
		' 
		Me.TabControl1.Controls.Add(Me.TabPage1)
		Me.TabControl1.Controls.Add(Me.TabPage2)
		Me.TabControl1.Controls.Add(Me.TabPage3)
		Me.TabControl1.Controls.Add(Me.TabPage4)
		Me.TabControl1.Location = New System.Drawing.Point(12, 12)
		Me.TabControl1.Name = "TabControl1"
		Me.TabControl1.SelectedIndex = 0
		Me.TabControl1.Size = New System.Drawing.Size(541, 312)
		Me.TabControl1.TabIndex = 5
		' 
		'TabPage1
		' 
		Me.TabPage1.Controls.Add(Me.lvwImport)
		Me.TabPage1.Location = New System.Drawing.Point(4, 23)
		Me.TabPage1.Name = "TabPage1"
		Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage1.Size = New System.Drawing.Size(533, 285)
		Me.TabPage1.TabIndex = 0
		Me.TabPage1.Text = "Pressures"
		Me.TabPage1.UseVisualStyleBackColor = True
		' 
		'lvwImport
		' 
		Me.lvwImport.BackColor = System.Drawing.SystemColors.Window
		Me.lvwImport.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
		Me.lvwImport.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.lvwImport.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lvwImport.FullRowSelect = True
		Me.lvwImport.GridLines = True
		Me.lvwImport.Location = New System.Drawing.Point(6, 6)
		Me.lvwImport.Name = "lvwImport"
		Me.lvwImport.Size = New System.Drawing.Size(521, 273)
		Me.lvwImport.SmallImageList = Me.ImageList1
		Me.lvwImport.TabIndex = 6
		Me.lvwImport.UseCompatibleStateImageBehavior = False
		Me.lvwImport.View = System.Windows.Forms.View.Details
		' 
		'ColumnHeader1
		' 
		Me.ColumnHeader1.Text = "Channel"
		Me.ColumnHeader1.Width = 160
		' 
		'ColumnHeader2
		' 
		Me.ColumnHeader2.Text = "Part #"
		Me.ColumnHeader2.Width = 80
		' 
		'ColumnHeader3
		' 
		Me.ColumnHeader3.Text = "Range"
		Me.ColumnHeader3.Width = 80
		' 
		'ColumnHeader4
		' 
		Me.ColumnHeader4.Text = "Units"
		Me.ColumnHeader4.Width = 80
		' 
		'ColumnHeader5
		' 
		Me.ColumnHeader5.Text = "Type"
		Me.ColumnHeader5.Width = 80
		' 
		'TabPage2
		' 
		Me.TabPage2.Location = New System.Drawing.Point(4, 23)
		Me.TabPage2.Name = "TabPage2"
		Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage2.Size = New System.Drawing.Size(533, 285)
		Me.TabPage2.TabIndex = 1
		Me.TabPage2.Text = "Temperatures"
		Me.TabPage2.UseVisualStyleBackColor = True
		' 
		'TabPage3
		' 
		Me.TabPage3.Location = New System.Drawing.Point(4, 23)
		Me.TabPage3.Name = "TabPage3"
		Me.TabPage3.Size = New System.Drawing.Size(533, 285)
		Me.TabPage3.TabIndex = 2
		Me.TabPage3.Text = "AFR"
		Me.TabPage3.UseVisualStyleBackColor = True
		' 
		'TabPage4
		' 
		Me.TabPage4.Location = New System.Drawing.Point(4, 23)
		Me.TabPage4.Name = "TabPage4"
		Me.TabPage4.Size = New System.Drawing.Size(533, 285)
		Me.TabPage4.TabIndex = 3
		Me.TabPage4.Text = "Misc"
		Me.TabPage4.UseVisualStyleBackColor = True
		' 
		'frmImportCals
		' 
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6F, 14F)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(566, 397)
		Me.Controls.Add(Me.TabControl1)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdOK)
		Me.Controls.Add(Me.stbFilter)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CByte(0))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmImportCals"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Import Calibration"
		Me.stbFilter.ResumeLayout(False)
		Me.stbFilter.PerformLayout()
		Me.TabControl1.ResumeLayout(False)
		Me.TabPage1.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
	Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents lvwImport As System.Windows.Forms.ListView
	Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
	Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
	Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
	Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
#End Region 
End Class
