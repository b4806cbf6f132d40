' Records Team B field goals on the second page of the active Visio document and handles the 2-
' and 3-point buttons for both teams. A button click shows a timing dialog, opens an undo scope,
' takes the selected player number from the current tab's list, and calls PutPointsA or
' PutPointsB. PutPointsB raises per-player, per-period, column and scoreboard totals, then
' PutRunningScoreB marks the new team score on the running-score strip with the player number and
' clock time. Shapes are found by fixed "Sheet.N" names, so the layout of page 2 decides which
' numbers are valid.
Imports Visio = Microsoft.Office.Interop.Visio

Partial Public Class frmActionWindow
    Inherits System.Windows.Forms.Form

    ' Scoring for TeamB
    Public Sub PutPointsB(Pno As Integer, Points As Integer)

        Dim CTR0, Sheet As Integer
        Dim Row, myRow As Integer
        Dim Row2B As Integer

        ' The "Score Sheet" shape on page 2 holds the per-period field goal, 3-pointer and score
        ' cells plus the overall team total.
        Dim ScoreBoardMaster As Visio.Shape = visioApplication.ActiveDocument.Pages(2).Shapes.Item("Score Sheet")
        Dim PlayerGoal2B As Visio.Shape = Nothing
        Dim PlayerGoals2B As Visio.Shape = Nothing
        Dim FieldGoals2T As Visio.Shape = Nothing
        Dim Field3Goals As Visio.Shape = Nothing
        Dim FieldPoints2T As Visio.Shape = Nothing
        Dim Total2T As Visio.Shape = Nothing
        Dim Total2TT As Visio.Shape = Nothing
        Dim Total2TM As Visio.Shape = Nothing
        Dim TotPB As Visio.Shape = Nothing
        Dim TotPoints As String = ""
        Dim TotScore As Integer

        ' Player shapes start at Sheet.182. The period value is tested below: 1 or 2 selects the
        ' first block, 3 or 4 the second, and anything else the overtime block.
        Row = 182
        myRow = PPlayingPeriod()

        ' Find the row of the player
        For CTR0 = 0 To 14
            ' Slot CTR0 (0 to 14) shares its offset across parallel columns: player 182+, field
            ' goals 407+, 3-pointers 422+ and points 482+. For example, CTR0 = 3 gives Sheet.185,
            ' 410, 425 and 485. All four shapes are fetched on every pass, even for slots that
            ' don't match.
            PlayerGoal2B = visioApplication.ActiveDocument.Pages(2).Shapes.Item("Sheet." & Row + CTR0)
            FieldGoals2T = visioApplication.ActiveDocument.Pages(2).Shapes.Item("Sheet." & 407 + CTR0)
            Field3Goals = visioApplication.ActiveDocument.Pages(2).Shapes.Item("Sheet." & 422 + CTR0)
            FieldPoints2T = visioApplication.ActiveDocument.Pages(2).Shapes.Item("Sheet." & 482 + CTR0)
            ' Prop.Number holds the player's number. If no slot matches Pno, no per-player cell
            ' changes, but the team total below is still raised and a running-score entry is still
            ' written.
            Sheet = PlayerGoal2B.Cells("Prop.Number").ResultIU
            If Pno = Sheet Then
                ' Writing ResultIU + 1 into Formula replaces whatever formula the cell had with a
                ' plain constant.
                PlayerGoal2B.Cells("User.TotalFieldGoals").Formula = PlayerGoal2B.Cells("User.TotalFieldGoals").ResultIU + 1
                PlayerGoal2B.Cells("User.TotalPoints").Formula = PlayerGoal2B.Cells("User.TotalPoints").ResultIU + Points
                If Points = 3 Then
                    PlayerGoal2B.Cells("User.3PointsTotal").Formula = PlayerGoal2B.Cells("User.3PointsTotal").ResultIU + 1
                End If
                ' Find the time period then assign a row.
                If myRow = 1 Or myRow = 2 Then
                    ' Each period block has one shape per player slot, so base plus CTR0 picks
                    ' this player's cell; slot 3 in period 3 gives Sheet.350.
                    Row2B = 317
                ElseIf myRow = 3 Or myRow = 4 Then
                    Row2B = 347
                Else
                    Row2B = 377
                End If
                PlayerGoals2B = visioApplication.ActiveDocument.Pages(2).Shapes.Item("Sheet." & Row2B + CTR0)
                Total2T = visioApplication.ActiveDocument.Pages(2).Shapes.Item("Sheet." & 549)
                Total2TT = visioApplication.ActiveDocument.Pages(2).Shapes.Item("Sheet." & 550)
                Total2TM = visioApplication.ActiveDocument.Pages(2).Shapes.Item("Sheet." & 554)
                ' The basket's value is appended as text to the existing tally rather than added.
                ' If FormulaToString yields "2" and Points is 3, the new text is "23". The same
                ' text goes into both the User and Prop cells.
                TotPoints = FormulaToString(PlayerGoals2B.Cells("User.FieldGoals").Formula) & Points
                PlayerGoals2B.Cells("User.FieldGoals").Formula = StringToFormula(TotPoints)
                PlayerGoals2B.Cells("Prop.FieldGoals").Formula = StringToFormula(TotPoints)
                PlayerGoals2B.Cells("User.TotalPoints").Formula = PlayerGoals2B.Cells("User.TotalPoints").ResultIU + Points
                FieldGoals2T.Cells("User.Total").Formula = FieldGoals2T.Cells("User.Total").ResultIU + 1
                FieldPoints2T.Cells("User.Total").Formula = FieldPoints2T.Cells("User.Total").ResultIU + Points
                ' Sheet.549 counts team field goals and Sheet.554 sums team points; Sheet.550
                ' counts 3-pointers and is raised further down only when Points is 3.
                Total2T.Cells("User.VisText").Formula = Total2T.Cells("User.VisText").ResultIU + 1
                Total2TM.Cells("User.VisText").Formula = Total2TM.Cells("User.VisText").ResultIU + Points

                If myRow = 1 Or myRow = 2 Then 'Period 1
                    TotPB = visioApplication.ActiveDocument.Pages(2).Shapes.Item("Sheet." & 570)
                    ScoreBoardMaster.Cells("User.TotalFG1").Formula = ScoreBoardMaster.Cells("User.TotalFG1").ResultIU + 1
                    ScoreBoardMaster.Cells("User.Score1").Formula = ScoreBoardMaster.Cells("User.Score1").ResultIU + Points
                    If Points = 3 Then
                        ScoreBoardMaster.Cells("User.Total3P1").Formula = ScoreBoardMaster.Cells("User.Total3P1").ResultIU + 1
                    End If
                ElseIf myRow = 3 Or myRow = 4 Then 'Period 2
                    TotPB = visioApplication.ActiveDocument.Pages(2).Shapes.Item("Sheet." & 571)
                    ScoreBoardMaster.Cells("User.TotalFG2").Formula = ScoreBoardMaster.Cells("User.TotalFG2").ResultIU + 1
                    ScoreBoardMaster.Cells("User.Score2").Formula = ScoreBoardMaster.Cells("User.Score2").ResultIU + Points
                    If Points = 3 Then
                        ScoreBoardMaster.Cells("User.Total3P2").Formula = ScoreBoardMaster.Cells("User.Total3P2").ResultIU + 1
                    End If
                Else
                    ' In the overtime block, the period-total shape follows the radio buttons: 572
                    ' for first OT, 573 for second, and 574 when neither is checked.
                    If opt1stOT.Checked = True Then
                        TotPB = visioApplication.ActiveDocument.Pages(2).Shapes.Item("Sheet." & 572)
                    ElseIf opt2ndOT.Checked = True Then
                        TotPB = visioApplication.ActiveDocument.Pages(2).Shapes.Item("Sheet." & 573)
                    Else
                        TotPB = visioApplication.ActiveDocument.Pages(2).Shapes.Item("Sheet." & 574)
                    End If
                    ScoreBoardMaster.Cells("User.TotalFGOT").Formula = ScoreBoardMaster.Cells("User.TotalFGOT").ResultIU + 1
                    ScoreBoardMaster.Cells("User.ScoreOT").Formula = ScoreBoardMaster.Cells("User.ScoreOT").ResultIU + Points
                    If Points = 3 Then
                        ScoreBoardMaster.Cells("User.Total3POT").Formula = ScoreBoardMaster.Cells("User.Total3POT").ResultIU + 1
                    End If
                End If

                If Points = 3 Then
                    PlayerGoals2B.Cells("User.3Points").Formula = PlayerGoals2B.Cells("User.3Points").ResultIU + 1
                    Field3Goals.Cells("User.Total").Formula = Field3Goals.Cells("User.Total").ResultIU + 1
                    Total2TT.Cells("User.VisText").Formula = Total2TT.Cells("User.VisText").ResultIU + 1
                End If
                ' Every branch above assigns TotPB, so the period-total shape is always set by
                ' this point.
                TotPB.Cells("User.Total").Formula = TotPB.Cells("User.Total").ResultIU + Points
                Exit For
            End If
        Next

        ' The new team total is both stored and passed on, because PutRunningScoreB uses it as the
        ' index of the running-score slot.
        TotScore = ScoreBoardMaster.Cells("User.TotalScore").ResultIU + Points
        ScoreBoardMaster.Cells("User.TotalScore").Formula = TotScore
        PutRunningScoreB(Pno, TotScore, MinuteVal, SecondVal)

    End Sub


    ''' <summary>
    ''' The running score is three parallel rows indexed by score S: marker Sheet.874+S-1, player
    ''' number 1054+S-1 and time 1234+S-1. A score of 5 gives Sheet.878, 1058 and 1238. Scores
    ''' skipped by a 2- or 3-point basket keep their current state.
    ''' </summary>
    Public Sub PutRunningScoreB(Pno As Integer, Score As Integer, Minute As Integer, Seconds As Integer)

        Dim Row, Row2, Row3 As Integer

        Dim ScoreRunnerB As Visio.Shape = Nothing
        Dim PNumberB As Visio.Shape = Nothing
        Dim TimeB As Visio.Shape = Nothing

        Row = 874
        Row2 = 1054
        Row3 = 1234
        ScoreRunnerB = visioApplication.ActiveDocument.Pages(2).Shapes.Item("Sheet." & Row + (Score - 1))
        PNumberB = visioApplication.ActiveDocument.Pages(2).Shapes.Item("Sheet." & Row2 + (Score - 1))
        TimeB = visioApplication.ActiveDocument.Pages(2).Shapes.Item("Sheet." & Row3 + (Score - 1))
        ' Setting NoLine to 0 turns the marker's outline on, which shows that this score value was
        ' reached.
        ScoreRunnerB.Cells("Geometry1.NoLine").Formula = 0
        PNumberB.Cells("User.VisText").Formula = StringToFormula(FormatNumber(Pno, 0))
        ' The "##00" format pads to at least two digits, so 7 minutes 5 seconds becomes "07:05".
        TimeB.Cells("User.VisText").Formula = StringToFormula(Format(Minute, "##00") & ":" & Format(Seconds, "##00"))

    End Sub

    ''' <summary>
    ''' Packs the document, page, shape and scoring data into a command-line-style string and queues
    ''' it as a Visio marker event. A document or page ID of 0 is sent as 1, and the shape's NameID
    ''' fills both /shape and /shapeu.
    ''' </summary>
    Public Sub SendQueMarker(Shape As Microsoft.Office.Interop.Visio.Shape, Periods As String, Points As Integer, Pno As Integer)
        Dim docID As Integer = 0
        Dim pageID As Integer = 0
        If visioApplication.ActiveDocument.ID = 0 Then
            docID = 1
        Else
            docID = visioApplication.ActiveDocument.ID
        End If
        If visioApplication.ActivePage.ID = 0 Then
            pageID = 1
        Else
            pageID = visioApplication.ActivePage.ID
        End If
        ' The queue data is encoded as command line parameters.  Other data is passed in the
        ' same way by substituting a new command in place of cmd=6
        Dim queData As String = "/doc=" & docID & " /page=" & pageID & " /shape=" & _
            Shape.NameID & " /shapeu=" & Shape.NameID & " /solution=ScoreBook" & _
            " /shapename=ScoreSheet" & " /periods=" & Periods & " /points=" & Points & " /pno=" & Pno & " /cmd=6"

        visioApplication.QueueMarkerEvent(queData)
    End Sub

    Public Sub DisplayTotalPoints(period As Integer, points As Integer)
        Select Case period
            Case 1
            Case 2
            Case 3
        End Select
    End Sub

    ''' <summary>
    ''' Any runtime error jumps to Err_Handler, which rolls back the undo scope and shows the
    ''' select-player alert. Nothing happens once the game has ended.
    ''' </summary>
    Private Sub btn2Points_Click(sender As Object, e As System.EventArgs) Handles btn2Points.Click
        Dim tabs, PlayerNo As Integer
        Dim PlayerSelected As Boolean = False
        Dim ctr As Integer
        Dim PlayersList As Visio.Shape = Nothing
        Dim FakeTimer As New frmPointsTimeE
        Dim undoScopeID2 As Integer = 0

        On Error GoTo Err_Handler
        If GameEnded = False Then
            ' isCanceled is set before the dialog opens, so scoring goes ahead only if it is False
            ' after the dialog closes.
            isCanceled = True
            FakeTimer.ShowDialog()
            FakeTimer.Dispose()
            If isCanceled = True Then Exit Sub
        Else
            Exit Sub
        End If

        ' All cell writes for this basket share one undo scope, so a single undo reverts the whole
        ' basket; the error path closes the scope with False to discard them.
        undoScopeID2 = visioApplication.BeginUndoScope("2Points")

        tabs = TabSelected()
        Select Case tabs
            Case 0 '=============================================== TAB 0
                PlayersList = visioApplication.ActiveDocument.Pages(1).Shapes.Item("Score Sheet")

                ' If no item is selected, the loop reaches index Count, one past the last item,
                ' and the resulting error leads to the select-player alert.
                For ctr = 0 To Me.LViewPlayersA.Items.Count
                    If LViewPlayersA.Items(ctr).Selected = True Then
                        ' The item text is converted implicitly to Integer; text that isn't
                        ' numeric raises an error and goes to Err_Handler.
                        PlayerNo = LViewPlayersA.Items(ctr).Text
                        PlayerSelected = True
                        Exit For
                    End If
                Next

                PutPointsA(PlayerNo, 2)
                LViewPlayersA.Focus()
            Case 1 '=============================================== TAB 1
                PlayersList = visioApplication.ActiveDocument.Pages(2).Shapes.Item("Score Sheet")
                For ctr = 0 To Me.LViewPlayersB.Items.Count
                    If LViewPlayersB.Items(ctr).Selected = True Then
                        PlayerNo = LViewPlayersB.Items(ctr).Text
                        PlayerSelected = True
                        Exit For
                    End If
                Next

                ' Tab 1 uses the Team B list and page 2; tab 0 uses the Team A list, page 1 and
                ' PutPointsA.
                PutPointsB(PlayerNo, 2)
                LViewPlayersB.Focus()
        End Select

        visioApplication.EndUndoScope(undoScopeID2, True)

        Exit Sub

