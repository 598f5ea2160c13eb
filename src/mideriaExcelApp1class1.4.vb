Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices

''' <summary>
''' The host finds this add-in by its ProgId and Guid, so keep both fixed.
''' </summary>
<ComponentModel.LicenseProvider(GetType(Licensing.ActivationLicenseProvider)), _
    ProgId("IP Tools for Excel"), _
    Guid("64CE8CC7-2D8A-4BE7-8B26-AFD912C0425C")> _
    Public Class mideriaExcelApp1class1
    Inherits AddinExpress.MSO.ADXAddinModule
End Class
