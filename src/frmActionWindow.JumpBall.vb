' Keeps a two-page Visio score sheet in step with this form's period controls and records jump
' balls on it. ChangedQuarter and the three page-picture click handlers decide which period group
' (first, second, overtime) is active and highlighted. The jump-ball button shows a dialog, then
' reads the shared JumpTime values and writes the same tip, time and arrow onto page 1 and then
' page 2 inside one Visio undo scope. State is shared through the GameEnded, isCanceled and
' JumpTime values, the Change1 to Change7 flags, and user cells on each page's "Score Sheet"
' shape: JumpBall (the next slot), TotalScore and Enabled.
Imports Visio = Microsoft.Office.Interop.Visio

Partial Public Class frmActionWindow
    Inherits System.Windows.Forms.Form

#Region "Outer Game Function"


    ''' <summary>
    ''' Moves the form to period QTR, where 1 to 4 are quarters and 5 to 7 are overtime periods.
    ''' Values 1 and 2 highlight the first picture and group, 3 and 4 the second, and 5 to 7 the
    ''' overtime ones. Quarter 2 also enables pictSecond and quarter 4 enables pictOT, so the user
    ''' can click ahead to the next half or to overtime. A QTR outside 1 to 7 matches no case and
    ''' changes only the flags.
    ''' </summary>
    Public Sub ChangedQuarter(ByVal QTR As Integer)

        ' All seven Change flags stay at 1 while the option buttons and groups below are changed,
        ' and they drop back to 0 at the end. Code that reads them during these updates therefore
        ' sees 1, but only while this method runs.
        Change1 = 1
        Change2 = 1
        Change3 = 1
        Change4 = 1
        Change5 = 1
        Change6 = 1
        Change7 = 1


        Select Case QTR
            Case 1
                pictFirst.Enabled = True
                pictSecond.Enabled = False
                pictOT.Enabled = False
                pictFirst.BorderStyle = BorderStyle.Fixed3D
                pictSecond.BorderStyle = BorderStyle.None
                pictOT.BorderStyle = BorderStyle.None
                grpFirst.Enabled = True
                GrpSecond.Enabled = False
                grpOT.Enabled = False
                opt1stQTR.Enabled = True
                opt1stQTR.Checked = True
                opt2ndQtr.Checked = False

            Case 2
                pictFirst.Enabled = True
                pictSecond.Enabled = True
                pictOT.Enabled = False
                pictFirst.BorderStyle = BorderStyle.Fixed3D
                pictSecond.BorderStyle = BorderStyle.None
                pictOT.BorderStyle = BorderStyle.None
                grpFirst.Enabled = True
                GrpSecond.Enabled = False
                grpOT.Enabled = False
                opt2ndQtr.Enabled = True
                opt2ndQtr.Checked = True
                opt3rdQtr.Checked = False

            Case 3
                pictFirst.Enabled = False
                pictSecond.Enabled = True
                pictOT.Enabled = False
                pictFirst.BorderStyle = BorderStyle.None
                pictSecond.BorderStyle = BorderStyle.Fixed3D
                pictOT.BorderStyle = BorderStyle.None
                grpFirst.Enabled = False
                GrpSecond.Enabled = True
                grpOT.Enabled = False
                opt3rdQtr.Enabled = True
                opt3rdQtr.Checked = True
                opt4thQtr.Checked = False

            Case 4
                pictFirst.Enabled = False
                pictSecond.Enabled = True
                pictOT.Enabled = True
                pictFirst.BorderStyle = BorderStyle.None
                pictSecond.BorderStyle = BorderStyle.Fixed3D
                pictOT.BorderStyle = BorderStyle.None
                grpFirst.Enabled = False
                GrpSecond.Enabled = True
                grpOT.Enabled = False
                opt4thQtr.Enabled = True
                opt4thQtr.Checked = True
                opt1stOT.Checked = False

            Case 5
                pictFirst.Enabled = False
                pictSecond.Enabled = False
                pictOT.Enabled = True
                pictFirst.BorderStyle = BorderStyle.None
                pictSecond.BorderStyle = BorderStyle.None
                pictOT.BorderStyle = BorderStyle.Fixed3D
                grpFirst.Enabled = False
                GrpSecond.Enabled = False
                grpOT.Enabled = True
                opt1stOT.Enabled = True
                opt1stOT.Checked = True
                opt2ndOT.Checked = False
                opt3rdOT.Enabled = False

            Case 6
                pictFirst.Enabled = False
                pictSecond.Enabled = False
                pictOT.Enabled = True
                pictFirst.BorderStyle = BorderStyle.None
                pictSecond.BorderStyle = BorderStyle.None
                pictOT.BorderStyle = BorderStyle.Fixed3D
                grpFirst.Enabled = False
                GrpSecond.Enabled = False
                grpOT.Enabled = True
                opt2ndOT.Enabled = True
                opt2ndOT.Checked = True
                opt3rdOT.Checked = False

            Case 7
                pictFirst.Enabled = False
                pictSecond.Enabled = False
                pictOT.Enabled = True
                pictFirst.BorderStyle = BorderStyle.None
                pictSecond.BorderStyle = BorderStyle.None
                pictOT.BorderStyle = BorderStyle.Fixed3D
                grpFirst.Enabled = False
                GrpSecond.Enabled = False
                grpOT.Enabled = True
                opt3rdOT.Enabled = True
                opt3rdOT.Checked = True
        End Select
        ' The End Game button is enabled from the fourth quarter on. It is never disabled here, so
        ' returning to an earlier period leaves it enabled.
        If QTR >= 4 And QTR <= 7 Then btnEndGame.Enabled = True

        Change1 = 0
        Change2 = 0
        Change3 = 0
        Change4 = 0
        Change5 = 0
        Change6 = 0
        Change7 = 0
    End Sub

#End Region

#Region "Jump Ball"
    ''' <summary>
    ''' Runs only while the game has not ended. isCanceled is set to True before the dialog opens,
    ''' so a closed or dismissed dialog stops here unless something during the dialog sets it to
    ''' False. JumpTime is read only after that check.
    ''' </summary>
    Private Sub btnJumpBall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJumpBall.Click
        Dim objfrmJumpBall As New frmJumpBall
        On Error GoTo errHandle
        If GameEnded = False Then
            isCanceled = True
            objfrmJumpBall.ShowDialog()
            objfrmJumpBall.Dispose()
            If isCanceled = True Then
                Exit Sub
            End If
        Else
            objfrmJumpBall.Dispose()
            Exit Sub
        End If

        'Get Jump Ball
        Dim undoStart As Integer
        ' undoOpen records whether the Visio undo scope is open, so the error handler ends only a
        ' scope that was actually begun.
        Dim undoOpen As Boolean = False
        undoStart = visioApplication.BeginUndoScope("JumpBall")
        undoOpen = True
        ' Both pages are written in one undo scope. If page 2 fails after page 1 succeeded, the
        ' handler ends the scope with False and Visio rolls back page 1's text, arrow and counter
        ' increment too, so the two JumpBall counters stay equal.
        CreateJumpBallA(JumpTime.Min, JumpTime.Sec, JumpTime.TipString, JumpTime.Direction)
        CreateJumpBallB(JumpTime.Min, JumpTime.Sec, JumpTime.TipString, JumpTime.Direction)
        undoOpen = False
        visioApplication.EndUndoScope(undoStart, True)
        Exit Sub
