' Places dropped timeout and foul shapes on the score sheet shape of the active Visio page and
' keeps running counts in the score sheet's User cells. Each drop handler looks up fixed layout
' shapes by name and adds up their widths and heights to find where a row starts. It then offsets
' the dropped shape by the number of items already recorded and increments that count.
' isFoulInCoordinates finds the player row under a dropped foul, asks for a time through frmFoul,
' places the foul by that player's foul count, and records team fouls through PositionFoul and
' TeamFouls. ScoringByPeriods adds points to a per-period total and reports the running score for
' the shared PlayerNo field, which isFoulInCoordinates also assigns.
Imports ADODB
Imports Microsoft.Office.Interop
Partial Public NotInheritable Class BasketballAddIn
    Inherits Microsoft.Office.Tools.AddIn

    ''' <summary>
    ''' Moves a dropped full-timeout shape into the next free slot of its row and counts it in
    ''' User.FullTimeOut on the score sheet.
    ''' </summary>
    Sub DropTimeoutFull(ByVal Shape As Visio.Shape)
        Dim ScoreSheet, FullTimeOut As Visio.Shape
        Dim Sides As Visio.Shape
        Dim ThickBorder As Visio.Shape
        Dim NoBackBoard As Visio.Shape
        Dim Court As Visio.Shape
        Dim Team1, Team2 As Visio.Shape
        ScoreSheet = visioApplication.ActivePage.Shapes(ShapeScoreSheet)
        Team1 = visioApplication.ActivePage.Shapes("Sheet.862")
        Team2 = visioApplication.ActivePage.Shapes("Sheet.252")
        Court = visioApplication.ActivePage.Shapes("Sheet.253")
        FullTimeOut = visioApplication.ActivePage.Shapes("Sheet.477")
        ThickBorder = visioApplication.ActivePage.Shapes("Sheet.512")
        Sides = visioApplication.ActivePage.Shapes("Sheet.464")
        NoBackBoard = visioApplication.ActivePage.Shapes("Sheet.521")
        ' Horizontal offset of the row from the score sheet's left edge, taken from the widths of
        ' two layout shapes.
        Dim LeftOfShapes As Double = Sides.Cells("Width").ResultIU + FullTimeOut.Cells("Width").ResultIU
        ' Vertical distance from the score sheet's upper edge down to the row: the two team
        ' blocks, fifteen times the height of the Sheet.253 shape, and two more heights.
        Dim scoresheetHeight As Double = Team1.Cells("Height").ResultIU + Team2.Cells("Height").ResultIU + _
                                         Court.Cells("Height").ResultIU * 15 + FullTimeOut.Cells("Height").ResultIU + _
                                         ThickBorder.Cells("Height").ResultIU
        Dim top As Double
        Dim left As Double

        left = ScoreSheet.Cells("Pinx").ResultIU - (ScoreSheet.Cells("Width").ResultIU / 2) + _
                LeftOfShapes
        top = ScoreSheet.Cells("Piny").ResultIU + _
                  (ScoreSheet.Cells("Height").ResultIU / 2) - scoresheetHeight

        ' The count is read before it is incremented, so the first timeout lands in slot 0 at the
        ' row's left edge.
        Dim FullTimeOutVal As Integer = ScoreSheet.Cells("User.FullTimeOut").ResultIU
        Dim NewPositionX As Double
        Dim NewPositionY As Double


        ' For example, with two timeouts recorded, a slot width of 0.2 and a shape width of 0.2,
        ' the pin goes to left + 0.4 + 0.1, so the shape's left side sits at left + 0.4.
        NewPositionX = left + _
                        NoBackBoard.Cells("Width").ResultIU * FullTimeOutVal + _
                        Shape.Cells("Width").ResultIU / 2

        ' Subtracting half the shape's height puts the shape's upper side on the row top.
        NewPositionY = top - Shape.Cells("Height").ResultIU / 2
        Shape.Cells("Pinx").Formula = NewPositionX
        Shape.Cells("Piny").Formula = NewPositionY
        ' The count is incremented only after placement, so each later drop moves one slot width
        ' further right; nothing here limits the count.
        ScoreSheet.Cells("User.FullTimeOut").Formula = ScoreSheet.Cells("User.FullTimeOut").ResultIU + 1
    End Sub
    ''' <summary>
    ''' Follows the same steps as DropTimeoutFull, with a wider left offset, a different slot-width
    ''' shape and the separate counter User.20SecTimeOut.
    ''' </summary>
    Sub DropTimeout20Sec(ByVal Shape As Visio.Shape)
        Dim ScoreSheet, Timeout20 As Visio.Shape
        Dim NoBackBoard As Visio.Shape
        Dim Sides As Visio.Shape
        Dim ThickBorder As Visio.Shape
        Dim CourtLines As Visio.Shape
        Dim Court As Visio.Shape
        Dim ThinBorder As Visio.Shape
        Dim Team1, Team2 As Visio.Shape
        ScoreSheet = visioApplication.ActivePage.Shapes(ShapeScoreSheet)
        Team1 = visioApplication.ActivePage.Shapes("Sheet.862")
        Team2 = visioApplication.ActivePage.Shapes("Sheet.252")
        Court = visioApplication.ActivePage.Shapes("Sheet.253")
        Timeout20 = visioApplication.ActivePage.Shapes("Sheet.477")
        ThickBorder = visioApplication.ActivePage.Shapes("Sheet.512")
        Sides = visioApplication.ActivePage.Shapes("Sheet.464")
        ThinBorder = visioApplication.ActivePage.Shapes("Sheet.521")
        CourtLines = visioApplication.ActivePage.Shapes("Sheet.528")
        NoBackBoard = visioApplication.ActivePage.Shapes("Sheet.532")

        ' The offset adds seven widths of the Sheet.521 shape and one of Sheet.528 to the
        ' full-timeout offset, so this row starts further right.
        Dim LeftOfFullTimeOut As Double = Sides.Cells("Width").ResultIU + _
                                    Timeout20.Cells("Width").ResultIU + _
                                    ThinBorder.Cells("Width").ResultIU * 7 + _
                                    CourtLines.Cells("Width").ResultIU

        Dim scoresheetHeight As Double = Team1.Cells("Height").ResultIU + _
                                        Team2.Cells("Height").ResultIU + _
                                        Court.Cells("Height").ResultIU * 15 + _
                                        Timeout20.Cells("Height").ResultIU + _
                                        ThickBorder.Cells("Height").ResultIU

        Dim top As Double
        Dim left As Double

        left = ScoreSheet.Cells("Pinx").ResultIU - (ScoreSheet.Cells("Width").ResultIU / 2) + LeftOfFullTimeOut
        top = ScoreSheet.Cells("Piny").ResultIU + (ScoreSheet.Cells("Height").ResultIU / 2) - scoresheetHeight

        Dim Timeout20sec As Integer = ScoreSheet.Cells("User.20SecTimeOut").ResultIU
        Dim NewPositionX As Double
        Dim NewPositionY As Double

        NewPositionX = left + _
                        NoBackBoard.Cells("Width").ResultIU * Timeout20sec + _
                        Shape.Cells("Width").ResultIU / 2

        NewPositionY = top - Shape.Cells("Height").ResultIU / 2
        Shape.Cells("Pinx").Formula = NewPositionX
        Shape.Cells("Piny").Formula = NewPositionY
        ScoreSheet.Cells("User.20SecTimeOut").Formula = ScoreSheet.Cells("User.20SecTimeOut").ResultIU + 1
    End Sub
    ''' <summary>
    ''' Returns True only when a dropped foul falls on a numbered player row, the dialog is
    ''' confirmed and the player has fewer than five fouls. In every other case it returns False and
    ''' leaves the shape where it was dropped.
    ''' </summary>
    Function isFoulInCoordinates(ByVal Shape As Visio.Shape) As Boolean
        Dim j As Integer
        ' Player rows are looked up by name from this base, so j from 0 to 14 gives Sheet.237 to
        ' Sheet.251, and the matching rows that hold the player names are Sheet.253 to Sheet.267.
        Dim shapeID As Integer = 237
        Dim ScoreSheet, Team1, Team2 As Visio.Shape
        Dim ThinBorder As Visio.Shape
        Dim PlayerRow, DeletePlayerRow As Visio.Shape
        ScoreSheet = visioApplication.ActivePage.Shapes(ShapeScoreSheet)
        Team1 = visioApplication.ActivePage.Shapes("Sheet.862")
        Team2 = visioApplication.ActivePage.Shapes("Sheet.252")
        ThinBorder = visioApplication.ActivePage.Shapes("Sheet.13")
        PlayerRow = Nothing
        DeletePlayerRow = Nothing
        'Scoresheet box size
        Dim scoresheetHeight As Double = Team1.Cells("Height").ResultIU + _
                                        Team2.Cells("Height").ResultIU
        Dim BoxHeight, BoxThin, thinBorderHeight As Double
        Dim scoresheetLeft As Double = ScoreSheet.Cells("Pinx").ResultIU - (ScoreSheet.Cells("Width").ResultIU / 2)
        Dim scoresheetTop As Double = ScoreSheet.Cells("Piny").ResultIU - (ScoreSheet.Cells("Height").ResultIU / 2)
        Dim scoresheetRight As Double = ScoreSheet.Cells("Pinx").ResultIU + (ScoreSheet.Cells("Width").ResultIU / 2)
        Dim scoresheetBottom As Double = ScoreSheet.Cells("Piny").ResultIU + (ScoreSheet.Cells("Height").ResultIU / 2)
        
        ' Edges of the dropped shape's box, computed the same way, so any overlap with the score
        ' sheet counts as inside.
        Dim left As Double = Shape.Cells("Pinx").ResultIU - (Shape.Cells("Width").ResultIU / 2)
        Dim top As Double = Shape.Cells("Piny").ResultIU - (Shape.Cells("Height").ResultIU / 2)
        Dim right As Double = Shape.Cells("Pinx").ResultIU + (Shape.Cells("Width").ResultIU / 2)
        Dim bottom As Double = Shape.Cells("Piny").ResultIU + (Shape.Cells("Height").ResultIU / 2)
 
        Dim BorderY As Double

        isFoulInCoordinates = False

        'Dropped shape must be inside the box size of the scoresheet
        If right > scoresheetLeft And left < scoresheetRight And (bottom > scoresheetTop And top < scoresheetBottom) Then
            For j = 0 To 14
                PlayerRow = visioApplication.ActivePage.Shapes("Sheet." & shapeID + j)
                DeletePlayerRow = visioApplication.ActivePage.Shapes("Sheet." & (shapeID + 16) + j)
                'Scorebox dimension
                BoxHeight = PlayerRow.Cells("Height").ResultIU
                BoxThin = ThinBorder.Cells("Width").ResultIU
                thinBorderHeight = ThinBorder.Cells("Height").ResultIU
                ' Each row's top moves down by one row height per index, starting below the two
                ' team blocks. Row 2, for example, starts 2 × BoxHeight below them.
                scoresheetTop = (ScoreSheet.Cells("Piny").ResultIU + ScoreSheet.Cells("Height").ResultIU / 2) - scoresheetHeight - BoxHeight * j
                scoresheetBottom = scoresheetTop - BoxHeight

                BorderY = Shape.Cells("Piny").ResultIU
                ' Only the pin's Y value picks the row. The X position inside the sheet is not
                ' checked again.
                If BorderY < scoresheetTop And BorderY > scoresheetBottom Then

                    ' A row whose number formula is not numeric gets no foul, but Exit For still
                    ' ends the search at that row.
                    If IsNumeric(PlayerRow.Cells("Prop.Number").Formula) Then
                        Dim frm As New frmFoul()
                        PlayerNo = PlayerRow.Cells("Prop.Number").ResultIU
                        ' The name comes from the companion row 16 shapes further on, while the
                        ' number comes from PlayerRow.
                        PlayerName = FormulaToString(DeletePlayerRow.Cells("Prop.PlayerName").Formula)

                        Dim foulCounter As Integer = PlayerRow.Cells("User.TotalFouls").ResultIU

                        ' isCanceled is set to True before the modal dialog, so the foul is
                        ' recorded only if something sets it to False while ShowDialog runs.
                        isCanceled = True

                        frm.lblNo.Text = PlayerNo
                        frm.lblName.Text = PlayerName
                        frm.ShowDialog()

                        If isCanceled = False Then
                            ' The "##00" format pads to at least two digits, so minute 5 and
                            ' second 7 are stored as "05:07".
                            Shape.Cells("User.FoulTime").Formula = StringToFormula(Format(FoulTime.Min, "##00") & ":" & _
                                                                                   Format(FoulTime.Sec, "##00"))

                            If foulCounter < 5 Then
                                ' Foul slots run left to right, one thin-border width each. With
                                ' two earlier fouls and a width of 0.25, X is scoresheetLeft +
                                ' 0.125 + 0.5.
                                Dim FoulCountX As Double = scoresheetLeft + BoxThin / 2 + BoxThin * foulCounter
                                Dim FoulCountY As Double = scoresheetTop - (BoxHeight / 2 + thinBorderHeight / 2)
                                PositionFoul(Shape, FoulCountX, FoulCountY)

                                ' Period 1 updates User.TeamFoul1, and every other value of
                                ' PlayingPeriod updates User.TeamFoul2.
                                If PlayingPeriod = 1 Then
                                    Dim foulCount As Integer
                                    ' The count before incrementing is passed on, so TeamFouls
                                    ' gets a zero-based slot index.
                                    foulCount = ScoreSheet.Cells("User.TeamFoul1").ResultIU
                                    ScoreSheet.Cells("User.TeamFoul1").Formula = foulCount + 1
                                    TeamFouls(PlayerRow.Cells("Prop.Number").ResultIU, foulCount, 1)
                                Else
                                    Dim foulCount As Integer
                                    foulCount = ScoreSheet.Cells("User.TeamFoul2").ResultIU
                                    ScoreSheet.Cells("User.TeamFoul2").Formula = foulCount + 1
                                    TeamFouls(PlayerRow.Cells("Prop.Number").ResultIU, foulCount, 2)
                                End If
                                ' The player's total rises only after a successful placement,
                                ' which keeps it equal to the number of placed fouls.
                                PlayerRow.Cells("User.TotalFouls").Formula = foulCounter + 1
                                isFoulInCoordinates = True
                            Else
                                MsgBox("Player has 5 fouls already", MsgBoxStyle.Critical, "Alert")
                            End If
                        End If 'Cancelled
                    End If
                    ' The first row whose band contains the pin ends the loop, whether or not a
                    ' foul was recorded.
                    Exit For
                End If
            Next
        Else
            MsgBox("Foul shape must be dropped within the coordinates of the Score sheet shape.", MsgBoxStyle.Critical, "Alert")
        End If
    End Function

    ''' <summary>
    ''' Formulas are assigned the Double values directly, so the shape's centre moves to the given
    ''' page coordinates.
    ''' </summary>
    Sub PositionFoul(ByVal Shape As Visio.Shape, ByVal Pinx As Double, ByVal Piny As Double)

        Shape.Cells("Pinx").Formula = Pinx
        Shape.Cells("Piny").Formula = Piny
    End Sub

    ''' <summary>
    ''' Writes the fouling player's number into the team-foul marker shape for the given slot and
    ''' period.
    ''' </summary>
    Sub TeamFouls(ByVal PlayerNo As Integer, ByVal TeamFoul As Integer, ByVal Period As Integer)

        Dim shapeID As Integer
        Dim TF As Visio.Shape
        ' Only slots 0 to 9 have marker shapes. From the tenth team foul onward nothing is written
        ' here, but the score sheet count still grows.
        If TeamFoul < 10 Then
            Select Case Period

                Case 1

                    shapeID = 492
                    ' In VB, + binds tighter than &, so slot 3 in period 1 looks up "Sheet.495".
                    TF = visioApplication.ActivePage.Shapes("Sheet." & shapeID + TeamFoul)
                    TF.Cells("User.PlayerNo").Formula = PlayerNo
                Case 2

                    shapeID = 502
                    TF = visioApplication.ActivePage.Shapes("Sheet." & shapeID + TeamFoul)
                    TF.Cells("User.PlayerNo").Formula = PlayerNo

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Adds points to the running total of the named period and updates the running score of the
    ''' player in the PlayerNo field.
    ''' </summary>
    Sub ScoringByPeriods(ByVal Period As String, ByVal Points As Integer)
        '1st Half, 2nd Half, 1st OT, 2nd OT, 3rd OT
        Dim ScoreSheet, Period1 As Visio.Shape
        Dim Current As Integer
        Dim Total As Integer
        ScoreSheet = visioApplication.ActivePage.Shapes(ShapeScoreSheet)
        Period1 = Nothing

        Current = 0
        ' Any runtime error below, including a failed shape lookup, jumps to HandleError.
        On Error GoTo HandleError

        ' Any other period text leaves Period1 as Nothing, so reading its cell raises an error and
        ' the handler shows that error's description.
        Select Case Period
            Case "1st Half"
                Period1 = visioApplication.ActivePage.Shapes("Sheet.877")
            Case "2nd Half"
                Period1 = visioApplication.ActivePage.Shapes("Sheet.878")
            Case "1st OT"
                Period1 = visioApplication.ActivePage.Shapes("Sheet.879")
            Case "2nd OT"
                Period1 = visioApplication.ActivePage.Shapes("Sheet.880")
            Case "3rd OT"
                Period1 = visioApplication.ActivePage.Shapes("Sheet.881")
        End Select

        Total = Val(Period1.Cells("User.Total").ResultIU) + Points
        ' The running score is computed from ComputeTotalScore for PlayerNo plus the new points,
        ' before the period total is written back.
        Current = ComputeTotalScore(PlayerNo) + Points
        Period1.Cells("User.Total").Formula = Total
        DisplayRunningScore(PlayerNo, Current)

        ' Exit Sub stops a successful call from running on into the error handler.
        Exit Sub
HandleError:
        MsgBox(Err.Description)


    End Sub

End Class
