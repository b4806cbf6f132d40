' Handles a basketball score sheet drawn in Visio. One method checks whether a dropped shape lands
' in the timeout band and, if it does, shows a timeout dialog. Another reports whether any team
' total already holds a number, and a third blanks the roster fields. Shapes are found by their
' "Sheet.N" names, with IDs either fixed or offset from the score sheet's main shape ID.
Imports Visio = Microsoft.Office.Interop.Visio

Partial Public Class BasketballAddIn
    Inherits Microsoft.Office.Tools.AddIn


    ''' <summary>
    ''' Returns True whenever the shape's pin falls inside the timeout band, whether or not the
    ''' dialog was cancelled.
    ''' </summary>
    Public Function IsTimeoutInCoordinatesJB(ByVal Shape As Visio.Shape, ByVal Period As Integer) As Boolean
        Dim Coordinate5 As Integer
        Dim Coordinate6 As Integer
        Dim MaxX As Double
        Dim MaxY As Double

        Dim VisioShape As Visio.Shape = Common.visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item(ShapeScoreSheet)
        Dim Period1 As Visio.Shape
        Dim HeaderShape As Visio.Shape = Common.visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 28 + Common.GetMainShapeID(VisioShape))
        Dim GameClock, Timeouts As Visio.Shape
        Dim ShotClock As Visio.Shape = Common.visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1093 + Common.GetMainShapeID(VisioShape))
        Dim Quarter As Visio.Shape = Common.visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1106 + Common.GetMainShapeID(VisioShape))
        Period1 = Common.visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1141 + Common.GetMainShapeID(VisioShape))

        Coordinate5 = 742 + Common.GetMainShapeID(VisioShape) 'Timeouts
        Coordinate6 = 934 + Common.GetMainShapeID(VisioShape) 'Timeouts
        Timeouts = Nothing
        GameClock = Nothing
        Dim MinX, MinY As Double
        Dim TimeoutWindow As New frmTimeoutJ

        ' The band starts at the score sheet's left edge and is as wide as the header, not the
        ' whole sheet.
        MinX = VisioShape.Cells("PinX").ResultIU - (VisioShape.Cells("Width").ResultIU / 2)
        MaxX = MinX + HeaderShape.Cells("Width").ResultIU
        MaxY = VisioShape.Cells("PinY").ResultIU + (VisioShape.Cells("Height").ResultIU / 2)

        Timeouts = Common.visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & Coordinate6)
        ' MinY is the top edge less the stacked header, shot clock, quarter and period heights; a
        ' top of 10 with heights 0.5, 0.3, 0.3 and 0.2 gives 8.7.
        MinY = MaxY - CDbl(HeaderShape.Cells("Height").ResultIU) - CDbl(ShotClock.Cells("Height").ResultIU) - CDbl(Quarter.Cells("Height").ResultIU) - CDbl(Period1.Cells("Height").ResultIU)
        IsTimeoutInCoordinatesJB = False
        If Shape.Cells("Pinx").ResultIU > MinX And Shape.Cells("Pinx").ResultIU < MaxX Then
            ' MaxY is reused as the band's lower bound, 18 timeout-row heights below MinY; a row
            ' height of 0.1 gives 6.9, so a pin at Y 7.5 qualifies. The tests are strict, so a pin
            ' exactly on an edge is outside.
            MaxY = MinY - CDbl(Timeouts.Cells("Height").ResultIU * 18)
            If Shape.Cells("Piny").ResultIU < MinY And Shape.Cells("Piny").ResultIU > MaxY Then
                ' isCanceled is preset to True, so a timeout is created only if the dialog sets it
                ' to False.
                Common.isCanceled = True
                TimeoutWindow.ShowDialog()
                TimeoutWindow.Dispose()
                If Common.isCanceled = False Then
                    ActionWindowJ.CreateTimeOutB(Common.TimeoutTime.Min, Common.TimeoutTime.Sec)
                End If
                IsTimeoutInCoordinatesJB = True
            End If
        End If
    End Function

    ''' <summary>
    ''' Any one numeric total is enough; no later check can reset the result to False.
    ''' </summary>
    Public Function IsGameStarted() As Boolean

        Dim FieldGoalsText As Visio.Shape = Common.visioApplication.ActivePage.Shapes.Item("Sheet.549")
        Dim ThreePointsText As Visio.Shape = Common.visioApplication.ActivePage.Shapes.Item("Sheet.550")
        Dim FreeThrowsMadeText As Visio.Shape = Common.visioApplication.ActivePage.Shapes.Item("Sheet.551")
        Dim FreeThrowAttemptsText As Visio.Shape = Common.visioApplication.ActivePage.Shapes.Item("Sheet.552")
        Dim TeamFoulsText As Visio.Shape = Common.visioApplication.ActivePage.Shapes.Item("Sheet.553")

        Dim ScoreSumText As Visio.Shape = Common.visioApplication.ActivePage.Shapes.Item("Sheet.554")

        IsGameStarted = False

        ' Formula is the raw formula text, so a quoted text value is not numeric.
        If IsNumeric(FieldGoalsText.Cells("User.VisText").Formula) Then IsGameStarted = True
        If IsNumeric(ThreePointsText.Cells("User.VisText").Formula) Then IsGameStarted = True
        If IsNumeric(FreeThrowsMadeText.Cells("User.VisText").Formula) Then IsGameStarted = True
        If IsNumeric(FreeThrowAttemptsText.Cells("User.VisText").Formula) Then IsGameStarted = True
        If IsNumeric(TeamFoulsText.Cells("User.VisText").Formula) Then IsGameStarted = True

        If IsNumeric(ScoreSumText.Cells("User.VisText").Formula) Then
            IsGameStarted = True
        End If

    End Function

    Public Sub ClearCells()

        Dim CellNo As Integer = 237
        Dim VisioShape1, VisioShape2 As Visio.Shape
        Dim i As Integer

        ' There are fifteen rows: number shapes are Sheet.237 to Sheet.251, and the matching name
        ' shapes are 16 IDs higher, Sheet.253 to Sheet.267.
        For i = 0 To 14

            VisioShape1 = Common.visioApplication.ActivePage.Shapes.Item("Sheet." & CellNo + i)
            VisioShape2 = Common.visioApplication.ActivePage.Shapes.Item("Sheet." & CellNo + i + 16)

            VisioShape1.Cells("Prop.Number").Formula = StringToFormula("")
            VisioShape2.Cells("Prop.PlayerName").Formula = StringToFormula("")

        Next

    End Sub
End Class