errHandle:
        objfrmJumpBall.Dispose()
        If undoOpen Then
            ' Passing False discards every change made since BeginUndoScope. The error text is
            ' then shown to the user.
            visioApplication.EndUndoScope(undoStart, False)
        End If
        MsgBox(Err.Description, MsgBoxStyle.Critical, "間違い")
    End Sub

    ''' <summary>
    ''' Records one jump ball on page 1. The current User.JumpBall value n chooses the slot: the tip
    ''' text goes to shape "Sheet." &amp; (1416 + n) and the time to "Sheet." &amp; (1426 + n). Then
    ''' a locked arrow is drawn under the slot and n is incremented, so the next call fills the next
    ''' slot. For n = 0 these are Sheet.1416 and Sheet.1426. Any failing Shapes.Item or cell access
    ''' raises to the caller before the counter moves.
    ''' </summary>
    Public Sub CreateJumpBallA(ByVal Minute As Integer, ByVal Seconds As Integer, ByVal Tip As String, ByVal Direction As Integer)
        Dim A As Double 'The Top Left X
        Dim B As Double 'The Top Left Y
        Dim ArrowLine As Visio.Shape
        Dim A1 As Double
        Dim B1 As Double 'The Top Left Y
        Dim A2 As Double 'The Bottom Right X
        Dim B2 As Double 'The Bottom Left Y

        Dim ScoreSheet As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        Dim TipText As Visio.Shape = Nothing
        Dim TimeText As Visio.Shape = Nothing
        ArrowLine = Nothing
        Dim txt1 As Visio.Shape = Nothing

        Dim JumpBallNo As Integer
        JumpBallNo = ScoreSheet.Cells("User.JumpBall").ResultIU
        TipText = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1416 + JumpBallNo)
        TimeText = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1426 + JumpBallNo)

        TipText.Cells("User.VisText").Formula = StringToFormula(Tip)
        ' The "##00" format pads to at least two digits, so 5 minutes and 7 seconds becomes 05:07.
        ' StringToFormula wraps the text so Visio stores it as a literal string.
        TimeText.Cells("User.VisText").Formula = StringToFormula(Format(Minute, "##00") & ":" & Format(Seconds, "##00"))

        ' Of these four sheet-edge values, only A2 (the right edge) and B2 (the bottom edge) are
        ' used later. A1 and B1 are overwritten below.
        A1 = ScoreSheet.Cells("PinX").ResultIU - (ScoreSheet.Cells("Width").ResultIU / 2)
        B1 = ScoreSheet.Cells("PinY").ResultIU + (ScoreSheet.Cells("Height").ResultIU / 2)
        A2 = ScoreSheet.Cells("PinX").ResultIU + (ScoreSheet.Cells("Width").ResultIU / 2)
        B2 = ScoreSheet.Cells("PinY").ResultIU - (ScoreSheet.Cells("Height").ResultIU / 2)

        ' Slot n starts 10 TipText widths left of the sheet's right edge. For example, with the edge
        ' at 8, a width of 0.3 and n=2, A = 8 - 3 + 0.6 = 5.6 and A1 = 5.9.
        A = A2 - (TipText.Cells("Width").ResultIU * 10) + (TipText.Cells("Width").ResultIU * JumpBallNo)
        A1 = A + TipText.Cells("Width").ResultIU
        B1 = B2 + (TimeText.Cells("Height").ResultIU / 2)
        ' B1 and B2 end up equal, so the arrow is horizontal, half a TimeText height above the
        ' sheet's bottom edge.
        B2 = B2 + (TimeText.Cells("Height").ResultIU / 2)
        ArrowLine = drawLineShape(visioApplication.ActiveDocument.Pages.Item(1))
        ' Direction 1 draws the arrow left to right, and any other value draws it right to left.
        ' Each end is pulled in by 0.05 from the slot edges so it does not touch the neighbouring
        ' slots.
        If Direction = 1 Then
            ArrowLine.Cells("BeginX").Formula = A + 0.05
            ArrowLine.Cells("EndX").Formula = A1 - 0.05
        Else
            ArrowLine.Cells("BeginX").Formula = A1 - 0.05
            ArrowLine.Cells("EndX").Formula = A + 0.05
        End If
        ArrowLine.Cells("BeginY").Formula = B1
        ArrowLine.Cells("EndY").Formula = B2
        ArrowLine.Cells("BeginArrow").Formula = 13    'Make Two Sided
        ' These lock cells stop the user from resizing, moving, rotating, re-ending, deleting or
        ' typing into the arrow. The arrow can then be removed only through code or undo.
        ArrowLine.Cells("LockWidth").Formula = 1
        ArrowLine.Cells("LockHeight").Formula = 1
        ArrowLine.Cells("LockMovex").Formula = 1
        ArrowLine.Cells("LockMovey").Formula = 1
        ArrowLine.Cells("LockRotate").Formula = 1
        ArrowLine.Cells("LockBegin").Formula = 1
        ArrowLine.Cells("LockEnd").Formula = 1
        ArrowLine.Cells("LockDelete").Formula = 1
        ArrowLine.Cells("LockTextEdit").Formula = 1

        ' The counter increment goes through Formula, so it becomes part of the open undo scope
        ' and is rolled back with the drawing.
        ScoreSheet.Cells("User.JumpBall").Formula = ScoreSheet.Cells("User.JumpBall").ResultIU + 1

        Exit Sub

    End Sub

    ''' <summary>
    ''' Same steps as CreateJumpBallA, but with page 2's Score Sheet, slot shapes and its own
    ''' User.JumpBall counter. The two counters advance separately, so they match only because both
    ''' calls are made together under one undo scope.
    ''' </summary>
    Public Sub CreateJumpBallB(ByVal Minute As Integer, ByVal Seconds As Integer, ByVal Tip As String, ByVal Direction As Integer)
        Dim A As Double 'The Top Left X
        Dim B As Double 'The Top Left Y
        Dim ArrowLine As Visio.Shape
        Dim A1 As Double
        Dim B1 As Double 'The Top Left Y
        Dim A2 As Double 'The Bottom Right X
        Dim B2 As Double 'The Bottom Left Y

        Dim ScoreSheet As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Score Sheet")
        Dim TipText As Visio.Shape = Nothing
        Dim TimeText As Visio.Shape = Nothing
        ArrowLine = Nothing
        Dim txt1 As Visio.Shape = Nothing

        Dim JumpBallNo As Integer
        JumpBallNo = ScoreSheet.Cells("User.JumpBall").ResultIU
        TipText = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 1416 + JumpBallNo)
        TimeText = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 1426 + JumpBallNo)

        TipText.Cells("User.VisText").Formula = StringToFormula(Tip)
        TimeText.Cells("User.VisText").Formula = StringToFormula(Format(Minute, "##00") & ":" & Format(Seconds, "##00"))

        A1 = ScoreSheet.Cells("PinX").ResultIU - (ScoreSheet.Cells("Width").ResultIU / 2)
        B1 = ScoreSheet.Cells("PinY").ResultIU + (ScoreSheet.Cells("Height").ResultIU / 2)
        A2 = ScoreSheet.Cells("PinX").ResultIU + (ScoreSheet.Cells("Width").ResultIU / 2)
        B2 = ScoreSheet.Cells("PinY").ResultIU - (ScoreSheet.Cells("Height").ResultIU / 2)

        A = A2 - (TipText.Cells("Width").ResultIU * 10) + (TipText.Cells("Width").ResultIU * JumpBallNo)
        A1 = A + TipText.Cells("Width").ResultIU
        B1 = B2 + (TimeText.Cells("Height").ResultIU / 2)
        B2 = B2 + (TimeText.Cells("Height").ResultIU / 2)
        ArrowLine = drawLineShape(visioApplication.ActiveDocument.Pages.Item(2))
        If Direction = 1 Then
            ArrowLine.Cells("BeginX").Formula = A + 0.05
            ArrowLine.Cells("EndX").Formula = A1 - 0.05
        Else
            ArrowLine.Cells("BeginX").Formula = A1 - 0.05
            ArrowLine.Cells("EndX").Formula = A + 0.05
        End If
        ArrowLine.Cells("BeginY").Formula = B1
        ArrowLine.Cells("EndY").Formula = B2
        ArrowLine.Cells("BeginArrow").Formula = 13    'Make Two Sided
        ArrowLine.Cells("LockWidth").Formula = 1
        ArrowLine.Cells("LockHeight").Formula = 1
        ArrowLine.Cells("LockMovex").Formula = 1
        ArrowLine.Cells("LockMovey").Formula = 1
        ArrowLine.Cells("LockRotate").Formula = 1
        ArrowLine.Cells("LockBegin").Formula = 1
        ArrowLine.Cells("LockEnd").Formula = 1
        ArrowLine.Cells("LockDelete").Formula = 1
        ArrowLine.Cells("LockTextEdit").Formula = 1

        ScoreSheet.Cells("User.JumpBall").Formula = ScoreSheet.Cells("User.JumpBall").ResultIU + 1
        Exit Sub

    End Sub
