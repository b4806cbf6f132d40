' Totals per-player statistics stored in Visio shapes on the active page and writes each total
' back into a summary shape's User cell as a formula. Each total walks a fixed, consecutive range
' of shape IDs ("Sheet.N"), so the drawing's shape numbering must match these ranges.
' DisplayRunningScore maps a running score to a numbered cell shape, and ComputeTotalScore sums
' five player shapes and also returns the sum.
Imports Microsoft.Office.Interop.Visio
Imports Microsoft.Office.Tools
Imports System.Resources
Imports Microsoft.VisualStudio.Tools

Partial Public NotInheritable Class BasketballAddIn
    Inherits Microsoft.Office.Tools.AddIn


    Public Sub ComputeFTATotal()
        Dim i As Integer
        Dim sName As Integer
        Dim t As Double
        Dim SS As Shape 'shape to update
        Dim s As Shape  'shapes to go through

        ' The loop reads 15 shapes, Sheet.419 through Sheet.433; looking up a shape name that is
        ' not on the page raises an error.
        sName = 419 'the first starting shape in the score summary
        SS = Common.VisioApplication.ActivePage.Shapes("Sheet.487")
        t = 0
        For i = 0 To 14
            s = Common.VisioApplication.ActivePage.Shapes("Sheet." & CStr(sName + i))
            ' ResultIU reads the cell's value in internal units, so a text or blank cell
            ' contributes whatever numeric result Visio gives it.
            t = t + s.Cells("User.FTASummary").ResultIU
        Next
        'Place value in score sheet
        SS.Cells("User.FTATotal").Formula = CStr(t)
    End Sub

    Public Sub ComputeFoulTotal()
        Dim i As Integer
        Dim sName As Integer
        Dim t As Double
        Dim SS As Shape 'shape to update
        Dim s As Shape  'shapes to go through

        ' This range, Sheet.434 to Sheet.448, begins right after the FTA range ends.
        sName = 434 'the first starting shape in the score summary
        SS = Common.VisioApplication.ActivePage.Shapes("Sheet.488")
        t = 0
        For i = 0 To 14
            s = Common.VisioApplication.ActivePage.Shapes("Sheet." & CStr(sName + i))
            t = t + s.Cells("User.FoulSummary").ResultIU
        Next
        'Place value in score sheet
        SS.Cells("User.FoulTotal").Formula = CStr(t)
    End Sub

    Public Sub ComputeTPTotal()
        Dim i As Integer
        Dim sName As Integer
        Dim t As Double
        Dim SS As Shape 'shape to update
        Dim s As Shape  'shapes to go through

        ' Sheet.449 to Sheet.463, directly after the foul range.
        sName = 449 'the first starting shape in the score summary
        SS = Common.VisioApplication.ActivePage.Shapes("Sheet.489")
        t = 0
        For i = 0 To 14
            s = Common.VisioApplication.ActivePage.Shapes("Sheet." & CStr(sName + i))
            t = t + s.Cells("User.TotalPointsSummary").ResultIU
        Next
        'Place value in score sheet
        SS.Cells("User.TPTotal").Formula = CStr(t)
    End Sub

    Public Sub DisplayRunningScore(ByVal PlayerNo As Integer, ByVal Score As Integer)
        Dim s As Shape
        s = Nothing

        ' Each band adds an offset one higher than the previous band, so one shape ID is skipped
        ' between bands. For example, 39 maps to Sheet.733 and 40 maps to Sheet.735, and 121 maps
        ' to Sheet.817 and 122 maps to Sheet.819.
        If Score >= 1 And Score <= 39 Then
            s = Common.VisioApplication.ActivePage.Shapes("Sheet." & CStr(Score + 694))
        ElseIf Score >= 40 And Score <= 80 Then
            s = Common.VisioApplication.ActivePage.Shapes("Sheet." & CStr(Score + 695))
        ElseIf Score >= 81 And Score <= 121 Then
            s = Common.VisioApplication.ActivePage.Shapes("Sheet." & CStr(Score + 696))
        ElseIf Score >= 122 And Score <= 140 Then
            s = Common.VisioApplication.ActivePage.Shapes("Sheet." & CStr(Score + 697))
        End If
        ' A score of 0, a negative score or a score above 140 leaves s as Nothing, so nothing is
        ' written.
        If s IsNot Nothing Then
            s.Cells("User.PlayerNo").Formula = CStr(PlayerNo)
        End If
    End Sub

    Public Function ComputeTotalScore(ByVal PNo As Integer) As Integer
        Dim temp As Integer
        Dim ss, p1, p2, p3, p4, p5 As Shape
        temp = 0

        'Get score and all player shapes
        ss = Common.VisioApplication.ActivePage.Shapes(ShapeScoreSheet)
        p1 = Common.VisioApplication.ActivePage.Shapes("Sheet.877")
        p2 = Common.VisioApplication.ActivePage.Shapes("Sheet.878")
        p3 = Common.VisioApplication.ActivePage.Shapes("Sheet.879")
        p4 = Common.VisioApplication.ActivePage.Shapes("Sheet.880")
        p5 = Common.VisioApplication.ActivePage.Shapes("Sheet.881")

        ' CInt rounds the summed Double to the nearest integer.
        temp = CInt(Val(p1.Cells("User.Total").ResultIU) + Val(p2.Cells("User.Total").ResultIU) + Val(p3.Cells("User.Total").ResultIU) + _
            Val(p4.Cells("User.Total").ResultIU) + Val(p5.Cells("User.Total").ResultIU))
        ss.Cells("User.TotalScore").Formula = CStr(temp)

        Return temp
    End Function


    Private Sub Application_DocumentCreated(ByVal doc As Microsoft.Office.Interop.Visio.Document) Handles Application.DocumentCreated

    End Sub

End Class
