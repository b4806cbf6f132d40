' Records a free throw for the selected player of either team on a Visio score sheet. The button
' handler finds the selected row in the active team's list and shows the free-throw dialog. If the
' dialog was not cancelled, it passes the team's current score and the attempt data held in
' FreeThrowInfo to CreateFreeThrowA or CreateFreeThrowB, all inside one undo scope. Those two
' routines mirror each other: they draw one circle per made attempt, add the made count to half,
' total and point counters on two sheets, set the team score and hand off to player and
' running-score routines. CopyShape is a separate helper that pastes a copy of a shape onto the
' fifth page at a given pin.
Option Strict Off
Option Explicit On

Partial Public Class frmActionWindowJ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tab 0 routes to team A's list, score cell and CreateFreeThrowA; any other tab routes to team
    ''' B's. Apart from that, the two branches are the same.
    ''' </summary>
    Private Sub btnFreeThrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFreeThrow.Click
        Dim index As Integer
        Dim Player As Integer
        Dim frmFreeThrowJ1 As New frmFreeThrowJ
        Dim blnSelected As Boolean
        Dim FreeThrowScore As Integer
        Dim pageTSF As Microsoft.Office.Interop.Visio.Shape
        Dim PlayerName As String = ""
        Dim visUndoScope As Integer

        ' The "Score Sheet" shape on page 1 supplies the current team score and is also passed on
        ' as MainShape, whose score cell the create routine overwrites.
        pageTSF = visioApplication.ActiveDocument.Pages.Item(1).Shapes("Score Sheet")
        blnSelected = False
        On Error GoTo ErrorHandler
        ' An ended game returns here before any undo scope is opened, so nothing needs closing.
        If GameEnded = True Then
            Exit Sub
        End If
        ' Groups every shape and cell change made for this free throw so that a single undo
        ' reverses all of it. The returned id is needed to close the scope.
        visUndoScope = visioApplication.BeginUndoScope("FreeThrow")

        If TabSelected() = 0 Then

            ' The loop stops at the first selected row. If no row is selected, the index reaches
            ' Items.Count, and reading that item raises an error that jumps to ErrorHandler.
            For index = 0 To LViewPlayersA.Items.Count Step 1
                If LViewPlayersA.Items(index).Selected = True Then
                    Player = CType(LViewPlayersA.Items(index).Text, Integer)
                    PlayerName = LViewPlayersA.Items(index).SubItems(1).Text
                    blnSelected = True
                    Exit For
                End If
            Next
            ' Set before the dialog opens, so the free throw is recorded only if something during
            ' the dialog clears it; closing the dialog any other way counts as a cancel.
            isCanceled = True
            frmFreeThrowJ1.lblNo.Text = Player
            frmFreeThrowJ1.lblName.Text = PlayerName
            frmFreeThrowJ1.ShowDialog()
            If isCanceled = False Then
                ' CndFreeThrowDrop is True only while CreateFreeThrowA runs, and it is reset below
                ' whether or not anything was recorded.
                CndFreeThrowDrop = True
                ' The score is read from the sheet cell, not from a variable. For example, with 40
                ' in User.TeamAScore and two made throws, the create routine writes 42 back to the
                ' same cell.
                FreeThrowScore = pageTSF.Cells("User.TeamAScore").ResultIU
                CreateFreeThrowA(Player, FreeThrowScore, FreeThrowInfo.TotalAttempts, pageTSF)
            End If
            CndFreeThrowDrop = False
            LViewPlayersA.Focus()
        Else

            For index = 0 To LViewPlayersB.Items.Count Step 1
                If LViewPlayersB.Items(index).Selected = True Then
                    ' Option Strict Off lets the row text convert implicitly to Integer here,
                    ' while the team A branch uses an explicit CType.
                    Player = LViewPlayersB.Items(index).Text
                    PlayerName = LViewPlayersB.Items(index).SubItems(1).Text
                    blnSelected = True
                    Exit For
                End If
            Next
            isCanceled = True
            frmFreeThrowJ1.lblNo.Text = Player
            frmFreeThrowJ1.lblName.Text = PlayerName
            frmFreeThrowJ1.ShowDialog()
            If isCanceled = False Then
                CndFreeThrowDrop = True
                FreeThrowScore = pageTSF.Cells("User.TeamBScore").ResultIU
                CreateFreeThrowB(Player, FreeThrowScore, FreeThrowInfo.TotalAttempts, pageTSF)
            End If
            CndFreeThrowDrop = False
            LViewPlayersB.Focus()
        End If
        ' Passing True commits the scope, keeping all the changes as one undo step.
        visioApplication.EndUndoScope(visUndoScope, True)
        frmFreeThrowJ1.Dispose()
        Exit Sub

