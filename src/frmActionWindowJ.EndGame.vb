' Handles the period changes of a Visio score sheet: moving into the fourth period, moving into
' the first overtime, and ending the game. Each handler asks for confirmation, then writes the new
' period to the "Score Sheet" shape and to PPeriodJ. It closes the finished period through
' EndQuarterA/EndQuarterB, resets MinuteVal/SecondVal, and copies score cells into per-period
' shapes on pages 1 and 5. On Cancel the radio selection is put back, with Change3/Change4 raised
' meanwhile, and the shared GameEnded flag turns all three handlers into no-ops once the game is
' over.
Imports Visio = Microsoft.Office.Interop.Visio

Partial Public Class frmActionWindowJ
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fires on both checking and unchecking, but acts only when the option becomes checked while
    ''' Change4 is 0. opt1stOT_CheckedChanged sets Change4 to 1 before rechecking this option, so
    ''' that revert does not prompt again.
    ''' </summary>
    Private Sub opt4thQtr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt4thQtr.CheckedChanged

        Dim msgBoxResult As Integer
        Dim scoresheetShape, ATeamScoreShape, BTeamScoreShape _
            , FiveATeamScoreShape, FiveBTeamScoreShape As Visio.Shape
        Dim undoScopeID As Integer
        ' All shape lookups happen before the GameEnded check, so the named shapes must exist even
        ' when the handler then exits.
        scoresheetShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        ATeamScoreShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1079)
        BTeamScoreShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1084)
        FiveATeamScoreShape = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 21)
        FiveBTeamScoreShape = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 22)

        If GameEnded = True Then Exit Sub

        ' The scope opens only after the GameEnded check, so an early exit leaves no scope open;
        ' it is committed at the end whether the user confirmed or cancelled.
        undoScopeID = visioApplication.BeginUndoScope("4thQuarter") '編集のまとまりを作る


        If opt4thQtr.Checked = True And Change4 = 0 Then
            msgBoxResult = MsgBox("第3ピリオドを終了しますか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "確認")
            ' MsgBox returns 1 for OK; any other answer leaves the period as it was.
            If msgBoxResult = 1 Then
                scoresheetShape.Cells("User.CurrentQTR").Formula = 4
                PPeriodJ = 4
                opt3rdQtr.Enabled = False
                pictOT.Enabled = True
                btnEndGame.Enabled = True
                ' The third period is closed for both teams before the clock is reset to 9:59 for
                ' the new period.
                EndQuarterA(3, False)
                EndQuarterB(3, False)
                MinuteVal = 9
                SecondVal = 59
                ' Formula strings are copied, so each target cell gets the same formula as its
                ' source cell rather than a fixed number.
                ATeamScoreShape.Cells("User.Score").Formula = scoresheetShape.Cells("User.3ScoreA").Formula
                BTeamScoreShape.Cells("User.Score").Formula = scoresheetShape.Cells("User.3ScoreB").Formula
                FiveATeamScoreShape.Cells("User.VisText").Formula = scoresheetShape.Cells("User.3ScoreA").Formula
                FiveBTeamScoreShape.Cells("User.VisText").Formula = scoresheetShape.Cells("User.3ScoreB").Formula
            Else
                ' Change3 is held at 1 only while the selection is moved back to the third period,
                ' marking that change as made by code.
                Change3 = 1
                opt3rdQtr.Checked = True
                opt4thQtr.Checked = False
                Change3 = 0
            End If
        End If
        visioApplication.EndUndoScope(undoScopeID, True)
    End Sub
    ''' <summary>
    ''' Unlike the fourth-period handler, this one opens no undo scope and checks no Change flag, so
    ''' it prompts whenever opt1stOT becomes checked, including when btnEndGame_Click checks it.
    ''' </summary>
    Private Sub opt1stOT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt1stOT.CheckedChanged

        Dim msgBoxResult As Integer
        Dim scoresheetShape, ATeamScoreShape, BTeamScoreShape _
        , FiveATeamScoreShape, FiveBTeamScoreShape As Visio.Shape
        scoresheetShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        ' Sheet.1080/1085 and page-5 shapes 24/25 receive the fourth-period scores;
        ' btnEndGame_Click fills the same shapes when the game ends in period 4.
        ATeamScoreShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1080)
        BTeamScoreShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1085)
        FiveATeamScoreShape = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 24)
        FiveBTeamScoreShape = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 25)

        If GameEnded = True Then Exit Sub

        If opt1stOT.Checked = True Then
            msgBoxResult = MsgBox("第4ピリオドを終了しますか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "確認")
            If msgBoxResult = 1 Then
                scoresheetShape.Cells("User.CurrentQTR").Formula = 5
                PPeriodJ = 5
                opt4thQtr.Enabled = False
                pictSecond.Enabled = False
                EndQuarterA(4, False)
                EndQuarterB(4, False)
                ' An overtime period starts at 4:59, against 9:59 for the fourth period.
                MinuteVal = 4
                SecondVal = 59
                ATeamScoreShape.Cells("User.Score").Formula = scoresheetShape.Cells("User.4ScoreA").Formula
                BTeamScoreShape.Cells("User.Score").Formula = scoresheetShape.Cells("User.4ScoreB").Formula
                FiveATeamScoreShape.Cells("User.VisText").Formula = scoresheetShape.Cells("User.4ScoreA").Formula
                FiveBTeamScoreShape.Cells("User.VisText").Formula = scoresheetShape.Cells("User.4ScoreB").Formula
                FillUnusedTOA()
                FillUnusedTOB()
            Else
                ' With Change4 at 1, opt4thQtr_CheckedChanged skips its prompt when the fourth
                ' period is rechecked; ClickSecond also runs before Change4 is cleared.
                Change4 = 1
                opt4thQtr.Checked = True
                opt1stOT.Checked = False
                ClickSecond()
                Change4 = 0
            End If
        End If
    End Sub

    Private Sub btnEndGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEndGame.Click


        Dim msgBoxResult As Integer
        Dim scoresheetShape As Visio.Shape
        Dim undoScopeID, FinalScoreA, FinalScoreB As Integer
        Dim FinalATeamScoreShape, FinalBTeamScoreShape As Visio.Shape
        Dim FiveATeamScoreShape, FiveBTeamScoreShape, SixATeamScoreShape, SixBTeamScoreShape As Visio.Shape

        scoresheetShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        ' The final-score shape IDs are offset by GetMainShapeID, and + binds before &. For
        ' example, a return of 10 gives "Sheet.1099" and "Sheet.1100", while the period shapes
        ' below use fixed IDs.
        FinalATeamScoreShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1089 + GetMainShapeID(scoresheetShape))
        FinalBTeamScoreShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1090 + GetMainShapeID(scoresheetShape))

        If GameEnded = True Then Exit Sub

        undoScopeID = visioApplication.BeginUndoScope("EndGame")

        ' ResultIU is a Double converted to Integer here, so the tie test compares whole numbers.
        FinalScoreA = scoresheetShape.Cells("User.TeamAScore").ResultIU
        FinalScoreB = scoresheetShape.Cells("User.TeamBScore").ResultIU

        If FinalScoreA = FinalScoreB Then
            msgBoxResult = MsgBox("同点です。延長戦に入りますか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "確認")
            If msgBoxResult = 1 Then
                ' If the overtime picture is not shown pressed, ClickOT switches to overtime and
                ' checking opt1stOT raises its handler and prompt. Otherwise the next overtime
                ' option is checked, and from the third it stays on the third.
                If pictOT.BorderStyle <> BorderStyle.Fixed3D Then
                    ClickOT()
                    opt1stOT.Checked = True
                Else
                    If opt1stOT.Checked = True Then
                        opt2ndOT.Checked = True
                    ElseIf opt2ndOT.Checked = True Then
                        opt3rdOT.Checked = True
                    Else
                        opt3rdOT.Checked = True
                    End If
                End If
            End If
        Else
            msgBoxResult = MsgBox("試合を終了しますか?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "確認")

            If msgBoxResult = 1 Then
                FiveATeamScoreShape = Nothing
                FiveBTeamScoreShape = Nothing
                SixATeamScoreShape = Nothing
                SixBTeamScoreShape = Nothing

                ' True is passed only here, on the path where the game is finally ended.
                EndQuarterA(2, True)
                EndQuarterB(2, True)
                FinalATeamScoreShape.Cells("User.VisText").Formula = FinalScoreA
                FinalBTeamScoreShape.Cells("User.VisText").Formula = FinalScoreB
                FillUnusedCell()
                ' User.EndGame on the sheet and GameEnded on the form are set together; after
                ' this, every handler in this class exits at its GameEnded check.
                scoresheetShape.Cells("User.EndGame").Formula = 1
                GameEnded = True
                ' A PlayingPeriod of 4 means the game ended in regulation, so the fourth-period
                ' scores go to the same shapes opt1stOT_CheckedChanged uses. Otherwise the
                ' overtime scores go to Sheet.1081/1086 and page-5 shapes 27/28.
                If PlayingPeriod() = 4 Then
                    FiveATeamScoreShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1080)
                    FiveBTeamScoreShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1085)
                    SixATeamScoreShape = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 24)
                    SixBTeamScoreShape = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 25)
                    FiveATeamScoreShape.Cells("User.Score").Formula = scoresheetShape.Cells("User.4ScoreA").Formula
                    FiveBTeamScoreShape.Cells("User.Score").Formula = scoresheetShape.Cells("User.4ScoreB").Formula
                    SixATeamScoreShape.Cells("User.VisText").Formula = scoresheetShape.Cells("User.4ScoreA").Formula
                    SixBTeamScoreShape.Cells("User.VisText").Formula = scoresheetShape.Cells("User.4ScoreB").Formula
                Else
                    FiveATeamScoreShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1081)
                    FiveBTeamScoreShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1086)
                    SixATeamScoreShape = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 27)
                    SixBTeamScoreShape = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 28)
                    FiveATeamScoreShape.Cells("User.Score").Formula = scoresheetShape.Cells("User.OTScoreA").Formula
                    FiveBTeamScoreShape.Cells("User.Score").Formula = scoresheetShape.Cells("User.OTScoreB").Formula
                    SixATeamScoreShape.Cells("User.VisText").Formula = scoresheetShape.Cells("User.OTScoreA").Formula
                    SixBTeamScoreShape.Cells("User.VisText").Formula = scoresheetShape.Cells("User.OTScoreB").Formula
                End If
            End If
        End If
        ' Committed on every path that got past the GameEnded check, including the overtime branch
        ' and a cancelled prompt.
        visioApplication.EndUndoScope(undoScopeID, True)

    End Sub

End Class
