' Records a made basket for team A across several pages of the active Visio document and then
' mirrors it onto the running-score page. PutPointsA finds shapes by fixed names or by "Sheet."
' IDs offset from the ID of the page-1 "Score Sheet" shape. It marks the scoring circle with the
' player number, colours the circle and score line by period, and adds the points to half and game
' totals on both a page-1 summary shape and the page-2 "Team Sheet". It finishes by handing the
' new team total to PutRunningScoreA, which fills page-5 slots indexed by that total. Both methods
' read form-level state: visioApplication, MinuteVal, SecondVal and IsCountedFoul.
Option Strict Off
Option Explicit On

Imports System
Imports JetOleDb
Imports Microsoft.VisualBasic
Imports Visio = Microsoft.Office.Interop.Visio

Partial Public Class frmActionWindowJ
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Score is the team's new running total, which selects the circle slot; Points is the value of
    ''' the basket; LineShape is an already created line that is positioned and coloured here.
    ''' </summary>
    Public Sub PutPointsA(ByVal Pno As Integer, ByVal Points As Integer, ByVal LineShape As Visio.Shape, ByVal Score As Integer)
        ' Any failing step, such as a shape name that isn't on the page, is skipped silently. The
        ' variable it should have set stays Nothing, so later cell writes through it are skipped
        ' as well.
        On Error Resume Next
        Dim MShapeTeamAScore As Visio.Shape
        Dim TeamASheet As Visio.Shape
        Dim MShapeTeamA As Visio.Shape
        Dim ScoreShape As Visio.Shape
        Dim MShapeRunningScore As Visio.Shape
        Dim CircleShape As Visio.Shape
        Dim SpecShapeNo As Integer
        Dim SpecShapeNo1 As Integer
        Dim ExtraPts As Integer
        Dim SearchShapeNo As Integer
        Dim Quarter As Integer

        MShapeTeamAScore = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        TeamASheet = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Team Sheet")
        ' The half and game summary shape sits 690 IDs past the main score sheet.
        MShapeTeamA = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 690 + GetMainShapeID(MShapeTeamAScore))

        CircleShape = Nothing
        ScoreShape = Nothing
        MShapeRunningScore = Nothing
        ' With a main shape ID of 100, SpecShapeNo is 459 and ExtraPts is 141. Score 1 then uses
        ' circle Sheet.139, while Score 5 uses circle 5 + 457 = Sheet.462 and score shape 5 + 140
        ' = Sheet.145.
        SpecShapeNo = 359 + GetMainShapeID(MShapeTeamAScore)
        ExtraPts = 41 + GetMainShapeID(MShapeTeamAScore)
        ' A score of 1 has its own circle base. Every other score counts up from SpecShapeNo, with
        ' a score of 2 landing exactly on it.
        If Score = 1 Then
            CircleShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 39 + GetMainShapeID(MShapeTeamAScore))
        Else
            SearchShapeNo = Score + (SpecShapeNo - 2)
            CircleShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & SearchShapeNo)
        End If
        SpecShapeNo1 = Score + (ExtraPts - 1)
        ScoreShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & SpecShapeNo1)
        CircleShape.Cells("User.PlayerNo").Formula = CStr(Pno)
        ' The new total is stored on the score sheet before PositionLineA runs, so the line
        ' placement and the stored value stay in step.
        MShapeTeamAScore.Cells("User.TeamAScore").Formula = CStr(Score)
        PositionLineA(Score, LineShape, MShapeTeamAScore)
        PutTotalQuarterPointsA(MShapeTeamAScore, Points)
        Quarter = PlayingPeriod()
        ' Periods 1 and 3 are drawn in red. Every other period value, including any above 4, is
        ' drawn in black.
        If Quarter = 1 Or Quarter = 3 Then
            'Change color to red
            CircleShape.Cells("User.Color").Formula = StringToFormula("=THEMEGUARD(RGB(255,0,0))")
            LineShape.Cells("LineColor").Formula = StringToFormula("=THEMEGUARD(RGB(255,0,0))")
            ' Only three-point baskets get the extra small circle, in the same colour as the line.
            If Points = 3 Then
                MShapeRunningScore = CreateCircle(0, "3.0 mm", "3.0 mm", "=THEMEGUARD(RGB(255,0,0))")
                Position3PointCircleA(Score, MShapeRunningScore, MShapeTeamAScore)
            End If
        Else
            'Change color to black
            CircleShape.Cells("User.Color").Formula = StringToFormula("=THEMEGUARD(RGB(0,0,0))")
            LineShape.Cells("LineColor").Formula = StringToFormula("=THEMEGUARD(RGB(0,0,0))")
            If Points = 3 Then
                MShapeRunningScore = CreateCircle(0, "3.0 mm", "3.0 mm", "=THEMEGUARD(RGB(0,0,0))")
                Position3PointCircleA(Score, MShapeRunningScore, MShapeTeamAScore)
            End If
        End If
        'Update Team Sheet points for each half
        If Quarter = 1 Or Quarter = 2 Then
            ' Periods 1 and 2 feed the first-half counters and any other period value feeds the
            ' second half. A 1-point basket changes only the half and game totals, not the 2P or
            ' 3P counters.
            If Points = 2 Then
                ' Each counter is read as a number, increased, and written back as a constant
                ' formula. The summary shape and the team sheet are updated separately with the
                ' same amount, so any earlier difference between them carries forward.
                MShapeTeamA.Cells("User.1stTotal2P").Formula = MShapeTeamA.Cells("User.1stTotal2P").ResultIU + 2
                TeamASheet.Cells("User.1stTotal2P").Formula = TeamASheet.Cells("User.1stTotal2P").ResultIU + 2
                MShapeTeamA.Cells("User.Total2P").Formula = MShapeTeamA.Cells("User.Total2P").ResultIU + 2
                TeamASheet.Cells("User.Total2P").Formula = TeamASheet.Cells("User.Total2P").ResultIU + 2
            ElseIf Points = 3 Then
                MShapeTeamA.Cells("User.1stTotal3P").Formula = MShapeTeamA.Cells("User.1stTotal3P").ResultIU + 3
                TeamASheet.Cells("User.1stTotal3P").Formula = TeamASheet.Cells("User.1stTotal3P").ResultIU + 3
                MShapeTeamA.Cells("User.Total3P").Formula = MShapeTeamA.Cells("User.Total3P").ResultIU + 3
                TeamASheet.Cells("User.Total3P").Formula = TeamASheet.Cells("User.Total3P").ResultIU + 3
            End If
            MShapeTeamA.Cells("User.1stTotalPoints").Formula = MShapeTeamA.Cells("User.1stTotalPoints").ResultIU + Points
            TeamASheet.Cells("User.1stTotalPoints").Formula = TeamASheet.Cells("User.1stTotalPoints").ResultIU + Points
        Else
            If Points = 2 Then
                MShapeTeamA.Cells("User.2ndTotal2P").Formula = MShapeTeamA.Cells("User.2ndTotal2P").ResultIU + 2
                TeamASheet.Cells("User.2ndTotal2P").Formula = TeamASheet.Cells("User.2ndTotal2P").ResultIU + 2
                MShapeTeamA.Cells("User.Total2P").Formula = MShapeTeamA.Cells("User.Total2P").ResultIU + 2
                TeamASheet.Cells("User.Total2P").Formula = TeamASheet.Cells("User.Total2P").ResultIU + 2
            ElseIf Points = 3 Then
                MShapeTeamA.Cells("User.2ndTotal3P").Formula = MShapeTeamA.Cells("User.2ndTotal3P").ResultIU + 3
                TeamASheet.Cells("User.2ndTotal3P").Formula = TeamASheet.Cells("User.2ndTotal3P").ResultIU + 3
                MShapeTeamA.Cells("User.Total3P").Formula = MShapeTeamA.Cells("User.Total3P").ResultIU + 3
                TeamASheet.Cells("User.Total3P").Formula = TeamASheet.Cells("User.Total3P").ResultIU + 3
            End If
            MShapeTeamA.Cells("User.2ndTotalPoints").Formula = MShapeTeamA.Cells("User.2ndTotalPoints").ResultIU + Points
            TeamASheet.Cells("User.2ndTotalPoints").Formula = TeamASheet.Cells("User.2ndTotalPoints").ResultIU + Points
        End If
        MShapeTeamA.Cells("User.TotalPoints").Formula = MShapeTeamA.Cells("User.TotalPoints").ResultIU + Points
        TeamASheet.Cells("User.TotalPoints").Formula = TeamASheet.Cells("User.TotalPoints").ResultIU + Points

        ' The team total is read back after the update. Points goes into the cndShot argument, and
        ' ShotsMade is 0.
        PutRunningScoreA(Pno, CInt(TeamASheet.Cells("User.TotalPoints").ResultIU), Points, 0)
    End Sub
    ''' <summary>
    ''' Fills the running-score slot for TotalPoints on page 5 with the player number and a clock
    ''' label. Depending on cndShot and ShotsMade, it then adds a foul line or one red circle per
    ''' made shot.
    ''' </summary>
    Public Sub PutRunningScoreA(ByVal Pno As Integer, ByVal TotalPoints As Integer, ByVal cndShot As Integer, ByVal ShotsMade As Integer)
        Dim MLineShape As Visio.Shape
        Dim MShapeRunningScore As Visio.Shape
        Dim SecondHand As Integer
        Dim SecondHandShape As Visio.Shape
        Dim MinuteHandShape As Visio.Shape
        Dim CircleShape As Visio.Shape
        Dim VisShapeText As String
        Dim VisShape As Visio.Shape
        Dim RSMinuteHandShape As Visio.Shape
        Dim OfficialShape As Visio.Shape
        Dim FxdMinuteHand As Integer
        Dim FxdSecondHand As Integer

        MShapeRunningScore = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Running Score")
        MLineShape = Nothing
        OfficialShape = Nothing
        CircleShape = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 6)
        MinuteHandShape = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 31)
        SecondHandShape = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 32)
        VisShape = Nothing
        RSMinuteHandShape = Nothing
        ' Slot numbers are base + TotalPoints - 1. For example, a total of 10 puts the player
        ' number in Sheet.460 and the clock label in Sheet.88.
        FxdSecondHand = 79
        FxdMinuteHand = 451
        SecondHand = 823
        VisShapeText = "0"
        ' Whole minutes are shown when any remain. Otherwise seconds 30–59 give "1/2" and 15–29
        ' give "1/4", and any other value leaves "0".
        If MinuteVal > 0 Then
            VisShapeText = CStr(MinuteVal)
        ElseIf SecondVal >= 30 And SecondVal <= 59 Then
            VisShapeText = "1/2"
        ElseIf SecondVal >= 15 And SecondVal <= 29 Then
            VisShapeText = "1/4"
        ElseIf SecondVal >= 0 And SecondVal <= 14 Then
            VisShapeText = "0"
        End If
        VisShape = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & FxdMinuteHand + (TotalPoints - 1))
        VisShape.Cells("User.VisText").Formula = StringToFormula(CStr(Pno))
        RSMinuteHandShape = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & FxdSecondHand + (TotalPoints - 1))
        RSMinuteHandShape.Cells("User.VisText").Formula = StringToFormula(VisShapeText)

        ' When called from PutPointsA, cndShot equals the basket's points, so 2- and 3-point
        ' baskets take this branch.
        If cndShot = 2 Or cndShot = 3 Then 'Foul shots
            MLineShape = CreateFoulLine(5)
            PositionRunningScoreA(MLineShape, TotalPoints, cndShot, 0)
        ElseIf cndShot = 4 Then
            ' A made shot count of 2 or 3 places circles on the consecutive slots ending at
            ' TotalPoints. For example, total 20 with 3 made fills slots 18, 19 and 20, and only
            ' the last call passes a non-zero final argument.
            If ShotsMade = 1 Then
                OfficialShape = CreateOfficialCircle(1, "3.5 mm", "3.5 mm", "=THEMEGUARD(RGB(255,0,0))", 5)
                ' For a counted foul, the previous slot's player number and clock label are
                ' blanked when not already blank, and the circle is positioned with flag 1.
                If IsCountedFoul = True Then
                    Dim RSOMinuteHandShape, RSOSecondHandShape As Visio.Shape
                    RSOMinuteHandShape = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & FxdMinuteHand + (TotalPoints - 1) - 1)
                    RSOSecondHandShape = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & FxdSecondHand + (TotalPoints - 1) - 1)
                    If StringToFormula(RSOMinuteHandShape.Cells("User.VisText").Formula) <> "" Then
                        RSOMinuteHandShape.Cells("User.VisText").Formula = StringToFormula("")
                        RSOSecondHandShape.Cells("User.VisText").Formula = StringToFormula("")
                    End If
                    PositionRunningScoreA(OfficialShape, TotalPoints, cndShot, 1)
                Else
                    PositionRunningScoreA(OfficialShape, TotalPoints, cndShot, 0)
                End If
            ElseIf ShotsMade = 2 Then
                OfficialShape = CreateOfficialCircle(1, "3.5 mm", "3.5 mm", "=THEMEGUARD(RGB(255,0,0))", 5)
                PositionRunningScoreA(OfficialShape, TotalPoints - 1, cndShot, 0)

                OfficialShape = CreateOfficialCircle(1, "3.5 mm", "3.5 mm", "=THEMEGUARD(RGB(255,0,0))", 5)
                PositionRunningScoreA(OfficialShape, TotalPoints, cndShot, 1)
            ElseIf ShotsMade = 3 Then
                OfficialShape = CreateOfficialCircle(1, "3.5 mm", "3.5 mm", "=THEMEGUARD(RGB(255,0,0))", 5)
                PositionRunningScoreA(OfficialShape, TotalPoints - 2, cndShot, 0)
                OfficialShape = CreateOfficialCircle(1, "3.5 mm", "3.5 mm", "=THEMEGUARD(RGB(255,0,0))", 5)
                PositionRunningScoreA(OfficialShape, TotalPoints - 1, cndShot, 0)

                OfficialShape = CreateOfficialCircle(1, "3.5 mm", "3.5 mm", "=THEMEGUARD(RGB(255,0,0))", 5)
                ' The final circle gets flag 2, unlike the flag 1 used by the two-shot case.
                PositionRunningScoreA(OfficialShape, TotalPoints, cndShot, 2)
            End If
        End If
    End Sub
End Class
