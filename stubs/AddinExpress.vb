' Stand-in for Add-in Express for Office (not served by any registry here): the add-in module base
' class and the command bar types the add-in declares. The host (example/ or a test) creates the
' module, calls OnConnection with its Excel application, and clicks buttons with PerformClick.
Imports System.ComponentModel

Namespace AddinExpress.MSO

    ''' <summary>Base class of an add-in module; the host connects it to its application.</summary>
    Public Class ADXAddinModule
        Inherits Component

        Private Shared ReadOnly registered As New Dictionary(Of String, Type)(StringComparer.OrdinalIgnoreCase)
        Private mHostApplication As Object

        ''' <summary>The module that the host created last.</summary>
        Public Shared Property ADXInstance As ADXAddinModule

        Public Event AddinInitialize As EventHandler
        Public Event AddinStartupComplete As EventHandler
        Public Event AddinBeginShutdown As EventHandler

        Public Sub New()
            ADXInstance = Me
        End Sub

        Public ReadOnly Property HostApplication As Object
            Get
                Return mHostApplication
            End Get
        End Property

        ''' <summary>Records the module class under its ProgId, as COM registration does.</summary>
        Public Shared Sub ADXRegister(t As Type)
            Dim progId = CType(Attribute.GetCustomAttribute(t, GetType(Runtime.InteropServices.ProgIdAttribute)), Runtime.InteropServices.ProgIdAttribute)
            registered(If(progId Is Nothing, t.FullName, progId.Value)) = t
        End Sub

        Public Shared Sub ADXUnregister(t As Type)
            For Each key In registered.Where(Function(p) p.Value Is t).Select(Function(p) p.Key).ToList()
                registered.Remove(key)
            Next
        End Sub

        ''' <summary>Creates the module registered under progId, as the host does; Nothing when none is.</summary>
        Public Shared Function CreateAddin(progId As String) As ADXAddinModule
            Dim t As Type = Nothing
            If Not registered.TryGetValue(progId, t) Then Return Nothing
            Return CType(Activator.CreateInstance(t), ADXAddinModule)
        End Function

        Public Overridable Function GetContainer() As IContainer
            Return Nothing
        End Function

        Public Overridable Sub UninstallControls()
        End Sub

        ''' <summary>The host hands its application over and the module starts.</summary>
        Public Sub OnConnection(application As Object)
            mHostApplication = application
            RaiseEvent AddinInitialize(Me, EventArgs.Empty)
            RaiseEvent AddinStartupComplete(Me, EventArgs.Empty)
        End Sub

        Public Sub OnDisconnection()
            RaiseEvent AddinBeginShutdown(Me, EventArgs.Empty)
        End Sub

        ''' <summary>The command bars that the module's designer put in its container.</summary>
        Public Function CommandBars() As List(Of ADXCommandBar)
            Dim c = GetContainer()
            If c Is Nothing Then Return New List(Of ADXCommandBar)
            Return c.Components.OfType(Of ADXCommandBar)().ToList()
        End Function

    End Class

    Public Class ADXCommandBarControl
        Inherits Component
        Public Property Caption As String = ""
        Public Property Enabled As Boolean = True
        Public Property Visible As Boolean = True
        Public Property Tag As String
        Public Property BeginGroup As Boolean
    End Class

    Public Class ADXCommandBarButton
        Inherits ADXCommandBarControl
        Public Event Click As EventHandler
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        ''' <summary>The host clicks the button; a disabled button does nothing.</summary>
        Public Sub PerformClick()
            If Enabled Then RaiseEvent Click(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class ADXCommandBarPopup
        Inherits ADXCommandBarControl
        Public ReadOnly Property Controls As New List(Of ADXCommandBarControl)
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
    End Class

    Public Class ADXCommandBar
        Inherits Component
        Public Property CommandBarName As String = ""
        Public Property Temporary As Boolean
        Public Property Visible As Boolean = True
        Public ReadOnly Property Controls As New List(Of ADXCommandBarControl)
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
    End Class

    Public Class ADXAddinAdditionalModuleItem
        Inherits Component
    End Class

    Public Class ADXRibbonMenu
        Inherits Component
    End Class

    Public Interface IRibbonControl
        ReadOnly Property Id As String
    End Interface

End Namespace
