' Stand-in for the licensing library's namespace com.softwarekey.Client.Utils: the one helper vsConfig's
' LicenseConfiguration.vb calls.
Namespace com.softwarekey.Client.Utils

    Public NotInheritable Class IOHelper
        ''' <summary>The file version an assembly states, or "" if it states none.</summary>
        Public Shared Function GetAssemblyFileVersion(ByVal assembly As Assembly) As String
            Dim version As AssemblyFileVersionAttribute = assembly.GetCustomAttribute(Of AssemblyFileVersionAttribute)()
            Return If(version Is Nothing, "", version.Version)
        End Function
    End Class
End Namespace
