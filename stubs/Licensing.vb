' Stand-in for the activation licence service (not to be had here): it refuses every licence,
' always. Nothing in the add-in asks it; it answers only a LicenseManager check.
Imports System.ComponentModel

Namespace Licensing

    Public Class ActivationLicenseProvider
        Inherits LicenseProvider

        Public Overrides Function GetLicense(context As LicenseContext, type As Type, instance As Object, allowExceptions As Boolean) As License
            If allowExceptions Then Throw New LicenseException(type, instance, "The activation licence service refuses this licence.")
            Return Nothing
        End Function

    End Class

End Namespace
