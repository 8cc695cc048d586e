<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChassis
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SplitMain = New System.Windows.Forms.SplitContainer()
        Me.lblHeight = New System.Windows.Forms.Label()
        Me.lblLength = New System.Windows.Forms.Label()
        Me.lblCofG = New System.Windows.Forms.Label()
        Me.lblIC = New System.Windows.Forms.Label()
        Me.lblEngine = New System.Windows.Forms.Label()
        Me.lblPitch = New System.Windows.Forms.Label()
        Me.picChassis = New System.Windows.Forms.PictureBox()
        Me.SplitView = New System.Windows.Forms.SplitContainer()
        Me.lblRollRear = New System.Windows.Forms.Label()
        Me.picRear = New System.Windows.Forms.PictureBox()
        Me.lblRollFront = New System.Windows.Forms.Label()
        Me.picFront = New System.Windows.Forms.PictureBox()
        Me.stbChassis = New System.Windows.Forms.StatusStrip()
        Me.ET = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Distance = New System.Windows.Forms.ToolStripStatusLabel()
        Me.RPM = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Speed = New System.Windows.Forms.ToolStripStatusLabel()
        Me.mnuChassis = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuRealTime = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFullSpeed = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHalfSpeed = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuQtrSpeed = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitMain.Panel1.SuspendLayout()
        Me.SplitMain.Panel2.SuspendLayout()
        Me.SplitMain.SuspendLayout()
        CType(Me.picChassis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitView.Panel1.SuspendLayout()
        Me.SplitView.Panel2.SuspendLayout()
        Me.SplitView.SuspendLayout()
        CType(Me.picRear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFront, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stbChassis.SuspendLayout()
        Me.mnuChassis.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitMain
        '
        Me.SplitMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitMain.IsSplitterFixed = True
        Me.SplitMain.Location = New System.Drawing.Point(0, 0)
        Me.SplitMain.Name = "SplitMain"
        Me.SplitMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitMain.Panel1
        '
        Me.SplitMain.Panel1.Controls.Add(Me.lblHeight)
        Me.SplitMain.Panel1.Controls.Add(Me.lblLength)
        Me.SplitMain.Panel1.Controls.Add(Me.lblCofG)
        Me.SplitMain.Panel1.Controls.Add(Me.lblIC)
        Me.SplitMain.Panel1.Controls.Add(Me.lblEngine)
        Me.SplitMain.Panel1.Controls.Add(Me.lblPitch)
        Me.SplitMain.Panel1.Controls.Add(Me.picChassis)
        '
        'SplitMain.Panel2
        '
        Me.SplitMain.Panel2.Controls.Add(Me.SplitView)
        Me.SplitMain.Panel2.Controls.Add(Me.stbChassis)
        Me.SplitMain.Size = New System.Drawing.Size(725, 520)
        Me.SplitMain.SplitterDistance = 258
        Me.SplitMain.SplitterWidth = 2
        Me.SplitMain.TabIndex = 1
        '
        'lblHeight
        '
        Me.lblHeight.AutoSize = True
        Me.lblHeight.BackColor = System.Drawing.Color.White
        Me.lblHeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblHeight.Location = New System.Drawing.Point(10, 50)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(38, 13)
        Me.lblHeight.TabIndex = 8
        Me.lblHeight.Text = "Height"
        '
        'lblLength
        '
        Me.lblLength.AutoSize = True
        Me.lblLength.BackColor = System.Drawing.Color.White
        Me.lblLength.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLength.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLength.Location = New System.Drawing.Point(10, 30)
        Me.lblLength.Name = "lblLength"
        Me.lblLength.Size = New System.Drawing.Size(40, 13)
        Me.lblLength.TabIndex = 7
        Me.lblLength.Text = "Length"
        '
        'lblCofG
        '
        Me.lblCofG.AutoSize = True
        Me.lblCofG.BackColor = System.Drawing.Color.White
        Me.lblCofG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCofG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCofG.Location = New System.Drawing.Point(422, 59)
        Me.lblCofG.Name = "lblCofG"
        Me.lblCofG.Size = New System.Drawing.Size(22, 13)
        Me.lblCofG.TabIndex = 6
        Me.lblCofG.Text = "CG"
        '
        'lblIC
        '
        Me.lblIC.AutoSize = True
        Me.lblIC.BackColor = System.Drawing.Color.White
        Me.lblIC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIC.Location = New System.Drawing.Point(422, 35)
        Me.lblIC.Name = "lblIC"
        Me.lblIC.Size = New System.Drawing.Size(17, 13)
        Me.lblIC.TabIndex = 5
        Me.lblIC.Text = "IC"
        '
        'lblEngine
        '
        Me.lblEngine.AutoSize = True
        Me.lblEngine.BackColor = System.Drawing.Color.White
        Me.lblEngine.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEngine.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblEngine.Location = New System.Drawing.Point(422, 10)
        Me.lblEngine.Name = "lblEngine"
        Me.lblEngine.Size = New System.Drawing.Size(39, 14)
        Me.lblEngine.TabIndex = 4
        Me.lblEngine.Tag = ""
        Me.lblEngine.Text = "Engine"
        '
        'lblPitch
        '
        Me.lblPitch.AutoSize = True
        Me.lblPitch.BackColor = System.Drawing.Color.White
        Me.lblPitch.Location = New System.Drawing.Point(10, 10)
        Me.lblPitch.Name = "lblPitch"
        Me.lblPitch.Size = New System.Drawing.Size(31, 13)
        Me.lblPitch.TabIndex = 2
        Me.lblPitch.Text = "Pitch"
        '
        'picChassis
        '
        Me.picChassis.BackColor = System.Drawing.Color.White
        Me.picChassis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picChassis.Location = New System.Drawing.Point(0, 0)
        Me.picChassis.Name = "picChassis"
        Me.picChassis.Size = New System.Drawing.Size(721, 254)
        Me.picChassis.TabIndex = 1
        Me.picChassis.TabStop = False
        '
        'SplitView
        '
        Me.SplitView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitView.IsSplitterFixed = True
        Me.SplitView.Location = New System.Drawing.Point(0, 0)
        Me.SplitView.Name = "SplitView"
        '
        'SplitView.Panel1
        '
        Me.SplitView.Panel1.Controls.Add(Me.lblRollRear)
        Me.SplitView.Panel1.Controls.Add(Me.picRear)
        '
        'SplitView.Panel2
        '
        Me.SplitView.Panel2.Controls.Add(Me.lblRollFront)
        Me.SplitView.Panel2.Controls.Add(Me.picFront)
        Me.SplitView.Size = New System.Drawing.Size(725, 238)
        Me.SplitView.SplitterDistance = 361
        Me.SplitView.SplitterWidth = 2
        Me.SplitView.TabIndex = 0
        '
        'lblRollRear
        '
        Me.lblRollRear.AutoSize = True
        Me.lblRollRear.BackColor = System.Drawing.Color.White
        Me.lblRollRear.Location = New System.Drawing.Point(10, 10)
        Me.lblRollRear.Name = "lblRollRear"
        Me.lblRollRear.Size = New System.Drawing.Size(25, 13)
        Me.lblRollRear.TabIndex = 3
        Me.lblRollRear.Text = "Roll"
        '
        'picRear
        '
        Me.picRear.BackColor = System.Drawing.Color.White
        Me.picRear.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picRear.Location = New System.Drawing.Point(0, 0)
        Me.picRear.Name = "picRear"
        Me.picRear.Size = New System.Drawing.Size(357, 234)
        Me.picRear.TabIndex = 2
        Me.picRear.TabStop = False
        '
        'lblRollFront
        '
        Me.lblRollFront.AutoSize = True
        Me.lblRollFront.BackColor = System.Drawing.Color.White
        Me.lblRollFront.Location = New System.Drawing.Point(14, 10)
        Me.lblRollFront.Name = "lblRollFront"
        Me.lblRollFront.Size = New System.Drawing.Size(25, 13)
        Me.lblRollFront.TabIndex = 3
        Me.lblRollFront.Text = "Roll"
        '
        'picFront
        '
        Me.picFront.BackColor = System.Drawing.Color.White
        Me.picFront.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picFront.Location = New System.Drawing.Point(0, 0)
        Me.picFront.Name = "picFront"
        Me.picFront.Size = New System.Drawing.Size(358, 234)
        Me.picFront.TabIndex = 2
        Me.picFront.TabStop = False
        '
        'stbChassis
        '
        Me.stbChassis.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ET, Me.Distance, Me.RPM, Me.Speed})
        Me.stbChassis.Location = New System.Drawing.Point(0, 238)
        Me.stbChassis.Name = "stbChassis"
        Me.stbChassis.Size = New System.Drawing.Size(725, 22)
        Me.stbChassis.TabIndex = 1
        Me.stbChassis.Text = "StatusStrip1"
        '
        'ET
        '
        Me.ET.AutoSize = False
        Me.ET.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.ET.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.ET.Margin = New System.Windows.Forms.Padding(0)
        Me.ET.Name = "ET"
        Me.ET.Size = New System.Drawing.Size(100, 22)
        Me.ET.Text = "ET"
        Me.ET.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Distance
        '
        Me.Distance.AutoSize = False
        Me.Distance.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.Distance.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.Distance.Margin = New System.Windows.Forms.Padding(0)
        Me.Distance.Name = "Distance"
        Me.Distance.Size = New System.Drawing.Size(120, 22)
        Me.Distance.Text = "Distance"
        Me.Distance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RPM
        '
        Me.RPM.AutoSize = False
        Me.RPM.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.RPM.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.RPM.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RPM.Margin = New System.Windows.Forms.Padding(0)
        Me.RPM.Name = "RPM"
        Me.RPM.Size = New System.Drawing.Size(100, 22)
        Me.RPM.Text = "RPM"
        Me.RPM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Speed
        '
        Me.Speed.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.Speed.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.Speed.Margin = New System.Windows.Forms.Padding(0)
        Me.Speed.Name = "Speed"
        Me.Speed.Size = New System.Drawing.Size(390, 22)
        Me.Speed.Spring = True
        Me.Speed.Text = "Speed"
        Me.Speed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuChassis
        '
        Me.mnuChassis.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuEdit, Me.ToolStripSeparator1, Me.mnuRealTime, Me.mnuPrint, Me.ToolStripSeparator2, Me.mnuClose})
        Me.mnuChassis.Name = "mnuChassis"
        Me.mnuChassis.Size = New System.Drawing.Size(137, 104)
        '
        'mnuEdit
        '
        Me.mnuEdit.Image = My.Resources.Resources.Car
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(136, 22)
        Me.mnuEdit.Text = "Edit Setup"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(133, 6)
        '
        'mnuRealTime
        '
        Me.mnuRealTime.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFullSpeed, Me.ToolStripSeparator3, Me.mnuHalfSpeed, Me.mnuQtrSpeed})
        Me.mnuRealTime.Name = "mnuRealTime"
        Me.mnuRealTime.Size = New System.Drawing.Size(136, 22)
        Me.mnuRealTime.Text = "Live Display"
        '
        'mnuFullSpeed
        '
        Me.mnuFullSpeed.Image = My.Resources.Resources.ScrollRight
        Me.mnuFullSpeed.Name = "mnuFullSpeed"
        Me.mnuFullSpeed.Size = New System.Drawing.Size(131, 22)
        Me.mnuFullSpeed.Tag = "0"
        Me.mnuFullSpeed.Text = "Full Speed"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(128, 6)
        '
        'mnuHalfSpeed
        '
        Me.mnuHalfSpeed.Name = "mnuHalfSpeed"
        Me.mnuHalfSpeed.Size = New System.Drawing.Size(131, 22)
        Me.mnuHalfSpeed.Tag = "1"
        Me.mnuHalfSpeed.Text = "Half Speed"
        '
        'mnuQtrSpeed
        '
        Me.mnuQtrSpeed.Name = "mnuQtrSpeed"
        Me.mnuQtrSpeed.Size = New System.Drawing.Size(131, 22)
        Me.mnuQtrSpeed.Tag = "2"
        Me.mnuQtrSpeed.Text = "Qtr Speed"
        '
        'mnuPrint
        '
        Me.mnuPrint.Image = My.Resources.Resources.print
        Me.mnuPrint.Name = "mnuPrint"
        Me.mnuPrint.Size = New System.Drawing.Size(136, 22)
        Me.mnuPrint.Text = "Print"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(133, 6)
        '
        'mnuClose
        '
        Me.mnuClose.Image = My.Resources.Resources.delete
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.Size = New System.Drawing.Size(136, 22)
        Me.mnuClose.Text = "Close"
        '
        'frmChassis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(725, 520)
        Me.ContextMenuStrip = Me.mnuChassis
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitMain)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.KeyPreview = True
        Me.Name = "frmChassis"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.SplitMain.Panel1.ResumeLayout(False)
        Me.SplitMain.Panel1.PerformLayout()
        Me.SplitMain.Panel2.ResumeLayout(False)
        Me.SplitMain.Panel2.PerformLayout()
        CType(Me.SplitMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitMain.ResumeLayout(False)
        CType(Me.picChassis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitView.Panel1.ResumeLayout(False)
        Me.SplitView.Panel1.PerformLayout()
        Me.SplitView.Panel2.ResumeLayout(False)
        Me.SplitView.Panel2.PerformLayout()
        CType(Me.SplitView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitView.ResumeLayout(False)
        CType(Me.picRear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFront, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stbChassis.ResumeLayout(False)
        Me.stbChassis.PerformLayout()
        Me.mnuChassis.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitMain As System.Windows.Forms.SplitContainer
    Friend WithEvents picChassis As System.Windows.Forms.PictureBox
    Friend WithEvents SplitView As System.Windows.Forms.SplitContainer
    Friend WithEvents picRear As System.Windows.Forms.PictureBox
    Friend WithEvents picFront As System.Windows.Forms.PictureBox
    Friend WithEvents mnuChassis As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuRealTime As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFullSpeed As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHalfSpeed As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuQtrSpeed As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stbChassis As System.Windows.Forms.StatusStrip
    Friend WithEvents ET As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Distance As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents RPM As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Speed As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblPitch As System.Windows.Forms.Label
    Friend WithEvents lblRollRear As System.Windows.Forms.Label
    Friend WithEvents lblRollFront As System.Windows.Forms.Label
    Friend WithEvents lblEngine As System.Windows.Forms.Label
    Friend WithEvents lblCofG As System.Windows.Forms.Label
    Friend WithEvents lblIC As System.Windows.Forms.Label
    Friend WithEvents lblLength As System.Windows.Forms.Label
    Friend WithEvents lblHeight As System.Windows.Forms.Label

End Class
