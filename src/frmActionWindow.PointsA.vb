' Records a field goal for a team-A player on the Visio score sheet and then marks the new team
' score on the running-score chart. PutPointsA finds the player's row by jersey number and adds to
' that player's totals, to the totals for the current period, to the team's column totals and to
' the counters on the "Score Sheet" shape. It ends by adding Points to the team's TotalScore and
' passing that total to PutRunningScoreA, which uses the score as an index into three parallel
' runs of shapes. Every counter follows the same pattern: read the cell's current ResultIU value,
' add to it, and write the sum back as a constant Formula.
Partial Public Class frmActionWindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Pno is the jersey number to match, and Points is the value of the basket; the code only
    ''' treats 3 specially, so any other value is counted as a non-three field goal.
    ''' </summary>
    Public Sub PutPointsA(ByVal Pno As Integer, ByVal Points As Integer)
        '********************************************
        ' Update number of 2,3 points
        '********************************************
        Dim xrow As Integer, j As Integer, i As Integer, period As Integer
        Dim visDoc As Microsoft.Office.Interop.Visio.IVDocument = visioApplication.ActiveDocument
        Dim visPage As Microsoft.Office.Interop.Visio.IVPage = visDoc.Pages(1)
        Dim visShapes As Microsoft.Office.Interop.Visio.IVShapes = visPage.Shapes
        Dim vShape As Microsoft.Office.Interop.Visio.Shape = visShapes("Score Sheet")
        Dim vShape0 As Microsoft.Office.Interop.Visio.Shape = Nothing
        Dim vShape1 As Microsoft.Office.Interop.Visio.Shape = Nothing
        Dim vShape2 As Microsoft.Office.Interop.Visio.Shape = Nothing
        Dim vShape3 As Microsoft.Office.Interop.Visio.Shape = Nothing
        Dim vShape4 As Microsoft.Office.Interop.Visio.Shape = Nothing
        Dim vShape5 As Microsoft.Office.Interop.Visio.Shape = Nothing
        Dim vShape13 As Microsoft.Office.Interop.Visio.Shape = Nothing
        Dim vShape14 As Microsoft.Office.Interop.Visio.Shape = Nothing
        Dim vShape20 As Microsoft.Office.Interop.Visio.Shape = Nothing

        Dim FGtext As String = ""
        ' Player rows are shapes Sheet.182 to Sheet.196, so i from 0 to 14 covers 15 rows.
        ' Column-total shapes at 407+i, 422+i and 482+i share the same offset i.
        xrow = 182
        period = PPlayingPeriod()
        For i = 0 To 14
            vShape0 = visShapes.Item("Sheet." & (xrow + i))
            vShape14 = visShapes.Item("Sheet." & (407 + i))
            vShape13 = visShapes.Item("Sheet." & (422 + i))
            vShape5 = visShapes.Item("Sheet." & (482 + i))
            j = vShape0.Cells("Prop.Number").ResultIU
            ' Only the first row whose Prop.Number equals Pno is updated, because of the Exit For
            ' below. If no row matches, no player or period cell changes, but the team score still
            ' rises.
            If Pno = j Then
                vShape0.Cells("User.TotalFieldGoals").Formula = vShape0.Cells("User.TotalFieldGoals").ResultIU + 1
                vShape0.Cells("User.TotalPoints").Formula = vShape0.Cells("User.TotalPoints").ResultIU + Points
                If Points = 3 Then
                    vShape0.Cells("User.3PointsTotal").Formula = vShape0.Cells("User.3PointsTotal").ResultIU + 1
                End If
                ' xrow is reused here to pick the period block. Periods 1–2 use 317+i, periods 3–4
                ' use 347+i, and any other period uses 377+i. Overwriting xrow has no effect on
                ' the loop because the loop exits right after this branch.
                If period = 1 Or period = 2 Then
                    xrow = 317
                Else
                    If period = 3 Or period = 4 Then
                        xrow = 347
                    Else
                        xrow = 377
                    End If
                End If
                vShape1 = visShapes.Item("Sheet." & (xrow + i))
                vShape4 = visShapes.Item("Sheet." & (549))
                vShape3 = visShapes.Item("Sheet." & (550))
                vShape2 = visShapes.Item("Sheet." & (554))

                ' Appends the point value to the player's per-period field-goal string. For
                ' example, "23" with Points 2 becomes "232". The same text goes into both the User
                ' and Prop cells so they stay equal.
                FGtext = FormulaToString(vShape1.Cells("User.FieldGoals").Formula) & Points
                vShape1.Cells("User.FieldGoals").Formula = StringToFormula(FGtext)
                vShape1.Cells("Prop.FieldGoals").Formula = StringToFormula(FGtext)

                vShape1.Cells("User.TotalPoints").Formula = vShape1.Cells("User.TotalPoints").ResultIU + Points
                vShape14.Cells("User.Total").Formula = vShape14.Cells("User.Total").ResultIU + 1
                vShape5.Cells("User.Total").Formula = vShape5.Cells("User.Total").ResultIU + Points
                vShape4.Cells("User.VisText").Formula = vShape4.Cells("User.VisText").ResultIU + 1
                vShape2.Cells("User.VisText").Formula = vShape2.Cells("User.VisText").ResultIU + Points
                If period = 1 Or period = 2 Then
                    vShape20 = visShapes.Item("Sheet." & (570))
                    vShape.Cells("User.TotalFG1").Formula = vShape.Cells("User.TotalFG1").ResultIU + 1
                    vShape.Cells("User.Score1").Formula = vShape.Cells("User.Score1").ResultIU + Points
                    If Points = 3 Then
                        vShape.Cells("User.Total3P1").Formula = vShape.Cells("User.Total3P1").ResultIU + 1
                    End If
                Else
                    If period = 3 Or period = 4 Then
                        vShape20 = visShapes.Item("Sheet." & (571))
                        vShape.Cells("User.TotalFG2").Formula = vShape.Cells("User.TotalFG2").ResultIU + 1
                        vShape.Cells("User.Score2").Formula = vShape.Cells("User.Score2").ResultIU + Points
                        If Points = 3 Then
                            vShape.Cells("User.Total3P2").Formula = vShape.Cells("User.Total3P2").ResultIU + 1
                        End If
                    Else
                        ' In overtime, the option buttons choose the per-period total shape: 572
                        ' for the first overtime, 573 for the second, and 574 otherwise. Every
                        ' branch assigns vShape20, so it is set before use below.
                        If opt1stOT.Checked = True Then
                            vShape20 = visShapes.Item("Sheet." & (572))
                        Else
                            If opt2ndOT.Checked = True Then
                                vShape20 = visShapes.Item("Sheet." & (573))
                            Else
                                vShape20 = visShapes.Item("Sheet." & (574))
                            End If
                        End If

                        vShape.Cells("User.TotalFGOT").Formula = vShape.Cells("User.TotalFGOT").ResultIU + 1
                        vShape.Cells("User.ScoreOT").Formula = vShape.Cells("User.ScoreOT").ResultIU + Points
                        If Points = 3 Then
                            vShape.Cells("User.Total3POT").Formula = vShape.Cells("User.Total3POT").ResultIU + 1
                        End If
                    End If
                End If
                If Points = 3 Then
                    vShape1.Cells("User.3Points").Formula = vShape1.Cells("User.3Points").ResultIU + 1
                    vShape13.Cells("User.Total").Formula = vShape13.Cells("User.Total").ResultIU + 1
                    vShape3.Cells("User.VisText").Formula = vShape3.Cells("User.VisText").ResultIU + 1
                End If
                vShape20.Cells("User.Total").Formula = vShape20.Cells("User.Total").ResultIU + Points
                Exit For
            End If
        Next i
        ' The new team total is computed once and both stored and passed on, so the running-score
        ' mark matches the stored total. For example, a total of 10 plus 3 gives 13.
        j = vShape.Cells("User.TotalScore").ResultIU + Points
        vShape.Cells("User.TotalScore").Formula = j
        PutRunningScoreA(Pno, j, MinuteVal, SecondVal)

    End Sub
    ''' <summary>
    ''' Score is treated as a 1-based position on the running-score chart. A Score of zero or below,
    ''' or one past the end of a run, would name a shape the chart may not contain.
    ''' </summary>
    Public Sub PutRunningScoreA(ByVal Pno As Integer, ByVal Score As Integer, ByVal Minute As Integer, ByVal Seconds As Integer)
        '********************************************
        ' Update Running score
        '********************************************
        Dim xrow1 As Integer, xrow2 As Integer, xrow3 As Integer
        Dim visDoc As Microsoft.Office.Interop.Visio.IVDocument = visioApplication.ActiveDocument
        Dim visPage As Microsoft.Office.Interop.Visio.IVPage = visDoc.Pages(1)
        Dim visShapes As Microsoft.Office.Interop.Visio.IVShapes = visPage.Shapes
        Dim visShape As Microsoft.Office.Interop.Visio.Shape = Nothing
        Dim visShape1 As Microsoft.Office.Interop.Visio.Shape = Nothing
        Dim visShape3 As Microsoft.Office.Interop.Visio.Shape = Nothing

        ' There are three parallel runs, each indexed by Score-1: the score cell, the
        ' player-number cell and the time cell. For a score of 13, the shapes are Sheet.886,
        ' Sheet.1066 and Sheet.1246.
        xrow1 = 874
        xrow2 = 1054
        xrow3 = 1234

        visShape = visShapes.Item("Sheet." & (xrow1 + (Score - 1)))
        visShape1 = visShapes.Item("Sheet." & (xrow2 + (Score - 1)))
        visShape3 = visShapes.Item("Sheet." & (xrow3 + (Score - 1)))
        ' Setting NoLine to 0 makes the score cell's geometry draw its line, which marks that
        ' score as reached.
        visShape.Cells("Geometry1.NoLine").Formula = 0
        visShape1.Cells("User.VisText").Formula = StringToFormula(FormatNumber(Pno, 0))
        ' The clock is shown as two-digit minutes and seconds. For example, Minute 5 and Seconds 7
        ' give "05:07".
        visShape3.Cells("User.VisText").Formula = StringToFormula(Format(Minute, "##00") & ":" & Format(Seconds, "##00"))
    End Sub

End Class
