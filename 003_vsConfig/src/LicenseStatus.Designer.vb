<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LicenseStatus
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LicenseStatus))
        Me.exitButton = New System.Windows.Forms.Button()
        Me.activateButton = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.lvwLicense = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.RB1 = New System.Windows.Forms.RadioButton()
        Me.RB2 = New System.Windows.Forms.RadioButton()
        Me.RB3 = New System.Windows.Forms.RadioButton()
        Me.RB4 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RB5 = New System.Windows.Forms.RadioButton()
        Me.RB6 = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.licenseIDLabel = New System.Windows.Forms.Label()
        Me.licenseIDTextBox = New System.Windows.Forms.TextBox()
        Me.passwordLabel = New System.Windows.Forms.Label()
        Me.passwordTextBox = New System.Windows.Forms.MaskedTextBox()
        Me.installationNameLabel = New System.Windows.Forms.Label()
        Me.installationNameTextBox = New System.Windows.Forms.TextBox()
        Me.lblInstallID = New System.Windows.Forms.Label()
        Me.txtInstallID = New System.Windows.Forms.TextBox()
        Me.credentialsGroupBox = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdHelp = New System.Windows.Forms.Button()
        Me.groupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblStore = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.instructionsLabel = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.credentialsGroupBox.SuspendLayout()
        Me.groupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'exitButton
        '
        Me.exitButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.exitButton.Location = New System.Drawing.Point(471, 491)
        Me.exitButton.Name = "exitButton"
        Me.exitButton.Size = New System.Drawing.Size(75, 23)
        Me.exitButton.TabIndex = 31
        Me.exitButton.Text = "&Cancel"
        Me.exitButton.UseVisualStyleBackColor = True
        '
        'activateButton
        '
        Me.activateButton.Location = New System.Drawing.Point(471, 462)
        Me.activateButton.Name = "activateButton"
        Me.activateButton.Size = New System.Drawing.Size(75, 23)
        Me.activateButton.TabIndex = 32
        Me.activateButton.Text = "&Next"
        Me.activateButton.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.ELVENO_150x34
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(166, 29)
        Me.PictureBox1.TabIndex = 21
        Me.PictureBox1.TabStop = False
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.SystemColors.Window
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("Verdana", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.Location = New System.Drawing.Point(12, 44)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(209, 20)
        Me.lblTitle.TabIndex = 22
        Me.lblTitle.Text = "Power to Win"
        '
        'lblCopyright
        '
        Me.lblCopyright.BackColor = System.Drawing.SystemColors.Window
        Me.lblCopyright.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCopyright.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyright.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCopyright.Location = New System.Drawing.Point(12, 74)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCopyright.Size = New System.Drawing.Size(343, 17)
        Me.lblCopyright.TabIndex = 23
        Me.lblCopyright.Text = "Copyright"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label1.Location = New System.Drawing.Point(355, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Licensed to:"
        '
        'lblUser
        '
        Me.lblUser.BackColor = System.Drawing.SystemColors.Window
        Me.lblUser.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUser.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUser.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUser.Location = New System.Drawing.Point(355, 40)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUser.Size = New System.Drawing.Size(191, 17)
        Me.lblUser.TabIndex = 25
        Me.lblUser.Text = "User"
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Product"
        Me.ColumnHeader1.Width = 220
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Status"
        Me.ColumnHeader6.Width = 160
        '
        'lvwLicense
        '
        Me.lvwLicense.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader6, Me.ColumnHeader2})
        Me.lvwLicense.Location = New System.Drawing.Point(15, 99)
        Me.lvwLicense.MultiSelect = False
        Me.lvwLicense.Name = "lvwLicense"
        Me.lvwLicense.Size = New System.Drawing.Size(534, 80)
        Me.lvwLicense.TabIndex = 26
        Me.lvwLicense.UseCompatibleStateImageBehavior = False
        Me.lvwLicense.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Expires"
        Me.ColumnHeader2.Width = 140
        '
        'RB1
        '
        Me.RB1.AutoSize = True
        Me.RB1.Checked = True
        Me.RB1.Location = New System.Drawing.Point(9, 19)
        Me.RB1.Name = "RB1"
        Me.RB1.Size = New System.Drawing.Size(161, 17)
        Me.RB1.TabIndex = 0
        Me.RB1.TabStop = True
        Me.RB1.Text = "Activate a license or renewal"
        Me.RB1.UseVisualStyleBackColor = True
        '
        'RB2
        '
        Me.RB2.AutoSize = True
        Me.RB2.Enabled = False
        Me.RB2.Location = New System.Drawing.Point(9, 42)
        Me.RB2.Name = "RB2"
        Me.RB2.Size = New System.Drawing.Size(154, 17)
        Me.RB2.TabIndex = 1
        Me.RB2.Text = "Exchange activation codes"
        Me.RB2.UseVisualStyleBackColor = True
        '
        'RB3
        '
        Me.RB3.AutoSize = True
        Me.RB3.Location = New System.Drawing.Point(9, 65)
        Me.RB3.Name = "RB3"
        Me.RB3.Size = New System.Drawing.Size(114, 17)
        Me.RB3.TabIndex = 2
        Me.RB3.Text = "Refresh my license"
        Me.RB3.UseVisualStyleBackColor = True
        '
        'RB4
        '
        Me.RB4.AutoSize = True
        Me.RB4.Location = New System.Drawing.Point(9, 88)
        Me.RB4.Name = "RB4"
        Me.RB4.Size = New System.Drawing.Size(153, 17)
        Me.RB4.TabIndex = 3
        Me.RB4.Text = "Deactivate this workstation"
        Me.RB4.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RB4)
        Me.GroupBox2.Controls.Add(Me.RB3)
        Me.GroupBox2.Controls.Add(Me.RB2)
        Me.GroupBox2.Controls.Add(Me.RB1)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 185)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(258, 123)
        Me.GroupBox2.TabIndex = 27
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Actions"
        '
        'RB5
        '
        Me.RB5.AutoSize = True
        Me.RB5.Checked = True
        Me.RB5.Location = New System.Drawing.Point(9, 19)
        Me.RB5.Name = "RB5"
        Me.RB5.Size = New System.Drawing.Size(191, 17)
        Me.RB5.TabIndex = 1
        Me.RB5.TabStop = True
        Me.RB5.Text = "This computers internet connection"
        Me.RB5.UseVisualStyleBackColor = True
        '
        'RB6
        '
        Me.RB6.AutoSize = True
        Me.RB6.Enabled = False
        Me.RB6.Location = New System.Drawing.Point(9, 42)
        Me.RB6.Name = "RB6"
        Me.RB6.Size = New System.Drawing.Size(208, 17)
        Me.RB6.TabIndex = 2
        Me.RB6.Text = "Another computers internet connection"
        Me.RB6.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RB6)
        Me.GroupBox3.Controls.Add(Me.RB5)
        Me.GroupBox3.Location = New System.Drawing.Point(292, 185)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(254, 123)
        Me.GroupBox3.TabIndex = 28
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Using"
        '
        'licenseIDLabel
        '
        Me.licenseIDLabel.AutoSize = True
        Me.licenseIDLabel.Location = New System.Drawing.Point(12, 22)
        Me.licenseIDLabel.Name = "licenseIDLabel"
        Me.licenseIDLabel.Size = New System.Drawing.Size(61, 13)
        Me.licenseIDLabel.TabIndex = 0
        Me.licenseIDLabel.Text = "License ID:"
        '
        'licenseIDTextBox
        '
        Me.licenseIDTextBox.Location = New System.Drawing.Point(116, 19)
        Me.licenseIDTextBox.MaxLength = 10
        Me.licenseIDTextBox.Name = "licenseIDTextBox"
        Me.licenseIDTextBox.Size = New System.Drawing.Size(142, 20)
        Me.licenseIDTextBox.TabIndex = 1
        '
        'passwordLabel
        '
        Me.passwordLabel.AutoSize = True
        Me.passwordLabel.Location = New System.Drawing.Point(12, 48)
        Me.passwordLabel.Name = "passwordLabel"
        Me.passwordLabel.Size = New System.Drawing.Size(56, 13)
        Me.passwordLabel.TabIndex = 2
        Me.passwordLabel.Text = "Password:"
        '
        'passwordTextBox
        '
        Me.passwordTextBox.Location = New System.Drawing.Point(116, 45)
        Me.passwordTextBox.Name = "passwordTextBox"
        Me.passwordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.passwordTextBox.Size = New System.Drawing.Size(142, 20)
        Me.passwordTextBox.TabIndex = 3
        '
        'installationNameLabel
        '
        Me.installationNameLabel.AutoSize = True
        Me.installationNameLabel.Location = New System.Drawing.Point(12, 99)
        Me.installationNameLabel.Name = "installationNameLabel"
        Me.installationNameLabel.Size = New System.Drawing.Size(63, 13)
        Me.installationNameLabel.TabIndex = 4
        Me.installationNameLabel.Text = "Description:"
        '
        'installationNameTextBox
        '
        Me.installationNameTextBox.Location = New System.Drawing.Point(116, 99)
        Me.installationNameTextBox.MaxLength = 50
        Me.installationNameTextBox.Name = "installationNameTextBox"
        Me.installationNameTextBox.Size = New System.Drawing.Size(331, 20)
        Me.installationNameTextBox.TabIndex = 5
        '
        'lblInstallID
        '
        Me.lblInstallID.AutoSize = True
        Me.lblInstallID.Location = New System.Drawing.Point(12, 72)
        Me.lblInstallID.Name = "lblInstallID"
        Me.lblInstallID.Size = New System.Drawing.Size(74, 13)
        Me.lblInstallID.TabIndex = 6
        Me.lblInstallID.Text = "Installation ID:"
        '
        'txtInstallID
        '
        Me.txtInstallID.Enabled = False
        Me.txtInstallID.Location = New System.Drawing.Point(116, 73)
        Me.txtInstallID.MaxLength = 50
        Me.txtInstallID.Name = "txtInstallID"
        Me.txtInstallID.Size = New System.Drawing.Size(389, 20)
        Me.txtInstallID.TabIndex = 7
        '
        'credentialsGroupBox
        '
        Me.credentialsGroupBox.Controls.Add(Me.Label2)
        Me.credentialsGroupBox.Controls.Add(Me.txtInstallID)
        Me.credentialsGroupBox.Controls.Add(Me.lblInstallID)
        Me.credentialsGroupBox.Controls.Add(Me.installationNameTextBox)
        Me.credentialsGroupBox.Controls.Add(Me.installationNameLabel)
        Me.credentialsGroupBox.Controls.Add(Me.passwordTextBox)
        Me.credentialsGroupBox.Controls.Add(Me.passwordLabel)
        Me.credentialsGroupBox.Controls.Add(Me.licenseIDTextBox)
        Me.credentialsGroupBox.Controls.Add(Me.licenseIDLabel)
        Me.credentialsGroupBox.Location = New System.Drawing.Point(15, 314)
        Me.credentialsGroupBox.Name = "credentialsGroupBox"
        Me.credentialsGroupBox.Size = New System.Drawing.Size(531, 131)
        Me.credentialsGroupBox.TabIndex = 29
        Me.credentialsGroupBox.TabStop = False
        Me.credentialsGroupBox.Text = "Details"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(453, 102)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "(Optional)"
        '
        'cmdHelp
        '
        Me.cmdHelp.Location = New System.Drawing.Point(471, 520)
        Me.cmdHelp.Name = "cmdHelp"
        Me.cmdHelp.Size = New System.Drawing.Size(75, 23)
        Me.cmdHelp.TabIndex = 33
        Me.cmdHelp.Text = "&Help"
        Me.cmdHelp.UseVisualStyleBackColor = True
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.lblStore)
        Me.groupBox1.Controls.Add(Me.Label3)
        Me.groupBox1.Controls.Add(Me.instructionsLabel)
        Me.groupBox1.Location = New System.Drawing.Point(15, 453)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(435, 92)
        Me.groupBox1.TabIndex = 35
        Me.groupBox1.TabStop = False
        '
        'lblStore
        '
        Me.lblStore.AutoSize = True
        Me.lblStore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblStore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStore.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblStore.Location = New System.Drawing.Point(225, 69)
        Me.lblStore.Name = "lblStore"
        Me.lblStore.Size = New System.Drawing.Size(37, 13)
        Me.lblStore.TabIndex = 4
        Me.lblStore.Text = "HERE"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(9, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(215, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "To purchase or renew a license please click"
        '
        'instructionsLabel
        '
        Me.instructionsLabel.Location = New System.Drawing.Point(9, 16)
        Me.instructionsLabel.Name = "instructionsLabel"
        Me.instructionsLabel.Size = New System.Drawing.Size(416, 47)
        Me.instructionsLabel.TabIndex = 2
        Me.instructionsLabel.Text = resources.GetString("instructionsLabel.Text")
        '
        'LicenseStatus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(565, 557)
        Me.Controls.Add(Me.groupBox1)
        Me.Controls.Add(Me.cmdHelp)
        Me.Controls.Add(Me.exitButton)
        Me.Controls.Add(Me.activateButton)
        Me.Controls.Add(Me.credentialsGroupBox)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.lvwLicense)
        Me.Controls.Add(Me.lblUser)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "LicenseStatus"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "License Status"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.credentialsGroupBox.ResumeLayout(False)
        Me.credentialsGroupBox.PerformLayout()
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents exitButton As System.Windows.Forms.Button
    Friend WithEvents activateButton As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents lblTitle As System.Windows.Forms.Label
    Public WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvwLicense As System.Windows.Forms.ListView
    Friend WithEvents RB1 As System.Windows.Forms.RadioButton
    Friend WithEvents RB2 As System.Windows.Forms.RadioButton
    Friend WithEvents RB3 As System.Windows.Forms.RadioButton
    Friend WithEvents RB4 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RB5 As System.Windows.Forms.RadioButton
    Friend WithEvents RB6 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents licenseIDLabel As System.Windows.Forms.Label
    Friend WithEvents licenseIDTextBox As System.Windows.Forms.TextBox
    Friend WithEvents passwordLabel As System.Windows.Forms.Label
    Friend WithEvents passwordTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents installationNameLabel As System.Windows.Forms.Label
    Friend WithEvents installationNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents lblInstallID As System.Windows.Forms.Label
    Friend WithEvents txtInstallID As System.Windows.Forms.TextBox
    Friend WithEvents credentialsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdHelp As System.Windows.Forms.Button
    Private WithEvents groupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblStore As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents instructionsLabel As System.Windows.Forms.Label
End Class
