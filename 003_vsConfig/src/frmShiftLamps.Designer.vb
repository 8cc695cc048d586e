<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmShiftLamps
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
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.mnuEditShift = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuCut = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFill = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOffset = New System.Windows.Forms.ToolStripMenuItem
        Me.DGMaps = New System.Windows.Forms.DataGridView
        Me.XColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Led9 = New Iocomp.Instrumentation.Standard.Led
        Me.Led8 = New Iocomp.Instrumentation.Standard.Led
        Me.Led7 = New Iocomp.Instrumentation.Standard.Led
        Me.Led6 = New Iocomp.Instrumentation.Standard.Led
        Me.Led5 = New Iocomp.Instrumentation.Standard.Led
        Me.mnuEditShift.SuspendLayout()
        CType(Me.DGMaps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(352, 212)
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
        Me.cmdCancel.Location = New System.Drawing.Point(433, 212)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'mnuEditShift
        '
        Me.mnuEditShift.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCut, Me.mnuCopy, Me.mnuPaste, Me.ToolStripSeparator1, Me.mnuFill, Me.mnuOffset})
        Me.mnuEditShift.Name = "ContextMenuStrip1"
        Me.mnuEditShift.Size = New System.Drawing.Size(153, 142)
        '
        'mnuCut
        '
        Me.mnuCut.Image = My.Resources.Resources.cut
        Me.mnuCut.Name = "mnuCut"
        Me.mnuCut.Size = New System.Drawing.Size(152, 22)
        Me.mnuCut.Text = "Cu&t"
        '
        'mnuCopy
        '
        Me.mnuCopy.Image = My.Resources.Resources.copy
        Me.mnuCopy.Name = "mnuCopy"
        Me.mnuCopy.Size = New System.Drawing.Size(152, 22)
        Me.mnuCopy.Text = "&Copy"
        '
        'mnuPaste
        '
        Me.mnuPaste.Image = My.Resources.Resources.paste
        Me.mnuPaste.Name = "mnuPaste"
        Me.mnuPaste.Size = New System.Drawing.Size(152, 22)
        Me.mnuPaste.Text = "&Paste"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
        '
        'mnuFill
        '
        Me.mnuFill.Name = "mnuFill"
        Me.mnuFill.Size = New System.Drawing.Size(152, 22)
        Me.mnuFill.Text = "&Fill"
        '
        'mnuOffset
        '
        Me.mnuOffset.Name = "mnuOffset"
        Me.mnuOffset.Size = New System.Drawing.Size(152, 22)
        Me.mnuOffset.Text = "&Offset"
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
        Me.DGMaps.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.XColumn, Me.Column4, Me.Column1, Me.Column2, Me.Column3})
        Me.DGMaps.Location = New System.Drawing.Point(18, 36)
        Me.DGMaps.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.DGMaps.Name = "DGMaps"
        Me.DGMaps.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DGMaps.RowHeadersWidth = 80
        Me.DGMaps.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGMaps.RowTemplate.Height = 16
        Me.DGMaps.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGMaps.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.DGMaps.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGMaps.Size = New System.Drawing.Size(490, 163)
        Me.DGMaps.TabIndex = 14
        '
        'XColumn
        '
        Me.XColumn.HeaderText = "RPM 1"
        Me.XColumn.Name = "XColumn"
        Me.XColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.XColumn.Width = 80
        '
        'Column4
        '
        Me.Column4.HeaderText = "RPM 2"
        Me.Column4.Name = "Column4"
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column4.Width = 80
        '
        'Column1
        '
        Me.Column1.HeaderText = "RPM 3"
        Me.Column1.Name = "Column1"
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 80
        '
        'Column2
        '
        Me.Column2.HeaderText = "RPM 4"
        Me.Column2.Name = "Column2"
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 80
        '
        'Column3
        '
        Me.Column3.HeaderText = "RPM 5"
        Me.Column3.Name = "Column3"
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 80
        '
        'Led9
        '
        Me.Led9.LoadingBegin()
        Me.Led9.Indicator.Bezel.Thickness = 2
        Me.Led9.Indicator.ColorInactive = System.Drawing.Color.Blue
        Me.Led9.Indicator.ColorInactiveAuto = False
        Me.Led9.Location = New System.Drawing.Point(118, 12)
        Me.Led9.Name = "Led9"
        Me.Led9.Size = New System.Drawing.Size(18, 18)
        Me.Led9.LoadingEnd()
        '
        'Led8
        '
        Me.Led8.LoadingBegin()
        Me.Led8.Indicator.Bezel.Thickness = 2
        Me.Led8.Indicator.ColorInactiveAuto = False
        Me.Led8.Location = New System.Drawing.Point(194, 12)
        Me.Led8.Name = "Led8"
        Me.Led8.Size = New System.Drawing.Size(18, 18)
        Me.Led8.LoadingEnd()
        '
        'Led7
        '
        Me.Led7.LoadingBegin()
        Me.Led7.Indicator.Bezel.Thickness = 2
        Me.Led7.Indicator.ColorInactive = System.Drawing.Color.Yellow
        Me.Led7.Indicator.ColorInactiveAuto = False
        Me.Led7.Location = New System.Drawing.Point(276, 12)
        Me.Led7.Name = "Led7"
        Me.Led7.Size = New System.Drawing.Size(18, 18)
        Me.Led7.LoadingEnd()
        '
        'Led6
        '
        Me.Led6.LoadingBegin()
        Me.Led6.Indicator.Bezel.Thickness = 2
        Me.Led6.Indicator.ColorInactive = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Led6.Indicator.ColorInactiveAuto = False
        Me.Led6.Location = New System.Drawing.Point(352, 12)
        Me.Led6.Name = "Led6"
        Me.Led6.Size = New System.Drawing.Size(18, 18)
        Me.Led6.LoadingEnd()
        '
        'Led5
        '
        Me.Led5.LoadingBegin()
        Me.Led5.Indicator.Bezel.Thickness = 2
        Me.Led5.Indicator.ColorInactive = System.Drawing.Color.Red
        Me.Led5.Indicator.ColorInactiveAuto = False
        Me.Led5.Location = New System.Drawing.Point(433, 12)
        Me.Led5.Name = "Led5"
        Me.Led5.Size = New System.Drawing.Size(18, 18)
        Me.Led5.LoadingEnd()
        '
        'frmShiftLamps
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(522, 247)
        Me.Controls.Add(Me.Led9)
        Me.Controls.Add(Me.Led8)
        Me.Controls.Add(Me.Led7)
        Me.Controls.Add(Me.Led6)
        Me.Controls.Add(Me.Led5)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.DGMaps)
        Me.Controls.Add(Me.cmdOK)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmShiftLamps"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Shift Lamps"
        Me.mnuEditShift.ResumeLayout(False)
        CType(Me.DGMaps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuEditShift As System.Windows.Forms.ContextMenuStrip
    Public WithEvents mnuCut As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuCopy As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFill As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuOffset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DGMaps As System.Windows.Forms.DataGridView
    Friend WithEvents Led9 As Iocomp.Instrumentation.Standard.Led
    Friend WithEvents Led8 As Iocomp.Instrumentation.Standard.Led
    Friend WithEvents Led7 As Iocomp.Instrumentation.Standard.Led
    Friend WithEvents Led6 As Iocomp.Instrumentation.Standard.Led
    Friend WithEvents Led5 As Iocomp.Instrumentation.Standard.Led
    Friend WithEvents XColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
#End Region
End Class
