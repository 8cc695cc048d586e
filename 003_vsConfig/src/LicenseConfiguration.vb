Imports System.IO
Imports System.Reflection
Imports com.softwarekey.Client.Licensing
Imports com.softwarekey.Client.Utils
Imports Microsoft.Win32

Friend NotInheritable Class LicenseConfiguration
#Region "Required Partial Methods"

    ''' <summary>
    ''' Required. This Partial property should return a <see cref="AuthorEncryptionKey"/> object 
    ''' initialized with the value found on the <b>Details &gt; Encryption Key</b> page of the 
    ''' product record in the SoftwareKey Developer Portal under <b>Developer &gt; Manage Products</b>.
    ''' !!!NOTE!!! This is NOT the algorithm key found for the product as it can be accessed
    ''' through the SDK!
    ''' </summary>
    Friend Shared ReadOnly Property EncryptionKey() As AuthorEncryptionKey
        Get
            Return New AuthorEncryptionKey _
            ( _
                "YOUR_ENVELOPE_KEY", _
                "YOUR_ENVELOPE", _
                False _
            )
        End Get
    End Property

    Friend Shared ReadOnly Property ManualActionIV() As String
        Get
            Return "YOUR_MANUAL_ACTION_IV"
        End Get
    End Property

    Friend Shared ReadOnly Property ManualActionKey() As String
        Get
            Return "YOUR_MANUAL_ACTION_KEY"
        End Get
    End Property

    ''' <summary>
    ''' Required. This Partial property should return an integer initialized with the value found 
    ''' on the RegKey2Seed constant in the <b>Quick Start Wizard</b> LicensingConfiguration.vb
    ''' file that was generated for the Pro product record.
    ''' </summary>
    Friend Shared ReadOnly Property RegKey2Seed() As Integer
        Get
            Return 123
        End Get
    End Property

    ''' <summary>
    ''' Required. This Partial property should return an integer initialized with the value found 
    ''' on the TriggerCodeSeed constant in the <b>Quick Start Wizard</b> LicensingConfiguration.vb
    ''' file that was generated for the Pro product record.
    ''' </summary>
    Friend Shared ReadOnly Property TriggerCodeSeed() As Integer
        Get
            Return 400
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Gets the path that contains the currently executing assembly.
    ''' </summary>
    Friend Shared ReadOnly Property ApplicationDirectory() As String
        Get
            ' This is the folder of the assembly containing this class, which is not necessarily
            ' the folder of the process's entry program.
            Return Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location)
        End Get
    End Property

#Region "Required Optional Methods"

    ''' <summary>
    ''' Required. This Partial property should return an integer initialized with the value found 
    ''' on the <b>Admin &gt; Product Record</b> summary page in the SoftwareKey Developer Portal
    ''' for the Pro product record and is of the form SSSSS-xx where the part after the hyphen is
    ''' the SKU number.
    ''' </summary>
    Friend Shared ReadOnly Property ThisProductID() As Integer
        Get
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Required. This Partial property should return the version number found on the Assembly 
    ''' Information for the Pro assembly.
    ''' </summary>
    Friend Shared ReadOnly Property ThisProductVersion() As String
        Get
            ' The version is read from this assembly's file version on every call, so changing
            ' that attribute changes the version the licensing system sees.
            Return IOHelper.GetAssemblyFileVersion(Assembly.GetExecutingAssembly())
        End Get
    End Property

#End Region

