' Recomputes one player's scoring shapes on the team sheet (page 2) and the individual sheet (page
' 4) of the active Visio document. Each write is derived from per-half counters stored as User
' cells on the player's row shape. The team sheet shape "Team Sheet" supplies a base ID, and every
' team-sheet cell is found by adding fixed offsets and per-row strides to it. The individual sheet
' uses fixed shape IDs indexed by row. Rows are scanned in order until the first one whose player
' number matches; that row's shot count, half total and game total are written.
Option Strict Off
Option Explicit On

Imports Visio = Microsoft.Office.Interop.Visio

Partial Public NotInheritable Class BasketballAddIn
    Inherits Microsoft.Office.Tools.AddIn

    '=====================================================================
    ' Function     : PutPlayerPointsA
    ' Purpose      : writes a player's shot counts and point totals into
    '                the team sheet and the individual sheet
    '---------------------------------------------------------------------
    Public Sub PutPlayerPointsA(ByVal Pno As Integer, ByVal Points As Integer, ByVal Half As Integer, ByVal cndShot As Integer)

        ' Shapes 1 to 5 are on the individual sheet (page 4); 11 to 15 and 21 are on the team
        ' sheet (page 2).
        Dim ShapeT As Visio.Shape
        Dim nTeamId As Integer
        Dim nPointsID As Integer
        Dim n2P_ID As Integer
        Dim n3P_ID As Integer
        Dim nFT_ID As Integer
        Dim nCnt As Integer
        Dim n2P As Integer
        Dim n3P As Integer
        Dim nFT As Integer
        Dim n2Pt As Integer
        Dim n3PtmT As Integer
        Dim nFtT As Integer
        Dim nAllPoints As Integer
        Dim visShp1 As Visio.Shape
        Dim visShp2 As Visio.Shape
        Dim visShp3 As Visio.Shape
        Dim visShp4 As Visio.Shape
        Dim visShp5 As Visio.Shape
        Dim n2P_ID2 As Integer
        Dim visShp11 As Visio.Shape
        Dim visShp12 As Visio.Shape
        Dim visShp13 As Visio.Shape
        Dim visShp14 As Visio.Shape
        Dim visShp15 As Visio.Shape
        Dim visShp21 As Visio.Shape
        Dim bMatch As Boolean

        visShp1 = Nothing
        visShp11 = Nothing

        visShp2 = Nothing
        visShp12 = Nothing

        visShp3 = Nothing
        visShp13 = Nothing

        visShp4 = Nothing
        visShp14 = Nothing

        visShp5 = Nothing
        visShp15 = Nothing

        visShp21 = Nothing

        ' Any failed shape lookup or cell access is skipped silently. This is why every shape
        ' variable is reset to Nothing before each lookup, so a failed lookup cannot reuse a shape
        ' left over from an earlier row.
        On Error Resume Next

        ShapeT = Nothing
        ShapeT = visioApplication.ActiveDocument.Pages(2).Shapes("Team Sheet")
        If ShapeT Is Nothing Then Exit Sub
        ' All team-sheet IDs are offsets from the base ID. Row k (k ≥ 1) uses base+36+5k for 2P,
        ' +37+5k for 3P, +38+5k for FT and +39+5k for total, because of the += 5 steps at the loop
        ' end. With base 100, row 2's 2P field is Sheet.146.
        nTeamId = GetMainShapeID(ShapeT) + 385
        n2P_ID = GetMainShapeID(ShapeT) + 41 - 5
        n3P_ID = GetMainShapeID(ShapeT) + 42 - 5
        nFT_ID = GetMainShapeID(ShapeT) + 43 - 5
        nPointsID = GetMainShapeID(ShapeT) + 44 - 5

        ' Half-total IDs step by 4 per row. In half 1, row k ≥ 1 is base+187+4k. In any other
        ' half, row k is base+123+4k, so with base 100, row 0 of half 2 is Sheet.223.
        If Half = 1 Then
            n2P_ID2 = GetMainShapeID(ShapeT) + 191 - 4
        Else
            n2P_ID2 = GetMainShapeID(ShapeT) + 123
        End If

        ' Seventeen rows, 0 to 16, are scanned. If no row's player number equals Pno, nothing is
        ' written.
        For nCnt = 0 To 16 Step 1

            visShp1 = Nothing
            visShp2 = Nothing
            visShp3 = Nothing
            visShp4 = Nothing
            visShp5 = Nothing
            visShp11 = Nothing
            visShp12 = Nothing
            visShp13 = Nothing
            visShp14 = Nothing
            visShp15 = Nothing
            visShp21 = Nothing

            ' The player row holds User.PlayerNo and the counters User.1stTotal2P/3P/FT and
            ' User.2ndTotal2P/3P/FT, from which every written value is derived.
            visShp11 = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & nTeamId + nCnt)                        'Player row
            If Half = 1 Then

                ' Row 0 of half 1 does not follow the stride pattern and uses the fixed offset
                ' base+407.
                If nCnt = 0 Then
                    visShp21 = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 407 + GetMainShapeID(ShapeT))
                Else
                    visShp21 = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & n2P_ID2)                        'Half Total
                End If

                ' Individual-sheet half totals are at 266+row for half 1 and 338+row otherwise.
                ' They do not depend on the team sheet's base ID.
                visShp5 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 266 + nCnt)                          'Half Total Indy Sheet

            Else

                visShp21 = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & n2P_ID2)                            'Half Total
                visShp5 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 338 + nCnt)                          'Half Total Indy Sheet

            End If

            ' Row 0's count and total fields sit at their own offsets (37, 38, 409, 39) instead of
            ' the 36 to 39 + 5k pattern used by later rows.
            If nCnt = 0 Then
                visShp12 = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 37 + GetMainShapeID(ShapeT))        '2 Points Field
                visShp13 = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 38 + GetMainShapeID(ShapeT))        '3 Points Field
                visShp14 = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 409 + GetMainShapeID(ShapeT))       'Free Toss Field
                visShp15 = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 39 + GetMainShapeID(ShapeT))        'Total Point Field
            Else

                visShp12 = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & n2P_ID)                             '2 Points
                visShp13 = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & n3P_ID)                             '3 Points
                visShp14 = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & nFT_ID)                             'Free Toss
                visShp15 = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & nPointsID)                          'Total Points
            End If

            ' On the individual sheet, the four columns are blocks of 18 IDs starting at 356, 374,
            ' 392 and 410, indexed by row.
            visShp1 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 356 + nCnt)                             '2 Points Indy Sheet
            visShp2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 374 + nCnt)                             '3 Points Indy Sheet
            visShp3 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 392 + nCnt)                             'Free Toss Indy Sheet
            visShp4 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 410 + nCnt)                             'Total Points Indy Sheet

            ' bMatch is cleared first so that, if the player-row lookup failed and the comparison
            ' raises an error, the skipped assignment leaves it False and the row is not treated
            ' as a match.
            bMatch = False
            bMatch = (CInt(visShp11.Cells("User.PlayerNo").ResultIU) = Pno)
            If bMatch Then

                ' Half chooses which half's counters feed the half total. The count and game-total
                ' logic is the same in both cases.
                Select Case Half

                    Case 1

                        ' cndShot picks which count to refresh: 1 is two-pointers, 2 is
                        ' three-pointers and 3 is free throws. The count written is the sum over
                        ' both halves. For any other value no count field is written, but the half
                        ' and game totals below still are.
                        If cndShot = 1 Then

                            n2P = CInt(visShp11.Cells("User.1stTotal2P").ResultIU) + CInt(visShp11.Cells("User.2ndTotal2P").ResultIU)

                            visShp12.Cells("User.Total").Formula = n2P
                            visShp1.Cells("User.Total").Formula = n2P

                        ElseIf cndShot = 2 Then

                            n3P = CInt(visShp11.Cells("User.1stTotal3P").ResultIU) + CInt(visShp11.Cells("User.2ndTotal3P").ResultIU)

                            visShp13.Cells("User.Total").Formula = n3P
                            visShp2.Cells("User.Total").Formula = n3P

                        ElseIf cndShot = 3 Then

                            nFT = CInt(visShp11.Cells("User.1stTotalFT").ResultIU) + CInt(visShp11.Cells("User.2ndTotalFT").ResultIU)

                            visShp14.Cells("User.Total").Formula = nFT
                            visShp3.Cells("User.Total").Formula = nFT

                        End If

                        ' First-half points are 2×2P + 3×3P + FT. With 3, 1 and 2 shots this gives
                        ' 6 + 3 + 2 = 11, written to both half-total shapes. Assigning a number to
                        ' Formula relies on Option Strict Off to convert it to text, making the
                        ' cell a constant.
                        n2Pt = CInt(visShp11.Cells("User.1stTotal2P").ResultIU * 2)
                        n3PtmT = CInt(visShp11.Cells("User.1stTotal3P").ResultIU * 3)
                        nFtT = CInt(visShp11.Cells("User.1stTotalFT").ResultIU)

                        visShp21.Cells("User.Total").Formula = n2Pt + n3PtmT + nFtT
                        visShp5.Cells("User.Total").Formula = n2Pt + n3PtmT + nFtT

                    Case 2

                        If cndShot = 1 Then

                            n2P = CInt(visShp11.Cells("User.1stTotal2P").ResultIU) + CInt(visShp11.Cells("User.2ndTotal2P").ResultIU)

                            visShp12.Cells("User.Total").Formula = n2P
                            visShp1.Cells("User.Total").Formula = n2P

                        ElseIf cndShot = 2 Then

                            n3P = CInt(visShp11.Cells("User.1stTotal3P").ResultIU) + CInt(visShp11.Cells("User.2ndTotal3P").ResultIU)

                            visShp13.Cells("User.Total").Formula = n3P
                            visShp2.Cells("User.Total").Formula = n3P

                        ElseIf cndShot = 3 Then

                            nFT = CInt(visShp11.Cells("User.1stTotalFT").ResultIU) + CInt(visShp11.Cells("User.2ndTotalFT").ResultIU)

                            visShp14.Cells("User.Total").Formula = nFT
                            visShp3.Cells("User.Total").Formula = nFT

                        End If

                        ' Second-half points use the 2nd counters with the same weights. For
                        ' example, 2, 0 and 1 shots give 4 + 0 + 1 = 5.
                        n2Pt = CInt(visShp11.Cells("User.2ndTotal2P").ResultIU * 2)
                        n3PtmT = CInt(visShp11.Cells("User.2ndTotal3P").ResultIU * 3)
                        nFtT = CInt(visShp11.Cells("User.2ndTotalFT").ResultIU)

                        visShp21.Cells("User.Total").Formula = n2Pt + n3PtmT + nFtT
                        visShp5.Cells("User.Total").Formula = n2Pt + n3PtmT + nFtT

                End Select

                ' The game total is recomputed from all six counters, not by adding stored half
                ' totals. Using the examples above, 11 + 5 = 16 goes to both total fields.
                nAllPoints = CInt(visShp11.Cells("User.1stTotal2P").ResultIU * 2) + CInt(visShp11.Cells("User.1stTotal3P").ResultIU * 3) + CInt(visShp11.Cells("User.1stTotalFT").ResultIU) +
                             CInt(visShp11.Cells("User.2ndTotal2P").ResultIU * 2) + CInt(visShp11.Cells("User.2ndTotal3P").ResultIU * 3) + CInt(visShp11.Cells("User.2ndTotalFT").ResultIU)

                visShp15.Cells("User.Total").Formula = nAllPoints
                visShp4.Cells("User.Total").Formula = nAllPoints

                ' Only the first matching row is updated, so the row-stepping increments below are
                ' skipped once a match is found.
                Exit For

            End If

            ' These increments keep the team-sheet IDs aligned with the next row: 4 per row for
            ' half totals and 5 per row for the 2P, 3P, FT and total fields.
            n2P_ID2 += 4
            n2P_ID += 5
            n3P_ID += 5
            nFT_ID += 5
            nPointsID += 5

        Next 'nCnt

    End Sub
End Class
