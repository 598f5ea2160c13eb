Option Explicit On
Option Strict On

Imports System.Runtime.InteropServices

''' <summary>
''' Class mideriaExcelApp1class1 for the IP Tools for Excel
''' </summary>
<ProgId("IP Tools for Excel"),  _
 Guid("64CE8CC7-2D8A-4BE7-8B26-AFD912C0425C"),  _
 System.ComponentModel.LicenseProvider(GetType(Licensing.ActivationLicenseProvider))>  _
Public Class mideriaExcelApp1class1 : Inherits AddinExpress.MSO.ADXAddinModule

End Class

'----------------------------------------------------------------------
' End of IP Tools for Excel
'----------------------------------------------------------------------
