' Records which players are on the floor in a Visio score sheet, and handles the two-point button.
' MarkPlayersInFloorA and MarkPlayersInFloorB walk their team's player list. For each player they
' find the row on page 1 by fixed offsets from the score sheet's shape ID, then write in-play,
' half, starting and color cells, plus up to five player IDs on a team shape. The button handler
' asks for the time in a dialog, then adds two to the selected team's score inside one Visio undo
' scope. PlayingPeriod reads the period from form controls and drives the half and color choices.
Imports Visio = Microsoft.Office.Interop.Visio
Partial Public Class frmActionWindowJ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starting picks the mode: 1 flags starters and draws a red circle, 0 colors a substitute's
    ''' row, and 2 sets a second starting flag. Any other value only sets the In and half cells. Any
    ''' error jumps to ErrTrap, which shows the message and leaves, so list items after the failing
    ''' one are not processed.
    ''' </summary>
    Public Sub MarkPlayersInFloorA(ByVal Starting As Integer)
        Dim PlayersCount As Integer, i As Integer, k As Integer, PlayerNo As Integer
        Dim IsNextQtr As Boolean
        Dim shpPlayerInRow As Visio.Shape = Nothing
        Dim shpPlayerShape As Visio.Shape = Nothing
        Dim shpCircle As Visio.Shape = Nothing
        Dim PlayerNumber As Integer
        Dim PlayerID As Integer
        IsNextQtr = False
        Dim mainShape As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        ' Every shape is found by a fixed offset from the score sheet's ID. With an ID of 10 this
        ' is Sheet.700, the rows are Sheet.770 to Sheet.787, and their player shapes are Sheet.752
        ' to Sheet.769.
        Dim shpPlayerAF1 As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 690 + GetMainShapeID(mainShape))
        PlayersCount = 760 + GetMainShapeID(mainShape)
        On Error GoTo ErrTrap
        For k = 0 To LViewPlayersA.Items.Count - 1
            PlayerNumber = CInt(LViewPlayersA.Items(k).Text)
            PlayerID = CInt(LViewPlayersA.Items(k).SubItems(3).Text)
            ' Each row shape sits 18 IDs after the shape that holds its PlayerNo, and the scan
            ' stops after 18 rows. A number with no match changes no row.
            i = 0
            Do While True
                shpPlayerInRow = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & PlayersCount + i)
                shpPlayerShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & PlayersCount + i - 18)
                PlayerNo = CInt(shpPlayerShape.Cells("User.PlayerNo").ResultIU)
                IsNextQtr = False
                If PlayerNo = PlayerNumber Then
                    ' Periods 1 and 2 count as the first half, while 3, 4, 5 and 0 (no period
                    ' raised) all set 2ndHalfIn.
                    If PlayingPeriod() = 1 Or PlayingPeriod() = 2 Then
                        shpPlayerShape.Cells("User.1stHalfIn").Formula = CStr(1)
                    Else
                        shpPlayerShape.Cells("User.2ndHalfIn").Formula = CStr(1)
                    End If
                    ' The old In value is read before it is overwritten, so a player already
                    ' marked X is known to have been on the floor earlier.
                    If FormulaToString(shpPlayerInRow.Cells("User.In").Formula) = "X" Then
                        IsNextQtr = True
                    End If
                    shpPlayerInRow.Cells("User.In").Formula = StringToFormula("X")
                    If Starting = 1 Then
                        shpPlayerShape.Cells("User.IsStarting").Formula = CStr(Starting)
                        ' A starter gets a 3.5 mm red circle, placed by the row index i that
                        ' matched.
                        shpCircle = CreateCircle(0, "3.5 mm", "3.5 mm", "=THEMEGUARD(RGB(255,0,0))")
                        PositionStartingShapeCircleA(shpCircle, i)
                    ElseIf Starting = 0 Then
                        ' Only a player not already marked gets a color: red in periods 1 and 3,
                        ' black otherwise. A repeat entry therefore keeps its first color.
                        If IsNextQtr = False Then
                            If PlayingPeriod() = 1 Or PlayingPeriod() = 3 Then
                                shpPlayerInRow.Cells("User.Color").Formula = StringToFormula("=THEMEGUARD(RGB(255,0,0))")
                            Else
                                shpPlayerInRow.Cells("User.Color").Formula = StringToFormula("=THEMEGUARD(RGB(0,0,0))")
                            End If
                        End If
                    ElseIf Starting = 2 Then
                        shpPlayerShape.Cells("User.IsStarting2").Formula = CStr(1)
                    End If
                    Exit Do
                End If
                i += 1
                If i >= 18 Then Exit Do
            Loop
            ' This runs whether or not a row matched. Only the first five list items are stored,
            ' in list order, and later items are not recorded.
            Select Case CInt(k)
                Case 0
                    shpPlayerAF1.Cells("User.Player1").Formula = CStr(PlayerID)
                Case 1
                    shpPlayerAF1.Cells("User.Player2").Formula = CStr(PlayerID)
                Case 2
                    shpPlayerAF1.Cells("User.Player3").Formula = CStr(PlayerID)
                Case 3
                    shpPlayerAF1.Cells("User.Player4").Formula = CStr(PlayerID)
                Case 4
                    shpPlayerAF1.Cells("User.Player5").Formula = CStr(PlayerID)
            End Select
        Next k
        Exit Sub
