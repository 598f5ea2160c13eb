' Wraps a raw window handle as an IWin32Window so it can be passed to Windows Forms methods that
' take an owner window.
Imports AddinExpress.MSO
Imports Microsoft.Office.Core
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices
Imports AddinExpress.MSO.ADXRibbonPositions
Imports DevComponents.DotNetBar
Imports mshtml
Imports DevComponents.DotNetBar.TabStrip
Imports Microsoft.Win32
Imports DevComponents.SystemTray
Imports System.Management
Imports System.Security
Imports DevComponents.Instrumentation
Imports System.Web.HttpUtility

Partial Public Class mideriaExcelApp1class1

    Public Class WindowWrapper
        Implements System.Windows.Forms.IWin32Window
        ''' <summary>
        ''' The handle is stored as given, with no check that it is nonzero or names a live window.
        ''' </summary>
        Sub New(ByVal handle As IntPtr)
            _hwnd = handle
        End Sub

        ''' <summary>
        ''' Returns exactly the handle given to the constructor, since _hwnd is assigned nowhere
        ''' else.
        ''' </summary>
        ReadOnly Property Handle() As System.IntPtr Implements System.Windows.Forms.IWin32Window.Handle
            Get
                Return _hwnd
            End Get
        End Property

        Private _hwnd As IntPtr
    End Class

End Class
