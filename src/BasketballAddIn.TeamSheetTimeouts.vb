' Places timeout and team-foul marker shapes onto Visio pages by taking the lower-left corner of a
' sheet shape (pin minus half its width and height) and stepping from it by the sizes of reference
' shapes on the same page. CreateTimeoutB drops a timeout marker on page 3 and fills its time and
' period cells. It then calls CreateOfficialTimeoutB, which places a matching marker on page 4
' with a different layout. CreateTeamFoulA draws a diagonal line across one foul box on page 2 and
' then calls CreateOfficialTeamFoulA. All coordinates are internal units read through ResultIU.
Imports Visio = Microsoft.Office.Interop.Visio

Partial Public NotInheritable Class BasketballAddIn
    Inherits Microsoft.Office.Tools.AddIn


    Sub CreateTimeoutB(ByVal TimeOutTotal As Integer, ByVal TimeTaken As String, ByVal Period As Integer)

        Dim CornerX As Double
        Dim CornerY As Double
        Dim TimeoutOrigin As Double
        Dim TimeoutOriginY As Double

        ' Reference shapes are found by name, and the "Sheet." names are built from a fixed number
        ' plus GetMainShapeID of the team sheet.
        Dim TeamSheet As Visio.Shape = visioApplication.ActiveDocument.Pages(3).Shapes("Team Sheet")
        Dim TimeOutsRow As Visio.Shape = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 458 + GetMainShapeID(TeamSheet))
        Dim MyTimeoutShape As Visio.Shape = Nothing

        ' The shared TimeoutDropped field is set before any shape is placed.
        TimeoutDropped = True

        TimeoutOrigin = TeamSheet.Cells("PinX").ResultIU - (TeamSheet.Cells("Width").ResultIU / 2)
        TimeoutOriginY = TeamSheet.Cells("PinY").ResultIU - (TeamSheet.Cells("Height").ResultIU / 2)

        ' Each timeout takes one slot one row-width wide, and the marker goes in the centre of
        ' slot TimeOutTotal. For example, with a width of 0.25 and TimeOutTotal 3, CornerX =
        ' origin + 0.125 + 0.5 = origin + 0.625.
        CornerX = TimeoutOrigin + (TimeOutsRow.Cells("Width").ResultIU / 2) + (TimeOutsRow.Cells("Width").ResultIU * (TimeOutTotal - 1))
        ' The Y offset uses the row's Width, not its Height, so the marker sits half a slot above
        ' the bottom edge.
        CornerY = TimeoutOriginY + (TimeOutsRow.Cells("Width").ResultIU / 2)

        MyTimeoutShape = DropTimeoutJShape(CornerX, CornerY, "Full Timeout", 3)

        MyTimeoutShape.Cells("User.TimeTaken").Formula = StringToFormula(TimeTaken)
        ' A period of 0 writes an empty-string formula instead of the number 0, so the period cell
        ' is left without a value.
        If Period <> 0 Then
            MyTimeoutShape.Cells("User.Period").Formula = Period
        Else
            MyTimeoutShape.Cells("User.Period").Formula = StringToFormula("")
        End If

        ' The page-3 marker is placed first, and then the page-4 marker is placed with the same
        ' arguments.
        CreateOfficialTimeoutB(TimeOutTotal, TimeTaken, Period)

    End Sub

    Sub CreateOfficialTimeoutB(ByVal TimeOutTotal As Integer, ByVal TimeTaken As String, ByVal Period As Integer)

        Dim TimeoutHeight As Double
        Dim CornerX As Double
        Dim CornerY As Double
        Dim TimeoutOrigin As Double
        Dim TimeoutOriginY As Double

        Dim TimeOutShape As Visio.Shape = visioApplication.ActiveDocument.Pages(4).Shapes("Official Score Sheet")
        ' Page 4 uses fixed shape names with no GetMainShapeID offset.
        Dim TopLeftTeamSheet As Visio.Shape = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 486)
        Dim BottomLeftTeamSheet As Visio.Shape = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 487)
        Dim BottomRightTeamSheet As Visio.Shape = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 616)
        Dim TopRightTeamSheet As Visio.Shape = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 565)

        Dim TimeoutTop As Visio.Shape = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 488)

        Dim OfficialTimeout As Visio.Shape = Nothing

        TimeoutOrigin = TimeOutShape.Cells("PinX").ResultIU - (TimeOutShape.Cells("Width").ResultIU / 2)
        TimeoutOriginY = TimeOutShape.Cells("PinY").ResultIU - (TimeOutShape.Cells("Height").ResultIU / 2)

        ' X skips the left column and one header width, then moves one slot for each earlier
        ' timeout. Unlike page 3, no half-width is added here.
        CornerX = TimeoutOrigin + BottomLeftTeamSheet.Cells("Width").ResultIU + TimeoutTop.Cells("Width").ResultIU + (TimeoutTop.Cells("Width").ResultIU * (TimeOutTotal - 1))
        ' The height adds up twenty rows of the bottom-right shape plus two header heights. Y is
        ' then set half a slot width below that total.
        TimeoutHeight = (BottomRightTeamSheet.Cells("Height").ResultIU * 20) + TopRightTeamSheet.Cells("Height").ResultIU + TimeoutTop.Cells("Height").ResultIU
        CornerY = TimeoutOriginY + TimeoutHeight - (TimeoutTop.Cells("Width").ResultIU / 2)

        OfficialTimeout = DropTimeoutJShape(CornerX, CornerY, "Full Timeout", 4)

        OfficialTimeout.Cells("User.TimeTaken").Formula = StringToFormula(TimeTaken)
        If Period <> 0 Then
            OfficialTimeout.Cells("User.Period").Formula = Period
        Else
            OfficialTimeout.Cells("User.Period").Formula = StringToFormula("")
        End If


    End Sub

    Sub CreateTeamFoulA(ByVal TeamFoul As Integer, ByVal Period As Integer)

        Dim x As Double
        Dim y As Double
        Dim dx As Double
        Dim TestShape As Visio.Shape = visioApplication.ActiveDocument.Pages(2).Shapes("Team Sheet")
        Dim YStartPoint As Visio.Shape = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 448 + GetMainShapeID(TestShape))
        Dim LastJump As Visio.Shape = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 432 + GetMainShapeID(TestShape))
        Dim Timeout1 As Visio.Shape = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 436 + GetMainShapeID(TestShape))
        Dim TeamFoulBox As Visio.Shape = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 433 + GetMainShapeID(TestShape))
        Dim foulLine As Visio.Shape = Nothing
        x = TestShape.Cells("PinX").ResultIU - (TestShape.Cells("Width").ResultIU / 2)
        y = TestShape.Cells("PinY").ResultIU - (TestShape.Cells("Height").ResultIU / 2)
        ' Each period picks a quadrant of the foul area. Periods 1 and 3 share an X, and 2 and 4
        ' shift right by LastJump's width. Periods 1 and 2 use YStartPoint's height, while 3 and 4
        ' use LastJump's height. Any other period leaves x and y at the sheet's lower-left corner.
        Select Case Period
            Case 1
                x = x + YStartPoint.Cells("Width").ResultIU + Timeout1.Cells("Width").ResultIU
                y = y + YStartPoint.Cells("Height").ResultIU
            Case 2
                x = x + YStartPoint.Cells("Width").ResultIU + LastJump.Cells("Width").ResultIU + (Timeout1.Cells("Width").ResultIU)
                y = y + YStartPoint.Cells("Height").ResultIU
            Case 3
                x = x + YStartPoint.Cells("Width").ResultIU + Timeout1.Cells("Width").ResultIU
                y = y + LastJump.Cells("Height").ResultIU
            Case 4
                x = x + YStartPoint.Cells("Width").ResultIU + LastJump.Cells("Width").ResultIU + Timeout1.Cells("Width").ResultIU
                y = y + LastJump.Cells("Height").ResultIU
        End Select
        ' For example, with TeamFoul 2 and a box width of 0.2, dx = x + 0.2 and X2 = x + 0.4. The
        ' line then runs from the box's lower-left corner to its upper-right corner.
        dx = x + (TeamFoulBox.Cells("Width").ResultIU * (TeamFoul - 1))
        Dim X2 As Double = dx + TeamFoulBox.Cells("Width").ResultIU
        Dim y1 As Double = y - TeamFoulBox.Cells("Height").ResultIU
        Dim y2 As Double = y
        foulLine = CreateFoulLine(2)
        ' The numeric coordinates are assigned as formulas, which fixes the line's endpoints at
        ' these values.
        foulLine.Cells("BeginX").Formula = dx
        foulLine.Cells("EndX").Formula = X2
        foulLine.Cells("BeginY").Formula = y1
        foulLine.Cells("EndY").Formula = y2
        CreateOfficialTeamFoulA(TeamFoul, Period)

    End Sub


End Class
