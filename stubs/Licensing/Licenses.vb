' Stand-in for the licence classes SampleLicense, ReadOnlyLicense and SelfSignedLicense that both programs'
' Softwarekey.vb, LicenseStatus.vb, frmAbout.vb, frmUpdates.vb and frmMDIForm use; only the members they call.
' The licensing library is not to be had, so this stand-in ALWAYS REFUSES: no licence file loads or validates,
' no evaluation is created or written, and activation, refresh and deactivation fail with an error that
' LastError tells. LastError and Customer are never Nothing.
' They sit in the global namespace because calbeRa's Softwarekey.vb names them without any Imports.
' Of the namespaces the programs only import (PLUSManaged, PLUSManaged.OSC, PLUSLayer, GenLic) nothing is
' used, so this stand-in declares no type in them.

''' <summary>A licence: whatever is asked of it, it refuses.</summary>
Public MustInherit Class SampleLicense

    Public ReadOnly Property LastError As New LicenseError(0, "")
    Public ReadOnly Property Customer As New Customer
    Public ReadOnly Property LicenseID As Integer
    Public ReadOnly Property InstallationID As String = ""
    Public Property InstallationName As String = ""
    Public ReadOnly Property SignatureDate As Date

    ''' <summary>No licence, so it has already ended.</summary>
    Public ReadOnly Property EffectiveEndDate As Date
        Get
            Return Date.Today
        End Get
    End Property

    Public ReadOnly Property IsEvaluation As Boolean
        Get
            Return TypeOf Me Is SelfSignedLicense
        End Get
    End Property

    Public Function LoadFile(ByVal path As String) As Boolean
        Return Refuse()
    End Function

    Public Function Validate() As Boolean
        Return Refuse()
    End Function

    Protected Function Refuse() As Boolean
        _LastError = New LicenseError(LicenseError.NotAvailable, "The licensing library is not part of this build: no licence can be loaded, validated, created or activated.")
        Return False
    End Function
End Class

''' <summary>The installed licence, activated online.</summary>
Public Class ReadOnlyLicense
    Inherits SampleLicense

    Public Function ActivateOnline(ByVal licenseId As Integer, ByVal password As String) As Boolean
        Return Refuse()
    End Function

    Public Function RefreshLicense() As Boolean
        Return Refuse()
    End Function

    Public Function DeactivateOnline() As Boolean
        Return Refuse()
    End Function
End Class

''' <summary>The evaluation licence, made and signed on this computer.</summary>
Public Class SelfSignedLicense
    Inherits SampleLicense

    Public Function CreateFreshEvaluation() As Boolean
        Return Refuse()
    End Function

    Public Function CreateExpiredEvaluation() As Boolean
        Return Refuse()
    End Function

    Public Function WriteAliases(ByVal days As Integer, ByVal launches As Integer) As Boolean
        Return Refuse()
    End Function

    Public Function WriteLicenseFile(ByVal path As String) As Boolean
        Return Refuse()
    End Function
End Class
