' Handles the end of regulation time, overtime periods and the end of the game, writing each
' change into the "Score Sheet" shapes on pages 1 and 2 of the active Visio document. It also
' opens the starting-lineup editor, which is allowed only before any score is shown. The End Game
' button either finishes the game or, on a tie, checks the next overtime option, and that fires
' the matching CheckedChanged handler. Each overtime handler asks for confirmation, and if the
' user cancels it checks the previous option again. The Change4–Change7 flags and GameEnded are
' shared between handlers; once GameEnded is True, every handler here that checks it returns at
' once.
Imports Microsoft.Office.Interop.Visio

Partial Public Class frmActionWindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the option is checked and again when it is unchecked, so it acts only when
    ''' opt1stOT.Checked is True and Change5 is 0. Change5 is raised by opt2ndOT_CheckedChanged
    ''' while it checks this option again, so that path skips this prompt.
    ''' </summary>
    Private Sub opt1stOT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt1stOT.CheckedChanged

        Dim result As Integer
        Dim ShapeScoreA As Microsoft.Office.Interop.Visio.Shape
        Dim ShapeScoreB As Microsoft.Office.Interop.Visio.Shape
        Dim ShapeScoreATotal As Microsoft.Office.Interop.Visio.Shape
        Dim ShapeScoreBTotal As Microsoft.Office.Interop.Visio.Shape

        ShapeScoreA = visioApplication.ActiveDocument.Pages(1).Shapes("Score Sheet")
        ShapeScoreB = visioApplication.ActiveDocument.Pages(2).Shapes("Score Sheet")
        ShapeScoreATotal = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 571)
        ShapeScoreBTotal = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 571)

        If Not GameEnded Then
            'proceed
        Else
            Exit Sub
        End If

        ' Unlike the other period handlers, this one opens no undo scope, so its shape changes are
        ' undone one by one, unless the call comes from btnEndGame_Click, which already holds an
        ' open scope.
        If opt1stOT.Checked = True And Change5 = 0 Then
            result = MsgBox("Are you sure you want to end 4th quarter and proceed to overtime？", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton1, "Confirm")
            ' MsgBox returns 1 (MsgBoxResult.Ok) for OK and 2 for Cancel.
            If result = 1 Then
                ShapeScoreA.Cells("User.CurrentQuarter").Formula = 5
                ShapeScoreB.Cells("User.CurrentQuarter").Formula = 5
                ' Copies the formula text of User.Score2 into User.Total, not its evaluated value.
                ShapeScoreATotal.Cells("User.Total").Formula = ShapeScoreA.Cells("User.Score2").Formula
                ShapeScoreBTotal.Cells("User.Total").Formula = ShapeScoreB.Cells("User.Score2").Formula
                PPeriodJ = 5
                opt4thQtr.Enabled = False
                opt3rdOT.Enabled = False
                pictSecond.Enabled = False
                ' Resets the clock fields to 4 minutes and 59 seconds for the new period.
                MinuteVal = 4
                SecondVal = 59
            Else
                ' Change4 stays 1 only while the option buttons are switched back, then returns to
                ' 0.
                Change4 = 1
                opt4thQtr.Checked = True
                opt1stOT.Checked = False
                Call ClickSecond()
                Change4 = 0
            End If
        End If

    End Sub

    Private Sub opt2ndOT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt2ndOT.CheckedChanged

        Dim Result As Integer
        Dim ShapeScoreA As Microsoft.Office.Interop.Visio.Shape
        Dim ShapeScoreB As Microsoft.Office.Interop.Visio.Shape

        ShapeScoreA = visioApplication.ActiveDocument.Pages(1).Shapes("Score Sheet")
        ShapeScoreB = visioApplication.ActiveDocument.Pages(2).Shapes("Score Sheet")

        ' The early exit comes before BeginUndoScope, so returning here never leaves an undo scope
        ' open.
        If Not GameEnded Then
            'proceed
        Else
            Exit Sub
        End If

        Dim Undo1 As Integer
        ' Groups every cell change below into one Visio undo unit; EndUndoScope with True commits
        ' it.
        Undo1 = visioApplication.BeginUndoScope("2ndOT")

        If opt2ndOT.Checked = True And Change6 = 0 Then
            Result = MsgBox("Are you sure you want to proceed 2nd Overtime？", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton1, "Confirm")
            If Result = 1 Then
                ShapeScoreA.Cells("User.CurrentQuarter").Formula = 6
                ShapeScoreB.Cells("User.CurrentQuarter").Formula = 6
                PPeriodJ = 5
                opt1stOT.Enabled = False
                opt3rdOT.Enabled = True
                MinuteVal = 4
                SecondVal = 59
            Else
                ' Raising Change5 makes opt1stOT_CheckedChanged, which fires when opt1stOT is
                ' checked below, skip its confirmation prompt; Change5 then goes back to 0.
                Change5 = 1
                opt1stOT.Checked = True
                opt2ndOT.Checked = False
                Change5 = 0
            End If
        End If

        visioApplication.EndUndoScope(Undo1, True)

    End Sub

    Private Sub opt3rdOT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt3rdOT.CheckedChanged

        Dim Result As Integer
        Dim ShapeScoreA As Microsoft.Office.Interop.Visio.Shape
        Dim ShapeScoreB As Microsoft.Office.Interop.Visio.Shape

        ShapeScoreA = visioApplication.ActiveDocument.Pages(1).Shapes("Score Sheet")
        ShapeScoreB = visioApplication.ActiveDocument.Pages(2).Shapes("Score Sheet")

        If Not GameEnded Then
            'proceed
        Else
            Exit Sub
        End If

        Dim Undo1 As Integer
        Undo1 = visioApplication.BeginUndoScope("3rdOT")

        ' Same pattern as opt2ndOT: User.CurrentQuarter becomes 7, and on Cancel Change6 blocks
        ' the prompt in opt2ndOT_CheckedChanged while 2nd OT is checked again.
        If opt3rdOT.Checked = True And Change7 = 0 Then
            Result = MsgBox("Are you sure you want to proceed 3rd Overtime？", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton1, "Confirm")
            If Result = 1 Then
                ShapeScoreA.Cells("User.CurrentQuarter").Formula = 7
                ShapeScoreB.Cells("User.CurrentQuarter").Formula = 7
                PPeriodJ = 5
                opt2ndOT.Enabled = False
                MinuteVal = 4
                SecondVal = 59
            Else
                Change6 = 1
                opt2ndOT.Checked = True
                opt3rdOT.Checked = False
                Change6 = 0
            End If
        End If

        visioApplication.EndUndoScope(Undo1, True)

    End Sub

    Private Sub btnEndGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEndGame.Click

        Dim result As Integer
        Dim ShapeScoreA As Microsoft.Office.Interop.Visio.Shape
        Dim ShapeScoreB As Microsoft.Office.Interop.Visio.Shape
        Dim ShapeScoreATotal As Microsoft.Office.Interop.Visio.Shape
        Dim ShapeScoreBTotal As Microsoft.Office.Interop.Visio.Shape

        ShapeScoreATotal = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 571)
        ShapeScoreBTotal = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 571)
        ShapeScoreA = visioApplication.ActiveDocument.Pages(1).Shapes("Score Sheet")
        ShapeScoreB = visioApplication.ActiveDocument.Pages(2).Shapes("Score Sheet")

        Dim ShapeScoreATimeOut As Microsoft.Office.Interop.Visio.Shape
        Dim ShapeScoreBTimeOut As Microsoft.Office.Interop.Visio.Shape

        ' Once the game has ended, the button does nothing.
        If Not GameEnded Then
            'proceed
        Else
            Exit Sub
        End If

        Dim Undo1 As Integer
        Undo1 = visioApplication.BeginUndoScope("EndGame")

        ' On a tie, no totals are written. Checking an overtime option below fires its handler,
        ' which shows a second confirmation inside this undo scope.
        If TiedGame() Then
            result = MsgBox("Game score is tied, proceed to overtime？", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton1, "Confirm")
            If result = 1 Then
                ' A pictOT border other than Fixed3D is the state in which this code calls ClickOT
                ' before checking 1st OT. Otherwise it moves up one overtime: 1st goes to 2nd, 2nd
                ' goes to 3rd, and any other state checks 3rd.
                If pictOT.BorderStyle <> BorderStyle.Fixed3D Then
                    Call ClickOT()
                    opt1stOT.Checked = True
                Else
                    If opt1stOT.Checked Then
                        opt2ndOT.Checked = True
                    ElseIf opt2ndOT.Checked Then
                        opt3rdOT.Checked = True
                    Else
                        ' If opt3rdOT is already checked, setting it again raises no
                        ' CheckedChanged, so nothing further happens.
                        opt3rdOT.Checked = True
                    End If
                End If
            End If
        Else
            result = MsgBox("Are you sure you want to end the current game?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton1, "Confirm")
            If result = 1 Then
                ' The Sheet.575 shapes receive User.TotalScore, while the Sheet.571 shapes receive
                ' User.Score2.
                ShapeScoreATimeOut = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 575)
                ShapeScoreBTimeOut = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 575)
                ShapeScoreA.Cells("User.GameEnded").Formula = 1
                ShapeScoreB.Cells("User.GameEnded").Formula = 1
                ShapeScoreATotal.Cells("User.Total").Formula = ShapeScoreA.Cells("User.Score2").Formula
                ShapeScoreBTotal.Cells("User.Total").Formula = ShapeScoreB.Cells("User.Score2").Formula
                ShapeScoreATimeOut.Cells("User.Total").Formula = ShapeScoreA.Cells("User.TotalScore").Formula
                ShapeScoreBTimeOut.Cells("User.Total").Formula = ShapeScoreB.Cells("User.TotalScore").Formula
                ' Setting this flag makes all three overtime handlers and this button return early
                ' from now on.
                GameEnded = True

            End If
        End If
        visioApplication.EndUndoScope(Undo1, True)

    End Sub

    Private Sub opt1stQTR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt1stQTR.CheckedChanged

    End Sub

    Private Sub AboutScorebookToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutScorebookToolStripMenuItem.Click

        Dim frmAbout As New frmAbout

        ' ShowDialog blocks until the About form closes.
        frmAbout.ShowDialog()
    End Sub

    ''' <summary>
    ''' Returns True if any one of the six shapes Sheet.549 to Sheet.554 on the active page has a
    ''' numeric User.VisText formula. Returns False only when all six are non-numeric; an empty
    ''' formula counts as not started.
    ''' </summary>
    Public Function IsGameStarted() As Boolean

        Dim ShapeScoreA As Microsoft.Office.Interop.Visio.Shape
        Dim ShapeScoreB As Microsoft.Office.Interop.Visio.Shape
        Dim ShapeScoreA1 As Microsoft.Office.Interop.Visio.Shape
        Dim ShapeScoreA2 As Microsoft.Office.Interop.Visio.Shape
        Dim ShapeScoreA3 As Microsoft.Office.Interop.Visio.Shape
        Dim ShapeScoreA4 As Microsoft.Office.Interop.Visio.Shape

        ' These shapes are read from ActivePage, not from fixed page 1 or 2 as in the other
        ' methods, so the result depends on the page currently shown.
        ShapeScoreA = visioApplication.ActivePage.Shapes("Sheet.549")
        ShapeScoreA1 = visioApplication.ActivePage.Shapes("Sheet.550")
        ShapeScoreA2 = visioApplication.ActivePage.Shapes("Sheet.551")
        ShapeScoreA3 = visioApplication.ActivePage.Shapes("Sheet.552")
        ShapeScoreA4 = visioApplication.ActivePage.Shapes("Sheet.553")
        ShapeScoreB = visioApplication.ActivePage.Shapes("Sheet.554")

        IsGameStarted = False

        If IsNumeric(ShapeScoreA.Cells("User.VisText").Formula) Then
            IsGameStarted = True
        End If

        If IsNumeric(ShapeScoreA1.Cells("User.VisText").Formula) Then
            IsGameStarted = True
        End If

        If IsNumeric(ShapeScoreA2.Cells("User.VisText").Formula) Then
            IsGameStarted = True
        End If

        If IsNumeric(ShapeScoreA3.Cells("User.VisText").Formula) Then
            IsGameStarted = True
        End If

        If IsNumeric(ShapeScoreA4.Cells("User.VisText").Formula) Then
            IsGameStarted = True
        End If

        If IsNumeric(ShapeScoreB.Cells("User.VisText").Formula) Then
            IsGameStarted = True
        End If

    End Function

    ''' <summary>
    ''' Opens the lineup editor for team A only while IsGameStarted is False. After the modal dialog
    ''' closes, it reloads team A's players into the page 1 score sheet and list view and marks who
    ''' is on the floor.
    ''' </summary>
    Private Sub TeamAToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TeamAToolStripMenuItem.Click

        Dim ShapeScore As Microsoft.Office.Interop.Visio.Shape
        Dim newfrmStartingLineupE As New frmStartingLineupE

        ShapeScore = visioApplication.ActiveDocument.Pages(1).Shapes("Score Sheet")

        If Not IsGameStarted() Then

            ' The editor's fields are set before ShowDialog so the dialog opens with team A's ID
            ' and name.
            newfrmStartingLineupE.LoadCND = 1
            newfrmStartingLineupE.TeamID = TeamAID
            newfrmStartingLineupE.TeamName = TeamA
            TabControl1.SelectedIndex = 0
            newfrmStartingLineupE.ShowDialog()

            ' These calls run only after the dialog closes, so they read whatever lineup the
            ' editor saved.
            Call LoadPlayersAE(TeamAID, ShapeScore)
            Call PlayersInFloor(TeamAID, Me.LViewPlayersA)
            Call MarkPlayersInFloorA(1)

        Else
            MsgBox("Cannot configure Shape data ones the game started!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Alert")
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the team A handler for page 2 and LViewPlayersB. The tab switches to index 1 while
    ''' the dialog is open and then back to index 0.
    ''' </summary>
    Private Sub TeamBToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TeamBToolStripMenuItem.Click

        Dim ShapeScore As Microsoft.Office.Interop.Visio.Shape
        Dim newfrmStartingLineupE As New frmStartingLineupE

        ShapeScore = visioApplication.ActiveDocument.Pages(2).Shapes("Score Sheet")

        If Not IsGameStarted() Then

            newfrmStartingLineupE.LoadCND = 1
            newfrmStartingLineupE.TeamID = TeamBID
            newfrmStartingLineupE.TeamName = TeamB
            TabControl1.SelectedIndex = 1
            newfrmStartingLineupE.ShowDialog()

            Call LoadPlayersBE(TeamBID, ShapeScore)
            Call PlayersInFloor(TeamBID, Me.LViewPlayersB)
            Call MarkPlayersInFloorB(1)
            TabControl1.SelectedIndex = 0

        Else
            MsgBox("Cannot configure Shape data ones the game started!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Alert")
        End If

    End Sub

    ''' <summary>
    ''' Holds a pair of Double coordinates, Pinx and Piny; no method in this file uses it.
    ''' </summary>
    Public Structure PinDataLoc
        Dim Pinx As Double
        Dim Piny As Double
    End Structure

End Class
