' Draws running-score marks on the fifth page of the active Visio document, where each scored
' point has a fixed cell in a grid and a matching pair of pre-existing text shapes.
' PutRunningScoreB writes the player number and a minute label into the text shapes for a point
' total, then creates a line or circles and passes them to PositionRunningScoreB.
' PositionRunningScoreA turns a point number into cell coordinates using the sizes of fixed
' reference shapes on that page, then reshapes, centres or colours the shape it is given, calling
' CreateArcFreeThrowA for arcs. All geometry is read live from those page shapes, so resizing or
' renaming them moves or breaks every mark.
Imports Microsoft.Office.Tools.Ribbon
Imports System.Windows.Forms
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices
Partial Public Class frmActionWindowJ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Places Shapex in the grid cell for Points (1 to 186). cndShot picks the treatment: 2 or 3
    ''' make Shapex a line across the cell, 3 also adds a circle, and 4 centres and fills Shapex,
    ''' with ArcShape choosing an optional arc. Any other cndShot computes the position but changes
    ''' nothing.
    ''' </summary>
    Public Sub PositionRunningScoreA(ByVal Shapex As Microsoft.Office.Interop.Visio.Shape, _
                                     ByVal Points As Integer, _
                                     ByVal cndShot As Integer, _
                                     ByVal ArcShape As Integer)

        Dim posX As Double = 0
        Dim posY As Double = 0
        Dim NewX As Double = 0
        Dim newy As Double = 0
        Dim ShapeCircle As Microsoft.Office.Interop.Visio.Shape = Nothing

        Dim scoreX As Double
        Dim scoreY As Double

        Dim ShapeScore As Microsoft.Office.Interop.Visio.Shape

        ' Pages are taken by position (the fifth page) and shapes by name, so reordering pages or
        ' renaming shapes breaks the lookup; Visio raises an error rather than returning Nothing
        ' when a name is absent.
        ShapeScore = DirectCast(DirectCast(DirectCast(DirectCast(DirectCast _
                        (visioApplication.ActiveDocument, _
                        Microsoft.Office.Interop.Visio.IVDocument) _
                        .Pages, _
                        Microsoft.Office.Interop.Visio.IVPages) _
                        .Item(5), _
                        Microsoft.Office.Interop.Visio.IVPage) _
                        .Shapes, _
                        Microsoft.Office.Interop.Visio.IVShapes) _
                        .Item("Running Score"), _
                        Microsoft.Office.Interop.Visio.Shape)

        ' The sizes of these fixed shapes set the grid: Sheet.6's height is the gap above the
        ' first row, the widths of Sheet.31 and Sheet.32 are the margin before the first column,
        ' and Sheet.823's width and height are the size of one cell.
        Dim ShapeScoreStart As Microsoft.Office.Interop.Visio.Shape
        Dim Shape23 As Microsoft.Office.Interop.Visio.Shape
        Dim ShapeLabelBeg As Microsoft.Office.Interop.Visio.Shape
        Dim ShapeLabelEnd As Microsoft.Office.Interop.Visio.Shape
        ShapeScoreStart = DirectCast(DirectCast(DirectCast(DirectCast(DirectCast _
                        (visioApplication.ActiveDocument, _
                        Microsoft.Office.Interop.Visio.IVDocument) _
                        .Pages, _
                        Microsoft.Office.Interop.Visio.IVPages) _
                        .Item(5), _
                        Microsoft.Office.Interop.Visio.IVPage) _
                        .Shapes, _
                        Microsoft.Office.Interop.Visio.IVShapes) _
                          .Item("Sheet." & 6), _
                        Microsoft.Office.Interop.Visio.Shape)

        Shape23 = DirectCast(DirectCast(DirectCast(DirectCast(DirectCast _
                              (visioApplication.ActiveDocument, _
                               Microsoft.Office.Interop.Visio.IVDocument) _
                               .Pages, _
                              Microsoft.Office.Interop.Visio.IVPages) _
                             .Item(5), _
                             Microsoft.Office.Interop.Visio.IVPage) _
                             .Shapes, _
                             Microsoft.Office.Interop.Visio.IVShapes) _
                             .Item("Sheet." & 31), _
                             Microsoft.Office.Interop.Visio.Shape)

        ShapeLabelBeg = DirectCast(DirectCast(DirectCast(DirectCast(DirectCast _
                                (visioApplication.ActiveDocument, _
                                 Microsoft.Office.Interop.Visio.IVDocument) _
                                 .Pages, _
                                Microsoft.Office.Interop.Visio.IVPages) _
                               .Item(5), _
                               Microsoft.Office.Interop.Visio.IVPage) _
                               .Shapes, _
                               Microsoft.Office.Interop.Visio.IVShapes) _
                               .Item("Sheet." & 32), _
                               Microsoft.Office.Interop.Visio.Shape)

        ShapeLabelEnd = DirectCast(DirectCast(DirectCast(DirectCast(DirectCast _
                                    (visioApplication.ActiveDocument, _
                                     Microsoft.Office.Interop.Visio.IVDocument) _
                                     .Pages, _
                                    Microsoft.Office.Interop.Visio.IVPages) _
                                    .Item(5), _
                                    Microsoft.Office.Interop.Visio.IVPage) _
                                    .Shapes, _
                                    Microsoft.Office.Interop.Visio.IVShapes) _
                                   .Item("Sheet." & 823), _
                                   Microsoft.Office.Interop.Visio.Shape)

        Dim addbyy As Double
        Dim addbyx As Double
        addbyy = 0
        addbyx = 0

        ' With the pin at the shape's centre, these give the left and top edges of the Running
        ' Score shape, in internal units (inches).
        scoreX = ShapeScore.Cells("PinX").ResultIU - _
         ShapeScore.Cells("Width").ResultIU / 2
        scoreY = ShapeScore.Cells("PinY").ResultIU + _
                 ShapeScore.Cells("Height").ResultIU / 2

        ' Left edge of the first cell: the score's left edge plus the two margin widths.
        NewX = scoreX + Shape23.Cells("Width").ResultIU + _
                        ShapeLabelBeg.Cells("Width").ResultIU

        posX = NewX + ShapeLabelEnd.Cells("Width").ResultIU

        newy = scoreY - ShapeScoreStart.Cells("Height").ResultIU

        posY = newy - ShapeLabelEnd.Cells("Height").ResultIU


        ' Points fall into bands of 31. Within a band, addbyy counts cells to the right (0 to 30),
        ' and addbyx moves the band down in steps of six cell heights, starting at two. For
        ' example, Points = 40 is in the second band, giving addbyy = 8 and addbyx = 8 × cell
        ' height.
        If Points >= 1 And Points <= 31 Then

            addbyy = Points - 1
            addbyx = ShapeLabelEnd.Cells("Height").ResultIU * 2
        ElseIf Points >= 32 And Points <= 62 Then
            addbyy = Points - 31 - 1
            addbyx = ShapeLabelEnd.Cells("Height").ResultIU * 8
        ElseIf Points >= 63 And Points <= 93 Then
            addbyy = Points - 62 - 1
            addbyx = ShapeLabelEnd.Cells("Height").ResultIU * 14
        ElseIf Points >= 94 And Points <= 124 Then
            addbyy = Points - 93 - 1
            addbyx = ShapeLabelEnd.Cells("Height").ResultIU * 20
        ElseIf Points >= 125 And Points <= 155 Then
            addbyy = Points - 124 - 1
            addbyx = ShapeLabelEnd.Cells("Height").ResultIU * 26
        ElseIf Points >= 156 And Points <= 186 Then
            addbyy = Points - 155 - 1
            addbyx = ShapeLabelEnd.Cells("Height").ResultIU * 32
        End If

        ' These values replace the ones computed above. A Points value outside 1 to 186 leaves
        ' both offsets at zero, so the cell lands in the first column, two cell heights above the
        ' first band. NewX and posX are the cell's left and right edges; newy and posY are its top
        ' and bottom.
        NewX = NewX + ShapeLabelEnd.Cells("Width").ResultIU * addbyy
        posX = NewX + ShapeLabelEnd.Cells("Width").ResultIU

        newy = scoreY - ShapeScoreStart.Cells("Height").ResultIU - addbyx

        posY = newy - ShapeLabelEnd.Cells("Height").ResultIU

        ' For a line, the begin point is the cell's top-right corner and the end point is its
        ' bottom-left corner. The Double values become formula text through VB's implicit
        ' conversion.
        If cndShot = 2 Or cndShot = 3 Then

            Shapex.Cells("BeginX").Formula = posX
            Shapex.Cells("EndX").Formula = NewX

            Shapex.Cells("BeginY").Formula = newy
            Shapex.Cells("EndY").Formula = posY

            If cndShot = 3 Then
                ' The added circle is positioned separately from Shapex, which stays a line.
                ShapeCircle = CreateOfficialCircle(0, "3.5 mm", "3.5 mm", "=THEMEGUARD(RGB(0,0,0))", 5)
                ShapeCircle.Cells("Pinx").ResultIU = NewX + ShapeLabelEnd.Cells("Width").ResultIU / 2 - 0.005

                ' The two height terms reduce to newy + h/2, so the circle's pin is half a cell
                ' height above the cell's top edge, nudged by 0.005 in. The horizontal pin is the
                ' cell's centre less 0.005 in.
                ShapeCircle.Cells("Piny").ResultIU = newy + ShapeLabelEnd.Cells("Height").ResultIU - ShapeLabelEnd.Cells("Height").ResultIU / 2 + 0.005
            End If

        ElseIf cndShot = 4 Then
            ' The arc is anchored at the cell's top-left corner. Any ArcShape other than 1 or 2
            ' draws no arc, but Shapex is still centred and filled below.
            If ArcShape = 1 Then
                Call CreateArcFreeThrowA(NewX, newy, 1)
            ElseIf ArcShape = 2 Then
                Call CreateArcFreeThrowA(NewX, newy, 2)
            End If

            ' Centres Shapex in the cell, with a 0.005 in nudge left and up.
            Shapex.Cells("Pinx").Formula = NewX + ShapeLabelEnd.Cells("Width").ResultIU / 2 - 0.005

            Shapex.Cells("Piny").Formula = newy - ShapeLabelEnd.Cells("Height").ResultIU / 2 + 0.005


            Dim colorback As String
            Dim strbl As String

            ' The foreground fill is set to red. The background fill is a theme-guarded shade
            ' derived from the shape's own FillForegnd, so it follows whatever the foreground
            ' holds. Both strings go through Database.StringToFormula before they are assigned.
            colorback = "=THEMEGUARD(SHADE(FillForegnd,LUMDIFF(THEME(FillColor),THEME(FillColor2))))"
            strbl = "=THEMEGUARD(RGB(255,0,0))"
            Shapex.Cells("FillForegnd").Formula = Database.StringToFormula(strbl)
            Shapex.Cells("FillBkgnd").Formula = Database.StringToFormula(colorback)
        End If

    End Sub
    ''' <summary>
    ''' Copies the page-5 shape Sheet.1195 to (pinx, piny) with CopyShape. When cnd = 2, the copy's
    ''' width is doubled and it is shifted left.
    ''' </summary>
    Public Sub CreateArcFreeThrowA(ByVal pinx As Double, ByVal piny As Double, ByVal cnd As Integer)
        Dim ShapeCircle As Microsoft.Office.Interop.Visio.Shape
        ShapeCircle = CopyShape(visioApplication.ActiveDocument, _
                pinx, piny, _
                DirectCast(DirectCast(DirectCast(DirectCast(DirectCast _
               (visioApplication.ActiveDocument, _
              Microsoft.Office.Interop.Visio.IVDocument) _
              .Pages, _
             Microsoft.Office.Interop.Visio.IVPages) _
             .Item(5), _
             Microsoft.Office.Interop.Visio.IVPage) _
              .Shapes, _
             Microsoft.Office.Interop.Visio.IVShapes) _
             .Item("Sheet." & 1195), _
             Microsoft.Office.Interop.Visio.Shape))

        ' The shift is a quarter of the new width, which is half the old one. If the copy is
        ' centred on pinx, its right edge stays put and it grows only leftward: a 0.1 in copy
        ' becomes 0.2 in with its centre at pinx − 0.05. Any cnd other than 2 leaves the copy as
        ' placed.
        If cnd = 2 Then
            ShapeCircle.Cells("Width").Formula = ShapeCircle.Cells("Width").ResultIU * 2
            ShapeCircle.Cells("Pinx").Formula = pinx - ShapeCircle.Cells("Width").ResultIU / 2 / 2
            ShapeCircle.Cells("Piny").Formula = piny
        End If
    End Sub
    ''' <summary>
    ''' Same as CreateArcFreeThrowA, except that it copies Sheet.1196.
    ''' </summary>
    Public Sub CreateArcFreeThrowB(ByVal pinx As Double, ByVal piny As Double, ByVal cnd As Integer)
        Dim ShapeCircle As Microsoft.Office.Interop.Visio.Shape
        ShapeCircle = CopyShape(visioApplication.ActiveDocument, _
                pinx, piny, _
                DirectCast(DirectCast(DirectCast(DirectCast(DirectCast _
               (visioApplication.ActiveDocument, _
              Microsoft.Office.Interop.Visio.IVDocument) _
              .Pages, _
             Microsoft.Office.Interop.Visio.IVPages) _
             .Item(5), _
             Microsoft.Office.Interop.Visio.IVPage) _
              .Shapes, _
             Microsoft.Office.Interop.Visio.IVShapes) _
             .Item("Sheet." & 1196), _
             Microsoft.Office.Interop.Visio.Shape))

        ' Doubles the width and keeps the right edge fixed, as in the A variant, given a copy
        ' centred on pinx.
        If cnd = 2 Then
            ShapeCircle.Cells("Width").Formula = ShapeCircle.Cells("Width").ResultIU * 2
            ShapeCircle.Cells("Pinx").Formula = pinx - ShapeCircle.Cells("Width").ResultIU / 2 / 2
            ShapeCircle.Cells("Piny").Formula = piny

        End If

    End Sub
    ''' <summary>
    ''' Records one scoring event for point total TotalPoints. It fills that point's number and
    ''' minute text shapes with Pno and a minute label, then draws the mark for cndShot. For cndShot
    ''' 4, ShotsMade (1 to 3) decides how many circles are drawn and for which point totals.
    ''' </summary>
    Public Sub PutRunningScoreB(ByVal Pno As Integer, ByVal TotalPoints As Integer, ByVal cndShot As Integer, _
                             ByVal ShotsMade As Integer)

        Dim ShapeScore As Microsoft.Office.Interop.Visio.Shape
        ShapeScore = DirectCast(DirectCast(DirectCast(DirectCast(DirectCast _
                        (visioApplication.ActiveDocument, _
                        Microsoft.Office.Interop.Visio.IVDocument) _
                        .Pages, _
                        Microsoft.Office.Interop.Visio.IVPages) _
                        .Item(5), _
                        Microsoft.Office.Interop.Visio.IVPage) _
                        .Shapes, _
                        Microsoft.Office.Interop.Visio.IVShapes) _
                        .Item("Running Score"), _
                        Microsoft.Office.Interop.Visio.Shape)

        Dim shapecircle As Microsoft.Office.Interop.Visio.Shape
        shapecircle = Nothing

        Dim Shapeline As Microsoft.Office.Interop.Visio.Shape
        Shapeline = Nothing

        Dim ShapeScoreStart As Microsoft.Office.Interop.Visio.Shape
        Dim Shape23 As Microsoft.Office.Interop.Visio.Shape
        Dim ShapeLabelBeg As Microsoft.Office.Interop.Visio.Shape

        ShapeScoreStart = DirectCast(DirectCast(DirectCast(DirectCast(DirectCast _
                        (visioApplication.ActiveDocument, _
                        Microsoft.Office.Interop.Visio.IVDocument) _
                        .Pages, _
                        Microsoft.Office.Interop.Visio.IVPages) _
                        .Item(5), _
                        Microsoft.Office.Interop.Visio.IVPage) _
                        .Shapes, _
                        Microsoft.Office.Interop.Visio.IVShapes) _
                          .Item("Sheet." & 6), _
                        Microsoft.Office.Interop.Visio.Shape)

        Shape23 = DirectCast(DirectCast(DirectCast(DirectCast(DirectCast _
                              (visioApplication.ActiveDocument, _
                               Microsoft.Office.Interop.Visio.IVDocument) _
                               .Pages, _
                              Microsoft.Office.Interop.Visio.IVPages) _
                             .Item(5), _
                             Microsoft.Office.Interop.Visio.IVPage) _
                             .Shapes, _
                             Microsoft.Office.Interop.Visio.IVShapes) _
                             .Item("Sheet." & 31), _
                             Microsoft.Office.Interop.Visio.Shape)

        ShapeLabelBeg = DirectCast(DirectCast(DirectCast(DirectCast(DirectCast _
                                (visioApplication.ActiveDocument, _
                                 Microsoft.Office.Interop.Visio.IVDocument) _
                                 .Pages, _
                                Microsoft.Office.Interop.Visio.IVPages) _
                               .Item(5), _
                               Microsoft.Office.Interop.Visio.IVPage) _
                               .Shapes, _
                               Microsoft.Office.Interop.Visio.IVShapes) _
                               .Item("Sheet." & 32), _
                               Microsoft.Office.Interop.Visio.Shape)


        Dim PosHold As Integer

        Dim BeginFinal As Integer
        Dim EndFinal As Integer

        Dim Shapetext1 As Microsoft.Office.Interop.Visio.Shape

        Dim Shapetext2 As Microsoft.Office.Interop.Visio.Shape

        Shapetext1 = Nothing
        Shapetext2 = Nothing

        ' Base sheet numbers for the two rows of text shapes. The shape for a point total is named
        ' "Sheet." plus (base + TotalPoints − 1). For example, TotalPoints = 10 uses Sheet.646 for
        ' the player number and Sheet.274 for the minute label.
        BeginFinal = 265
        PosHold = 637
        EndFinal = 1009

        Dim PutMinutes As String
        PutMinutes = "0"


        ' Whole minutes win when MinuteVal is positive. Otherwise seconds map to "1/2" (30–59),
        ' "1/4" (15–29) or "0" (0–14); for instance, MinuteVal 0 with SecondVal 20 gives "1/4".
        ' Seconds outside 0–59 keep the default "0".
        If Common.MinuteVal > 0 Then
            PutMinutes = Common.MinuteVal

        ElseIf Common.SecondVal >= 30 And Common.SecondVal <= 59 Then
            PutMinutes = "1/2"
        ElseIf Common.SecondVal >= 15 And Common.SecondVal <= 29 Then
            PutMinutes = "1/4"
        ElseIf Common.SecondVal >= 0 And Common.SecondVal <= 14 Then
            PutMinutes = "0"
        End If


        Shapetext1 = DirectCast(DirectCast(DirectCast(DirectCast(DirectCast _
                      (visioApplication.ActiveDocument, _
                      Microsoft.Office.Interop.Visio.IVDocument) _
                      .Pages, _
                     Microsoft.Office.Interop.Visio.IVPages) _
                     .Item(5), _
                     Microsoft.Office.Interop.Visio.IVPage) _
                      .Shapes, _
                     Microsoft.Office.Interop.Visio.IVShapes) _
                     .Item("Sheet." & PosHold + TotalPoints - 1), _
                     Microsoft.Office.Interop.Visio.Shape)

        ' The Integer Pno is passed straight to Database.StringToFormula, so its text form is what
        ' gets stored.
        Shapetext1.Cells("User.VisText").Formula = Database.StringToFormula(Pno)

        Shapetext2 = DirectCast(DirectCast(DirectCast(DirectCast(DirectCast _
                      (visioApplication.ActiveDocument, _
                      Microsoft.Office.Interop.Visio.IVDocument) _
                      .Pages, _
                     Microsoft.Office.Interop.Visio.IVPages) _
                     .Item(5), _
                     Microsoft.Office.Interop.Visio.IVPage) _
                      .Shapes, _
                     Microsoft.Office.Interop.Visio.IVShapes) _
                     .Item("Sheet." & BeginFinal + TotalPoints - 1), _
                     Microsoft.Office.Interop.Visio.Shape)


        Shapetext2.Cells("User.VisText").Formula = Database.StringToFormula(PutMinutes)


        ' Cases 2 and 3 get a single line from CreateFoulLine; any cndShot other than 2, 3 or 4
        ' writes the text but draws nothing.
        If cndShot = 2 Or cndShot = 3 Then
            Shapeline = CreateFoulLine(5)
            PositionRunningScoreB(Shapeline, TotalPoints, cndShot, 0)

        ElseIf cndShot = 4 Then
            ' One successful shot gets one red-outlined circle, placed at the current point total.
            If ShotsMade = 1 Then
                shapecircle = CreateOfficialCircle(1, "3.5 mm", "3.5 mm", "=THEMEGUARD(RGB(255,0,0))", 5)
                ' For a counted foul, the text shapes for the previous point total (base +
                ' TotalPoints − 2) are cleared in both rows before the circle is placed, and the
                ' last argument becomes 1 instead of 0.
                If Common.IsCountedFoul = True Then
                    'CountFoul
                    Dim ShapeFoul As Microsoft.Office.Interop.Visio.Shape
                    Dim ShapeFouls As Microsoft.Office.Interop.Visio.Shape

                    ShapeFoul = Nothing
                    ShapeFouls = Nothing

                    ShapeFoul = DirectCast(DirectCast(DirectCast(DirectCast(DirectCast _
                                  (visioApplication.ActiveDocument, _
                                  Microsoft.Office.Interop.Visio.IVDocument) _
                                  .Pages, _
                                 Microsoft.Office.Interop.Visio.IVPages) _
                                 .Item(5), _
                                 Microsoft.Office.Interop.Visio.IVPage) _
                                  .Shapes, _
                                 Microsoft.Office.Interop.Visio.IVShapes) _
                                 .Item("Sheet." & PosHold + TotalPoints - 1 - 1), _
                                 Microsoft.Office.Interop.Visio.Shape)
                    ShapeFouls = DirectCast(DirectCast(DirectCast(DirectCast(DirectCast _
                                  (visioApplication.ActiveDocument, _
                                  Microsoft.Office.Interop.Visio.IVDocument) _
                                  .Pages, _
                                 Microsoft.Office.Interop.Visio.IVPages) _
                                 .Item(5), _
                                 Microsoft.Office.Interop.Visio.IVPage) _
                                  .Shapes, _
                                 Microsoft.Office.Interop.Visio.IVShapes) _
                                 .Item("Sheet." & BeginFinal + TotalPoints - 1 - 1), _
                                 Microsoft.Office.Interop.Visio.Shape)
                    ' Both rows are cleared only when the previous point's number text is not
                    ' empty; the minute text is not checked on its own.
                    If Database.StringToFormula(ShapeFoul.Cells("User.VisText").Formula) <> "" Then
                        ShapeFoul.Cells("User.VisText").Formula = Database.StringToFormula("")
                        ShapeFouls.Cells("User.VisText").Formula = Database.StringToFormula("")

                    End If


                    PositionRunningScoreB(shapecircle, TotalPoints, cndShot, 1)

                Else

                    PositionRunningScoreB(shapecircle, TotalPoints, cndShot, 0)
                End If
            ElseIf ShotsMade = 2 Then
                shapecircle = CreateOfficialCircle(1, "3.5 mm", "3.5 mm", "=THEMEGUARD(RGB(255,0,0))", 5)
                PositionRunningScoreB(shapecircle, TotalPoints - 1, cndShot, 0)

                shapecircle = CreateOfficialCircle(1, "3.5 mm", "3.5 mm", "=THEMEGUARD(RGB(255,0,0))", 5)
                PositionRunningScoreB(shapecircle, TotalPoints, cndShot, 1)


            ElseIf ShotsMade = 3 Then
                ' Three shots cover the last three totals, for example 18, 19 and 20 when
                ' TotalPoints = 20, with last argument 2 on the final circle. Any ShotsMade
                ' outside 1 to 3 draws nothing.
                shapecircle = CreateOfficialCircle(1, "3.5 mm", "3.5 mm", "=THEMEGUARD(RGB(255,0,0))", 5)
                PositionRunningScoreB(shapecircle, TotalPoints - 2, cndShot, 0)

                shapecircle = CreateOfficialCircle(1, "3.5 mm", "3.5 mm", "=THEMEGUARD(RGB(255,0,0))", 5)
                PositionRunningScoreB(shapecircle, TotalPoints - 1, cndShot, 0)

                shapecircle = CreateOfficialCircle(1, "3.5 mm", "3.5 mm", "=THEMEGUARD(RGB(255,0,0))", 5)
                PositionRunningScoreB(shapecircle, TotalPoints, cndShot, 2)

            End If
        End If


    End Sub

End Class
