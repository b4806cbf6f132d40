' Recomputes a basketball scoresheet inside a Visio document, locating every shape by a "Sheet.N"
' name whose number is either fixed or derived from the ID of the "Team Sheet" shape on page 3.
' PutPlayerPointsB searches the page 3 player rows for one matching a player number, adds that
' player's shot counts into totals, and writes them to page 3 cells and page 4 shapes. The Compute
' methods each walk 15 consecutive row shapes on the active page, sum one User cell, and write the
' result into a single total shape. All of this holds only while the document's shape numbering
' matches these offsets.
Imports Visio = Microsoft.Office.Interop.Visio

Partial Public NotInheritable Class BasketballAddIn
    Inherits Microsoft.Office.Tools.AddIn

    ''' <summary>
    ''' Pno is matched against each row's User.PlayerNo. Half picks which half's points are written:
    ''' 1 or 2. cndShot picks which whole-game shot total is refreshed: 1 for two-pointers, 2 for
    ''' three-pointers, 3 for free throws. Any other cndShot value still updates the half points and
    ''' the game total.
    ''' </summary>
    Public Sub PutPlayerPointsB(ByVal Pno As Integer, ByVal Points As Integer, ByVal Half As Integer, _
                                ByVal cndShot As Integer)

        Dim BasketBallAllStar, BasketBallGameSummary, P1, P2, P3 As Visio.Shape

        Dim vP1st2P, vP1st3P, vP1stIFT, vP2nd2P, vP2nd3P, vP2ndIFT As Integer

        Dim PlayerNo As Integer

        Dim Points1st2P, Points2nd2P, Points1st3P, Points2nd3P, Points1stFT, Points2ndFT As Integer

        Dim S1, S2, Half1Total, Half1Total1, Half1Total2, Half1Total3 As Visio.Shape

        Dim BasketBallTeamSummary As Visio.Shape = Nothing

        Dim Total2PP, Total3PP, TotalFTP, TotalAllMyTeam As Integer

        S1 = Nothing
        S2 = Nothing
        Half1Total = Nothing
        Half1Total1 = Nothing
        Half1Total2 = Nothing
        Half1Total3 = Nothing

        BasketBallAllStar = Nothing
        BasketBallGameSummary = Nothing
        P1 = Nothing
        P2 = Nothing
        P3 = Nothing

        ' From here on, a failed shape or cell lookup does not stop the method; execution resumes
        ' at the next statement. If reading User.PlayerNo fails, the assignment to IsMatch is
        ' skipped, so it stays False and that row is passed over.
        On Error Resume Next

        BasketBallTeamSummary = visioApplication.ActiveDocument.Pages(3).Shapes("Team Sheet")

        ' Starting IDs for row 0, as offsets from the Team Sheet ID. With a base of 100 this gives
        ' vP1st2P = 485, vP1st3P = 136, vP1stIFT = 137, vP2nd2P = 138 and vP2nd3P = 139.
        vP1st2P = 385 + GetMainShapeID(BasketBallTeamSummary)
        vP1st3P = 41 + GetMainShapeID(BasketBallTeamSummary) - 5
        vP1stIFT = 42 + GetMainShapeID(BasketBallTeamSummary) - 5

        vP2nd2P = 43 + GetMainShapeID(BasketBallTeamSummary) - 5

        vP2nd3P = 44 + GetMainShapeID(BasketBallTeamSummary) - 5

        ' With a base of 100, half 1 starts at 287 and half 2 starts at 223. In half 1 row 0 uses
        ' its own offset instead, but the +4 step still runs, so row 1 reads base + 191.
        If Half = 1 Then
            vP2ndIFT = 191 + GetMainShapeID(BasketBallTeamSummary) - 4
        Else
            vP2ndIFT = 123 + GetMainShapeID(BasketBallTeamSummary)
        End If


        ' Scans up to 17 rows. S1 row shapes have consecutive IDs. The page 3 target IDs step by
        ' 5, or by 4 for vP2ndIFT, at the bottom of the loop, and the page 4 shapes are indexed
        ' directly by PlayerNo.
        For PlayerNo = 0 To 16
            S1 = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & vP1st2P + PlayerNo)
            If Half = 1 Then
                If PlayerNo = 0 Then
                    S2 = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 407 + GetMainShapeID(BasketBallTeamSummary))
                Else
                    S2 = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & vP2ndIFT)
                End If

                ' Page 4 IDs are absolute rather than based on the Team Sheet. Each block (815,
                ' 887, 905, 923, 941, 959) is indexed by row.
                BasketBallAllStar = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 815 + PlayerNo)

            Else
                S2 = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & vP2ndIFT)

                BasketBallAllStar = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 887 + PlayerNo)
            End If

            ' Row 0 takes its total shapes from fixed offsets (37, 38, 409, 39). Later rows use
            ' the stepped variables, so row 1 lands at base + 41, 42, 43, 44.
            If PlayerNo = 0 Then
                Half1Total = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 37 + GetMainShapeID(BasketBallTeamSummary))
                Half1Total1 = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 38 + GetMainShapeID(BasketBallTeamSummary))
                Half1Total2 = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 409 + GetMainShapeID(BasketBallTeamSummary))
                Half1Total3 = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 39 + GetMainShapeID(BasketBallTeamSummary))

            Else
                Half1Total = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & vP1st3P)
                Half1Total1 = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & vP1stIFT)
                Half1Total2 = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & vP2nd2P)
                Half1Total3 = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & vP2nd3P)
            End If

            BasketBallGameSummary = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 905 + PlayerNo)

            P1 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 923 + PlayerNo)
            P2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 941 + PlayerNo)
            P3 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 959 + PlayerNo)

            Dim IsMatch As Boolean = False
            ' CInt rounds the cell's numeric result before the comparison, so a stored 7.0 matches
            ' Pno 7.
            IsMatch = (CInt(S1.Cells("User.PlayerNo").ResultIU) = Pno)
            If IsMatch Then
                Select Case Half
                    Case 1
                        If cndShot = 1 Then
                            ' Adds the first-half and second-half counts, so the value written is
                            ' the whole-game count whichever Half is passed.
                            Total2PP = CInt(S1.Cells("User.1stTotal2P").ResultIU) + CInt(S1.Cells("User.2ndTotal2P").ResultIU)

                            Half1Total.Cells("User.Total").Formula = Total2PP

                            BasketBallGameSummary.Cells("User.Total").Formula = Total2PP

                        ElseIf cndShot = 2 Then
                            Total3PP = CInt(S1.Cells("User.1stTotal3P").ResultIU) + CInt(S1.Cells("User.2ndTotal3P").ResultIU)

                            Half1Total1.Cells("User.Total").Formula = Total3PP

                            P1.Cells("User.Total").Formula = Total3PP

                        ElseIf cndShot = 3 Then
                            TotalFTP = CInt(S1.Cells("User.1stTotalFT").ResultIU) + CInt(S1.Cells("User.2ndTotalFT").ResultIU)

                            Half1Total2.Cells("User.Total").Formula = TotalFTP

                            P2.Cells("User.Total").Formula = TotalFTP

                        End If

                        ' Counts become points by weighting two-pointers by 2, three-pointers by 3
                        ' and free throws by 1. For example, 3, 1 and 2 give 6 + 3 + 2 = 11, which
                        ' goes to both S2 and the All Star shape.
                        Points1st2P = CInt(S1.Cells("User.1stTotal2P").ResultIU * 2)
                        Points1st3P = CInt(S1.Cells("User.1stTotal3P").ResultIU * 3)
                        Points1stFT = CInt(S1.Cells("User.1stTotalFT").ResultIU)

                        S2.Cells("User.Total").Formula = Points1st2P + Points1st3P + Points1stFT


                        BasketBallAllStar.Cells("User.Total").Formula = Points1st2P + Points1st3P + Points1stFT
                    ' Same shot-total logic as Case 1; only the half-points step reads the 2nd
                    ' cells. A Half other than 1 or 2 skips this Select entirely but still writes
                    ' the game total below.
                    Case 2
                        If cndShot = 1 Then
                            Total2PP = CInt(S1.Cells("User.1stTotal2P").ResultIU) + CInt(S1.Cells("User.2ndTotal2P").ResultIU)

                            Half1Total.Cells("User.Total").Formula = Total2PP

                            BasketBallGameSummary.Cells("User.Total").Formula = Total2PP

                        ElseIf cndShot = 2 Then
                            Total3PP = CInt(S1.Cells("User.1stTotal3P").ResultIU) + CInt(S1.Cells("User.2ndTotal3P").ResultIU)

                            Half1Total1.Cells("User.Total").Formula = Total3PP

                            P1.Cells("User.Total").Formula = Total3PP

                        ElseIf cndShot = 3 Then
                            TotalFTP = CInt(S1.Cells("User.1stTotalFT").ResultIU) + CInt(S1.Cells("User.2ndTotalFT").ResultIU)

                            Half1Total2.Cells("User.Total").Formula = TotalFTP

                            P2.Cells("User.Total").Formula = TotalFTP

                        End If

                        Points2nd2P = CInt(S1.Cells("User.2ndTotal2P").ResultIU * 2)
                        Points2nd3P = CInt(S1.Cells("User.2ndTotal3P").ResultIU * 3)
                        Points2ndFT = CInt(S1.Cells("User.2ndTotalFT").ResultIU)

                        S2.Cells("User.Total").Formula = Points2nd2P + Points2nd3P + Points2ndFT


                        BasketBallAllStar.Cells("User.Total").Formula = Points2nd2P + Points2nd3P + Points2ndFT

                End Select
                'total points of the player for both halves
                TotalAllMyTeam = CInt(S1.Cells("User.1stTotal2P").ResultIU * 2) +
                                       CInt(S1.Cells("User.1stTotal3P").ResultIU * 3) +
                                       CInt(S1.Cells("User.1stTotalFT").ResultIU) +
                                       CInt(S1.Cells("User.2ndTotal2P").ResultIU * 2) +
                                        CInt(S1.Cells("User.2ndTotal3P").ResultIU * 3) +
                                        CInt(S1.Cells("User.2ndTotalFT").ResultIU)

                ' The same two-half total goes to the page 3 shape and the page 4 shape P3 for
                ' this row.
                Half1Total3.Cells("User.Total").Formula = TotalAllMyTeam

                P3.Cells("User.Total").Formula = TotalAllMyTeam

                ' Stops at the first matching row, so a duplicate player number further down is
                ' never updated. If no row matches, nothing is written.
                Exit For
            End If

            ' Advances the page 3 row IDs for the next player; this step runs only for rows that
            ' did not match.
            vP2ndIFT = vP2ndIFT + 4
            vP1st3P = vP1st3P + 5
            vP1stIFT = vP1stIFT + 5
            vP2nd2P = vP2nd2P + 5
            vP2nd3P = vP2nd3P + 5

        Next PlayerNo

    End Sub

    ''' <summary>
    ''' Builds a field-goal summary string for period 1, 2 or 3 from 15 row shapes on the active
    ''' page. Any other period leaves ShapeNo at 0 and Total as Nothing.
    ''' </summary>
    Public Sub ComputeFieldGoalTotal(ByVal period As Integer)
        Dim FGrec As String
        Dim FGnew As String = ""
        Dim i As Integer
        Dim Shape1 As Visio.Shape = Nothing
        Dim Total As Visio.Shape = Nothing
        Dim ThreePoints As Integer = 0
        Dim total2Point As Integer = 0
        Dim ShapeNo As Integer = 0

        Select Case period
            Case 1
                ShapeNo = 274
                Total = visioApplication.ActivePage.Shapes("Sheet.478")
            Case 2
                ShapeNo = 304
                Total = visioApplication.ActivePage.Shapes("Sheet.480")
            Case 3
                ShapeNo = 337
                Total = visioApplication.ActivePage.Shapes("Sheet.482")
        End Select
        For i = 0 To 14
            Shape1 = visioApplication.ActivePage.Shapes("Sheet." & ShapeNo + i)
            ' FormulaToString turns the cell formula into plain text; its length is then used as
            ' the count, one character per made two-pointer.
            FGrec = FormulaToString(Shape1.Cells("User.FieldGoals").Formula)
            total2Point = total2Point + FGrec.Length 'count the number of chars which is 2-Point field goals
            ThreePoints = ThreePoints + CInt(Shape1.Cells("User.3Points").ResultIU)
        Next i
        ' With 7 characters and 2 three-pointers the result is "7(2)"; with no three-pointers it
        ' is just "7".
        If ThreePoints > 0 Then
            FGnew = total2Point & "(" & ThreePoints & ")"
        Else
            FGnew = total2Point
        End If
        ' StringToFormula prepares the text so it can be stored as the cell's formula.
        Total.Cells("User.FGTotal").Formula = StringToFormula(FGnew)
    End Sub

    ''' <summary>
    ''' Writes a "made-attempted" free-throw string for period 1, 2 or 3. Row blocks start at 289,
    ''' 319 and 352, and totals go to Sheet.479, 481 and 483.
    ''' </summary>
    Public Sub ComputeFreeThrowTotal(ByVal period As Integer)
        'Code to compute the total free throw for the game
        Dim i As Integer
        Dim shape1 As Visio.Shape = Nothing
        Dim Total As Visio.Shape = Nothing
        Dim ShotsAttempted As Integer = 0
        Dim ShotsMade As Integer = 0
        Dim sThrowCount As String = ""
        Dim x As Integer = 0
        Select Case period
            Case 1
                x = 289
                Total = visioApplication.ActivePage.Shapes("Sheet.479")
            Case 2
                x = 319
                Total = visioApplication.ActivePage.Shapes("Sheet.481")
            Case 3
                x = 352
                Total = visioApplication.ActivePage.Shapes("Sheet.483")
        End Select
        For i = 0 To 14
            shape1 = visioApplication.ActivePage.Shapes("Sheet." & x + i)
            ' ResultIU is a Double added into an Integer, so each running sum is converted back to
            ' Integer after every addition.
            ShotsMade = ShotsMade + shape1.Cells("User.ShotsMade").ResultIU
            ShotsAttempted = ShotsAttempted + shape1.Cells("User.VisThrowCount").ResultIU
        Next i
        ' For example, 3 made out of 5 attempts gives "3-5".
        sThrowCount = ShotsMade & "-" & ShotsAttempted
        Total.Cells("User.FTTotal").Formula = StringToFormula(sThrowCount)
    End Sub


    ''' <summary>
    ''' Sums User.FieldGoalSummary over Sheet.374 to Sheet.388. The two methods below use the next
    ''' two 15-shape blocks, 389 and 404, so the three row ranges sit back to back.
    ''' </summary>
    Public Sub ComputeTFGTotal()
        Dim i As Integer
        Dim shapeno As Integer
        Dim shape1 As Visio.Shape
        Dim Total As Visio.Shape
        Dim Sum As Double
        shapeno = 374
        Total = visioApplication.ActivePage.Shapes("Sheet.484")
        Sum = 0
        For i = 0 To 14
            shape1 = visioApplication.ActivePage.Shapes("Sheet." & shapeno + i)
            Sum = Sum + shape1.Cells("User.FieldGoalSummary").ResultIU

        Next i
        ' The Double sum is assigned as the formula, so the cell holds the plain number.
        Total.Cells("User.TFGTotal").Formula = Sum
    End Sub

    ''' <summary>
    ''' Same pattern as ComputeTFGTotal, using the User.3PointSummary cells of Sheet.389 to 403 and
    ''' writing into Sheet.485.
    ''' </summary>
    Public Sub Compute3FGTotal()
        Dim i As Integer
        Dim shapeno As Integer
        Dim shape1 As Visio.Shape
        Dim Total As Visio.Shape
        Dim Sum As Double
        shapeno = 389
        Total = visioApplication.ActivePage.Shapes("Sheet.485")
        Sum = 0
        For i = 0 To 14
            shape1 = visioApplication.ActivePage.Shapes("Sheet." & shapeno + i)
            Sum = Sum + shape1.Cells("User.3PointSummary").ResultIU

        Next i
        Total.Cells("User.3FGTotal").Formula = Sum
    End Sub


    ''' <summary>
    ''' Same pattern again, summing User.FreeThrowSummary over Sheet.404 to 418 into Sheet.486.
    ''' </summary>
    Public Sub ComputeFTTotal()
        Dim i As Integer
        Dim shapeno As Integer
        Dim shape1 As Visio.Shape
        Dim Total As Visio.Shape
        Dim Sum As Double
        shapeno = 404
        Total = visioApplication.ActivePage.Shapes("Sheet.486")
        Sum = 0
        For i = 0 To 14
            shape1 = visioApplication.ActivePage.Shapes("Sheet." & shapeno + i)
            Sum = Sum + shape1.Cells("User.FreeThrowSummary").ResultIU

        Next i
        Total.Cells("User.FTTotal").Formula = Sum
    End Sub


End Class
