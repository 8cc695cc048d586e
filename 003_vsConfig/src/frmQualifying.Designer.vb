<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmQualifying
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
	Public WithEvents txtImport As System.Windows.Forms.TextBox
	Public WithEvents cmdImport As System.Windows.Forms.Button
	Public WithEvents txtLap As System.Windows.Forms.TextBox
	Public WithEvents chkDistance As System.Windows.Forms.CheckBox
	Public WithEvents cboSplit As System.Windows.Forms.ComboBox
	Public WithEvents chkQualify As System.Windows.Forms.CheckBox
	Public WithEvents txtLED As System.Windows.Forms.TextBox
	Public WithEvents chkLearn As System.Windows.Forms.CheckBox
	Public WithEvents _lblSplit_8 As System.Windows.Forms.Label
	Public WithEvents lblTotal As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents fraOptions As System.Windows.Forms.GroupBox
    Public WithEvents chkLamp0 As System.Windows.Forms.CheckBox
    Public WithEvents chkLamp1 As System.Windows.Forms.CheckBox
    Public WithEvents chkLamp2 As System.Windows.Forms.CheckBox
    Public WithEvents chkLamp3 As System.Windows.Forms.CheckBox
    Public WithEvents fraLamps As System.Windows.Forms.GroupBox
    Public WithEvents txtSplitD0 As System.Windows.Forms.TextBox
    Public WithEvents txtSplitD1 As System.Windows.Forms.TextBox
    Public WithEvents txtSplitD2 As System.Windows.Forms.TextBox
    Public WithEvents txtSplitD3 As System.Windows.Forms.TextBox
    Public WithEvents txtSplitD4 As System.Windows.Forms.TextBox
    Public WithEvents txtSplitD5 As System.Windows.Forms.TextBox
    Public WithEvents txtSplitD6 As System.Windows.Forms.TextBox
    Public WithEvents txtSplitD7 As System.Windows.Forms.TextBox
    Public WithEvents txtSplit7 As System.Windows.Forms.TextBox
    Public WithEvents txtSplit6 As System.Windows.Forms.TextBox
    Public WithEvents txtSplit5 As System.Windows.Forms.TextBox
    Public WithEvents txtSplit4 As System.Windows.Forms.TextBox
    Public WithEvents txtSplit3 As System.Windows.Forms.TextBox
    Public WithEvents txtSplit2 As System.Windows.Forms.TextBox
    Public WithEvents txtSplit1 As System.Windows.Forms.TextBox
    Public WithEvents txtSplit0 As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents _lblSplit_7 As System.Windows.Forms.Label
    Public WithEvents _lblSplit_6 As System.Windows.Forms.Label
    Public WithEvents _lblSplit_5 As System.Windows.Forms.Label
    Public WithEvents _lblSplit_4 As System.Windows.Forms.Label
    Public WithEvents _lblSplit_3 As System.Windows.Forms.Label
    Public WithEvents _lblSplit_2 As System.Windows.Forms.Label
    Public WithEvents _lblSplit_1 As System.Windows.Forms.Label
    Public WithEvents _lblSplit_0 As System.Windows.Forms.Label
    Public WithEvents fraSplits As System.Windows.Forms.GroupBox
    Friend WithEvents fraImport As System.Windows.Forms.GroupBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtImport = New System.Windows.Forms.TextBox
        Me.cmdImport = New System.Windows.Forms.Button
        Me.fraOptions = New System.Windows.Forms.GroupBox
        Me.txtLap = New System.Windows.Forms.TextBox
        Me.chkDistance = New System.Windows.Forms.CheckBox
        Me.cboSplit = New System.Windows.Forms.ComboBox
        Me.chkQualify = New System.Windows.Forms.CheckBox
        Me.txtLED = New System.Windows.Forms.TextBox
        Me.chkLearn = New System.Windows.Forms.CheckBox
        Me._lblSplit_8 = New System.Windows.Forms.Label
        Me.lblTotal = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.fraLamps = New System.Windows.Forms.GroupBox
        Me.chkLamp0 = New System.Windows.Forms.CheckBox
        Me.chkLamp1 = New System.Windows.Forms.CheckBox
        Me.chkLamp2 = New System.Windows.Forms.CheckBox
        Me.chkLamp3 = New System.Windows.Forms.CheckBox
        Me.fraSplits = New System.Windows.Forms.GroupBox
        Me.txtSplitD0 = New System.Windows.Forms.TextBox
        Me.txtSplitD1 = New System.Windows.Forms.TextBox
        Me.txtSplitD2 = New System.Windows.Forms.TextBox
        Me.txtSplitD3 = New System.Windows.Forms.TextBox
        Me.txtSplitD4 = New System.Windows.Forms.TextBox
        Me.txtSplitD5 = New System.Windows.Forms.TextBox
        Me.txtSplitD6 = New System.Windows.Forms.TextBox
        Me.txtSplitD7 = New System.Windows.Forms.TextBox
        Me.txtSplit7 = New System.Windows.Forms.TextBox
        Me.txtSplit6 = New System.Windows.Forms.TextBox
        Me.txtSplit5 = New System.Windows.Forms.TextBox
        Me.txtSplit4 = New System.Windows.Forms.TextBox
        Me.txtSplit3 = New System.Windows.Forms.TextBox
        Me.txtSplit2 = New System.Windows.Forms.TextBox
        Me.txtSplit1 = New System.Windows.Forms.TextBox
        Me.txtSplit0 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me._lblSplit_7 = New System.Windows.Forms.Label
        Me._lblSplit_6 = New System.Windows.Forms.Label
        Me._lblSplit_5 = New System.Windows.Forms.Label
        Me._lblSplit_4 = New System.Windows.Forms.Label
        Me._lblSplit_3 = New System.Windows.Forms.Label
        Me._lblSplit_2 = New System.Windows.Forms.Label
        Me._lblSplit_1 = New System.Windows.Forms.Label
        Me._lblSplit_0 = New System.Windows.Forms.Label
        Me.fraImport = New System.Windows.Forms.GroupBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.fraOptions.SuspendLayout()
        Me.fraLamps.SuspendLayout()
        Me.fraSplits.SuspendLayout()
        Me.fraImport.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtImport
        '
        Me.txtImport.AcceptsReturn = True
        Me.txtImport.BackColor = System.Drawing.SystemColors.Window
        Me.txtImport.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtImport.Enabled = False
        Me.txtImport.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImport.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtImport.Location = New System.Drawing.Point(11, 20)
        Me.txtImport.MaxLength = 32
        Me.txtImport.Name = "txtImport"
        Me.txtImport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtImport.Size = New System.Drawing.Size(347, 20)
        Me.txtImport.TabIndex = 33
        '
        'cmdImport
        '
        Me.cmdImport.BackColor = System.Drawing.SystemColors.Control
        Me.cmdImport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdImport.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdImport.Location = New System.Drawing.Point(378, 19)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdImport.Size = New System.Drawing.Size(26, 23)
        Me.cmdImport.TabIndex = 2
        Me.cmdImport.Text = "..."
        Me.cmdImport.UseVisualStyleBackColor = True
        '
        'fraOptions
        '
        Me.fraOptions.BackColor = System.Drawing.Color.Transparent
        Me.fraOptions.Controls.Add(Me.txtLap)
        Me.fraOptions.Controls.Add(Me.chkDistance)
        Me.fraOptions.Controls.Add(Me.cboSplit)
        Me.fraOptions.Controls.Add(Me.chkQualify)
        Me.fraOptions.Controls.Add(Me.txtLED)
        Me.fraOptions.Controls.Add(Me.chkLearn)
        Me.fraOptions.Controls.Add(Me._lblSplit_8)
        Me.fraOptions.Controls.Add(Me.lblTotal)
        Me.fraOptions.Controls.Add(Me.Label1)
        Me.fraOptions.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraOptions.Location = New System.Drawing.Point(185, 7)
        Me.fraOptions.Name = "fraOptions"
        Me.fraOptions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraOptions.Size = New System.Drawing.Size(174, 246)
        Me.fraOptions.TabIndex = 12
        Me.fraOptions.TabStop = False
        Me.fraOptions.Text = "Options"
        '
        'txtLap
        '
        Me.txtLap.AcceptsReturn = True
        Me.txtLap.BackColor = System.Drawing.SystemColors.Window
        Me.txtLap.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLap.Enabled = False
        Me.txtLap.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLap.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLap.Location = New System.Drawing.Point(72, 164)
        Me.txtLap.MaxLength = 0
        Me.txtLap.Name = "txtLap"
        Me.txtLap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLap.Size = New System.Drawing.Size(81, 20)
        Me.txtLap.TabIndex = 35
        Me.txtLap.Text = "Text1"
        '
        'chkDistance
        '
        Me.chkDistance.BackColor = System.Drawing.Color.Transparent
        Me.chkDistance.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDistance.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDistance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDistance.Location = New System.Drawing.Point(16, 199)
        Me.chkDistance.Name = "chkDistance"
        Me.chkDistance.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDistance.Size = New System.Drawing.Size(113, 17)
        Me.chkDistance.TabIndex = 34
        Me.chkDistance.Text = "&Distance Based"
        Me.chkDistance.UseVisualStyleBackColor = False
        '
        'cboSplit
        '
        Me.cboSplit.BackColor = System.Drawing.SystemColors.Window
        Me.cboSplit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSplit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSplit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSplit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSplit.Location = New System.Drawing.Point(96, 25)
        Me.cboSplit.Name = "cboSplit"
        Me.cboSplit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSplit.Size = New System.Drawing.Size(57, 22)
        Me.cboSplit.TabIndex = 31
        '
        'chkQualify
        '
        Me.chkQualify.BackColor = System.Drawing.Color.Transparent
        Me.chkQualify.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkQualify.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkQualify.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkQualify.Location = New System.Drawing.Point(16, 104)
        Me.chkQualify.Name = "chkQualify"
        Me.chkQualify.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkQualify.Size = New System.Drawing.Size(121, 17)
        Me.chkQualify.TabIndex = 13
        Me.chkQualify.Text = "Enable &Lamp"
        Me.chkQualify.UseVisualStyleBackColor = False
        '
        'txtLED
        '
        Me.txtLED.AcceptsReturn = True
        Me.txtLED.BackColor = System.Drawing.SystemColors.Window
        Me.txtLED.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLED.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLED.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLED.Location = New System.Drawing.Point(96, 65)
        Me.txtLED.MaxLength = 0
        Me.txtLED.Name = "txtLED"
        Me.txtLED.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLED.Size = New System.Drawing.Size(57, 20)
        Me.txtLED.TabIndex = 14
        Me.txtLED.Text = "0.00"
        '
        'chkLearn
        '
        Me.chkLearn.BackColor = System.Drawing.Color.Transparent
        Me.chkLearn.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLearn.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLearn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLearn.Location = New System.Drawing.Point(16, 127)
        Me.chkLearn.Name = "chkLearn"
        Me.chkLearn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkLearn.Size = New System.Drawing.Size(121, 17)
        Me.chkLearn.TabIndex = 15
        Me.chkLearn.Text = "&Self Learning"
        Me.chkLearn.UseVisualStyleBackColor = False
        '
        '_lblSplit_8
        '
        Me._lblSplit_8.BackColor = System.Drawing.Color.Transparent
        Me._lblSplit_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSplit_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblSplit_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblSplit_8.Location = New System.Drawing.Point(8, 28)
        Me._lblSplit_8.Name = "_lblSplit_8"
        Me._lblSplit_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSplit_8.Size = New System.Drawing.Size(81, 17)
        Me._lblSplit_8.TabIndex = 32
        Me._lblSplit_8.Text = "Split Count :"
        '
        'lblTotal
        '
        Me.lblTotal.BackColor = System.Drawing.Color.Transparent
        Me.lblTotal.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTotal.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotal.Location = New System.Drawing.Point(8, 167)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTotal.Size = New System.Drawing.Size(57, 17)
        Me.lblTotal.TabIndex = 30
        Me.lblTotal.Text = "Lap Time :"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(81, 17)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "Lamp On (sec) :"
        '
        'fraLamps
        '
        Me.fraLamps.BackColor = System.Drawing.Color.Transparent
        Me.fraLamps.Controls.Add(Me.chkLamp0)
        Me.fraLamps.Controls.Add(Me.chkLamp1)
        Me.fraLamps.Controls.Add(Me.chkLamp2)
        Me.fraLamps.Controls.Add(Me.chkLamp3)
        Me.fraLamps.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraLamps.Location = New System.Drawing.Point(374, 8)
        Me.fraLamps.Name = "fraLamps"
        Me.fraLamps.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraLamps.Size = New System.Drawing.Size(104, 245)
        Me.fraLamps.TabIndex = 16
        Me.fraLamps.TabStop = False
        Me.fraLamps.Text = "Lamps"
        '
        'chkLamp0
        '
        Me.chkLamp0.BackColor = System.Drawing.Color.Transparent
        Me.chkLamp0.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLamp0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLamp0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLamp0.Location = New System.Drawing.Point(16, 24)
        Me.chkLamp0.Name = "chkLamp0"
        Me.chkLamp0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkLamp0.Size = New System.Drawing.Size(57, 17)
        Me.chkLamp0.TabIndex = 17
        Me.chkLamp0.Text = "&Green"
        Me.chkLamp0.UseVisualStyleBackColor = False
        '
        'chkLamp1
        '
        Me.chkLamp1.BackColor = System.Drawing.Color.Transparent
        Me.chkLamp1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLamp1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLamp1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLamp1.Location = New System.Drawing.Point(16, 48)
        Me.chkLamp1.Name = "chkLamp1"
        Me.chkLamp1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkLamp1.Size = New System.Drawing.Size(65, 17)
        Me.chkLamp1.TabIndex = 18
        Me.chkLamp1.Text = "&Yellow"
        Me.chkLamp1.UseVisualStyleBackColor = False
        '
        'chkLamp2
        '
        Me.chkLamp2.BackColor = System.Drawing.Color.Transparent
        Me.chkLamp2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLamp2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLamp2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLamp2.Location = New System.Drawing.Point(16, 71)
        Me.chkLamp2.Name = "chkLamp2"
        Me.chkLamp2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkLamp2.Size = New System.Drawing.Size(73, 17)
        Me.chkLamp2.TabIndex = 19
        Me.chkLamp2.Text = "&Orange"
        Me.chkLamp2.UseVisualStyleBackColor = False
        '
        'chkLamp3
        '
        Me.chkLamp3.BackColor = System.Drawing.Color.Transparent
        Me.chkLamp3.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLamp3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLamp3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkLamp3.Location = New System.Drawing.Point(16, 94)
        Me.chkLamp3.Name = "chkLamp3"
        Me.chkLamp3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkLamp3.Size = New System.Drawing.Size(57, 17)
        Me.chkLamp3.TabIndex = 20
        Me.chkLamp3.Text = "&Red"
        Me.chkLamp3.UseVisualStyleBackColor = False
        '
        'fraSplits
        '
        Me.fraSplits.BackColor = System.Drawing.Color.Transparent
        Me.fraSplits.Controls.Add(Me.txtSplitD0)
        Me.fraSplits.Controls.Add(Me.txtSplitD1)
        Me.fraSplits.Controls.Add(Me.txtSplitD2)
        Me.fraSplits.Controls.Add(Me.txtSplitD3)
        Me.fraSplits.Controls.Add(Me.txtSplitD4)
        Me.fraSplits.Controls.Add(Me.txtSplitD5)
        Me.fraSplits.Controls.Add(Me.txtSplitD6)
        Me.fraSplits.Controls.Add(Me.txtSplitD7)
        Me.fraSplits.Controls.Add(Me.txtSplit7)
        Me.fraSplits.Controls.Add(Me.txtSplit6)
        Me.fraSplits.Controls.Add(Me.txtSplit5)
        Me.fraSplits.Controls.Add(Me.txtSplit4)
        Me.fraSplits.Controls.Add(Me.txtSplit3)
        Me.fraSplits.Controls.Add(Me.txtSplit2)
        Me.fraSplits.Controls.Add(Me.txtSplit1)
        Me.fraSplits.Controls.Add(Me.txtSplit0)
        Me.fraSplits.Controls.Add(Me.Label3)
        Me.fraSplits.Controls.Add(Me.Label2)
        Me.fraSplits.Controls.Add(Me._lblSplit_7)
        Me.fraSplits.Controls.Add(Me._lblSplit_6)
        Me.fraSplits.Controls.Add(Me._lblSplit_5)
        Me.fraSplits.Controls.Add(Me._lblSplit_4)
        Me.fraSplits.Controls.Add(Me._lblSplit_3)
        Me.fraSplits.Controls.Add(Me._lblSplit_2)
        Me.fraSplits.Controls.Add(Me._lblSplit_1)
        Me.fraSplits.Controls.Add(Me._lblSplit_0)
        Me.fraSplits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraSplits.Location = New System.Drawing.Point(12, 8)
        Me.fraSplits.Name = "fraSplits"
        Me.fraSplits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraSplits.Size = New System.Drawing.Size(161, 245)
        Me.fraSplits.TabIndex = 11
        Me.fraSplits.TabStop = False
        Me.fraSplits.Text = "Split Datums"
        '
        'txtSplitD0
        '
        Me.txtSplitD0.AcceptsReturn = True
        Me.txtSplitD0.BackColor = System.Drawing.SystemColors.Window
        Me.txtSplitD0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSplitD0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSplitD0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSplitD0.Location = New System.Drawing.Point(96, 40)
        Me.txtSplitD0.MaxLength = 0
        Me.txtSplitD0.Name = "txtSplitD0"
        Me.txtSplitD0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSplitD0.Size = New System.Drawing.Size(49, 20)
        Me.txtSplitD0.TabIndex = 43
        Me.txtSplitD0.Text = "0.000"
        '
        'txtSplitD1
        '
        Me.txtSplitD1.AcceptsReturn = True
        Me.txtSplitD1.BackColor = System.Drawing.SystemColors.Window
        Me.txtSplitD1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSplitD1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSplitD1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSplitD1.Location = New System.Drawing.Point(96, 64)
        Me.txtSplitD1.MaxLength = 0
        Me.txtSplitD1.Name = "txtSplitD1"
        Me.txtSplitD1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSplitD1.Size = New System.Drawing.Size(49, 20)
        Me.txtSplitD1.TabIndex = 42
        Me.txtSplitD1.Text = "0.000"
        '
        'txtSplitD2
        '
        Me.txtSplitD2.AcceptsReturn = True
        Me.txtSplitD2.BackColor = System.Drawing.SystemColors.Window
        Me.txtSplitD2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSplitD2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSplitD2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSplitD2.Location = New System.Drawing.Point(96, 88)
        Me.txtSplitD2.MaxLength = 0
        Me.txtSplitD2.Name = "txtSplitD2"
        Me.txtSplitD2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSplitD2.Size = New System.Drawing.Size(49, 20)
        Me.txtSplitD2.TabIndex = 41
        Me.txtSplitD2.Text = "0.000"
        '
        'txtSplitD3
        '
        Me.txtSplitD3.AcceptsReturn = True
        Me.txtSplitD3.BackColor = System.Drawing.SystemColors.Window
        Me.txtSplitD3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSplitD3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSplitD3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSplitD3.Location = New System.Drawing.Point(96, 112)
        Me.txtSplitD3.MaxLength = 0
        Me.txtSplitD3.Name = "txtSplitD3"
        Me.txtSplitD3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSplitD3.Size = New System.Drawing.Size(49, 20)
        Me.txtSplitD3.TabIndex = 40
        Me.txtSplitD3.Text = "0.000"
        '
        'txtSplitD4
        '
        Me.txtSplitD4.AcceptsReturn = True
        Me.txtSplitD4.BackColor = System.Drawing.SystemColors.Window
        Me.txtSplitD4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSplitD4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSplitD4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSplitD4.Location = New System.Drawing.Point(96, 136)
        Me.txtSplitD4.MaxLength = 0
        Me.txtSplitD4.Name = "txtSplitD4"
        Me.txtSplitD4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSplitD4.Size = New System.Drawing.Size(49, 20)
        Me.txtSplitD4.TabIndex = 39
        Me.txtSplitD4.Text = "0.000"
        '
        'txtSplitD5
        '
        Me.txtSplitD5.AcceptsReturn = True
        Me.txtSplitD5.BackColor = System.Drawing.SystemColors.Window
        Me.txtSplitD5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSplitD5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSplitD5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSplitD5.Location = New System.Drawing.Point(96, 160)
        Me.txtSplitD5.MaxLength = 0
        Me.txtSplitD5.Name = "txtSplitD5"
        Me.txtSplitD5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSplitD5.Size = New System.Drawing.Size(49, 20)
        Me.txtSplitD5.TabIndex = 38
        Me.txtSplitD5.Text = "0.000"
        '
        'txtSplitD6
        '
        Me.txtSplitD6.AcceptsReturn = True
        Me.txtSplitD6.BackColor = System.Drawing.SystemColors.Window
        Me.txtSplitD6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSplitD6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSplitD6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSplitD6.Location = New System.Drawing.Point(96, 184)
        Me.txtSplitD6.MaxLength = 0
        Me.txtSplitD6.Name = "txtSplitD6"
        Me.txtSplitD6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSplitD6.Size = New System.Drawing.Size(49, 20)
        Me.txtSplitD6.TabIndex = 37
        Me.txtSplitD6.Text = "0.000"
        '
        'txtSplitD7
        '
        Me.txtSplitD7.AcceptsReturn = True
        Me.txtSplitD7.BackColor = System.Drawing.SystemColors.Window
        Me.txtSplitD7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSplitD7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSplitD7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSplitD7.Location = New System.Drawing.Point(96, 208)
        Me.txtSplitD7.MaxLength = 0
        Me.txtSplitD7.Name = "txtSplitD7"
        Me.txtSplitD7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSplitD7.Size = New System.Drawing.Size(49, 20)
        Me.txtSplitD7.TabIndex = 36
        Me.txtSplitD7.Text = "0.000"
        '
        'txtSplit7
        '
        Me.txtSplit7.AcceptsReturn = True
        Me.txtSplit7.BackColor = System.Drawing.SystemColors.Window
        Me.txtSplit7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSplit7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSplit7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSplit7.Location = New System.Drawing.Point(32, 208)
        Me.txtSplit7.MaxLength = 0
        Me.txtSplit7.Name = "txtSplit7"
        Me.txtSplit7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSplit7.Size = New System.Drawing.Size(49, 20)
        Me.txtSplit7.TabIndex = 10
        Me.txtSplit7.Text = "0.000"
        '
        'txtSplit6
        '
        Me.txtSplit6.AcceptsReturn = True
        Me.txtSplit6.BackColor = System.Drawing.SystemColors.Window
        Me.txtSplit6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSplit6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSplit6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSplit6.Location = New System.Drawing.Point(32, 184)
        Me.txtSplit6.MaxLength = 0
        Me.txtSplit6.Name = "txtSplit6"
        Me.txtSplit6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSplit6.Size = New System.Drawing.Size(49, 20)
        Me.txtSplit6.TabIndex = 9
        Me.txtSplit6.Text = "0.000"
        '
        'txtSplit5
        '
        Me.txtSplit5.AcceptsReturn = True
        Me.txtSplit5.BackColor = System.Drawing.SystemColors.Window
        Me.txtSplit5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSplit5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSplit5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSplit5.Location = New System.Drawing.Point(32, 160)
        Me.txtSplit5.MaxLength = 0
        Me.txtSplit5.Name = "txtSplit5"
        Me.txtSplit5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSplit5.Size = New System.Drawing.Size(49, 20)
        Me.txtSplit5.TabIndex = 8
        Me.txtSplit5.Text = "0.000"
        '
        'txtSplit4
        '
        Me.txtSplit4.AcceptsReturn = True
        Me.txtSplit4.BackColor = System.Drawing.SystemColors.Window
        Me.txtSplit4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSplit4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSplit4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSplit4.Location = New System.Drawing.Point(32, 136)
        Me.txtSplit4.MaxLength = 0
        Me.txtSplit4.Name = "txtSplit4"
        Me.txtSplit4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSplit4.Size = New System.Drawing.Size(49, 20)
        Me.txtSplit4.TabIndex = 7
        Me.txtSplit4.Text = "0.000"
        '
        'txtSplit3
        '
        Me.txtSplit3.AcceptsReturn = True
        Me.txtSplit3.BackColor = System.Drawing.SystemColors.Window
        Me.txtSplit3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSplit3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSplit3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSplit3.Location = New System.Drawing.Point(32, 112)
        Me.txtSplit3.MaxLength = 0
        Me.txtSplit3.Name = "txtSplit3"
        Me.txtSplit3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSplit3.Size = New System.Drawing.Size(49, 20)
        Me.txtSplit3.TabIndex = 6
        Me.txtSplit3.Text = "0.000"
        '
        'txtSplit2
        '
        Me.txtSplit2.AcceptsReturn = True
        Me.txtSplit2.BackColor = System.Drawing.SystemColors.Window
        Me.txtSplit2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSplit2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSplit2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSplit2.Location = New System.Drawing.Point(32, 88)
        Me.txtSplit2.MaxLength = 0
        Me.txtSplit2.Name = "txtSplit2"
        Me.txtSplit2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSplit2.Size = New System.Drawing.Size(49, 20)
        Me.txtSplit2.TabIndex = 5
        Me.txtSplit2.Text = "0.000"
        '
        'txtSplit1
        '
        Me.txtSplit1.AcceptsReturn = True
        Me.txtSplit1.BackColor = System.Drawing.SystemColors.Window
        Me.txtSplit1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSplit1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSplit1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSplit1.Location = New System.Drawing.Point(32, 64)
        Me.txtSplit1.MaxLength = 0
        Me.txtSplit1.Name = "txtSplit1"
        Me.txtSplit1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSplit1.Size = New System.Drawing.Size(49, 20)
        Me.txtSplit1.TabIndex = 4
        Me.txtSplit1.Text = "0.000"
        '
        'txtSplit0
        '
        Me.txtSplit0.AcceptsReturn = True
        Me.txtSplit0.BackColor = System.Drawing.SystemColors.Window
        Me.txtSplit0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSplit0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSplit0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSplit0.Location = New System.Drawing.Point(32, 40)
        Me.txtSplit0.MaxLength = 0
        Me.txtSplit0.Name = "txtSplit0"
        Me.txtSplit0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSplit0.Size = New System.Drawing.Size(49, 20)
        Me.txtSplit0.TabIndex = 3
        Me.txtSplit0.Text = "0.000"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(96, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(57, 17)
        Me.Label3.TabIndex = 45
        Me.Label3.Text = "Distance"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(32, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(49, 17)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "Time"
        '
        '_lblSplit_7
        '
        Me._lblSplit_7.BackColor = System.Drawing.Color.Transparent
        Me._lblSplit_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSplit_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblSplit_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblSplit_7.Location = New System.Drawing.Point(8, 208)
        Me._lblSplit_7.Name = "_lblSplit_7"
        Me._lblSplit_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSplit_7.Size = New System.Drawing.Size(33, 17)
        Me._lblSplit_7.TabIndex = 28
        Me._lblSplit_7.Text = "S8 :"
        '
        '_lblSplit_6
        '
        Me._lblSplit_6.BackColor = System.Drawing.Color.Transparent
        Me._lblSplit_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSplit_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblSplit_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblSplit_6.Location = New System.Drawing.Point(8, 184)
        Me._lblSplit_6.Name = "_lblSplit_6"
        Me._lblSplit_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSplit_6.Size = New System.Drawing.Size(33, 17)
        Me._lblSplit_6.TabIndex = 27
        Me._lblSplit_6.Text = "S7 :"
        '
        '_lblSplit_5
        '
        Me._lblSplit_5.BackColor = System.Drawing.Color.Transparent
        Me._lblSplit_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSplit_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblSplit_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblSplit_5.Location = New System.Drawing.Point(8, 160)
        Me._lblSplit_5.Name = "_lblSplit_5"
        Me._lblSplit_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSplit_5.Size = New System.Drawing.Size(33, 17)
        Me._lblSplit_5.TabIndex = 26
        Me._lblSplit_5.Text = "S6 :"
        '
        '_lblSplit_4
        '
        Me._lblSplit_4.BackColor = System.Drawing.Color.Transparent
        Me._lblSplit_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSplit_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblSplit_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblSplit_4.Location = New System.Drawing.Point(8, 136)
        Me._lblSplit_4.Name = "_lblSplit_4"
        Me._lblSplit_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSplit_4.Size = New System.Drawing.Size(33, 17)
        Me._lblSplit_4.TabIndex = 25
        Me._lblSplit_4.Text = "S5 :"
        '
        '_lblSplit_3
        '
        Me._lblSplit_3.BackColor = System.Drawing.Color.Transparent
        Me._lblSplit_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSplit_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblSplit_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblSplit_3.Location = New System.Drawing.Point(8, 112)
        Me._lblSplit_3.Name = "_lblSplit_3"
        Me._lblSplit_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSplit_3.Size = New System.Drawing.Size(33, 17)
        Me._lblSplit_3.TabIndex = 24
        Me._lblSplit_3.Text = "S4 :"
        '
        '_lblSplit_2
        '
        Me._lblSplit_2.BackColor = System.Drawing.Color.Transparent
        Me._lblSplit_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSplit_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblSplit_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblSplit_2.Location = New System.Drawing.Point(8, 88)
        Me._lblSplit_2.Name = "_lblSplit_2"
        Me._lblSplit_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSplit_2.Size = New System.Drawing.Size(33, 17)
        Me._lblSplit_2.TabIndex = 23
        Me._lblSplit_2.Text = "S3 :"
        '
        '_lblSplit_1
        '
        Me._lblSplit_1.BackColor = System.Drawing.Color.Transparent
        Me._lblSplit_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSplit_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblSplit_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblSplit_1.Location = New System.Drawing.Point(8, 64)
        Me._lblSplit_1.Name = "_lblSplit_1"
        Me._lblSplit_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSplit_1.Size = New System.Drawing.Size(33, 17)
        Me._lblSplit_1.TabIndex = 22
        Me._lblSplit_1.Text = "S2 :"
        '
        '_lblSplit_0
        '
        Me._lblSplit_0.BackColor = System.Drawing.Color.Transparent
        Me._lblSplit_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblSplit_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblSplit_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblSplit_0.Location = New System.Drawing.Point(8, 40)
        Me._lblSplit_0.Name = "_lblSplit_0"
        Me._lblSplit_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblSplit_0.Size = New System.Drawing.Size(33, 17)
        Me._lblSplit_0.TabIndex = 21
        Me._lblSplit_0.Text = "S1 :"
        '
        'fraImport
        '
        Me.fraImport.Controls.Add(Me.txtImport)
        Me.fraImport.Controls.Add(Me.cmdImport)
        Me.fraImport.Location = New System.Drawing.Point(12, 259)
        Me.fraImport.Name = "fraImport"
        Me.fraImport.Size = New System.Drawing.Size(466, 59)
        Me.fraImport.TabIndex = 34
        Me.fraImport.TabStop = False
        Me.fraImport.Text = "Import"
        '
        'cmdSave
        '
        Me.cmdSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdSave.Location = New System.Drawing.Point(322, 333)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 43
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(403, 333)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 42
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmQualifying
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(493, 369)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.fraImport)
        Me.Controls.Add(Me.fraOptions)
        Me.Controls.Add(Me.fraLamps)
        Me.Controls.Add(Me.fraSplits)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmQualifying"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Qualifying Mode"
        Me.fraOptions.ResumeLayout(False)
        Me.fraOptions.PerformLayout()
        Me.fraLamps.ResumeLayout(False)
        Me.fraSplits.ResumeLayout(False)
        Me.fraSplits.PerformLayout()
        Me.fraImport.ResumeLayout(False)
        Me.fraImport.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
