' Records team B scoring on a Visio score sheet by reading and writing shape cells in the active
' document. PutPointsB is the entry point: it finds the score shapes by IDs offset from the main
' sheet's ID, stores the score and player number, and calls PositionLineB and
' PutTotalQuarterPointsB. It then colours the marks by period, adds a circle for three points,
' updates half and game totals, and passes the new team total to PutRunningScoreB.
' PositionRunningScoreB places a mark in the running-score grid on page 5. Totals persist only in
' shape cells: each update reads ResultIU and writes the sum back as a formula, so every call adds
' to what earlier calls left.
Imports Visio = Microsoft.Office.Interop.Visio

Partial Public Class frmActionWindowJ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns a running total into one grid cell, each logo-sized, with 31 points per band and each
    ''' band six logo heights below the last. For Points = 40 (band 32 to 62), IncSW = 40 - 31 - 1 =
    ''' 8, so the cell sits eight logo widths right of the grid's left edge and 9 logo heights below
    ''' the base line. Points outside 1 to 186 leave both offsets at zero.
    ''' </summary>
    Public Sub PositionRunningScoreB(ByVal Shapex As Visio.Shape, ByVal Points As Integer, ByVal cndShot As Integer, ByVal ArcShape As Integer)
        Dim shpPageBorder As Visio.Shape
        Dim shpTeamBFinalScore As Visio.Shape
        Dim shpTeamTotals As Visio.Shape
        Dim shp1stTotals As Visio.Shape
        Dim shpLogo As Visio.Shape
        Dim IncSW As Double
        Dim IncAN As Double
        Dim AddSW As Double
        Dim AddAN As Double
        Dim BasePinXSW As Double
        Dim BasePinYSW As Double
        Dim BasePinXAN As Double
        Dim BasePinYAN As Double
        Dim shpCircle As Visio.Shape
        shpPageBorder = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Running Score")
        shpTeamBFinalScore = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 6)
        shp1stTotals = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 31)
        shpTeamTotals = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 32)
        shpLogo = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 823)
        IncSW = 0
        IncAN = 0
        shpCircle = Nothing
        ' Left edge x and top edge y of the "Running Score" shape, taken as pin minus or plus half
        ' its size; all grid positions are measured from here.
        BasePinXSW = shpPageBorder.Cells("PinX").ResultIU - shpPageBorder.Cells("Width").ResultIU / 2
        BasePinYSW = shpPageBorder.Cells("PinY").ResultIU + shpPageBorder.Cells("Height").ResultIU / 2
        ' The grid columns start to the right of the two totals shapes, and the rows start below
        ' the final-score shape.
        BasePinXAN = BasePinXSW + shp1stTotals.Cells("Width").ResultIU + shpTeamTotals.Cells("Width").ResultIU
        AddSW = BasePinXAN + shpLogo.Cells("Width").ResultIU
        BasePinYAN = BasePinYSW - shpTeamBFinalScore.Cells("Height").ResultIU
        AddAN = BasePinYAN - shpLogo.Cells("Height").ResultIU
        If Points >= 1 And Points <= 31 Then
            IncSW = Points - 1
            IncAN = shpLogo.Cells("Height").ResultIU * 3
        ElseIf Points >= 32 And Points <= 62 Then
            IncSW = Points - 31 - 1
            IncAN = shpLogo.Cells("Height").ResultIU * 9
        ElseIf Points >= 63 And Points <= 93 Then
            IncSW = Points - 62 - 1
            IncAN = shpLogo.Cells("Height").ResultIU * 15
        ElseIf Points >= 94 And Points <= 124 Then
            IncSW = Points - 93 - 1
            IncAN = shpLogo.Cells("Height").ResultIU * 21
        ElseIf Points >= 125 And Points <= 155 Then
            IncSW = Points - 124 - 1
            IncAN = shpLogo.Cells("Height").ResultIU * 27
        ElseIf Points >= 156 And Points <= 186 Then
            IncSW = Points - 155 - 1
            IncAN = shpLogo.Cells("Height").ResultIU * 33
        End If
        ' Final cell bounds: BasePinXAN is the left edge, AddSW one logo width to its right,
        ' BasePinYAN the top and AddAN one logo height lower.
        BasePinXAN = BasePinXAN + shpLogo.Cells("Width").ResultIU * IncSW
        AddSW = BasePinXAN + shpLogo.Cells("Width").ResultIU
        BasePinYAN = BasePinYSW - shpTeamBFinalScore.Cells("Height").ResultIU - IncAN
        AddAN = BasePinYAN - shpLogo.Cells("Height").ResultIU
        ' Shot kinds 2 and 3 draw Shapex as a diagonal from the cell's top-right to its
        ' bottom-left corner; any cndShot other than 2, 3 or 4 leaves Shapex untouched.
        If cndShot = 2 Or cndShot = 3 Then
            Shapex.Cells("BeginX").Formula = AddSW
            Shapex.Cells("EndX").Formula = BasePinXAN
            Shapex.Cells("BeginY").Formula = BasePinYAN
            Shapex.Cells("EndY").Formula = AddAN
            If cndShot = 3 Then
                ' The three-point circle is centred one and a half logo heights below the cell
                ' top, which puts it in the row under the diagonal, with a 0.005 nudge on each
                ' axis.
                shpCircle = CreateOfficialCircle(0, "3.5 mm", "3.5 mm", "=THEMEGUARD(RGB(0,0,0))", 5)
                shpCircle.Cells("Pinx").ResultIU = BasePinXAN + shpLogo.Cells("Width").ResultIU / 2 - 0.005
                shpCircle.Cells("Piny").ResultIU = BasePinYAN - shpLogo.Cells("Height").ResultIU - shpLogo.Cells("Height").ResultIU / 2 + 0.005
            End If
        ElseIf cndShot = 4 Then
            'yes, free throw
            If ArcShape = 1 Then
                ' Only ArcShape 1 or 2 draws an arc at the cell's bottom-left corner; any other
                ' value places the free-throw mark without an arc.
                CreateArcFreeThrowB(BasePinXAN, AddAN, 1)
            ElseIf ArcShape = 2 Then
                CreateArcFreeThrowB(BasePinXAN, AddAN, 2)
            End If
            ' Centres the free-throw mark in the cell, using the same 0.005 offsets as the circle.
            Shapex.Cells("Pinx").Formula = BasePinXAN + shpLogo.Cells("Width").ResultIU / 2 - 0.005
            Shapex.Cells("Piny").Formula = BasePinYAN - shpLogo.Cells("Height").ResultIU / 2 + 0.005
            Dim ThemeGuard2 As String
            Dim ThemeGuard3 As String
            ThemeGuard2 = "=THEMEGUARD(SHADE(FillForegnd,LUMDIFF(THEME(FillColor),THEME(FillColor2))))"
            ThemeGuard3 = "=THEMEGUARD(RGB(255,0,0))"
            ' Both formulas go through Database.StringToFormula before being assigned, giving a
            ' red foreground and a theme-shaded background.
            Shapex.Cells("FillForegnd").Formula = Database.StringToFormula(ThemeGuard3)
            Shapex.Cells("FillBkgnd").Formula = Database.StringToFormula(ThemeGuard2)
        End If
    End Sub

    ''' <summary>
    ''' Draws a line on the page with the given number, then sets every listed lock cell to 1. The
    ''' user then cannot resize, move, rotate, change the ends of, delete, select or text-edit the
    ''' returned shape.
    ''' </summary>
    Public Function CreateFoulLine(ByVal Page As Integer) As Visio.Shape
        CreateFoulLine = Nothing
        CreateFoulLine = Common.drawLineShape(visioApplication.ActiveDocument.Pages.Item(Page))
        CreateFoulLine.Cells("LockWidth").Formula = 1
        CreateFoulLine.Cells("LockHeight").Formula = 1
        CreateFoulLine.Cells("LockMoveX").Formula = 1
        CreateFoulLine.Cells("LockMoveY").Formula = 1
        CreateFoulLine.Cells("LockBegin").Formula = 1
        CreateFoulLine.Cells("LockEnd").Formula = 1
        CreateFoulLine.Cells("LockRotate").Formula = 1
        CreateFoulLine.Cells("LockDelete").Formula = 1
        CreateFoulLine.Cells("LockSelect").Formula = 1
        CreateFoulLine.Cells("LockTextEdit").Formula = 1
    End Function

    ''' <summary>
    ''' Adds Points to the MainShape cell for the current playing period, with 5 meaning overtime.
    ''' Any other period value changes nothing. The sum is written as a constant formula, so later
    ''' calls build on it.
    ''' </summary>
    Public Sub PutTotalQuarterPointsA(ByVal MainShape As Visio.Shape, ByVal Points As Integer)
        Select Case PlayingPeriod()
            Case 1
                MainShape.Cells("User.1ScoreA").Formula = MainShape.Cells("User.1ScoreA").ResultIU + Points
            Case 2
                MainShape.Cells("User.2ScoreA").Formula = MainShape.Cells("User.2ScoreA").ResultIU + Points
            Case 3
                MainShape.Cells("User.3ScoreA").Formula = MainShape.Cells("User.3ScoreA").ResultIU + Points
            Case 4
                MainShape.Cells("User.4ScoreA").Formula = MainShape.Cells("User.4ScoreA").ResultIU + Points
            Case 5
                MainShape.Cells("User.OTScoreA").Formula = MainShape.Cells("User.OTScoreA").ResultIU + Points
        End Select
    End Sub

    Public Sub PutPointsB(ByVal Pno As Integer, ByVal Points As Integer, ByVal LineShape As Visio.Shape, ByVal Score As Integer)
        ' Any failing statement, such as a shape ID that is not found, is skipped and execution
        ' goes on with the next one, so this routine never raises an error to its caller.
        On Error Resume Next
        Dim MainShape As Visio.Shape
        Dim intScoringPeriod As Integer
        Dim TotalScoreShape As Visio.Shape
        Dim TeamShape As Visio.Shape
        Dim Circle3shape As Visio.Shape
        Dim TeamQtrShape As Visio.Shape
        Dim Line As Visio.Shape
        Dim intPeriodScore As Integer
        Dim intPeriodAID As Integer
        Dim intPeriodBID As Integer
        Dim intPeriodCID As Integer


        MainShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")  'find main score sheet shape 
        TeamShape = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Team Sheet")
        ' Shape IDs on page 1 are fixed offsets from the main score-sheet shape's ID, so the same
        ' code works for whichever copy of the sheet GetMainShapeID reports.
        TeamQtrShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 876 + Common.GetMainShapeID(MainShape))
        TotalScoreShape = Nothing
        Line = Nothing
        Circle3shape = Nothing
        intPeriodAID = 517 + Common.GetMainShapeID(MainShape)
        intPeriodBID = 200 + Common.GetMainShapeID(MainShape)
        ' Score picks the Score-th shape in each contiguous block. With a main ID of 10 and Score
        ' 5, the total-score shape is Sheet.531 (5 + 527 - 1) and the line shape ID is 5 + 209 =
        ' 214.
        intPeriodCID = Score + (intPeriodAID - 1)
        TotalScoreShape = visioApplication.ActiveDocument.Pages(1).Shapes.Item("Sheet." & intPeriodCID)
        intPeriodScore = Score + (intPeriodBID - 1)
        Line = visioApplication.ActiveDocument.Pages(1).Shapes.Item("Sheet." & intPeriodScore)
        TotalScoreShape.Cells("User.PlayerNo").Formula = Pno
        MainShape.Cells("User.TeamBScore").Formula = Score
        PositionLineB(Score, LineShape, MainShape)
        PutTotalQuarterPointsB(MainShape, Points)
        intScoringPeriod = PlayingPeriod()
        ' Periods 1 and 3 are marked in red and all other periods in black. A three-pointer also
        ' gets a matching 3 mm circle placed by Position3PointCircleB.
        If intScoringPeriod = 1 Or intScoringPeriod = 3 Then
            TotalScoreShape.Cells("User.Color").Formula = Database.StringToFormula("=THEMEGUARD(RGB(255,0,0))")
            LineShape.Cells("LineColor").Formula = Database.StringToFormula("=THEMEGUARD(RGB(255,0,0))")
            If Points = 3 Then
                Circle3shape = CreateCircle(0, "3.0 mm", "3.0 mm", "=THEMEGUARD(RGB(255,0,0))")
                Position3PointCircleB(Score, Circle3shape, MainShape)
            End If
        Else
            TotalScoreShape.Cells("User.Color").Formula = Database.StringToFormula("=THEMEGUARD(RGB(0,0,0))")
            LineShape.Cells("LineColor").Formula = Database.StringToFormula("=THEMEGUARD(RGB(0,0,0))")
            If Points = 3 Then
                Circle3shape = CreateCircle(0, "3.0 mm", "3.0 mm", "=THEMEGUARD(RGB(0,0,0))")
                Position3PointCircleB(Score, Circle3shape, MainShape)
            End If
        End If

        ' Two-point and three-point totals are added both per half and over the whole game, on the
        ' quarter shape and the team sheet alike. Points values other than 2 or 3 add only to the
        ' points totals.
        If intScoringPeriod = 1 Or intScoringPeriod = 2 Then         '1st half
            If Points = 2 Then
                TeamQtrShape.Cells("User.1stTotal2P").Formula = TeamQtrShape.Cells("User.1stTotal2P").ResultIU + 2
                TeamShape.Cells("User.1stTotal2P").Formula = TeamShape.Cells("User.1stTotal2P").ResultIU + 2
                TeamQtrShape.Cells("User.Total2P").Formula = TeamQtrShape.Cells("User.Total2P").ResultIU + 2
                TeamShape.Cells("User.Total2P").Formula = TeamShape.Cells("User.Total2P").ResultIU + 2
            Else
                If Points = 3 Then
                    TeamQtrShape.Cells("User.1stTotal3P").Formula = TeamQtrShape.Cells("User.1stTotal3P").ResultIU + 3
                    TeamShape.Cells("User.1stTotal3P").Formula = TeamShape.Cells("User.1stTotal3P").ResultIU + 3
                    TeamQtrShape.Cells("User.Total3P").Formula = TeamQtrShape.Cells("User.Total3P").ResultIU + 3
                    TeamShape.Cells("User.Total3P").Formula = TeamShape.Cells("User.Total3P").ResultIU + 3
                End If
            End If
            TeamQtrShape.Cells("User.1stTotalPoints").Formula = TeamQtrShape.Cells("User.1stTotalPoints").ResultIU + Points
            TeamShape.Cells("User.1stTotalPoints").Formula = TeamShape.Cells("User.1stTotalPoints").ResultIU + Points
        Else              '2nd half
            If Points = 2 Then
                TeamQtrShape.Cells("User.2ndTotal2P").Formula = TeamQtrShape.Cells("User.2ndTotal2P").ResultIU + 2
                TeamShape.Cells("User.2ndTotal2P").Formula = TeamShape.Cells("User.2ndTotal2P").ResultIU + 2
                TeamQtrShape.Cells("User.Total2P").Formula = TeamQtrShape.Cells("User.Total2P").ResultIU + 2
                TeamShape.Cells("User.Total2P").Formula = TeamShape.Cells("User.Total2P").ResultIU + 2
            Else
                If Points = 3 Then
                    TeamQtrShape.Cells("User.2ndTotal3P").Formula = TeamQtrShape.Cells("User.2ndTotal3P").ResultIU + 3
                    TeamShape.Cells("User.2ndTotal3P").Formula = TeamShape.Cells("User.2ndTotal3P").ResultIU + 3
                    TeamQtrShape.Cells("User.Total3P").Formula = TeamQtrShape.Cells("User.Total3P").ResultIU + 3
                    TeamShape.Cells("User.Total3P").Formula = TeamShape.Cells("User.Total3P").ResultIU + 3
                End If
            End If
            TeamQtrShape.Cells("User.2ndTotalPoints").Formula = TeamQtrShape.Cells("User.2ndTotalPoints").ResultIU + Points
            TeamShape.Cells("User.2ndTotalPoints").Formula = TeamShape.Cells("User.2ndTotalPoints").ResultIU + Points
        End If
        ' The game total grows for every score regardless of half, and both shapes are updated so
        ' they stay equal.
        TeamQtrShape.Cells("User.TotalPoints").Formula = TeamQtrShape.Cells("User.TotalPoints").ResultIU + Points
        TeamShape.Cells("User.TotalPoints").Formula = TeamShape.Cells("User.TotalPoints").ResultIU + Points
        ' The total is read back from TeamShape after the update, so the running score receives
        ' the new total, not the earlier one.
        PutRunningScoreB(Pno, CInt(TeamShape.Cells("User.TotalPoints").ResultIU), Points, 0)

    End Sub
End Class