#End Region

#Region "Formular/Unformular"
    ''' <summary>
    ''' Turns plain text into a Visio string-literal formula: each double quote is doubled and the
    ''' whole text is wrapped in quotes. For example, He said "hi" becomes "He said ""hi""", which
    ''' Visio evaluates back to the original text.
    ''' </summary>
    Public Function StringToFormula(ByVal inputValue As String) As String
        Try
            StringToFormula = inputValue
            StringToFormula = Replace(StringToFormula, """", """""")
            StringToFormula = """" & StringToFormula & """"
        Catch Excep As System.Runtime.InteropServices.COMException
            Debug.WriteLine(Excep.Message)
            StringToFormula = ""
        End Try
    End Function

    ''' <summary>
    ''' Does the reverse of StringToFormula. Only text that both starts and ends with a double quote
    ''' has the outer quotes removed and doubled quotes collapsed, so "ab""c" yields ab"c. Any other
    ''' text comes back unchanged.
    ''' </summary>
    Public Function FormulaToString(ByVal formula As String) As String

        FormulaToString = ""

        Try
            FormulaToString = formula

            If FormulaToString.StartsWith("""") And FormulaToString.EndsWith("""") Then
                FormulaToString = FormulaToString.Substring(1, FormulaToString.Length - 2)
                FormulaToString = FormulaToString.Replace("""""", """")
            End If

        Catch Excep As System.Runtime.InteropServices.COMException
            FormulaToString = ""
            Debug.WriteLine(Excep.Message)
        End Try

    End Function
#End Region

#Region "Click Page"

    ''' <summary>
    ''' Unlike the second-half and overtime handlers, this one opens no undo scope, because
    ''' ClickFirst touches only form controls.
    ''' </summary>
    Private Sub pictFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictFirst.Click
        If GameEnded = False Then
        Else
            Exit Sub
        End If
        ClickFirst()
    End Sub

    ''' <summary>
    ''' Only highlights and enables the first-half group. It does not check any period option, which
    ''' is left to the caller.
    ''' </summary>
    Public Sub ClickFirst()
        pictFirst.BorderStyle = BorderStyle.Fixed3D
        pictSecond.BorderStyle = BorderStyle.None
        pictOT.BorderStyle = BorderStyle.None
        grpFirst.Enabled = True
        GrpSecond.Enabled = False
        grpOT.Enabled = False
    End Sub

    Private Sub pictSecond_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictSecond.Click
        If GameEnded = False Then
        Else
            Exit Sub
        End If

        ' Setting opt3rdQtr.Checked raises that button's CheckedChanged event. Any Visio changes
        ' made in response fall inside the "3rdQuarter" scope, so one undo reverts them together.
        Dim undoScopeID3 As Integer
        undoScopeID3 = visioApplication.BeginUndoScope("3rdQuarter")
        ClickSecond()
        opt3rdQtr.Checked = True

        visioApplication.EndUndoScope(undoScopeID3, True)
    End Sub

    Public Sub ClickSecond()
        pictFirst.BorderStyle = BorderStyle.None
        pictSecond.BorderStyle = BorderStyle.Fixed3D
        pictOT.BorderStyle = BorderStyle.None
        grpFirst.Enabled = False
        GrpSecond.Enabled = True
        grpOT.Enabled = False
    End Sub

    ''' <summary>
    ''' Compares User.TotalScore on the two pages' Score Sheets after converting each to Integer.
    ''' Equal values return True; for example, 70 and 70 allow overtime, while 70 and 68 do not.
    ''' </summary>
    Public Function TiedGame() As Boolean
        Dim objShape1 As Visio.Shape
        Dim objShape2 As Visio.Shape
        Dim Score1 As Integer
        Dim Score2 As Integer

        objShape1 = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        objShape2 = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Score Sheet")
        Score1 = objShape1.Cells("User.TotalScore").ResultIU
        Score2 = objShape2.Cells("User.TotalScore").ResultIU
        TiedGame = False

        If Score1 = Score2 Then
            TiedGame = True
        End If
    End Function

    Private Sub PictOT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pictOT.Click
        If GameEnded = False Then
        Else
            Exit Sub
        End If

        Dim undoScopeID3 As Integer
        ' The undo scope is opened before the tie check and committed in both branches. When the
        ' scores differ, the scope holds no changes and only the message is shown.
        undoScopeID3 = visioApplication.BeginUndoScope("OverTime")

        If TiedGame() = True Then
            ClickOT()
            opt1stOT.Checked = True
        Else
            MsgBox("Game score of Team A and Team B must be tied to proceed to overtime!", MsgBoxStyle.Critical, "間違い")
        End If

        visioApplication.EndUndoScope(undoScopeID3, True)
    End Sub

    ''' <summary>
    ''' Only highlights and enables the overtime group. The caller picks the overtime option.
    ''' </summary>
    Public Sub ClickOT()
        pictFirst.BorderStyle = BorderStyle.None
        pictSecond.BorderStyle = BorderStyle.None
        pictOT.BorderStyle = BorderStyle.Fixed3D
        grpFirst.Enabled = False
        GrpSecond.Enabled = False
        grpOT.Enabled = True
    End Sub

#End Region

    Private Sub frmActionWindow_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub frmActionWindow_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

    End Sub

    ''' <summary>
    ''' Runs when the window's handle goes away and writes 0 to User.Enabled on both pages' Score
    ''' Sheets. On Error Resume Next lets the window close even when there is no active document or
    ''' a page or shape is missing.
    ''' </summary>
    Private Sub frmActionWindow_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        On Error Resume Next
        Dim oShape1 As Visio.Shape
        Dim oShape2 As Visio.Shape

        oShape1 = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        oShape2 = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Score Sheet")

        oShape1.Cells("User.Enabled").Formula = 0
        oShape2.Cells("User.Enabled").Formula = 0

    End Sub

    Private Sub frmActionWindow_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave

    End Sub

End Class
