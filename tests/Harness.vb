' Test helpers: a fresh database made from the schema, the add-in started on the Visio stand-in as
' the host starts it, all on one UI thread, and a driver that answers the dialogs the add-in opens.
Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Threading
Imports Microsoft.VisualStudio.Tools.Applications.Runtime
Imports Mono.Data.Sqlite
Imports Visio = Microsoft.Office.Interop.Visio

Public Module Harness
    Public App As Visio.Application
    Public AddIn As ScoreBook.BasketballAddIn
    ''' <summary>The text of every message box the driver answered, in order.</summary>
    Public ReadOnly Messages As New List(Of String)

    Private UiThread As Thread
    Private UiControl As Control
    Private ReadOnly Answers As New Queue(Of Answer)
    Private Driver As System.Windows.Forms.Timer

    Private Class Answer
        Public TypeName As String
        Public Act As Action(Of Form)
    End Class

    Public Class Runtime
        Implements IRuntimeServiceProvider, IHostItemProvider
        Public Function GetService(serviceType As Type) As Object Implements IRuntimeServiceProvider.GetService
            Return If(serviceType Is GetType(IHostItemProvider), Me, Nothing)
        End Function
        Public Sub GetHostObject(primaryType As String, primaryCookie As String, ByRef hostObject As Object) Implements IHostItemProvider.GetHostObject
            hostObject = App
        End Sub
    End Class

    ''' <summary>Makes Information.mdb afresh from Information.sql in the working folder, where the add-in looks for it.</summary>
    Public Sub FreshDatabase()
        Directory.SetCurrentDirectory(Path.GetDirectoryName(GetType(Harness).Assembly.Location))
        SqliteConnection.ClearAllPools()
        File.Delete("Information.mdb")
        Using cn As New SqliteConnection("Data Source=Information.mdb")
            cn.Open()
            Using cmd = cn.CreateCommand()
                cmd.CommandText = File.ReadAllText("Information.sql")
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>Runs the action on the UI thread, then lets queued markers and events run; rethrows its error.</summary>
    Public Sub Ui(act As Action)
        If UiThread Is Nothing Then
            ' Registered before GDI+ starts, so it runs first: the run ends as the host does, without
            ' running finalizers (tests/run keeps the tests in the runner's own AppDomain, never unloaded).
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub()
                                                               Console.Out.Flush()
                                                               Console.Error.Flush()
                                                               _exit(Environment.ExitCode)
                                                           End Sub
            Dim ready As New ManualResetEvent(False)
            UiThread = New Thread(Sub()
                                      UiControl = New Control()
                                      Dim h = UiControl.Handle
                                      Driver = New System.Windows.Forms.Timer With {.Interval = 50}
                                      AddHandler Driver.Tick, AddressOf Drive
                                      Driver.Start()
                                      ready.Set()
                                      Application.Run()
                                  End Sub)
            UiThread.SetApartmentState(ApartmentState.STA)
            UiThread.IsBackground = True
            UiThread.Start()
            ready.WaitOne()
        End If
        Dim err As Exception = Nothing
        UiControl.Invoke(New MethodInvoker(Sub()
                                               Try
                                                   act()
                                                   For i = 1 To 20
                                                       Application.DoEvents()
                                                   Next
                                               Catch ex As Exception
                                                   err = ex
                                               End Try
                                           End Sub))
        If err Is Nothing Then err = DriverError
        If err Is Nothing AndAlso App IsNot Nothing Then err = App.HandlerError
        DriverError = Nothing
        If App IsNot Nothing Then App.HandlerError = Nothing
        If err IsNot Nothing Then Throw New TargetInvocationException(err.Message, err)
    End Sub

    ''' <summary>A fresh database and the add-in started as the host starts it, on the UI thread.</summary>
    Public Sub StartAddIn()
        FreshDatabase()
        Ui(Sub()
               ' The last test's forms are disposed here, on this thread: under Mono a form that is left to
               ' its finalizer lays out its owner from the finalizer thread while this thread paints.
               For Each f In Seen.Concat(Application.OpenForms.Cast(Of Form)()).ToList()
                   f.Dispose()
               Next
               Seen.Clear()
               Waiting.Clear()
               Answers.Clear()
               Messages.Clear()
               App = New Visio.Application()
               AddIn = New ScoreBook.BasketballAddIn(New Runtime())
               AddIn.Initialize()
               AddIn.InitializeDataBindings()
               AddIn.FinishInitialization()
           End Sub)
    End Sub

    ''' <summary>
    ''' Forgets the trial, so the next click is a first run: the add-in's registry key (the
    ''' subkey of Software holding VisBas) is deleted.
    ''' </summary>
    Public Sub ForgetTrial()
        Dim name = TrialKeyName()
        If name IsNot Nothing Then Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\" & name)
    End Sub

    ''' <summary>The add-in's registry key under Software, or Nothing before its first run.</summary>
    Public Function TrialKeyName() As String
        Dim software = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software")
        For Each name In software.GetSubKeyNames()
            If software.OpenSubKey(name).GetValue("VisBas") IsNot Nothing Then Return name
        Next
        Return Nothing
    End Function

    ''' <summary>Clicks the menu bar button with this caption, as the user does.</summary>
    Public Sub ClickMenu(caption As String)
        Ui(Sub() App.CommandBars.Buttons().Find(Function(b) b.Caption = caption).DoClick())
    End Sub

    ''' <summary>Answers the next dialog of type T, once it is shown, with the action.</summary>
    Public Sub Expect(Of T As Form)(act As Action(Of T))
        Answers.Enqueue(New Answer With {.TypeName = GetType(T).Name, .Act = Sub(f) act(DirectCast(f, T))})
    End Sub

    ''' <summary>Answers the next message box by pressing its button with this text (OK, Cancel, Yes, No); its text goes to Messages.</summary>
    Public Sub ExpectMessage(Optional button As String = "OK")
        Answers.Enqueue(New Answer With {.TypeName = "MessageBoxForm", .Act = Sub(f) PressMessageButton(f, button)})
    End Sub

    ''' <summary>Answers every message box with OK from now on, as long as no other answer waits.</summary>
    Public AcceptAllMessages As Boolean = True

    Private Sub PressMessageButton(f As Form, button As String)
        Dim fl = BindingFlags.NonPublic Or BindingFlags.Instance
        Messages.Add(CStr(f.GetType().GetField("msgbox_text", fl).GetValue(f)))
        For Each b As Button In DirectCast(f.GetType().GetField("buttons", fl).GetValue(f), Button())
            If b IsNot Nothing AndAlso b.Text.Replace("&", "") = button Then b.PerformClick() : Return
        Next
        Throw New InvalidOperationException("No button " & button & " on message " & Messages(Messages.Count - 1))
    End Sub

    Private DriverError As Exception
    Private ReadOnly Waiting As New Dictionary(Of Form, Date)
    ''' <summary>Every form the driver has seen open since the add-in was last started.</summary>
    Private ReadOnly Seen As New HashSet(Of Form)

    <DllImport("libc")>
    Private Sub _exit(status As Integer)
    End Sub

    Private Sub Drive(sender As Object, e As EventArgs)
        Seen.UnionWith(Application.OpenForms.Cast(Of Form)())
        For Each f As Form In Application.OpenForms
            If Not f.Visible OrElse Not f.Modal Then Continue For
            Try
                If Answers.Count > 0 AndAlso Answers.Peek().TypeName = f.GetType().Name Then
                    ' Run after this tick, so the driver goes on answering what the answer itself opens.
                    Dim a = Answers.Dequeue()
                    Dim form = f
                    f.BeginInvoke(New MethodInvoker(Sub()
                                                        Try
                                                            a.Act(form)
                                                        Catch ex As Exception
                                                            If DriverError Is Nothing Then DriverError = ex
                                                            form.Close()
                                                        End Try
                                                    End Sub))
                ElseIf f.GetType().Name = "MessageBoxForm" AndAlso AcceptAllMessages Then
                    PressMessageButton(f, "OK")
                ElseIf Not Waiting.ContainsKey(f) Then
                    Waiting(f) = Now
                    Continue For
                ElseIf (Now - Waiting(f)).TotalSeconds > 5 Then
                    Throw New InvalidOperationException("Unanswered dialog " & f.GetType().Name & " " & f.Text)
                Else
                    Continue For
                End If
            Catch ex As Exception
                If DriverError Is Nothing Then DriverError = ex
                f.Close()
            End Try
            Return
        Next
    End Sub
End Module
