' Records one trip to the free-throw line for player number PNo on the Visio score sheet on page 2
' of the active document. DropFreeThrowB first finds the player's row among 15 fixed rows and
' picks the column for the current playing period. It then drops a 1-, 2- or 3-shot shape through
' DropShapeFT and marks each shot made or missed from FreeThrowInfo, posting a running score
' through PutRunningScoreB for each make. All counters live in ShapeSheet user cells, read through
' ResultIU and written back as formula strings, so the order of reads and writes decides which
' value counts as the one before this call.
Option Strict Off
Option Explicit On

Imports Visio = Microsoft.Office.Interop.Visio

Partial Public Class frmActionWindow
    Inherits System.Windows.Forms.Form

    Public Sub DropFreeThrowB(ByVal PNo As Integer, ByVal Attempts As Integer)

        Dim S1 As Integer
        Dim S2 As Integer
        Dim S3 As Integer
        Dim X As Double
        Dim Y As Double
        Dim RowIdx As Integer
        Dim NewShape As Integer
        Dim NewQty As Double
        Dim RowNo As Integer
        Dim ShapeDrop As Visio.Shape
        ' Every shape is found by name on page 2 of the active document, and the "Sheet.N" names
        ' are fixed shape IDs, so renumbering shapes on that page would break each lookup in this
        ' method.
        Dim MasterSheet As Visio.Shape = VisioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Score Sheet")
        ' TableShape's height is the gap between the sheet's top edge and the first player row in
        ' the Y formula inside the loop.
        Dim TableShape As Visio.Shape = VisioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 555)
        Dim FreeThrows As Visio.Shape = VisioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 596)
        ' Player is the first shape of the period 1 and 2 column block, and QtyFTShot is the first
        ' of the overtime block; only their widths are used, as offsets when X is computed.
        Dim Player As Visio.Shape = VisioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 332)
        Dim QtyFTShot As Visio.Shape = VisioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 392)
        Dim FTShape As Visio.Shape = VisioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 182)
        Dim Shape2 As Visio.Shape = Nothing
        Dim View3 As Visio.Shape = Nothing
        Dim Shape1 As Visio.Shape = Nothing
        Dim Shape3 As Visio.Shape = Nothing
        Dim Shape6 As Visio.Shape = Nothing
        ShapeDrop = Nothing
        Dim Shape7 As Visio.Shape = Nothing
        ' Shape5, Shape4 and Shape8 are only used at the end, where their User.VisText counters
        ' are raised.
        Dim Shape5 As Visio.Shape = VisioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 551)
        Dim Shape4 As Visio.Shape = VisioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 552)
        Dim Shape8 As Visio.Shape = VisioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 554)
        ' ShotCount and MadeCount stay 0 unless Attempts is 1, 2 or 3, so with any other value the
        ' period counters still gain Attempts but gain no shots, makes or points.
        Dim ShotCount As Integer = 0
        Dim MadeCount As Integer = 0
        Dim NewScore As Integer
        Dim X1 As Double
        Dim Y1 As Double
        Dim X2 As Double
        Dim Y2 As Double
        Dim PrevAttempts As Integer
        ' X1 and Y1 are the sheet's left and top edges, computed as the pin minus or plus half the
        ' size, which assumes the pin is at the shape's centre.
        X1 = CDbl(MasterSheet.Cells("PinX").ResultIU) - MasterSheet.Cells("Width").ResultIU / 2
        Y1 = CDbl(MasterSheet.Cells("PinY").ResultIU) + MasterSheet.Cells("Height").ResultIU / 2
        X2 = CDbl(MasterSheet.Cells("PinX").ResultIU) + MasterSheet.Cells("Width").ResultIU / 2
        Y2 = CDbl(MasterSheet.Cells("PinY").ResultIU) - MasterSheet.Cells("Height").ResultIU / 2
        ' This form-level flag is raised before any shape is dropped below.
        CndFreeThrowDrop = True
        ' Periods 1 or 2 use the first column block, 3 or 4 the second, and any other value counts
        ' as overtime; the same split is repeated after the drop.
        Dim PPeriod As Integer = PPlayingPeriod()
        ' The loop scans 15 player rows, and row i uses shapes 182+i, 452+i, 482+i and 437+i, so
        ' the four ID blocks must stay parallel. Exit For leaves these variables on the matching
        ' row, and the rest of the method uses them.
        For RowIdx = 0 To 14
            FTShape = VisioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 182 + RowIdx)
            Shape3 = VisioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 452 + RowIdx)
            Shape6 = VisioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 482 + RowIdx)
            ShapeDrop = VisioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 437 + RowIdx)
            ' Each row's Prop.Number holds the player number that is compared with PNo.
            RowNo = CInt(FTShape.Cells("Prop.Number").ResultIU)
            ' Y is the top of row RowIdx: the sheet top, minus the header height, minus one row
            ' height for each earlier row. With a top of 10, a header of 1 and rows of 0.25, row 2
            ' starts at 10 - 1 - 0.5 = 8.5.
            Y = Y1 - CDbl(TableShape.Cells("Height").ResultIU) - CDbl(FTShape.Cells("Height").ResultIU) * RowIdx
            ' Shape1, X and PrevAttempts are set only inside this branch, so the drop below relies
            ' on PNo matching a row, and the first match wins.
            If RowNo = PNo Then
                If PPeriod = 1 Or PPeriod = 2 Then
                    ' This is the row's column shape for periods 1 and 2; its FirstRow and
                    ' SecondRow cells count the shots drawn on each of its two lines.
                    Shape1 = VisioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 332 + RowIdx)
                    X = X1 + FreeThrows.Cells("Width").ResultIU + Player.Cells("Width").ResultIU
                    ' PrevAttempts is this player's attempt count for the period before this call,
                    ' and it decides both the horizontal slot and whether the first line is full.
                    PrevAttempts = CInt(FTShape.Cells("User.FTAttempts1").ResultIU)
                ElseIf PPeriod = 3 Or PPeriod = 4 Then
                    Shape1 = VisioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 362 + RowIdx)
                    ' The pattern is the same, with the column block at 362+RowIdx and three
                    ' Player widths instead of one.
                    X = X1 + FreeThrows.Cells("Width").ResultIU + Player.Cells("Width").ResultIU * 3
                    PrevAttempts = CInt(FTShape.Cells("User.FTAttempts2").ResultIU)
                Else
                    Shape1 = VisioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 392 + RowIdx)
                    ' The overtime column block is 392+RowIdx, placed four Player widths plus the
                    ' QtyFTShot width past the FreeThrows width.
                    X = X1 + FreeThrows.Cells("Width").ResultIU + Player.Cells("Width").ResultIU * 4 + QtyFTShot.Cells("Width").ResultIU
                    PrevAttempts = CInt(FTShape.Cells("User.FTAttemptsOT").ResultIU)
                End If
                ' The overall attempt total is raised before any shot is drawn, and Shape3 is then
                ' set from the value just written, so both show the same number.
                FTShape.Cells("User.TotalFTAttempts").Formula = CStr(FTShape.Cells("User.TotalFTAttempts").ResultIU + Attempts)
                Shape3.Cells("User.Total").Formula = CStr(FTShape.Cells("User.TotalFTAttempts").ResultIU)
                Exit For
            End If
        Next RowIdx
        ' Attempts picks the shape to drop, and a value other than 1, 2 or 3 matches no case, so
        ' nothing is drawn.
        Select Case Attempts
            Case 1
                ' DropShapeFT places the shape at the column's X and Y, and its final spot is set
                ' again through PinX and PinY after the layout below.
                Shape2 = DropShapeFT((X), (Y), "1 Free Throw", 2)
                NewShape = Shape2.ID
                ' View3 is the shape whose ID directly follows the dropped shape's. Its width is
                ' one shot slot in the spacing formula, so this relies on the drop creating that
                ' shape with the next ID.
                View3 = VisioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & CStr(NewShape + 1))
                ShotCount = 1
                ' Each make adds 1 to Shape6's total and posts the player's running score right
                ' away, so every make gets its own running-score entry.
                If FreeThrowInfo.Attempt1 Then
                    S1 = 1
                    Shape6.Cells("User.Total").Formula = CStr(Shape6.Cells("User.Total").ResultIU + 1)
                    MadeCount = 1
                    ' MadeCount counts the makes so far in this call, and User.TotalScore is not yet
                    ' updated, so this sum is the score right after this shot.
                    NewScore = CInt(MasterSheet.Cells("User.TotalScore").ResultIU + MadeCount)
                    PutRunningScoreB(PNo, NewScore, MinuteVal, SecondVal)
                Else
                    S1 = 0
                End If
                Select Case PPeriod
                    Case 1, 2, 3, 4
                        ' In periods 1 to 4 a line holds 15 attempts, and this call goes on the
                        ' first line only if it fits after PrevAttempts. With 14 earlier attempts
                        ' and 2 new ones, 16 exceeds 15, so the shape goes on the second line.
                        If PrevAttempts + Attempts <= 15 Then
                            If PrevAttempts > 0 Then
                                ' NewQty is the offset from X: one slot width plus 0.01 for each
                                ' earlier attempt, plus a 0.02 margin. With a slot width of 0.1
                                ' and 3 earlier attempts it is 0.3 + 0.03 + 0.02 = 0.35.
                                NewQty = View3.Cells("Width").ResultIU * PrevAttempts + PrevAttempts * 0.01 + 0.02
                            Else
                                ' With PrevAttempts at 0 both products vanish, so this branch
                                ' gives only the 0.02 margin, as the other branch would.
                                NewQty = View3.Cells("Width").ResultIU * PrevAttempts + PrevAttempts * 0.005 + 0.02
                            End If
                            ' The first line sits one shape height plus 0.02 below the row top,
                            ' and the second line uses two heights.
                            Y = Y - CDbl(Shape2.Cells("Height").ResultIU) - 0.02
                            ' FirstRow counts what is drawn on the first line, while the capacity
                            ' test above uses the period's attempt total from FTShape.
                            Shape1.Cells("User.FirstRow").Formula = CStr(Shape1.Cells("User.FirstRow").ResultIU + Attempts)
                        Else
                            ' On the second line the slot offset counts only the attempts already
                            ' drawn there, which SecondRow holds.
                            PrevAttempts = CInt(Shape1.Cells("User.SecondRow").ResultIU)
                            If PrevAttempts > 0 Then
                                NewQty = View3.Cells("Width").ResultIU * PrevAttempts + PrevAttempts * 0.01 + 0.02
                            Else
                                NewQty = View3.Cells("Width").ResultIU * PrevAttempts + PrevAttempts * 0.005 + 0.02
                            End If
                            Y = Y - CDbl(Shape2.Cells("Height").ResultIU) * 2 - 0.02
                            Shape1.Cells("User.SecondRow").Formula = CStr(Shape1.Cells("User.SecondRow").ResultIU + Attempts)
                        End If
                    Case Else
                        ' Overtime uses the same two-line layout, but a line holds 6 attempts
                        ' instead of 15.
                        If PrevAttempts + Attempts <= 6 Then
                            If PrevAttempts > 0 Then
                                NewQty = View3.Cells("Width").ResultIU * PrevAttempts + PrevAttempts * 0.01 + 0.02
                            Else
                                NewQty = View3.Cells("Width").ResultIU * PrevAttempts + PrevAttempts * 0.005 + 0.02
                            End If
                            Y = Y - CDbl(Shape2.Cells("Height").ResultIU) - 0.02
                            Shape1.Cells("User.FirstRow").Formula = CStr(Shape1.Cells("User.FirstRow").ResultIU + Attempts)
                        Else
                            PrevAttempts = CInt(Shape1.Cells("User.SecondRow").ResultIU)
                            If PrevAttempts > 0 Then
                                NewQty = View3.Cells("Width").ResultIU * PrevAttempts + PrevAttempts * 0.01 + 0.02
                            Else
                                NewQty = View3.Cells("Width").ResultIU * PrevAttempts + PrevAttempts * 0.005 + 0.02
                            End If
                            Y = Y - CDbl(Shape2.Cells("Height").ResultIU) * 2 - 0.02
                            Shape1.Cells("User.SecondRow").Formula = CStr(Shape1.Cells("User.SecondRow").ResultIU + Attempts)
                        End If

                End Select
                ' ShapeDrop's total gains only the makes, since S1 is 1 for a make and 0 for a
                ' miss.
                ShapeDrop.Cells("User.Total").Formula = CStr(ShapeDrop.Cells("User.Total").ResultIU + S1)
                Shape2.Cells("User.Shot1").Formula = CStr(S1)
                ' Adding half the width to X plus NewQty puts the shape's left edge NewQty past
                ' the column's left edge, given a pin at the shape's centre.
                Shape2.Cells("Pinx").Formula = CStr((X + Shape2.Cells("Width").ResultIU / 2 + NewQty))
                Shape2.Cells("Piny").Formula = CStr(Y)
            Case 2
                ' Case 2 repeats Case 1 with a two-shot shape, posting makes in shot order, so two
                ' makes from a total of 40 give running scores of 41 and then 42.
                Shape2 = DropShapeFT((X), (Y), "2 Free Throws", 2)
                NewShape = Shape2.ID
                View3 = VisioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & CStr(NewShape + 1))
                ShotCount = 2
                If FreeThrowInfo.Attempt1 Then
                    S1 = 1
                    Shape6.Cells("User.Total").Formula = CStr(Shape6.Cells("User.Total").ResultIU + 1)
                    MadeCount += 1
                    NewScore = CInt(MasterSheet.Cells("User.TotalScore").ResultIU + MadeCount)
                    PutRunningScoreB(PNo, NewScore, MinuteVal, SecondVal)
                Else
                    S1 = 0
                End If
                If FreeThrowInfo.Attempt2 Then
                    S2 = 1
                    Shape6.Cells("User.Total").Formula = CStr(Shape6.Cells("User.Total").ResultIU + 1)
                    MadeCount += 1
                    NewScore = CInt(MasterSheet.Cells("User.TotalScore").ResultIU + MadeCount)
                    PutRunningScoreB(PNo, NewScore, MinuteVal, SecondVal)
                Else
                    S2 = 0
                End If
                Select Case PPeriod
                    Case 1, 2, 3, 4
                        If PrevAttempts + Attempts <= 15 Then
                            If PrevAttempts > 0 Then
                                NewQty = View3.Cells("Width").ResultIU * PrevAttempts + PrevAttempts * 0.01 + 0.02
                            Else
                                NewQty = View3.Cells("Width").ResultIU * PrevAttempts + PrevAttempts * 0.005 + 0.02
                            End If
                            Y = Y - CDbl(Shape2.Cells("Height").ResultIU) - 0.02
                            Shape1.Cells("User.FirstRow").Formula = CStr(Shape1.Cells("User.FirstRow").ResultIU + Attempts)
                        Else
                            PrevAttempts = CInt(Shape1.Cells("User.SecondRow").ResultIU)
                            If PrevAttempts > 0 Then
                                NewQty = View3.Cells("Width").ResultIU * PrevAttempts + PrevAttempts * 0.01 + 0.02
                            Else
                                NewQty = View3.Cells("Width").ResultIU * PrevAttempts + PrevAttempts * 0.005 + 0.02
                            End If
                            Y = Y - CDbl(Shape2.Cells("Height").ResultIU) * 2 - 0.02
                            Shape1.Cells("User.SecondRow").Formula = CStr(Shape1.Cells("User.SecondRow").ResultIU + Attempts)
                        End If
                    Case Else
                        If PrevAttempts + Attempts <= 6 Then
                            If PrevAttempts > 0 Then
                                NewQty = View3.Cells("Width").ResultIU * PrevAttempts + PrevAttempts * 0.01 + 0.02
                            Else
                                NewQty = View3.Cells("Width").ResultIU * PrevAttempts + PrevAttempts * 0.005 + 0.02
                            End If
                            Y = Y - CDbl(Shape2.Cells("Height").ResultIU) - 0.02
                            Shape1.Cells("User.FirstRow").Formula = CStr(Shape1.Cells("User.FirstRow").ResultIU + Attempts)
                        Else
                            PrevAttempts = CInt(Shape1.Cells("User.SecondRow").ResultIU)
                            If PrevAttempts > 0 Then
                                NewQty = View3.Cells("Width").ResultIU * PrevAttempts + PrevAttempts * 0.01 + 0.02
                            Else
                                NewQty = View3.Cells("Width").ResultIU * PrevAttempts + PrevAttempts * 0.005 + 0.02
                            End If
                            Y = Y - CDbl(Shape2.Cells("Height").ResultIU) * 2 - 0.02
                            Shape1.Cells("User.SecondRow").Formula = CStr(Shape1.Cells("User.SecondRow").ResultIU + Attempts)
                        End If
                End Select
                ' S1 + S2 is 0, 1 or 2, the number of makes in this pair.
                ShapeDrop.Cells("User.Total").Formula = CStr(ShapeDrop.Cells("User.Total").ResultIU + S1 + S2)
                Shape2.Cells("User.Shot1").Formula = CStr(S1)
                Shape2.Cells("User.Shot2").Formula = CStr(S2)
                Shape2.Cells("Pinx").Formula = CStr((X + Shape2.Cells("Width").ResultIU / 2 + NewQty))
                Shape2.Cells("Piny").Formula = CStr(Y)
            Case 3
                ' Case 3 follows the same steps with a three-shot shape and a third made-or-missed
                ' flag.
                Shape2 = DropShapeFT((X), (Y), "3 Free Throws", 2)
                NewShape = Shape2.ID
                View3 = VisioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & CStr(NewShape + 1))
                ShotCount = 3
                If FreeThrowInfo.Attempt1 Then
                    S1 = 1
                    Shape6.Cells("User.Total").Formula = CStr(Shape6.Cells("User.Total").ResultIU + 1)
                    MadeCount += 1
                    NewScore = CInt(MasterSheet.Cells("User.TotalScore").ResultIU + MadeCount)
                    PutRunningScoreB(PNo, NewScore, MinuteVal, SecondVal)
                Else
                    S1 = 0
                End If
                If FreeThrowInfo.Attempt2 Then
                    S2 = 1
                    Shape6.Cells("User.Total").Formula = CStr(Shape6.Cells("User.Total").ResultIU + 1)
                    MadeCount += 1
                    NewScore = CInt(MasterSheet.Cells("User.TotalScore").ResultIU + MadeCount)
                    PutRunningScoreB(PNo, NewScore, MinuteVal, SecondVal)
                Else
                    S2 = 0
                End If
                If FreeThrowInfo.Attempt3 Then
                    S3 = 1
                    Shape6.Cells("User.Total").Formula = CStr(Shape6.Cells("User.Total").ResultIU + 1)
                    MadeCount += 1
                    NewScore = CInt(MasterSheet.Cells("User.TotalScore").ResultIU + MadeCount)
                    PutRunningScoreB(PNo, NewScore, MinuteVal, SecondVal)
                Else
                    S3 = 0
                End If
                Select Case PPeriod
                    Case 1, 2, 3, 4
                        If PrevAttempts + Attempts <= 15 Then
                            If PrevAttempts > 0 Then
                                NewQty = View3.Cells("Width").ResultIU * PrevAttempts + PrevAttempts * 0.01 + 0.02
                            Else
                                NewQty = View3.Cells("Width").ResultIU * PrevAttempts + PrevAttempts * 0.005 + 0.02
                            End If
                            Y = Y - CDbl(Shape2.Cells("Height").ResultIU) - 0.02
                            Shape1.Cells("User.FirstRow").Formula = CStr(Shape1.Cells("User.FirstRow").ResultIU + Attempts)
                        Else
                            PrevAttempts = CInt(Shape1.Cells("User.SecondRow").ResultIU)
                            If PrevAttempts > 0 Then
                                NewQty = View3.Cells("Width").ResultIU * PrevAttempts + PrevAttempts * 0.01 + 0.02
                            Else
                                NewQty = View3.Cells("Width").ResultIU * PrevAttempts + PrevAttempts * 0.005 + 0.02
                            End If
                            Y = Y - CDbl(Shape2.Cells("Height").ResultIU) * 2 - 0.02
                            Shape1.Cells("User.SecondRow").Formula = CStr(Shape1.Cells("User.SecondRow").ResultIU + Attempts)
                        End If
                    Case Else
                        If PrevAttempts + Attempts <= 6 Then
                            If PrevAttempts > 0 Then
                                NewQty = View3.Cells("Width").ResultIU * PrevAttempts + PrevAttempts * 0.01 + 0.02
                            Else
                                NewQty = View3.Cells("Width").ResultIU * PrevAttempts + PrevAttempts * 0.005 + 0.02
                            End If
                            Y = Y - CDbl(Shape2.Cells("Height").ResultIU) - 0.02
                            Shape1.Cells("User.FirstRow").Formula = CStr(Shape1.Cells("User.FirstRow").ResultIU + Attempts)
                        Else
                            PrevAttempts = CInt(Shape1.Cells("User.SecondRow").ResultIU)
                            If PrevAttempts > 0 Then
                                NewQty = View3.Cells("Width").ResultIU * PrevAttempts + PrevAttempts * 0.01 + 0.02
                            Else
                                NewQty = View3.Cells("Width").ResultIU * PrevAttempts + PrevAttempts * 0.005 + 0.02
                            End If
                            Y = Y - CDbl(Shape2.Cells("Height").ResultIU) * 2 - 0.02
                            Shape1.Cells("User.SecondRow").Formula = CStr(Shape1.Cells("User.SecondRow").ResultIU + Attempts)
                        End If
                End Select
                ' The sum S1 + S2 + S3 runs from 0 to 3, the makes from this trip.
                ShapeDrop.Cells("User.Total").Formula = CStr(ShapeDrop.Cells("User.Total").ResultIU + S1 + S2 + S3)
                Shape2.Cells("User.Shot1").Formula = CStr(S1)
                Shape2.Cells("User.Shot2").Formula = CStr(S2)
                Shape2.Cells("User.Shot3").Formula = CStr(S3)
                Shape2.Cells("Pinx").Formula = CStr((X + Shape2.Cells("Width").ResultIU / 2 + NewQty))
                Shape2.Cells("Piny").Formula = CStr(Y)
        End Select
        ' The period counters are raised only after the layout, because the capacity test reads
        ' the old FTAttempts value as PrevAttempts. Raising them first would count this call's
        ' attempts twice and push shapes onto the second line too early.
        If PPeriod = 1 Or PPeriod = 2 Then
            ' FTAttempts gains Attempts while the sheet's FTA gains ShotCount, and the two are
            ' equal for 1 to 3 attempts.
            FTShape.Cells("User.FTAttempts1").Formula = CStr(FTShape.Cells("User.FTAttempts1").ResultIU + Attempts)
            MasterSheet.Cells("User.FTA1").Formula = CStr(MasterSheet.Cells("User.FTA1").ResultIU + ShotCount)
            MasterSheet.Cells("User.FTM1").Formula = CStr(MasterSheet.Cells("User.FTM1").ResultIU + MadeCount)
            MasterSheet.Cells("User.Score1").Formula = CStr(MasterSheet.Cells("User.Score1").ResultIU + MadeCount)
            ' Shape7 is the score box for the period: 570 for periods 1 and 2, 571 for 3 and 4,
            ' and 572 to 574 for overtime, depending on the checked overtime option.
            Shape7 = VisioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 570)
        ElseIf PPeriod = 3 Or PPeriod = 4 Then
            FTShape.Cells("User.FTAttempts2").Formula = CStr(FTShape.Cells("User.FTAttempts2").ResultIU + Attempts)
            MasterSheet.Cells("User.FTA2").Formula = CStr(MasterSheet.Cells("User.FTA2").ResultIU + ShotCount)
            MasterSheet.Cells("User.FTM2").Formula = CStr(MasterSheet.Cells("User.FTM2").ResultIU + MadeCount)
            MasterSheet.Cells("User.Score2").Formula = CStr(MasterSheet.Cells("User.Score2").ResultIU + MadeCount)
            Shape7 = VisioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 571)
        Else
            FTShape.Cells("User.FTAttemptsOT").Formula = CStr(FTShape.Cells("User.FTAttemptsOT").ResultIU + Attempts)
            MasterSheet.Cells("User.FTAOT").Formula = CStr(MasterSheet.Cells("User.FTAOT").ResultIU + ShotCount)
            MasterSheet.Cells("User.FTMOT").Formula = CStr(MasterSheet.Cells("User.FTMOT").ResultIU + MadeCount)
            MasterSheet.Cells("User.ScoreOT").Formula = CStr(MasterSheet.Cells("User.ScoreOT").ResultIU + MadeCount)
            ' If neither opt1stOT nor opt2ndOT is checked, box 574 is used.
            If opt1stOT.Checked Then
                Shape7 = VisioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 572)
            ElseIf opt2ndOT.Checked Then
                Shape7 = VisioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 573)
            Else
                Shape7 = VisioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 574)
            End If
        End If
        ' Shape4 shows attempts while Shape5 and Shape8 show makes, and each is raised from its
        ' current value, so calling this method twice for one event counts it twice.
        Shape4.Cells("User.VisText").Formula = CStr(Shape4.Cells("User.VisText").ResultIU + Attempts)
        Shape5.Cells("User.VisText").Formula = CStr(Shape5.Cells("User.VisText").ResultIU + MadeCount)
        Shape8.Cells("User.VisText").Formula = CStr(Shape8.Cells("User.VisText").ResultIU + MadeCount)
        ' Shape7 was chosen by period above, so the makes are added to that period's box only.
        Shape7.Cells("User.Total").Formula = CStr(Shape7.Cells("User.Total").ResultIU + MadeCount)
        ' The grand total is written last on purpose. Every running score above was computed as
        ' this old total plus MadeCount, so moving this update earlier would count the makes twice.
        ' With a total of 40 and two makes, the running scores are 41 and 42, and the total then
        ' becomes 42.
        MasterSheet.Cells("User.TotalScore").Formula = CStr(MasterSheet.Cells("User.TotalScore").ResultIU + MadeCount)

    End Sub
End Class
