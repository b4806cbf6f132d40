' Maps shapes dropped on a Visio score-sheet page to the player row they land on, then records the
' action through ActionWindow. For free throws and fouls, the score sheet is split into fifteen
' contiguous horizontal bands. Each band's height is read from a row shape (Sheet.182+i), and the
' player's name comes from Sheet.302+i. On a match, a modal dialog is shown and the dropped shape
' is deleted. The result goes to ActionWindow only if the shared isCanceled flag, set True
' beforehand, reads False after the dialog closes. The remaining members test overlap with the
' score sheet, place jump-ball markers in successive slots, and read timeout counters kept in user
' cells of the score-sheet shape.
Imports Microsoft.Office.Interop
Partial Public NotInheritable Class BasketballAddIn
    Inherits Microsoft.Office.Tools.AddIn

    ''' <summary>
    ''' Visio Y grows upward, so the first band's top is the score sheet's top edge (Piny +
    ''' Height/2) less Sheet.555's height. Example: Piny 5 and Height 8 give a top of 9; a Sheet.555
    ''' height of 0.5 lowers it to 8.5. With row heights of 0.25, band 0 spans 8.25–8.5 and band 1
    ''' spans 8.0–8.25. A shape whose top edge is at 8.1 therefore matches ShapeId 1, which reads
    ''' Sheet.183 and Sheet.303.
    ''' </summary>
    Sub ValidateFreeThrow(ByVal Shape As Visio.Shape, ByVal Period As Integer, ByVal TotalAttempts As Integer)
        Dim RightX, BottomY, LeftX, TopY, BRightX, BBottomY, BLeftX, BTopY As Double
        Dim WindowDialog As frmFreeThrow
        Dim ShapeId, HistoryCode As Integer
        Dim Name As String
        Dim SSPlayerNo As Integer
        Dim BPinx, BPiny, BWidth, BHeight As Double
        Dim HistoryActionShape, SSPlayerShape As Visio.Shape
        Dim ScoreSheetShape, PeriodActionShape As Visio.Shape
        ScoreSheetShape = visioApplication.ActivePage.Shapes(ShapeScoreSheet)
        PeriodActionShape = visioApplication.ActivePage.Shapes("Sheet.555")

        WindowDialog = New frmFreeThrow

        SSPlayerShape = visioApplication.ActivePage.Shapes("Sheet.182")
        HistoryActionShape = visioApplication.ActivePage.Shapes("Sheet.302")

        Name = ""
        'get bottom right cell Width / 2

        LeftX = ScoreSheetShape.Cells("Pinx").ResultIU - (ScoreSheetShape.Cells("Width").ResultIU / 2)
        TopY = ScoreSheetShape.Cells("Piny").ResultIU + (ScoreSheetShape.Cells("Height").ResultIU / 2)
        RightX = ScoreSheetShape.Cells("Pinx").ResultIU + (ScoreSheetShape.Cells("Width").ResultIU / 2)
        BottomY = ScoreSheetShape.Cells("Piny").ResultIU - (ScoreSheetShape.Cells("Height").ResultIU / 2)

        ' Lowering TopY by this height makes the first player band start directly below Sheet.555.
        TopY = TopY - PeriodActionShape.Cells("Height").ResultIU

        'get center pinx y,,,give plus something

        BPinx = Shape.Cells("Pinx").ResultIU - (Shape.Cells("Width").ResultIU / 2)
        ' Despite its name, BPiny holds the dropped shape's top edge, not its centre. That edge is
        ' what is tested against each band's vertical range.
        BPiny = Shape.Cells("Piny").ResultIU + (Shape.Cells("Height").ResultIU / 2)

        BRightX = Shape.Cells("Pinx").ResultIU + (Shape.Cells("Width").ResultIU / 2)
        BBottomY = Shape.Cells("Piny").ResultIU - (Shape.Cells("Height").ResultIU / 2)

        ShapeId = 0
        ' Covers the fifteen rows from ShapeId 0 to 14. Because TopY is moved to each band's
        ' bottom at the end of an iteration, every band begins where the previous one ended.
        While ShapeId <= 14

            ' Row shapes are found by numeric offset, so the number and height sheets (182–196)
            ' and the name sheets (302–316) must follow each other in the same order.
            SSPlayerShape = visioApplication.ActivePage.Shapes("Sheet." & 182 + ShapeId)
            HistoryActionShape = visioApplication.ActivePage.Shapes("Sheet." & 302 + ShapeId)
            'get player number
            SSPlayerNo = SSPlayerShape.Cells("Prop.Number").ResultIU
            'get playername
            Name = FormulaToString(HistoryActionShape.Cells("Prop.PlayerName").Formula)

            'get player bottom Y - subtract by height
            BBottomY = TopY - SSPlayerShape.Cells("Height").ResultIU

            ' The test uses the dropped shape's right edge for X and its top edge for Y, with
            ' strict comparisons. A top edge lying exactly on a band boundary matches neither
            ' adjacent band.
            If (BRightX > LeftX And BRightX < RightX And (BPiny < TopY And BPiny > BBottomY)) Then
                ' If the row has no player number, the dropped shape is simply removed and no
                ' dialog is shown.
                If FormulaToString(SSPlayerShape.Cells("Prop.Number").Formula) = "" Then
                    'hints table
                    Shape.Cells("LockDelete").Formula = 0
                    Shape.Delete()
                    ' The dialog must be disposed here, because Exit Sub skips the Dispose after
                    ' the loop.
                    WindowDialog.Dispose()
                    Exit Sub
                End If
                ' The selected action tab decides between the A and B handlers; the dialog setup
                ' is the same in both branches.
                If ActionWindow.TabSelected() = Common.ActionTabs.BasicActions Then

                    ' isCanceled is set True before the dialog opens. The drop counts only if
                    ' something sets it to False while the modal dialog is open.
                    isCanceled = True
                    WindowDialog.lblNo.Text = SSPlayerNo
                    WindowDialog.lblName.Text = Name

                    ' Only the radio button matching TotalAttempts is checked and enabled, fixing
                    ' the attempt count shown. A value outside 1–3 leaves the buttons as the form
                    ' created them.
                    Select Case TotalAttempts
                        Case 1
                            WindowDialog.rb1.Checked = True
                            WindowDialog.rb1.Enabled = True
                            WindowDialog.rb2.Enabled = False
                            WindowDialog.rb3.Enabled = False

                        Case 2
                            WindowDialog.rb2.Checked = True
                            WindowDialog.rb1.Enabled = False
                            WindowDialog.rb2.Enabled = True
                            WindowDialog.rb3.Enabled = False
                        Case 3
                            WindowDialog.rb3.Checked = True
                            WindowDialog.rb1.Enabled = False
                            WindowDialog.rb2.Enabled = False
                            WindowDialog.rb3.Enabled = True
                    End Select


                    ' ShowDialog blocks until the form closes. The dropped shape is then deleted
                    ' whether or not the dialog was cancelled.
                    WindowDialog.ShowDialog()
                    'delete shape          
                    Shape.Cells("LockDelete").Formula = 0
                    Shape.Delete()

                    If isCanceled = False Then
                        ' The attempt count passed on is FreeThrowInfo.TotalAttempts, read after
                        ' the dialog closes, not the TotalAttempts parameter.
                        ActionWindow.DropFreeThrowA(SSPlayerNo, FreeThrowInfo.TotalAttempts)
                    End If
                Else
                    ' Same setup as the branch above; only the handler called at the end differs.
                    isCanceled = True
                    WindowDialog.lblNo.Text = SSPlayerNo
                    WindowDialog.lblName.Text = Name

                    Select Case TotalAttempts
                        Case 1
                            WindowDialog.rb1.Checked = True
                            WindowDialog.rb1.Enabled = True
                            WindowDialog.rb2.Enabled = False
                            WindowDialog.rb3.Enabled = False

                        Case 2
                            WindowDialog.rb2.Checked = True
                            WindowDialog.rb1.Enabled = False
                            WindowDialog.rb2.Enabled = True
                            WindowDialog.rb3.Enabled = False
                        Case 3
                            WindowDialog.rb3.Checked = True
                            WindowDialog.rb1.Enabled = False
                            WindowDialog.rb2.Enabled = False
                            WindowDialog.rb3.Enabled = True
                    End Select


                    WindowDialog.ShowDialog()
                    'delete shape          
                    Shape.Cells("LockDelete").Formula = 0
                    Shape.Delete()

                    If isCanceled = False Then
                        ActionWindow.DropFreeThrowB(SSPlayerNo, FreeThrowInfo.TotalAttempts)
                    End If
                End If
                ' The first matching band ends the search, so at most one row is processed.
                Exit While
            End If

            'set toY to bBottomY
            TopY = BBottomY

            ShapeId = ShapeId + 1
        End While
        ' If no band matched, the loop ends here and the dropped shape stays on the page.
        WindowDialog.Dispose()
    End Sub


    ''' <summary>
    ''' Uses the same band geometry and offsets as ValidateFreeThrow, but shows frmFoul without
    ''' attempt options. After a confirmed drop, it passes the foul time as FoulTime.Min and
    ''' FoulTime.Sec, read once the dialog has closed.
    ''' </summary>
    Sub ValidateFoul(ByVal Shape As Visio.Shape, ByVal Period As Integer)
        Dim RightX, BottomY, LeftX, TopY, BRightX, BBottomY, BLeftX, BTopY As Double
        Dim WindowDialog As frmFoul
        Dim ShapeId, HistoryCode As Integer
        Dim Name As String
        Dim SSPlayerNo As Integer
        Dim BPinx, BPiny, BWidth, BHeight As Double
        Dim HistoryActionShape, SSPlayerShape As Visio.Shape
        Dim ScoreSheetShape, PeriodActionShape As Visio.Shape

        ScoreSheetShape = visioApplication.ActivePage.Shapes(ShapeScoreSheet)
        PeriodActionShape = visioApplication.ActivePage.Shapes("Sheet.555")

        WindowDialog = New frmFoul

        SSPlayerShape = visioApplication.ActivePage.Shapes("Sheet.182")
        HistoryActionShape = visioApplication.ActivePage.Shapes("Sheet.302")

        Name = ""
        'get bottom right cell Width / 2

        LeftX = ScoreSheetShape.Cells("Pinx").ResultIU - (ScoreSheetShape.Cells("Width").ResultIU / 2)
        TopY = ScoreSheetShape.Cells("Piny").ResultIU + (ScoreSheetShape.Cells("Height").ResultIU / 2)
        RightX = ScoreSheetShape.Cells("Pinx").ResultIU + (ScoreSheetShape.Cells("Width").ResultIU / 2)
        BottomY = ScoreSheetShape.Cells("Piny").ResultIU - (ScoreSheetShape.Cells("Height").ResultIU / 2)

        TopY = TopY - PeriodActionShape.Cells("Height").ResultIU

        'get center pinx y,,,give plus something
        BPinx = Shape.Cells("Pinx").ResultIU - (Shape.Cells("Width").ResultIU / 2)
        BPiny = Shape.Cells("Piny").ResultIU + (Shape.Cells("Height").ResultIU / 2)

        BRightX = Shape.Cells("Pinx").ResultIU + (Shape.Cells("Width").ResultIU / 2)
        BBottomY = Shape.Cells("Piny").ResultIU - (Shape.Cells("Height").ResultIU / 2)

        ShapeId = 0
        While ShapeId <= 14

            SSPlayerShape = visioApplication.ActivePage.Shapes("Sheet." & 182 + ShapeId)
            HistoryActionShape = visioApplication.ActivePage.Shapes("Sheet." & 302 + ShapeId)
            'get player number
            SSPlayerNo = SSPlayerShape.Cells("Prop.Number").ResultIU
            'get playername
            Name = FormulaToString(HistoryActionShape.Cells("Prop.PlayerName").Formula)

            'get player bottom Y - subtract by height
            BBottomY = TopY - SSPlayerShape.Cells("Height").ResultIU

            ' A shape whose right edge falls outside the score sheet's width, or whose top edge
            ' falls outside every band, matches no row.
            If (BRightX > LeftX And BRightX < RightX And (BPiny < TopY And BPiny > BBottomY)) Then
                If FormulaToString(SSPlayerShape.Cells("Prop.Number").Formula) = "" Then
                    'hints table
                    Shape.Cells("LockDelete").Formula = 0
                    Shape.Delete()
                    WindowDialog.Dispose()
                    ' Disposed before leaving because the Dispose after the loop is bypassed.
                    Exit Sub
                End If
                ' The choice between PutPlayerFoulA and PutPlayerFoulB depends only on the
                ' selected tab.
                If ActionWindow.TabSelected() = Common.ActionTabs.BasicActions Then
                    'popup window

                    isCanceled = True
                    WindowDialog.lblNo.Text = SSPlayerNo
                    WindowDialog.lblName.Text = Name
                    WindowDialog.ShowDialog()

                    'delete shape          
                    Shape.Cells("LockDelete").Formula = 0
                    Shape.Delete()

                    ' isCanceled is still True unless the dialog changed it, in which case no foul
                    ' is recorded.
                    If isCanceled = False Then
                        ActionWindow.PutPlayerFoulA(SSPlayerNo, FoulTime.Min, FoulTime.Sec)
                    End If
                Else
                    'popup window

                    isCanceled = True
                    WindowDialog.lblNo.Text = SSPlayerNo
                    WindowDialog.lblName.Text = Name
                    WindowDialog.ShowDialog()

                    'delete shape          
                    Shape.Cells("LockDelete").Formula = 0
                    Shape.Delete()

                    If isCanceled = False Then
                        ActionWindow.PutPlayerFoulB(SSPlayerNo, FoulTime.Min, FoulTime.Sec)
                    End If
                End If
                Exit While
            End If

            'set toY to bBottomY
            TopY = BBottomY

            ShapeId = ShapeId + 1
        End While
        ' Reached after a match or after all fifteen bands have been checked.
        WindowDialog.Dispose()



    End Sub
    ''' <summary>
    ''' Here TopY and BottomY are the lower and upper Y edges, but the test is symmetric, so it
    ''' returns True for any strict overlap of the two bounding boxes, partial or full. Example: a
    ''' sheet spanning X 1–9 and a shape spanning X 8.5–9.5 overlap in X. Boxes that only touch at
    ''' an edge return False.
    ''' </summary>
    Function isShapeInCoordinates(ByVal Shape As Visio.Shape) As Boolean
        Dim RightX, BottomY, LeftX, TopY As Double
        Dim HomeTimeOutShape As Visio.Shape
        Dim BRightX, BBottomY, BLeftX, BTopY As Double
        isShapeInCoordinates = False
        HomeTimeOutShape = visioApplication.ActivePage.Shapes(ShapeScoreSheet)

        'get top left cell

        LeftX = HomeTimeOutShape.Cells("Pinx").ResultIU - (HomeTimeOutShape.Cells("Width").ResultIU / 2)
        TopY = HomeTimeOutShape.Cells("Piny").ResultIU - (HomeTimeOutShape.Cells("Height").ResultIU / 2)

        'get bottom right cell
        RightX = HomeTimeOutShape.Cells("Pinx").ResultIU + (HomeTimeOutShape.Cells("Width").ResultIU / 2)
        BottomY = HomeTimeOutShape.Cells("Piny").ResultIU + (HomeTimeOutShape.Cells("Height").ResultIU / 2)

        BLeftX = Shape.Cells("Pinx").ResultIU - (Shape.Cells("Width").ResultIU / 2)
        BTopY = Shape.Cells("Piny").ResultIU - (Shape.Cells("Height").ResultIU / 2)

        BRightX = Shape.Cells("Pinx").ResultIU + (Shape.Cells("Width").ResultIU / 2)
        BBottomY = Shape.Cells("Piny").ResultIU + (Shape.Cells("Height").ResultIU / 2)

        If BRightX > LeftX And BLeftX < RightX And (BBottomY > TopY And BTopY < BottomY) Then

            isShapeInCoordinates = True

        End If


    End Function

    ''' <summary>
    ''' Places a jump-ball marker to the right of the combined width of four name-column shapes. It
    ''' sits below the stacked heights of the home header, score row, 15 home player rows, team-name
    ''' row, away header, away score row and 10 away player rows. Each further drop moves right by
    ''' one TeamNamesShape width.
    ''' </summary>
    Sub DropJumpBall(ByVal Shape As Visio.Shape)
        Dim LeftX, TopY As Double
        Dim HomeTimeOutShape, HomeTimeOutHeader, AwayTimeOutShape, JumpBallShape As Visio.Shape
        Dim HomeName, AwayName, NameSpacer, HomeTeamNameShape, AwayTeamNameShape As Visio.Shape
        Dim HomeScoreSheetScoreShape, HomeScoreSheetHeaderShape, HomeScoreSheetPlayerShape As Visio.Shape
        Dim AwayScoreSheetScoreShape, AwayScoreSheetHeaderShape, AwayScoreSheetPlayerShape, TeamNamesShape As Visio.Shape

        HomeTimeOutShape = visioApplication.ActivePage.Shapes(ShapeScoreSheet)
        HomeScoreSheetHeaderShape = visioApplication.ActivePage.Shapes("Sheet.862")
        HomeScoreSheetScoreShape = visioApplication.ActivePage.Shapes("Sheet.252")
        HomeScoreSheetPlayerShape = visioApplication.ActivePage.Shapes("Sheet.253")
        HomeTeamNameShape = visioApplication.ActivePage.Shapes("Sheet.477")

        AwayScoreSheetHeaderShape = visioApplication.ActivePage.Shapes("Sheet.512")
        AwayScoreSheetScoreShape = visioApplication.ActivePage.Shapes("Sheet.513")
        AwayScoreSheetPlayerShape = visioApplication.ActivePage.Shapes("Sheet.538")
        AwayName = visioApplication.ActivePage.Shapes("Sheet.537")
        NameSpacer = visioApplication.ActivePage.Shapes("Sheet.541")
        AwayTeamNameShape = visioApplication.ActivePage.Shapes("Sheet.818")
        HomeName = visioApplication.ActivePage.Shapes("Sheet.850")
        TeamNamesShape = visioApplication.ActivePage.Shapes("Sheet.852")

        Dim TotalWidth As Double
        TotalWidth = AwayName.Cells("Width").ResultIU + NameSpacer.Cells("Width").ResultIU + AwayTeamNameShape.Cells("Width").ResultIU + HomeName.Cells("Width").ResultIU
        Dim TotalHeight As Double
        TotalHeight = HomeScoreSheetHeaderShape.Cells("Height").ResultIU + HomeScoreSheetScoreShape.Cells("Height").ResultIU + HomeScoreSheetPlayerShape.Cells("Height").ResultIU * 15 + HomeTeamNameShape.Cells("Height").ResultIU + AwayScoreSheetHeaderShape.Cells("Height").ResultIU + AwayScoreSheetScoreShape.Cells("Height").ResultIU + AwayScoreSheetPlayerShape.Cells("Height").ResultIU * 10


        ' LeftX starts at the score sheet's left edge plus the summed column widths.
        LeftX = (HomeTimeOutShape.Cells("Pinx").ResultIU - HomeTimeOutShape.Cells("Width").ResultIU / 2) + TotalWidth
        ' TopY starts at the score sheet's top edge minus the summed row heights.
        TopY = (HomeTimeOutShape.Cells("Piny").ResultIU + HomeTimeOutShape.Cells("Height").ResultIU / 2) - TotalHeight

        Dim jumpBall As Integer
        ' The counter is read before it is incremented, so the first marker uses slot 0. Example:
        ' JumpBall 2 with a TeamNamesShape width of 0.3 shifts the marker 0.6 to the right.
        jumpBall = HomeTimeOutShape.Cells("User.JumpBall").ResultIU
        'set top left cell
        Shape.Cells("Pinx").Formula = LeftX + TeamNamesShape.Cells("Width").ResultIU * jumpBall + (Shape.Cells("Width").ResultIU / 2)
        ' Setting the pin to the target point minus half the size (X) or plus half the size (Y)
        ' places the shape's left edge at the slot and its top edge on TopY. The counter has no
        ' upper limit, so later markers keep moving right.
        Shape.Cells("Piny").Formula = TopY - (Shape.Cells("Height").ResultIU / 2)
        'add 1 to jumpball no of selection
        HomeTimeOutShape.Cells("User.JumpBall").Formula = HomeTimeOutShape.Cells("User.JumpBall").ResultIU + 1
    End Sub

    ''' <summary>
    ''' Returns the User.FullTimeOut cell of the score-sheet shape, with the cell's double result
    ''' converted to Integer on return.
    ''' </summary>
    Function CountFullTimeOut() As Integer

        Dim HomeTimeOutShape As Visio.Shape

        HomeTimeOutShape = visioApplication.ActivePage.Shapes(ShapeScoreSheet)
        CountFullTimeOut = HomeTimeOutShape.Cells("User.FullTimeOut").ResultIU


    End Function
    ''' <summary>
    ''' Same as CountFullTimeOut, but reads the User.20SecTimeOut cell.
    ''' </summary>
    Function Count20SecTimeOut() As Integer

        Dim HomeTimeOutShape As Visio.Shape

        HomeTimeOutShape = visioApplication.ActivePage.Shapes(ShapeScoreSheet)
        Count20SecTimeOut = HomeTimeOutShape.Cells("User.20SecTimeOut").ResultIU

    End Function


End Class
