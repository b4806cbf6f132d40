' Marks the end of a quarter for team B on the Visio score sheet and the running-score page, and
' switches the quarter panels of the action window. EndQuarterB draws an underline and a circle
' under team B's last tally mark on page 1. It then hands team B's total to EndQuarterRunningB,
' which circles the matching cell of the running score on page 5 and draws a bar beside it. The
' picture click handlers enable one quarter group at a time. When the 3rd quarter option becomes
' checked, its CheckedChanged handler asks for confirmation, then closes the second quarter: it
' draws both teams' marks, resets the clock and copies the quarter scores into the summary shapes.
Option Strict Off
Imports System.Math
Imports Microsoft.Office.Interop

Partial Public Class frmActionWindowJ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Quarter only picks the colour: 1 and 3 give red, any other value black. EndGame adds a
    ''' second underline 0.04 below the first and is passed on to the running-score page.
    ''' </summary>
    Public Sub EndQuarterB(ByVal Quarter As Integer, ByVal EndGame As Boolean)

        Dim X1 As Double
        Dim x2 As Double
        Dim Y1 As Double
        Dim Y2 As Double
        Dim Result As Integer
        Dim TeamBScore As Integer

        Dim ScoreTeamB As Visio.Shape
        Dim MainScore As Visio.Shape
        Dim TimeUp As Visio.Shape
        Dim Time As Visio.Shape
        Dim MainRunning As Visio.Shape
        Dim Orange1 As Integer
        Dim Orange2 As Visio.Shape
        Dim EndGame1 As Visio.Shape
        Dim QuarterUnderline As Visio.Shape
        Dim A1 As Double
        Dim B1 As Double
        Dim A2 As Double
        Dim B2 As Double
        Dim linecolour As String
        Dim X As Double
        Dim Y As Double
        Dim width As Double
        Dim height As Double


        QuarterUnderline = CreateLine()

        EndGame1 = Nothing
        Orange2 = Nothing

        MainScore = visioApplication.ActiveDocument.Pages.Item(1).Shapes("Score Sheet")
        ' Shapes are looked up by name as fixed offsets from the ID that GetMainShapeID returns
        ' for the score sheet, so these offsets match only that sheet's layout.
        MainRunning = visioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & 2 + GetMainShapeID(MainScore))

        ScoreTeamB = visioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & 1139 + GetMainShapeID(MainScore))
        Time = visioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & 39 + GetMainShapeID(MainScore))
        TimeUp = visioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & 41 + GetMainShapeID(MainScore))

        Result = 0
        A1 = 0.0
        Orange1 = 359 + GetMainShapeID(MainScore)
        TeamBScore = CInt(MainScore.Cells("User.TeamBScore").ResultIU)
        X = MainScore.Cells("PinX").ResultIU
        width = MainScore.Cells("Width").ResultIU

        ' X1 starts at the right edge of the score sheet.
        X1 = X + width / 2
        ' Team B's tally runs in columns of 53 marks. Each branch picks the column's x position,
        ' the row index Result within that column and a small horizontal nudge A1 for the circle.
        ' For 60 points the second branch gives Result 7 and A1 0.005. A score above 159 matches
        ' no branch, so x2 and Result stay at 0.
        If TeamBScore <= 53 Then
            x2 = X1 - MainRunning.Cells("Width").ResultIU + Time.Cells("Width").ResultIU + TimeUp.Cells("Width").ResultIU

            Result = TeamBScore
            A1 = 0.0
        ElseIf TeamBScore > 53 And TeamBScore <= 106 Then
            x2 = X1 - MainRunning.Cells("Width").ResultIU + Time.Cells("Width").ResultIU * 3 + TimeUp.Cells("Width").ResultIU * 3
            Result = TeamBScore - 53
            A1 = 0.005
        ElseIf TeamBScore > 106 And TeamBScore <= 159 Then
            x2 = X1 - MainRunning.Cells("Width").ResultIU + Time.Cells("Width").ResultIU * 5 + TimeUp.Cells("Width").ResultIU * 5
            Result = TeamBScore - 106
            A1 = 0.015
        End If

        Y = MainScore.Cells("PinY").ResultIU
        height = MainScore.Cells("Height").ResultIU
        Y1 = Y + height / 2
        ' Y2 is the top of the tally rows: the sheet's top edge less the heights of the running
        ' header and team B's score header.
        Y2 = Y1 - (MainRunning.Cells("Height").ResultIU + ScoreTeamB.Cells("Height").ResultIU)
        X1 = x2 + TimeUp.Cells("Width").ResultIU / 2

        Y1 = Y + height / 2
        Y2 = Y1 - (MainRunning.Cells("Height").ResultIU + ScoreTeamB.Cells("Height").ResultIU)
        X1 = x2
        ' B1 is the top of the row for mark Result, with one Time height per row, so mark 7 sits
        ' six heights below Y2.
        B1 = Y2 - Time.Cells("Height").ResultIU * (Result - 1)

        A2 = X1
        ' The underline starts at the column's x and spans one Time width plus one TimeUp width,
        ' one TimeUp height below the last mark's row.
        x2 = X1 + Time.Cells("Width").ResultIU + TimeUp.Cells("Width").ResultIU
        'underline the last tickmark
        Y2 = B1 - TimeUp.Cells("Height").ResultIU
        B2 = Y2

        QuarterUnderline.Cells("BeginX").Formula = CStr(A2)
        QuarterUnderline.Cells("EndX").Formula = CStr(x2)
        QuarterUnderline.Cells("BeginY").Formula = CStr(Y2)
        QuarterUnderline.Cells("EndY").Formula = CStr(B2)
        QuarterUnderline.Cells("LineWeight").Formula = StringToFormula("=2.16 pt")
        ' Quarters 1 and 3 are marked in red and the others in black; the same colour is reused
        ' for the circle and the end-game line.
        If Quarter = 1 Or Quarter = 3 Then
            linecolour = StringToFormula("=THEMEGUARD(RGB(255,0,0))")
        Else
            linecolour = StringToFormula("=THEMEGUARD(RGB(0,0,0))")
        End If
        QuarterUnderline.Cells("LineColor").Formula = linecolour
        ' The circle is centred horizontally on the column, shifted by A1, and vertically on the
        ' last mark's row.
        Orange2 = CreateCircle(0, "4.0 mm", "4.0 mm", linecolour)
        Orange2.Cells("PinX").Formula = CStr(X1 + TimeUp.Cells("Width").ResultIU / 2 + A1)
        Orange2.Cells("PinY").Formula = CStr(B1 - Time.Cells("Height").ResultIU / 2)

        If EndGame = True Then
            EndGame1 = CreateLine()
            EndGame1.Cells("BeginX").Formula = CStr(A2)
            EndGame1.Cells("EndX").Formula = CStr(x2)
            EndGame1.Cells("BeginY").Formula = CStr(Y2 - 0.04)
            EndGame1.Cells("EndY").Formula = CStr(B2 - 0.04)
            EndGame1.Cells("LineWeight").Formula = StringToFormula("=2 pt")
            EndGame1.Cells("LineColor").Formula = linecolour

        End If


        ' The running-score marks get a newly created line from CreateFoulLine(5) and team B's
        ' total score, not the points scored in the quarter.
        EndQuarterRunningB(CreateFoulLine(5), TeamBScore, EndGame)

    End Sub

    ''' <summary>
    ''' Circles the cell for Points on the page-5 running score and turns shapex into a vertical bar
    ''' on that cell's right edge, reaching three cell heights down from its top.
    ''' </summary>
    Public Sub EndQuarterRunningB(ByVal shapex As Visio.Shape, ByVal Points As Integer, ByVal EndGame As Boolean)
        Dim tickundermark As Visio.Shape

        Dim A As Double
        Dim B As Double
        Dim C As Double
        Dim D As Double
        Dim Scoresheet As Visio.Shape
        Dim X As Double
        Dim Y As Double
        Dim ScoreA As Visio.Shape
        Dim tick As Visio.Shape
        Dim one As Visio.Shape
        Dim ten As Visio.Shape
        Dim XCoor As Double
        Dim YCoor As Double
        Dim EndGame1 As Visio.Shape
        A = 0.0
        B = 0.0
        tickundermark = Nothing
        Scoresheet = visioApplication.ActiveDocument.Pages.Item(5).Shapes("Running Score")
        ScoreA = visioApplication.ActiveDocument.Pages.Item(5).Shapes("Sheet." & 6)
        tick = visioApplication.ActiveDocument.Pages.Item(5).Shapes("Sheet." & 31)
        one = visioApplication.ActiveDocument.Pages.Item(5).Shapes("Sheet." & 32)
        ten = visioApplication.ActiveDocument.Pages.Item(5).Shapes("Sheet." & 823)
        ' X and Y are the running-score sheet's left and top edges.
        X = Scoresheet.Cells("PinX").ResultIU - Scoresheet.Cells("Width").ResultIU / 2
        Y = Scoresheet.Cells("PinY").ResultIU + Scoresheet.Cells("Height").ResultIU / 2
        XCoor = X + tick.Cells("Width").ResultIU + one.Cells("Width").ResultIU
        C = XCoor + ten.Cells("Width").ResultIU
        YCoor = Y - ScoreA.Cells("Height").ResultIU
        D = YCoor - ten.Cells("Height").ResultIU

        ' Points fall into blocks of 31 columns. A is the column within the block, and B drops
        ' each later block six cell heights further, starting three heights down. For 40 points, A
        ' is 8 and B is 9 heights. Points outside 1 to 186 leave A and B at 0, which places the
        ' marks at the first cell.
        If Points >= 1 And Points <= 31 Then

            A = Points - 1

            B = 3 * ten.Cells("Height").ResultIU

        ElseIf Points >= 32 And Points <= 62 Then

            A = Points - 31 - 1

            B = 9 * ten.Cells("Height").ResultIU

        ElseIf Points >= 63 And Points <= 93 Then

            A = Points - 62 - 1

            B = 15 * ten.Cells("Height").ResultIU

        ElseIf Points >= 94 And Points <= 124 Then

            A = Points - 93 - 1

            B = 21 * ten.Cells("Height").ResultIU

        ElseIf Points >= 125 And Points <= 155 Then

            A = Points - 124 - 1

            B = 27 * ten.Cells("Height").ResultIU

        ElseIf Points >= 156 And Points <= 186 Then

            A = Points - 155 - 1

            B = 33 * ten.Cells("Height").ResultIU
        End If

        ' Moves right by A columns; C is that cell's right edge and D lies three heights below its
        ' top YCoor.
        XCoor = XCoor + ten.Cells("Width").ResultIU * A
        C = XCoor + ten.Cells("Width").ResultIU
        YCoor = Y - ScoreA.Cells("Height").ResultIU - B
        D = YCoor - ten.Cells("Height").ResultIU * 3
        tickundermark = CreateOfficialCircle(0, "4.5 mm", "4.5 mm", "=THEMEGUARD(RGB(0,0,0))", 5)
        tickundermark.Cells("Pinx").Formula = CStr(XCoor + ten.Cells("Width").ResultIU / 2 - 0.005)
        ' The circle is centred one cell height below YCoor, nudged 0.005 left and up.
        tickundermark.Cells("Piny").Formula = CStr(YCoor + ten.Cells("Height").ResultIU / 2 + 0.005 - ten.Cells("Height").ResultIU)
        shapex.Cells("BeginX").Formula = CStr(C)
        shapex.Cells("EndX").Formula = CStr(C)
        shapex.Cells("BeginY").Formula = CStr(YCoor)
        shapex.Cells("EndY").Formula = CStr(D)
        shapex.Cells("LineWeight").Formula = StringToFormula("2 pt")


        ' The end-game bar is a parallel copy of shapex, 0.05 to its right.
        If EndGame = True Then
            EndGame1 = Nothing
            EndGame1 = CreateFoulLine(5)
            EndGame1.Cells("BeginX").Formula = CStr(C + 0.05)
            EndGame1.Cells("EndX").Formula = CStr(C + 0.05)
            EndGame1.Cells("BeginY").Formula = CStr(YCoor)
            EndGame1.Cells("EndY").Formula = CStr(D)
            EndGame1.Cells("LineWeight").Formula = StringToFormula("2 pt")
        End If


    End Sub
    ''' <summary>
    ''' The undo scope is opened before opt3rdQtr is checked, so the marks drawn by its
    ''' CheckedChanged handler undo together with the panel change as one step.
    ''' </summary>
    Private Sub pictSecond_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictSecond.Click
        Dim currentUndoScope As Integer

        If GameEnded = True Then
            Exit Sub
        End If

        currentUndoScope = visioApplication.BeginUndoScope("3rdQuarter")
        ClickSecond()
        opt3rdQtr.Checked = True
        visioApplication.EndUndoScope(currentUndoScope, True)

    End Sub
    ''' <summary>
    ''' Only the second-half picture is raised and only its group is enabled; ClickFirst and ClickOT
    ''' do the same for their own panels.
    ''' </summary>
    Public Sub ClickSecond()


        pictFirst.BorderStyle = BorderStyle.None
        pictSecond.BorderStyle = BorderStyle.Fixed3D
        pictOT.BorderStyle = BorderStyle.None
        grpFirst.Enabled = False
        GrpSecond.Enabled = True
        grpOT.Enabled = False
    End Sub
    ''' <summary>
    ''' Both totals are read from the score sheet's user cells and converted to Integer before they
    ''' are compared.
    ''' </summary>
    Public Function TiedGame() As Boolean

        Dim TiedGame1 As Boolean

        Dim MainScore As Visio.Shape
        Dim i As Integer
        Dim j As Integer
        MainScore = visioApplication.ActiveDocument.Pages.Item(1).Shapes("Score Sheet")

        i = MainScore.Cells("User.TeamAScore").ResultIU
        j = MainScore.Cells("User.TeamBScore").ResultIU
        TiedGame1 = False

        If i = j Then
            TiedGame1 = True
        End If

        Return TiedGame1

    End Function

    ''' <summary>
    ''' The undo scope is closed whether or not the tie check passes, so a refused overtime still
    ''' ends its scope.
    ''' </summary>
    Private Sub pictOT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictOT.Click
        Dim currentUndoScope As Integer


        If GameEnded = True Then
            Exit Sub
        End If


        currentUndoScope = visioApplication.BeginUndoScope("OverTime")

        If TiedGame() = True Then
            ClickOT()


            opt1stOT.Checked = True
        Else
            MsgBox("Game score of Team A and Team B must be tied to proceed to overtime!", MsgBoxStyle.Critical, "間違い")

        End If
        visioApplication.EndUndoScope(currentUndoScope, True)


    End Sub
    Public Sub ClickOT()
        pictFirst.BorderStyle = BorderStyle.None
        pictSecond.BorderStyle = BorderStyle.None
        pictOT.BorderStyle = BorderStyle.Fixed3D


        grpFirst.Enabled = False
        GrpSecond.Enabled = False
        grpOT.Enabled = True

    End Sub
    ''' <summary>
    ''' Unlike the other picture handlers, this one opens no undo scope; ClickFirst only changes the
    ''' panels.
    ''' </summary>
    Private Sub pictFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictFirst.Click
        If GameEnded = True Then
            Exit Sub
        End If

        ClickFirst()
    End Sub
    Public Sub ClickFirst()

        pictFirst.BorderStyle = BorderStyle.Fixed3D
        pictSecond.BorderStyle = BorderStyle.None
        pictOT.BorderStyle = BorderStyle.None
        grpFirst.Enabled = True
        GrpSecond.Enabled = False
        grpOT.Enabled = False
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when the option is cleared, so the work runs only for the checked
    ''' state with Change3 at 0.
    ''' </summary>
    Private Sub opt3rdQtr_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles opt3rdQtr.CheckedChanged

        Dim MainScore As Visio.Shape
        Dim shp4a As Visio.Shape
        Dim shp4b As Visio.Shape
        Dim shp8a As Visio.Shape
        Dim shp8b As Visio.Shape
        Dim Result As Integer


        MainScore = visioApplication.ActiveDocument.Pages.Item(1).Shapes("Score Sheet")

        ' Quarter score summary shapes: two on the score sheet page and two on the running-score
        ' page.
        shp4a = visioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & 1078)
        shp4b = visioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & 1083)
        shp8a = visioApplication.ActiveDocument.Pages.Item(5).Shapes("Sheet." & 18)
        shp8b = visioApplication.ActiveDocument.Pages.Item(5).Shapes("Sheet." & 19)



        If GameEnded = True Then
            Exit Sub
        End If

        If opt3rdQtr.Checked = True Then
            If Change3 = 0 Then
                Result = MsgBox("第2ピリオドを終了しますか？", vbQuestion + vbOKCancel, "確認")

                ' MsgBox returns 1 for OK.
                If Result = 1 Then
                    LoadPlayersInFloorA(3)
                    LoadPlayersInFloorB(3)
                    MainScore.Cells("User.CurrentQTR").Formula = "3"
                    PPeriodJ = 3

                    Me.opt2ndQtr.Enabled = False

                    pictFirst.Enabled = False
                    ' The 2nd quarter's end marks are drawn for both teams, in black because
                    ' Quarter is 2.
                    EndQuarterA(2, False)
                    EndQuarterB(2, False)

                    ' The clock values are reset to 9:59 for the new quarter.
                    MinuteVal = 9
                    SecondVal = 59

                    ' The 2nd quarter score formulas are copied as formulas, not values, into both
                    ' pages' summary shapes.
                    shp4a.Cells("User.Score").Formula = MainScore.Cells("User.2ScoreA").Formula
                    shp4b.Cells("User.Score").Formula = MainScore.Cells("User.2ScoreB").Formula
                    shp8a.Cells("User.VisText").Formula = MainScore.Cells("User.2ScoreA").Formula
                    shp8b.Cells("User.VisText").Formula = MainScore.Cells("User.2ScoreB").Formula

                    FillUnusedTOA()
                    FillUnusedTOB()

                Else

                    ' On Cancel the option reverts to the 2nd quarter and the first-half panel is
                    ' restored. Change2 is 1 only while the option buttons are being reset.
                    Change2 = 1
                    Me.opt2ndQtr.Checked = True
                    Me.opt3rdQtr.Checked = False

                    Call ClickFirst()
                    Change2 = 0

                End If

            End If

        End If

    End Sub

End Class
