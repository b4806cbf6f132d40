' Records a team foul for team B on a Visio score sheet and handles the switch from the first to
' the second period. PutTeamFoulB locates the layout shapes relative to the "Score Sheet" shape
' and reads the current period's foul count. It draws an X-shaped mark through CreateTeamFoulLine
' for each of the first four fouls in a period. It then raises the foul counters on both the score
' sheet and the page-3 "Team Sheet". The second-quarter option handler closes period 1 inside one
' Visio undo scope and carries the period-1 scores into the display shapes.
Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core

Partial Public Class frmActionWindowJ
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Increments team B's foul counters for the active period and, while fewer than four fouls are
    ''' recorded, draws the next mark one row below the previous one.
    ''' </summary>
    Public Sub PutTeamFoulB()

        Dim X, y, Width, Height As Double
        Dim ShapeFoulNo As Visio.Shape
        Dim ParentShapeSheet As Visio.Shape
        Dim ParentShapeTeam As Visio.Shape
        Dim FoulNo As Integer = 0
        Dim Px, Py As Double
        ParentShapeSheet = visioApplication.Application.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        ParentShapeTeam = Nothing
        Dim Shape5 As Visio.Shape
        Dim Team As Visio.Shape
        Dim MountBox As Visio.Shape
        Dim MountVTextBox As Visio.Shape
        Dim PlayTeam As Visio.Shape
        Dim PlayTime As Visio.Shape
        Dim Line As Visio.Shape
        Dim MountHBar As Visio.Shape
        Dim ArenaBorder As Visio.Shape

        ' Layout shapes are found by adding a fixed offset to the score sheet's main ID, so
        ' "Sheet.N" names must keep those relative positions. These lookups run before On Error
        ' Resume Next, so a missing shape raises an error here.
        Shape5 = visioApplication.Application.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & (17 + Common.GetMainShapeID(ParentShapeSheet)))
        MountBox = visioApplication.Application.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & (1141 + Common.GetMainShapeID(ParentShapeSheet)))
        MountVTextBox = visioApplication.Application.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & (1133 + Common.GetMainShapeID(ParentShapeSheet)))
        PlayTeam = visioApplication.Application.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & (1093 + Common.GetMainShapeID(ParentShapeSheet)))
        PlayTime = visioApplication.Application.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & (1106 + Common.GetMainShapeID(ParentShapeSheet)))
        Line = visioApplication.Application.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & (1118 + Common.GetMainShapeID(ParentShapeSheet)))
        MountHBar = visioApplication.Application.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & (1147 + Common.GetMainShapeID(ParentShapeSheet)))
        Team = visioApplication.Application.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & (1094 + Common.GetMainShapeID(ParentShapeSheet)))
        ArenaBorder = visioApplication.Application.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & (1095 + Common.GetMainShapeID(ParentShapeSheet)))
        Px = 0
        Py = 0
        ' From here on, any failing lookup or cell access is skipped silently, including a missing
        ' page 3 or "Team Sheet".
        On Error Resume Next
        ParentShapeTeam = visioApplication.Application.ActiveDocument.Pages.Item(3).Shapes.Item("Team Sheet")
        ' X and y are the sheet's left and top edges, while Width and Height actually hold its
        ' right and bottom edges, computed from the pin and half the size.
        X = ParentShapeSheet.Cells("PinX").ResultIU - (ParentShapeSheet.Cells("Width").ResultIU / 2)
        y = ParentShapeSheet.Cells("PinY").ResultIU + (ParentShapeSheet.Cells("Height").ResultIU / 2)
        Width = ParentShapeSheet.Cells("PinX").ResultIU + (ParentShapeSheet.Cells("Width").ResultIU / 2)
        Height = ParentShapeSheet.Cells("PinY").ResultIU - (ParentShapeSheet.Cells("Height").ResultIU / 2)


        ' Periods 1 and 3 use the left column in red, and periods 2 and 4 use the right column in
        ' black. Periods 3 and later sit lower by one PlayTime height. For any other period no
        ' per-period count changes and no mark is drawn.
        Select Case PlayingPeriod()
            Case 1
                FoulNo = ParentShapeSheet.Cells("User.1FoulB").ResultIU
                ' Only the first four fouls of a period get a mark, but the counter below is still
                ' incremented past four.
                If FoulNo < 4 Then
                    Px = X + MountBox.Cells("Width").ResultIU - Team.Cells("Width").ResultIU
                    Py = y - MountHBar.Cells("Height").ResultIU - Shape5.Cells("Height").ResultIU - Line.Cells("Height").ResultIU - Team.Cells("Height").ResultIU - PlayTeam.Cells("Height").ResultIU
                    ' Each earlier foul moves the mark down one ArenaBorder height. For example,
                    ' FoulNo = 2 places the mark two rows below the first box, and the count
                    ' becomes 3.
                    Py = Py - (ArenaBorder.Cells("Height").ResultIU * (FoulNo))
                    CreateTeamFoulLine(ArenaBorder, Px, Py, "=THEMEGUARD(RGB(255,0,0))")
                End If
                ParentShapeSheet.Cells("User.1FoulB").Formula = FoulNo + 1
                ' The team sheet keeps its own per-period and total counts in parallel with the
                ' score sheet.
                ShapeFoulNo = ParentShapeTeam
                ShapeFoulNo.Cells("User.1Foul").Formula = FoulNo + 1
            Case 2
                FoulNo = ParentShapeSheet.Cells("User.2FoulB").ResultIU
                If FoulNo < 4 Then
                    Px = Width - MountVTextBox.Cells("Width").ResultIU
                    Py = y - MountHBar.Cells("Height").ResultIU - Shape5.Cells("Height").ResultIU - Line.Cells("Height").ResultIU - Team.Cells("Height").ResultIU - PlayTeam.Cells("Height").ResultIU
                    Py = Py - (ArenaBorder.Cells("Height").ResultIU * (FoulNo))
                    CreateTeamFoulLine(ArenaBorder, Px, Py, "=THEMEGUARD(RGB(0,0,0))")
                End If
                ParentShapeSheet.Cells("User.2FoulB").Formula = FoulNo + 1
                ShapeFoulNo = ParentShapeTeam
                ShapeFoulNo.Cells("User.2Foul").Formula = FoulNo + 1
            Case 3
                FoulNo = ParentShapeSheet.Cells("User.3FoulB").ResultIU
                If FoulNo < 4 Then
                    Px = X + MountBox.Cells("Width").ResultIU - Team.Cells("Width").ResultIU
                    Py = y - MountHBar.Cells("Height").ResultIU - Shape5.Cells("Height").ResultIU - Line.Cells("Height").ResultIU - Team.Cells("Height").ResultIU - PlayTeam.Cells("Height").ResultIU - PlayTime.Cells("Height").ResultIU
                    Py = Py - (ArenaBorder.Cells("Height").ResultIU * (FoulNo))
                    CreateTeamFoulLine(ArenaBorder, Px, Py, "=THEMEGUARD(RGB(255,0,0))")
                End If
                ParentShapeSheet.Cells("User.3FoulB").Formula = FoulNo + 1
                ShapeFoulNo = ParentShapeTeam
                ShapeFoulNo.Cells("User.3Foul").Formula = FoulNo + 1
            ' Period 5 shares period 4's counter and mark positions, so its fouls continue the
            ' fourth-period row.
            Case 4, 5
                FoulNo = ParentShapeSheet.Cells("User.4FoulB").ResultIU
                If FoulNo < 4 Then
                    Px = Width - MountVTextBox.Cells("Width").ResultIU
                    Py = y - MountHBar.Cells("Height").ResultIU - Shape5.Cells("Height").ResultIU - Line.Cells("Height").ResultIU - Team.Cells("Height").ResultIU - PlayTeam.Cells("Height").ResultIU - PlayTime.Cells("Height").ResultIU
                    Py = Py - (ArenaBorder.Cells("Height").ResultIU * (FoulNo))
                    CreateTeamFoulLine(ArenaBorder, Px, Py, "=THEMEGUARD(RGB(0,0,0))")
                End If
                ParentShapeSheet.Cells("User.4FoulB").Formula = FoulNo + 1
                ShapeFoulNo = ParentShapeTeam
                ShapeFoulNo.Cells("User.4Foul").Formula = FoulNo + 1
        End Select
        ' The totals increase for every call, including fouls beyond the fourth in a period.
        ParentShapeSheet.Cells("User.TotalFoulB").Formula = ParentShapeSheet.Cells("User.TotalFoulB").ResultIU + 1
        ShapeFoulNo.Cells("User.TotalFoul").Formula = ShapeFoulNo.Cells("User.TotalFoul").ResultIU + 1
    End Sub


    ''' <summary>
    ''' Draws two crossing lines over a box the size of ShapeFoulNo whose top-left corner is (Pinx,
    ''' Piny). Color is a ShapeSheet formula passed through StringToFormula.
    ''' </summary>
    Public Sub CreateTeamFoulLine(ByVal ShapeFoulNo As Visio.Shape, ByVal Pinx As Double, ByVal Piny As Double, ByVal Color As String)
        Dim Line As Visio.Shape = Nothing
        Dim Line2 As Visio.Shape = Nothing
        Dim X, y, Width, Height As Double
        X = 0
        Width = 0
        y = 0
        Height = 0
        Line = CreateLine()
        X = Pinx
        Width = X + ShapeFoulNo.Cells("Width").ResultIU
        y = Piny
        Height = Piny - ShapeFoulNo.Cells("Height").ResultIU
        ' The first diagonal runs from the top-left corner to the bottom-right corner.
        Line.Cells("BeginX").Formula = X
        Line.Cells("EndX").Formula = Width
        Line.Cells("BeginY").Formula = y
        Line.Cells("EndY").Formula = Height
        Line.Cells("LineColor").Formula = StringToFormula(Color)
        ' The second diagonal runs from the bottom-left corner to the top-right corner, completing
        ' the X.
        Line2 = CreateLine()
        X = Pinx
        Width = X + ShapeFoulNo.Cells("Width").ResultIU
        y = Piny - ShapeFoulNo.Cells("Height").ResultIU
        Height = Piny
        Line2.Cells("BeginX").Formula = X
        Line2.Cells("EndX").Formula = Width
        Line2.Cells("BeginY").Formula = y
        Line2.Cells("EndY").Formula = Height
        Line2.Cells("LineColor").Formula = StringToFormula(Color)
    End Sub

    ''' <summary>
    ''' Fires on both checking and unchecking, but acts only when the option becomes checked and
    ''' Change2 is 0.
    ''' </summary>
    Private Sub opt2ndQtr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt2ndQtr.CheckedChanged
        Dim Answer As Integer
        Dim ParentShapeSheet As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        ' These score shape IDs are absolute, unlike the offsets from the main shape ID used in
        ' PutTeamFoulB.
        Dim ScoreA As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1077)
        Dim ScoreB As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1082)
        Dim BoardScoreA As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 14)
        Dim BoardScoreB As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 15)
        Dim UndoScopeID As Integer
        ' Returns before the undo scope opens, so an ended game leaves no empty undo entry.
        If Common.GameEnded Then
            Exit Sub
        End If
        ' Groups every change below into one undo step named "2ndQuarter", which is committed at
        ' the end.
        UndoScopeID = visioApplication.BeginUndoScope("2ndQuarter")
        If opt2ndQtr.Checked And Change2 = 0 Then
            ' Asks the user to confirm ending the first period with OK or Cancel.
            Answer = MsgBox("第1ピリオドを終了しますか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "確認")
            If Answer = MsgBoxResult.Ok Then
                ' The period is stored both in the sheet's User.CurrentQTR cell and in
                ' Common.PPeriodJ, and the first-quarter option is disabled so the period cannot
                ' go back.
                ParentShapeSheet.Cells("User.CurrentQTR").Formula = 2
                Common.PPeriodJ = 2
                opt1stQTR.Enabled = False
                pictSecond.Enabled = True
                EndQuarterA(1, False)
                EndQuarterB(1, False)
                ' The game clock restarts at 9:59 for the new period.
                Common.MinuteVal = 9
                Common.SecondVal = 59
                ' Copies the period-1 score formulas rather than their results, so the targets
                ' keep following the sheet cells.
                ScoreA.Cells("User.Score").Formula = ParentShapeSheet.Cells("User.1ScoreA").Formula
                ScoreB.Cells("User.Score").Formula = ParentShapeSheet.Cells("User.1ScoreB").Formula
                BoardScoreA.Cells("User.VisText").Formula = ParentShapeSheet.Cells("User.1ScoreA").Formula
                BoardScoreB.Cells("User.VisText").Formula = ParentShapeSheet.Cells("User.1ScoreB").Formula
            Else
                ' On cancel the first-quarter option is re-checked. This unchecks this option and
                ' re-raises this event with Checked false, which the guard above ignores.
                opt1stQTR.Checked = True
            End If
        End If
        ' Closes the scope even when nothing changed, so every opened scope is also ended.
        visioApplication.EndUndoScope(UndoScopeID, True)
    End Sub

End Class
