' Stand-in for the Microsoft Visio type library (Microsoft.Office.Interop.Visio): the members the add-in calls, on an in-memory drawing model.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

Namespace Microsoft.Office.Interop.Visio

    Public Enum VisOpenSaveArgs
        visOpenRO = 2
        visOpenDocked = 4
    End Enum

    Public Enum VisCutCopyPasteCodes
        visCopyPasteNormal = 0
    End Enum

    Public Enum VisWinTypes
        visAnchorBarAddon = 10
    End Enum

    Public Enum VisWindowStates
        visWSAnchorLeft = &H20
        visWSAnchorTop = &H40
        visWSActive = &H4000000
        visWSVisible = &H8000000
        visWSRestored = &H10000000
    End Enum

    Public Enum VisZoomBehavior
        visZoomInPlaceContainerExact = 8
    End Enum

    Public Enum VisUnitCodes
        visInches = 65
    End Enum

    Public Enum VisCellIndices
        visXFormPinX = 0
    End Enum

    Public Interface IVDocument
        ReadOnly Property Pages As Pages
    End Interface

    Public Interface IVPages
        Default ReadOnly Property Item(index As Integer) As Page
    End Interface

    Public Interface IVPage
        ReadOnly Property Shapes As Shapes
    End Interface

    Public Interface IVShapes
        Default ReadOnly Property Item(name As String) As Shape
    End Interface

    Public Class Application
        Public Event BeforeDocumentClose(doc As Document)
        Public Event BeforeDocumentSave(doc As Document)
        Public Event BeforeDocumentSaveAs(doc As Document)
        Public Event CellChanged(Cell As Cell)
        Public Event DocumentCreated(doc As Document)
        Public Event MarkerEvent(app As Application, SequenceNum As Integer, ContextString As String)

        Private ReadOnly _documents As Documents
        Private ReadOnly _commandBars As Microsoft.Office.Core.CommandBars
        Private ReadOnly _poster As New System.Windows.Forms.Control()
        Private _seq, _scope As Integer
        Friend ReadOnly Windows As New List(Of Window)
        Friend Clipboard As Shape
        Friend NextDocId As Integer = 1

        ' Create on the UI thread: queued marker events are posted to that thread's message loop.
        Public Sub New()
            Dim h = _poster.Handle
            _documents = New Documents(Me)
            _commandBars = New Microsoft.Office.Core.CommandBars(Me)
        End Sub

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property Documents As Documents
            Get
                Return _documents
            End Get
        End Property

        Public ReadOnly Property ActiveWindow As Window
            Get
                Return If(Windows.Count = 0, Nothing, Windows(Windows.Count - 1))
            End Get
        End Property

        Public ReadOnly Property ActiveDocument As Document
            Get
                Return If(ActiveWindow Is Nothing, Nothing, ActiveWindow.Document)
            End Get
        End Property

        Public ReadOnly Property ActivePage As Page
            Get
                Return If(ActiveWindow Is Nothing, Nothing, ActiveWindow.Page)
            End Get
        End Property

        Public ReadOnly Property IsUndoingOrRedoing As Boolean
            Get
                ' This stub always gives False, so handlers never see an undo or redo in progress;
                ' Visio gives True while it is undoing or redoing.
                Return False
            End Get
        End Property

        Public ReadOnly Property CommandBars As Microsoft.Office.Core.CommandBars
            Get
                Return _commandBars
            End Get
        End Property

        Public Function BeginUndoScope(name As String) As Integer
            _scope += 1
            Return _scope
        End Function

        ''' <summary>
        ''' The body is empty here: commit is ignored and nothing is rolled back, whereas Visio,
        ''' given False, undoes what was done inside the scope.
        ''' </summary>
        Public Sub EndUndoScope(id As Integer, commit As Boolean)
        End Sub

        ' Like Visio, the event fires once the current handler has returned to the message loop.
        Public Function QueueMarkerEvent(context As String) As Integer
            _seq += 1
            Dim seq = _seq
            _poster.BeginInvoke(New System.Windows.Forms.MethodInvoker(Sub() Fire("MarkerEvent", Sub() RaiseEvent MarkerEvent(Me, seq, context))))
            Return seq
        End Function

        ' Visio ignores what an add-in's event handler throws; the stand-in reports it, and keeps the last for the tests.
        Friend HandlerError As Exception
        Friend Sub Fire(name As String, raise As Action)
            Try
                raise()
            Catch ex As Exception
                HandlerError = ex
                Console.Error.WriteLine("[stand-in] " & name & " handler threw: " & ex.ToString())
            End Try
        End Sub

        Friend Sub OnCellChanged(c As Cell)
            Fire("CellChanged", Sub() RaiseEvent CellChanged(c))
        End Sub

        Friend Sub OnDocumentCreated(d As Document)
            Fire("DocumentCreated", Sub() RaiseEvent DocumentCreated(d))
        End Sub

        ' Host actions: the user saves or closes a drawing.
        Friend Sub Save(d As Document, Optional path As String = Nothing)
            If path Is Nothing Then
                Fire("BeforeDocumentSave", Sub() RaiseEvent BeforeDocumentSave(d))
            Else
                Fire("BeforeDocumentSaveAs", Sub() RaiseEvent BeforeDocumentSaveAs(d))
                d.FullName = VisioStandIn.Store.Resolve(path)
                d.Name = System.IO.Path.GetFileName(d.FullName)
            End If
            VisioStandIn.Store.Write(d, d.FullName)
        End Sub

        Friend Sub Close(d As Document)
            Fire("BeforeDocumentClose", Sub() RaiseEvent BeforeDocumentClose(d))
            _documents.List.Remove(d)
            For Each w In Windows.FindAll(Function(x) x.Document Is d)
                For Each a In w.Windows.List
                    a.Form.Close()
                Next
                Windows.Remove(w)
            Next
        End Sub

        ' Runs a shape's event cell as Visio does for QUEUEMARKEREVENT("...").
        Friend Sub RunEventCell(s As Shape, cellName As String)
            Dim c As Cell = Nothing
            If Not s.CellList.TryGetValue(cellName, c) Then Return
            Dim m = Regex.Match(c.Text, "QUEUEMARKEREVENT\(""((?:[^""]|"""")*)""\)", RegexOptions.IgnoreCase)
            If m.Success Then
                ' /shapeu carries the local Name in this stub, where Visio passes the shape's
                ' universal name.
                QueueMarkerEvent("/doc=" & s.ContainingPage.Document.Name & " /page=" & s.ContainingPage.Name &
                    " /shape=" & s.Name & " /shapeu=" & s.Name & " " & m.Groups(1).Value.Replace("""""", """"))
            End If
        End Sub
    End Class

    Public Class Documents
        Friend ReadOnly App As Application
        Friend ReadOnly List As New List(Of Document)

        Friend Sub New(app As Application)
            Me.App = app
        End Sub

        Default Public ReadOnly Property Item(name As String) As Document
            Get
                ' Only a name or path is looked up, matched on its file name without regard to
                ' case; Visio also takes a 1-based index.
                Dim key = System.IO.Path.GetFileName(name.Replace("\"c, "/"c))
                Dim d = List.Find(Function(x) String.Equals(x.Name, key, StringComparison.OrdinalIgnoreCase))
                If d Is Nothing Then Throw New COMException("Invalid document identifier: " & name)
                Return d
            End Get
        End Property

        ' Opens a template as a new, unsaved drawing.
        Public Function Add(fileName As String) As Document
            Dim d = Open(fileName)
            d.Name = "Drawing" & d.ID
            d.FullName = Nothing
            App.OnDocumentCreated(d)
            Return d
        End Function

        Public Function OpenEx(fileName As String, flags As Short) As Document
            ' The flags are ignored here, so a drawing opened with visOpenRO stays writable and
            ' visOpenDocked opens an ordinary window; Visio honours both.
            Return Open(fileName)
        End Function

        Private Function Open(fileName As String) As Document
            Dim d As New Document(App)
            If fileName <> "" Then
                d.FullName = VisioStandIn.Store.Resolve(fileName)
                d.Name = System.IO.Path.GetFileName(d.FullName)
                VisioStandIn.Store.Read(d, d.FullName)
            End If
            If d.Pages.List.Count = 0 AndAlso d.Masters.List.Count = 0 Then d.Pages.Add()
            List.Add(d)
            If d.Pages.List.Count > 0 Then App.Windows.Add(New Window(App, d))
            Return d
        End Function
    End Class

    Public Class Document
        Implements IVDocument
        Friend ReadOnly App As Application
        Friend Name, FullName As String
        Private ReadOnly _id As Integer
        Private ReadOnly _pages As Pages
        Private ReadOnly _masters As New Masters()

        Friend Sub New(app As Application)
            Me.App = app
            _id = app.NextDocId
            app.NextDocId += 1
            _pages = New Pages(Me)
        End Sub

        Public ReadOnly Property Pages As Pages Implements IVDocument.Pages
            Get
                Return _pages
            End Get
        End Property

        Public ReadOnly Property Masters As Masters
            Get
                Return _masters
            End Get
        End Property

        Public ReadOnly Property ID As Integer
            Get
                Return _id
            End Get
        End Property
    End Class

    Public Class Pages
        Implements IVPages
        Friend ReadOnly Document As Document
        Friend ReadOnly List As New List(Of Page)

        Friend Sub New(doc As Document)
            Document = doc
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Page Implements IVPages.Item
            Get
                If index < 1 OrElse index > List.Count Then Throw New COMException("Invalid page index: " & index)
                Return List(index - 1)
            End Get
        End Property

        ' The new page becomes the active window's page, as in Visio.
        Public Function Add() As Page
            Dim p As New Page(Document, "Page-" & (List.Count + 1))
            List.Add(p)
            Dim w = Document.App.Windows.FindLast(Function(x) x.Document Is Document)
            If w IsNot Nothing Then w.Page = p
            Return p
        End Function
    End Class

    Public Class Page
        Implements IVPage
        Friend ReadOnly Document As Document
        Private _name As String
        Private ReadOnly _id As Integer
        Private ReadOnly _shapes As Shapes
        Private ReadOnly _pageSheet As Shape

        Friend Sub New(doc As Document, name As String)
            Document = doc
            _name = name
            _id = doc.Pages.List.Count
            _shapes = New Shapes(Me)
            _pageSheet = New Shape(Me, 0, "ThePage")
        End Sub

        Public ReadOnly Property Shapes As Shapes Implements IVPage.Shapes
            Get
                Return _shapes
            End Get
        End Property

        Public Property Name As String
            Get
                Return _name
            End Get
            Set(value As String)
                _name = value
            End Set
        End Property

        Public ReadOnly Property ID As Integer
            Get
                Return _id
            End Get
        End Property

        Public ReadOnly Property PageSheet As Shape
            Get
                Return _pageSheet
            End Get
        End Property

        ' A copy of the master named as Visio names it; its EventDrop cell then runs.
        Public Function Drop(master As Master, x As Double, y As Double) As Shape
            Dim s = _shapes.AddCopy(master.Sheet, master.Sheet.Name)
            s.Cells("PinX").Formula = x
            s.Cells("PinY").Formula = y
            Document.App.RunEventCell(s, "EventDrop")
            Return s
        End Function

        Public Function DrawOval(x1 As Double, y1 As Double, x2 As Double, y2 As Double) As Shape
            Return _shapes.AddNew((x1 + x2) / 2, (y1 + y2) / 2, Math.Abs(x2 - x1), Math.Abs(y2 - y1))
        End Function

        Public Function DrawLine(x1 As Double, y1 As Double, x2 As Double, y2 As Double) As Shape
            Dim s = _shapes.AddNew((x1 + x2) / 2, (y1 + y2) / 2, Math.Abs(x2 - x1), Math.Abs(y2 - y1))
            s.Cells("BeginX").Formula = x1
            s.Cells("BeginY").Formula = y1
            s.Cells("EndX").Formula = x2
            s.Cells("EndY").Formula = y2
            Return s
        End Function

        Public Function DrawCircularArc(xCenter As Double, yCenter As Double, radius As Double, startAngle As Double, endAngle As Double) As Shape
            ' startAngle and endAngle are ignored: the shape is sized as the whole circle, 2 *
            ' radius square around the centre, where Visio draws only the arc between the angles.
            Return _shapes.AddNew(xCenter, yCenter, 2 * radius, 2 * radius)
        End Function

        ' The pasted shape becomes the active window's selection.
        Public Sub Paste(flags As VisCutCopyPasteCodes)
            Dim c = Document.App.Clipboard
            If c Is Nothing Then Throw New COMException("Nothing to paste.")
            Dim s = _shapes.AddCopy(c, Regex.Replace(c.Name, "\.\d+$", ""))
            Dim w = Document.App.ActiveWindow
            If w IsNot Nothing Then
                w.Selection.List.Clear()
                w.Selection.List.Add(s)
            End If
        End Sub
    End Class

    Public Class Shapes
        Implements IVShapes
        Friend ReadOnly Page As Page
        Friend ReadOnly List As New List(Of Shape)
        Private _lastId As Integer

        Friend Sub New(page As Page)
            Me.Page = page
        End Sub

        ' A shape the page lacks comes into being on first look-up: "Sheet.N" gets ID N.
        Default Public ReadOnly Property Item(name As String) As Shape Implements IVShapes.Item
            Get
                ' Visio raises an error for a name the page lacks; this stub creates the shape
                ' instead, so a mistyped name yields a new empty shape rather than a failure.
                Dim s = List.Find(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase))
                If s IsNot Nothing Then Return s
                Dim m = Regex.Match(name, "^Sheet\.(\d+)$", RegexOptions.IgnoreCase)
                If m.Success Then
                    Dim id = CInt(m.Groups(1).Value)
                    s = List.Find(Function(x) x.ID = id)
                    Return If(s, Add(id, name))
                End If
                Return Add(NextId(), name)
            End Get
        End Property

        Friend Function Add(id As Integer, name As String) As Shape
            Dim s As New Shape(Page, id, name)
            List.Add(s)
            _lastId = Math.Max(_lastId, id)
            Return s
        End Function

        ' IDs are not reused on a page.
        Friend Function NextId() As Integer
            Return _lastId + 1
        End Function

        ' Visio's naming: the base name, then base.ID once the page already has that name.
        Friend Function AddCopy(source As Shape, baseName As String) As Shape
            Dim id = NextId()
            Dim taken = List.Exists(Function(x) String.Equals(x.Name, baseName, StringComparison.OrdinalIgnoreCase))
            Dim s = Add(id, If(taken, baseName & "." & id, baseName))
            For Each c In source.CellList.Values
                s.Cells(c.Name).Text = c.Text
            Next
            Return s
        End Function

        Friend Function AddNew(pinX As Double, pinY As Double, width As Double, height As Double) As Shape
            Dim id = NextId()
            Dim s = Add(id, "Sheet." & id)
            s.Cells("PinX").Text = VisioStandIn.Store.Num(pinX)
            s.Cells("PinY").Text = VisioStandIn.Store.Num(pinY)
            s.Cells("Width").Text = VisioStandIn.Store.Num(width)
            s.Cells("Height").Text = VisioStandIn.Store.Num(height)
            Return s
        End Function
    End Class

    Public Class Shape
        Friend ReadOnly Page As Page
        Private _name As String
        Private ReadOnly _id As Integer
        Friend ReadOnly CellList As New Dictionary(Of String, Cell)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(page As Page, id As Integer, name As String)
            Me.Page = page
            _id = id
            _name = name
        End Sub

        ' A cell the shape lacks comes into being, empty, on first look-up.
        Public ReadOnly Property Cells(name As String) As Cell
            Get
                ' Visio raises an error when the shape has no cell of that name; here the look-up
                ' adds one, so a misspelled cell name reads as empty text and as 0.
                Dim c As Cell = Nothing
                If Not CellList.TryGetValue(name, c) Then
                    c = New Cell(Me, name)
                    CellList.Add(name, c)
                End If
                Return c
            End Get
        End Property

        Public ReadOnly Property ID As Integer
            Get
                Return _id
            End Get
        End Property

        Public ReadOnly Property NameID As String
            Get
                Return "Sheet." & _id
            End Get
        End Property

        Public Property Name As String
            Get
                Return _name
            End Get
            Friend Set(value As String)
                _name = value
            End Set
        End Property

        Public ReadOnly Property ContainingPage As Page
            Get
                Return Page
            End Get
        End Property

        Public Sub Delete()
            Page.Shapes.List.Remove(Me)
            For Each w In Page.Document.App.Windows
                w.Selection.List.Remove(Me)
            Next
        End Sub

        Public Sub Copy(flags As VisCutCopyPasteCodes)
            ' Visio copies to the Windows clipboard; this stub keeps a detached copy of the name
            ' and cell texts only in Application.Clipboard, which every document of the
            ' application shares.
            Dim c As New Shape(Nothing, 0, _name)
            For Each x In CellList.Values
                c.Cells(x.Name).Text = x.Text
            Next
            Page.Document.App.Clipboard = c
        End Sub
    End Class

    Public Class Cell
        Private ReadOnly _shape As Shape
        Private ReadOnly _name As String
        Friend Text As String = ""

        Friend Sub New(shape As Shape, name As String)
            _shape = shape
            _name = name
        End Sub

        ' Numbers are stored in invariant text form; every set raises Application.CellChanged.
        Public Property Formula As Object
            Get
                Return Text
            End Get
            Set(value As Object)
                ' Any value is taken without parsing, where Visio refuses a formula it cannot
                ' parse with an error; a non-string number such as 2.5 is stored as "2.5".
                If TypeOf value Is IConvertible AndAlso Not TypeOf value Is String Then
                    Text = Convert.ToString(value, CultureInfo.InvariantCulture)
                Else
                    Text = If(CStr(value), "")
                End If
                _shape.Page.Document.App.OnCellChanged(Me)
            End Set
        End Property

        ' "8.5 in", "=5" and "5" give their number; "3.5 mm" is converted to inches; anything else gives 0.
        Public Property ResultIU As Double
            Get
                ' Only a plain number with an optional unit is read; Visio evaluates the whole
                ' formula, so "=2*3" gives 6 there but 0 here, and "2 ft" gives 2 here but 24 in
                ' Visio.
                Dim m = Regex.Match(Text, "^\s*=?\s*([-+]?(?:\d+\.?\d*|\.\d+)(?:[eE][-+]?\d+)?)\s*([a-z]*)\.?\s*$", RegexOptions.IgnoreCase)
                If Not m.Success Then Return 0
                Dim v = Double.Parse(m.Groups(1).Value, CultureInfo.InvariantCulture)
                Select Case m.Groups(2).Value.ToLowerInvariant()
                    Case "mm" : Return v / 25.4
                    Case "cm" : Return v / 2.54
                End Select
                Return v
            End Get
            Set(value As Double)
                Formula = value
            End Set
        End Property

        Public ReadOnly Property Name As String
            Get
                Return _name
            End Get
        End Property

        Public ReadOnly Property Shape As Shape
            Get
                Return _shape
            End Get
        End Property
    End Class

    Public Class Masters
        Friend ReadOnly List As New List(Of Master)

        Public Function ItemU(nameU As String) As Master
            Dim m = List.Find(Function(x) String.Equals(If(x.NameU, x.Sheet.Name), nameU, StringComparison.OrdinalIgnoreCase))
            If m Is Nothing Then Throw New COMException("Invalid master name: " & nameU)
            Return m
        End Function
    End Class

    Public Class Master
        Friend ReadOnly Sheet As Shape
        ' The universal name ItemU finds; dropped shapes take the local name (Sheet.Name). Nothing: the same.
        Friend NameU As String

        Friend Sub New(name As String)
            Sheet = New Shape(Nothing, 0, name)
        End Sub
    End Class

    Public Class Window
        Friend ReadOnly App As Application
        Friend ReadOnly Document As Document
        Friend Form As System.Windows.Forms.Form
        Private _page As Page
        Private ReadOnly _selection As New Selection()
        Private ReadOnly _windows As Windows
        Private _zoom As Double = 1
        Private _zoomBehavior As VisZoomBehavior

        Friend Sub New(app As Application, doc As Document)
            Me.App = app
            Document = doc
            If doc IsNot Nothing Then _page = doc.Pages.List(0)
            _windows = New Windows(Me)
        End Sub

        Public Property Page As Object
            Get
                Return _page
            End Get
            Set(value As Object)
                _page = DirectCast(value, Page)
            End Set
        End Property

        Public ReadOnly Property Selection As Selection
            Get
                Return _selection
            End Get
        End Property

        Public Property Zoom As Double
            Get
                Return _zoom
            End Get
            Set(value As Double)
                _zoom = value
            End Set
        End Property

        Public Property ZoomBehavior As VisZoomBehavior
            Get
                Return _zoomBehavior
            End Get
            Set(value As VisZoomBehavior)
                _zoomBehavior = value
            End Set
        End Property

        Public ReadOnly Property Windows As Windows
            Get
                Return _windows
            End Get
        End Property

        Public ReadOnly Property WindowHandle32 As Integer
            Get
                ' Document windows never get a Form in this stub, so they give 0, where Visio
                ' gives the window's real handle.
                Return If(Form Is Nothing, 0, Form.Handle.ToInt32())
            End Get
        End Property
    End Class

    Public Class Windows
        Friend ReadOnly Owner As Window
        Friend ReadOnly List As New List(Of Window)

        Friend Sub New(owner As Window)
            Me.Owner = owner
        End Sub

        ' An anchor window: a real top-level form the add-in can put its own form into.
        Public Function Add(Optional bstrCaption As String = "", Optional nFlags As Object = Nothing, Optional nType As Object = Nothing,
                            Optional nLeft As Object = Nothing, Optional nTop As Object = Nothing,
                            Optional nWidth As Object = Nothing, Optional nHeight As Object = Nothing) As Window
            Dim w As New Window(Owner.App, Nothing)
            ' nFlags, nType, nLeft and nTop are ignored: the form floats as a top-level window at
            ' the default position instead of an anchor bar docked in Visio; width and height
            ' default to 300 and 700.
            w.Form = New System.Windows.Forms.Form() With {.Text = bstrCaption, .Width = If(nWidth, 300), .Height = If(nHeight, 700)}
            w.Form.Show()
            List.Add(w)
            Return w
        End Function
    End Class

    Public Class Selection
        Implements IEnumerable
        Friend ReadOnly List As New List(Of Shape)

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.ToArray().GetEnumerator()
        End Function
    End Class

End Namespace
