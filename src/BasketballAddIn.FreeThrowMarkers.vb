' Places free-throw shapes on a Visio scoresheet page and records each result on the shooting
' player's row. PositionFreeThrow finds the player's row among fixed page shapes and works out an
' x/y spot from the period column and the row's stored cursor. It moves the dropped shape there,
' colours each attempt through ChangeFreeThrowColor, and calls SendQueMarker for made throws. The
' cursor lives in the User.VisThrowUser and User.VisThrowCount cells of the period's row shape, so
' each call continues where the previous call for that player and period stopped.
Imports Microsoft.Office.Interop.Visio
Imports Visio = Microsoft.Office.Interop.Visio

Partial Public NotInheritable Class BasketballAddIn
    Inherits Microsoft.Office.Tools.AddIn

    ''' <summary>
    ''' Attempts values 1 to 3 are handled by the Select below. Any other value matches no Case, so
    ''' the shape is not pinned vertically and nothing is coloured, but the attempt string, cursor
    ''' and count cells after the Select are still updated.
    ''' </summary>
    Public Sub PositionFreeThrow(ByVal Pno As Integer, ByVal Attempts As Integer, ByVal Period As Integer, ByVal Shape As Visio.Shape)
        Dim QuarterWidth As Double
        Dim PlayerStart As Integer
        Dim ShotsMade As Integer
        Dim Distance As Double
        Dim CalcC As Double
        Dim i As Integer
        Dim ShapeStart As Integer
        Dim Quarters As Integer
        Dim ThrowString As String = ""
        ShotsMade = 0
        Quarters = 0
        QuarterWidth = 0
        Dim PointX As Double
        Dim PointY As Double
        Dim PlayerNumber As Integer

        'Get page and Initialize variables
        Dim Scoresheet As Visio.Shape
        Dim QueMarker As Visio.Shape
        Dim ShapeMarker As Visio.Shape
        Dim Circle As Visio.Shape
        Dim PlayerShape As Visio.Shape = Nothing
        ' All page shapes are looked up by fixed sheet names, so the page layout must contain
        ' exactly these shapes.
        Scoresheet = visioApplication.ActivePage.Shapes(ShapeScoreSheet)
        Dim LineHorizontal As Visio.Shape
        Dim LineVertical As Visio.Shape
        Dim PlayerHeader As Visio.Shape = visioApplication.ActivePage.Shapes("Sheet.253")
        Circle = visioApplication.ActivePage.Shapes("Sheet.4")
        ShapeMarker = visioApplication.ActivePage.Shapes("Sheet.274")
        QueMarker = visioApplication.ActivePage.Shapes("Sheet.337")
        LineHorizontal = visioApplication.ActivePage.Shapes("Sheet.862")
        LineVertical = visioApplication.ActivePage.Shapes("Sheet.252")
        Dim ShapeTemp As Visio.Shape
        Dim ShapeLoop As Visio.Shape
        Dim ThrowAttempts As String
        Dim ThrowNumber As Integer
        Dim AttemptsString As String
        Dim ThrowCount As Double = 0

        'Get Scoresheet page

        Distance = 0
        ' Player rows are read as 15 consecutive sheet IDs starting here, Sheet.237 to Sheet.251.
        PlayerStart = 237
        ' Before the loop, this first row shape is used only for its width in PeriodOffset.
        ShapeTemp = visioApplication.ActivePage.Shapes("Sheet." & PlayerStart)

        'Get distance to start of shots depending on the quarter
        CalcC = LineHorizontal.Cells("Height").ResultIU + LineVertical.Cells("Height").ResultIU
        Dim PeriodOffset As Double
        Dim count As Integer
        Dim PlayerCount As Integer
        ' PeriodOffset is the horizontal distance from the scoresheet's left edge to the period's
        ' column. Every period above 2 uses the same column and differs only in its label, and any
        ' value above 4 is labelled "3rd OT".
        If Period = 1 Then
            PeriodOffset = Circle.Cells("Width").ResultIU + ShapeTemp.Cells("Width").ResultIU + PlayerHeader.Cells("Width").ResultIU + ShapeMarker.Cells("Width").ResultIU
            ThrowString = "1st Half"
        ElseIf Period = 2 Then
            PeriodOffset = Circle.Cells("Width").ResultIU + ShapeTemp.Cells("Width").ResultIU + PlayerHeader.Cells("Width").ResultIU + (ShapeMarker.Cells("Width").ResultIU * 3)
            ThrowString = "2nd Half"
        Else
            PeriodOffset = Circle.Cells("Width").ResultIU + ShapeTemp.Cells("Width").ResultIU + PlayerHeader.Cells("Width").ResultIU + (ShapeMarker.Cells("Width").ResultIU * 4) + QueMarker.Cells("Width").ResultIU
            If Period = 3 Then
                ThrowString = "1st OT"
            ElseIf Period = 4 Then
                ThrowString = "2nd OT"
            Else
                ThrowString = "3rd OT"
            End If
        End If

        'Get Throw Height
        For i = 1 To 15
            ShapeTemp = visioApplication.ActivePage.Shapes("Sheet." & PlayerStart)
            PlayerNumber = CInt(ShapeTemp.Cells("Prop.Number").ResultIU)

            ' The loop ends at the first row whose number matches, leaving i as that row's 1-based
            ' position for the Distance calculation. With no match, PlayerShape stays Nothing, so
            ' Pno must be on the sheet.
            If PlayerNumber = Pno Then
                ' The per-period row shape sits at a fixed ID offset from the player row. All
                ' overtimes share the +115 offset, so their throws accumulate on one row shape.
                If Period = 1 Then
                    PlayerShape = visioApplication.ActivePage.Shapes("Sheet." & (PlayerStart + 52))
                ElseIf Period = 2 Then
                    PlayerShape = visioApplication.ActivePage.Shapes("Sheet." & (PlayerStart + 82))
                Else
                    PlayerShape = visioApplication.ActivePage.Shapes("Sheet." & (PlayerStart + 115))
                End If
                ' A zero cursor means nothing has been placed for this row yet, so x starts at the
                ' column's left edge.
                If PlayerShape.Cells("User.VisThrowUser").ResultIU <> 0 Then
                    PointX = PlayerShape.Cells("User.VisThrowUser").ResultIU
                Else
                    PointX = Scoresheet.Cells("Pinx").ResultIU - (Scoresheet.Cells("Width").ResultIU / 2 - PeriodOffset)
                End If

                count = 0
                If Period < 3 Then
                    count = 16 ' This is the number of freethrows taken during a quarter
                Else
                    count = 6 ' This is the number of freethrows taken during a overtime
                End If
                If PlayerShape.Cells("User.VisThrowCount").ResultIU + Attempts <= count Then
                    Distance = PlayerShape.Cells("Height").ResultIU * (i - 1) + 0.07
                    PointY = Scoresheet.Cells("Piny").ResultIU + (Scoresheet.Cells("Height").ResultIU / 2 - CalcC)
                Else
                    ' Only the call that first crosses the limit resets x to the column start.
                    ' Example: VisThrowCount 14 plus 3 attempts gives 17, so x resets. The next
                    ' call starts at 17, which is already past 16, so it keeps the cursor.
                    If PlayerShape.Cells("User.VisThrowCount").ResultIU <= count And PlayerShape.Cells("User.VisThrowCount").ResultIU + Attempts > count Then
                        PointX = Scoresheet.Cells("Pinx").ResultIU - (Scoresheet.Cells("Width").ResultIU / 2 - PeriodOffset)
                    End If
                    Distance = PlayerShape.Cells("Height").ResultIU * (i - 1) + 0.16
                    PointY = Scoresheet.Cells("Piny").ResultIU + (Scoresheet.Cells("Height").ResultIU / 2 - CalcC)
                End If

                Exit For
            End If
            PlayerStart = PlayerStart + 1
        Next i

        PointX = PointX
        ' Both branches set PointY to the first line's top, so Distance alone moves the throw down
        ' to row i.
        PointY = PointY - Distance

        'Position throw attempt
        AttemptsString = ""
        ThrowAttempts = ""
        ThrowNumber = 0
        Select Case Attempts
            Case 1
                Shape.Cells("Pinx").Formula = PointX
                Shape.Cells("Piny").Formula = PointY
                ShapeLoop = Shape
                ChangeFreeThrowColor(ShapeLoop, FreeThrowInfo.Attempt1)
                ' When the attempt is a Boolean, multiplying by -1 turns VB True (-1) into 1 and
                ' False into 0. One digit per attempt is appended to the row's shot history
                ' string.
                ThrowAttempts = FormulaToString(PlayerShape.Cells("User.ShotAttempts").Formula) & (FreeThrowInfo.Attempt1 * -1)
                PlayerShape.Cells("User.ShotAttempts").Formula = StringToFormula(ThrowAttempts)
                ThrowNumber = (FreeThrowInfo.Attempt1 * -1)
                If ThrowNumber > 0 Then
                    SendQueMarker(Scoresheet, ThrowString, ThrowNumber, Pno)
                End If
            Case 2
                Shape.Cells("Pinx").Formula = PointX
                Shape.Cells("Piny").Formula = PointY
                ' The sub-shapes for each attempt are expected to carry the IDs directly after the
                ' dropped shape's ID, in attempt order.
                ShapeStart = Shape.ID
                ShapeLoop = visioApplication.ActivePage.Shapes("Sheet." & (ShapeStart + 1))
                ChangeFreeThrowColor(ShapeLoop, FreeThrowInfo.Attempt1)
                ShapeLoop = visioApplication.ActivePage.Shapes("Sheet." & (ShapeStart + 2))
                ChangeFreeThrowColor(ShapeLoop, FreeThrowInfo.Attempt2)
                ThrowAttempts = FormulaToString(PlayerShape.Cells("User.ShotAttempts").Formula) & (FreeThrowInfo.Attempt1 * -1) & (FreeThrowInfo.Attempt2 * -1)
                PlayerShape.Cells("User.ShotAttempts").Formula = StringToFormula(ThrowAttempts)
                ThrowNumber = (FreeThrowInfo.Attempt1 * -1) + (FreeThrowInfo.Attempt2 * -1)
                ' Each made attempt queues its own marker worth 1 point. Case 1 passes
                ' ThrowNumber, which is 1 only when the throw was made.
                If (FreeThrowInfo.Attempt1 * -1) > 0 Then
                    SendQueMarker(Scoresheet, ThrowString, 1, Pno)
                End If
                If (FreeThrowInfo.Attempt2 * -1) > 0 Then
                    SendQueMarker(Scoresheet, ThrowString, 1, Pno)
                End If
            Case 3
                Shape.Cells("Pinx").Formula = PointX
                Shape.Cells("Piny").Formula = PointY
                ShapeStart = Shape.ID
                ShapeLoop = visioApplication.ActivePage.Shapes("Sheet." & (ShapeStart + 1))
                ChangeFreeThrowColor(ShapeLoop, FreeThrowInfo.Attempt1)
                ShapeLoop = visioApplication.ActivePage.Shapes("Sheet." & (ShapeStart + 2))
                ChangeFreeThrowColor(ShapeLoop, FreeThrowInfo.Attempt2)
                ShapeLoop = visioApplication.ActivePage.Shapes("Sheet." & (ShapeStart + 3))
                ChangeFreeThrowColor(ShapeLoop, FreeThrowInfo.Attempt3)
                ThrowAttempts = FormulaToString(PlayerShape.Cells("User.ShotAttempts").Formula) & (FreeThrowInfo.Attempt1 * -1) & (FreeThrowInfo.Attempt2 * -1) & (FreeThrowInfo.Attempt3 * -1)
                PlayerShape.Cells("User.ShotAttempts").Formula = StringToFormula(ThrowAttempts)
                ThrowNumber = (FreeThrowInfo.Attempt1 * -1) + (FreeThrowInfo.Attempt2 * -1) + (FreeThrowInfo.Attempt3 * -1)
                If (FreeThrowInfo.Attempt1 * -1) > 0 Then
                    SendQueMarker(Scoresheet, ThrowString, 1, Pno)
                End If
                If (FreeThrowInfo.Attempt2 * -1) > 0 Then
                    SendQueMarker(Scoresheet, ThrowString, 1, Pno)
                End If
                If (FreeThrowInfo.Attempt3 * -1) > 0 Then
                    SendQueMarker(Scoresheet, ThrowString, 1, Pno)
                End If
        End Select

        'Position player Attempts
        PointX = PointX + (Shape.Cells("Width").ResultIU / 2) + 0.01
        AttemptsString = FormulaToString(PlayerShape.Cells("User.Attempts").Formula) & Attempts
        Shape.Cells("Pinx").Formula = PointX
        ' The cursor is stored as the shape's right edge, so the next throw for this row starts
        ' where this one ends.
        PlayerShape.Cells("User.VisThrowUser").Formula = PointX + (Shape.Cells("Width").ResultIU / 2)
        ' The running attempt count is what the capacity check above compares against 16 or 6.
        PlayerShape.Cells("User.VisThrowCount").Formula = PlayerShape.Cells("User.VisThrowCount").ResultIU + Attempts
        PlayerShape.Cells("User.Attempts").Formula = StringToFormula(AttemptsString)
        ' The made count grows only by throws counted as made; misses add 0.
        PlayerShape.Cells("User.ShotsMade").Formula = PlayerShape.Cells("User.ShotsMade").ResultIU + ThrowNumber
    End Sub

    ''' <summary>
    ''' Builds a slash-separated key=value command string and hands it to
    ''' Application.QueueMarkerEvent. Visio raises it later through its MarkerEvent, which carries
    ''' the same string back to any listener.
    ''' </summary>
    Public Sub SendQueMarker(ByVal Shape As Visio.Shape, ByVal Periods As String, ByVal Points As Integer, ByVal Pno As Integer)

        Dim lidoc As Integer = 0
        Dim lipage As Integer = 0

        ' An ID of 0 is reported as 1, so the doc and page keys are never 0.
        If visioApplication.ActiveDocument.ID = 0 Then
            lidoc = 1
        Else
            lidoc = visioApplication.ActiveDocument.ID
        End If

        If visioApplication.ActivePage.ID = 0 Then
            lipage = 1
        Else
            lipage = visioApplication.ActivePage.ID
        End If

        ' The scoresheet's NameID fills both the shape and shapeu keys. Points is 1 per made
        ' throw, and cmd is fixed at 6.
        Dim SLmarkerInfoStr As String = "/doc=" & lidoc & " /page=" & lipage & " /shape=" & Shape.NameID _
            & " /shapeu=" & Shape.NameID & " /solution=ScoreBook /shapename=ScoreSheet /periods=" & Periods _
            & " /points=" & Points & " /pno=" & Pno & " /cmd=6"

        ' queue the marker event, and specify the text to capture with it
        visioApplication.QueueMarkerEvent(SLmarkerInfoStr)

    End Sub

    ''' <summary>
    ''' A made throw gets the theme accent colour in User.Shot1, and a miss gets a tinted black.
    ''' Both formulas are wrapped in THEMEGUARD, so applying a theme does not overwrite the cell.
    ''' </summary>
    Public Sub ChangeFreeThrowColor(ByVal ShapeThrow As Visio.Shape, ByVal Shot As Boolean)
        If Shot = True Then
            ShapeThrow.Cells("User.Shot1").Formula = StringToFormula("THEMEGUARD(THEME(" & _
            StringToFormula("AccentColor") & "))")
        Else
            ShapeThrow.Cells("User.Shot1").Formula = StringToFormula("THEMEGUARD(TINT(RGB(0,0,0),120))")
        End If
    End Sub

End Class
