' Records a player's points for a shot category and period by reusing or dropping a "Points" shape
' on a score sheet: one routine works on page 3's team sheet and the other on page 4's official
' score sheet. Both find the sheet's top-left corner and add the widths and heights of fixed
' component shapes to get a column X and a base Y. They then scan 17 consecutive player-row shapes
' for the row whose User.PlayerNo matches. On that row, a User cell chosen by cndShot and Period
' holds the name of a placed points shape; if the cell is empty, DropPointShape creates one and
' its NameID is written back. The class-level PointsDropped flag is raised before each drop and
' cleared after the scan.
Imports Visio = Microsoft.Office.Interop.Visio

Partial Public NotInheritable Class BasketballAddIn
    Inherits Microsoft.Office.Tools.AddIn

#Region "Visio Shape creation Routines"

    ''' <summary>
    ''' cndShot 1, 2 and 3 select the 2P, 3P and FT cells and columns respectively, and any Period
    ''' other than 1 takes the second-period branch. Page 3 must contain "Team Sheet" and every
    ''' offset shape looked up below, because Shapes.Item raises an error for a missing name.
    ''' </summary>
    Public Sub CreatePointsShapeB(ByVal Points As Integer, ByVal cndShot As Integer, ByVal PlayerNo As Integer, ByVal Period As Integer)

        Dim i As Integer
        Dim X As Double
        Dim Y As Double
        Dim vssTmp As Visio.Shape
        Dim vssNewPointShape As Visio.Shape
        Dim PointShapeExists As Boolean
        Dim PointShapeName As String
        Dim PointShapeID As Integer
        Dim X1 As Double
        Dim Y1 As Double
        Dim vssTeamSheet2PAttempt As Visio.Shape
        Dim vssTeamSheet2P As Visio.Shape
        Dim vssFTAttempt As Visio.Shape
        Dim vssTeamSheetPlayer As Visio.Shape
        Dim vssTeamSheetPointsTrack As Visio.Shape
        Dim vssFTTicker As Visio.Shape
        Dim vssTeamSheet As Visio.Shape

        vssTmp = Nothing
        vssNewPointShape = Nothing
        PointShapeExists = False
        PointShapeName = ""

        ' Each component is addressed as "Sheet.N", where N is a fixed offset plus the value
        ' GetMainShapeID returns for the team sheet. If that value is 100, for example, the points
        ' track is Sheet.593 and the FT ticker is Sheet.117.
        vssTeamSheet = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Team Sheet")
        vssTeamSheetPointsTrack = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 493 + GetMainShapeID(vssTeamSheet))
        vssTeamSheet2P = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 2 + GetMainShapeID(vssTeamSheet))
        vssTeamSheetPlayer = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 479 + GetMainShapeID(vssTeamSheet))
        vssTeamSheet2PAttempt = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 478 + GetMainShapeID(vssTeamSheet))
        vssFTAttempt = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 468 + GetMainShapeID(vssTeamSheet))
        vssFTTicker = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 17 + GetMainShapeID(vssTeamSheet))
        ' This is the ID of the first player-row shape, and row i of the scan is
        ' Sheet.(PointShapeID + i).
        PointShapeID = 385 + GetMainShapeID(vssTeamSheet)

        'work out the next available point shape
        'find the location of the first shape
        X = vssTeamSheet.Cells("PinX").ResultIU - (vssTeamSheet.Cells("Width").ResultIU / 2)
        ' Subtracting half the width and adding half the height treats the pin as the shape's
        ' centre, so X and Y start at the sheet's top-left corner in internal units.
        Y = vssTeamSheet.Cells("PinY").ResultIU + (vssTeamSheet.Cells("Height").ResultIU / 2)

        'calculate the x location on the team sheet
        X = X + vssTeamSheetPlayer.Cells("Width").ResultIU + vssTeamSheet2PAttempt.Cells("Width").ResultIU

        ' Each column is one FT-attempt width wide, with period 1 using columns 0 to 2 and other
        ' periods using columns 4 to 6. If that width is 0.3, then cndShot 2 with Period 2 shifts
        ' X by 5 × 0.3 = 1.5.
        If cndShot = 1 Then
            If Period = 1 Then
                ' The first period's 2P column is the leftmost column, so it needs no shift.
                X = X
            Else
                X = X + (vssFTAttempt.Cells("Width").ResultIU * 4)
            End If
        ElseIf cndShot = 2 Then
            If Period = 1 Then
                X = X + (vssFTAttempt.Cells("Width").ResultIU)
            Else
                X = X + (vssFTAttempt.Cells("Width").ResultIU * 5)
            End If
        ElseIf cndShot = 3 Then
            If Period = 1 Then
                X = X + (vssFTAttempt.Cells("Width").ResultIU * 2)
            Else
                X = X + (vssFTAttempt.Cells("Width").ResultIU * 6)
            End If
        End If

        'calculate the y locaiton of the team sheet
        Y = Y - vssTeamSheetPointsTrack.Cells("Height").ResultIU - vssTeamSheet2P.Cells("Height").ResultIU - vssTeamSheetPlayer.Cells("Height").ResultIU

        ' X1 is the column's horizontal centre, taken from the ticker width, and every dropped
        ' shape is centred on it.
        X1 = X + (vssFTTicker.Cells("Width").ResultIU / 2)

        'work out where the shape can go
        For i = 0 To 16 'now there are only 14 players but allowing for further expansion
            ' All 17 row shapes must exist, since the lookup raises an error otherwise. Each row
            ' sits one ticker height lower than the previous one, so Y1 is that row's vertical
            ' centre. With a ticker height of 0.25 and i = 2, Y1 = Y − 0.5 − 0.125 = Y − 0.625.
            vssTmp = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & PointShapeID + i)
            'now the shape exists already - generate the points on each letter
            Y1 = Y - (vssFTTicker.Cells("Height").ResultIU * i) - (vssFTTicker.Cells("Height").ResultIU / 2)
            ' This is reset on every row so that a result from an earlier row cannot carry over.
            PointShapeExists = False
            ' CInt rounds the cell's numeric result before comparing. Only the first matching row
            ' is handled, and if no row matches, nothing on the page changes.
            If CInt(vssTmp.Cells("User.PlayerNo").ResultIU) = PlayerNo Then
                'there is an existing shape
                If cndShot = 1 Then
                    If Period = 1 Then
                        ' An empty stored name means no points shape has been placed yet for this
                        ' category and period on this row.
                        If FormulaToString(vssTmp.Cells("User.1st2PShapeName").Formula) <> "" Then
                            PointShapeExists = True
                            PointShapeName = FormulaToString(vssTmp.Cells("User.1st2PShapeName").Formula)
                        End If
                    Else
                        If FormulaToString(vssTmp.Cells("User.2nd2PShapeName").Formula) <> "" Then
                            PointShapeExists = True
                            PointShapeName = FormulaToString(vssTmp.Cells("User.2nd2PShapeName").Formula)
                        End If
                    End If
                ElseIf cndShot = 2 Then
                    If Period = 1 Then
                        If FormulaToString(vssTmp.Cells("User.1st3PShapeName").Formula) <> "" Then
                            PointShapeExists = True
                            PointShapeName = FormulaToString(vssTmp.Cells("User.1st3PShapeName").Formula)
                        End If
                    Else
                        If FormulaToString(vssTmp.Cells("User.2nd3PShapeName").Formula) <> "" Then
                            PointShapeExists = True
                            PointShapeName = FormulaToString(vssTmp.Cells("User.2nd3PShapeName").Formula)
                        End If
                    End If
                ElseIf cndShot = 3 Then
                    If Period = 1 Then
                        If FormulaToString(vssTmp.Cells("User.1stFTShapeName").Formula) <> "" Then
                            PointShapeExists = True
                            PointShapeName = FormulaToString(vssTmp.Cells("User.1stFTShapeName").Formula)
                        End If
                    Else
                        If FormulaToString(vssTmp.Cells("User.2ndFTShapeName").Formula) <> "" Then
                            PointShapeExists = True
                            PointShapeName = FormulaToString(vssTmp.Cells("User.2ndFTShapeName").Formula)
                        End If
                    End If
                End If

                ' A missing shape is dropped at the row's cell centre. PointsDropped is set to
                ' True before the drop happens.
                If PointShapeExists = False Then
                    PointsDropped = True
                    vssNewPointShape = DropPointShape(X1, Y1, "Points", 3)
                    'now need to link the new point shape to the player sheet
                    If cndShot = 1 Then
                        If Period = 1 Then
                            ' Storing NameID in the row's cell lets later calls for the same
                            ' player, category and period find the shape and overwrite its points
                            ' instead of dropping another shape.
                            vssTmp.Cells("User.1st2PShapeName").Formula = StringToFormula(vssNewPointShape.NameID)
                        Else
                            vssTmp.Cells("User.2nd2PShapeName").Formula = StringToFormula(vssNewPointShape.NameID)
                        End If
                    ElseIf cndShot = 2 Then
                        If Period = 1 Then
                            vssTmp.Cells("User.1st3PShapeName").Formula = StringToFormula(vssNewPointShape.NameID)
                        Else
                            vssTmp.Cells("User.2nd3PShapeName").Formula = StringToFormula(vssNewPointShape.NameID)
                        End If
                    ElseIf cndShot = 3 Then
                        If Period = 1 Then
                            vssTmp.Cells("User.1stFTShapeName").Formula = StringToFormula(vssNewPointShape.NameID)
                        Else
                            vssTmp.Cells("User.2ndFTShapeName").Formula = StringToFormula(vssNewPointShape.NameID)
                        End If
                    End If
                Else
                    ' The stored name is resolved on page 3, so if that shape has been deleted
                    ' from the page, this lookup raises an error.
                    vssNewPointShape = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item(PointShapeName)
                End If

                'now fill in the Points value in the new team sheet score tracker
                vssNewPointShape.Cells("User.Points").Formula = CStr(Points)

                ' Stopping here keeps the update to one row even if a later row carries the same
                ' player number.
                Exit For
            End If
        Next
        ' The flag is cleared whether or not a row matched. An error raised earlier in the routine
        ' would leave the flag set to True.
        PointsDropped = False

    End Sub

    ''' <summary>
    ''' Follows the same scan-and-link steps as CreatePointsShapeB, but on page 4. Here the
    ''' component shapes have fixed IDs, the column width comes from the points shape, and small
    ''' extra gaps are added to X and Y.
    ''' </summary>
    Public Sub CreateOfficialPointsShapeB(ByVal Points As Integer, ByVal cndShot As Integer, ByVal PlayerNo As Integer, ByVal Period As Integer)

        Dim i As Integer
        Dim X As Double
        Dim Y As Double
        Dim vssTmp As Visio.Shape
        Dim vssNewPointShape As Visio.Shape
        Dim PointShapeExists As Boolean
        Dim PointShapeName As String
        Dim X1 As Double
        Dim Y1 As Double

        Dim vssOfficialScoreSheetPlayerNumber0 As Visio.Shape
        Dim vssOfficialScoreSheet2PAttempt As Visio.Shape
        Dim vssOfficialScoreSheet2P As Visio.Shape
        Dim vssOfficialScoreSheet As Visio.Shape
        Dim vssOfficialScoreSheetFTAttempt As Visio.Shape
        Dim vssOfficialScoreSheetPoints As Visio.Shape
        Dim vssOfficialScoreSheetFT As Visio.Shape

        vssTmp = Nothing
        vssNewPointShape = Nothing
        PointShapeExists = False
        PointShapeName = ""

        ' These fixed "Sheet.N" IDs are tied to page 4's layout, and each lookup raises an error
        ' if its shape is absent.
        vssOfficialScoreSheet = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Official Score Sheet")
        vssOfficialScoreSheet2P = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 2)
        vssOfficialScoreSheetPlayerNumber0 = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 34)
        vssOfficialScoreSheet2PAttempt = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 33)
        vssOfficialScoreSheetFTAttempt = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 22)
        vssOfficialScoreSheetPoints = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 212)
        vssOfficialScoreSheetFT = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 486)

        'work out the next available point shape
        'find the location of the first shape
        X = vssOfficialScoreSheet.Cells("PinX").ResultIU - (vssOfficialScoreSheet.Cells("Width").ResultIU / 2)
        ' As on the team sheet, X and Y start at the sheet's top-left corner, on the assumption
        ' that the pin is at the centre.
        Y = vssOfficialScoreSheet.Cells("PinY").ResultIU + (vssOfficialScoreSheet.Cells("Height").ResultIU / 2)

        'calculate the x location on the official sheet
        X = X + vssOfficialScoreSheetPlayerNumber0.Cells("Width").ResultIU + vssOfficialScoreSheet2PAttempt.Cells("Width").ResultIU

        ' Columns follow the same 0–2 and 4–6 pattern, plus a gap of 0.02 for period 1 and 0.04
        ' otherwise. If the points width is 0.3, then cndShot 3 with Period 2 gives 6 × 0.3 + 0.04
        ' = 1.84.
        If cndShot = 1 Then
            If Period = 1 Then
                X = X + 0.02
            Else
                X = X + (vssOfficialScoreSheetPoints.Cells("Width").ResultIU * 4) + 0.04
            End If
        ElseIf cndShot = 2 Then
            If Period = 1 Then
                X = X + (vssOfficialScoreSheetPoints.Cells("Width").ResultIU) + 0.02
            Else
                X = X + (vssOfficialScoreSheetPoints.Cells("Width").ResultIU * 5) + 0.04
            End If
        ElseIf cndShot = 3 Then
            If Period = 1 Then
                X = X + (vssOfficialScoreSheetPoints.Cells("Width").ResultIU * 2) + 0.02
            Else
                X = X + (vssOfficialScoreSheetPoints.Cells("Width").ResultIU * 6) + 0.04
            End If
        End If

        'calculate the y locaiton of the official sheet
        Y = Y - vssOfficialScoreSheet2P.Cells("Height").ResultIU - (vssOfficialScoreSheetPlayerNumber0.Cells("Height").ResultIU * 2) - (vssOfficialScoreSheetPoints.Cells("Height").ResultIU * 20) - vssOfficialScoreSheetFT.Cells("Height").ResultIU

        ' Y has already been moved below the 2P header, two player-number heights, twenty
        ' points-row heights and the FT shape. X1 then centres the column using the points shape's
        ' width.
        X1 = X + (vssOfficialScoreSheetPoints.Cells("Width").ResultIU / 2)

        'work out where the shape can go
        For i = 0 To 16 'now there are only 14 players but allowing for further expansion
            ' The player rows are the fixed shapes Sheet.653 to Sheet.669, each one points-row
            ' height below the previous one.
            vssTmp = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 653 + i)
            'now the shape exists already - generate the points on each letter
            Y1 = Y - (vssOfficialScoreSheetPoints.Cells("Height").ResultIU * i) - (vssOfficialScoreSheetPoints.Cells("Height").ResultIU / 2)
            ' This is reset on every row, just as in the team-sheet routine.
            PointShapeExists = False
            ' Only the first row whose rounded User.PlayerNo equals PlayerNo is updated.
            If CInt(vssTmp.Cells("User.PlayerNo").ResultIU) = PlayerNo Then
                'there is an existing shape
                If cndShot = 1 Then
                    If Period = 1 Then
                        ' An empty stored name means this row has no points shape yet for the
                        ' chosen category and period.
                        If FormulaToString(vssTmp.Cells("User.1st2PShapeName").Formula) <> "" Then
                            PointShapeExists = True
                            PointShapeName = FormulaToString(vssTmp.Cells("User.1st2PShapeName").Formula)
                        End If
                    Else
                        If FormulaToString(vssTmp.Cells("User.2nd2PShapeName").Formula) <> "" Then
                            PointShapeExists = True
                            PointShapeName = FormulaToString(vssTmp.Cells("User.2nd2PShapeName").Formula)
                        End If
                    End If
                ElseIf cndShot = 2 Then
                    If Period = 1 Then
                        If FormulaToString(vssTmp.Cells("User.1st3PShapeName").Formula) <> "" Then
                            PointShapeExists = True
                            PointShapeName = FormulaToString(vssTmp.Cells("User.1st3PShapeName").Formula)
                        End If
                    Else
                        If FormulaToString(vssTmp.Cells("User.2nd3PShapeName").Formula) <> "" Then
                            PointShapeExists = True
                            PointShapeName = FormulaToString(vssTmp.Cells("User.2nd3PShapeName").Formula)
                        End If
                    End If
                ElseIf cndShot = 3 Then
                    If Period = 1 Then
                        If FormulaToString(vssTmp.Cells("User.1stFTShapeName").Formula) <> "" Then
                            PointShapeExists = True
                            PointShapeName = FormulaToString(vssTmp.Cells("User.1stFTShapeName").Formula)
                        End If
                    Else
                        If FormulaToString(vssTmp.Cells("User.2ndFTShapeName").Formula) <> "" Then
                            PointShapeExists = True
                            PointShapeName = FormulaToString(vssTmp.Cells("User.2ndFTShapeName").Formula)
                        End If
                    End If
                End If

                If PointShapeExists = False Then
                    PointsDropped = True
                    ' The new shape sits 0.02 below the row's centre, and its NameID is then
                    ' stored in the matching cell for later reuse.
                    vssNewPointShape = DropPointShape(X1, Y1 - 0.02, "Points", 4)
                    'now need to link the new point shape to the player sheet
                    If cndShot = 1 Then
                        If Period = 1 Then
                            ' Writing the name back is what lets later calls reuse this shape
                            ' instead of dropping a duplicate.
                            vssTmp.Cells("User.1st2PShapeName").Formula = StringToFormula(vssNewPointShape.NameID)
                        Else
                            vssTmp.Cells("User.2nd2PShapeName").Formula = StringToFormula(vssNewPointShape.NameID)
                        End If
                    ElseIf cndShot = 2 Then
                        If Period = 1 Then
                            vssTmp.Cells("User.1st3PShapeName").Formula = StringToFormula(vssNewPointShape.NameID)
                        Else
                            vssTmp.Cells("User.2nd3PShapeName").Formula = StringToFormula(vssNewPointShape.NameID)
                        End If
                    ElseIf cndShot = 3 Then
                        If Period = 1 Then
                            vssTmp.Cells("User.1stFTShapeName").Formula = StringToFormula(vssNewPointShape.NameID)
                        Else
                            vssTmp.Cells("User.2ndFTShapeName").Formula = StringToFormula(vssNewPointShape.NameID)
                        End If
                    End If
                Else
                    ' The stored name is resolved on page 4, which raises an error if that shape
                    ' no longer exists.
                    vssNewPointShape = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item(PointShapeName)
                End If

                'now fill in the Points value in the new Official Sheet Score Sheet #
                vssNewPointShape.Cells("User.Points").Formula = CStr(Points)

                ' Exiting the loop after the first match leaves later rows untouched.
                Exit For
            End If
        Next
        ' The flag is cleared on every normal exit, including when no row matched.
        PointsDropped = False

    End Sub

#End Region

End Class