#Region "Optional Partial Methods"

    ''' <summary>
    ''' Gets the list of license alias that the code will check.  The first one found will be used 
    ''' to determine the product information.
    ''' </summary>
    Friend Shared ReadOnly Property Aliases() As List(Of LicenseAlias)
        Get
            ' Order matters because the first alias found supplies the product information. Each
            ' read builds a new list and new key objects. The directory and "\License" are joined
            ' by concatenation before Path.Combine, giving e.g. C:\Tool\License\LicenseAlias1.lfx.
            Dim tmp As LicenseAlias() = {New LicenseFileSystemAlias _
            ( _
                Path.Combine( _
                    LicenseConfiguration.ApplicationDirectory & "\License", _
                    "LicenseAlias1.lfx" _
                    ), _
                LicenseConfiguration.EncryptionKey, _
                True _
            ), New LicenseFileSystemAlias _
            ( _
                Path.Combine( _
                LicenseConfiguration.ApplicationDirectory & "\License", _
                "LicenseAlias2.lfx" _
                ), _
                LicenseConfiguration.EncryptionKey, _
                True _
            )}

            Dim aliasList As New List(Of LicenseAlias)(tmp)

            ' Registry aliases live under HKEY_CURRENT_USER, so each Windows user has separate
            ' copies.
            aliasList.Add(New LicenseWindowsRegistryAlias("Software\VB and VBA Program Settings\Power to Win 9.0\License", LicenseConfiguration.EncryptionKey, True, RegistryHive.CurrentUser, "LicenseAlias3"))
            aliasList.Add(New LicenseWindowsRegistryAlias("Software\VB and VBA Program Settings\Power to Win 9.0\License", LicenseConfiguration.EncryptionKey, True, RegistryHive.CurrentUser, "LicenseAlias4"))

            aliasList.Add(New LicenseWindowsRegistryAlias("Software\PLUSManaged\Network", LicenseConfiguration.EncryptionKey, True, RegistryHive.CurrentUser, "dw_cleanitems"))

            aliasList.Add(New LicenseWindowsRegistryAlias("Software\PLUSManaged\Network", LicenseConfiguration.EncryptionKey, True, RegistryHive.CurrentUser, "dw_dirtyitems"))


            aliasList.Add(New LicenseWindowsRegistryAlias("Software\PLUSManaged\Network", LicenseConfiguration.EncryptionKey, True, RegistryHive.CurrentUser, ""))


            Return aliasList
        End Get
    End Property

    ''' <summary>
    ''' Gets or sets the alias path used to store the license file.
    ''' </summary>
    Friend Shared Property LicenseFilePath() As String
        Get
            ' An empty or Nothing backing field falls back to the application directory, e.g.
            ' C:\Tool\LicenseFile.lfx.
            If _LicenseFilePath Is Nothing OrElse _LicenseFilePath = "" Then
                Return Path.Combine(ApplicationDirectory, "LicenseFile.lfx")
            Else
                Return _LicenseFilePath
            End If
        End Get
        Set(ByVal value As String)
            ' The setter takes a directory and appends the file name, so reading the property back
            ' returns a full file path rather than the value that was set. Setting "" stores the
            ' bare relative name "LicenseFile.lfx", which is not empty, so the default below is no
            ' longer used.
            _LicenseFilePath = Path.Combine(value, "LicenseFile.lfx")
        End Set
    End Property
    ''' <summary>
    ''' Assigning this field directly skips the setter, so the value is used as the whole file path
    ''' with no file name appended.
    ''' </summary>
    Friend Shared _LicenseFilePath As String = ""

    ''' <summary>
    ''' Gets the path to the manual action session state file.
    ''' </summary>
    Friend Shared ReadOnly Property ManualActionSessionStateFilePath() As String
        Get
            ' The file name is the assembly name without its extension plus "ManualAction.xml",
            ' with no separator, e.g. Tool.exe gives %LOCALAPPDATA%\ToolManualAction.xml. The
            ' location is per user.
            Return Path.Combine( _
                Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), _
                Path.GetFileNameWithoutExtension(Assembly.GetExecutingAssembly().Location) & "ManualAction.xml" _
            )
        End Get
    End Property

    Private Const PATH_REGISTRY_LOCATION As String = "Software\VB and VBA Program Settings\Power to Win 9.0\NetworkFloatingSemaphore"
    Friend Shared Property PathRegistryValue() As String
        Get
            Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey(PATH_REGISTRY_LOCATION)

            ' GetValue returns Nothing when LicensePath is absent, and CStr passes Nothing
            ' through.
            Return CStr(key.GetValue("LicensePath"))
        End Get
        Set(ByVal value As String)
            ' The key is opened writable so SetValue can succeed. CreateSubKey is used only when
            ' the key does not exist yet.
            Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey(PATH_REGISTRY_LOCATION, True)

            If key Is Nothing Then
                key = Registry.CurrentUser.CreateSubKey(PATH_REGISTRY_LOCATION)
            End If

            key.SetValue("LicensePath", value)
        End Set
    End Property

    'Registry expects string to be shorter than 39 characters
    Friend Shared ReadOnly Property NetworkSemaphorePrefix As String
        Get
            Return "sema"
        End Get
    End Property

