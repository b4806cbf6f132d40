' Marks the end of a quarter for team A on two Visio pages: a horizontal underline and a circle at
' the team's current score on the "Score Sheet" of page 1, then a vertical bar and a circle at the
' same score on the "Running Score" of page 5. EndQuarterA reads the score from the sheet's
' User.TeamAScore cell, draws on page 1 and passes that score on to EndQuarterRunningA. Both
' methods place shapes by adding widths and heights of fixed reference cells to the edges of the
' sheet, so those cells must keep their sizes and IDs. When EndGame is true, each mark gets a
' second parallel line.
Imports System.Drawing.Drawing2D
Imports ADODB
Imports System.Math

Imports Microsoft.Office.Interop



Imports Microsoft.Office.Interop.Visio
Imports VB = Microsoft.VisualBasic


Partial Public Class frmActionWindowJ
    Inherits System.Windows.Forms.Form

#Region "End Quarter Code"

    ''' <summary>
    ''' Page-1 reference cells are found by adding fixed offsets to the Score Sheet's main shape ID,
    ''' so the sheet must keep its internal shape numbering.
    ''' </summary>
    Public Sub EndQuarterA(ByVal Quarter As Integer, ByVal EndGame As Boolean)
        Dim xscale As Double
        Dim xsave As Double
        Dim ysave As Double

        Dim x As Integer
        Dim y As Integer

        Dim xPosition As Double
        Dim yPosition As Double

        Dim ColorString As String

        Dim Count As Integer

        Dim xBegin As Double
        Dim xEnd As Double
        Dim yBegin As Double
        Dim yEnd As Double
        Dim yScore As Double

        Dim shape As Shape
        Dim shapeb As Shape
        Dim shapec As Shape
        Dim shaped As Shape
        Dim shapee As Shape
        Dim shapef As Shape

        ' The underline is created before any position is known; its cells are filled once the
        ' score's row has been found.
        Dim MyLine As Shape = CreateLine()
        shapee = Nothing
        shapef = Nothing

        shape = visioApplication.ActiveDocument.Pages(1).Shapes("Score Sheet")
        shapeb = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & (1 + 1 + Common.GetMainShapeID(shape)))

        shapec = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & (1138 + 1 + Common.GetMainShapeID(shape)))
        Count = 0


        shaped = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & (38 + 1 + Common.GetMainShapeID(shape)))
        shapee = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & (40 + 1 + Common.GetMainShapeID(shape)))

        y = 358 + 1 + Common.GetMainShapeID(shape)

        ' The score is laid out in three column bands of 53 rows: 1–53, 54–106 and 107–159. A
        ' score above 159, or one of zero or less, matches no branch, so xsave, Count and xscale
        ' stay zero.
        x = CInt(shape.Cells("User.TeamAScore").ResultIU)
        xPosition = shape.Cells("PinX").ResultIU + ((shape.Cells("Width").ResultIU) / 2)

        If x <= 53 Then
            xsave = xPosition - shapeb.Cells("Width").ResultIU

            ' Count is the 1-based row inside the band; each later band moves two pairs of shaped
            ' and shapee widths to the right, and xscale adds a small horizontal nudge to the
            ' circle for that band.
            Count = x
            xscale = 0.0

        ElseIf x > 53 And x <= 106 Then
            xsave = xPosition - shapeb.Cells("Width").ResultIU + shaped.Cells("Width").ResultIU * 2 + shapee.Cells("Width").ResultIU * 2

            Count = x - 53
            xscale = 0.005


        ElseIf x > 106 And x <= 159 Then
            xsave = xPosition - shapeb.Cells("Width").ResultIU + shaped.Cells("Width").ResultIU * 4 + shapee.Cells("Width").ResultIU * 4

            Count = x - 106
            xscale = 0.015

        End If

        ' The top edge of the sheet, minus the heights of the two header cells (shapeb and
        ' shapec), gives the top of the first score row.
        yPosition = shape.Cells("PinY").ResultIU + ((shape.Cells("Height").ResultIU) / 2)

        ysave = yPosition - (shapeb.Cells("Height").ResultIU + shapec.Cells("Height").ResultIU)

        xBegin = xsave + shapee.Cells("Width").ResultIU / 2


        yPosition = shape.Cells("PinY").ResultIU + ((shape.Cells("Height").ResultIU) / 2)

        ysave = yPosition - (shapeb.Cells("Height").ResultIU + shapec.Cells("Height").ResultIU)

        xBegin = xsave

        ' Rows step down by shaped's height, e.g. a score of 60 falls in band two with Count 7, so
        ' yBegin = ysave − 6 × row height.
        yBegin = ysave - (shaped.Cells("Height").ResultIU * (Count - 1))


        ' The line spans one shaped plus one shapee width and lies at the bottom edge of the
        ' score's row.
        xEnd = xBegin + shaped.Cells("Width").ResultIU + shapee.Cells("Width").ResultIU
        yEnd = yBegin - shapee.Cells("Height").ResultIU

        ' yScore equals yEnd, so BeginY and EndY are the same and the line is horizontal.
        yScore = yEnd

        MyLine.Cells("BeginX").Formula = CStr(xBegin)
        MyLine.Cells("EndX").Formula = CStr(xEnd)
        MyLine.Cells("BeginY").Formula = CStr(yEnd)
        MyLine.Cells("EndY").Formula = CStr(yScore)
        MyLine.Cells("LineWeight").Formula = (Database.StringToFormula("=2.16 pt"))

        ' Quarters 1 and 3 are marked in red, all others in black; the same colour is reused for
        ' the circle and the end-game line.
        If Quarter = 1 Or Quarter = 3 Then
            ColorString = Database.StringToFormula("=THEMEGUARD(RGB(255,0,0))")

        Else
            ColorString = Database.StringToFormula("=THEMEGUARD(RGB(0,0,0))")

        End If
        MyLine.Cells("LineColor").Formula = ColorString


        shapef = CreateCircle(0, "4.0 mm", "4.0 mm", ColorString)

        ' The circle is centred vertically in the score's row and horizontally in the shapee
        ' column that follows the shaped cell.
        shapef.Cells("PinX").Formula = CStr(xBegin + shaped.Cells("Width").ResultIU + (shapee.Cells("Width").ResultIU / 2) + xscale)
        shapef.Cells("PinY").Formula = CStr(yBegin - (shaped.Cells("Height").ResultIU / 2))

        ' At game end a second line of the same colour is drawn 0.04 drawing units below the
        ' first, giving a double underline.
        If EndGame = True Then
            Dim shapeg As Shape
            shapeg = CreateLine()

            shapeg.Cells("BeginX").Formula = CStr(xBegin)
            shapeg.Cells("EndX").Formula = CStr(xEnd)
            shapeg.Cells("BeginY").Formula = CStr(yEnd - 0.04)
            shapeg.Cells("EndY").Formula = CStr(yScore - 0.04)
            shapeg.Cells("LineWeight").Formula = (Database.StringToFormula("=2 pt"))
            shapeg.Cells("LineColor").Formula = (ColorString)

        End If

        ' The running-score mark on page 5 uses the same score x.
        EndQuarterRunningA(CreateFoulLine(5), x, EndGame)


    End Sub
    ''' <summary>
    ''' Draws on page 5 at fixed shape names, so it depends on that page's shape IDs staying as they
    ''' are; the shape passed in as shapex becomes the vertical bar.
    ''' </summary>
    Public Sub EndQuarterRunningA(ByVal shapex As Shape, ByVal Points As Integer, ByVal EndGame As Boolean)

        Dim shape As Shape
        Dim shapeb As Shape

        Dim shaped As Shape
        Dim shapee As Shape
        Dim shapef As Shape
        Dim shapeh As Shape
        Dim Count As Integer
        Dim x As Double
        Dim y As Double
        Dim Centerlinescale2 As Double

        Dim xbegin As Double
        Dim xEnd As Double
        Dim ybegin As Double
        Dim yEnd As Double

        shape = visioApplication.ActiveDocument.Pages(5).Shapes("Running Score")
        shapeb = visioApplication.ActiveDocument.Pages(5).Shapes("Sheet." & 6)
        shaped = visioApplication.ActiveDocument.Pages(5).Shapes("Sheet." & 31)
        shapee = visioApplication.ActiveDocument.Pages(5).Shapes("Sheet." & 32)
        shapef = visioApplication.ActiveDocument.Pages(5).Shapes("Sheet." & 823)

        Count = 0
        Centerlinescale2 = 0

        shapeh = Nothing

        ' x and y are the left and top edges of the Running Score shape.
        x = shape.Cells("PinX").ResultIU - shape.Cells("Width").ResultIU / 2
        y = shape.Cells("PinY").ResultIU + (shape.Cells("Height").ResultIU / 2)

        xbegin = (x + shaped.Cells("Width").ResultIU + shapee.Cells("Width").ResultIU)

        xEnd = xbegin + shapef.Cells("Width").ResultIU

        ybegin = (y - shapeb.Cells("Height").ResultIU)
        yEnd = ybegin - shapef.Cells("Height").ResultIU

        ' Points are grouped in blocks of 31 cells across. Count is the 0-based column within the
        ' block, and each block sits six cell heights below the one before: offsets of 2, 8, 14 …
        ' 32 heights. Points outside 1–186 leave Count and the offset at zero.
        If Points >= 1 And Points <= 31 Then

            Count = Points - 1
            Centerlinescale2 = shapef.Cells("Height").ResultIU * 2

        ElseIf Points >= 32 And Points <= 62 Then

            Count = Points - 31 - 1
            Centerlinescale2 = shapef.Cells("Height").ResultIU * 8

        ElseIf Points >= 63 And Points <= 93 Then

            Count = Points - 62 - 1
            Centerlinescale2 = shapef.Cells("Height").ResultIU * 14

        ElseIf Points >= 94 And Points <= 124 Then

            Count = Points - 93 - 1
            Centerlinescale2 = shapef.Cells("Height").ResultIU * 20

        ElseIf Points >= 125 And Points <= 155 Then

            Count = Points - 124 - 1
            Centerlinescale2 = shapef.Cells("Height").ResultIU * 26

        ElseIf Points >= 156 And Points <= 186 Then

            Count = Points - 155 - 1
            Centerlinescale2 = shapef.Cells("Height").ResultIU * 32

        End If

        ' The start is moved right by Count cell widths, e.g. 40 points gives block two, Count 8
        ' and eight widths.
        xbegin = +xbegin + (shapef.Cells("Width").ResultIU * (Count))
        xEnd = xbegin + shapef.Cells("Width").ResultIU


        ' Adding back two heights means the first block begins directly under shapeb. The bar then
        ' spans three cell heights downward.
        ybegin = (y - shapeb.Cells("Height").ResultIU) - Centerlinescale2 + (shapef.Cells("Height").ResultIU * 2)
        yEnd = ybegin - (shapef.Cells("Height").ResultIU * 3)

        ' yEnd + h/2 is the centre of the third cell in the span, so the circle sits in the lowest
        ' of the three cells under the score's column.
        shapeh = CreateOfficialCircle(0, "4.5 mm", "4.5 mm", "=THEMEGUARD(RGB(0,0,0))", 5)
        shapeh.Cells("Pinx").Formula = CStr(xbegin + shapef.Cells("Width").ResultIU / 2 - 0.005)
        shapeh.Cells("Piny").Formula = CStr(ybegin + shapef.Cells("Height").ResultIU / 2 + 0.005 - shapef.Cells("Height").ResultIU * 3)

        ' The bar runs vertically along the right edge of the score's cell, at xEnd.
        shapex.Cells("BeginX").Formula = CStr(xEnd)
        shapex.Cells("EndX").Formula = CStr(xEnd)
        shapex.Cells("BeginY").Formula = CStr(ybegin)
        shapex.Cells("EndY").Formula = CStr(yEnd)
        shapex.Cells("LineWeight").Formula = (Database.StringToFormula("2 pt"))

        ' At game end a second bar is drawn 0.05 drawing units to the right, doubling the mark.
        If EndGame = True Then
            Dim myshapex As Shape = Nothing
            myshapex = CreateFoulLine(5)

            myshapex.Cells("BeginX").Formula = CStr(xEnd + 0.05)
            myshapex.Cells("EndX").Formula = CStr(xEnd + 0.05)
            myshapex.Cells("BeginY").Formula = CStr(ybegin)
            myshapex.Cells("EndY").Formula = CStr(yEnd)
            myshapex.Cells("LineWeight").Formula = (Database.StringToFormula("2 pt"))

        End If

        Exit Sub
    End Sub

#End Region

End Class