ErrorHandler:
        ' Passing False discards the changes made since BeginUndoScope. The check skips closing a
        ' scope when no scope id was stored.
        If visUndoScope <> 0 Then visioApplication.EndUndoScope(visUndoScope, False)
        frmFreeThrowJ1.Dispose()
        ' The message asks the user to select a player in the list first, but it appears for any
        ' error raised after On Error GoTo, not only for a missing selection.
        MsgBox("最初にリスト内の選手を選択して、このボタンをクリックしてください！", MsgBoxStyle.Critical, "間違い")
    End Sub

    ''' <summary>
    ''' Draws team A's made free throws and adds the made count to every related total. Score is the
    ''' team score before the throws, and TotalAttempts (1 to 3) chooses how many of FreeThrowInfo's
    ''' Attempt flags are read.
    ''' </summary>
    Public Sub CreateFreeThrowA(ByVal Pno As Integer, ByVal Score As Integer, ByVal TotalAttempts As Integer, ByVal MainShape As Microsoft.Office.Interop.Visio.Shape)

        ' Looks up a per-sheet totals shape on page 1 by a name built from GetMainShapeID's result
        ' plus a fixed offset. Team B uses a different offset.
        Dim pageTSF As Microsoft.Office.Interop.Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & CStr(690 + GetMainShapeID(MainShape)))
        Dim pageTS As Microsoft.Office.Interop.Visio.Shape = Nothing
        Dim AttCount1, AttCount2, AttCount3, TotalCnt, PeriodNo As Integer
        Dim strShade, strShade1 As String
        Dim NewShape As Microsoft.Office.Interop.Visio.Shape
        Dim NewScore As Integer

        AttCount1 = 0 : AttCount2 = 0 : AttCount3 = 0 : TotalCnt = 0
        ' 得点の作成
        NewScore = Score
        NewShape = Nothing
        ' From here on, a failing call such as a missing shape or cell is skipped, and the routine
        ' carries on with the next statement instead of raising.
        On Error Resume Next
        ' Team A's "Team Sheet" is on page 2; team B's is on page 3. Both it and pageTSF receive
        ' the same increments.
        pageTS = visioApplication.ActiveDocument.Pages.Item(2).Shapes("Team Sheet")
        PeriodNo = PlayingPeriod()
        strShade1 = "=THEMEGUARD(SHADE(FillForegnd,LUMDIFF(THEME(FillColor),THEME(FillColor2))))"
        ' Circles drawn in periods 1 and 3 are filled red, and those in any other period black.
        ' The background fill is derived from the foreground colour through the theme.
        If PeriodNo = 1 Or PeriodNo = 3 Then
            strShade = "=THEMEGUARD(RGB(255,0,0))"
        Else
            strShade = "=THEMEGUARD(RGB(0,0,0))"
        End If
        ' Each made attempt adds 1 to NewScore and places a circle at that running score. For
        ' example, with Score 40, TotalAttempts 2, Attempt1 True and Attempt2 False, one circle
        ' goes at 41 and TotalCnt is 1. A TotalAttempts outside 1 to 3 leaves TotalCnt at 0, so
        ' the counters below gain nothing.
        Select Case TotalAttempts
            Case Is = 1
                If FreeThrowInfo.Attempt1 = True Then
                    ' With a single attempt, TotalCnt is set directly instead of through the
                    ' AttCount variables.
                    TotalCnt = 1
                    NewScore = NewScore + 1
                    NewShape = CreateCircle(1, "3.0 mm.", "3.0 mm", strShade)
                    NewShape.Cells("FillForegnd").Formula = Database.StringToFormula(strShade)
                    NewShape.Cells("FillBkgnd").Formula = Database.StringToFormula(strShade1)
                    PositionFreeThrowA(NewScore, NewShape, MainShape, Pno)
                End If
            Case Is = 2
                If FreeThrowInfo.Attempt1 = True Then
                    AttCount1 = 1
                    NewScore = NewScore + 1
                    NewShape = CreateCircle(1, "3.0 mm.", "3.0 mm", strShade)
                    NewShape.Cells("FillForegnd").Formula = Database.StringToFormula(strShade)
                    NewShape.Cells("FillBkgnd").Formula = Database.StringToFormula(strShade1)
                    PositionFreeThrowA(NewScore, NewShape, MainShape, Pno)
                End If
                If FreeThrowInfo.Attempt2 = True Then
                    AttCount2 = 1
                    NewScore = NewScore + 1
                    NewShape = CreateCircle(1, "3.0 mm.", "3.0 mm", strShade)
                    NewShape.Cells("FillForegnd").Formula = Database.StringToFormula(strShade)
                    NewShape.Cells("FillBkgnd").Formula = Database.StringToFormula(strShade1)
                    PositionFreeThrowA(NewScore, NewShape, MainShape, Pno)
                End If
                TotalCnt = AttCount1 + AttCount2
            Case Is = 3
                If FreeThrowInfo.Attempt1 = True Then
                    AttCount1 = 1
                    NewScore = NewScore + 1
                    NewShape = CreateCircle(1, "3.0 mm.", "3.0 mm", strShade)
                    NewShape.Cells("FillForegnd").Formula = Database.StringToFormula(strShade)
                    NewShape.Cells("FillBkgnd").Formula = Database.StringToFormula(strShade1)
                    PositionFreeThrowA(NewScore, NewShape, MainShape, Pno)
                End If
                If FreeThrowInfo.Attempt2 = True Then
                    AttCount2 = 1
                    NewScore = NewScore + 1
                    NewShape = CreateCircle(1, "3.0 mm.", "3.0 mm", strShade)
                    NewShape.Cells("FillForegnd").Formula = Database.StringToFormula(strShade)
                    NewShape.Cells("FillBkgnd").Formula = Database.StringToFormula(strShade1)
                    PositionFreeThrowA(NewScore, NewShape, MainShape, Pno)
                End If
                If FreeThrowInfo.Attempt3 = True Then
                    AttCount3 = 1
                    NewScore = NewScore + 1
                    NewShape = CreateCircle(1, "3.0 mm.", "3.0 mm", strShade)
                    NewShape.Cells("FillForegnd").Formula = Database.StringToFormula(strShade)
                    NewShape.Cells("FillBkgnd").Formula = Database.StringToFormula(strShade1)
                    PositionFreeThrowA(NewScore, NewShape, MainShape, Pno)
                End If
                TotalCnt = AttCount1 + AttCount2 + AttCount3
        End Select

        ' Periods 1 and 2 feed the first-half counters; every other period number feeds the
        ' second-half counters.
        If PeriodNo = 1 Or PeriodNo = 2 Then
            ' Each update reads the cell's current result, adds the made count and writes the sum
            ' back as a constant formula, replacing whatever formula the cell held.
            pageTSF.Cells("User.1stTotalFT").Formula = CStr(pageTSF.Cells("User.1stTotalFT").ResultIU + TotalCnt)
            pageTS.Cells("User.1stTotalFT").Formula = CStr(pageTS.Cells("User.1stTotalFT").ResultIU + TotalCnt)
            pageTSF.Cells("User.1stTotalPoints").Formula = CStr(pageTSF.Cells("User.1stTotalPoints").ResultIU + TotalCnt)
            pageTS.Cells("User.1stTotalPoints").Formula = CStr(pageTS.Cells("User.1stTotalPoints").ResultIU + TotalCnt)
        Else
            pageTSF.Cells("User.2ndTotalFT").Formula = CStr(pageTSF.Cells("User.2ndTotalFT").ResultIU + TotalCnt)
            pageTS.Cells("User.2ndTotalFT").Formula = CStr(pageTS.Cells("User.2ndTotalFT").ResultIU + TotalCnt)
            pageTSF.Cells("User.2ndTotalPoints").Formula = CStr(pageTSF.Cells("User.2ndTotalPoints").ResultIU + TotalCnt)
            pageTS.Cells("User.2ndTotalPoints").Formula = CStr(pageTS.Cells("User.2ndTotalPoints").ResultIU + TotalCnt)
        End If
        ' The game totals are raised on both sheets in every period, in addition to the half
        ' totals above.
        pageTSF.Cells("User.TotalFT").Formula = CStr(pageTSF.Cells("User.TotalFT").ResultIU + TotalCnt)
        pageTS.Cells("User.TotalFT").Formula = CStr(pageTS.Cells("User.TotalFT").ResultIU + TotalCnt)

        pageTSF.Cells("User.TotalPoints").Formula = CStr(pageTSF.Cells("User.TotalPoints").ResultIU + TotalCnt)
        pageTS.Cells("User.TotalPoints").Formula = CStr(pageTS.Cells("User.TotalPoints").ResultIU + TotalCnt)
        ' Score plus TotalCnt equals NewScore after the Select, so the score cell ends at the last
        ' circle's value.
        MainShape.Cells("User.TeamAScore").Formula = CStr(Score + TotalCnt)

        ' The quarter, player and running-score updates all receive TotalCnt, so a call with no
        ' made throws passes 0 to each.
        PutTotalQuarterPointsA(MainShape, TotalCnt)
        'Update Player Points
        PutPlayerPointsA(Pno, TotalCnt, 3)
        PutRunningScoreA(Pno, NewScore, 4, TotalCnt)

    End Sub

    ''' <summary>
    ''' Team B's counterpart of CreateFreeThrowA. The differences are the name offset, the team
    ''' sheet on page 3, the TeamBScore cell and the B positioning and update routines.
    ''' </summary>
    Public Sub CreateFreeThrowB(ByVal Pno As Integer, ByVal Score As Integer, ByVal TotalAttempts As Integer, ByVal MainShape As Microsoft.Office.Interop.Visio.Shape)

        ' Uses a different fixed offset from team A's to find this team's totals shape on page 1.
        Dim pageTSF As Microsoft.Office.Interop.Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & CStr(876 + GetMainShapeID(MainShape)))
        Dim pageTS As Microsoft.Office.Interop.Visio.Shape = Nothing
        Dim AttCount1, AttCount2, AttCount3, TotalCnt, PeriodNo As Integer
        Dim strShade, strShade1 As String
        Dim NewShape As Microsoft.Office.Interop.Visio.Shape
        Dim NewScore As Integer
        AttCount1 = 0 : AttCount2 = 0 : AttCount3 = 0 : TotalCnt = 0
        ' 得点の作成
        NewScore = Score
        NewShape = Nothing
        On Error Resume Next
        ' Team B's "Team Sheet" is on page 3. Because of On Error Resume Next, a missing sheet
        ' leaves pageTS as Nothing, and each update to it is skipped.
        pageTS = visioApplication.ActiveDocument.Pages.Item(3).Shapes("Team Sheet")
        PeriodNo = PlayingPeriod()
        strShade1 = "=THEMEGUARD(SHADE(FillForegnd,LUMDIFF(THEME(FillColor),THEME(FillColor2))))"
        If PeriodNo = 1 Or PeriodNo = 3 Then
            strShade = "=THEMEGUARD(RGB(255,0,0))"
        Else
            strShade = "=THEMEGUARD(RGB(0,0,0))"
        End If
        Select Case TotalAttempts
            Case Is = 1
                If FreeThrowInfo.Attempt1 = True Then
                    TotalCnt = 1
                    NewScore = NewScore + 1
                    NewShape = CreateCircle(1, "3.0 mm.", "3.0 mm", strShade)
                    NewShape.Cells("FillForegnd").Formula = Database.StringToFormula(strShade)
                    NewShape.Cells("FillBkgnd").Formula = Database.StringToFormula(strShade1)
                    PositionFreeThrowB(NewScore, NewShape, MainShape, Pno)
                End If
            Case Is = 2
                If FreeThrowInfo.Attempt1 = True Then
                    AttCount1 = 1
                    NewScore = NewScore + 1
                    NewShape = CreateCircle(1, "3.0 mm.", "3.0 mm", strShade)
                    NewShape.Cells("FillForegnd").Formula = Database.StringToFormula(strShade)
                    NewShape.Cells("FillBkgnd").Formula = Database.StringToFormula(strShade1)
                    PositionFreeThrowB(NewScore, NewShape, MainShape, Pno)
                End If
                If FreeThrowInfo.Attempt2 = True Then
                    AttCount2 = 1
                    NewScore = NewScore + 1
                    NewShape = CreateCircle(1, "3.0 mm.", "3.0 mm", strShade)
                    NewShape.Cells("FillForegnd").Formula = Database.StringToFormula(strShade)
                    NewShape.Cells("FillBkgnd").Formula = Database.StringToFormula(strShade1)
                    PositionFreeThrowB(NewScore, NewShape, MainShape, Pno)
                End If
                TotalCnt = AttCount1 + AttCount2
            Case Is = 3
                If FreeThrowInfo.Attempt1 = True Then
                    AttCount1 = 1
                    NewScore = NewScore + 1
                    NewShape = CreateCircle(1, "3.0 mm.", "3.0 mm", strShade)
                    NewShape.Cells("FillForegnd").Formula = Database.StringToFormula(strShade)
                    NewShape.Cells("FillBkgnd").Formula = Database.StringToFormula(strShade1)
                    PositionFreeThrowB(NewScore, NewShape, MainShape, Pno)
                End If
                If FreeThrowInfo.Attempt2 = True Then
                    AttCount2 = 1
                    NewScore = NewScore + 1
                    NewShape = CreateCircle(1, "3.0 mm.", "3.0 mm", strShade)
                    NewShape.Cells("FillForegnd").Formula = Database.StringToFormula(strShade)
                    NewShape.Cells("FillBkgnd").Formula = Database.StringToFormula(strShade1)
                    PositionFreeThrowB(NewScore, NewShape, MainShape, Pno)
                End If
                If FreeThrowInfo.Attempt3 = True Then
                    AttCount3 = 1
                    NewScore = NewScore + 1
                    NewShape = CreateCircle(1, "3.0 mm.", "3.0 mm", strShade)
                    NewShape.Cells("FillForegnd").Formula = Database.StringToFormula(strShade)
                    NewShape.Cells("FillBkgnd").Formula = Database.StringToFormula(strShade1)
                    PositionFreeThrowB(NewScore, NewShape, MainShape, Pno)
                End If
                TotalCnt = AttCount1 + AttCount2 + AttCount3
        End Select

        If PeriodNo = 1 Or PeriodNo = 2 Then
            pageTSF.Cells("User.1stTotalFT").Formula = CStr(pageTSF.Cells("User.1stTotalFT").ResultIU + TotalCnt)
            pageTS.Cells("User.1stTotalFT").Formula = CStr(pageTS.Cells("User.1stTotalFT").ResultIU + TotalCnt)
            pageTSF.Cells("User.1stTotalPoints").Formula = CStr(pageTSF.Cells("User.1stTotalPoints").ResultIU + TotalCnt)
            pageTS.Cells("User.1stTotalPoints").Formula = CStr(pageTS.Cells("User.1stTotalPoints").ResultIU + TotalCnt)
        Else
            pageTSF.Cells("User.2ndTotalFT").Formula = CStr(pageTSF.Cells("User.2ndTotalFT").ResultIU + TotalCnt)
            pageTS.Cells("User.2ndTotalFT").Formula = CStr(pageTS.Cells("User.2ndTotalFT").ResultIU + TotalCnt)
            pageTSF.Cells("User.2ndTotalPoints").Formula = CStr(pageTSF.Cells("User.2ndTotalPoints").ResultIU + TotalCnt)
            pageTS.Cells("User.2ndTotalPoints").Formula = CStr(pageTS.Cells("User.2ndTotalPoints").ResultIU + TotalCnt)
        End If
        pageTSF.Cells("User.TotalFT").Formula = CStr(pageTSF.Cells("User.TotalFT").ResultIU + TotalCnt)
        pageTS.Cells("User.TotalFT").Formula = CStr(pageTS.Cells("User.TotalFT").ResultIU + TotalCnt)

        pageTSF.Cells("User.TotalPoints").Formula = CStr(pageTSF.Cells("User.TotalPoints").ResultIU + TotalCnt)
        pageTS.Cells("User.TotalPoints").Formula = CStr(pageTS.Cells("User.TotalPoints").ResultIU + TotalCnt)
        ' Overwrites team B's score with the pre-throw score plus the made count, as the A routine
        ' does for TeamAScore.
        MainShape.Cells("User.TeamBScore").Formula = CStr(Score + TotalCnt)

        PutTotalQuarterPointsB(MainShape, TotalCnt)
        'Update Player Points
        PutPlayerPointsB(Pno, TotalCnt, 3)
        PutRunningScoreB(Pno, NewScore, 4, TotalCnt)
    End Sub

    ''' <summary>
    ''' Copies Shape through the clipboard onto page 5 of Document and moves the pasted result to
    ''' pinX, pinY. It returns the last selected shape, or Shape itself if the window's selection is
    ''' empty.
    ''' </summary>
    Function CopyShape(ByVal Document As Microsoft.Office.Interop.Visio.Document, ByVal pinX As Double, ByVal pinY As Double, ByVal Shape As Microsoft.Office.Interop.Visio.Shape) As Microsoft.Office.Interop.Visio.Shape
        Dim ShapeX As Microsoft.Office.Interop.Visio.Shape
        Dim potsWindow As Microsoft.Office.Interop.Visio.Window
        ShapeX = Shape
        ' Uses the system clipboard, so any content the user had copied is replaced.
        Shape.Copy(Microsoft.Office.Interop.Visio.VisCutCopyPasteCodes.visCopyPasteNormal)

        Document.Pages(5).Paste(Microsoft.Office.Interop.Visio.VisCutCopyPasteCodes.visCopyPasteNormal)
        potsWindow = visioApplication.ActiveWindow
        ' Switches the active window to page 5 of the active document. The loop below depends on
        ' that window's selection holding the pasted shapes.
        potsWindow.Page = visioApplication.ActiveDocument.Pages(5)

        ' Every shape in the selection gets the same pin, so a multi-shape paste stacks all of
        ' them on one point.
        For Each Shape1 As Microsoft.Office.Interop.Visio.Shape In visioApplication.ActiveWindow.Selection
            ShapeX = Shape1
            ShapeX.Cells("PinX").Formula = pinX
            ShapeX.Cells("PinY").Formula = pinY
        Next

        ' With several selected shapes, only the last one visited is returned.
        Return ShapeX
    End Function
End Class
