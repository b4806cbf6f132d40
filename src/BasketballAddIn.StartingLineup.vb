' Marks starting players and timeouts on a Visio basketball score sheet: team sheets on pages 2
' and 3 and an official sheet on page 4 of the active document. The starting routines scan 17
' consecutive "Sheet.N" row shapes for the one whose User.PlayerNo matches, create a circle, and
' hand it to a positioning routine that places it from the sizes of the sheet's header shapes. On
' the team pages the row and header IDs are offsets from the team shape's GetMainShapeID value; on
' page 4 they are fixed IDs. CreateTimeoutA drops a timeout mark on page 2 and then its official
' copy on page 4, and all drops go through DropJShape. Shared state is visioApplication, the
' TimeoutDropped flag and JStencilNameU.
Imports Visio = Microsoft.Office.Interop.Visio

Partial Public Class BasketballAddIn
    Inherits Microsoft.Office.Tools.AddIn

    ''' <summary>
    ''' Looks on page 2 for the row holding PlayerNo and circles it; if no row among the 17 matches,
    ''' nothing is created, and a missing "Sheet.N" name makes the Shapes lookup raise a COM error.
    ''' </summary>
    Public Sub Starting2A(ByVal PlayerNo As Integer)

        Dim count, TypeID, PlayerID, TitleRowID As Integer
        Dim VShape As Visio.Shape = Nothing
        Dim Startings, VPlayer, VStarting As Visio.Shape

        Startings = visioApplication.ActiveDocument.Pages.Item(2).Shapes("Team Sheet")

        VStarting = Nothing
        VPlayer = Nothing

        ' IDs are relative to the team sheet's main shape, so with a main ID of 1000 the player
        ' rows are Sheet.1385 through Sheet.1401.
        TypeID = 385 + GetMainShapeID(Startings)
        TitleRowID = 351 + GetMainShapeID(Startings)
        PlayerID = 368 + GetMainShapeID(Startings)


        For count = 0 To 16


            ' The + binds tighter than &, so the ID is added first: TypeID 1385 with count 3 gives
            ' "Sheet.1388".
            VStarting = visioApplication.ActiveDocument.Pages.Item(2).Shapes("Sheet." & TypeID + count)

            ' ResultIU is a Double and CInt rounds it; the first matching row wins and later rows
            ' with the same number are never checked.
            If CInt(VStarting.Cells("User.PlayerNo").ResultIU) = PlayerNo Then
                VShape = CreateCircle(0, "3.5 mm", "3.5 mm", "=THEMEGUARD(RGB(0,0,0))", 2)
                ' count becomes the row index, and the HalfPeriod value 2 selects the second
                ' column in the positioning routine.
                PositionStartingShapeCircleA(Startings, VShape, count, 2)
                Exit Sub
            End If

        Next


    End Sub

    ''' <summary>
    ''' Page 4 counterpart of Starting2A: team A's rows are the fixed shapes Sheet.104 to Sheet.120,
    ''' and the circle is smaller to fit the official sheet.
    ''' </summary>
    Public Sub OfficialStarting2A(ByVal PlayerNo As Integer)

        Dim count As Integer
        Dim VShape As Visio.Shape = Nothing
        Dim TeamAShape, VPlayer, VStarting As Visio.Shape

        TeamAShape = visioApplication.ActiveDocument.Pages.Item(4).Shapes("Official Score Sheet")

        VStarting = Nothing
        VPlayer = Nothing

        For count = 0 To 16


            VStarting = visioApplication.ActiveDocument.Pages.Item(4).Shapes("Sheet." & 104 + count)

            If CInt(VStarting.Cells("User.PlayerNo").ResultIU) = PlayerNo Then


                VShape = CreateCircle(0, "2.5 mm", "2.5 mm", "=THEMEGUARD(RGB(0,0,0))", 4)
                PositionStartingOfficialCircleA(TeamAShape, VShape, count, 2)
                Exit Sub
            End If

        Next


    End Sub
    ''' <summary>
    ''' Page 3 copy of Starting2A for team B; it passes 3 as HalfPeriod, which takes the same non-1
    ''' branch as 2.
    ''' </summary>
    Public Sub Starting2B(ByVal PlayerNo As Integer)

        Dim count, TypeID, PlayerID, TitleRowID As Integer
        Dim VShape As Visio.Shape = Nothing
        Dim Startings, VPlayer, VStarting As Visio.Shape

        Startings = visioApplication.ActiveDocument.Pages.Item(3).Shapes("Team Sheet")

        VStarting = Nothing
        VPlayer = Nothing

        TypeID = 385 + GetMainShapeID(Startings)
        TitleRowID = 351 + GetMainShapeID(Startings)
        PlayerID = 368 + GetMainShapeID(Startings)

        For count = 0 To 16


            VStarting = visioApplication.ActiveDocument.Pages.Item(3).Shapes("Sheet." & TypeID + count)

            If CInt(VStarting.Cells("User.PlayerNo").ResultIU) = PlayerNo Then

                VShape = CreateCircle(0, "3.5 mm", "3.5 mm", "=THEMEGUARD(RGB(0,0,0))", 3)
                PositionStartingShapeCircleB(Startings, VShape, count, 3)
                Exit Sub
            End If

        Next


    End Sub

    ''' <summary>
    ''' Team B rows on the official page are the fixed shapes Sheet.653 to Sheet.669; the
    ''' positioning routine reads the same "Official Score Sheet" shape as team A.
    ''' </summary>
    Public Sub OfficialStarting2B(ByVal PlayerNo As Integer)

        Dim count As Integer
        Dim VShape As Visio.Shape = Nothing
        Dim TeamAShape, VPlayer, VStarting As Visio.Shape

        TeamAShape = visioApplication.ActiveDocument.Pages.Item(4).Shapes("Official Score Sheet")

        VStarting = Nothing
        VPlayer = Nothing

        For count = 0 To 16


            VStarting = visioApplication.ActiveDocument.Pages.Item(4).Shapes("Sheet." & 653 + count)

            If CInt(VStarting.Cells("User.PlayerNo").ResultIU) = PlayerNo Then
                VShape = CreateCircle(0, "2.5 mm", "2.5 mm", "=THEMEGUARD(RGB(0,0,0))", 4)
                PositionStartingOfficialCircleB(TeamAShape, VShape, count, 2)
                Exit Sub
            End If

        Next


    End Sub
    ''' <summary>
    ''' Sets the circle's pin to the centre of a starting cell on page 2. The team shape's pin is
    ''' treated as its centre, so subtracting half the width and adding half the height gives its
    ''' top-left corner.
    ''' </summary>
    Public Sub PositionStartingShapeCircleA(ByVal TeamAShape As Visio.Shape, ByVal CircleShape As Visio.Shape, ByVal Index As Integer, ByVal HalfPeriod As Integer)

        Dim PinX, PinY, H, W, Y As Double
        Dim TitleShape, TimeoutShape, BrokenCronoShape, StartingRequirementShape, TitleRow As Visio.Shape

        TitleShape = visioApplication.ActiveDocument.Pages.Item(2).Shapes("Sheet." & 493 + GetMainShapeID(TeamAShape))
        TimeoutShape = visioApplication.ActiveDocument.Pages.Item(2).Shapes("Sheet." & 2 + GetMainShapeID(TeamAShape))
        BrokenCronoShape = visioApplication.ActiveDocument.Pages.Item(2).Shapes("Sheet." & 484 + GetMainShapeID(TeamAShape))
        StartingRequirementShape = visioApplication.ActiveDocument.Pages.Item(2).Shapes("Sheet." & 485 + GetMainShapeID(TeamAShape))
        TitleRow = visioApplication.ActiveDocument.Pages.Item(2).Shapes("Sheet." & 351 + GetMainShapeID(TeamAShape))

        PinX = TeamAShape.Cells("PinX").ResultIU - (TeamAShape.Cells("Width").ResultIU / 2)
        PinY = TeamAShape.Cells("PinY").ResultIU + (TeamAShape.Cells("Height").ResultIU / 2)

        ' HalfPeriod 1 centres the circle in the first starting column; any other value moves it
        ' one StartingRequirement width right. With left edge 1, broken-crono width 0.5 and
        ' requirement width 0.2, this gives 1.6 for 1 and 1.8 otherwise.
        If HalfPeriod = 1 Then
            W = PinX + (BrokenCronoShape.Cells("Width").ResultIU) + (StartingRequirementShape.Cells("Width").ResultIU / 2)
        Else
            W = PinX + (BrokenCronoShape.Cells("Width").ResultIU) + (StartingRequirementShape.Cells("Width").ResultIU) + (StartingRequirementShape.Cells("Width").ResultIU / 2)
        End If

        ' Header heights plus half a title row reach the centre of row 0, and each Index steps
        ' down one row height. With top 10, headers 0.3, 0.2, 0.25 and row height 0.2, H is 0.85,
        ' and Index 3 gives Y = 10 - 0.85 - 0.6 = 8.55.
        H = TitleShape.Cells("Height").ResultIU + TimeoutShape.Cells("Height").ResultIU + BrokenCronoShape.Cells("Height").ResultIU + TitleRow.Cells("Height").ResultIU / 2
        Y = PinY - H - (TitleRow.Cells("Height").ResultIU * Index)

        ' The Doubles are in internal units from ResultIU and become the cell formulas as plain
        ' numbers.
        CircleShape.Cells("Pinx").Formula = W
        CircleShape.Cells("Piny").Formula = Y


    End Sub
    ''' <summary>
    ''' Page 3 mirror of PositionStartingShapeCircleA, using the same offsets from team B's main
    ''' shape ID.
    ''' </summary>
    Public Sub PositionStartingShapeCircleB(ByVal TeamBShape As Visio.Shape, ByVal CircleShape As Visio.Shape, ByVal Index As Integer, ByVal HalfPeriod As Integer)


        Dim PinX, PinY, H, W, Y As Double
        Dim TitleShape, TimeoutShape, BrokenCronoShape, StartingRequirementShape, TitleRow As Visio.Shape

        TitleShape = visioApplication.ActiveDocument.Pages.Item(3).Shapes("Sheet." & 493 + GetMainShapeID(TeamBShape))
        TimeoutShape = visioApplication.ActiveDocument.Pages.Item(3).Shapes("Sheet." & 2 + GetMainShapeID(TeamBShape))
        BrokenCronoShape = visioApplication.ActiveDocument.Pages.Item(3).Shapes("Sheet." & 484 + GetMainShapeID(TeamBShape))
        StartingRequirementShape = visioApplication.ActiveDocument.Pages.Item(3).Shapes("Sheet." & 485 + GetMainShapeID(TeamBShape))
        TitleRow = visioApplication.ActiveDocument.Pages.Item(3).Shapes("Sheet." & 351 + GetMainShapeID(TeamBShape))


        PinX = TeamBShape.Cells("PinX").ResultIU - (TeamBShape.Cells("Width").ResultIU / 2)
        PinY = TeamBShape.Cells("PinY").ResultIU + (TeamBShape.Cells("Height").ResultIU / 2)

        If HalfPeriod = 1 Then
            W = PinX + (BrokenCronoShape.Cells("Width").ResultIU) + (StartingRequirementShape.Cells("Width").ResultIU / 2)
        Else
            W = PinX + (BrokenCronoShape.Cells("Width").ResultIU) + (StartingRequirementShape.Cells("Width").ResultIU) + (StartingRequirementShape.Cells("Width").ResultIU / 2)
        End If

        H = TitleShape.Cells("Height").ResultIU + TimeoutShape.Cells("Height").ResultIU + BrokenCronoShape.Cells("Height").ResultIU + TitleRow.Cells("Height").ResultIU / 2
        Y = PinY - H - (TitleRow.Cells("Height").ResultIU * Index)

        CircleShape.Cells("Pinx").Formula = W
        CircleShape.Cells("Piny").Formula = Y

    End Sub
    ''' <summary>
    ''' Returns the trimmed text before the first period: "Sheet.12" gives "Sheet" and " Team Sheet
    ''' " gives "Team Sheet". Nothing is treated as an empty string. Split always yields at least
    ''' one element, so key 0 is present.
    ''' </summary>
    Public Function GetShapeName(ByVal context As String) As String
        Dim myHashtable As New Hashtable
        Dim index As Integer
        Dim names() As String
        Dim name As String
        If context Is Nothing Then
            context = ""
        End If
        names = context.Trim.Split(".")
        For index = 0 To names.Length - 1
            name = names(index).Trim
            myHashtable.Add(index, name)
        Next index
        Return CType(myHashtable.Item(0), String)
    End Function

    ''' <summary>
    ''' Drops a full-timeout mark for team A on page 2 and then mirrors it on page 4. TimeOutTotal
    ''' is the 1-based slot of this timeout.
    ''' </summary>
    Sub CreateTimeoutA(ByVal TimeOutTotal As Integer, ByVal TimeTaken As String, ByVal Period As Integer)
        Dim JShape, Shape, TimeOutsRow As Visio.Shape
        Dim X, Y, TimeoutX, TimeoutY As Double


        Shape = visioApplication.ActiveDocument.Pages.Item(2).Shapes("Team Sheet")
        TimeOutsRow = visioApplication.ActiveDocument.Pages.Item(2).Shapes("Sheet." & 458 + GetMainShapeID(Shape))


        JShape = Nothing


        ' The shared flag is set before the drop, so it stays set even if a later step fails.
        TimeoutDropped = True


        ' The bottom-left corner of the team sheet, again treating the pin as the centre.
        X = (Shape.Cells("PinX").ResultIU - (Shape.Cells("Width").ResultIU / 2))
        Y = (Shape.Cells("PinY").ResultIU - (Shape.Cells("Height").ResultIU / 2))

        ' Slot n is centred at half a row width plus n-1 widths: with width 0.3, slot 1 lands at
        ' X+0.15 and slot 3 at X+0.75. The vertical offset also uses half the row's width.
        TimeoutX = (X + (TimeOutsRow.Cells("Width").ResultIU / 2)) + (TimeOutsRow.Cells("Width").ResultIU * (TimeOutTotal - 1))
        TimeoutY = Y + (TimeOutsRow.Cells("Width").ResultIU / 2)

        JShape = DropTimeoutJShape(TimeoutX, TimeoutY, "Full Timeout", 2)
        JShape.Cells("User.TimeTaken").Formula = StringToFormula(TimeTaken)
        ' For an Integer, Nothing is 0, so period 0 writes an empty-string formula instead of 0.
        If Period <> Nothing Then
            JShape.Cells("User.Period").Formula = Period
        Else
            JShape.Cells("User.Period").Formula = StringToFormula("")
        End If

        ' The official copy is always made, with the same slot, time and period.
        CreateOfficialTimeoutA(TimeOutTotal, TimeTaken, Period)

    End Sub
    ''' <summary>
    ''' Places the same timeout mark on the official sheet, whose rows are fixed shape IDs on page
    ''' 4.
    ''' </summary>
    Sub CreateOfficialTimeoutA(ByVal TimeOutTotal As Integer, ByVal TimeTaken As String, ByVal Period As Integer)
        Dim JShape, VPage, TimeOutsRow, RowTwo, RowThree, RowFourth, RowSeventeenth As Visio.Shape


        VPage = visioApplication.ActiveDocument.Pages.Item(4).Shapes("Official Score Sheet")
        RowTwo = visioApplication.ActiveDocument.Pages.Item(4).Shapes("Sheet." & 486)
        RowThree = visioApplication.ActiveDocument.Pages.Item(4).Shapes("Sheet." & 487)
        RowFourth = visioApplication.ActiveDocument.Pages.Item(4).Shapes("Sheet." & 616)
        RowSeventeenth = visioApplication.ActiveDocument.Pages.Item(4).Shapes("Sheet." & 565)
        TimeOutsRow = visioApplication.ActiveDocument.Pages.Item(4).Shapes("Sheet." & 488)

        Dim X, Y, TimeoutX, TimeoutY, RowsHeight As Double

        JShape = Nothing


        X = VPage.Cells("PinX").ResultIU - (VPage.Cells("Width").ResultIU / 2)
        Y = VPage.Cells("PinY").ResultIU - (VPage.Cells("Height").ResultIU / 2)

        ' Width plus width*(n-1) equals n widths, so slot 2 sits at X + RowThree width + 2 timeout
        ' widths.
        TimeoutX = X + RowThree.Cells("Width").ResultIU + TimeOutsRow.Cells("Width").ResultIU + (TimeOutsRow.Cells("Width").ResultIU * (TimeOutTotal - 1))
        ' The mark's height above the bottom edge is twenty RowFourth heights plus the
        ' RowSeventeenth and RowTwo heights, less half the timeout row's width.
        RowsHeight = (RowFourth.Cells("Height").ResultIU * 20) + RowSeventeenth.Cells("Height").ResultIU + RowTwo.Cells("Height").ResultIU
        TimeoutY = Y + RowsHeight - (TimeOutsRow.Cells("Width").ResultIU) / 2

        JShape = DropTimeoutJShape(TimeoutX, TimeoutY, "Full Timeout", 4)
        JShape.Cells("User.TimeTaken").Formula = StringToFormula(TimeTaken)
        If Period <> Nothing Then
            JShape.Cells("User.Period").Formula = Period
        Else
            JShape.Cells("User.Period").Formula = StringToFormula("")
        End If

    End Sub

    ''' <summary>
    ''' The mirror marks of the team and official pages: each drops the named master of the J
    ''' stencil on the page at this index in the active document, not on the active page.
    ''' </summary>
    Public Function DropFoulShape(ByVal pinX As Double, ByVal pinY As Double, ByVal MasterName As String, ByVal Page As Integer) As Visio.Shape
        Return DropJShape(pinX, pinY, MasterName, Page)
    End Function

    Public Function DropPointShape(ByVal pinX As Double, ByVal pinY As Double, ByVal MasterName As String, ByVal Page As Integer) As Visio.Shape
        Return DropJShape(pinX, pinY, MasterName, Page)
    End Function

    Public Function DropTimeoutJShape(ByVal pinX As Double, ByVal pinY As Double, ByVal MasterName As String, ByVal Page As Integer) As Visio.Shape
        Return DropJShape(pinX, pinY, MasterName, Page)
    End Function

    ''' <summary>
    ''' Finds the J stencil among open documents by JStencilNameU. Documents.Item raises a
    ''' COMException when it is not open, so the catch opens it docked. The master is then dropped
    ''' at the given coordinates on the page with this index in the active document.
    ''' </summary>
    Private Function DropJShape(ByVal pinX As Double, ByVal pinY As Double, ByVal MasterName As String, ByVal Page As Integer) As Visio.Shape
        Dim oDoc As Visio.Document
        Try
            'Use the stencil, if it is already open.
            oDoc = visioApplication.Documents.Item(JStencilNameU)
        Catch ex As System.Runtime.InteropServices.COMException
            oDoc = visioApplication.Documents.OpenEx(JStencilNameU, Visio.VisOpenSaveArgs.visOpenDocked)
        End Try
        ' ItemU matches the master's universal name, so MasterName must be that name, not a
        ' localized one.
        Return visioApplication.ActiveDocument.Pages.Item(Page).Drop(oDoc.Masters.ItemU(MasterName), pinX, pinY)
    End Function

End Class
