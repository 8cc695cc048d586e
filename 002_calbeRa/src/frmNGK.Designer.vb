<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNGK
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
        Me.mnuNGK = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.picNGK = New System.Windows.Forms.PictureBox()
        Me.mnuExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNGK.SuspendLayout()
        CType(Me.picNGK, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnuNGK
        '
        Me.mnuNGK.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSetup, Me.ToolStripSeparator1, Me.mnuExit})
        Me.mnuNGK.Name = "mnuNGK"
        Me.mnuNGK.Size = New System.Drawing.Size(105, 54)
        '
        'mnuSetup
        '
        Me.mnuSetup.Name = "mnuSetup"
        Me.mnuSetup.Size = New System.Drawing.Size(104, 22)
        Me.mnuSetup.Text = "Setup"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(101, 6)
        '
        'picNGK
        '
        Me.picNGK.BackColor = System.Drawing.Color.White
        Me.picNGK.ContextMenuStrip = Me.mnuNGK
        Me.picNGK.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picNGK.Location = New System.Drawing.Point(0, 0)
        Me.picNGK.Name = "picNGK"
        Me.picNGK.Size = New System.Drawing.Size(625, 323)
        Me.picNGK.TabIndex = 0
        Me.picNGK.TabStop = False
        '
        'mnuExit
        '
        Me.mnuExit.Image = Global.calbeRa.My.Resources.Resources.delete
        Me.mnuExit.Name = "mnuExit"
        Me.mnuExit.Size = New System.Drawing.Size(104, 22)
        Me.mnuExit.Text = "Close"
        '
        'frmNGK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(625, 323)
        Me.ControlBox = False
        Me.Controls.Add(Me.picNGK)
        Me.KeyPreview = True
        Me.Name = "frmNGK"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.mnuNGK.ResumeLayout(False)
        CType(Me.picNGK, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picNGK As System.Windows.Forms.PictureBox
    Friend WithEvents mnuNGK As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSetup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
End Class
