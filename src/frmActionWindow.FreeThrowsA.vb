' Records one free-throw event for a player on the team A score sheet in the active Visio
' document, and updates every counter that the event touches. The player's row is found by
' matching PNo against the number stored on each of 15 row shapes. The row position and the
' playing period then set where a new free-throw marker is placed and which per-period cells
' receive the counts. Made shots are read from the shared FreeThrowInfo flags and reported one by
' one to PutRunningScoreA. The page-wide totals are written last, because each running score is
' worked out from the old "Score Sheet" TotalScore.
Imports Visio = Microsoft.Office.Interop.Visio

Partial Public Class frmActionWindow
    Inherits System.Windows.Forms.Form

#Region "Drop Free Throw For A"
    ''' <summary>
    ''' PNo must equal the Prop.Number of one of the 15 row shapes. Attempts is expected to be 1, 2
    ''' or 3. The flags FreeThrowInfo.Attempt1 to Attempt3, MinuteVal, SecondVal and the overtime
    ''' option buttons must already be set, because they are read here rather than passed in.
    ''' </summary>
    Public Sub DropFreeThrowA(ByVal PNo As Integer, ByVal Attempts As Integer)
        Dim lngNewMasterID As Integer
        Dim shpFT_AT As Visio.Shape
        Dim shpCl_NoA As Visio.Shape
        Dim dblPinXNew As Double, dblPinYNew As Double
        Dim D2PinX As Double, D2PinY As Double
        Dim RowIncrement As Integer
        Dim intOT As Integer
        Dim shpFTshtTitle As Visio.Shape
        Dim shpTPPP As Visio.Shape
        Dim dblFT_AT_PinX As Double, dblFT_AT_PinY As Double
        Dim shpLNtextA As Visio.Shape
        Dim shpNewPointsText As Visio.Shape
        Dim shpCnP As Visio.Shape
        Dim intFta As Integer
        Dim intFtm As Integer
        Dim sngBoxWidth As Double
        Dim intA1 As Integer
        Dim intA2 As Integer
        Dim intA3 As Integer
        Dim intAttempt As Integer
        Dim shpPointValue As Visio.Shape
        Dim shpColumn3 As Visio.Shape
        Dim shpColumn4 As Visio.Shape
        Dim shpFTshtTitleNew As Visio.Shape
        Dim intCnT As Integer
        Dim intFT As Integer
        Dim shpScoreSum As Visio.Shape
        Dim intcnPTotal As Integer
        Dim shpCntrlTotals As Visio.Shape
        Dim shpScoreSheetTitle As Visio.Shape
        Dim shpFTattText As Visio.Shape
        Dim shpScoreText As Visio.Shape
        Dim shpFTAttempts As Visio.Shape
        Dim intScoreSheetTotal As Integer
        Dim intRunningScore As Integer

        Dim intPP As Integer

        ' Every fixed shape is looked up by name on page 1, so each named shape must exist there
        ' before the call, or the lookup fails before anything is written.
        shpScoreSheetTitle = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        shpFTattText = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 555)
        shpFTshtTitle = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 596)'FT Sheet Title A
        shpPointValue = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 332)
        shpColumn3 = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 392)
        shpColumn4 = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 182)'Total Field Attempts
        ' These shapes are assigned later, inside the row loop or the Select blocks, depending on
        ' the matched row, the period and the number of attempts.
        shpFTshtTitleNew = Nothing
        shpLNtextA = Nothing
        shpNewPointsText = Nothing
        shpFT_AT = Nothing
        shpTPPP = Nothing
        shpCnP = Nothing
        shpCntrlTotals = Nothing
        shpScoreText = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 551)'Player Score Text
        shpFTAttempts = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 552)'FT Attempts Text Line
        shpScoreSum = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 554)'Score Sum text
        ' Both counters start at zero. If Attempts is outside 1 to 3, no Case runs, so the sheet's
        ' attempt and made totals gain nothing while the later attempt counters still add
        ' Attempts.
        intAttempt = 0
        intScoreSheetTotal = 0

        ' Takes the point half a width left of and half a height above the "Score Sheet" pin as
        ' the origin for the marker columns and row positions.
        D2PinX = (visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet").Cells("PinX").ResultIU - _
             (visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet").Cells("Width").ResultIU / 2))
        D2PinY = (visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet").Cells("PinY").ResultIU + _
             (visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet").Cells("Height").ResultIU / 2))

        dblPinXNew = (visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet").Cells("PinX").ResultIU + _
             (visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet").Cells("Width").ResultIU / 2))
        dblPinYNew = (visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet").Cells("PinY").ResultIU - _
             (visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet").Cells("Height").ResultIU / 2))
        CndFreeThrowDrop = True

        ' The period value selects one of three column sets: 1 or 2 use the first, 3 or 4 use the
        ' second, and any other value uses the overtime set.
        intPP = PPlayingPeriod()

        ' Scans the 15 rows in order and stops at the first row whose number matches PNo, so with
        ' duplicate numbers only the topmost row is updated.
        For RowIncrement = 0 To 14
            ' Each row's shapes are found by adding the row index to a fixed base ID, so row 3
            ' uses Sheet.185, Sheet.455, Sheet.485 and Sheet.440.
            shpCl_NoA = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 182 + RowIncrement)   'The Current Player
            shpFT_AT = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 452 + RowIncrement) 'FT Total Place Holder A
            shpTPPP = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 482 + RowIncrement)
            shpCnP = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 437 + RowIncrement)   'Control Number place holder D2

            intCnT = shpCl_NoA.Cells("Prop.Number").ResultIU

            ' The marker Y starts below the header text and steps down one row height per row.
            ' With a 0.25 row height on row 3, the marker sits 0.75 below the first row.
            dblFT_AT_PinY = D2PinY - shpFTattText.Cells("Height").ResultIU - _
                  (shpCl_NoA.Cells("Height").ResultIU * RowIncrement)

            ' The row shapes, column position and points-text shape used after the loop are only
            ' set correctly when this match is found, so an unmatched PNo leaves them unreliable.
            If intCnT = PNo Then                               'The Correct Player
                If intPP = 1 Or intPP = 2 Then
                    shpNewPointsText = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 332 + RowIncrement)
                    ' Column X is the origin plus the title width plus a multiple of the
                    ' point-value width. With a title width of 1.0 and a point-value width of 0.5,
                    ' periods 1-2 start at +1.5, periods 3-4 at +2.5, and overtime at +3.0 plus
                    ' the column-3 width.
                    dblFT_AT_PinX = D2PinX + shpFTshtTitle.Cells("Width").ResultIU + shpPointValue.Cells("Width").ResultIU
                    ' intFT is the player's attempt count for this period before the new attempts
                    ' are added. It decides both the row capacity test and how far right the new
                    ' marker goes.
                    intFT = shpCl_NoA.Cells("User.FTAttempts1").ResultIU
                ElseIf intPP = 3 Or intPP = 4 Then
                    shpNewPointsText = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 362 + RowIncrement)
                    dblFT_AT_PinX = D2PinX + shpFTshtTitle.Cells("Width").ResultIU + (shpPointValue.Cells("Width").ResultIU * 3)
                    intFT = shpCl_NoA.Cells("User.FTAttempts2").ResultIU
                Else
                    shpNewPointsText = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 392 + RowIncrement)
                    dblFT_AT_PinX = D2PinX + shpFTshtTitle.Cells("Width").ResultIU + (shpPointValue.Cells("Width").ResultIU * 4) + shpColumn3.Cells("Width").ResultIU
                    intFT = shpCl_NoA.Cells("User.FTAttemptsOT").ResultIU
                End If
                ' The running total is rewritten as a constant formula holding the old result plus
                ' Attempts, so any formula that was in the cell is replaced.
                shpCl_NoA.Cells("User.TotalFTAttempts").Formula = CStr(shpCl_NoA.Cells("User.TotalFTAttempts").ResultIU + Attempts)
                ' The place-holder shape of the same row mirrors the updated total.
                shpFT_AT.Cells("User.Total").Formula = CStr(shpCl_NoA.Cells("User.TotalFTAttempts").ResultIU)
                ' Leaving here keeps the loop's row shapes pointing at the matched row for the
                ' updates below.
                Exit For
            End If
        Next

        ' Subtracting one maps 1, 2 and 3 attempts onto Cases 0, 1 and 2. Each case drops the
        ' matching marker and records one flag per attempt.
        Select Case Attempts - 1
            Case 0
                ' The marker is dropped at the column and row position first, then moved below
                ' once its own width and height can be read.
                shpFTshtTitleNew = DropShapeFT(dblFT_AT_PinX, dblFT_AT_PinY, "1 Free Throw", 1)
                lngNewMasterID = shpFTshtTitleNew.ID
                ' The shape whose ID is one more than the dropped marker is taken as its
                ' per-attempt text, so the drop must create that shape next in ID order.
                shpLNtextA = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & lngNewMasterID + 1)
                intAttempt = 1
                ' Each made shot adds one to the row's total and reports a running score. That
                ' score is the old sheet TotalScore plus the shots made so far in this call: with
                ' TotalScore 40 and both of two shots made, 41 and then 42 are reported.
                If FreeThrowInfo.Attempt1 Then
                    intA1 = 1
                    shpTPPP.Cells("User.Total").Formula = CStr(shpTPPP.Cells("User.Total").ResultIU + 1)
                    intScoreSheetTotal = 1
                    intRunningScore = shpScoreSheetTitle.Cells("User.TotalScore").ResultIU + intScoreSheetTotal
                    PutRunningScoreA(PNo, intRunningScore, MinuteVal, SecondVal)
                Else
                    intA1 = 0
                End If
                ' Periods 1 to 4 allow 15 attempts in the first marker row; overtime allows 6.
                ' Beyond that, markers move to a second row.
                Select Case intPP
                    Case 1, 2, 3, 4
                        ' The test counts the new attempts too: with 14 earlier attempts and 2 new
                        ' ones, 16 exceeds 15, so the marker goes to the second row.
                        If intFT + Attempts <= 15 Then
                            If intFT > 0 Then
                                ' The offset is one attempt-text width plus a small gap for each
                                ' earlier attempt, plus 0.02. With a width of 0.1 and 3 earlier
                                ' attempts, the offset is 0.3 + 0.03 + 0.02 = 0.35. With no
                                ' earlier attempts, both branches give 0.02.
                                sngBoxWidth = (shpLNtextA.Cells("Width").ResultIU * intFT) + (intFT * 0.01) + 0.02
                            Else
                                sngBoxWidth = (shpLNtextA.Cells("Width").ResultIU * intFT) + (intFT * 0.005) + 0.02
                            End If
                            ' First-row markers sit one marker height plus 0.02 below the row's
                            ' base Y.
                            dblFT_AT_PinY = dblFT_AT_PinY - shpFTshtTitleNew.Cells("Height").ResultIU - 0.02
                            ' FirstRow keeps the number of attempts already placed in the first
                            ' row of this points-text shape.
                            shpNewPointsText.Cells("User.FirstRow").Formula = CStr(shpNewPointsText.Cells("User.FirstRow").ResultIU + Attempts)
                        Else
                            ' Once the first row is full, the offset is based on the second row's
                            ' own count, so second-row markers start again from the left.
                            intFT = shpNewPointsText.Cells("User.SecondRow").ResultIU
                            If intFT > 0 Then
                                sngBoxWidth = (shpLNtextA.Cells("Width").ResultIU * intFT) + (intFT * 0.01) + 0.02
                            Else
                                sngBoxWidth = (shpLNtextA.Cells("Width").ResultIU * intFT) + (intFT * 0.005) + 0.02
                            End If
                            ' Second-row markers drop two marker heights plus 0.02, which puts
                            ' them below the first row.
                            dblFT_AT_PinY = dblFT_AT_PinY - (shpFTshtTitleNew.Cells("Height").ResultIU * 2) - 0.02
                            shpNewPointsText.Cells("User.SecondRow").Formula = CStr(shpNewPointsText.Cells("User.SecondRow").ResultIU + Attempts)
                        End If
                    ' The overtime branch repeats the same steps as the branch above, but with a
                    ' first-row limit of 6 attempts.
                    Case Else
                        If intFT + Attempts <= 6 Then
                            If intFT > 0 Then
                                sngBoxWidth = (shpLNtextA.Cells("Width").ResultIU * intFT) + (intFT * 0.01) + 0.02
                            Else
                                sngBoxWidth = (shpLNtextA.Cells("Width").ResultIU * intFT) + (intFT * 0.005) + 0.02
                            End If
                            dblFT_AT_PinY = dblFT_AT_PinY - shpFTshtTitleNew.Cells("Height").ResultIU - 0.02
                            shpNewPointsText.Cells("User.FirstRow").Formula = CStr(shpNewPointsText.Cells("User.FirstRow").ResultIU + Attempts)
                        Else
                            intFT = shpNewPointsText.Cells("User.SecondRow").ResultIU
                            If intFT > 0 Then
                                sngBoxWidth = (shpLNtextA.Cells("Width").ResultIU * intFT) + (intFT * 0.01) + 0.02
                            Else
                                sngBoxWidth = (shpLNtextA.Cells("Width").ResultIU * intFT) + (intFT * 0.005) + 0.02
                            End If
                            dblFT_AT_PinY = dblFT_AT_PinY - (shpFTshtTitleNew.Cells("Height").ResultIU * 2) - 0.02
                            shpNewPointsText.Cells("User.SecondRow").Formula = CStr(shpNewPointsText.Cells("User.SecondRow").ResultIU + Attempts)
                        End If
                End Select
                ' The row's other place holder gains only the made shot, 0 or 1, not the attempt.
                shpCnP.Cells("User.Total").Formula = CStr(shpCnP.Cells("User.Total").ResultIU + intA1)

                ' The shot flag stays on the marker as 1 for made and 0 for missed.
                shpFTshtTitleNew.Cells("User.Shot1").Formula = CStr(intA1)
                ' Adding half the marker width to the column X plus the offset puts the marker's
                ' left side the offset distance right of the column start, assuming the marker's
                ' pin is at its centre.
                shpFTshtTitleNew.Cells("Pinx").Formula = CStr(dblFT_AT_PinX + (shpFTshtTitleNew.Cells("Width").ResultIU / 2) + sngBoxWidth)
                shpFTshtTitleNew.Cells("Piny").Formula = CStr(dblFT_AT_PinY)
            Case 1
                ' Two attempts follow the same steps as one, with a separate made/missed flag for
                ' each shot.
                shpFTshtTitleNew = DropShapeFT(dblFT_AT_PinX, dblFT_AT_PinY, "2 Free Throws", 1)
                lngNewMasterID = shpFTshtTitleNew.ID
                shpLNtextA = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & lngNewMasterID + 1)
                intAttempt = 2
                If FreeThrowInfo.Attempt1 Then
                    intA1 = 1
                    shpTPPP.Cells("User.Total").Formula = CStr(shpTPPP.Cells("User.Total").ResultIU + 1)
                    ' The made count builds up across the flags, so the second reported running
                    ' score already includes the first shot.
                    intScoreSheetTotal = intScoreSheetTotal + 1
                    intRunningScore = shpScoreSheetTitle.Cells("User.TotalScore").ResultIU + intScoreSheetTotal
                    PutRunningScoreA(PNo, intRunningScore, MinuteVal, SecondVal)
                Else
                    intA1 = 0
                End If
                If FreeThrowInfo.Attempt2 Then
                    intA2 = 1
                    shpTPPP.Cells("User.Total").Formula = CStr(shpTPPP.Cells("User.Total").ResultIU + 1)
                    intScoreSheetTotal = intScoreSheetTotal + 1
                    intRunningScore = shpScoreSheetTitle.Cells("User.TotalScore").ResultIU + intScoreSheetTotal
                    PutRunningScoreA(PNo, intRunningScore, MinuteVal, SecondVal)
                Else
                    intA2 = 0
                End If
                Select Case intPP
                    Case 1, 2, 3, 4
                        If intFT + Attempts <= 15 Then
                            If intFT > 0 Then
                                sngBoxWidth = (shpLNtextA.Cells("Width").ResultIU * intFT) + (intFT * 0.01) + 0.02
                            Else
                                sngBoxWidth = (shpLNtextA.Cells("Width").ResultIU * intFT) + (intFT * 0.005) + 0.02
                            End If
                            dblFT_AT_PinY = dblFT_AT_PinY - shpFTshtTitleNew.Cells("Height").ResultIU - 0.02
                            shpNewPointsText.Cells("User.FirstRow").Formula = CStr(shpNewPointsText.Cells("User.FirstRow").ResultIU + Attempts)
                        Else
                            intFT = shpNewPointsText.Cells("User.SecondRow").ResultIU
                            If intFT > 0 Then
                                sngBoxWidth = (shpLNtextA.Cells("Width").ResultIU * intFT) + (intFT * 0.01) + 0.02
                            Else
                                sngBoxWidth = (shpLNtextA.Cells("Width").ResultIU * intFT) + (intFT * 0.005) + 0.02
                            End If
                            dblFT_AT_PinY = dblFT_AT_PinY - (shpFTshtTitleNew.Cells("Height").ResultIU * 2) - 0.02
                            shpNewPointsText.Cells("User.SecondRow").Formula = CStr(shpNewPointsText.Cells("User.SecondRow").ResultIU + Attempts)
                        End If
                    Case Else
                        If intFT + Attempts <= 6 Then
                            If intFT > 0 Then
                                sngBoxWidth = (shpLNtextA.Cells("Width").ResultIU * intFT) + (intFT * 0.01) + 0.02
                            Else
                                sngBoxWidth = (shpLNtextA.Cells("Width").ResultIU * intFT) + (intFT * 0.005) + 0.02
                            End If
                            dblFT_AT_PinY = dblFT_AT_PinY - shpFTshtTitleNew.Cells("Height").ResultIU - 0.02
                            shpNewPointsText.Cells("User.FirstRow").Formula = CStr(shpNewPointsText.Cells("User.FirstRow").ResultIU + Attempts)
                        Else
                            intFT = shpNewPointsText.Cells("User.SecondRow").ResultIU
                            If intFT > 0 Then
                                sngBoxWidth = (shpLNtextA.Cells("Width").ResultIU * intFT) + (intFT * 0.01) + 0.02
                            Else
                                sngBoxWidth = (shpLNtextA.Cells("Width").ResultIU * intFT) + (intFT * 0.005) + 0.02
                            End If
                            dblFT_AT_PinY = dblFT_AT_PinY - (shpFTshtTitleNew.Cells("Height").ResultIU * 2) - 0.02
                            shpNewPointsText.Cells("User.SecondRow").Formula = CStr(shpNewPointsText.Cells("User.SecondRow").ResultIU + Attempts)
                        End If
                End Select
                ' The place holder gains the sum of made shots, from 0 to 2.
                shpCnP.Cells("User.Total").Formula = CStr(shpCnP.Cells("User.Total").ResultIU + intA1 + intA2)

                shpFTshtTitleNew.Cells("User.Shot1").Formula = CStr(intA1)
                shpFTshtTitleNew.Cells("User.Shot2").Formula = CStr(intA2)
                shpFTshtTitleNew.Cells("Pinx").Formula = CStr(dblFT_AT_PinX + (shpFTshtTitleNew.Cells("Width").ResultIU / 2) + sngBoxWidth)
                shpFTshtTitleNew.Cells("Piny").Formula = CStr(dblFT_AT_PinY)
            Case 2
                ' Three attempts repeat the same pattern with a third flag.
                shpFTshtTitleNew = DropShapeFT(dblFT_AT_PinX, dblFT_AT_PinY, "3 Free Throws", 1)
                lngNewMasterID = shpFTshtTitleNew.ID
                shpLNtextA = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & lngNewMasterID + 1)
                intAttempt = 3
                If FreeThrowInfo.Attempt1 Then
                    intA1 = 1
                    shpTPPP.Cells("User.Total").Formula = CStr(shpTPPP.Cells("User.Total").ResultIU + 1)
                    intScoreSheetTotal = intScoreSheetTotal + 1
                    intRunningScore = shpScoreSheetTitle.Cells("User.TotalScore").ResultIU + intScoreSheetTotal
                    PutRunningScoreA(PNo, intRunningScore, MinuteVal, SecondVal)
                Else
                    intA1 = 0
                End If
                If FreeThrowInfo.Attempt2 Then
                    intA2 = 1
                    shpTPPP.Cells("User.Total").Formula = CStr(shpTPPP.Cells("User.Total").ResultIU + 1)
                    intScoreSheetTotal = intScoreSheetTotal + 1
                    intRunningScore = shpScoreSheetTitle.Cells("User.TotalScore").ResultIU + intScoreSheetTotal
                    PutRunningScoreA(PNo, intRunningScore, MinuteVal, SecondVal)
                Else
                    intA2 = 0
                End If
                If FreeThrowInfo.Attempt3 Then
                    intA3 = 1
                    shpTPPP.Cells("User.Total").Formula = CStr(shpTPPP.Cells("User.Total").ResultIU + 1)
                    intScoreSheetTotal = intScoreSheetTotal + 1
                    intRunningScore = shpScoreSheetTitle.Cells("User.TotalScore").ResultIU + intScoreSheetTotal
                    PutRunningScoreA(PNo, intRunningScore, MinuteVal, SecondVal)
                Else
                    intA3 = 0
                End If
                Select Case intPP
                    Case 1, 2, 3, 4
                        If intFT + Attempts <= 15 Then
                            If intFT > 0 Then
                                sngBoxWidth = (shpLNtextA.Cells("Width").ResultIU * intFT) + (intFT * 0.01) + 0.02
                            Else
                                sngBoxWidth = (shpLNtextA.Cells("Width").ResultIU * intFT) + (intFT * 0.005) + 0.02
                            End If
                            dblFT_AT_PinY = dblFT_AT_PinY - shpFTshtTitleNew.Cells("Height").ResultIU - 0.02
                            shpNewPointsText.Cells("User.FirstRow").Formula = CStr(shpNewPointsText.Cells("User.FirstRow").ResultIU + Attempts)
                        Else
                            intFT = shpNewPointsText.Cells("User.SecondRow").ResultIU
                            If intFT > 0 Then
                                sngBoxWidth = (shpLNtextA.Cells("Width").ResultIU * intFT) + (intFT * 0.01) + 0.02
                            Else
                                sngBoxWidth = (shpLNtextA.Cells("Width").ResultIU * intFT) + (intFT * 0.005) + 0.02
                            End If
                            dblFT_AT_PinY = dblFT_AT_PinY - (shpFTshtTitleNew.Cells("Height").ResultIU * 2) - 0.02
                            shpNewPointsText.Cells("User.SecondRow").Formula = CStr(shpNewPointsText.Cells("User.SecondRow").ResultIU + Attempts)
                        End If
                    Case Else
                        If intFT + Attempts <= 6 Then
                            If intFT > 0 Then
                                sngBoxWidth = (shpLNtextA.Cells("Width").ResultIU * intFT) + (intFT * 0.01) + 0.02
                            Else
                                sngBoxWidth = (shpLNtextA.Cells("Width").ResultIU * intFT) + (intFT * 0.005) + 0.02
                            End If
                            dblFT_AT_PinY = dblFT_AT_PinY - shpFTshtTitleNew.Cells("Height").ResultIU - 0.02
                            shpNewPointsText.Cells("User.FirstRow").Formula = CStr(shpNewPointsText.Cells("User.FirstRow").ResultIU + Attempts)
                        Else
                            intFT = shpNewPointsText.Cells("User.SecondRow").ResultIU
                            If intFT > 0 Then
                                sngBoxWidth = (shpLNtextA.Cells("Width").ResultIU * intFT) + (intFT * 0.01) + 0.02
                            Else
                                sngBoxWidth = (shpLNtextA.Cells("Width").ResultIU * intFT) + (intFT * 0.005) + 0.02
                            End If
                            dblFT_AT_PinY = dblFT_AT_PinY - (shpFTshtTitleNew.Cells("Height").ResultIU * 2) - 0.02
                            shpNewPointsText.Cells("User.SecondRow").Formula = CStr(shpNewPointsText.Cells("User.SecondRow").ResultIU + Attempts)
                        End If
                End Select
                ' The place holder gains the made count, from 0 to 3.
                shpCnP.Cells("User.Total").Formula = CStr(shpCnP.Cells("User.Total").ResultIU + intA1 + intA2 + intA3)

                shpFTshtTitleNew.Cells("User.Shot1").Formula = CStr(intA1)
                shpFTshtTitleNew.Cells("User.Shot2").Formula = CStr(intA2)
                shpFTshtTitleNew.Cells("User.Shot3").Formula = CStr(intA3)
                shpFTshtTitleNew.Cells("Pinx").Formula = CStr(dblFT_AT_PinX + (shpFTshtTitleNew.Cells("Width").ResultIU / 2) + sngBoxWidth)
                shpFTshtTitleNew.Cells("Piny").Formula = CStr(dblFT_AT_PinY)
        End Select

        ' The same period split as in the row loop picks which player and sheet counters are
        ' updated, and which header total gains the points.
        If intPP = 1 Or intPP = 2 Then
            shpCl_NoA.Cells("User.FTAttempts1").Formula = CStr(shpCl_NoA.Cells("User.FTAttempts1").ResultIU + Attempts)
            ' The sheet's attempt counter adds intAttempt, which is set only inside the Cases,
            ' while the player's counter adds Attempts directly. The two agree only for 1 to 3
            ' attempts.
            shpScoreSheetTitle.Cells("User.FTA1").Formula = CStr(shpScoreSheetTitle.Cells("User.FTA1").ResultIU + intAttempt)
            shpScoreSheetTitle.Cells("User.FTM1").Formula = CStr(shpScoreSheetTitle.Cells("User.FTM1").ResultIU + intScoreSheetTotal)
            shpScoreSheetTitle.Cells("User.Score1").Formula = CStr(shpScoreSheetTitle.Cells("User.Score1").ResultIU + intScoreSheetTotal)
            ' The header shape that gains the made points depends on the period.
            shpCntrlTotals = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 570)    'Score Sum D header
        ElseIf intPP = 3 Or intPP = 4 Then
            shpCl_NoA.Cells("User.FTAttempts2").Formula = CStr(shpCl_NoA.Cells("User.FTAttempts2").ResultIU + Attempts)
            shpScoreSheetTitle.Cells("User.FTA2").Formula = CStr(shpScoreSheetTitle.Cells("User.FTA2").ResultIU + intAttempt)
            shpScoreSheetTitle.Cells("User.FTM2").Formula = CStr(shpScoreSheetTitle.Cells("User.FTM2").ResultIU + intScoreSheetTotal)
            shpScoreSheetTitle.Cells("User.Score2").Formula = CStr(shpScoreSheetTitle.Cells("User.Score2").ResultIU + intScoreSheetTotal)
            shpCntrlTotals = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 571)    'Score Sum D2 header
        Else
            shpCl_NoA.Cells("User.FTAttemptsOT").Formula = CStr(shpCl_NoA.Cells("User.FTAttemptsOT").ResultIU + Attempts)
            shpScoreSheetTitle.Cells("User.FTAOT").Formula = CStr(shpScoreSheetTitle.Cells("User.FTAOT").ResultIU + intAttempt)
            shpScoreSheetTitle.Cells("User.FTMOT").Formula = CStr(shpScoreSheetTitle.Cells("User.FTMOT").ResultIU + intScoreSheetTotal)
            shpScoreSheetTitle.Cells("User.ScoreOT").Formula = CStr(shpScoreSheetTitle.Cells("User.ScoreOT").ResultIU + intScoreSheetTotal)
            ' In overtime, the checked option button decides which of three header shapes gains
            ' the made points. Sheet.574 is used when neither of the first two is checked.
            If opt1stOT.Checked = True Then
                shpCntrlTotals = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 572)
            ElseIf opt2ndOT.Checked = True Then
                shpCntrlTotals = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 573)
            Else
                shpCntrlTotals = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 574)    'Score Sum OT header
            End If
        End If

        ' The FT attempts line gains the number of attempts, while the player score, score sum and
        ' period header gain only the made shots.
        shpFTAttempts.Cells("User.VisText").Formula = CStr(shpFTAttempts.Cells("User.VisText").ResultIU + Attempts)
        shpScoreText.Cells("User.VisText").Formula = CStr(shpScoreText.Cells("User.VisText").ResultIU + intScoreSheetTotal)
        shpScoreSum.Cells("User.VisText").Formula = CStr(shpScoreSum.Cells("User.VisText").ResultIU + intScoreSheetTotal)
        shpCntrlTotals.Cells("User.Total").Formula = CStr(shpCntrlTotals.Cells("User.Total").ResultIU + intScoreSheetTotal)
        ' TotalScore is updated last because the running scores reported above are computed from
        ' its old value. Updating it earlier would count the made shots twice.
        shpScoreSheetTitle.Cells("User.TotalScore").Formula = CStr(shpScoreSheetTitle.Cells("User.TotalScore").ResultIU + intScoreSheetTotal)
    End Sub
#End Region

End Class
