''' <summary>
''' Loads the license at startup and, when the read-only license file cannot be loaded, falls back
''' to a self-signed evaluation license. It then validates whichever license is current and warns
''' about upcoming expiry. ReloadLicense must run before RefreshLicenseStatus, because the latter
''' uses m_CurrentLicense, which ReloadLicense sets on both paths. The shared fields record which
''' license is active, whether it is an evaluation, and the last validation result.
''' </summary>
Module Softwarekey
	''' <summary>
	''' Refers to either m_License or m_EvaluationLicense, and stays Nothing until ReloadLicense
	''' runs.
	''' </summary>
	Public m_CurrentLicense As SampleLicense
	Public m_License As New ReadOnlyLicense
	Public m_EvaluationLicense As New SelfSignedLicense
	Public m_IsLicenseValid As Boolean = False
	Public m_IsEvaluation As Boolean = False
	Public Const REQUIRED_MATCH_COUNT As Integer = 5
	Public Sub ReloadLicense() 'loads license info from file
		Dim server As String
		server = "C:\Power to Win 9.0\License"
		'SET UP THE SHARED DIRECTORIES IF IT DOES NOT ALREADY EXIST
		If (DirExists(server) = False) Then
			MkDir((server))
		End If

		' Both license objects read the same path. Failures while loading or creating the
		' evaluation license are not reported here, so the Validate call in RefreshLicenseStatus
		' decides the outcome.
		If (m_License.LoadFile(LicenseConfiguration.LicenseFilePath) = False) Then
			' A new instance is created so that no state from an earlier reload carries over.
			m_EvaluationLicense = New SelfSignedLicense
            m_CurrentLicense = m_EvaluationLicense
            m_IsEvaluation = True
            If m_EvaluationLicense.LoadFile(LicenseConfiguration.LicenseFilePath) = False Then
                'Create a fresh evaluation license
                If m_EvaluationLicense.CreateFreshEvaluation() = False Then
                Else
                    'load new self signed evaluation file
                    If m_EvaluationLicense.LoadFile(LicenseConfiguration.LicenseFilePath) = False Then
                    End If
                End If
            End If
        Else
            'The local license is valid
            m_CurrentLicense = m_License
            m_IsEvaluation = False
            Dim CurrentDate As Date = Date.UtcNow
            Dim ValDays As System.TimeSpan = CurrentDate.Subtract(m_License.SignatureDate)
            ' The value is rounded to two decimals, so a signature 60 hours old shows as 2.50.
            Dim ValidationDays As String = ">Days since last validation: " & Format(ValDays.TotalDays, "0.00")
            frmMDIForm.lstMessages.Items.Add(ValidationDays)
            frmMDIForm.lstMessages.TopIndex = frmMDIForm.lstMessages.Items.Count - 1
        End If

        RefreshLicenseStatus()
    End Sub
    Public Sub RefreshLicenseStatus()
        Dim daysleft As TimeSpan
        Dim strStatus As System.Text.StringBuilder = New System.Text.StringBuilder()

		' If the license is still invalid after the activation dialog, or the user declines, End
		' terminates the whole program.
		m_IsLicenseValid = m_CurrentLicense.Validate()
		If m_IsLicenseValid = False Then 'THIS SAYS WE HAVE TO RENEW
			If MsgBox("WARNING : License has expired or is invalid. Do you want to activate a new license?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "License expired") = MsgBoxResult.Yes Then
				LicenseStatus.ShowDialog()
				m_IsLicenseValid = m_CurrentLicense.Validate()
				If m_IsLicenseValid = False Then
					End
				End If
			Else
				End
			End If
		End If

		' The count starts from today's local date, so with an end date 10 days away and a warning
		' threshold of 14, the alert appears.
		daysleft = m_CurrentLicense.EffectiveEndDate - Date.Now.Date
		If daysleft.TotalDays < LicenseConfiguration.TimeLimitedWarningDays Then
			' The stored flag suppresses the alert and defaults to False when no setting exists
			' yet.
			LicenseDoNotWarn = CBool(GetSetting("Power to Win 9.0", "Install", "Warning", CStr(False)))
			If LicenseDoNotWarn = False Then
				Alert.Caption = "License Expiration"
				If m_CurrentLicense.IsEvaluation = True Then
					Alert.Label = "Your trial expires in " & Math.Round(daysleft.TotalDays, 0).ToString() & " days. Select the Purchase Product menu under Help or visit www.vendor.example to obtain a license."
				Else
					Alert.Label = "Your license expires in " & Math.Round(daysleft.TotalDays, 0).ToString() & " days. Select the Purchase Product menu under Help or visit www.vendor.example to activate a new license."
				End If
				frmAlert.ShowDialog()
				If Alert.DontAsk = True Then
					LicenseDoNotWarn = True
				End If
			End If
			' The flag is written every time, so once DontAsk is ticked, later expiry warnings
			' stay hidden.
			SaveSetting("Power to Win 9.0", "Install", "Warning", CStr(LicenseDoNotWarn))
		End If
	End Sub
	Public Sub PurchaseLicense()
		Dim prodURL As String

		prodURL = "https://secure.softwarekey.com/solo/products/Product.aspx?ProductID=YOUR_PRODUCT_ID&Single=true"
		System.Diagnostics.Process.Start(prodURL)
	End Sub
End Module