Err_Handler:
        ' undoScopeID2 is nonzero only after BeginUndoScope, so errors raised earlier skip the
        ' rollback.
        If undoScopeID2 <> 0 Then visioApplication.EndUndoScope(undoScopeID2, False)
        MsgBox("Please select player in the list first before clicking this button!", MsgBoxStyle.Critical, "Alert")

    End Sub

    Public Function TabSelected() As Integer
        ' Only indices 0 and 1 are handled by the point buttons. Any other tab still opens and
        ' commits an empty undo scope.
        TabSelected = TabControl1.SelectedIndex
    End Function

    Public Function InsertTwoPoints(pinX As Double, pinY As Double, MasterName As String) As Visio.Shape
        Dim Bshape As Visio.Shape = Nothing

        Dim activePage As Visio.Page = visioApplication.ActivePage
        Dim vssDoc As Visio.Document
        Dim vssDocs As Visio.Documents = visioApplication.Documents
        Try
            ' Documents.Item throws a COMException when BasketBall.vss isn't open; the message is
            ' shown and the stencil is then opened docked.
            vssDoc = vssDocs.Item("BasketBall.vss")
        Catch excep As System.Runtime.InteropServices.COMException
            MsgBox(excep.Message)
            vssDoc = vssDocs.OpenEx("BasketBall.vss", Visio.VisOpenSaveArgs.visOpenDocked)
        End Try

        Dim myMaster As Visio.Master = vssDoc.Masters.ItemU(MasterName)
        ' Drops the named master at the given page coordinates on the active page, which may
        ' differ from page 2 used for scoring.
        Bshape = activePage.Drop(myMaster, pinX, pinY)
        InsertTwoPoints = Bshape
    End Function

    ''' <summary>
    ''' Follows the same sequence as the 2-point handler, but with a "3Points" undo scope and 3
    ''' passed as the point value.
    ''' </summary>
    Private Sub btn3Points_Click(sender As Object, e As System.EventArgs) Handles btn3Points.Click
        Dim tabs, PlayerNo As Integer
        Dim PlayerSelected As Boolean = False
        Dim ctr As Integer
        Dim PlayersList As Visio.Shape = Nothing
        Dim FakeTimer As New frmPointsTimeE
        Dim undoScopeID2 As Integer = 0

        On Error GoTo Err_Handler
        If GameEnded = False Then
            isCanceled = True
            FakeTimer.ShowDialog()
            FakeTimer.Dispose()
            If isCanceled = True Then Exit Sub
        Else
            Exit Sub
        End If

        ' Because Points is 3, PutPointsB also raises the 3-pointer counters on the player,
        ' column, team and period shapes.
        undoScopeID2 = visioApplication.BeginUndoScope("3Points")

        tabs = TabSelected()
        Select Case tabs
            Case 0 '=============================================== TAB 0
                PlayersList = visioApplication.ActiveDocument.Pages(1).Shapes.Item("Score Sheet")

                For ctr = 0 To Me.LViewPlayersA.Items.Count
                    If LViewPlayersA.Items(ctr).Selected = True Then
                        PlayerNo = LViewPlayersA.Items(ctr).Text
                        PlayerSelected = True
                        Exit For
                    End If
                Next

                PutPointsA(PlayerNo, 3)
                LViewPlayersA.Focus()
            Case 1 '=============================================== TAB 1
                PlayersList = visioApplication.ActiveDocument.Pages(2).Shapes.Item("Score Sheet")
                For ctr = 0 To Me.LViewPlayersB.Items.Count
                    If LViewPlayersB.Items(ctr).Selected = True Then
                        PlayerNo = LViewPlayersB.Items(ctr).Text
                        PlayerSelected = True
                        Exit For
                    End If
                Next

                PutPointsB(PlayerNo, 3)
                LViewPlayersB.Focus()
        End Select

        visioApplication.EndUndoScope(undoScopeID2, True)

        Exit Sub

Err_Handler:
        If undoScopeID2 <> 0 Then visioApplication.EndUndoScope(undoScopeID2, False)
        MsgBox("Please select player in the list first before clicking this button!", MsgBoxStyle.Critical, "Alert")

    End Sub
End Class
