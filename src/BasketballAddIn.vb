' Hosts a Visio add-in that wires itself to the Visio Application and the runtime's services, then
' raises Startup, where the custom menu is rebuilt and the add-in path is recorded. The runtime
' drives setup through Initialize, FinishInitialization and InitializeDataBindings, and BeginInit
' is opened in the first and only closed in the last. Once Application is set, its WithEvents
' handlers react to document close and save. A shared Choice value selects between a one-page and
' a two-page score sheet layout. That value decides which action window is closed and which User
' cells on the "Score Sheet" shape are reset to 0.
Imports Visio = Microsoft.Office.Interop.Visio

<Microsoft.VisualStudio.Tools.Applications.Runtime.StartupObjectAttribute(0), _
 System.Runtime.InteropServices.ComVisible(False), _
 System.Security.Permissions.PermissionSet(System.Security.Permissions.SecurityAction.Demand, Name:="FullTrust")> _
Partial Public NotInheritable Class BasketballAddIn
    Inherits Microsoft.Office.Tools.AddIn
    Implements Microsoft.VisualStudio.Tools.Applications.Runtime.IStartup

    ''' <summary>
    ''' Stored by the constructor; Initialize looks up HostItemHost and DataHost through it, so it
    ''' must be set before Initialize runs.
    ''' </summary>
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Private RuntimeCallback As Microsoft.VisualStudio.Tools.Applications.Runtime.IRuntimeServiceProvider

    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Private HostItemHost As Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider

    ''' <summary>
    ''' May be Nothing if the runtime offers no cached-data service; InitializeCachedData checks for
    ''' that, but StartCaching, StopCaching, IsCached and NeedsFill call it without a check.
    ''' </summary>
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Private DataHost As Microsoft.VisualStudio.Tools.Applications.Runtime.ICachedDataProvider

    ''' <summary>
    ''' Declared WithEvents, so the Handles Application clauses below attach only when Initialize
    ''' assigns this field; before that, no document event reaches this class.
    ''' </summary>
    Friend WithEvents Application As Microsoft.Office.Interop.Visio.Application

    ' The command we may be executing
    Const ParameterSolution As String = "solution"
    Const ParameterCommand As String = "cmd"
    Const ParameterName As String = "shape"
    Const ParameterPeriods As String = "periods"
    Const ParameterPoints As String = "points"
    Const ShapeName As String = "shapename"
    Const ParameterValueSolution As String = ("ScoreBook")
    ''' <summary>
    ''' Shape name looked up on page 1, and in the two-page layout also on page 2, by both save
    ''' handlers.
    ''' </summary>
    Const ShapeScoreSheet As String = ("Score Sheet")
    Const ParameterPlayerNo As String = "pno"
    ' Store the parameters passed in
    Dim PlayerNo As Integer
    Dim PlayerName As String
    ''' <summary>
    ''' Created along with the add-in object, so it exists even if never shown, unlike
    ''' ActionWindowJ.
    ''' </summary>
    Dim ActionWindow As frmActionWindow = New frmActionWindow()
    ''' <summary>
    ''' Has no initializer and stays Nothing until assigned elsewhere, which is why the close
    ''' handler tests it before closing.
    ''' </summary>
    Dim ActionWindowJ As frmActionWindowJ

    <System.Diagnostics.DebuggerNonUserCode(), _
     System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Public Sub New(ByVal RuntimeCallback As Microsoft.VisualStudio.Tools.Applications.Runtime.IRuntimeServiceProvider)
        ' The host item provider is fetched straight from the argument because the base
        ' constructor runs before the field is stored on the next line.
        MyBase.New(CType(RuntimeCallback.GetService(GetType(Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider)), Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider), RuntimeCallback, "AddIn", Nothing, "ThisAddIn")
        Me.RuntimeCallback = RuntimeCallback
    End Sub

    <System.Diagnostics.DebuggerNonUserCode(), _
     System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Public Sub Initialize() Implements Microsoft.VisualStudio.Tools.Applications.Runtime.IStartup.Initialize
        Me.HostItemHost = CType(Me.RuntimeCallback.GetService(GetType(Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider)), Microsoft.VisualStudio.Tools.Applications.Runtime.IHostItemProvider)
        Me.DataHost = CType(Me.RuntimeCallback.GetService(GetType(Microsoft.VisualStudio.Tools.Applications.Runtime.ICachedDataProvider)), Microsoft.VisualStudio.Tools.Applications.Runtime.ICachedDataProvider)
        Dim hostObject As Object = Nothing
        ' The Visio Application comes back through a ByRef Object and is cast on the next line; a
        ' failed lookup leaves it Nothing and the cast yields Nothing.
        Me.HostItemHost.GetHostObject("Microsoft.Office.Interop.Visio.Application", "Application", hostObject)
        Me.Application = CType(hostObject, Microsoft.Office.Interop.Visio.Application)
        ' Publishes this instance through Globals before any cached data or controls are set up.
        Globals.BasketballAddIn = Me
        Global.System.Windows.Forms.Application.EnableVisualStyles()
        ' Restores cached member values first, so the later initialization steps see them.
        Me.InitializeCachedData()
        Me.InitializeControls()
        Me.InitializeComponents()
        Me.InitializeData()
        ' Opens an initialization block that stays open until InitializeDataBindings calls
        ' EndInitialization.
        Me.BeginInitialization()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode(), _
     System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Public Sub FinishInitialization() Implements Microsoft.VisualStudio.Tools.Applications.Runtime.IStartup.FinishInitialization
        ' OnStartup raises the Startup event, which is how ThisAddIn_Startup is reached.
        Me.OnStartup()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode(), _
     System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Public Sub InitializeDataBindings() Implements Microsoft.VisualStudio.Tools.Applications.Runtime.IStartup.InitializeDataBindings
        Me.BindToData()
        ' Closes the block begun by BeginInitialization in Initialize, only after data binding has
        ' run.
        Me.EndInitialization()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode(), _
     System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Public Overrides Sub OnShutdown()
        MyBase.OnShutdown()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode(), _
     System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Private Sub InitializeCachedData()
        If (Me.DataHost Is Nothing) Then
            Return
        End If
        ' Fills members only when the host reports a ready cache; otherwise fields keep their
        ' declared initial values.
        If Me.DataHost.IsCacheInitialized Then
            Me.DataHost.FillCachedData(Me)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode(), _
     System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Private Sub InitializeData()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode(), _
     System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Private Sub BindToData()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode(), _
     System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Sub StartCaching(ByVal MemberName As String)
        ' Requires DataHost to be set; a Nothing DataHost makes this and the other caching helpers
        ' throw.
        Me.DataHost.StartCaching(Me, MemberName)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode(), _
     System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Sub StopCaching(ByVal MemberName As String)
        Me.DataHost.StopCaching(Me, MemberName)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode(), _
     System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Function IsCached(ByVal MemberName As String) As Boolean
        Return Me.DataHost.IsCached(Me, MemberName)
    End Function

    <System.Diagnostics.DebuggerNonUserCode(), _
     System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Private Sub BeginInitialization()
        Me.BeginInit()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode(), _
     System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Private Sub EndInitialization()
        Me.EndInit()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode(), _
     System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Private Sub InitializeControls()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode(), _
     System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Private Sub InitializeComponents()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode(), _
     System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Private Function NeedsFill(ByVal MemberName As String) As Boolean
        Return Me.DataHost.NeedsFill(Me, MemberName)
    End Function

    ''' <summary>
    ''' Sets visioApplication, runs deleteCustomMenu before AddMenuToMenuBar, and then stores the
    ''' result of GetAddInPath in ApplicationPath.
    ''' </summary>
    Private Sub ThisAddIn_Startup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Startup


        visioApplication = Application
        deleteCustomMenu()
        AddMenuToMenuBar()
        ApplicationPath = GetAddInPath()

    End Sub

    Private Sub ThisAddIn_Shutdown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shutdown

    End Sub



    ''' <summary>
    ''' Choice = 1 means the single-page layout, whose window is ActionWindowJ; any other value
    ''' closes ActionWindow.
    ''' </summary>
    Private Sub Application_BeforeDocumentClose(ByVal doc As Microsoft.Office.Interop.Visio.Document) Handles Application.BeforeDocumentClose


        ' Explicitly close the form when the document being closed.
        If Choice = 1 Then
            ' No J window exists when the book's first data entry was cancelled.
            If ActionWindowJ IsNot Nothing Then ActionWindowJ.Close()
        Else

            ActionWindow.Close()

        End If

    End Sub

    Private Sub Application_BeforeDocumentSave(ByVal doc As Microsoft.Office.Interop.Visio.Document) Handles Application.BeforeDocumentSave

        On Error Resume Next

        If Choice = 1 Then
            Dim VisioShapeScoreSheet As Visio.Shape 'Shapework

            ' Pages.Item(1) is the first page, because Visio collections count from 1; the shape
            ' is found by its name.
            VisioShapeScoreSheet = doc.Pages.Item(1).Shapes.Item(ShapeScoreSheet)

            ' The Integer 0 is converted to the formula text "0", which resets the User.Disabled
            ' cell.
            VisioShapeScoreSheet.Cells("User." & "Disabled").Formula = 0


        Else
            Dim VisioShapeScoreSheetEn, VisioShapeScoreSheetDis As Visio.Shape

            ' The two-page layout keeps a "Score Sheet" shape on each of pages 1 and 2, and both
            ' must be reset.
            VisioShapeScoreSheetEn = doc.Pages.Item(1).Shapes.Item(ShapeScoreSheet)
            VisioShapeScoreSheetDis = doc.Pages.Item(2).Shapes.Item(ShapeScoreSheet)
            ' Resets User.Enabled, not User.Disabled as the single-page branch does, on both
            ' shapes.
            VisioShapeScoreSheetEn.Cells("User." & "Enabled").Formula = 0
            VisioShapeScoreSheetDis.Cells("User." & "Enabled").Formula = 0

        End If

    End Sub

    ''' <summary>
    ''' Repeats the Save handler's steps, so the User cells are reset whichever way the document is
    ''' saved.
    ''' </summary>
    Private Sub Application_BeforeDocumentSaveAs(ByVal doc As Microsoft.Office.Interop.Visio.Document) Handles Application.BeforeDocumentSaveAs
        On Error Resume Next

        If Choice = 1 Then
            Dim VisioShapeScoreSheet As Visio.Shape 'Shapework

            VisioShapeScoreSheet = doc.Pages.Item(1).Shapes.Item(ShapeScoreSheet)

            VisioShapeScoreSheet.Cells("User." & "Disabled").Formula = 0


        Else
            Dim VisioShapeScoreSheetEn, VisioShapeScoreSheetDis As Visio.Shape

            VisioShapeScoreSheetEn = doc.Pages.Item(1).Shapes.Item(ShapeScoreSheet)
            VisioShapeScoreSheetDis = doc.Pages.Item(2).Shapes.Item(ShapeScoreSheet)
            VisioShapeScoreSheetEn.Cells("User." & "Enabled").Formula = 0
            VisioShapeScoreSheetDis.Cells("User." & "Enabled").Formula = 0

        End If
    End Sub

End Class
