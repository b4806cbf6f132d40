' Records timeouts and quarter changes on a two-team score sheet drawn in the active Visio
' document. Page 1 holds team A's sheet and page 2 team B's, and each has a shape named "Score
' Sheet" whose User cells (FullTimeOut, 20SecTimeOut, CurrentQuarter, GameEnded) hold the game
' state. The timeout button shows a frmTimeOut dialog, reads how many timeouts of the chosen kind
' the selected team has used, and passes that count to CreateTimeoutA or CreateTimeoutB, which
' fill the next free slot and raise the count. The quarter option handlers ask the user to
' confirm, write the new quarter to both pages and reset the clock values, and use the Change
' flags so that one handler can re-check an earlier option without setting off that option's
' prompt. The timeout and quarter handlers return at once when GameEnded, read from the sheets on
' Load, is True.
Imports Microsoft.Office.Interop

Partial Public Class frmActionWindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets the period counters to the first quarter, marks both score sheets enabled and reads
    ''' whether the game has already ended.
    ''' </summary>
    Private Sub frmActionWindow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim TimeoutCancel As Visio.Shape
        Dim TimeoutCancelB As Visio.Shape
        TimeoutCancel = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        TimeoutCancelB = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Score Sheet")
        Me.Width = 380
        Me.Height = 430
        PlayingPeriod = 1
        PPeriod = 1

        ' The enabled flag is written on both pages so the two sheets stay in step.
        TimeoutCancel.Cells("User.Enabled").Formula = 1
        TimeoutCancelB.Cells("User.Enabled").Formula = 1
        ' The game counts as ended if either page's sheet says so, and Or reads both cells each
        ' time.
        If TimeoutCancel.Cells("User.GameEnded").ResultIU = 1 Or TimeoutCancelB.Cells("User.GameEnded").ResultIU = 1 Then
            GameEnded = True
        Else
            GameEnded = False
        End If
    End Sub

    ''' <summary>
    ''' Handles the timeout button. The dialog reports back only through shared state (isCanceled,
    ''' TimeoutType, TimeoutTime), so those values are read after the dialog closes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFullTimeout.Click
        Dim Undo As Integer
        Dim DrawTimeoutTo As Visio.Shape = Nothing
        Dim iTimeout As Integer
        Dim Timeout As New frmTimeOut
        If GameEnded = True Then Exit Sub
        ' This is preset to True, so the entry is abandoned unless the flag is cleared while the
        ' dialog is open, and that happens before any undo scope is opened.
        isCanceled = True
        If TabSelected = 0 Then
            Timeout.TeamID = TeamAID
        Else
            Timeout.TeamID = TeamBID
        End If
        Timeout.ShowDialog()
        Timeout.Dispose()
        If isCanceled Then Exit Sub
        ' Everything drawn below sits in one undo scope, so a single undo removes the whole
        ' timeout.
        Undo = visioApplication.BeginUndoScope("FullTimeout")

        ' Tab 0 is team A on page 1, and any other tab is team B on page 2. The used-timeout count
        ' of the chosen kind becomes the slot index: with two full timeouts already taken, this
        ' one goes in slot 2.
        If TabSelected = 0 Then
            DrawTimeoutTo = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
            If TimeoutType = 1 Then
                iTimeout = DrawTimeoutTo.Cells("User.FullTimeOut").ResultIU
            Else
                iTimeout = DrawTimeoutTo.Cells("User.20SecTimeOut").ResultIU
            End If
            CreateTimeoutA(TimeoutTime.PlayerNo, TimeoutType, TimeoutTime.Min, TimeoutTime.Sec, iTimeout)
        Else
            DrawTimeoutTo = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Score Sheet")
            If TimeoutType = 1 Then
                iTimeout = DrawTimeoutTo.Cells("User.FullTimeOut").ResultIU
            Else
                iTimeout = DrawTimeoutTo.Cells("User.20SecTimeOut").ResultIU
            End If
            CreateTimeoutB(TimeoutTime.PlayerNo, TimeoutType, TimeoutTime.Min, TimeoutTime.Sec, iTimeout)
        End If
        LViewPlayersA.Focus()
        ' Passing True commits the scope, and this line is reached only after the dialog was
        ' confirmed.
        visioApplication.EndUndoScope(Undo, True)
    End Sub

    ''' <summary>
    ''' Fills one timeout slot on team A's page. TotalTimeout is the number already used, so it is
    ''' both the zero-based slot and the counter's current value. Full timeouts (Type 1) have slots
    ''' 0 to 6 and 20-second ones (Type 2) slots 0 to 2, and a call past the last slot returns
    ''' without drawing or counting.
    ''' </summary>
    Public Sub CreateTimeoutA(ByVal PlayerNo As String, ByVal Type As Integer, ByVal Minute As Integer, ByVal Seconds As Integer, ByVal TotalTimeout As Integer)
        Dim CurrentShape As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        Dim Checkmark As Visio.Shape = Nothing, FirstNumber As Visio.Shape = Nothing
        Dim SecondNumber As Visio.Shape = Nothing
        Dim Box As Visio.Shape = Nothing
        If Type = 1 Then
            If TotalTimeout >= 7 Then Exit Sub
            ' Each slot is four shapes found by sheet number; the checkmark number steps by 2 and
            ' the others by 1. For slot 2 that gives Sheet.629, Sheet.668, Sheet.641 and
            ' Sheet.648.
            Checkmark = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 625 + TotalTimeout * 2)
            Box = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 666 + TotalTimeout)
            FirstNumber = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 639 + TotalTimeout)
            SecondNumber = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 646 + TotalTimeout)
            ' The counter goes up by one here, so the next call from the button lands on the
            ' following slot.
            CurrentShape.Cells("User.FullTimeOut").Formula = CurrentShape.Cells("User.FullTimeOut").ResultIU + 1
        ElseIf Type = 2 Then
            If TotalTimeout >= 3 Then Exit Sub
            ' The 20-second block follows the same pattern; slot 1 gives Sheet.655, Sheet.674,
            ' Sheet.660 and Sheet.663.
            Checkmark = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 653 + TotalTimeout * 2)
            Box = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 673 + TotalTimeout)
            FirstNumber = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 659 + TotalTimeout)
            SecondNumber = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 662 + TotalTimeout)

            CurrentShape.Cells("User.20SecTimeOut").Formula = CurrentShape.Cells("User.20SecTimeOut").ResultIU + 1
        End If
        ' A period value of 5 marks the checkmark with OT; any other value leaves the checkmark
        ' text as it was.
        PPeriod = PPlayingPeriod()
        If PPeriod = 5 Then
            Checkmark.Cells("User.VisText").Formula = StringToFormula("OT")
        End If
        ' Clearing NoLine makes the slot's box outline visible.
        Box.Cells("Geometry1.NoLine").Formula = 0
        ' Minute and second are padded to two digits, so 5 and 7 show as 05:07.
        FirstNumber.Cells("User.VisText").Formula = StringToFormula(Format$(Minute, "##00") & ":" & Format$(Seconds, "##00"))
        SecondNumber.Cells("User.VisText").Formula = StringToFormula(PlayerNo)
    End Sub

    ''' <summary>
    ''' Works slot for slot like CreateTimeoutA, but on page 2 for team B, so a change to the sheet
    ''' numbers must be made in both.
    ''' </summary>
    Public Sub CreateTimeoutB(ByVal PlayerNo As String, ByVal Type As Integer, ByVal Minute As Integer, ByVal Seconds As Integer, ByVal TotalTimeout As Integer)
        Dim CurrentShape As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Score Sheet")
        Dim Checkmark As Visio.Shape = Nothing, FirstNumber As Visio.Shape = Nothing
        Dim SecondNumber As Visio.Shape = Nothing
        Dim Box As Visio.Shape = Nothing
        If Type = 1 Then
            If TotalTimeout >= 7 Then Exit Sub
            Checkmark = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 625 + TotalTimeout * 2)
            Box = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 666 + TotalTimeout)
            FirstNumber = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 639 + TotalTimeout)
            SecondNumber = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 646 + TotalTimeout)
            CurrentShape.Cells("User.FullTimeOut").Formula = CurrentShape.Cells("User.FullTimeOut").ResultIU + 1
        ElseIf Type = 2 Then
            If TotalTimeout >= 3 Then Exit Sub
            Checkmark = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 653 + TotalTimeout * 2)
            Box = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 673 + TotalTimeout)
            FirstNumber = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 659 + TotalTimeout)
            SecondNumber = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 662 + TotalTimeout)
            CurrentShape.Cells("User.20SecTimeOut").Formula = CurrentShape.Cells("User.20SecTimeOut").ResultIU + 1
        End If
        PPeriod = PPlayingPeriod()
        If PPeriod = 5 Then
            Checkmark.Cells("User.VisText").Formula = StringToFormula("OT")
        End If
        Box.Cells("Geometry1.NoLine").Formula = 0
        FirstNumber.Cells("User.VisText").Formula = StringToFormula(Format$(Minute, "##00") & ":" & Format$(Seconds, "##00"))
        SecondNumber.Cells("User.VisText").Formula = StringToFormula(PlayerNo)
    End Sub

    ''' <summary>
    ''' These menu items only forward to the loaders for the lineup and the officials.
    ''' </summary>
    Private Sub StartingLineupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartingLineupToolStripMenuItem.Click
        LoadPlayersInFloor()
    End Sub

    Private Sub RefereeOfficialToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefereeOfficialToolStripMenuItem.Click
        LoadReferee()
    End Sub

    Private Sub FirstUmpireOfficialToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FirstUmpireOfficialToolStripMenuItem.Click
        LoadUmpire1()
    End Sub

    Private Sub SecondUmpireOfficialToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SecondUmpireOfficialToolStripMenuItem.Click
        LoadUmpire2()
    End Sub

    ''' <summary>
    ''' Keeps the Visio window on the selected team's page: tab 0 shows page 1, tab 1 shows page 2,
    ''' and any other index leaves the page alone.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Dim NewWindow As Visio.Window
        Select Case TabSelected()
            Case 0
                NewWindow = visioApplication.ActiveWindow
                NewWindow.Page = visioApplication.ActiveDocument.Pages.Item(1)
            Case 1
                NewWindow = visioApplication.ActiveWindow
                NewWindow.Page = visioApplication.ActiveDocument.Pages.Item(2)
        End Select
        Dim Test As Integer

    End Sub

    Private Sub TabPage1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabPage1.Click

    End Sub

    ''' <summary>
    ''' Moves the game into the second quarter once the user confirms. The Checked test skips the
    ''' event raised when the option is cleared, and Change2 set to 1 lets another handler check
    ''' this option without a prompt.
    ''' </summary>
    Private Sub opt2ndQtr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt2ndQtr.CheckedChanged
        Dim ScoreSheet As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        Dim ScoreSheetB As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Score Sheet")
        Dim Undo As Integer
        Dim Answer As Integer
        If GameEnded = True Then Exit Sub
        ' The undo scope opens after the game-ended check and is closed on every path below,
        ' including cancel.
        Undo = visioApplication.BeginUndoScope("2ndQuarter")
        If opt2ndQtr.Checked = True And Change2 = 0 Then
            Answer = MsgBox("Are you sure you want to end first quarter？", vbOKCancel + vbQuestion, "Confirm")
            If Answer = vbOK Then
                ScoreSheet.Cells("User.CurrentQuarter").Formula = 2
                ScoreSheetB.Cells("User.CurrentQuarter").Formula = 2
                PPeriod = 2
                opt1stQTR.Enabled = False
                pictSecond.Enabled = True
                ' The clock restarts at 9:59 for the new quarter.
                MinuteVal = 9
                SecondVal = 59
            Else
                ' On cancel the selection goes back to the first quarter and nothing is written to
                ' the sheets.
                opt1stQTR.Checked = True
            End If

        End If
        visioApplication.EndUndoScope(Undo, True)
    End Sub

    ''' <summary>
    ''' Moves to the third quarter. Unlike the other two quarter handlers, this one opens no undo
    ''' scope of its own.
    ''' </summary>
    Private Sub opt3rdQtr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt3rdQtr.CheckedChanged
        Dim ScoreSheet As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        Dim ScoreSheetB As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Score Sheet")
        Dim ScoreTotalA As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 570)
        Dim ScoreTotalB As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 570)
        Dim Answer As Integer
        If GameEnded = True Then Exit Sub
        If opt3rdQtr.Checked = True And Change3 = 0 Then
            Answer = MsgBox("Are you sure you want to end 2nd quarter？", vbOKCancel + vbQuestion, "Confirm")
            If Answer = vbOK Then
                ' Both teams' on-floor players are reloaded for period 3 before the sheets change.
                LoadPlayersInFloorA(3)
                LoadPlayersInFloorB(3)
                ScoreSheet.Cells("User.CurrentQuarter").Formula = 3
                ScoreSheetB.Cells("User.CurrentQuarter").Formula = 3
                ' The Formula text of Score1, not its result, is copied into the Total cell of
                ' Sheet.570 on each page, so Total evaluates that same text within its own shape.
                ScoreTotalA.Cells("User.Total").Formula = ScoreSheet.Cells("User.Score1").Formula
                ScoreTotalB.Cells("User.Total").Formula = ScoreSheetB.Cells("User.Score1").Formula
                ' This handler and the fourth-quarter one set PPeriodJ, while the second-quarter
                ' handler sets PPeriod.
                PPeriodJ = 3
                opt2ndQtr.Enabled = False
                pictFirst.Enabled = False
                MinuteVal = 9
                SecondVal = 59
            Else
                ' Change2 is raised while the second quarter is re-checked, so
                ' opt2ndQtr_CheckedChanged skips its prompt. It is lowered again afterwards so
                ' that a later real change still asks.
                Change2 = 1
                opt2ndQtr.Checked = True
                opt3rdQtr.Checked = False
                ClickFirst()
                Change2 = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves to the fourth quarter, which also enables the overtime picture and the end-game
    ''' button.
    ''' </summary>
    Private Sub opt4thQtr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt4thQtr.CheckedChanged
        Dim ScoreSheet As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        Dim ScoreSheetB As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Score Sheet")
        Dim Answer As Integer
        Dim Undo As Integer
        If GameEnded = True Then Exit Sub
        Undo = visioApplication.BeginUndoScope("4thQuarter")
        If opt4thQtr.Checked = True And Change4 = 0 Then
            Answer = MsgBox("Are you sure you want to end 3rd quarter？", vbOKCancel + vbQuestion, "Confirm")
            If Answer = vbOK Then
                ScoreSheet.Cells("User.CurrentQuarter").Formula = 4
                ScoreSheetB.Cells("User.CurrentQuarter").Formula = 4
                PPeriodJ = 4
                opt3rdQtr.Enabled = False
                pictOT.Enabled = True
                btnEndGame.Enabled = True
                MinuteVal = 9
                SecondVal = 59
            Else
                ' Change3 guards the re-check of the third quarter the same way Change2 does
                ' above, so opt3rdQtr_CheckedChanged does not prompt again.
                Change3 = 1
                opt3rdQtr.Checked = True
                opt4thQtr.Checked = False
                Change3 = 0
            End If
        End If
        visioApplication.EndUndoScope(Undo, True)
    End Sub
End Class
