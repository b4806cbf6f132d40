' Places or updates one points shape per player, shot type and half on two Visio score pages, with
' one routine for each page. Each routine finds the page's frame shape by name and its table
' shapes by "Sheet.N" names. It builds a drop point from the frame's top-left corner, the widths
' and heights of the tables, and a column picked by shot type and half. It then scans 17
' player-row shapes for the row whose User.PlayerNo matches. It reuses the points shape whose name
' that row already stores for the slot, or drops a new shape and records its NameID in the row,
' and then writes the points value into the shape's User.Points cell. The class-level
' PointsDropped flag is set while a new shape is dropped and cleared when the routine finishes
' normally.
Imports Visio = Microsoft.Office.Interop.Visio

Partial Public NotInheritable Class BasketballAddIn
    Inherits Microsoft.Office.Tools.AddIn

#Region " Create Points Shape for Team Sheet in order to record the Coach's Notes Activities "


    ''' <summary>
    ''' Team Sheet version. Every table shape is named as the ID from Common.GetMainShapeID plus a
    ''' fixed offset: a returned ID of 100 gives "Sheet.102" for shp_Main and "Sheet.485" for the
    ''' first player row. Points replaces the value already stored for the slot instead of adding to
    ''' it.
    ''' </summary>
    Public Sub CreatePointsShapeA(ByVal Points As Integer, ByVal cndShot As Integer, ByVal PlayerNo As Integer, ByVal Period As Integer)

        ' Basic Variables
        Dim visioDocument As Visio.Document
        ' Works on whichever document is active, so the target document must be the active one
        ' when this runs; Pages(2) is the second page, because the Visio collection is 1-based.
        visioDocument = CType(visioApplication.ActiveDocument, Visio.Document)

        Dim visioPage As Visio.Page
        visioPage = CType(visioDocument.Pages(2), Visio.Page)

        Dim shp_Coord As Visio.Shape
        ' "Team Sheet" is the anchor: its position and size give the origin for all placement
        ' below, and its ID is the base for every other shape name.
        shp_Coord = CType(visioPage.Shapes.Item("Team Sheet"), Visio.Shape)


        Dim shp_ShtSht As Visio.Shape
        ' The heights of this shape, shp_Main and shp_RnRndTbl are stacked above the player rows
        ' and are all subtracted from the top edge further down.
        shp_ShtSht = CType(visioPage.Shapes.Item("Sheet." & (493 + Common.GetMainShapeID(shp_Coord))), Visio.Shape)

        Dim shp_Main As Visio.Shape
        shp_Main = CType(visioPage.Shapes.Item("Sheet." & (2 + Common.GetMainShapeID(shp_Coord))), Visio.Shape)

        Dim shp_RnRndTbl As Visio.Shape
        shp_RnRndTbl = CType(visioPage.Shapes.Item("Sheet." & (479 + Common.GetMainShapeID(shp_Coord))), Visio.Shape)

        Dim shp_RnRndTtl As Visio.Shape
        shp_RnRndTtl = CType(visioPage.Shapes.Item("Sheet." & (478 + Common.GetMainShapeID(shp_Coord))), Visio.Shape)

        Dim shp_RnRndBBHBox As Visio.Shape
        shp_RnRndBBHBox = CType(visioPage.Shapes.Item("Sheet." & (468 + Common.GetMainShapeID(shp_Coord))), Visio.Shape)

        Dim shp_RnRndBBD As Visio.Shape
        shp_RnRndBBD = CType(visioPage.Shapes.Item("Sheet." & (17 + Common.GetMainShapeID(shp_Coord))), Visio.Shape)

        Dim shp_PlayerRow As Visio.Shape = Nothing
        Dim shp_NewPnts As Visio.Shape = Nothing
        Dim PntsDropped As Boolean = False
        Dim PointsShapeName As String = ""
        ' m is the ID of the first of 17 consecutive player-row shapes (385 past the base ID); the
        ' rows are read as m through m+16.
        Dim m As Integer

        '------ 1 ----- 
        ' Update Running and Round Tables with Points values based on the Coach

        m = 385 + Common.GetMainShapeID(shp_Coord)
        ' This treats PinX and PinY as the frame's centre, so subtracting half the width and
        ' adding half the height gives its top-left corner in internal units.
        Dim xCoordSource As Double = shp_Coord.Cells("PinX").ResultIU - (shp_Coord.Cells("Width").ResultIU / 2)
        Dim yCoordSource As Double = shp_Coord.Cells("PinY").ResultIU + (shp_Coord.Cells("Height").ResultIU / 2)

        ' Calculate Standard Offset
        xCoordSource = xCoordSource + shp_RnRndTbl.Cells("Width").ResultIU + shp_RnRndTtl.Cells("Width").ResultIU

        ' Calculate Dynamic Offset
        If cndShot = 1 Then
            ' Columns sit one header-box width apart: 2P, 3P and FT at 0, 1 and 2 widths for
            ' Period 1, and at 4, 5 and 6 widths for any other Period. With a 0.25 box width, FT
            ' in the second half moves x by 6 × 0.25 = 1.5. A cndShot other than 1, 2 or 3 adds no
            ' offset.
            If Period = 1 Then      ' 1st Half
                xCoordSource = xCoordSource
            Else      ' 2nd Half
                xCoordSource = xCoordSource + (shp_RnRndBBHBox.Cells("Width").ResultIU * 4)
            End If
        ElseIf cndShot = 2 Then
            If Period = 1 Then      ' 1st Half
                xCoordSource = xCoordSource + shp_RnRndBBHBox.Cells("Width").ResultIU
            Else      ' 2nd Half
                xCoordSource = xCoordSource + (shp_RnRndBBHBox.Cells("Width").ResultIU * 5)
            End If
        ElseIf cndShot = 3 Then
            If Period = 1 Then      ' 1st Half
                xCoordSource = xCoordSource + (shp_RnRndBBHBox.Cells("Width").ResultIU * 2)
            Else      ' 2nd Half
                xCoordSource = xCoordSource + (shp_RnRndBBHBox.Cells("Width").ResultIU * 6)
            End If
        End If
        ' Moves y down past the stacked heading shapes so that it lands on the top edge of the
        ' first player row.
        yCoordSource = yCoordSource - shp_ShtSht.Cells("Height").ResultIU - shp_Main.Cells("Height").ResultIU - shp_RnRndTbl.Cells("Height").ResultIU

        ' Half a data-cell width centres the drop point horizontally in the chosen column; x stays
        ' the same for every row.
        Dim PinX As Double = xCoordSource + (shp_RnRndBBD.Cells("Width").ResultIU / 2)
        Dim PinY As Double

        Dim I As Integer
        ' Fixed at 17 rows; if no row holds PlayerNo, the loop ends without changing the page.
        For I = 0 To 16    ' 17 Players 
            shp_PlayerRow = CType(visioPage.Shapes.Item("Sheet." & (m + I)), Visio.Shape)
            ' Centre of row I: with a cell height of 0.2, row 3 sits at y − 0.6 − 0.1 = y − 0.7.
            ' The value is computed for every row but used only for the matching one.
            PinY = yCoordSource - (shp_RnRndBBD.Cells("Height").ResultIU * (I)) - (shp_RnRndBBD.Cells("Height").ResultIU / 2)
            ' Reset for each row so that only the matched row's own name cell decides whether a
            ' shape is reused.
            PntsDropped = False
            ' CInt rounds the cell's numeric result before the comparison; Exit For makes the
            ' first matching row win, so a later row with the same number is never updated.
            If CInt(shp_PlayerRow.Cells("User.PlayerNo").ResultIU) = PlayerNo Then
                ' Reads the User cell that holds the points shape name for this shot type and
                ' half; an empty string means no shape has been registered for that slot yet.
                If cndShot = 1 Then             ' 2P ShapeName
                    If Period = 1 Then
                        If FormulaToString(shp_PlayerRow.Cells("User.1st2PShapeName").Formula) <> "" Then
                            PntsDropped = True
                            PointsShapeName = FormulaToString(shp_PlayerRow.Cells("User.1st2PShapeName").Formula)   ' Gets ShapeName of Points Table
                        End If
                    Else
                        If FormulaToString(shp_PlayerRow.Cells("User.2nd2PShapeName").Formula) <> "" Then
                            PntsDropped = True
                            PointsShapeName = FormulaToString(shp_PlayerRow.Cells("User.2nd2PShapeName").Formula)   ' Gets ShapeName of Points Table
                        End If
                    End If
                ElseIf cndShot = 2 Then         ' 3P ShapeName
                    If Period = 1 Then
                        If FormulaToString(shp_PlayerRow.Cells("User.1st3PShapeName").Formula) <> "" Then
                            PntsDropped = True
                            PointsShapeName = FormulaToString(shp_PlayerRow.Cells("User.1st3PShapeName").Formula)  ' Gets ShapeName of Points Table
                        End If
                    Else
                        If FormulaToString(shp_PlayerRow.Cells("User.2nd3PShapeName").Formula) <> "" Then
                            PntsDropped = True
                            PointsShapeName = FormulaToString(shp_PlayerRow.Cells("User.2nd3PShapeName").Formula)   ' Gets ShapeName of Points Table
                        End If
                    End If
                ElseIf cndShot = 3 Then         ' FT ShapeName
                    If Period = 1 Then
                        If FormulaToString(shp_PlayerRow.Cells("User.1stFTShapeName").Formula) <> "" Then
                            PntsDropped = True
                            PointsShapeName = FormulaToString(shp_PlayerRow.Cells("User.1stFTShapeName").Formula)   ' Gets ShapeName of Points Table
                        End If
                    Else
                        If FormulaToString(shp_PlayerRow.Cells("User.2ndFTShapeName").Formula) <> "" Then
                            PntsDropped = True
                            PointsShapeName = FormulaToString(shp_PlayerRow.Cells("User.2ndFTShapeName").Formula)   ' Gets ShapeName of Points Table
                        End If
                    End If
                End If
                ' With no stored name, a new shape is dropped at the row and column centre and its
                ' NameID is written back, so the next call for the same player, shot type and half
                ' reuses it instead of dropping another.
                If PntsDropped = False Then      ' Points is Dropped
                    ' PointsDropped is a class field, raised before DropPointShape and the name
                    ' registration and cleared at the end of the method.
                    PointsDropped = True
                    ' The final argument 2 matches the page index opened above.
                    shp_NewPnts = DropPointShape(PinX, PinY, "Points", 2)
                    If cndShot = 1 Then             ' 2P ShapeName
                        If Period = 1 Then
                            ' StringToFormula stores the name as a formula, and the
                            ' FormulaToString calls above turn it back into the plain name that
                            ' Shapes.Item looks up.
                            shp_PlayerRow.Cells("User.1st2PShapeName").Formula = StringToFormula(shp_NewPnts.NameID)    ' Point Shape Registration for Coach Notes
                        Else
                            shp_PlayerRow.Cells("User.2nd2PShapeName").Formula = StringToFormula(shp_NewPnts.NameID)    ' Point Shape Registration for Coach Notes
                        End If
                    ElseIf cndShot = 2 Then         ' 3P ShapeName
                        If Period = 1 Then
                            shp_PlayerRow.Cells("User.1st3PShapeName").Formula = StringToFormula(shp_NewPnts.NameID)    ' Point Shape Registration for Coach Notes
                        Else
                            shp_PlayerRow.Cells("User.2nd3PShapeName").Formula = StringToFormula(shp_NewPnts.NameID)    ' Point Shape Registration for Coach Notes
                        End If
                    ElseIf cndShot = 3 Then         ' FT ShapeName
                        If Period = 1 Then
                            shp_PlayerRow.Cells("User.1stFTShapeName").Formula = StringToFormula(shp_NewPnts.NameID)    ' Point Shape Registration for Coach Notes
                        Else
                            shp_PlayerRow.Cells("User.2ndFTShapeName").Formula = StringToFormula(shp_NewPnts.NameID)    ' Point Shape Registration for Coach Notes
                        End If
                    End If
                Else    ' Points is not Dropped
                    ' The existing shape is fetched from this page by the NameID stored in the
                    ' row.
                    shp_NewPnts = CType(visioPage.Shapes.Item(PointsShapeName), Visio.Shape)
                End If
                ' The cell is overwritten with Points; earlier values for the slot are not kept.
                shp_NewPnts.Cells("User.Points").Formula = CStr(Points)      ' Drop (POINTS) Number into Points Shape    
                ' Stops at the first matching row.
                Exit For
            End If
        Next

        ' End of creating Points Shape for Selection Shapes

        PointsDropped = False
    End Sub

