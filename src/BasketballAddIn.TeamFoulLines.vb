' Draws a team-foul mark on a Visio score sheet. Each routine finds a host shape by name on a
' fixed page of the active document and adds up the Width and Height cells of its named sub-shapes
' to reach the corner of the foul boxes for the given period. It then steps right one box per foul
' number and sets the end points of the line shape returned by CreateFoulLine so that the line
' crosses that box. CreateTeamFoulB draws on page 3 and then passes the same foul and period to
' CreateOfficialTeamFoulB.
Imports Visio = Microsoft.Office.Interop.Visio

Partial Public Class BasketballAddIn
    Inherits Microsoft.Office.Tools.AddIn

#Region "Create Team Foul Line"
    ''' <summary>
    ''' Periods 1 and 3 share one column offset, and periods 2 and 4 share another. Periods 3 and 4
    ''' sit one box height lower, so the four periods form a two-by-two layout. A Period outside 1
    ''' to 4 matches no Case, so the mark is placed with no period offset.
    ''' </summary>
    Public Sub CreateOfficialTeamFoulA(TeamFoul As Integer, Period As Integer)
        Dim top As Double, left As Double
        Dim right As Double, bottom As Double

        Dim objOfficial As Visio.Shape 'shape on page 4
        Dim objOfficialCaption As Visio.Shape 'shape on page 4
        Dim objTeamCaption As Visio.Shape 'shape on page 4
        Dim objRowBox As Visio.Shape 'shape on page 4
        Dim objTimeOutCaption As Visio.Shape 'shape on page 4
        Dim objTimeOut As Visio.Shape 'shape on page 4
        Dim objAssistCaption As Visio.Shape 'shape on page 4
        Dim objAssist As Visio.Shape 'shape on page 4

        Dim objPriod As Visio.Shape 'shape on page 4
        Dim objPeriodBox As Visio.Shape 'shape on page 4
        Dim objCoach As Visio.Shape 'shape on page 4

        Dim objLine As Visio.Shape 'connector on page 4

        Dim objShape As Visio.Shape 'shape on page 4

        objShape = visioApplication.ActiveDocument.Pages(4).Shapes.Item("Official Score Sheet")

        Dim top1 As Double
        Dim left1 As Double

        ' Sub-shapes are looked up by fixed "Sheet.N" names and are used only for their Width and
        ' Height cells.
        objOfficialCaption = visioApplication.ActiveDocument.Pages(4).Shapes.Item("Sheet." & 2)
        objTeamCaption = visioApplication.ActiveDocument.Pages(4).Shapes.Item("Sheet." & 16)
        objRowBox = visioApplication.ActiveDocument.Pages(4).Shapes.Item("Sheet." & 48)
        objPriod = visioApplication.ActiveDocument.Pages(4).Shapes.Item("Sheet." & 486)
        objCoach = visioApplication.ActiveDocument.Pages(4).Shapes.Item("Sheet." & 487)
        objPeriodBox = visioApplication.ActiveDocument.Pages(4).Shapes.Item("Sheet." & 499)
        objTimeOutCaption = visioApplication.ActiveDocument.Pages(4).Shapes.Item("Sheet." & 502)
        objTimeOut = visioApplication.ActiveDocument.Pages(4).Shapes.Item("Sheet." & 533)
        objAssistCaption = visioApplication.ActiveDocument.Pages(4).Shapes.Item("Sheet." & 531)
        objAssist = visioApplication.ActiveDocument.Pages(4).Shapes.Item("Sheet." & 520)
        objOfficial = visioApplication.ActiveDocument.Pages(4).Shapes.Item("Sheet." & 517)

        objLine = Nothing

        ' PinX minus half Width and PinY plus half Height give the top-left corner when the pin
        ' sits at the shape's centre.
        left1 = objShape.Cells("PinX").ResultIU - (objShape.Cells("Width").ResultIU / 2)
        top1 = objShape.Cells("PinY").ResultIU + (objShape.Cells("Height").ResultIU / 2)
        Select Case Period
            Case 1
                left1 = left1 + objPriod.Cells("Width").ResultIU + objCoach.Cells("Width").ResultIU + _
                objPeriodBox.Cells("Width").ResultIU + objTimeOutCaption.Cells("Width").ResultIU + _
                objTimeOut.Cells("Width").ResultIU + objAssistCaption.Cells("Width").ResultIU + _
                objAssist.Cells("Width").ResultIU
                ' Moves down past the two caption heights and twenty row heights to the row that
                ' holds the foul boxes.
                top1 = top1 - objOfficialCaption.Cells("Height").ResultIU - objTeamCaption.Cells("Height").ResultIU - (objRowBox.Cells("Height").ResultIU * 20)

            Case 2
                ' Period 2 starts one more assist width plus four foul-box widths to the right of
                ' period 1, which is just past period 1's four boxes.
                left1 = left1 + objPriod.Cells("Width").ResultIU + objCoach.Cells("Width").ResultIU + _
                objPeriodBox.Cells("Width").ResultIU + objTimeOutCaption.Cells("Width").ResultIU + _
                objTimeOut.Cells("Width").ResultIU + objAssistCaption.Cells("Width").ResultIU + _
                (objAssist.Cells("Width").ResultIU * 2) + (objOfficial.Cells("Width").ResultIU * 4)
                top1 = top1 - objOfficialCaption.Cells("Height").ResultIU - objTeamCaption.Cells("Height").ResultIU - (objRowBox.Cells("Height").ResultIU * 20)

            Case 3
                left1 = left1 + objPriod.Cells("Width").ResultIU + objCoach.Cells("Width").ResultIU + _
                objPeriodBox.Cells("Width").ResultIU + objTimeOutCaption.Cells("Width").ResultIU + _
                objTimeOut.Cells("Width").ResultIU + objAssistCaption.Cells("Width").ResultIU + _
                objAssist.Cells("Width").ResultIU
                ' Same column as period 1, but one foul-box height lower.
                top1 = top1 - objOfficialCaption.Cells("Height").ResultIU - objTeamCaption.Cells("Height").ResultIU - (objRowBox.Cells("Height").ResultIU * 20) - (objOfficial.Cells("Height").ResultIU)

            Case 4
                left1 = left1 + objPriod.Cells("Width").ResultIU + objCoach.Cells("Width").ResultIU + _
                objPeriodBox.Cells("Width").ResultIU + objTimeOutCaption.Cells("Width").ResultIU + _
                objTimeOut.Cells("Width").ResultIU + objAssistCaption.Cells("Width").ResultIU + _
                (objAssist.Cells("Width").ResultIU * 2) + (objOfficial.Cells("Width").ResultIU * 4)
                top1 = top1 - objOfficialCaption.Cells("Height").ResultIU - objTeamCaption.Cells("Height").ResultIU - (objRowBox.Cells("Height").ResultIU * 20) - (objOfficial.Cells("Height").ResultIU)

        End Select
        ' Fixed small nudges left and down, applied after the period offset for every period
        ' alike.
        left1 = left1 - 0.02
        top1 = top1 - 0.01
        ' Foul number n lands n-1 box widths right of the start. For example, with a box width of
        ' 0.25, TeamFoul 3 gives left = left1 + 0.5 and right = left1 + 0.75.
        left = left1 + (objOfficial.Cells("Width").ResultIU * (TeamFoul - 1))
        right = left + objOfficial.Cells("Width").ResultIU
        bottom = top1 - objOfficial.Cells("Height").ResultIU
        'Get the id of the line we just dropped on this page 
        top = top1

        ' BeginX/BeginY is the box's bottom-left corner and EndX/EndY its top-right corner, so the
        ' line runs diagonally across the box.
        objLine = Me.CreateFoulLine(4)
        objLine.Cells("BeginX").Formula = left
        objLine.Cells("EndX").Formula = right
        objLine.Cells("BeginY").Formula = bottom
        objLine.Cells("EndY").Formula = top
    End Sub

    Public Sub CreateTeamFoulB(TeamFoul As Integer, Period As Integer)
        Dim top As Double, left As Double
        Dim right As Double, bottom As Double
        Dim objShape As Visio.Shape 'shape on page 3
        Dim objPTS As Visio.Shape 'shape on page 3
        Dim objTORebound As Visio.Shape 'shape on page 3
        Dim objHomeRebound As Visio.Shape 'shape on page 3
        Dim objFoulShape As Visio.Shape 'shape on page 3
        Dim objLine As Visio.Shape 'connector on page 3

        Dim top1 As Double
        Dim left1 As Double

        objShape = visioApplication.ActiveDocument.Pages(3).Shapes.Item("Team Sheet")
        ' These sub-shape names are the main shape's ID plus a fixed offset, so they follow the ID
        ' that GetMainShapeID returns for "Team Sheet".
        objPTS = visioApplication.ActiveDocument.Pages(3).Shapes.Item("Sheet." & (448 + GetMainShapeID(objShape)))
        objTORebound = visioApplication.ActiveDocument.Pages(3).Shapes.Item("Sheet." & (432 + GetMainShapeID(objShape)))
        objHomeRebound = visioApplication.ActiveDocument.Pages(3).Shapes.Item("Sheet." & (436 + GetMainShapeID(objShape)))
        objFoulShape = visioApplication.ActiveDocument.Pages(3).Shapes.Item("Sheet." & (433 + GetMainShapeID(objShape)))
        objLine = Nothing

        left1 = objShape.Cells("PinX").ResultIU - (objShape.Cells("Width").ResultIU / 2)
        ' This routine starts from the bottom edge, since PinY minus half Height, and moves up.
        ' The page 4 routine starts from the top edge and moves down.
        top1 = objShape.Cells("PinY").ResultIU - (objShape.Cells("Height").ResultIU / 2)
        Select Case Period
            Case 1
                left1 = left1 + objPTS.Cells("Width").ResultIU + objHomeRebound.Cells("Width").ResultIU
                ' Periods 1 and 2 raise the top by the PTS height, while periods 3 and 4 use the
                ' TORebound height, so the two pairs sit on different rows.
                top1 = top1 + objPTS.Cells("Height").ResultIU
            Case 2
                ' Periods 2 and 4 start one TORebound width further right than periods 1 and 3.
                left1 = left1 + objPTS.Cells("Width").ResultIU + objTORebound.Cells("Width").ResultIU + objHomeRebound.Cells("Width").ResultIU
                top1 = top1 + objPTS.Cells("Height").ResultIU
            Case 3
                left1 = left1 + objPTS.Cells("Width").ResultIU + objHomeRebound.Cells("Width").ResultIU
                top1 = top1 + objTORebound.Cells("Height").ResultIU
            Case 4
                left1 = left1 + objPTS.Cells("Width").ResultIU + objTORebound.Cells("Width").ResultIU + objHomeRebound.Cells("Width").ResultIU
                top1 = top1 + objTORebound.Cells("Height").ResultIU
        End Select
        left = left1 + (objFoulShape.Cells("Width").ResultIU * (TeamFoul - 1))
        right = left + objFoulShape.Cells("Width").ResultIU
        ' The bottom is one foul-box height below the computed top, and the line again runs from
        ' bottom-left to top-right.
        bottom = top1 - objFoulShape.Cells("Height").ResultIU
        'Get the id of the line we just dropped on this page 
        top = top1

        objLine = Me.CreateFoulLine(3)
        objLine.Cells("BeginX").Formula = left
        objLine.Cells("EndX").Formula = right
        objLine.Cells("BeginY").Formula = bottom
        objLine.Cells("EndY").Formula = top
        ' Called only after the page 3 line has been placed, with the same TeamFoul and Period
        ' values.
        CreateOfficialTeamFoulB(TeamFoul, Period)

    End Sub
#End Region
End Class
