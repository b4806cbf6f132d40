' Marks a team's unused timeouts on the "Score Sheet" shape of page 1 and handles the full-timeout
' button. Both fill routines locate shapes by adding fixed offsets to the score box's main shape
' ID. They then walk seven timeout cells and call LineEmptyCell on each cell whose User.TimeOut
' value is zero. The click handler sets shared flags in Common, shows the timeout dialog, and
' creates a timeout for team A or B inside one undo scope.
Imports Microsoft.Office.Core
Imports Microsoft.Office.Tools
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Visio
Imports System.Threading
Partial Public Class frmActionWindowJ
    Inherits System.Windows.Forms.Form



    Sub FillUnusedTimeOutA()
        Dim ScoreBox As Visio.Shape = visioApplication.ActiveDocument.Pages(1).Shapes("Score Sheet")
        Dim ss As Visio.Shape
        ' Shape names are "Sheet." plus an offset plus the main ID, so a main ID of 100 gives
        ' "Sheet.128".
        Dim ssdrawingobject As Visio.Shape = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 28 + Common.GetMainShapeID(ScoreBox))
        Dim sscolors As Visio.Shape
        Dim ssdrawingobject2 As Visio.Shape
        Dim ssno As Integer

        Dim UStartX As Double
        Dim UStartY As Double
        Dim LStartX As Double
        Dim LStartY As Double
        Dim RStartX As Double
        Dim RStartY As Double


        sscolors = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 701 + Common.GetMainShapeID(ScoreBox))
        ssdrawingobject2 = Nothing
        ss = Nothing
        ssno = 701 + Common.GetMainShapeID(ScoreBox)

        Dim SLPinX As Double = 0.0
        Dim SLPinY As Double = 0.0
        RStartX = 0.0
        LStartX = 0.0
        RStartY = 0.0
        LStartY = 0.0
        ' Turns the centre pin into the top-left corner: PinX 5 and Width 4 give a left edge of 3.
        SLPinX = (ScoreBox.Cells("PinX").ResultIU - (ScoreBox.Cells("Width").ResultIU / 2))
        SLPinY = (ScoreBox.Cells("PinY").ResultIU + (ScoreBox.Cells("Height").ResultIU / 2))

        ' The row starts six colour-cell widths left of that edge; with left 3, width 4 and cell
        ' width 0.25, UStartX is 5.5.
        UStartX = SLPinX + (ssdrawingobject.Cells("Width").ResultIU) - sscolors.Cells("Width").ResultIU * (6)
        UStartY = (SLPinY - ssdrawingobject.Cells("Height").ResultIU + sscolors.Cells("Height").ResultIU)


        ' Seven cells, where position n pairs with shape ID ssno - n, so positions count up while
        ' IDs count down.
        For n = 0 To 6

            ss = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & ssno - n)

            ' CInt rounds the value, so any User.TimeOut that rounds to a nonzero number counts as
            ' used and is skipped.
            If CInt(ss.Cells("User.TimeOut").ResultIU) = 0 Then


                RStartX = UStartX + (ss.Cells("Width").ResultIU * (n))
                LStartX = RStartX + ss.Cells("Width").ResultIU
                RStartY = UStartY
                LStartY = UStartY - sscolors.Cells("Height").ResultIU


                ' THEMEGUARD stops the document theme from replacing the RGB(0,0,0) black passed
                ' as the line colour.
                LineEmptyCell(RStartX, RStartY, sscolors, "=THEMEGUARD(RGB(0,0,0))")
            End If
        Next

    End Sub
    Sub FillUnusedTimeOutB()
        Dim ScoreBox As Visio.Shape = visioApplication.ActiveDocument.Pages(1).Shapes("Score Sheet")
        Dim ss As Visio.Shape
        Dim ssdrawingobject As Visio.Shape = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 28 + Common.GetMainShapeID(ScoreBox))
        Dim sscolors As Visio.Shape
        Dim ssdrawingobject2 As Visio.Shape
        Dim sscolors2 As Visio.Shape
        Dim ssno As Integer

        Dim UStartX As Double
        Dim UStartY As Double
        Dim LStartX As Double
        Dim LStartY As Double
        Dim RStartX As Double
        Dim RStartY As Double
        Dim newdrawing As Visio.Shape

        sscolors = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 701 + Common.GetMainShapeID(ScoreBox))
        ssdrawingobject2 = Nothing
        ss = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1093 + Common.GetMainShapeID(ScoreBox))
        sscolors2 = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1106 + Common.GetMainShapeID(ScoreBox))
        newdrawing = Nothing
        ' Team B's timeout shapes use offset 890 instead of 701, while the geometry still comes
        ' from sscolors at 701.
        ssno = 890 + Common.GetMainShapeID(ScoreBox)

        Dim SLPinX As Double = 0.0
        Dim SLPinY As Double = 0.0
        RStartX = 0.0
        LStartX = 0.0
        RStartY = 0.0
        LStartY = 0.0
        SLPinX = (ScoreBox.Cells("PinX").ResultIU - (ScoreBox.Cells("Width").ResultIU / 2))
        SLPinY = (ScoreBox.Cells("PinY").ResultIU + (ScoreBox.Cells("Height").ResultIU / 2))

        UStartX = (SLPinX + (ssdrawingobject.Cells("Width").ResultIU) - sscolors.Cells("Width").ResultIU * 6)
        ' Team B's row sits lower by the heights of ssdrawingobject, ss and sscolors2, then moves
        ' up by one colour-cell height.
        UStartY = (SLPinY - ssdrawingobject.Cells("Height").ResultIU - ss.Cells("Height").ResultIU - sscolors2.Cells("Height").ResultIU + sscolors.Cells("Height").ResultIU)
        ' Moves the start down by a further 0.005 internal units.
        UStartY -= 0.005


        For n = 0 To 6

            newdrawing = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & ssno - n)
            If CInt(newdrawing.Cells("User.TimeOut").ResultIU) = 0 Then
                RStartX = UStartX + (newdrawing.Cells("Width").ResultIU * (n))
                LStartX = RStartX + (newdrawing.Cells("Width").ResultIU)
                RStartY = UStartY
                LStartY = UStartY - sscolors.Cells("Height").ResultIU
                LineEmptyCell(RStartX, RStartY, sscolors, "=THEMEGUARD(RGB(0,0,0))")
            End If
        Next
    End Sub


    Private Sub cmdFullTimeout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFullTimeout.Click
        Dim oUndoScope As Integer
        Dim ScoreBox As Visio.Shape = visioApplication.ActiveDocument.Pages(1).Shapes("Score Sheet")
        Dim ss As Visio.Shape = Nothing
        Dim ToForm As New frmTimeoutJ
        If Common.GameEnded = False Then
            ' The undo scope opens before the dialog and closes even when the dialog is cancelled,
            ' so any timeout created counts as one undo step.
            oUndoScope = visioApplication.BeginUndoScope("Timout")
            Common.TimeoutLoading = False
            Common.TimeoutDropped = True

            If TabSelected() = 0 Then
                ' The flag is preset to cancelled, so a timeout is created only if the dialog sets
                ' it back to False.
                Common.isCanceled = True
                ToForm.ShowDialog()
                If Common.isCanceled = False Then CreateTimeOutA(Common.TimeoutTime.Min, Common.TimeoutTime.Sec)


            Else
                Common.isCanceled = True
                ToForm.ShowDialog()
                If Common.isCanceled = False Then CreateTimeOutB(Common.TimeoutTime.Min, Common.TimeoutTime.Sec)

            End If

            visioApplication.EndUndoScope(oUndoScope, True)
        End If
        ' The dialog form is disposed on every path, including when the game has ended and it was
        ' never shown.
        ToForm.Dispose()
    End Sub
End Class
