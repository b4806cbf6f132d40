' Places technical foul marker shapes on the team sheet (page 3) and the official score sheet
' (page 4) of the active Visio document. Each method finds a sheet's top-left corner from its pin
' and size. It then moves right and down by the sizes of named sub-shapes to reach a grid of foul
' boxes. The box is chosen by the running technical count for the column and by coach versus
' player for the row. The shape is dropped through DropFoulShape and tagged with the description
' in its User.FoulType cell, and CreateTechnicalFoulB calls CreateOfficialTechnicalFoulB after its
' own drop, so one call marks both pages.
Imports System
Imports System.Windows.Forms
Imports System.Drawing.Color
Imports System.Runtime.InteropServices
Imports ScoreBook.Common


Imports Microsoft.Office.Interop.Visio
Imports Microsoft.Office.Tools.Common
Imports Microsoft.Office.Interop


Partial Public NotInheritable Class BasketballAddIn
    Inherits Microsoft.Office.Tools.AddIn

#Region " Code Moving From Script To Add In "

    ''' <summary>
    ''' Drops one technical foul on the official score sheet's A grid; TotalTechnical is 1-based, so
    ''' 1 lands in the first column and 0 or less would land left of the grid.
    ''' </summary>
    Public Sub CreateOfficialTechnicalFoulA(ByVal IsCoach As Boolean, ByVal TechnicalDescription As String, ByVal TotalTechnical As Integer)
        Dim NewShapeX, NewShapeY As Double
        Dim Foul As Visio.Shape = Nothing
        Dim OfficialScoreSheet As Visio.Shape
        Dim ScoreSheet As Visio.Shape
        Dim ScoreSheet1 As Visio.Shape
        Dim ScoreSheet2 As Visio.Shape
        Dim ScoreSheet3 As Visio.Shape
        Dim OfficialTechnicalFoulA As Visio.Shape
        Dim Px As Double
        Dim Py As Double

        ' Shapes are looked up by name on page 4, so a renamed or renumbered shape makes these
        ' lookups throw before anything is dropped.
        OfficialScoreSheet = visioApplication.ActiveDocument.Pages(4).Shapes("Official Score Sheet")

        ScoreSheet1 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 2)
        ScoreSheet2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 16)
        ScoreSheet = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 48)
        ScoreSheet3 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 464)
        OfficialTechnicalFoulA = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 466)


        ' Top-left corner of the sheet in internal units, taking the pin as the shape's center:
        ' PinX minus half the width, PinY plus half the height, since Visio's Y grows upward.
        Px = OfficialScoreSheet.Cells("PinX").ResultIU - OfficialScoreSheet.Cells("Width").ResultIU / 2
        Py = OfficialScoreSheet.Cells("PinY").ResultIU + OfficialScoreSheet.Cells("Height").ResultIU / 2

        ' Moves right past two column widths and down past two header heights plus 18 times
        ' Sheet.48's height, reaching the top-left of the foul grid.
        Px = Px + ScoreSheet.Cells("Width").ResultIU + ScoreSheet3.Cells("Width").ResultIU
        Py = Py - (ScoreSheet1.Cells("Height").ResultIU + ScoreSheet2.Cells("Height").ResultIU + ScoreSheet.Cells("Height").ResultIU * 18)


        ' Centers the shape in column TotalTechnical; with a box width of 0.25 and TotalTechnical
        ' 3, X = Px + 0.125 + 0.5 = Px + 0.625.
        NewShapeX = Px + OfficialTechnicalFoulA.Cells("Width").ResultIU / 2 + OfficialTechnicalFoulA.Cells("Width").ResultIU * (TotalTechnical - 1)

        ' The coach row is the first row below the grid top and the player row is the one under
        ' it, each centered by half a box height.
        If IsCoach Then
            NewShapeY = Py - OfficialTechnicalFoulA.Cells("Height").ResultIU / 2
        Else
            NewShapeY = Py - OfficialTechnicalFoulA.Cells("Height").ResultIU - OfficialTechnicalFoulA.Cells("Height").ResultIU / 2
        End If

        ' The page number passed here matches the page the coordinates were measured on.
        Foul = DropFoulShape(NewShapeX, NewShapeY, "Foul", 4)

        ' The description goes through StringToFormula before being written, because Formula
        ' expects formula text rather than a raw string.
        Foul.Cells("User.FoulType").Formula = StringToFormula(TechnicalDescription)

    End Sub

    ''' <summary>
    ''' Drops one technical foul on the team sheet's B grid and then mirrors it on the official
    ''' score sheet, using the same count for both.
    ''' </summary>
    Public Sub CreateTechnicalFoulB(ByVal IsCoach As Boolean, ByVal TechnicalDescription As String, ByVal TotalTechnical As Integer)
        Dim NewShapeX, NewShapeY As Double
        Dim Foul As Visio.Shape = Nothing
        Dim shape As Visio.Shape
        Dim TeamSheet As Visio.Shape
        Dim TechnicalFoulDialog As Visio.Shape
        Dim PlayerNumber As Visio.Shape
        Dim FoldNumberLabel As Visio.Shape
        Dim PlayerName As Visio.Shape
        Dim CoachFul As Visio.Shape
        Dim Px As Double
        Dim Py As Double

        TeamSheet = visioApplication.ActiveDocument.Pages(3).Shapes("Team Sheet")


        ' Sub-shape IDs are offsets from the value GetMainShapeID returns for the team sheet, so
        ' these names only resolve if that base matches the offsets.
        PlayerNumber = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 493 + GetMainShapeID(TeamSheet))
        FoldNumberLabel = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 2 + GetMainShapeID(TeamSheet))
        PlayerName = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 461 + GetMainShapeID(TeamSheet))
        TechnicalFoulDialog = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 16 + GetMainShapeID(TeamSheet))

        CoachFul = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 410 + GetMainShapeID(TeamSheet))
        shape = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 31 + GetMainShapeID(TeamSheet))

        Px = TeamSheet.Cells("PinX").ResultIU - TeamSheet.Cells("Width").ResultIU / 2
        Py = TeamSheet.Cells("PinY").ResultIU + TeamSheet.Cells("Height").ResultIU / 2

        ' The grid starts one CoachFul width right of the sheet's left edge and below four stacked
        ' header heights.
        Px = Px + CoachFul.Cells("Width").ResultIU

        Py = Py - (PlayerNumber.Cells("Height").ResultIU + FoldNumberLabel.Cells("Height").ResultIU + PlayerName.Cells("Height").ResultIU + TechnicalFoulDialog.Cells("Height").ResultIU)

        NewShapeX = Px + shape.Cells("Width").ResultIU / 2 + shape.Cells("Width").ResultIU * (TotalTechnical - 1)
        ' Here rows sit above Py: with a box height of 0.2, a coach lands at Py + 0.3 and a player
        ' at Py + 0.1, so the coach row is above the player row.
        If IsCoach Then
            NewShapeY = Py + shape.Cells("Height").ResultIU * 2 - shape.Cells("Height").ResultIU / 2
        Else
            NewShapeY = Py + shape.Cells("Height").ResultIU - shape.Cells("Height").ResultIU / 2
        End If

        Foul = DropFoulShape(NewShapeX, NewShapeY, "Foul", 3)

        Foul.Cells("User.FoulType").Formula = StringToFormula(TechnicalDescription)
        ' Runs only after the team sheet drop succeeds; if that drop or cell write throws, the
        ' official sheet gets no mark.
        CreateOfficialTechnicalFoulB(IsCoach, TechnicalDescription, TotalTechnical)

    End Sub

    ''' <summary>
    ''' Same placement scheme as the A method, measured to the B block further down page 4.
    ''' </summary>
    Public Sub CreateOfficialTechnicalFoulB(ByVal IsCoach As Boolean, ByVal TechnicalDescription As String, ByVal TotalTechnical As Integer)
        Dim NewShapeX, NewShapeY As Double
        Dim Foul As Visio.Shape = Nothing
        Dim OfficialScoreSheet As Visio.Shape
        Dim TechnicalFoulDialog As Visio.Shape
        Dim ScoreSheet As Visio.Shape
        Dim ScoreSheet1 As Visio.Shape
        Dim ScoreSheet2 As Visio.Shape
        Dim ScoreSheet3 As Visio.Shape
        Dim OfficialTechnicalFoulB As Visio.Shape
        Dim Px As Double
        Dim Py As Double

        OfficialScoreSheet = visioApplication.ActiveDocument.Pages(4).Shapes("Official Score Sheet")

        ScoreSheet1 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 2)
        ScoreSheet2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 16)
        ScoreSheet = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 48)
        ScoreSheet3 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 464)
        OfficialTechnicalFoulB = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 466)
        ' Sheet.486 is used only for its height in the vertical offset below.
        TechnicalFoulDialog = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 486)

        Px = OfficialScoreSheet.Cells("PinX").ResultIU - OfficialScoreSheet.Cells("Width").ResultIU / 2
        Py = OfficialScoreSheet.Cells("PinY").ResultIU + OfficialScoreSheet.Cells("Height").ResultIU / 2

        Px = Px + ScoreSheet.Cells("Width").ResultIU + ScoreSheet3.Cells("Width").ResultIU
        ' Moves down past one Sheet.2 height, two Sheet.16 heights, the Sheet.486 height and 38
        ' times Sheet.48's height.
        Py = Py - (ScoreSheet1.Cells("Height").ResultIU + ScoreSheet2.Cells("Height").ResultIU * 2 + TechnicalFoulDialog.Cells("Height").ResultIU + ScoreSheet.Cells("Height").ResultIU _
            * 38)

        ' Column choice follows the same 1-based count as in the A method.
        NewShapeX = Px + OfficialTechnicalFoulB.Cells("Width").ResultIU / 2 + OfficialTechnicalFoulB.Cells("Width").ResultIU * (TotalTechnical - 1)

        If IsCoach Then
            NewShapeY = Py - OfficialTechnicalFoulB.Cells("Height").ResultIU / 2
        Else
            NewShapeY = Py - OfficialTechnicalFoulB.Cells("Height").ResultIU - OfficialTechnicalFoulB.Cells("Height").ResultIU / 2
        End If

        Foul = DropFoulShape(NewShapeX, NewShapeY, "Foul", 4)

        Foul.Cells("User.FoulType").Formula = StringToFormula(TechnicalDescription)

    End Sub

#End Region


End Class