#End Region

#Region " Create Points Shape for Official Sheet in order to record the Coach's Notes Activities "

    ''' <summary>
    ''' Same flow for the Official Score Sheet on page 4, but with fixed shape IDs instead of
    ''' offsets from a main-shape ID, so those exact "Sheet.N" names must exist on that page.
    ''' </summary>
    Public Sub CreateOfficialPointsShapeA(ByVal Points As Integer, ByVal cndShot As Integer, ByVal PlayerNo As Integer, ByVal Period As Integer)

        ' Basic Variables
        Dim visioDocument As Visio.Document
        visioDocument = CType(visioApplication.ActiveDocument, Visio.Document)

        Dim visioPage As Visio.Page
        ' Pages(4) is the fourth page of the active document.
        visioPage = CType(visioDocument.Pages(4), Visio.Page)

        Dim shp_Coord As Visio.Shape
        shp_Coord = CType(visioPage.Shapes.Item("Official Score Sheet"), Visio.Shape)

        Dim shp_Main As Visio.Shape
        ' Only shp_Main and shp_RnRndTbl are stacked above the player rows here; unlike the team
        ' sheet, there is no sheet-title height to subtract.
        shp_Main = CType(visioPage.Shapes.Item("Sheet." & (2)), Visio.Shape)

        Dim shp_RnRndTbl As Visio.Shape
        shp_RnRndTbl = CType(visioPage.Shapes.Item("Sheet." & (34)), Visio.Shape)

        Dim shp_RnRndTtl As Visio.Shape
        shp_RnRndTtl = CType(visioPage.Shapes.Item("Sheet." & (33)), Visio.Shape)

        Dim shp_RnRndBBHBox As Visio.Shape
        shp_RnRndBBHBox = CType(visioPage.Shapes.Item("Sheet." & (22)), Visio.Shape)

        Dim shp_RnRndBBD As Visio.Shape
        shp_RnRndBBD = CType(visioPage.Shapes.Item("Sheet." & (212)), Visio.Shape)

        Dim shp_PlayerRow As Visio.Shape = Nothing
        Dim shp_NewPnts As Visio.Shape = Nothing
        Dim PntsDropped As Boolean = False
        Dim PointsShapeName As String = ""

        '------ 1 ----- 
        ' Update Running and Round Tables with Points values based on the Coach

        Dim xCoordSource As Double = shp_Coord.Cells("PinX").ResultIU - (shp_Coord.Cells("Width").ResultIU / 2)
        Dim yCoordSource As Double = shp_Coord.Cells("PinY").ResultIU + (shp_Coord.Cells("Height").ResultIU / 2)

        ' Calculate Standard Offset
        xCoordSource = xCoordSource + shp_RnRndTbl.Cells("Width").ResultIU + shp_RnRndTtl.Cells("Width").ResultIU

        ' Calculate Dynamic Offset
        If cndShot = 1 Then
            ' Columns step by the data-cell width rather than the header-box width, plus a fixed
            ' 0.02 in the first half and 0.04 in the second. A 0.3 cell width with cndShot 2 and
            ' Period 2 shifts x by 5 × 0.3 + 0.04 = 1.54 before the half-width centring below.
            If Period = 1 Then      ' 1st Half
                xCoordSource = xCoordSource + 0.02
            Else      ' 2nd Half
                xCoordSource = xCoordSource + (shp_RnRndBBD.Cells("Width").ResultIU * 4) + 0.04
            End If
        ElseIf cndShot = 2 Then
            If Period = 1 Then      ' 1st Half
                xCoordSource = xCoordSource + shp_RnRndBBD.Cells("Width").ResultIU + 0.02
            Else      ' 2nd Half
                xCoordSource = xCoordSource + (shp_RnRndBBD.Cells("Width").ResultIU * 5) + 0.04
            End If
        ElseIf cndShot = 3 Then
            If Period = 1 Then      ' 1st Half
                xCoordSource = xCoordSource + (shp_RnRndBBD.Cells("Width").ResultIU * 2) + 0.02
            Else      ' 2nd Half
                xCoordSource = xCoordSource + (shp_RnRndBBD.Cells("Width").ResultIU * 6) + 0.04
            End If
        End If
        ' Ends at the top edge of the first player row.
        yCoordSource = yCoordSource - shp_Main.Cells("Height").ResultIU - shp_RnRndTbl.Cells("Height").ResultIU

        ' Centres the drop point horizontally in the chosen column.
        Dim PinX As Double = xCoordSource + (shp_RnRndBBD.Cells("Width").ResultIU / 2)
        Dim PinY As Double

        Dim I As Integer
        For I = 0 To 16    ' 17 Players 
            ' The player rows are the fixed shapes Sheet.104 to Sheet.120.
            shp_PlayerRow = CType(visioPage.Shapes.Item("Sheet." & (104 + I)), Visio.Shape)
            ' Same row-centre formula as the team sheet, using this page's data-cell height.
            PinY = yCoordSource - (shp_RnRndBBD.Cells("Height").ResultIU * (I)) - (shp_RnRndBBD.Cells("Height").ResultIU / 2)
            PntsDropped = False
            ' As on the team sheet, only the first row whose rounded User.PlayerNo matches is
            ' handled.
            If CInt(shp_PlayerRow.Cells("User.PlayerNo").ResultIU) = PlayerNo Then
                If cndShot = 1 Then             ' 2P ShapeName
                    If Period = 1 Then
                        If FormulaToString(shp_PlayerRow.Cells("User.1st2PShapeName").Formula) <> "" Then
                            PntsDropped = True
                            PointsShapeName = FormulaToString(shp_PlayerRow.Cells("User.1st2PShapeName").Formula)   ' Gets ShapeName of Points Table
                        End If
                    Else
                        If FormulaToString(shp_PlayerRow.Cells("User.2nd2PShapeName").Formula) <> "" Then
                            PntsDropped = True
                            PointsShapeName = FormulaToString(shp_PlayerRow.Cells("User.2nd2PShapeName").Formula)   ' Gets ShapeName of Points Table
                        End If
                    End If
                ElseIf cndShot = 2 Then         ' 3P ShapeName
                    If Period = 1 Then
                        If FormulaToString(shp_PlayerRow.Cells("User.1st3PShapeName").Formula) <> "" Then
                            PntsDropped = True
                            PointsShapeName = FormulaToString(shp_PlayerRow.Cells("User.1st3PShapeName").Formula)  ' Gets ShapeName of Points Table
                        End If
                    Else
                        If FormulaToString(shp_PlayerRow.Cells("User.2nd3PShapeName").Formula) <> "" Then
                            PntsDropped = True
                            PointsShapeName = FormulaToString(shp_PlayerRow.Cells("User.2nd3PShapeName").Formula)   ' Gets ShapeName of Points Table
                        End If
                    End If
                ElseIf cndShot = 3 Then         ' FT ShapeName
                    If Period = 1 Then
                        If FormulaToString(shp_PlayerRow.Cells("User.1stFTShapeName").Formula) <> "" Then
                            PntsDropped = True
                            PointsShapeName = FormulaToString(shp_PlayerRow.Cells("User.1stFTShapeName").Formula)   ' Gets ShapeName of Points Table
                        End If
                    Else
                        If FormulaToString(shp_PlayerRow.Cells("User.2ndFTShapeName").Formula) <> "" Then
                            PntsDropped = True
                            PointsShapeName = FormulaToString(shp_PlayerRow.Cells("User.2ndFTShapeName").Formula)   ' Gets ShapeName of Points Table
                        End If
                    End If
                End If
                ' A new shape is dropped only when the slot's name cell is empty; otherwise the
                ' registered shape is reused.
                If PntsDropped = False Then      ' Points is Dropped
                    PointsDropped = True
                    ' Dropped 0.005 below the row centre, and 4 matches the page index opened
                    ' above.
                    shp_NewPnts = DropPointShape(PinX, PinY - 0.005, "Points", 4)
                    If cndShot = 1 Then             ' 2P ShapeName
                        If Period = 1 Then
                            ' The new shape's NameID is recorded in the slot picked by shot type
                            ' and half, so later calls find it.
                            shp_PlayerRow.Cells("User.1st2PShapeName").Formula = StringToFormula(shp_NewPnts.NameID)    ' Point Shape Registration for Coach Notes
                        Else
                            shp_PlayerRow.Cells("User.2nd2PShapeName").Formula = StringToFormula(shp_NewPnts.NameID)    ' Point Shape Registration for Coach Notes
                        End If
                    ElseIf cndShot = 2 Then         ' 3P ShapeName
                        If Period = 1 Then
                            shp_PlayerRow.Cells("User.1st3PShapeName").Formula = StringToFormula(shp_NewPnts.NameID)    ' Point Shape Registration for Coach Notes
                        Else
                            shp_PlayerRow.Cells("User.2nd3PShapeName").Formula = StringToFormula(shp_NewPnts.NameID)    ' Point Shape Registration for Coach Notes
                        End If
                    ElseIf cndShot = 3 Then         ' FT ShapeName
                        If Period = 1 Then
                            shp_PlayerRow.Cells("User.1stFTShapeName").Formula = StringToFormula(shp_NewPnts.NameID)    ' Point Shape Registration for Coach Notes
                        Else
                            shp_PlayerRow.Cells("User.2ndFTShapeName").Formula = StringToFormula(shp_NewPnts.NameID)    ' Point Shape Registration for Coach Notes
                        End If
                    End If
                Else    ' Points is not Dropped
                    ' Looks up the previously registered shape on page 4 by its stored name.
                    shp_NewPnts = CType(visioPage.Shapes.Item(PointsShapeName), Visio.Shape)
                End If
                ' Replaces the shape's points value rather than adding to it.
                shp_NewPnts.Cells("User.Points").Formula = CStr(Points)      ' Drop (POINTS) Number into Points Shape    
                ' Stops after the first matching row, so no other row is touched.
                Exit For
            End If
        Next

        ' End of creating Points Shape for Selection Shapes

        PointsDropped = False
    End Sub

#End Region


End Class
