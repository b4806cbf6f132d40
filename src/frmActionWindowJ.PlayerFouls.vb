' Records fouls on Visio drawing pages: PutFoulB marks one player's personal foul, and
' PutTeamFoulA adds one foul to team A's count for the current period. Shapes are found by
' "Sheet.N" names, where N is a fixed offset added to GetMainShapeID of the "Score Sheet" or "Team
' Sheet" shape, so the drawing's shape layout must match those offsets. Each foul is stored twice,
' on the score sheet and on a team sheet. Both methods read PlayingPeriod to choose colour or
' column, and PutFoulB calls PutTeamFoulB after each personal foul it records.
Imports Microsoft.Office.Core
Imports System.Math
Imports Visio = Microsoft.Office.Interop.Visio
Partial Public Class frmActionWindowJ
    Inherits Form

    ''' <summary>
    ''' Looks up the player whose User.PlayerNo equals Pno, writes FoulLabel into that player's next
    ''' free foul box (up to five), and updates the foul count on both sheets.
    ''' </summary>
    Sub PutFoulB(ByVal Pno As Integer, ByVal FoulLabel As String)
        ' Errors are skipped for the whole method, so a missing shape or cell makes that step do
        ' nothing rather than stop the method.
        On Error Resume Next
        Dim FoulSheet As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        Dim Tsheet As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Team Sheet")
        Dim shapeNumber As Integer
        Dim FoulShapeNumber As Integer
        Dim TFsN As Integer
        Dim GoalShapeNumber As Integer
        Dim pShape As Visio.Shape
        Dim TFoulShape As Visio.Shape
        Dim FoulWriteShape As Visio.Shape
        Dim FoulCount As Integer
        ' Player rows start at this score-sheet shape, and their team-sheet counterparts start at
        ' TFsN; both advance one shape per row.
        FoulShapeNumber = 934 + GetMainShapeID(FoulSheet)
        TFsN = 385 + GetMainShapeID(Tsheet)
        shapeNumber = 0
        GoalShapeNumber = 0
        pShape = Nothing
        TFoulShape = Nothing
        FoulWriteShape = Nothing
        Dim Fouls As Integer = 0
        FoulCount = 0
        Dim C As Integer = 0
        Dim FoulLoop As Integer
        FoulLoop = PlayingPeriod()
        ' Scans at most 18 player rows and stops at the first match, so a duplicate player number
        ' after it is never reached.
        For GoalShapeNumber = 0 To 17
            pShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & FoulShapeNumber)
            TFoulShape = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & (TFsN + GoalShapeNumber))
            ' Each row owns five foul boxes, so box numbers advance by 5 per row: FoulShapeNumber
            ' gains 1 and C gains 4. For the third row (index 2) with one earlier foul, the box
            ' written is base + 36 + 10 + 1 = base + 47.
            shapeNumber = FoulShapeNumber + 36 + C
            Dim IsMatch As Boolean = False
            IsMatch = (CInt(pShape.Cells("User.PlayerNo").ResultIU) = Pno)
            If IsMatch Then
                Fouls = pShape.Cells("User.Fouls").ResultIU
                ' A player who already has five fouls gets nothing written, and the loop still
                ' ends at Exit For.
                If Fouls < 5 Then
                    FoulWriteShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & shapeNumber + Fouls)
                    FoulWriteShape.Cells("User.FoulLabel").Formula = StringToFormula(FoulLabel)
                    FoulCount = Fouls + 1
                    pShape.Cells("User.Fouls").Formula = FoulCount
                    TFoulShape.Cells("User.TotalFoul").Formula = FoulCount
                    ' FoulCount is 1 to 5 here, so exactly one Foul slot receives the label on
                    ' both sheets.
                    Select Case FoulCount
                        Case Is = 1
                            pShape.Cells("User.Foul1").Formula = StringToFormula(FoulLabel)
                            TFoulShape.Cells("User.Foul1").Formula = StringToFormula(FoulLabel)
                        Case Is = 2
                            pShape.Cells("User.Foul2").Formula = StringToFormula(FoulLabel)
                            TFoulShape.Cells("User.Foul2").Formula = StringToFormula(FoulLabel)
                        Case Is = 3
                            pShape.Cells("User.Foul3").Formula = StringToFormula(FoulLabel)
                            TFoulShape.Cells("User.Foul3").Formula = StringToFormula(FoulLabel)

                        Case Is = 4
                            pShape.Cells("User.Foul4").Formula = StringToFormula(FoulLabel)
                            TFoulShape.Cells("User.Foul4").Formula = StringToFormula(FoulLabel)

                        Case Is = 5
                            pShape.Cells("User.Foul5").Formula = StringToFormula(FoulLabel)
                            TFoulShape.Cells("User.Foul5").Formula = StringToFormula(FoulLabel)

                    End Select
                    ' Fouls in periods 1 and 3 are drawn red, and every other period value is
                    ' drawn black, matching the colours PutTeamFoulA uses per period.
                    If FoulLoop = 1 Or FoulLoop = 3 Then
                        FoulWriteShape.Cells("User.Color").Formula = StringToFormula("=THEMEGUARD(RGB(255,0,0))")
                    Else
                        FoulWriteShape.Cells("User.Color").Formula = StringToFormula("=THEMEGUARD(RGB(0,0,0))")
                    End If
                    ' Runs only when a personal foul was actually recorded, not for a player at
                    ' the five-foul limit or one not found.
                    PutTeamFoulB()
                End If
                Exit For
            End If
            FoulShapeNumber += 1
            C += 4
        Next
    End Sub

    ''' <summary>
    ''' Adds one team-A foul for the current period. For the first four fouls in a period, it also
    ''' draws a marker line, stacked one row lower for each earlier foul. It then raises the period
    ''' count and the game total on both the score sheet and the page-2 team sheet.
    ''' </summary>
    Sub PutTeamFoulA()
        Dim left As Double
        Dim top As Double
        Dim fs As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        Dim FoulScoreCopy As Integer = 0
        Dim left2 As Double
        Dim top2 As Double
        Dim tm As Visio.Shape = Nothing
        Dim FC As Double
        Dim SheetRight As Double
        Dim third1Copy As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 17 + GetMainShapeID(fs))
        Dim team1FoulCopy As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1141 + GetMainShapeID(fs))
        Dim fouls4Copy As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1133 + GetMainShapeID(fs))
        Dim fouls3Copy As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1093 + GetMainShapeID(fs))
        Dim team2FoulCopy As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1147 + GetMainShapeID(fs))
        Dim fouls1Copy As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1094 + GetMainShapeID(fs))
        Dim fouls2Copy As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1095 + GetMainShapeID(fs))
        left2 = 0.0#
        top2 = 0.0#
        ' The shape lookups above run before this line, so a missing score-sheet shape there still
        ' raises an error.
        On Error Resume Next
        tm = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Team Sheet")
        ' left and top give the score sheet's top-left corner, and SheetRight gives its right edge, all in
        ' internal units.
        left = fs.Cells("PinX").ResultIU - fs.Cells("Width").ResultIU / 2
        top = fs.Cells("PinY").ResultIU + fs.Cells("Height").ResultIU / 2
        SheetRight = fs.Cells("PinX").ResultIU + fs.Cells("Width").ResultIU / 2
        FC = fs.Cells("PinY").ResultIU - fs.Cells("Height").ResultIU / 2
        ' Only periods 1 to 4 keep a period count, and overtime (5) adds to the fourth period's, which
        ' isInPenalty reads for it. Any other period value changes only the totals at the end.
        Select Case PlayingPeriod()
            Case Is = 1
                FoulScoreCopy = fs.Cells("User.1FoulA").ResultIU
                ' Lines are drawn only while the period count is below 4, but the count below
                ' still increases, so a fifth foul gives a count of 5 with no fifth line.
                If FoulScoreCopy < 4 Then
                    ' Periods 1 and 3 place the marker in the left column and periods 2 and 4 in
                    ' the right column, flush against SheetRight.
                    left2 = left + team1FoulCopy.Cells("Width").ResultIU - team2FoulCopy.Cells("Width").ResultIU
                    top2 = top - third1Copy.Cells("Height").ResultIU - team2FoulCopy.Cells("Height").ResultIU - fouls1Copy.Cells("Height").ResultIU
                    ' Each earlier foul moves the new line down by one fouls2Copy height; with
                    ' FoulScoreCopy = 2, it sits two heights below the first slot.
                    top2 -= fouls2Copy.Cells("Height").ResultIU * FoulScoreCopy
                    CreateTeamFoulLine(fouls2Copy, left2, top2, "=THEMEGUARD(RGB(255,0,0))")
                End If
                fs.Cells("User.1FoulA").Formula = FoulScoreCopy + 1
                tm.Cells("User.1Foul").Formula = FoulScoreCopy + 1
            Case Is = 2
                FoulScoreCopy = fs.Cells("User.2FoulA").ResultIU
                If FoulScoreCopy < 4 Then
                    left2 = SheetRight - fouls4Copy.Cells("Width").ResultIU
                    top2 = top - third1Copy.Cells("Height").ResultIU - team2FoulCopy.Cells("Height").ResultIU - fouls1Copy.Cells("Height").ResultIU
                    top2 -= fouls2Copy.Cells("Height").ResultIU * FoulScoreCopy
                    CreateTeamFoulLine(fouls2Copy, left2, top2, "=THEMEGUARD(RGB(0,0,0))")
                End If
                fs.Cells("User.2FoulA").Formula = FoulScoreCopy + 1
                tm.Cells("User.2Foul").Formula = FoulScoreCopy + 1
            Case Is = 3
                FoulScoreCopy = fs.Cells("User.3FoulA").ResultIU
                If FoulScoreCopy < 4 Then
                    left2 = left + team1FoulCopy.Cells("Width").ResultIU - team2FoulCopy.Cells("Width").ResultIU
                    ' The second half uses fouls3Copy's height here instead of team2FoulCopy's, so
                    ' periods 3 and 4 get their own vertical position, different from periods 1
                    ' and 2.
                    top2 = top - third1Copy.Cells("Height").ResultIU - fouls3Copy.Cells("Height").ResultIU - fouls1Copy.Cells("Height").ResultIU
                    top2 -= fouls2Copy.Cells("Height").ResultIU * FoulScoreCopy
                    CreateTeamFoulLine(fouls2Copy, left2, top2, "=THEMEGUARD(RGB(255,0,0))")
                End If
                fs.Cells("User.3FoulA").Formula = FoulScoreCopy + 1
                tm.Cells("User.3Foul").Formula = FoulScoreCopy + 1
            Case 4, 5
                FoulScoreCopy = fs.Cells("User.4FoulA").ResultIU
                If FoulScoreCopy < 4 Then
                    left2 = SheetRight - fouls4Copy.Cells("Width").ResultIU
                    top2 = top - third1Copy.Cells("Height").ResultIU - fouls3Copy.Cells("Height").ResultIU - fouls1Copy.Cells("Height").ResultIU
                    top2 -= fouls2Copy.Cells("Height").ResultIU * FoulScoreCopy
                    CreateTeamFoulLine(fouls2Copy, left2, top2, "=THEMEGUARD(RGB(0,0,0))")
                End If
                fs.Cells("User.4FoulA").Formula = FoulScoreCopy + 1
                tm.Cells("User.4Foul").Formula = FoulScoreCopy + 1
        End Select

        ' Each total is read as a number and written back plus one, so after this line the cell
        ' holds a plain value instead of its earlier formula.
        fs.Cells("User.TotalFoulA").Formula = fs.Cells("User.TotalFoulA").ResultIU + 1
        tm.Cells("User.TotalFoul").Formula = tm.Cells("User.TotalFoul").ResultIU + 1
    End Sub

End Class
