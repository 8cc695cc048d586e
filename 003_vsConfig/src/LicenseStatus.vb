''' <summary>
''' Shows the current license's state in a dialog and lets the user activate, refresh or deactivate
''' it against an online licensing service. On load, a list row shows the evaluation or license ID
''' and the expiry, and a radio-button group picks the action. The activate button checks the typed
''' credentials only for actions that need them, stores the parsed license ID and password in
''' fields, and then calls one action routine. After a successful activation, and after any refresh
''' or confirmed deactivation, the shared license is reloaded and the dialog closes. Failed
''' activations and deactivations report the service's last error, using a lookup that maps extended
''' error numbers to readable text.
''' </summary>
Public Class LicenseStatus

#Region "Locals"
    ''' <summary>
    ''' The single row added to the license list on load; its subitems hold the status and expiry
    ''' columns.
    ''' </summary>
    Private mItem As ListViewItem
    ''' <summary>
    ''' Filled by TryParse in the activate handler and read later by ActivateLicense, so it holds
    ''' the last value that parsed.
    ''' </summary>
    Private licenseId As Integer = 0
    ''' <summary>
    ''' Copied from the password box after validation; ActivateLicense sends it with the license ID.
    ''' </summary>
    Private password As String
    ''' <summary>
    ''' Result of the last online activation attempt.
    ''' </summary>
    Private successful As Boolean = False
