' Stand-in for the VSTO add-in runtime (Microsoft.Office.Tools, Microsoft.VisualStudio.Tools.Applications.Runtime) that loads and starts the add-in.

Namespace Microsoft.VisualStudio.Tools.Applications.Runtime

    <AttributeUsage(AttributeTargets.Class)>
    Public NotInheritable Class StartupObjectAttribute
        Inherits Attribute
        Public Sub New(index As Integer)
        End Sub
    End Class

    Public Interface IStartup
        Sub Initialize()
        Sub FinishInitialization()
        Sub InitializeDataBindings()
    End Interface

    Public Interface IRuntimeServiceProvider
        Function GetService(serviceType As Type) As Object
    End Interface

    Public Interface IHostItemProvider
        Sub GetHostObject(primaryType As String, primaryCookie As String, ByRef hostObject As Object)
    End Interface

    Public Interface ICachedDataProvider
        ReadOnly Property IsCacheInitialized As Boolean
        Sub FillCachedData(hostItem As Object)
        Sub StartCaching(hostItem As Object, name As String)
        Sub StopCaching(hostItem As Object, name As String)
        Function IsCached(hostItem As Object, name As String) As Boolean
        Function NeedsFill(hostItem As Object, name As String) As Boolean
    End Interface

End Namespace

Namespace Microsoft.Office.Tools

    Public Class AddIn
        Public Event Startup(sender As Object, e As EventArgs)
        Public Event Shutdown(sender As Object, e As EventArgs)

        ''' <summary>
        ''' This stub ignores every constructor argument, whereas the VSTO runtime's AddIn uses them
        ''' to reach the host item and runtime services.
        ''' </summary>
        Public Sub New(hostItemProvider As Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider,
                       runtimeServiceProvider As Microsoft.VisualStudio.Tools.Applications.Runtime.IRuntimeServiceProvider,
                       primaryCookie As String, container As Object, identifier As String)
        End Sub

        Protected Sub OnStartup()
            RaiseEvent Startup(Me, EventArgs.Empty)
        End Sub

        Public Overridable Sub OnShutdown()
            RaiseEvent Shutdown(Me, EventArgs.Empty)
        End Sub

        Protected Sub BeginInit()
        End Sub

        Protected Sub EndInit()
        End Sub
    End Class

End Namespace
