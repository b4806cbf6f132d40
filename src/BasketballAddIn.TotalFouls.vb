' Draws team-foul marks on the official score sheet and writes each player's total fouls onto a
' team sheet and a matching cell on the score sheet. CreateOfficialTeamFoulB measures fixed shapes
' on page 4 to find a period's foul-box corner, offsets by the foul count, and has CreateFoulLine
' draw a locked line across that box. CreateTotalFoulA and CreateTotalFoulB scan the same 17-row
' layout on pages 2 and 3, matching a player number and updating two shapes at once. FoulDesc and
' FoulFT split a short foul code into its first character and a number from its second. Shapes are
' found by fixed "Sheet.N" names, so the page layouts must keep those IDs.
Imports Microsoft.Office.Core
Imports Visio = Microsoft.Office.Interop.Visio
Imports System.Windows.Forms

Partial Public NotInheritable Class BasketballAddIn
    Inherits Microsoft.Office.Tools.AddIn


#Region "Part 7, Add Foul Line, a) Add Official Tool Foul B"

    ''' <summary>
    ''' Starts at the score sheet's top-left corner and adds column widths to reach the team foul
    ''' area. Periods 2 and 4 move further right by two team-foul widths plus four symbol widths.
    ''' Periods 3 and 4 move one symbol height lower. A Period outside 1 to 4 adds no offset, so the
    ''' mark is placed relative to the sheet's own corner.
    ''' </summary>
    Public Sub CreateOfficialTeamFoulB(ByVal TeamFoul As Integer, ByVal Period As Integer)
        Dim FoulLine As Visio.Shape
        Dim MainShape As Visio.Shape = visioApplication.ActiveDocument.Pages(4).Shapes("Official Score Sheet")
        Dim ShapeIDShape As Visio.Shape = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 2)
        Dim LineShape As Visio.Shape = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 16)
        Dim FoulCommitLineShape As Visio.Shape = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 48)
        Dim FoulLineShape As Visio.Shape = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 486)
        Dim FourzoneShape As Visio.Shape = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 487)
        Dim FoulSymbolShape As Visio.Shape = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 499)
        Dim PlayerNoShape As Visio.Shape = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 502)
        Dim JumpsideShape As Visio.Shape = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 533)
        Dim JumpZone4Shape As Visio.Shape = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 531)
        Dim PossessionShape As Visio.Shape = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 520)
        Dim TeamFoulShape As Visio.Shape = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 517)
        Dim BoxShape As Visio.Shape = Nothing
        Dim BeginX, BeginY, endX, endY As Double

        Dim keyWordX, keyWordY As Double

        ' These are the left and top edges found from the pin and half the size, which holds only
        ' while the pin sits at the shape's centre.
        keyWordX = MainShape.Cells("PinX").ResultIU - MainShape.Cells("Width").ResultIU / 2
        keyWordY = MainShape.Cells("PinY").ResultIU + MainShape.Cells("Height").ResultIU / 2

        '2. Add Foul Line. 
        '1th Period
        If Period = 1 Then
            keyWordX = keyWordX + LineShape.Cells("Width").ResultIU + FoulCommitLineShape.Cells("Width").ResultIU + FourzoneShape.Cells("Width").ResultIU + PlayerNoShape.Cells("Width").ResultIU + JumpsideShape.Cells("Width").ResultIU + JumpZone4Shape.Cells("Width").ResultIU + PossessionShape.Cells("Width").ResultIU
            ' Steps down past the header, the foul-line and team-foul headings, twenty line-row
            ' heights and the jump row to reach the top of the foul boxes.
            keyWordY = keyWordY - ShapeIDShape.Cells("Height").ResultIU - FoulLineShape.Cells("Height").ResultIU - TeamFoulShape.Cells("Height").ResultIU - LineShape.Cells("Height").ResultIU * 20 - JumpsideShape.Cells("Height").ResultIU
            '2th period
        ElseIf Period = 2 Then
            keyWordX = keyWordX + LineShape.Cells("Width").ResultIU + FoulCommitLineShape.Cells("Width").ResultIU + FourzoneShape.Cells("Width").ResultIU + PlayerNoShape.Cells("Width").ResultIU + JumpsideShape.Cells("Width").ResultIU + JumpZone4Shape.Cells("Width").ResultIU + PossessionShape.Cells("Width").ResultIU + TeamFoulShape.Cells("Width").ResultIU * 2 + FoulSymbolShape.Cells("Width").ResultIU * 4
            keyWordY = keyWordY - ShapeIDShape.Cells("Height").ResultIU - FoulLineShape.Cells("Height").ResultIU - TeamFoulShape.Cells("Height").ResultIU - LineShape.Cells("Height").ResultIU * 20 - JumpsideShape.Cells("Height").ResultIU
            '3th period
        ElseIf Period = 3 Then
            keyWordX = keyWordX + LineShape.Cells("Width").ResultIU + FoulCommitLineShape.Cells("Width").ResultIU + FourzoneShape.Cells("Width").ResultIU + PlayerNoShape.Cells("Width").ResultIU + JumpsideShape.Cells("Width").ResultIU + JumpZone4Shape.Cells("Width").ResultIU + PossessionShape.Cells("Width").ResultIU
            keyWordY = keyWordY - ShapeIDShape.Cells("Height").ResultIU - FoulLineShape.Cells("Height").ResultIU - TeamFoulShape.Cells("Height").ResultIU - LineShape.Cells("Height").ResultIU * 20 - FoulSymbolShape.Cells("Height").ResultIU - JumpsideShape.Cells("Height").ResultIU
            '4th period
        ElseIf Period = 4 Then
            keyWordX = keyWordX + LineShape.Cells("Width").ResultIU + FoulCommitLineShape.Cells("Width").ResultIU + FourzoneShape.Cells("Width").ResultIU + PlayerNoShape.Cells("Width").ResultIU + JumpsideShape.Cells("Width").ResultIU + JumpZone4Shape.Cells("Width").ResultIU + PossessionShape.Cells("Width").ResultIU + TeamFoulShape.Cells("Width").ResultIU * 2 + FoulSymbolShape.Cells("Width").ResultIU * 4
            keyWordY = keyWordY - ShapeIDShape.Cells("Height").ResultIU - FoulLineShape.Cells("Height").ResultIU - TeamFoulShape.Cells("Height").ResultIU - LineShape.Cells("Height").ResultIU * 20 - FoulSymbolShape.Cells("Height").ResultIU - JumpsideShape.Cells("Height").ResultIU
        End If

        ' Every period gets the same small nudge left and down before the per-foul offset.
        keyWordX = keyWordX - 0.02
        keyWordY = keyWordY - 0.01

        ' The line runs diagonally across one symbol cell, from bottom-left to top-right. With
        ' TeamFoul = 3 and symbol width w, it starts 2w right of the corner and ends 3w right of
        ' it, so TeamFoul = 1 marks the first cell.
        BeginX = keyWordX + FoulSymbolShape.Cells("Width").ResultIU * (TeamFoul - 1)
        endX = BeginX + FoulSymbolShape.Cells("Width").ResultIU
        BeginY = keyWordY - FoulSymbolShape.Cells("Height").ResultIU
        endY = keyWordY

        ' Page 4 matches the page whose shapes were measured above, so the coordinates apply on
        ' the page where the line is drawn.
        FoulLine = CreateFoulLine(4)
        FoulLine.Cells("BeginX").Formula = BeginX
        FoulLine.Cells("EndX").Formula = endX
        FoulLine.Cells("BeginY").Formula = BeginY
        FoulLine.Cells("EndY").Formula = endY
    End Sub

    ''' <summary>
    ''' Takes a line from drawLineShape on the given page and sets each listed lock cell to 1. This
    ''' stops the user from resizing, moving, rotating, deleting, selecting or editing its text. The
    ''' caller places it afterwards through its begin and end cells.
    ''' </summary>
    Public Function CreateFoulLine(ByVal Page As Integer) As Visio.Shape
        Dim FoulLine As Visio.Shape = Nothing
        FoulLine = drawLineShape(visioApplication.ActiveDocument.Pages(Page))
        FoulLine.Cells("LockWidth").Formula = 1
        FoulLine.Cells("LockHeight").Formula = 1
        FoulLine.Cells("LockMoveX").Formula = 1
        FoulLine.Cells("LockMoveY").Formula = 1
        FoulLine.Cells("LockBegin").Formula = 1
        FoulLine.Cells("LockEnd").Formula = 1
        FoulLine.Cells("LockRotate").Formula = 1
        FoulLine.Cells("LockDelete").Formula = 1
        FoulLine.Cells("LockSelect").Formula = 1
        FoulLine.Cells("LockTextEdit").Formula = 1
        Return FoulLine
    End Function

    Public Function FoulDesc(ByVal context As String) As String
        ' Returns the first character, so "P2" gives "P". An empty string raises an index error.
        FoulDesc = context(0)
    End Function

    Public Function FoulFT(ByVal context As String) As Integer
        ' Only the second character is read, so "P2" gives 2, "P12" gives 1, and "P" gives 0. A
        ' second character that is not a digit makes CInt throw.
        If context.Length > 1 Then
            FoulFT = CInt(CStr(context(1)))
        Else
            FoulFT = 0
        End If
    End Function

    ''' <summary>
    ''' Scans rows 0 to 16 on page 2 for the first shape whose User.PlayerNo equals PlayerNo. It
    ''' writes TotalFoul into that row's total shape and into the matching page 4 shape, numbered
    ''' upward from 428. If no row matches, nothing is written.
    ''' </summary>
    Public Sub CreateTotalFoulA(ByVal PlayerNo As Integer, ByVal TotalFoul As Integer)
        Dim MainShape, ShapeIDShape, Playerno_16Shape, TotalFoulShape As Visio.Shape
        MainShape = visioApplication.ActiveDocument.Pages(2).Shapes("Team Sheet")
        TotalFoulShape = Nothing
        Playerno_16Shape = Nothing
        ShapeIDShape = Nothing
        ' IDs are offsets from the team sheet's own ID. For example, if GetMainShapeID returns 1,
        ' row 0 uses Sheet.386 and Sheet.41, and row 3 uses Sheet.389 and Sheet.56.
        Dim firstShapeIDStart As Integer = 385 + GetMainShapeID(MainShape)
        Dim PlayerFoulStart As Integer = 40 + GetMainShapeID(MainShape)
        TotalFoulShape = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & PlayerFoulStart)

        For index = 0 To 16
            Playerno_16Shape = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & firstShapeIDStart + index)
            TotalFoulShape = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & PlayerFoulStart)
            ShapeIDShape = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 428 + index)
            If Playerno_16Shape.Cells("User.PlayerNo").ResultIU = PlayerNo Then

                ' A total of zero or less goes through StringToFormula instead of writing the
                ' number. Both shapes take the same value.
                If TotalFoul > 0 Then
                    TotalFoulShape.Cells("User.Total").Formula = TotalFoul
                    ShapeIDShape.Cells("User.Total").Formula = TotalFoul
                Else
                    TotalFoulShape.Cells("User.Total").Formula = StringToFormula("")
                    ShapeIDShape.Cells("User.Total").Formula = StringToFormula("")

                End If
                ' Stopping at the first match means a duplicate player number further down is
                ' never updated.
                Exit For

            End If
            ' Each row's total shape is five IDs past the previous one, while the player number
            ' shapes step by one.
            PlayerFoulStart = PlayerFoulStart + 5

        Next

    End Sub

    ''' <summary>
    ''' Works the same way as CreateTotalFoulA but reads page 3. Its page 4 mirror shapes start at
    ''' 977, so any layout change must be kept in step with the 428 series.
    ''' </summary>
    Public Sub CreateTotalFoulB(ByVal PlayerNo As Integer, ByVal TotalFoul As Integer)
        Dim MainShape, ShapeIDShape, Playerno_16Shape, TotalFoulShape As Visio.Shape
        MainShape = visioApplication.ActiveDocument.Pages(3).Shapes("Team Sheet")
        TotalFoulShape = Nothing
        Playerno_16Shape = Nothing
        ShapeIDShape = Nothing
        Dim firstShapeIDStart As Integer = 385 + GetMainShapeID(MainShape)
        Dim PlayerFoulStart As Integer = 40 + GetMainShapeID(MainShape)
        TotalFoulShape = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & PlayerFoulStart)

        For index = 0 To 16
            Playerno_16Shape = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & firstShapeIDStart + index)
            TotalFoulShape = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & PlayerFoulStart)
            ' The page 4 mirror block for this team begins at Sheet.977, one shape per row index.
            ShapeIDShape = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 977 + index)
            If Playerno_16Shape.Cells("User.PlayerNo").ResultIU = PlayerNo Then

                If TotalFoul > 0 Then
                    TotalFoulShape.Cells("User.Total").Formula = TotalFoul
                    ShapeIDShape.Cells("User.Total").Formula = TotalFoul
                Else
                    TotalFoulShape.Cells("User.Total").Formula = StringToFormula("")
                    ShapeIDShape.Cells("User.Total").Formula = StringToFormula("")

                End If
                Exit For

            End If
            PlayerFoulStart = PlayerFoulStart + 5

        Next

    End Sub

#End Region
    
End Class
