' Stand-in for Microsoft Visio itself: loads the add-in as the VSTO runtime does and takes the user's Visio actions as commands typed on standard input.
Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports System.Threading
Imports System.Windows.Forms
Imports Microsoft.VisualStudio.Tools.Applications.Runtime
Imports Visio = Microsoft.Office.Interop.Visio

Module Host
    Private App As Visio.Application
    Private AddIn As Microsoft.Office.Tools.AddIn
    Private ReadOnly Ui As New Control()

    Private Const Help As String =
        "Commands (put a name that holds spaces in double quotes, e.g. cells ""Score Sheet""):" & vbLf &
        "  menu                         list the menu bar's buttons" & vbLf &
        "  click <caption>              click a menu button (caption: the rest of the line)" & vbLf &
        "  open <file>                  open a drawing or stencil file" & vbLf &
        "  drop <master> <x> <y>        drop a master of an open stencil on the active page" & vbLf &
        "  dblclick <shape>             double-click a shape (its EventDblClick cell)" & vbLf &
        "  action <shape> <n>           run a shape's right-click action n (cell Actions.Row_n.Action)" & vbLf &
        "  set <shape> <cell> <formula> set a cell's formula (the rest of the line, as typed)" & vbLf &
        "  page <n>                     show page n" & vbLf &
        "  shapes [n]                   list the shapes of page n (or of the active page)" & vbLf &
        "  cells <shape>                list a shape's cells and formulas (active page)" & vbLf &
        "  save | saveas <file> | close the active drawing" & vbLf &
        "  quit"

    ' The runtime callback VSTO hands the add-in: it gives the host's Application.
    Private Class Runtime
        Implements IRuntimeServiceProvider, IHostItemProvider

        Public Function GetService(serviceType As Type) As Object Implements IRuntimeServiceProvider.GetService
            Return If(serviceType Is GetType(IHostItemProvider), Me, Nothing)
        End Function

        Public Sub GetHostObject(primaryType As String, primaryCookie As String, ByRef hostObject As Object) Implements IHostItemProvider.GetHostObject
            ' This stub ignores primaryType and primaryCookie and hands back the one Visio
            ' Application for every request.
            hostObject = App
        End Sub
    End Class

    <STAThread>
    Sub Main()
        Dim h = Ui.Handle
        App = New Visio.Application()
        Dim asm = Assembly.LoadFrom(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ScoreBook.dll"))
        Dim t = asm.GetTypes().First(Function(x) GetType(IStartup).IsAssignableFrom(x) AndAlso x.IsDefined(GetType(StartupObjectAttribute), False))
        AddIn = DirectCast(Activator.CreateInstance(t, New Runtime()), Microsoft.Office.Tools.AddIn)
        Dim s = DirectCast(AddIn, IStartup)
        s.Initialize()
        s.InitializeDataBindings()
        s.FinishInitialization()
        Dim reader As New Thread(AddressOf ReadCommands) With {.IsBackground = True}
        reader.Start()
        Application.Run()
        ' Visio's process ends without running .NET finalizers; so does the host's. Under Mono a
        ' form's finalizer lays out the form's closed owner, which fails once GDI+ has shut down.
        Console.Out.Flush()
        _exit(0)
    End Sub

    <System.Runtime.InteropServices.DllImport("libc")>
    Private Sub _exit(status As Integer)
    End Sub

    ' Each command runs on the UI thread; like Visio, none runs while a modal dialog is open.
    Private Sub ReadCommands()
        Say("ScoreBook host ready (type help)")
        Do
            Dim line = If(Console.ReadLine(), "quit")
            While CBool(Ui.Invoke(New Func(Of Boolean)(Function() Application.OpenForms.Cast(Of Form).Any(Function(f) f.Modal))))
                Thread.Sleep(200)
            End While
            Ui.Invoke(New MethodInvoker(Sub() Run(line)))
            If line.Trim().Equals("quit", StringComparison.OrdinalIgnoreCase) Then Exit Do
        Loop
    End Sub

    Private Sub Say(text As String)
        Console.WriteLine(text)
        Console.Out.Flush()
    End Sub

    Private Sub Run(line As String)
        Dim args = Regex.Matches(line, """([^""]*)""|(\S+)").Cast(Of Match).ToList()
        If args.Count = 0 Then Return
        Dim arg = Function(i As Integer) If(i < args.Count, args(i).Groups(1).Value & args(i).Groups(2).Value, Nothing)
        Dim num = Function(i As Integer) Double.Parse(arg(i), CultureInfo.InvariantCulture)
        Dim cmd = arg(0).ToLowerInvariant()
        Try
            If App.ActiveWindow Is Nothing AndAlso Array.IndexOf({"drop", "dblclick", "action", "set", "page", "shapes", "cells", "save", "saveas", "close"}, cmd) >= 0 Then
                Throw New ArgumentException("no drawing is open")
            End If
            Select Case cmd
                Case "help"
                    Say(Help)
                Case "menu"
                    For Each b In App.CommandBars.Buttons()
                        Say(b.Caption)
                    Next
                Case "click"
                    Dim caption = If(args.Count > 1, line.Substring(args(1).Index).Trim().Trim(""""c), "")
                    Dim b = App.CommandBars.Buttons().Find(Function(x) String.Equals(x.Caption, caption, StringComparison.OrdinalIgnoreCase))
                    If b Is Nothing Then Throw New ArgumentException("no button " & caption)
                    Say("clicked " & b.Caption)
                    b.DoClick()
                Case "open"
                    Say("opened " & App.Documents.OpenEx(arg(1), 0).Name)
                Case "drop"
                    Dim m = App.Documents.List.SelectMany(Function(x) x.Masters.List).FirstOrDefault(Function(x) String.Equals(x.Sheet.Name, arg(1), StringComparison.OrdinalIgnoreCase))
                    If m Is Nothing Then Throw New ArgumentException("no open stencil has master " & arg(1))
                    Dim s = App.ActivePage.Drop(m, num(2), num(3))
                    Say("dropped " & s.Name & " (" & s.NameID & ")")
                Case "dblclick"
                    App.RunEventCell(FindShape(arg(1)), "EventDblClick")
                Case "action"
                    App.RunEventCell(FindShape(arg(1)), "Actions.Row_" & arg(2) & ".Action")
                Case "set"
                    FindShape(arg(1)).Cells(arg(2)).Formula = If(args.Count > 3, line.Substring(args(3).Index), "")
                Case "page"
                    App.ActiveWindow.Page = App.ActiveDocument.Pages(CInt(arg(1)))
                    Say("page " & App.ActivePage.Name)
                Case "shapes"
                    Dim p = If(args.Count > 1, App.ActiveDocument.Pages(CInt(arg(1))), App.ActivePage)
                    Say("page " & p.Name)
                    For Each s In p.Shapes.List
                        Say(s.ID & " " & s.Name)
                    Next
                Case "cells"
                    For Each c In FindShape(arg(1)).CellList.Values
                        Say(c.Name & " = " & c.Text)
                    Next
                Case "save"
                    If App.ActiveDocument.FullName Is Nothing Then Throw New ArgumentException("not saved yet: use saveas <file>")
                    App.Save(App.ActiveDocument)
                    Say("saved " & App.ActiveDocument.FullName)
                Case "saveas"
                    App.Save(App.ActiveDocument, arg(1))
                    Say("saved " & App.ActiveDocument.FullName)
                Case "close"
                    Dim d = App.ActiveDocument
                    App.Close(d)
                    Say("closed " & d.Name)
                Case "quit"
                    AddIn.OnShutdown()
                    Application.Exit()
                Case Else
                    Say("unknown command; type help")
            End Select
        Catch ex As Exception
            Say("error: " & ex.Message)
        End Try
    End Sub

    ' A shape of the active page, by name or by "Sheet.N".
    Private Function FindShape(name As String) As Visio.Shape
        Dim s = App.ActivePage.Shapes.List.Find(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(x.NameID, name, StringComparison.OrdinalIgnoreCase))
        If s Is Nothing Then Throw New ArgumentException("no shape " & name & " on page " & App.ActivePage.Name)
        Return s
    End Function
End Module