#End Region


    ''' <summary>
    ''' This Extended Partial property returns the number of days a Fresh Evaluation 
    ''' grant is valid.
    ''' </summary>
    Friend Shared ReadOnly Property FreshEvaluationDuration() As Integer
        Get
            Return 10
        End Get
    End Property

    ''' <summary>
    ''' This Extended Partial Boolean property causes the system to attempt a Refresh 
    ''' License validation on all licenses and fail the refresh wizard if they fail to 
    ''' refresh when this property is set to True
    ''' </summary>
    Friend Shared ReadOnly Property RefreshLicenseAlwaysRequired() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' This Extended Partial property defines the number of days since the last 
    ''' successful license refresh where the system will make an attempt a refresh 
    ''' of licenses that fail to refresh because of a connection error. If this 
    ''' value is set to 0, the application will never attempt a time-based refresh.
    ''' </summary>
    Friend Shared ReadOnly Property RefreshLicenseAttemptFrequency() As Integer
        Get
            ' With 7 here and 30 below, refresh is attempted from day 7 after the last successful
            ' refresh, and connection failures are tolerated until day 30.
            Return 7
        End Get
    End Property

    ''' <summary>
    ''' This read-only Extended Partial Boolean property returns whether or not a License 
    ''' Refresh is either required one or more times everytime on startup OR required one
    ''' of more times every X days where RefreshLicenseRequireFrequency is the setting 
    ''' that determines the X days value.
    ''' </summary>
    Friend Shared ReadOnly Property RefreshLicenseEnabled() As Boolean
        Get
            ' Short-circuit evaluation with the current values: False OrElse (7 <> 0) gives True,
            ' so RefreshLicenseRequireFrequency is not read. Refresh is disabled only when all
            ' three settings are False or 0.
            Return _
                RefreshLicenseAlwaysRequired OrElse _
                RefreshLicenseAttemptFrequency <> 0 OrElse _
                RefreshLicenseRequireFrequency <> 0
        End Get
    End Property

    ''' <summary>
    ''' This Extended Partial property defines the number of days since the last 
    ''' successful license refresh where the system will require that the license
    ''' refresh happen as part of the application life cycle. If this value is 
    ''' set to 0, the application will never require that the product be refreshed 
    ''' to continue to function.
    ''' </summary>
    Friend Shared ReadOnly Property RefreshLicenseRequireFrequency() As Integer
        Get
            ' Keep this larger than RefreshLicenseAttemptFrequency, or no tolerant attempt window
            ' remains before refresh becomes required.
            Return 30
        End Get
    End Property

    ''' <summary>
    ''' This Extended Partial property defines the threshold in seconds used to enforce 
    ''' SoftwareKey Runtime (Clock) Controls. If the actual elapsed time exceeds the 
    ''' expected elapsed time (based on the last known time saved on the security point 
    ''' during the execution path) by more than this threshold, the Runtime Terminated 
    ''' flag from the FLA evaluation would be set to True.
    ''' </summary>
    Friend Shared ReadOnly Property RuntimeBackdateThresholdSeconds() As Integer
        Get
            ' 300 seconds is 5 minutes of allowed clock drift.
            Return 300
        End Get
    End Property

    ''' <summary>
    ''' This Extended Partial property returns the list of System Identifiers that 
    ''' represent all of the possible System Identifiers available for this product.
    ''' </summary>
    Friend Shared ReadOnly Property SystemIdentifierAlgorithms() As List(Of SystemIdentifierAlgorithm)
        Get
            ' Adding, removing or reordering an entry in either list changes which machine traits
            ' a license is bound to. Non-NT platforms get only three of the five traits.
            If Environment.OSVersion.Platform = PlatformID.Win32NT Then
                Dim tmp As SystemIdentifierAlgorithm() _
                    = { _
                        New NicIdentifierAlgorithm, _
                        New ComputerNameIdentifierAlgorithm, _
                        New HardDiskVolumeSerialIdentifierAlgorithm(HardDiskVolumeSerialFilterType.FixedDrive), _
                        New BiosUuidIdentifierAlgorithm, _
                        New ProcessorIdentifierAlgorithm(ProcessorIdentifierAlgorithmTypes.BrandString Or ProcessorIdentifierAlgorithmTypes.ProcessorSerialNumber Or ProcessorIdentifierAlgorithmTypes.VendorFrequency) _
                    }

                Return New List(Of SystemIdentifierAlgorithm)(tmp)
            Else
                Dim tmp As SystemIdentifierAlgorithm() _
                    = { _
                        New NicIdentifierAlgorithm, _
                        New HardDiskVolumeSerialIdentifierAlgorithm(HardDiskVolumeSerialFilterType.FixedDrive), _
                        New ComputerNameIdentifierAlgorithm _
                    }

                Return New List(Of SystemIdentifierAlgorithm)(tmp)
            End If
        End Get
    End Property

#Region "General License Partial Enums"

    ''' <summary>
    ''' This Extended Partial property defines the number of days before an evaluation
    ''' grant expires that a user is warned about the impending expiration.
    ''' </summary>
    Friend Shared ReadOnly Property TimeLimitedWarningDays() As Integer
        Get
            ' With the 10-day FreshEvaluationDuration, warnings start when 5 days remain, which is
            ' halfway through the evaluation.
            Return 5
        End Get
    End Property

#End Region

#Region "Downloadable License Partial Enums"
    Friend Shared ReadOnly Property DownloadableLicenseOverwriteWithNewerAllowed As Boolean
        Get
            Return True
        End Get
    End Property
    Friend Shared ReadOnly Property DownloadableLicenseOverwriteWithOlderAllowed As Boolean
        Get
            Return True
        End Get
    End Property
    Friend Shared ReadOnly Property DownloadableLicenseOverwriteWithNewerRequiresActivation As Boolean
        Get
            Return False
        End Get
    End Property
    ''' <summary>
    ''' Replacing a license with an older one is allowed but requires activation, whereas a newer
    ''' one is accepted without activation.
    ''' </summary>
    Friend Shared ReadOnly Property DownloadableLicenseOverwriteWithOlderRequiresActivation As Boolean
        Get
            Return True
        End Get
    End Property
#End Region

#Region "Volume License Partial Enums"
    Friend Shared ReadOnly Property VolumeLicenseFilePath As String
        Get
            Return Path.Combine(ApplicationDirectory, "VolumeLicenseFile.lfx")
        End Get
    End Property
    Friend Shared ReadOnly Property VolumeSystemIdentifierAlgorithms As List(Of SystemIdentifierAlgorithm)
        Get
            ' Unlike SystemIdentifierAlgorithms, this list has no machine-trait algorithms.
            Dim tmp As SystemIdentifierAlgorithm() _
                = { _
                    New LicenseIDIdentifierAlgorithm _
                }

            Return New List(Of SystemIdentifierAlgorithm)(tmp)
        End Get
    End Property
#End Region

End Class
