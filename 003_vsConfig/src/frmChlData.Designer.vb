<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChlData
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
	Public WithEvents _stbData_Panel1 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents _stbData_Panel2 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents _stbData_Panel3 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents _stbData_Panel4 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents stbData As System.Windows.Forms.StatusStrip
	Public WithEvents lvwData As System.Windows.Forms.ListView
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
        Dim ListViewGroup1 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Analog", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup3 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Digital", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup2 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Telltale", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup4 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("ECU", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup5 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Math", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup6 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("GPS", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup7 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Paddle", System.Windows.Forms.HorizontalAlignment.Left)
        Dim ListViewGroup8 As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Math", System.Windows.Forms.HorizontalAlignment.Left)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChlData))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.stbData = New System.Windows.Forms.StatusStrip
        Me._stbData_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me._stbData_Panel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me._stbData_Panel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me._stbData_Panel4 = New System.Windows.Forms.ToolStripStatusLabel
        Me.lvwData = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader
        Me.mnuOptions = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuEditChannel = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuGroupNames = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEditTagID = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.stbData.SuspendLayout()
        Me.mnuOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'stbData
        '
        Me.stbData.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stbData.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._stbData_Panel1, Me._stbData_Panel2, Me._stbData_Panel3, Me._stbData_Panel4})
        Me.stbData.Location = New System.Drawing.Point(0, 456)
        Me.stbData.Name = "stbData"
        Me.stbData.Size = New System.Drawing.Size(913, 22)
        Me.stbData.TabIndex = 1
        '
        '_stbData_Panel1
        '
        Me._stbData_Panel1.AutoSize = False
        Me._stbData_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._stbData_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._stbData_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._stbData_Panel1.Name = "_stbData_Panel1"
        Me._stbData_Panel1.Size = New System.Drawing.Size(81, 22)
        Me._stbData_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_stbData_Panel2
        '
        Me._stbData_Panel2.AutoSize = False
        Me._stbData_Panel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._stbData_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._stbData_Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me._stbData_Panel2.Name = "_stbData_Panel2"
        Me._stbData_Panel2.Size = New System.Drawing.Size(121, 22)
        Me._stbData_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_stbData_Panel3
        '
        Me._stbData_Panel3.AutoSize = False
        Me._stbData_Panel3.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._stbData_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._stbData_Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me._stbData_Panel3.Name = "_stbData_Panel3"
        Me._stbData_Panel3.Size = New System.Drawing.Size(147, 22)
        Me._stbData_Panel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_stbData_Panel4
        '
        Me._stbData_Panel4.AutoSize = False
        Me._stbData_Panel4.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me._stbData_Panel4.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._stbData_Panel4.Margin = New System.Windows.Forms.Padding(0)
        Me._stbData_Panel4.Name = "_stbData_Panel4"
        Me._stbData_Panel4.Size = New System.Drawing.Size(612, 22)
        Me._stbData_Panel4.Spring = True
        Me._stbData_Panel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lvwData
        '
        Me.lvwData.BackColor = System.Drawing.SystemColors.Window
        Me.lvwData.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15})
        Me.lvwData.ContextMenuStrip = Me.mnuOptions
        Me.lvwData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwData.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwData.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lvwData.FullRowSelect = True
        Me.lvwData.GridLines = True
        ListViewGroup1.Header = "Analog"
        ListViewGroup1.Name = "ListViewGroup1"
        ListViewGroup3.Header = "Digital"
        ListViewGroup3.Name = "ListViewGroup3"
        ListViewGroup2.Header = "Telltale"
        ListViewGroup2.Name = "ListViewGroup2"
        ListViewGroup4.Header = "ECU"
        ListViewGroup4.Name = "ListViewGroup4"
        ListViewGroup5.Header = "Math"
        ListViewGroup5.Name = "ListViewGroup5"
        ListViewGroup6.Header = "GPS"
        ListViewGroup6.Name = "ListViewGroup6"
        ListViewGroup7.Header = "Paddle"
        ListViewGroup7.Name = "ListViewGroup7"
        ListViewGroup8.Header = "Math"
        ListViewGroup8.Name = "ListViewGroup8"
        Me.lvwData.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {ListViewGroup1, ListViewGroup3, ListViewGroup2, ListViewGroup4, ListViewGroup5, ListViewGroup6, ListViewGroup7, ListViewGroup8})
        Me.lvwData.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvwData.Location = New System.Drawing.Point(0, 0)
        Me.lvwData.MultiSelect = False
        Me.lvwData.Name = "lvwData"
        Me.lvwData.Size = New System.Drawing.Size(913, 456)
        Me.lvwData.SmallImageList = Me.ImageList1
        Me.lvwData.TabIndex = 0
        Me.lvwData.UseCompatibleStateImageBehavior = False
        Me.lvwData.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 120
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Units"
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Group"
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Lower"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Upper"
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Filter"
        Me.ColumnHeader6.Width = 50
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "DPS"
        Me.ColumnHeader7.Width = 50
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Auto"
        Me.ColumnHeader8.Width = 50
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Event"
        Me.ColumnHeader9.Width = 50
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Min %"
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Max %"
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Color"
        '
        'ColumnHeader13
        '
        Me.ColumnHeader13.Text = "ID"
        Me.ColumnHeader13.Width = 50
        '
        'ColumnHeader14
        '
        Me.ColumnHeader14.Text = "Len"
        Me.ColumnHeader14.Width = 40
        '
        'ColumnHeader15
        '
        Me.ColumnHeader15.Text = "Type"
        '
        'mnuOptions
        '
        Me.mnuOptions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEditChannel, Me.mnuGroupNames, Me.ToolStripSeparator1, Me.mnuEditTagID, Me.ToolStripSeparator2, Me.mnuClose})
        Me.mnuOptions.Name = "mnuOptions"
        Me.mnuOptions.Size = New System.Drawing.Size(148, 104)
        '
        'mnuEditChannel
        '
        Me.mnuEditChannel.Name = "mnuEditChannel"
        Me.mnuEditChannel.Size = New System.Drawing.Size(147, 22)
        Me.mnuEditChannel.Text = "&Edit Channel"
        '
        'mnuGroupNames
        '
        Me.mnuGroupNames.Name = "mnuGroupNames"
        Me.mnuGroupNames.Size = New System.Drawing.Size(147, 22)
        Me.mnuGroupNames.Text = "&Group Names"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(144, 6)
        '
        'mnuEditTagID
        '
        Me.mnuEditTagID.Enabled = False
        Me.mnuEditTagID.Name = "mnuEditTagID"
        Me.mnuEditTagID.Size = New System.Drawing.Size(147, 22)
        Me.mnuEditTagID.Text = "Edit &Tag ID"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(144, 6)
        '
        'mnuClose
        '
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.Size = New System.Drawing.Size(147, 22)
        Me.mnuClose.Text = "&Close"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Sensor.ico")
        Me.ImageList1.Images.SetKeyName(1, "DIGITAL.ico")
        Me.ImageList1.Images.SetKeyName(2, "Group.ico")
        Me.ImageList1.Images.SetKeyName(3, "ECU-CAL.ico")
        Me.ImageList1.Images.SetKeyName(4, "math.ico")
        Me.ImageList1.Images.SetKeyName(5, "Telemetry.ico")
        Me.ImageList1.Images.SetKeyName(6, "DCMotor.ico")
        Me.ImageList1.Images.SetKeyName(7, "math.ico")
        Me.ImageList1.Images.SetKeyName(8, "connect.ico")
        '
        'frmChlData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(913, 478)
        Me.Controls.Add(Me.lvwData)
        Me.Controls.Add(Me.stbData)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "frmChlData"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Channel Properties"
        Me.stbData.ResumeLayout(False)
        Me.stbData.PerformLayout()
        Me.mnuOptions.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
	Friend WithEvents mnuOptions As System.Windows.Forms.ContextMenuStrip
    Public WithEvents mnuEditChannel As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuGroupNames As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuEditTagID As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
	Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
#End Region 
End Class