ErrTrap:
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Works the same as MarkPlayersInFloorA for team B, with offsets 876 for the team shape and
    ''' 952 for the rows. It uses team B's list and circle placement.
    ''' </summary>
    Public Sub MarkPlayersInFloorB(ByVal Starting As Integer)
        Dim PlayersCount As Integer, i As Integer, k As Integer, PlayerNo As Integer
        Dim IsNextQtr As Boolean
        Dim shpPlayerInRow As Visio.Shape = Nothing
        Dim shpPlayerShape As Visio.Shape = Nothing
        Dim shpCircle As Visio.Shape = Nothing
        Dim PlayerNumber As Integer
        Dim PlayerID As Integer
        IsNextQtr = False
        Dim mainShape As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        Dim shpPlayerAF2 As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 876 + GetMainShapeID(mainShape))
        PlayersCount = 952 + GetMainShapeID(mainShape)
        On Error GoTo ErrTrap
        For k = 0 To LViewPlayersB.Items.Count - 1
            PlayerNumber = CInt(LViewPlayersB.Items(k).Text)
            PlayerID = CInt(LViewPlayersB.Items(k).SubItems(3).Text)
            i = 0
            Do While True
                shpPlayerInRow = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & PlayersCount + i)
                shpPlayerShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & PlayersCount + i - 18)
                PlayerNo = CInt(shpPlayerShape.Cells("User.PlayerNo").ResultIU)
                IsNextQtr = False
                If PlayerNo = PlayerNumber Then
                    If PlayingPeriod() = 1 Or PlayingPeriod() = 2 Then
                        shpPlayerShape.Cells("User.1stHalfIn").Formula = CStr(1)
                    Else
                        shpPlayerShape.Cells("User.2ndHalfIn").Formula = CStr(1)
                    End If
                    If FormulaToString(shpPlayerInRow.Cells("User.In").Formula) = "X" Then
                        IsNextQtr = True
                    End If
                    shpPlayerInRow.Cells("User.In").Formula = StringToFormula("X")
                    If Starting = 1 Then
                        shpPlayerShape.Cells("User.IsStarting").Formula = CStr(Starting)
                        shpCircle = CreateCircle(0, "3.5 mm", "3.5 mm", "=THEMEGUARD(RGB(255,0,0))")
                        PositionStartingShapeCircleB(shpCircle, i)
                    ElseIf Starting = 0 Then
                        If IsNextQtr = False Then
                            If PlayingPeriod() = 1 Or PlayingPeriod() = 3 Then
                                shpPlayerInRow.Cells("User.Color").Formula = StringToFormula("=THEMEGUARD(RGB(255,0,0))")
                            Else
                                shpPlayerInRow.Cells("User.Color").Formula = StringToFormula("=THEMEGUARD(RGB(0,0,0))")
                            End If
                        End If
                    ElseIf Starting = 2 Then
                        shpPlayerShape.Cells("User.IsStarting2").Formula = CStr(1)
                    End If
                    Exit Do
                End If
                i += 1
                If i >= 18 Then Exit Do
            Loop
            Select Case CInt(k)
                Case 0
                    shpPlayerAF2.Cells("User.Player1").Formula = CStr(PlayerID)
                Case 1
                    shpPlayerAF2.Cells("User.Player2").Formula = CStr(PlayerID)
                Case 2
                    shpPlayerAF2.Cells("User.Player3").Formula = CStr(PlayerID)
                Case 3
                    shpPlayerAF2.Cells("User.Player4").Formula = CStr(PlayerID)
                Case 4
                    shpPlayerAF2.Cells("User.Player5").Formula = CStr(PlayerID)
            End Select
        Next k
        Exit Sub
