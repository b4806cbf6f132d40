' Records basketball fouls on a Visio score sheet, with team A's data on page 1 and team B's on
' page 2, and sets the colour of free-throw marks. The Foul button reads the selected player from
' the active team's list and shows frmFoul. If the dialog is not cancelled, it passes the player
' number and FoulTime to PutPlayerFoulA or PutPlayerFoulB. Those methods find the player's row by
' number, call TeamFoulA or TeamFoulB to update the team tally, and then fill the next free foul
' box. Shape positions come from fixed "Sheet.N" IDs plus offsets, so the page layout must match
' these numbers exactly.
Imports Visio = Microsoft.Office.Interop.Visio

Partial Public Class frmActionWindow
    Inherits System.Windows.Forms.Form

#Region "Freethrow Code"

    ''' <summary>
    ''' Only the User.Shot1 formula is rewritten, not the colour itself. When Shot is True it uses
    ''' the theme accent colour; otherwise it uses a tinted black, and THEMEGUARD keeps either value
    ''' from changing when the theme changes.
    ''' </summary>
    Sub ChangeFreeThrowColor(ByVal ShapeThrow As Visio.Shape, Shot As Boolean)

        'change color here
        If Shot = True Then
            ShapeThrow.Cells("User.Shot1").Formula = StringToFormula("THEMEGUARD(THEME(" & StringToFormula("AccentColor") & "))")
        Else
            ShapeThrow.Cells("User.Shot1").Formula = StringToFormula("THEMEGUARD(TINT(RGB(0,0,0),120))")
        End If

    End Sub
#End Region

#Region "Foul"
    ''' <summary>
    ''' Wraps the whole foul entry in one Visio undo scope named "Foul", so a single undo reverses
    ''' the player box, the time and all the counters.
    ''' </summary>
    Private Sub btnFoul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFoul.Click


        Dim Number As Integer
        Dim PlayerName As String = ""
        Dim PlayerFound As Boolean = False

        Dim shtA As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")

        Dim FoulForm As New frmFoul

        ' The handler is armed before the undo scope opens, so undoScopeID is still 0 if an error
        ' happens that early, and the handler then skips EndUndoScope.
        On Error GoTo NoPlayerSelected

        If GameEnded Then Exit Sub

        ' This scope is committed on the normal path and rolled back in the handler, so the
        ' changes are either all kept or all discarded.
        Dim undoScopeID As Integer = visioApplication.BeginUndoScope("Foul")
        ShapeLoading = False
        FoulLoading = False
        ' These shared flags are set before the dialog opens, and this method never resets them.
        FoulButtonClicked = True


        With FoulForm
            ' Tab 0 is team A (LViewPlayersA, page 1) and tab 1 is team B (LViewPlayersB, page 2).
            ' Any other value skips both branches, and the empty undo scope is still committed.
            Select Case TabSelected()
                Case 0
                    Dim Index As Integer
                    ' If no row is selected, the loop reaches index Items.Count, which is past the
                    ' last item. The error this raises jumps to NoPlayerSelected and shows the
                    ' alert.
                    For Index = 0 To LViewPlayersA.Items.Count
                        If LViewPlayersA.Items(Index).Selected = True Then
                            ' The row text is converted to Integer implicitly. A non-numeric
                            ' jersey text raises an error and also ends in the "select player"
                            ' alert.
                            Number = Me.LViewPlayersA.Items(Index).Text
                            PlayerName = Me.LViewPlayersA.Items(Index).SubItems(1).Text
                            PlayerFound = True
                            Exit For
                        End If
                    Next
                    ' Preset to True so the foul is recorded only if something during the dialog
                    ' sets it to False. A closed or cancelled dialog therefore records nothing.
                    isCanceled = True

                    .lblNo.Text = Number
                    .lblName.Text = PlayerName

                    .ShowDialog()
                    If isCanceled = False Then
                        ' The time recorded is whatever FoulTime holds after the dialog has
                        ' closed.
                        PutPlayerFoulA(Number, FoulTime.Min, FoulTime.Sec)
                    End If
                    LViewPlayersA.Focus()
                Case 1
                    Dim Index As Integer
                    For Index = 0 To LViewPlayersB.Items.Count
                        If LViewPlayersB.Items(Index).Selected = True Then
                            Number = Me.LViewPlayersB.Items(Index).Text
                            PlayerName = Me.LViewPlayersB.Items(Index).SubItems(1).Text
                            PlayerFound = True
                            Exit For
                        End If
                    Next
                    isCanceled = True

                    .lblNo.Text = Number
                    .lblName.Text = PlayerName

                    .ShowDialog()
                    If isCanceled = False Then
                        PutPlayerFoulB(Number, FoulTime.Min, FoulTime.Sec)
                    End If
                    LViewPlayersB.Focus()
            End Select
        End With


        FoulForm.Dispose()
        ' True commits the scope. This also happens when the dialog was cancelled and nothing
        ' changed.
        visioApplication.EndUndoScope(undoScopeID, True)
        Exit Sub


NoPlayerSelected:
        ' False rolls back any shape changes made before the error, so a failed entry leaves the
        ' sheet as it was.
        If undoScopeID <> 0 Then visioApplication.EndUndoScope(undoScopeID, False)
        FoulForm.Dispose()
        MsgBox("Please select player in the list first before clicking this button!", MsgBoxStyle.Critical, "Alert")

    End Sub
    ''' <summary>
    ''' Scans the 15 player rows on page 1 for the jersey number Pno and records one foul at time
    ''' Minute:Seconds. If no row matches, the method does nothing and shows no message.
    ''' </summary>
    Sub PutPlayerFoulA(ByVal Pno As Integer, ByVal Minute As Integer, ByVal Seconds As Integer)

        Dim i As Integer
        Dim TempReader As Integer
        Dim FoulStartingRow As Integer
        Dim FoulStartingX As Integer

        ''Shape variables
        Dim TFShape As Visio.Shape
        Dim FoulTextLine As Visio.Shape
        Dim TotalFoulShape As Visio.Shape
        Dim TempShape As Visio.Shape
        Dim shtA As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        ' Sheet.553 holds the team's running foul count as a number in User.VisText.
        Dim shtTeamFoul As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 553)

        ''initial values for shapes
        TFShape = Nothing
        TotalFoulShape = Nothing

        TempReader = 0
        ''standard shape Ids
        FoulStartingRow = 197
        ' Row i has five foul boxes starting at 197 + 5*i and five time texts starting at 107 +
        ' 5*i. TempReader (0 to 4) picks the free slot. For example, row 2 with 3 fouls uses box
        ' Sheet.210 and time text Sheet.120.
        FoulStartingX = 107
        Dim Number As Integer

        ' Sheet.182+i holds the player's number and foul count, and Sheet.467+i holds that row's
        ' total.
        For i = 0 To 14

            'Sets the number field here
            TFShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 182 + i)
            TotalFoulShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 467 + i)
            Number = TFShape.Cells("Prop.Number").ResultIU

            If Number = Pno Then

                ''gets the number of fouls player has, set to number corresing to the shape name which is more than the foul numbers
                TempReader = TFShape.Cells("User.TotalFouls").ResultIU


                ' A player with five or more fouls gets no new box. The alert is shown and no
                ' counter changes, including the team counters.
                If TempReader >= 5 Then
                    MsgBox("Cannot continue because player has reached the maximum fouls allowed!", MsgBoxStyle.Critical, "Alert")
                    Exit For
                Else

                    ' The team tally is updated before the player's own box is filled, so
                    ' TeamFoulA reads the team counter as it stood before this foul.
                    Call TeamFoulA(Pno)

                    ''Take up an empty box in the tablie
                    TempShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & FoulStartingRow + TempReader)
                    ''fix shape to make it seen
                    TempShape.Cells("Geometry1.NoLine").Formula = 0

                    ''foulcall
                    FoulTextLine = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & FoulStartingX + TempReader)
                    ' "##00" pads to at least two digits, so minute 7 and second 5 become "07:05".
                    FoulTextLine.Cells("User.VisText").Formula = StringToFormula(Format(Minute, "##00") & ":" & Format(Seconds, "##00"))

                    ' The player's count rises after its old value picked the box, so the next
                    ' foul lands in the next slot. A count of 5 then blocks further fouls.
                    TFShape.Cells("User.TotalFouls").Formula = TFShape.Cells("User.TotalFouls").ResultIU + 1
                    ''still uses total foul temp shape
                    TotalFoulShape.Cells("User.Total").Formula = TotalFoulShape.Cells("User.Total").ResultIU + 1

                    'adds increments to TeamFouls

                    shtTeamFoul.Cells("User.VisText").Formula = shtTeamFoul.Cells("User.VisText").ResultIU + 1

                End If

                'important to break this loop after match is found
                Exit For
            End If
            ' Moves to the next row's block of five boxes. The offsets only advance for rows that
            ' do not match.
            FoulStartingRow = FoulStartingRow + 5
            FoulStartingX = FoulStartingX + 5
        Next i

    End Sub

    ''call this sub to change and update the team total fouls
    Sub TeamFoulA(ByVal PlayerNo As Integer)

        ' Marks the next team-foul box on page 1 and writes the fouling player's number beside it.
        ' It keeps separate counters for periods 1 and 2 (User.TeamFoul1) and for later periods
        ' (User.TeamFoul2). The global PPeriod is refreshed as a side effect.
        Dim StartingRowTeamFoul As Integer

        ''Get the shape of team foul Text and Foul Box
        Dim shtA As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        Dim FoulNumberText As Visio.Shape
        Dim TotalFoulShape As Visio.Shape

        FoulNumberText = Nothing
        TotalFoulShape = Nothing

        Dim FoulNumberBox As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1438)
        Dim FoulNumberTextPlayer As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1439)

        ' Team-foul boxes start at Sheet.509 plus the current count. In periods 1 and 2,
        ' player-number texts sit 13 IDs further on; in later periods they sit 23 IDs further on.
        StartingRowTeamFoul = 509

        Dim TempVar As Integer

        'Gets the Current playing Period
        PPeriod = PPlayingPeriod()

        ' Periods 1 and 2 share the first counter, and any other period value, including overtime,
        ' uses the second counter.
        If PPeriod = 1 Or PPeriod = 2 Then
            TempVar = shtA.Cells("User.TeamFoul1").ResultIU

            FoulNumberText = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & StartingRowTeamFoul + TempVar)
            ' For example, with TeamFoul1 = 2, box Sheet.511 is shown, Sheet.524 receives the
            ' player number, and Sheet.1438 displays 3.
            TotalFoulShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & StartingRowTeamFoul + 13 + TempVar)

            FoulNumberBox.Cells("User.VisText").Formula = StringToFormula(TempVar + 1)
            FoulNumberText.Cells("Geometry1.NoLine").Formula = 0

            ' The counter is incremented only after it has been used as the offset, so the first
            ' team foul of a half lands on Sheet.509.
            shtA.Cells("User.TeamFoul1").Formula = shtA.Cells("User.TeamFoul1").ResultIU + 1
        Else
            TempVar = shtA.Cells("User.TeamFoul2").ResultIU

            FoulNumberText = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & StartingRowTeamFoul + TempVar)
            ' For example, with TeamFoul2 = 1, box Sheet.510 is shown and Sheet.533 receives the
            ' player number. Sheet.1439, not Sheet.1438, displays the count of 2.
            TotalFoulShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & StartingRowTeamFoul + 13 + 10 + TempVar)

            FoulNumberTextPlayer.Cells("User.VisText").Formula = StringToFormula(TempVar + 1)
            FoulNumberText.Cells("Geometry1.NoLine").Formula = 0

            shtA.Cells("User.TeamFoul2").Formula = shtA.Cells("User.TeamFoul2").ResultIU + 1
        End If

        ''This is the text in the box that will reflect on the score sheet
        TotalFoulShape.Cells("User.VisText").Formula = StringToFormula(PlayerNo)


    End Sub

    ''' <summary>
    ''' Does the same work as PutPlayerFoulA but on page 2 for team B. The shape IDs are identical
    ''' because the pages share one layout.
    ''' </summary>
    Sub PutPlayerFoulB(ByVal Pno As Integer, ByVal Minute As Integer, ByVal Seconds As Integer)

        Dim i As Integer
        Dim TempReader As Integer
        Dim FoulStartingRow As Integer
        Dim FoulStartingX As Integer

        ''Shape variables
        Dim TFShape As Visio.Shape
        Dim FoulTextLine As Visio.Shape
        Dim TotalFoulShape As Visio.Shape
        Dim TempShape As Visio.Shape

        Dim shtB As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Score Sheet")
        ' Team B's running total lives in the same shape ID as team A's, but on page 2.
        Dim shtTeamFoul As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 553)


        ''initial values for shapes
        TFShape = Nothing
        TotalFoulShape = Nothing

        TempReader = 0

        ''standard shape Ids
        FoulStartingRow = 197
        FoulStartingX = 107
        Dim Number As Integer

        ' Row i again reads Sheet.182+i and Sheet.467+i, with boxes at 197 + 5*i and times at 107
        ' + 5*i, all on page 2.
        For i = 0 To 14

            'Sets the number field here
            TFShape = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 182 + i)
            TotalFoulShape = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 467 + i)
            Number = TFShape.Cells("Prop.Number").ResultIU

            If Number = Pno Then

                ''gets the number of fouls player has, set to number corresing to the shape name which is more than the foul numbers
                TempReader = TFShape.Cells("User.TotalFouls").ResultIU

                ' A player with five or more fouls is refused before TeamFoulB runs, so the team
                ' tally stays unchanged.
                If TempReader >= 5 Then
                    MsgBox("Cannot continue because player has reached the maximum fouls allowed!", MsgBoxStyle.Critical, "Alert")
                    Exit For
                Else

                    ' Runs before the player's box is filled, so the team counter read inside is
                    ' the value from before this foul.
                    Call TeamFoulB(Pno)

                    ''Take up an empty box in the tablie
                    TempShape = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & FoulStartingRow + TempReader)
                    ''fix shape to make it seen
                    TempShape.Cells("Geometry1.NoLine").Formula = 0

                    ''foulcall
                    FoulTextLine = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & FoulStartingX + TempReader)
                    FoulTextLine.Cells("User.VisText").Formula = StringToFormula(Format(Minute, "##00") & ":" & Format(Seconds, "##00"))

                    TFShape.Cells("User.TotalFouls").Formula = TFShape.Cells("User.TotalFouls").ResultIU + 1
                    ''still uses total foul temp shape
                    TotalFoulShape.Cells("User.Total").Formula = TotalFoulShape.Cells("User.Total").ResultIU + 1

                    'adds increments to TeamFouls

                    shtTeamFoul.Cells("User.VisText").Formula = shtTeamFoul.Cells("User.VisText").ResultIU + 1

                End If

                'important to break this loop after match is found
                Exit For
            End If
            FoulStartingRow = FoulStartingRow + 5
            FoulStartingX = FoulStartingX + 5
        Next i


    End Sub


    ''call this sub to change and update the team total fouls
    Sub TeamFoulB(ByVal PlayerNo As Integer)

        ' Does the same work as TeamFoulA for team B, using the counters and shapes on page 2.
        Dim StartingRowTeamFoul As Integer

        ''Get the shape of team foul Text and Foul Box
        Dim shtB As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Score Sheet")
        Dim FoulNumberText As Visio.Shape
        Dim TotalFoulShape As Visio.Shape

        FoulNumberText = Nothing
        TotalFoulShape = Nothing

        Dim FoulNumberBox As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 1438)
        Dim FoulNumberTextPlayer As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 1439)

        StartingRowTeamFoul = 509

        Dim TempVar As Integer

        'Gets the Current playing Period
        PPeriod = PPlayingPeriod()

        ' As with team A, periods 1 and 2 use User.TeamFoul1 and every later period uses
        ' User.TeamFoul2.
        If PPeriod = 1 Or PPeriod = 2 Then
            TempVar = shtB.Cells("User.TeamFoul1").ResultIU

            FoulNumberText = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & StartingRowTeamFoul + TempVar)
            TotalFoulShape = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & StartingRowTeamFoul + 13 + TempVar)

            FoulNumberBox.Cells("User.VisText").Formula = StringToFormula(TempVar + 1)
            FoulNumberText.Cells("Geometry1.NoLine").Formula = 0
            shtB.Cells("User.TeamFoul1").Formula = shtB.Cells("User.TeamFoul1").ResultIU + 1
        Else
            TempVar = shtB.Cells("User.TeamFoul2").ResultIU

            FoulNumberText = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & StartingRowTeamFoul + TempVar)
            ' The 13 + 10 offset puts later-period player numbers after the first-half ones. For
            ' example, a count of 0 writes to Sheet.532.
            TotalFoulShape = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & StartingRowTeamFoul + 13 + 10 + TempVar)

            FoulNumberTextPlayer.Cells("User.VisText").Formula = StringToFormula(TempVar + 1)
            FoulNumberText.Cells("Geometry1.NoLine").Formula = 0
            ' The counter is incremented last, after it has chosen which box to show.
            shtB.Cells("User.TeamFoul2").Formula = shtB.Cells("User.TeamFoul2").ResultIU + 1
        End If

        ''This is the text in the box that will reflect on the score sheet
        TotalFoulShape.Cells("User.VisText").Formula = StringToFormula(PlayerNo)


    End Sub

#End Region


End Class
