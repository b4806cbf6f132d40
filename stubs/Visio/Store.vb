' Stand-in for Visio's drawing, template and stencil files: a plain line-based text format of its own.
'   # comment            (blank lines too are ignored)
'   page <name>          a page; "cell" lines straight after it are its page sheet's cells
'   shape <ID> <name>    a shape on the last page (name may hold spaces)
'   master <name>        a master of a stencil (its cells follow)
'   nameu <name>         the last master's universal name, where it differs from its local name
'   cell <Name> <formula>  a cell of the last page/shape/master; the formula is the rest of the line, "\n" a line break
Imports System.Globalization
Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop.Visio

Namespace VisioStandIn

    Friend Module Store

        ' Relative paths are taken from the current folder; "\" counts as a separator; the file name's case is not significant.
        Function Resolve(path As String) As String
            path = System.IO.Path.GetFullPath(path.Replace("\"c, System.IO.Path.DirectorySeparatorChar))
            Dim dir = System.IO.Path.GetDirectoryName(path)
            If Not File.Exists(path) AndAlso Directory.Exists(dir) Then
                For Each f In Directory.GetFiles(dir)
                    If String.Equals(System.IO.Path.GetFileName(f), System.IO.Path.GetFileName(path), StringComparison.OrdinalIgnoreCase) Then Return f
                Next
            End If
            Return path
        End Function

        Function Num(v As Double) As String
            Return v.ToString(CultureInfo.InvariantCulture)
        End Function

        Sub Read(d As Document, path As String)
            If Not File.Exists(path) Then Throw New COMException("File not found: " & path)
            Dim page As Page = Nothing
            Dim target As Shape = Nothing
            For Each raw In File.ReadAllLines(path)
                Dim line = raw.TrimStart()
                If line = "" OrElse line.StartsWith("#") Then Continue For
                Dim parts = line.Split(New Char() {" "c}, 2)
                Dim rest = If(parts.Length > 1, parts(1), "")
                Select Case parts(0).ToLowerInvariant()
                    Case "page"
                        page = New Page(d, rest)
                        d.Pages.List.Add(page)
                        target = page.PageSheet
                    Case "shape"
                        Dim p = rest.Split(New Char() {" "c}, 2)
                        target = page.Shapes.Add(CInt(p(0)), If(p.Length > 1, p(1), "Sheet." & p(0)))
                    Case "master"
                        Dim m As New Master(rest)
                        d.Masters.List.Add(m)
                        target = m.Sheet
                    Case "nameu"
                        d.Masters.List(d.Masters.List.Count - 1).NameU = rest
                    Case "cell"
                        Dim p = rest.Split(New Char() {" "c}, 2)
                        target.Cells(p(0)).Text = If(p.Length > 1, p(1), "").Replace("\r", vbCr).Replace("\n", vbLf)
                    Case Else
                        Throw New COMException("Bad line in " & path & ": " & raw)
                End Select
            Next
        End Sub

        Sub Write(d As Document, path As String)
            Dim w As New System.Text.StringBuilder()
            For Each p In d.Pages.List
                w.AppendLine("page " & p.Name)
                Cells(w, p.PageSheet)
                For Each s In p.Shapes.List
                    w.AppendLine("shape " & s.ID & " " & s.Name)
                    Cells(w, s)
                Next
            Next
            For Each m In d.Masters.List
                w.AppendLine("master " & m.Sheet.Name)
                If m.NameU IsNot Nothing Then w.AppendLine("nameu " & m.NameU)
                Cells(w, m.Sheet)
            Next
            File.WriteAllText(path, w.ToString())
        End Sub

        Private Sub Cells(w As System.Text.StringBuilder, s As Shape)
            For Each c In s.CellList.Values
                w.AppendLine("cell " & c.Name & " " & c.Text.Replace(vbCr, "\r").Replace(vbLf, "\n"))
            Next
        End Sub

    End Module

End Namespace