ErrTrap:
        MsgBox(Err.Description)
    End Sub

    Private Sub btn2Points_Click(sender As System.Object, e As System.EventArgs) Handles btn2Points.Click


        Dim CurrentPlayer As Integer
        Dim PointTime As New frmPointsTime
        Dim Amount As Integer = 0
        Dim PlayerFound As Boolean = False
        Dim pointLine As Visio.Shape
        Dim undoScopeID As Integer
        Dim undoScopeOpen As Boolean = False

        pointLine = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        On Error GoTo Errtrap
        If GameEnded = False Then
            ' isCanceled is set before the dialog opens, so points are recorded only if it is no
            ' longer True after the dialog closes.
            isCanceled = True
            PointTime.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
            PointTime.Dispose()
            If isCanceled <> True Then
                ' All score changes share one undo scope, so the whole two-point entry undoes in
                ' one step or is discarded on error.
                undoScopeID = visioApplication.BeginUndoScope("2Points")
                undoScopeOpen = True

                'do undoable actions
                Select Case TabSelected()
                    ' Tab 0 is team A and tab 1 is team B. Any other value commits an empty undo
                    ' scope.
                    Case 0
                        ' The new team total is the current score plus two, so 10 becomes 12. It
                        ' is passed to PutPointsA with the player, the point value and a fresh
                        ' line from CreateLine.
                        Amount = CInt(pointLine.Cells("User.TeamAScore").ResultIU) + 2
                        ' The loop runs up to Count inclusive. When nothing is selected, reading
                        ' index Count raises an error, which lands in Errtrap with its
                        ' select-a-player message.
                        For i As Integer = 0 To LViewPlayersA.Items.Count
                            If LViewPlayersA.Items(i).Selected Then
                                CurrentPlayer = CInt(LViewPlayersA.Items(i).Text)
                                PlayerFound = True
                                Exit For
                            End If
                        Next i
                        PutPointsA(CurrentPlayer, 2, CreateLine(), Amount)
                        PutPlayerPointsA(CurrentPlayer, 2, 1)
                        LViewPlayersA.Focus()
                    Case 1
                        ' Same steps as tab 0, using team B's score, list and routines.
                        Amount = CInt(pointLine.Cells("User.TeamBScore").ResultIU) + 2
                        For i As Integer = 0 To LViewPlayersB.Items.Count
                            If LViewPlayersB.Items(i).Selected Then
                                CurrentPlayer = CInt(LViewPlayersB.Items(i).Text)
                                PlayerFound = True
                                Exit For
                            End If
                        Next i
                        PutPointsB(CurrentPlayer, 2, CreateLine(), Amount)
                        PutPlayerPointsB(CurrentPlayer, 2, 1)
                        LViewPlayersB.Focus()
                End Select

                ' The flag is cleared before EndUndoScope, so Errtrap never tries to close a scope
                ' that has already been closed.
                undoScopeOpen = False
                visioApplication.EndUndoScope(undoScopeID, True)
            End If
        End If
        Exit Sub
Errtrap:
        ' Ending the scope with False discards any changes made inside it, so a failed entry
        ' leaves the sheet as it was before the message asks the user to pick a player first.
        If undoScopeOpen Then visioApplication.EndUndoScope(undoScopeID, False)
        MsgBox("最初にリスト内の選手を選択して、このボタンをクリックしてください！", MsgBoxStyle.Critical, "間違い")
    End Sub

    ''' <summary>
    ''' The period comes from which of three picture boxes has a 3D border, checked in the order
    ''' first half, second half, overtime. For the two halves, the quarter option decides between
    ''' the two quarters. For example, a raised pictSecond with opt3rdQtr unchecked gives 4, and no
    ''' raised box gives 0.
    ''' </summary>
    Public Function PlayingPeriod() As Integer

        If pictFirst.BorderStyle = BorderStyle.Fixed3D Then
            If opt1stQTR.Checked = True Then
                Return 1
            Else
                Return 2
            End If
        ElseIf pictSecond.BorderStyle = BorderStyle.Fixed3D Then
            If opt3rdQtr.Checked = True Then
                Return 3
            Else
                Return 4
            End If
        ElseIf pictOT.BorderStyle = BorderStyle.Fixed3D Then
            Return 5
        End If
        Return 0

    End Function

    ''' <summary>
    ''' Draws a circle on the given page and sets its fill, size and line color from the arguments.
    ''' It then locks size, position, rotation, deletion, selection and text editing so the user
    ''' cannot change the mark.
    ''' </summary>
    Private Function CreateOfficialCircle(ByVal FillPattern As Integer, ByVal xrad As String, ByVal yrad As String, ByVal LineColor As String, ByVal Page As Integer) As Visio.Shape
        CreateOfficialCircle = drawCircleShape(visioApplication.ActiveDocument.Pages.Item(Page))
        CreateOfficialCircle.Cells("FillPattern").Formula = CStr(FillPattern)
        CreateOfficialCircle.Cells("Width").Formula = StringToFormula(xrad)
        CreateOfficialCircle.Cells("Height").Formula = StringToFormula(xrad)
        CreateOfficialCircle.Cells("LineColor").Formula = StringToFormula(LineColor)
        CreateOfficialCircle.Cells("LockWidth").Formula = CStr(1)
        CreateOfficialCircle.Cells("LockHeight").Formula = CStr(1)
        CreateOfficialCircle.Cells("LockMoveX").Formula = CStr(1)
        CreateOfficialCircle.Cells("LockMoveY").Formula = CStr(1)
        CreateOfficialCircle.Cells("LockRotate").Formula = CStr(1)
        CreateOfficialCircle.Cells("LockDelete").Formula = CStr(1)
        CreateOfficialCircle.Cells("LockSelect").Formula = CStr(1)
        CreateOfficialCircle.Cells("LockTextEdit").Formula = CStr(1)
    End Function

End Class
