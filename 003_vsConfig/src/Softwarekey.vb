' Loads the product license and checks it at startup. ReloadLicense tries the full license file
' first; if that fails, it reads the same path as a self-signed evaluation, creating a fresh
' evaluation when none loads. It then calls RefreshLicenseStatus. The module fields
' m_CurrentLicense, m_IsEvaluation and m_IsLicenseValid carry state between the two calls.
' RefreshLicenseStatus reads m_CurrentLicense, so ReloadLicense must run first.
Imports vsConfig.LicenseConfiguration
Imports System
Imports GenLic
Imports System.Text
Imports System.Web.Services.Protocols
Imports System.IO
Imports vsConfig.modConfig
Imports vsConfig.modGlobals

Module Softwarekey
    ''' <summary>
    ''' Refers to m_License or m_EvaluationLicense after ReloadLicense, and is Nothing before it.
    ''' </summary>
    Public m_CurrentLicense As SampleLicense   'Masterlicense
    Public m_License As New ReadOnlyLicense
    Public m_EvaluationLicense As New SelfSignedLicense
    Public Const REQUIRED_MATCH_COUNT As Integer = 5
    Public m_IsLicenseValid As Boolean = False
    Public m_IsEvaluation As Boolean = False


    Public Sub ReloadLicense()

        ' Make sure the license directory exists
        Dim path As String = "C:\Power to Win 9.0\License"

        If (Not DirExists(path)) Then
            MkDir(path)
        End If

        ' Evaluation mode is set before the evaluation file is tried, so m_IsEvaluation stays True
        ' even when no evaluation loads.
        If (Not m_License.LoadFile(LicenseConfiguration.LicenseFilePath)) Then
            ' A new instance drops anything left from an earlier reload.
            m_EvaluationLicense = New SelfSignedLicense
            m_CurrentLicense = m_EvaluationLicense
            m_IsEvaluation = True

            ' When both load attempts fail, the unloaded evaluation object remains the current
            ' license, and Validate decides its fate.
            If (Not m_EvaluationLicense.LoadFile(LicenseConfiguration.LicenseFilePath)) Then

                ' Create an fresh new evaluation
                If (Not m_EvaluationLicense.CreateFreshEvaluation()) Then
                    ' ok, the file probably is not readable or is tampered
                    ' we won't do anything
                Else
                    ' a new evaluation has been created, reload it
                    If (Not m_EvaluationLicense.LoadFile(LicenseConfiguration.LicenseFilePath)) Then
                        ' an error occurred here, not sure what to do
                    End If
                End If

            End If

        Else
            m_CurrentLicense = m_License
            m_IsEvaluation = False

            ' This is the UTC time elapsed since the signature; for example, a license signed 2.5
            ' days ago logs "2.50".
            Dim ts As System.TimeSpan = System.DateTime.UtcNow.Subtract(m_License.SignatureDate)

            Dim t As String
            t = ">Days since last validation: " + Format$(ts.TotalDays, "0.00")
            frmMDIForm.lstMessages.Items.Add(t)
            ' Scrolls the list so the newest message is visible.
            frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
        End If

        RefreshLicenseStatus()
    End Sub

    Public Sub RefreshLicenseStatus()

        Dim output As New StringBuilder

        ' An invalid result ends the program unless the activation dialog leaves the same current
        ' license object valid.
        m_IsLicenseValid = m_CurrentLicense.Validate()

        If m_IsLicenseValid = False Then
            If MsgBox("WARNING : License has expired or is invalid. Do you want to activate a new license?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "License expired") = MsgBoxResult.Yes Then
                LicenseStatus.ShowDialog()
                ' recheck on license status
                m_IsLicenseValid = m_CurrentLicense.Validate()

                ' license has been updated but was still not valid, quit
                If m_IsLicenseValid = False Then
                    End

                End If
            Else
                End
            End If
        End If

        ' days left on evaluation
        Dim ts As System.TimeSpan = m_CurrentLicense.EffectiveEndDate - System.DateTime.Now.Date

        ' The gap is measured from today's local midnight; for example, an end date 10 days ahead
        ' gives 10, which warns if it is below TimeLimitedWarningDays.
        If (ts.TotalDays < LicenseConfiguration.TimeLimitedWarningDays) Then

            ' Has the user selected not to see this warning
            LicenseDoNotWarn = GetSetting("Power to Win 9.0", "Install", "Warning", False)

            ' The stored choice defaults to False, so the warning shows until the user ticks
            ' "don't ask".
            If (LicenseDoNotWarn = False) Then

                Alert.Caption = "License Expiration"
                If m_CurrentLicense.IsEvaluation Then
                    Alert.Label = "Your trial expires in " & System.Math.Round(ts.TotalDays, 0).ToString() & " days. Select the Purchase Product menu under Help or visit www.vendor.example to obtain a license."
                Else
                    Alert.Label = "Your license expires in " & System.Math.Round(ts.TotalDays, 0).ToString() & " days. Select the Purchase Product menu under Help or visit www.vendor.example to activate a new license."
                End If

                frmAlert.ShowDialog()

                If (Alert.DontAsk) Then
                    LicenseDoNotWarn = True
                End If

            End If

            ' The choice is written back on every check inside the warning window, even when it
            ' has not changed.
            SaveSetting("Power to Win 9.0", "Install", "Warning", LicenseDoNotWarn)

        End If

        If (m_IsEvaluation) Then
            ' Math.Round uses banker's rounding here, so 2.5 days displays as 2.
            frmMDIForm.stbFiles.Items(0).Text = "Your trial expires in " & System.Math.Round(ts.TotalDays, 0).ToString() & " days."
        End If

    End Sub

    Public Sub PurchaseLicense()
        ' Opens the purchase page through the shell's default handler.
        System.Diagnostics.Process.Start("https://secure.softwarekey.com/solo/products/Product.aspx?ProductID=PRODUCT_ID&Single=true")


    End Sub
End Module