#End Region


    ''' <summary>
    ''' Fills the status row from the shared license objects and sets which actions are allowed,
    ''' before the user can interact.
    ''' </summary>
    Private Sub LicenseStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        lblCopyright.Text = "Copyright " & Chr(169) & " 2018 ELVENO Technology Inc. All rights reserved."
        lblUser.Text = m_License.Customer.FirstName & " " & m_License.Customer.LastName

        Me.lvwLicense.Items.Clear()

        ' 1st line is product name notation
        mItem = Me.lvwLicense.Items.Add("")
        mItem.Text = "Power to Win 9.0 - Enterprise Edition"
        mItem.Tag = ""

        RB1.Checked = True

        Dim ndays As String
        ' Subtracting today's date at midnight gives whole days when the end date has no time
        ' part. Math.Round uses banker's rounding, so 10.5 days shows as 10 and 11.5 as 12.
        Dim difference As TimeSpan = m_CurrentLicense.EffectiveEndDate - Date.Now.Date
        ndays = "Expires in " + Math.Round(difference.TotalDays, 0).ToString + " days."

        ' An evaluation has no license to refresh or deactivate, so those two options are
        ' disabled; activation stays available.
        If m_IsEvaluation = True Then
            mItem.SubItems.Add("Evaluation")
            mItem.SubItems.Add(ndays)

            RB3.Enabled = False
            RB4.Enabled = False
        Else
            'License line 2
            'Format license ID
            mItem.SubItems.Add("License ID: " & m_License.LicenseID)
            'Save information
            mItem.SubItems.Add(m_License.EffectiveEndDate.ToString)

            RB3.Enabled = True
            RB4.Enabled = True
        End If

        ' Starts with an empty password on every load so a stale value is never reused.
        Me.passwordTextBox.Text = ""


    End Sub

    ''' <summary>
    ''' Runs the action chosen by the radio buttons. Refresh (RB3) and deactivate (RB4) work on the
    ''' stored license, so they skip the credential checks.
    ''' </summary>
    Private Sub activateButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles activateButton.Click
        If RB4.Checked = False And RB3.Checked = False Then

            If String.IsNullOrEmpty(Me.licenseIDTextBox.Text) = True Then
                MessageBox.Show(Me, "Please enter a valid License ID.", "Activation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.licenseIDTextBox.Focus()
                Exit Sub
            End If

            ' On success TryParse stores the number in the licenseId field, which ActivateLicense
            ' reads later.
            If Int32.TryParse(Me.licenseIDTextBox.Text, licenseId) = False Then
                MessageBox.Show(Me, "The License ID may only contain numbers.", "Activation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.licenseIDTextBox.Focus()
                Exit Sub
            End If

            If Int32.TryParse(Me.licenseIDTextBox.Text, licenseId) = False Then
                MessageBox.Show(Me, "The License ID may only contain numbers.", "Activation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.licenseIDTextBox.Focus()
                Exit Sub
            End If

            If String.IsNullOrEmpty(Me.passwordTextBox.Text) = True Then
                MessageBox.Show(Me, "Please enter your password.", "Activation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.passwordTextBox.Focus()
                Exit Sub
            Else
                password = Me.passwordTextBox.Text
            End If
        End If

        ' The button stays disabled while the chosen action runs and is enabled again afterwards,
        ' so it cannot be clicked again during the call.
        Me.activateButton.Enabled = False
        If Me.RB1.Checked Then
            ActivateLicense()
        ElseIf Me.RB2.Checked Then
        ElseIf Me.RB3.Checked Then
            RefreshLicense()
        ElseIf Me.RB4.Checked Then
            DeactivateLicense()
        End If
        activateButton.Enabled = True
    End Sub

    Private Sub exitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exitButton.Click
        'close
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs after the dialog is visible. If a license ID is already known, it is filled in and the
    ''' cursor goes to the password, so the user only types that.
    ''' </summary>
    Private Sub OnlineActivationForm_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        If m_License.LicenseID > 0 Then
            licenseIDTextBox.Text = m_License.LicenseID.ToString
            passwordTextBox.Focus()
        Else
            licenseIDTextBox.Focus()
        End If

        ' Shows the installation ID so the user can read or copy it.
        Me.txtInstallID.Text = m_License.InstallationID.ToString
    End Sub

#Region "Softwarekey"

    ' --------------------------------------------------------------------------------
    ' ************** Licensing *****************
    ''' <summary>
    ''' Activate license online.
    ''' </summary>
    Public Sub ActivateLicense()
        Dim error_code As String = ""

        ' The installation name is placed on the license object before the call so that the
        ' activation can use it.
        m_License.InstallationName = installationNameTextBox.Text
        successful = m_License.ActivateOnline(licenseId, password)
        If successful Then
            MessageBox.Show(Me, "Activation Successful!", "Activation", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            ' On success the shared license state is reloaded, the suppressed-warning flag is
            ' cleared, and the dialog closes. On failure it stays open so the user can try again.
            ReloadLicense()
            LicenseDoNotWarn = False
            Me.Close()
        Else
            ' The extended error number is turned into text and quoted under the general error
            ' message.
            error_code = """" + GetLastError(m_License.LastError.ExtendedErrorNumber) + """"
            MessageBox.Show(Me, "Activation Failed." & Environment.NewLine & m_License.LastError.ToString & Environment.NewLine & Environment.NewLine & error_code, "Activation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Refresh online license.
    ''' </summary>
    Public Sub RefreshLicense()
        ' Whatever the outcome, the license is then reloaded and the dialog closes.
        If m_License.RefreshLicense() Then
            MessageBox.Show("The license has been refreshed successfully.", "License Refresh", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Else
            MessageBox.Show("The license was not refreshed.  Error: (" & m_License.LastError.ErrorNumber & ")" & m_License.LastError.ErrorString, "License Refresh", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        ReloadLicense()
        LicenseDoNotWarn = False
        Me.Close()
    End Sub

    ' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Deactivate online license.
    ''' </summary>
    Public Sub DeactivateLicense()
        ' Nothing happens unless the user answers Yes. Reload and close also run only for a
        ' non-evaluation license.
        If MsgBox("WARNING : Are you sure you want to deactivate the current license ?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "Deactivate License") = MsgBoxResult.Yes Then
            If m_IsEvaluation = False Then
                If m_License.DeactivateOnline() Then
                    ' do software key deactivate code here
                    m_EvaluationLicense = New SelfSignedLicense
                    ' The local license file is deleted and then replaced by an expired
                    ' evaluation, which becomes the current license, so the program is left
                    ' unlicensed after deactivating.
                    IO.File.Delete(LicenseConfiguration.LicenseFilePath)
                    If m_EvaluationLicense.CreateExpiredEvaluation() Then
                        m_CurrentLicense = m_EvaluationLicense
                        MessageBox.Show("The license has been deactivated successfully.", "License Deactivation", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    Else
                        MessageBox.Show("The license was not deactivated.  Error: (" & m_License.LastError.ErrorNumber & ")" & m_License.LastError.ErrorString, "License Deactivation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If


                Else
                    MessageBox.Show("The license was not deactivated.  Error: (" & m_License.LastError.ErrorNumber & ")" & m_License.LastError.ErrorString, "License Deactivation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

                ' Reached on both success and failure of the online deactivation, so the dialog
                ' always closes after a confirmed attempt.
                ReloadLicense()
                LicenseDoNotWarn = False
                Me.Close()
            End If

        End If
    End Sub

    ' --------------------------------------------------------------------------------
    ''' <summary>
    ''' Disable the credential fields when refreshing or deactivating.
    ''' </summary>
    Private Sub RB4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RB4.CheckedChanged, RB3.CheckedChanged
        ' One handler serves both buttons, so the fields are re-enabled only when neither refresh
        ' nor deactivate is selected.
        If RB4.Checked = True Or RB3.Checked = True Then
            Me.licenseIDTextBox.Enabled = False
            Me.passwordTextBox.Enabled = False
            Me.installationNameTextBox.Enabled = False
        Else
            Me.licenseIDTextBox.Enabled = True
            Me.passwordTextBox.Enabled = True
            Me.installationNameTextBox.Enabled = True
        End If
    End Sub

#End Region

    Private Sub LicenseStatus_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = CShort(e.KeyCode) ' Returns the KeyCode 
        Dim Shift As Short = e.KeyData \ 65536 ' Check if Shift key pressed 

        ' Only Escape does anything; it runs the exit button's click and closes the dialog. The
        ' other listed keys are matched and ignored.
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Left
            Case System.Windows.Forms.Keys.Right
            Case System.Windows.Forms.Keys.Up
            Case System.Windows.Forms.Keys.Down
            Case System.Windows.Forms.Keys.Tab
            Case System.Windows.Forms.Keys.Enter
            Case System.Windows.Forms.Keys.Escape
                exitButton.PerformClick()

        End Select
    End Sub

    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        ' The form's window handle is converted to a 32-bit integer for the help call.
        Dim hwnd As Int32 = Me.Handle.ToInt32
        HtmlHelp(hwnd, HelpFileName, 15, 5400)

    End Sub

    Private Sub lblStore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStore.Click
        PurchaseLicense()
    End Sub

    ''' <summary>
    ''' Maps an extended error number from the licensing service to a short description. The string
    ''' argument is converted to a number for comparison with the numeric cases. Codes 5000 to 5031
    ''' have text; any other value is returned unchanged, so "4999" returns "4999".
    ''' </summary>
    Public Function GetLastError(ByVal r As String) As String
        Dim error_code As String = ""
        Select Case r
            Case 5000
                error_code = "Invalid Encryption KEY ID"
            Case 5001
                error_code = "Encryption required"
            Case 5002
                error_code = "Signature required"
            Case 5003
                error_code = "Decryption failure"
            Case 5004
                error_code = "Verification of signature failed"
            Case 5005
                error_code = "Invalid parameters"
            Case 5006
                error_code = "Security Check failure"
            Case 5007
                error_code = "Invalid Computer ID"
            Case 5008
                error_code = "Invalid Activation Data"
            Case 5009
                error_code = "Unregistered Customer"
            Case 5010
                error_code = "Invalid Product ID"
            Case 5011
                error_code = "Invalid Product Option"
            Case 5012
                error_code = "Invalid Product Version"
            Case 5013
                error_code = "No Remaining Activations"
            Case 5014
                error_code = "Invalid Product Type"
            Case 5015
                error_code = "Invalid Installation ID"
            Case 5016
                error_code = "Deactivate Installation"
            Case 5017
                error_code = "Invalid License Status"
            Case 5018
                error_code = "No remaining deactivations"
            Case 5019
                error_code = "License ID has expired"
            Case 5020
                error_code = "Internal authentication failed"
            Case 5021
                error_code = "Invalid IP address detected"
            Case 5022
                error_code = "Invalid System Time"
            Case 5023
                error_code = "Protection PLUS Access Not Enabled"
            Case 5024
                error_code = "Invalid XML document"
            Case 5025
                error_code = "Plug-in failed"
            Case 5026
                error_code = "Plug-in processing failed"
            Case 5027
                ' 5027  ERR_CS_SESSION_INVALID
                error_code = "Invalid Network Session"
            Case 5028
                ' 5028  ERR_CS_NO_SEATS_REMAINING
                error_code = "No Network Seats Remaining"
            Case 5029
                error_code = "Invalid Trigger Code Data"
            Case 5030
                error_code = "Protection PLUS evaluation expired"
            Case 5031
                error_code = "SOLO Server evaluation expired"
            Case Else
                error_code = r.ToString
        End Select
        Return error_code
    End Function

End Class
