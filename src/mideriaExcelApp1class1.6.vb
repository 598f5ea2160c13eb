Imports AddinExpress.MSO
Imports Microsoft.Office.Interop
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices
Imports mideriaUIF

''' <summary>
''' Office finds the add-in through this ProgId and Guid; changing either orphans existing
''' registrations.
''' </summary>
<System.ComponentModel.LicenseProvider(GetType(Global.Licensing.ActivationLicenseProvider)), _
 ProgId("IP Tools for Excel"), Guid("64CE8CC7-2D8A-4BE7-8B26-AFD912C0425C")> _
Public Class mideriaExcelApp1class1
    Inherits AddinExpress.MSO.ADXAddinModule

End Class
