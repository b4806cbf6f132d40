' Places foul marker shapes on the team sheets and on the official score sheet of the active Visio
' document. Each team-sheet routine (side A on page 2, side B on page 3) finds its layout shapes
' by adding fixed offsets to the team sheet's main shape ID, works out a grid cell from those
' shapes' edges and sizes, drops a Foul shape there, and then calls the matching official routine,
' which puts the same foul on page 4. For player fouls, Foulctr picks the column and the roster
' row whose User.PlayerNo matches picks the row. The player-foul routines set Common.FoulDropped
' to True before any placement, even if no player matches.
Imports Microsoft.Office.Tools.Ribbon
Imports Microsoft.VisualStudio.Tools.Applications.Runtime
Imports Visio = Microsoft.Office.Interop.Visio

Partial Public NotInheritable Class BasketballAddIn
    Inherits Microsoft.Office.Tools.AddIn

    ''' <summary>
    ''' Puts a player foul on the page 2 team sheet, then mirrors it on the official sheet. Foulctr
    ''' is a zero-based column index: 0 puts the mark in the first foul column.
    ''' </summary>
    Public Sub CreatePlayerFoulA(ByVal PlayerNo As Integer, ByVal FoulDescription As String, ByVal Foulctr As Integer)

        Dim counter As Integer

        Dim PosX As Double
        Dim PosY As Double

        Dim StatShape As Visio.Shape
        Dim TeamSheetShape As Visio.Shape = Common.visioApplication.ActiveDocument.Pages(2).Shapes("Team Sheet")
        Dim RosterShape As Visio.Shape = Nothing
        Dim foulshape As Visio.Shape = Nothing
        Dim ShapeID As Double
        Dim RosterShape2 As Visio.Shape
        Dim TeamNameShape As Visio.Shape
        Dim FoulShape2 As Visio.Shape
        Dim FoulStartID As Integer

        ' Every layout shape is found by a fixed offset from the team sheet's main shape ID, so
        ' these offsets rely on the sheet's internal shape numbering staying unchanged.
        ' FoulStartID is the first of 17 consecutive roster-row shapes.
        FoulStartID = 385 + Common.GetMainShapeID(TeamSheetShape)
        TeamNameShape = Common.visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & CStr(493 + Common.GetMainShapeID(TeamSheetShape)))
        RosterShape2 = Common.visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & CStr(2 + Common.GetMainShapeID(TeamSheetShape)))
        StatShape = Common.visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & CStr(479 + Common.GetMainShapeID(TeamSheetShape)))
        FoulShape2 = Common.visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & CStr(317 + Common.GetMainShapeID(TeamSheetShape)))

        Common.FoulDropped = True

        ' Despite its name, ShapeID holds an X coordinate in internal units. It starts at the
        ' sheet's left edge, and PosY starts at its top edge.
        ShapeID = TeamSheetShape.Cells("PinX").ResultIU - TeamSheetShape.Cells("Width").ResultIU / 2
        PosY = TeamSheetShape.Cells("PinY").ResultIU + TeamSheetShape.Cells("Height").ResultIU / 2
        ShapeID += StatShape.Cells("Width").ResultIU
        ' PosY moves down past the header rows, so it ends at the top of the first foul row.
        PosY = PosY - TeamNameShape.Cells("Height").ResultIU - RosterShape2.Cells("Height").ResultIU - StatShape.Cells("Height").ResultIU

        ' The mark is centred in column Foulctr. For example, with a stat width of 1.0 and a foul
        ' width of 0.25, Foulctr = 2 gives left edge + 1.0 + 0.125 + 0.5 = left edge + 1.625.
        PosX = ShapeID + (FoulShape2.Cells("Width").ResultIU / 2) + (FoulShape2.Cells("Width").ResultIU * Foulctr)
        PosY = PosY - (FoulShape2.Cells("Height").ResultIU / 2)

        ' Scans rows 0 through 16 (17 rows). Only the first row whose player number matches gets a
        ' mark. If no row matches, nothing is dropped on this page, but the official routine below
        ' still runs.
        For counter = 0 To 16
            RosterShape = Common.visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & FoulStartID + counter)
            ' CInt rounds the cell's numeric result to the nearest integer, so a fractional stored
            ' value is compared after rounding.
            If CInt(RosterShape.Cells("User.PlayerNo").ResultIU) = PlayerNo Then
                ' Moves down one foul-cell height per row. For example, with a height of 0.2, row
                ' 3 lands 0.6 below the centre of row 0.
                PosY = PosY - (FoulShape2.Cells("Height").ResultIU * counter)
                foulshape = DropFoulShape(PosX, PosY, "Foul", 2)
                foulshape.Cells("User.FoulType").Formula = StringToFormula(FoulDescription)
                Exit For
            End If
        Next

        ' Runs after the page 2 placement and gets the same arguments, so both sheets record the
        ' foul at the same column index.
        CreateOfficialPlayerFoulA(PlayerNo, FoulDescription, Foulctr)

    End Sub

    ''' <summary>
    ''' Official-sheet version for side A on page 4. It uses fixed shape IDs rather than offsets
    ''' from a main shape ID, and it has no stat column. So X is offset by RosterShape2's width, and
    ''' Y skips only the team name and roster header heights.
    ''' </summary>
    Public Sub CreateOfficialPlayerFoulA(ByVal PlayerNo As Integer, ByVal FoulDescription As String, ByVal Foulctr As Integer)

        Dim counter As Integer

        Dim PosX As Double
        Dim PosY As Double

        Dim TeamSheetShape As Visio.Shape = Common.visioApplication.ActiveDocument.Pages(4).Shapes("Official Score Sheet")
        Dim RosterShape As Visio.Shape = Nothing
        Dim foulshape As Visio.Shape = Nothing
        Dim ShapeID As Double
        Dim RosterShape2 As Visio.Shape
        Dim TeamNameShape As Visio.Shape
        Dim FoulShape2 As Visio.Shape
        Dim FoulStartID As Integer

        ' Side A's 17 roster rows on the official sheet start at shape 104, and shape 122 supplies
        ' the foul cell size.
        FoulStartID = 104
        TeamNameShape = Common.visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(2))
        RosterShape2 = Common.visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(34))
        FoulShape2 = Common.visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(122))

        Common.FoulDropped = True

        ShapeID = TeamSheetShape.Cells("PinX").ResultIU - TeamSheetShape.Cells("Width").ResultIU / 2
        PosY = TeamSheetShape.Cells("PinY").ResultIU + TeamSheetShape.Cells("Height").ResultIU / 2
        ShapeID += RosterShape2.Cells("Width").ResultIU
        PosY = PosY - TeamNameShape.Cells("Height").ResultIU - RosterShape2.Cells("Height").ResultIU

        PosX = ShapeID + (FoulShape2.Cells("Width").ResultIU / 2) + (FoulShape2.Cells("Width").ResultIU * Foulctr)
        PosY = PosY - (FoulShape2.Cells("Height").ResultIU / 2)

        For counter = 0 To 16
            RosterShape = Common.visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & FoulStartID + counter)
            If CInt(RosterShape.Cells("User.PlayerNo").ResultIU) = PlayerNo Then
                PosY = PosY - (FoulShape2.Cells("Height").ResultIU * counter)
                ' The page argument of 4 keeps the mark on the official sheet rather than a team
                ' sheet.
                foulshape = DropFoulShape(PosX, PosY, "Foul", 4)
                foulshape.Cells("User.FoulType").Formula = StringToFormula(FoulDescription)
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Same as CreatePlayerFoulA, but it reads and drops onto the page 3 team sheet, and finishes
    ''' with the side B official routine.
    ''' </summary>
    Public Sub CreatePlayerFoulB(ByVal PlayerNo As Integer, ByVal FoulDescription As String, ByVal Foulctr As Integer)

        Dim counter As Integer

        Dim PosX As Double
        Dim PosY As Double
        Dim StatShape As Visio.Shape

        Dim TeamSheetShape As Visio.Shape = Common.visioApplication.ActiveDocument.Pages(3).Shapes("Team Sheet")
        Dim RosterShape As Visio.Shape = Nothing
        Dim foulshape As Visio.Shape = Nothing
        Dim ShapeID As Double
        Dim RosterShape2 As Visio.Shape
        Dim TeamNameShape As Visio.Shape
        Dim FoulShape2 As Visio.Shape
        Dim FoulStartID As Integer

        FoulStartID = 385 + Common.GetMainShapeID(TeamSheetShape)
        TeamNameShape = Common.visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & CStr(493 + Common.GetMainShapeID(TeamSheetShape)))
        RosterShape2 = Common.visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & CStr(2 + Common.GetMainShapeID(TeamSheetShape)))
        StatShape = Common.visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & CStr(479 + Common.GetMainShapeID(TeamSheetShape)))
        FoulShape2 = Common.visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & CStr(317 + Common.GetMainShapeID(TeamSheetShape)))

        Common.FoulDropped = True

        ShapeID = TeamSheetShape.Cells("PinX").ResultIU - TeamSheetShape.Cells("Width").ResultIU / 2
        PosY = TeamSheetShape.Cells("PinY").ResultIU + TeamSheetShape.Cells("Height").ResultIU / 2
        ShapeID += StatShape.Cells("Width").ResultIU
        PosY = PosY - TeamNameShape.Cells("Height").ResultIU - RosterShape2.Cells("Height").ResultIU - StatShape.Cells("Height").ResultIU

        PosX = ShapeID + (FoulShape2.Cells("Width").ResultIU / 2) + (FoulShape2.Cells("Width").ResultIU * Foulctr)
        PosY = PosY - (FoulShape2.Cells("Height").ResultIU / 2)

        For counter = 0 To 16
            RosterShape = Common.visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & FoulStartID + counter)
            If CInt(RosterShape.Cells("User.PlayerNo").ResultIU) = PlayerNo Then
                PosY = PosY - (FoulShape2.Cells("Height").ResultIU * counter)
                ' Page 3 here must match the page the shapes above were read from. Otherwise the
                ' mark's coordinates would refer to a different sheet's layout.
                foulshape = DropFoulShape(PosX, PosY, "Foul", 3)
                foulshape.Cells("User.FoulType").Formula = StringToFormula(FoulDescription)
                Exit For
            End If
        Next

        CreateOfficialPlayerFoulB(PlayerNo, FoulDescription, Foulctr)

    End Sub

    ''' <summary>
    ''' Side B on the official sheet. Unlike side A, its Y position is measured up from the sheet's
    ''' bottom edge instead of down from the top.
    ''' </summary>
    Public Sub CreateOfficialPlayerFoulB(ByVal PlayerNo As Integer, ByVal FoulDescription As String, ByVal Foulctr As Integer)

        Dim counter As Integer

        Dim PosX As Double
        Dim PosY As Double
        Dim TeamSheetShape As Visio.Shape = Common.visioApplication.ActiveDocument.Pages(4).Shapes("Official Score Sheet")
        Dim RosterShape As Visio.Shape = Nothing
        Dim foulshape As Visio.Shape = Nothing
        Dim ShapeID As Double
        Dim RosterShape2 As Visio.Shape
        Dim TeamNameShape As Visio.Shape
        Dim FoulShape2 As Visio.Shape
        Dim FoulStartID As Integer

        ' Side B rows start at shape 653, and shape 671 gives the cell size. The X origin still
        ' comes from the shared shapes 2 and 34, so both sides use the same foul columns.
        FoulStartID = 653
        TeamNameShape = Common.visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(2))
        RosterShape2 = Common.visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(34))
        FoulShape2 = Common.visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(671))

        Common.FoulDropped = True

        ShapeID = TeamSheetShape.Cells("PinX").ResultIU - TeamSheetShape.Cells("Width").ResultIU / 2
        ' Starts at the bottom edge, not the top.
        PosY = TeamSheetShape.Cells("PinY").ResultIU - TeamSheetShape.Cells("Height").ResultIU / 2
        ShapeID += RosterShape2.Cells("Width").ResultIU
        ' Rises 20 foul-cell heights from the bottom. With a height of 0.2 that is 4.0 above the
        ' bottom edge, and the next step then centres the mark half a cell lower, at 3.9.
        PosY = PosY + (FoulShape2.Cells("Height").ResultIU * 20)

        PosX = ShapeID + (FoulShape2.Cells("Width").ResultIU / 2) + (FoulShape2.Cells("Width").ResultIU * Foulctr)
        PosY = PosY - (FoulShape2.Cells("Height").ResultIU / 2)

        For counter = 0 To 16
            RosterShape = Common.visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & FoulStartID + counter)
            If CInt(RosterShape.Cells("User.PlayerNo").ResultIU) = PlayerNo Then
                PosY = PosY - (FoulShape2.Cells("Height").ResultIU * counter)
                foulshape = DropFoulShape(PosX, PosY, "Foul", 4)
                foulshape.Cells("User.FoulType").Formula = StringToFormula(FoulDescription)
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Places a technical foul on the page 2 team sheet in either the coach row or the player row,
    ''' then calls CreateOfficialTechnicalFoulA. It does not set Common.FoulDropped.
    ''' </summary>
    Public Sub CreateTechnicalFoulA(ByVal IsCoach As Boolean, ByVal TechnicalDescription As String, ByVal TotalTechnical As Integer)

        Dim Xpos As Double
        Dim Ypos As Double

        Dim TeamSheetShape As Visio.Shape = Common.visioApplication.ActiveDocument.Pages(2).Shapes("Team Sheet")
        Dim TeamNameShape As Visio.Shape
        Dim PlaceShape As Visio.Shape
        Dim DateShape As Visio.Shape
        Dim StartTimeshape As Visio.Shape
        Dim HeaderShape As Visio.Shape
        Dim ShapeID As Double
        Dim RosterShape As Visio.Shape
        Dim foulshape As Visio.Shape = Nothing

        TeamNameShape = Common.visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & CStr(493 + Common.GetMainShapeID(TeamSheetShape)))
        PlaceShape = Common.visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & CStr(2 + Common.GetMainShapeID(TeamSheetShape)))
        DateShape = Common.visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & CStr(461 + Common.GetMainShapeID(TeamSheetShape)))
        StartTimeshape = Common.visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & CStr(16 + Common.GetMainShapeID(TeamSheetShape)))
        HeaderShape = Common.visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & CStr(410 + Common.GetMainShapeID(TeamSheetShape)))
        RosterShape = Common.visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & CStr(31 + Common.GetMainShapeID(TeamSheetShape)))

        ShapeID = TeamSheetShape.Cells("PinX").ResultIU - TeamSheetShape.Cells("Width").ResultIU / 2
        Ypos = TeamSheetShape.Cells("PinY").ResultIU + TeamSheetShape.Cells("Height").ResultIU / 2
        ShapeID += HeaderShape.Cells("Width").ResultIU
        ' Ypos ends below the four header blocks. The rows chosen below are measured upward from
        ' this line.
        Ypos = Ypos - DateShape.Cells("Height").ResultIU - StartTimeshape.Cells("Height").ResultIU - TeamNameShape.Cells("Height").ResultIU - PlaceShape.Cells("Height").ResultIU

        ' TotalTechnical is one-based: 1 maps to column 0. For example, with a cell width of 0.3,
        ' the third technical lands 0.15 + 0.6 = 0.75 right of the origin. A TotalTechnical of 0
        ' would give a negative offset.
        Xpos = ShapeID + (RosterShape.Cells("Width").ResultIU / 2) + (RosterShape.Cells("Width").ResultIU * CInt(TotalTechnical - 1))
        ' The coach row sits one cell above the player row. The coach mark is centred 1.5 cell
        ' heights above Ypos, and a player mark 0.5 above.
        If IsCoach = True Then
            Ypos = Ypos + (RosterShape.Cells("Height").ResultIU * 2) - (RosterShape.Cells("Height").ResultIU / 2)
        Else
            Ypos = Ypos + RosterShape.Cells("Height").ResultIU - (RosterShape.Cells("Height").ResultIU / 2)
        End If

        foulshape = DropFoulShape(Xpos, Ypos, "Foul", 2)

        ' The description is stored on the dropped shape. The result of DropFoulShape is used
        ' directly, so the drop must have returned a shape.
        foulshape.Cells("User.FoulType").Formula = StringToFormula(TechnicalDescription)
        CreateOfficialTechnicalFoulA(IsCoach, TechnicalDescription, TotalTechnical)
    End Sub

End Class
