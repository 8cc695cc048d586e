' Stand-in for the licensing library's namespace com.softwarekey.Client.Licensing: the error and customer
' objects the licence classes hand out, and the types vsConfig's LicenseConfiguration.vb builds (encryption
' key, licence aliases, system identifier algorithms). They only take their arguments: nothing here reads or
' writes an alias or identifies the computer, since the licence classes refuse every licence.
Namespace com.softwarekey.Client.Licensing

    ''' <summary>The last error of a licence.</summary>
    Public Class LicenseError
        ''' <summary>The number this stand-in gives every refusal.</summary>
        Public Const NotAvailable As Integer = -1

        Public ReadOnly Property ErrorNumber As Integer
        Public ReadOnly Property ErrorString As String
        Public ReadOnly Property ExtendedErrorNumber As Integer

        Public Sub New(ByVal number As Integer, ByVal text As String)
            ErrorNumber = number
            ErrorString = text
        End Sub

        Public Overrides Function ToString() As String
            Return "(" & ErrorNumber & ") " & ErrorString
        End Function
    End Class

    ''' <summary>The licensee; empty, since no licence loads.</summary>
    Public Class Customer
        Public ReadOnly Property FirstName As String = ""
        Public ReadOnly Property LastName As String = ""
    End Class

    Public Class AuthorEncryptionKey
        Public Sub New(ByVal key As String, ByVal envelope As String, ByVal isUserLevel As Boolean)
        End Sub
    End Class

    Public MustInherit Class LicenseAlias
    End Class

    Public Class LicenseFileSystemAlias
        Inherits LicenseAlias
        Public Sub New(ByVal filePath As String, ByVal key As AuthorEncryptionKey, ByVal isHidden As Boolean)
        End Sub
    End Class

    Public Class LicenseWindowsRegistryAlias
        Inherits LicenseAlias
        Public Sub New(ByVal keyPath As String, ByVal key As AuthorEncryptionKey, ByVal isHidden As Boolean, ByVal hive As RegistryHive, ByVal valueName As String)
        End Sub
    End Class

    Public Enum HardDiskVolumeSerialFilterType
        FixedDrive
    End Enum

    <Flags()>
    Public Enum ProcessorIdentifierAlgorithmTypes
        BrandString = 1
        ProcessorSerialNumber = 2
        VendorFrequency = 4
    End Enum

    Public MustInherit Class SystemIdentifierAlgorithm
    End Class

    Public Class NicIdentifierAlgorithm
        Inherits SystemIdentifierAlgorithm
    End Class

    Public Class ComputerNameIdentifierAlgorithm
        Inherits SystemIdentifierAlgorithm
    End Class

    Public Class HardDiskVolumeSerialIdentifierAlgorithm
        Inherits SystemIdentifierAlgorithm
        Public Sub New(ByVal filter As HardDiskVolumeSerialFilterType)
        End Sub
    End Class

    Public Class BiosUuidIdentifierAlgorithm
        Inherits SystemIdentifierAlgorithm
    End Class

    Public Class ProcessorIdentifierAlgorithm
        Inherits SystemIdentifierAlgorithm
        Public Sub New(ByVal types As ProcessorIdentifierAlgorithmTypes)
        End Sub
    End Class

    Public Class LicenseIDIdentifierAlgorithm
        Inherits SystemIdentifierAlgorithm
    End Class
End Namespace
