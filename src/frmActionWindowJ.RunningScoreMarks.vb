' Keeps per-period point totals on a main shape and places score marks on a grid that is laid out
' relative to that shape. The four positioning methods share one scheme. They find companion
' shapes on page 1 by adding fixed offsets to the number GetMainShapeID returns for the main
' shape. They split a score of 1 to 159 into three columns of 53 rows and turn that column and row
' into page coordinates. The line methods set both endpoints of a slash across one cell, and the
' circle methods set a circle's pin to a cell's center. The A and B variants differ only in the
' horizontal offsets of their columns.
Imports Visio = Microsoft.Office.Interop.Visio

Partial Public Class frmActionWindowJ
    Inherits System.Windows.Forms.Form

#Region "Positioning和Shape有关的元素"

    ''' <summary>
    ''' 匹配设置新Shape的总得分，支持OT，TeamB
    ''' </summary>
    ''' <param name="MainShape"></param>
    ''' <param name="Points">每个Shape得的分数，三分球得3分，两分球2分，罚球1分</param>
    ''' <remarks></remarks>
    Public Sub PutTotalQuarterPointsB(ByVal MainShape As Visio.Shape, ByVal Points As Integer)
        ' PlayingPeriod() picks the cell that receives the points: 1 to 4 map to User.1ScoreB
        ' through User.4ScoreB and 5 maps to User.OTScoreB. Any other value matches no Case, and
        ' nothing is added.
        Select Case PlayingPeriod()
            Case 1 'First Period
                ' The cell's current value is read with ResultIU and the sum is written back as a
                ' plain number formula, replacing whatever formula the cell held; for example, a
                ' total of 12 plus 3 points writes "15".
                MainShape.Cells("User.1ScoreB").Formula = CStr(MainShape.Cells("User.1ScoreB").ResultIU + Points)
            Case 2 'Second Period
                MainShape.Cells("User.2ScoreB").Formula = CStr(MainShape.Cells("User.2ScoreB").ResultIU + Points)
            Case 3 'Third Period
                MainShape.Cells("User.3ScoreB").Formula = CStr(MainShape.Cells("User.3ScoreB").ResultIU + Points)
            Case 4 'Fourth Period
                MainShape.Cells("User.4ScoreB").Formula = CStr(MainShape.Cells("User.4ScoreB").ResultIU + Points)
            Case 5 'OT
                MainShape.Cells("User.OTScoreB").Formula = CStr(MainShape.Cells("User.OTScoreB").ResultIU + Points)
        End Select
    End Sub

    ''' <summary>
    ''' 把CurrentLine的BeginX和EndX定位在当前队员所属分类
    ''' </summary>
    ''' <param name="Score">当前队员的总分，用于定位参考CurrentShape的Leftside or RightSide</param>
    ''' <param name="Shape">CurrentLine</param>
    ''' <param name="MainShape">CurrentShape，如果是左边则定位Leftside，右边定位Rightside</param>
    ''' <remarks></remarks>
    Public Sub PositionLineA(ByVal Score As Int32, ByVal Shape As Visio.Shape, ByVal MainShape As Visio.Shape)
        'BeginX及EndX定位线
        Dim CurrentShape, LeftStack, FirstCirclePosition As Visio.Shape
        Dim CurrentShapeCenterX, CurrentShapeCenterY As Double
        Dim PinX_FirstCirclePosition, PinY_FirstCirclePosition As Double
        Dim MultipeSheet As Visio.Shape
        Dim BeginX, BeginY, EndX, EndY, LineX, LineY As Double
        ' GetShapeOrder becomes the 1-based row within the chosen column; it stays 0 if Score
        ' matches none of the three branches.
        Dim GetShapeOrder As Int32 = 0

        ' Because + binds tighter than &, each offset (2, 1139, 39, 41) is added to
        ' GetMainShapeID's result before being appended to "Sheet.". CurrentShape's width and
        ' height anchor the grid, LeftStack's height pushes the first row down,
        ' FirstCirclePosition gives one cell's width and height, and MultipeSheet gives the slash
        ' size and extra column spacing.
        CurrentShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 2 + GetMainShapeID(MainShape))
        LeftStack = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1139 + GetMainShapeID(MainShape))
        FirstCirclePosition = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 39 + GetMainShapeID(MainShape))
        MultipeSheet = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 41 + GetMainShapeID(MainShape))
        ' PinX plus half the width is the reference X; subtracting CurrentShape's width from it
        ' below gives the grid's left edge.
        CurrentShapeCenterX = MainShape.Cells("PinX").ResultIU + MainShape.Cells("Width").ResultIU / 2
        'X轴
        If Score <= 53 Then
            ' Scores fall into three columns of 53 rows: 1–53, 54–106 and 107–159. Here the first
            ' column's slash starts one cell width in, and each later column is two cell widths
            ' plus two MultipeSheet widths further right.
            PinX_FirstCirclePosition = CurrentShapeCenterX - CurrentShape.Cells("Width").ResultIU + FirstCirclePosition.Cells("Width").ResultIU
            GetShapeOrder = Score
        ElseIf Score > 53 And Score <= 106 Then
            PinX_FirstCirclePosition = CurrentShapeCenterX - CurrentShape.Cells("Width").ResultIU + FirstCirclePosition.Cells("Width").ResultIU * 3 + MultipeSheet.Cells("Width").ResultIU * 2
            ' Row within the second column; Score 60 gives 60 - 53 = 7.
            GetShapeOrder = Score - 53
        ElseIf Score > 106 And Score <= 159 Then
            PinX_FirstCirclePosition = CurrentShapeCenterX - CurrentShape.Cells("Width").ResultIU + FirstCirclePosition.Cells("Width").ResultIU * 5 + MultipeSheet.Cells("Width").ResultIU * 4
            GetShapeOrder = Score - 106
        End If

        'Cursor是要加入Shape的位置
        'Y轴
        CurrentShapeCenterY = MainShape.Cells("PinY").ResultIU + MainShape.Cells("Height").ResultIU / 2
        ' Top of the first row: the reference Y minus CurrentShape's height and LeftStack's
        ' height.
        PinY_FirstCirclePosition = CurrentShapeCenterY - (CurrentShape.Cells("Height").ResultIU + LeftStack.Cells("Height").ResultIU)

        LineX = PinX_FirstCirclePosition
        ' Each row is one cell height lower, so row 7 sits 6 cell heights below the first row's
        ' top.
        LineY = PinY_FirstCirclePosition - FirstCirclePosition.Cells("Height").ResultIU * (GetShapeOrder - 1)
        ' The slash runs from the lower-left corner (LineX, LineY minus MultipeSheet height) to
        ' the upper-right corner (LineX plus MultipeSheet width, LineY) of a box hanging from the
        ' row's top.
        BeginX = LineX
        EndX = LineX + MultipeSheet.Cells("Width").ResultIU
        BeginY = LineY - MultipeSheet.Cells("Height").ResultIU
        EndY = LineY
        ' Only the four endpoint cells of the line are changed, each written as a plain number
        ' formula.
        Shape.Cells("BeginX").Formula = CStr(BeginX)
        Shape.Cells("EndX").Formula = CStr(EndX)
        Shape.Cells("BeginY").Formula = CStr(BeginY)
        Shape.Cells("EndY").Formula = CStr(EndY)

    End Sub

    ''' <summary>
    ''' 把CurrentLine的BeginX和EndX定位在当前队员所属分类
    ''' </summary>
    ''' <param name="Score">当前队员的总分，用于定位参考CurrentShape的Leftside or RightSide</param>
    ''' <param name="Shape">CurrentLine</param>
    ''' <param name="MainShape">CurrentShape，如果是左边则定位Leftside，右边定位Rightside</param>
    ''' <remarks></remarks>
    Public Sub PositionLineB(ByVal Score As Int32, ByVal Shape As Visio.Shape, ByVal MainShape As Visio.Shape)
        'BeginX及EndX定位线
        Dim CurrentShape, LeftStack, FirstCirclePosition As Visio.Shape
        Dim CurrentShapeCenterX, CurrentShapeCenterY As Double
        Dim PinX_FirstCirclePosition, PinY_FirstCirclePosition As Double
        Dim MultipeSheet As Visio.Shape
        Dim BeginX, BeginY, EndX, EndY, LineX, LineY As Double
        Dim GetShapeOrder As Int32 = 0

        ' Companion-shape lookup and Y arithmetic are the same as in PositionLineA; only the
        ' column X offsets differ.
        CurrentShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 2 + GetMainShapeID(MainShape))
        LeftStack = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1139 + GetMainShapeID(MainShape))
        FirstCirclePosition = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 39 + GetMainShapeID(MainShape))
        MultipeSheet = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 41 + GetMainShapeID(MainShape))
        CurrentShapeCenterX = MainShape.Cells("PinX").ResultIU + MainShape.Cells("Width").ResultIU / 2
        'X轴
        If Score <= 53 Then
            ' Column offsets here are 1, 3 and 5 cell widths plus 1, 3 and 5 MultipeSheet widths.
            ' Every column therefore starts one MultipeSheet width further right than in
            ' PositionLineA, with the same two-cell-plus-two-MultipeSheet spacing between columns.
            PinX_FirstCirclePosition = CurrentShapeCenterX - CurrentShape.Cells("Width").ResultIU + MultipeSheet.Cells("Width").ResultIU + FirstCirclePosition.Cells("Width").ResultIU
            GetShapeOrder = Score
        ElseIf Score > 53 And Score <= 106 Then
            PinX_FirstCirclePosition = CurrentShapeCenterX - CurrentShape.Cells("Width").ResultIU + FirstCirclePosition.Cells("Width").ResultIU * 3 + MultipeSheet.Cells("Width").ResultIU * 3
            GetShapeOrder = Score - 53
        ElseIf Score > 106 And Score <= 159 Then
            PinX_FirstCirclePosition = CurrentShapeCenterX - CurrentShape.Cells("Width").ResultIU + FirstCirclePosition.Cells("Width").ResultIU * 5 + MultipeSheet.Cells("Width").ResultIU * 5
            GetShapeOrder = Score - 106
        End If

        'Cursor是要加入Shape的位置
        'Y轴
        CurrentShapeCenterY = MainShape.Cells("PinY").ResultIU + MainShape.Cells("Height").ResultIU / 2
        PinY_FirstCirclePosition = CurrentShapeCenterY - (CurrentShape.Cells("Height").ResultIU + LeftStack.Cells("Height").ResultIU)

        LineX = PinX_FirstCirclePosition
        ' Score 107 gives row 1 of the third column, so the slash hangs from the first row's top.
        LineY = PinY_FirstCirclePosition - FirstCirclePosition.Cells("Height").ResultIU * (GetShapeOrder - 1)
        BeginX = LineX
        EndX = LineX + MultipeSheet.Cells("Width").ResultIU
        BeginY = LineY - MultipeSheet.Cells("Height").ResultIU
        EndY = LineY
        Shape.Cells("BeginX").Formula = CStr(BeginX)
        Shape.Cells("EndX").Formula = CStr(EndX)
        Shape.Cells("BeginY").Formula = CStr(BeginY)
        Shape.Cells("EndY").Formula = CStr(EndY)
    End Sub

    ''' <summary>
    ''' Sets a circle's PinX/PinY to the center of the cell that Score maps to, using the same
    ''' companion shapes, column split and row arithmetic as PositionLineA.
    ''' </summary>
    Public Sub Position3PointCircleA(ByVal Score As Int32, ByVal Shape As Visio.Shape, ByVal MainShape As Visio.Shape)
        Dim CurrentShape, LeftStack, FirstCirclePosition As Visio.Shape
        Dim CurrentShapeCenterX, CurrentShapeCenterY As Double
        Dim PinX_FirstCirclePosition, PinY_FirstCirclePosition As Double
        Dim MultipeSheet As Visio.Shape
        Dim GetShapeOrder As Int32 = 0
        Dim PinX_Final, PinY_Final As Double

        CurrentShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 2 + GetMainShapeID(MainShape))
        LeftStack = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1139 + GetMainShapeID(MainShape))
        FirstCirclePosition = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 39 + GetMainShapeID(MainShape))
        MultipeSheet = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 41 + GetMainShapeID(MainShape))
        CurrentShapeCenterX = MainShape.Cells("PinX").ResultIU + MainShape.Cells("Width").ResultIU / 2
        'X轴
        If Score <= 53 Then
            ' The first column starts at the grid's left edge itself. Later columns add 2 and 4
            ' cell widths plus 2 and 4 MultipeSheet widths, so each circle column sits one cell
            ' width left of the matching PositionLineA column. The small constants (-0.002,
            ' +0.005, +0.01) are added in internal units.
            PinX_FirstCirclePosition = CurrentShapeCenterX - CurrentShape.Cells("Width").ResultIU - 0.002
            GetShapeOrder = Score
        ElseIf Score > 53 And Score <= 106 Then
            PinX_FirstCirclePosition = CurrentShapeCenterX - CurrentShape.Cells("Width").ResultIU + FirstCirclePosition.Cells("Width").ResultIU * 2 + MultipeSheet.Cells("Width").ResultIU * 2 + 0.005
            GetShapeOrder = Score - 53
        ElseIf Score > 106 And Score <= 159 Then
            PinX_FirstCirclePosition = CurrentShapeCenterX - CurrentShape.Cells("Width").ResultIU + FirstCirclePosition.Cells("Width").ResultIU * 4 + MultipeSheet.Cells("Width").ResultIU * 4 + 0.01
            GetShapeOrder = Score - 106
        End If

        'Cursor是要加入Shape的位置
        'Y轴
        CurrentShapeCenterY = MainShape.Cells("PinY").ResultIU + MainShape.Cells("Height").ResultIU / 2
        PinY_FirstCirclePosition = CurrentShapeCenterY - (CurrentShape.Cells("Height").ResultIU + LeftStack.Cells("Height").ResultIU)

        ' Adding half a cell width and subtracting half a cell height moves from the cell's
        ' top-left corner to its center, which becomes the circle's pin.
        PinX_Final = PinX_FirstCirclePosition + FirstCirclePosition.Cells("Width").ResultIU / 2
        ' Score 1 gives row 1, so PinY is the first row's top minus half a cell height.
        PinY_Final = PinY_FirstCirclePosition - FirstCirclePosition.Cells("Height").ResultIU * (GetShapeOrder - 1) - FirstCirclePosition.Cells("Height").ResultIU / 2

        ' Only the pin cells are written, so the circle keeps its own size.
        Shape.Cells("PinX").Formula = CStr(PinX_Final)
        Shape.Cells("PinY").Formula = CStr(PinY_Final)
    End Sub

    ''' <summary>
    ''' Places a circle at a cell center exactly as Position3PointCircleA does, but with the column
    ''' offsets of the B layout.
    ''' </summary>
    Public Sub Position3PointCircleB(ByVal Score As Int32, ByVal Shape As Visio.Shape, ByVal MainShape As Visio.Shape)
        Dim CurrentShape, LeftStack, FirstCirclePosition As Visio.Shape
        Dim CurrentShapeCenterX, CurrentShapeCenterY As Double
        Dim PinX_FirstCirclePosition, PinY_FirstCirclePosition As Double
        Dim MultipeSheet As Visio.Shape
        Dim GetShapeOrder As Int32 = 0
        Dim PinX_Final, PinY_Final As Double

        CurrentShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 2 + GetMainShapeID(MainShape))
        LeftStack = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1139 + GetMainShapeID(MainShape))
        FirstCirclePosition = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 39 + GetMainShapeID(MainShape))
        MultipeSheet = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 41 + GetMainShapeID(MainShape))
        CurrentShapeCenterX = MainShape.Cells("PinX").ResultIU + MainShape.Cells("Width").ResultIU / 2
        'X轴
        If Score <= 53 Then
            ' Column offsets are 2c+1m-0.025, 3c+4m+0.005 and 5c+6m+0.005, where c is a cell width
            ' and m a MultipeSheet width. Against PositionLineB's columns, the circle starts one
            ' cell width further right in the first column and one MultipeSheet width further
            ' right in the other two.
            PinX_FirstCirclePosition = CurrentShapeCenterX - CurrentShape.Cells("Width").ResultIU + FirstCirclePosition.Cells("Width").ResultIU * 2 + MultipeSheet.Cells("Width").ResultIU - 0.025
            GetShapeOrder = Score
        ElseIf Score > 53 And Score <= 106 Then
            PinX_FirstCirclePosition = CurrentShapeCenterX - CurrentShape.Cells("Width").ResultIU + FirstCirclePosition.Cells("Width").ResultIU * 3 + MultipeSheet.Cells("Width").ResultIU * 4 + 0.005
            GetShapeOrder = Score - 53
        ElseIf Score > 106 And Score <= 159 Then
            PinX_FirstCirclePosition = CurrentShapeCenterX - CurrentShape.Cells("Width").ResultIU + FirstCirclePosition.Cells("Width").ResultIU * 5 + MultipeSheet.Cells("Width").ResultIU * 6 + 0.005
            ' Score 110 gives 110 - 106 = row 4 of the third column.
            GetShapeOrder = Score - 106
        End If

        'Cursor是要加入Shape的位置
        'Y轴
        CurrentShapeCenterY = MainShape.Cells("PinY").ResultIU + MainShape.Cells("Height").ResultIU / 2
        PinY_FirstCirclePosition = CurrentShapeCenterY - (CurrentShape.Cells("Height").ResultIU + LeftStack.Cells("Height").ResultIU)

        PinX_Final = PinX_FirstCirclePosition + FirstCirclePosition.Cells("Width").ResultIU / 2
        ' For row 4 the pin sits 3.5 cell heights below the first row's top: 3 rows down plus half
        ' a cell.
        PinY_Final = PinY_FirstCirclePosition - FirstCirclePosition.Cells("Height").ResultIU * (GetShapeOrder - 1) - FirstCirclePosition.Cells("Height").ResultIU / 2

        Shape.Cells("PinX").Formula = CStr(PinX_Final)
        Shape.Cells("PinY").Formula = CStr(PinY_Final)
    End Sub

#End Region

End Class
