' Records fouls, substitutions and free throws for two teams on a Visio score sheet, and places
' free-throw markers on it. The foul button reads the selected player from the active team's list
' view and shows a foul dialog. If free throws were awarded, it asks for a shooter from the other
' team and passes them to the free-throw routine, which may record a made shot before its own
' dialog. The two positioning methods find helper shapes by adding offsets to GetMainShapeID, set
' a shape's pin and tag a circle with the player number and a colour for the period. Dialogs
' report back through Common fields such as isCanceled, FoulInfo, PlayerInfo and ShotPoints, so
' each is read only after its dialog closes.
Imports Visio = Microsoft.Office.Interop.Visio

Partial Public Class frmActionWindowJ
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Places Shape at the slot for Score on team A's free-throw grid. Every 53 scores form one
    ''' block: a running score picks the block, and the position inside the block picks the vertical
    ''' slot. The matching circle is then tagged with Pno and the period colour.
    ''' </summary>
    Sub PositionFreeThrowA(ByVal Score As Integer, ByVal Shape As Visio.Shape, ByVal MainShape As Visio.Shape, ByVal Pno As Integer)

        Dim startY As Integer  'row start no
        Dim posX As Double
        Dim posY As Double
        Dim shpColumn As Integer  'which column

        Dim CircleShape As Visio.Shape 'circle shape

        Dim shpJM1, shpJM2 As Visio.Shape
        Dim shpStartX, shpStartY As Double
        Dim rowNo As Integer
        Dim InsertShape As Visio.Shape


        Dim ColumnWidth As Double
        Dim posY2 As Double

        Dim ObstacleShape As Visio.Shape 'the obstacle shape

        ' Every helper shape is found by its sheet name, which is a fixed offset added to
        ' GetMainShapeID, so the page must keep that numbering.
        ObstacleShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 2 + GetMainShapeID(MainShape)) 'obstacle shape

        'get correct shapes based on main shape
        shpJM1 = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1139 + GetMainShapeID(MainShape)) 'a rectangle shape that is important for the positioning of components (height)
        shpColumn = 0
        shpJM2 = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 39 + GetMainShapeID(MainShape)) 'rectangle shape for the column
        InsertShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 41 + GetMainShapeID(MainShape)) 'shape to insert shape

        ' Base for the circle shape numbers used further down; team B's base is 517 instead of
        ' 359.
        startY = 359 + GetMainShapeID(MainShape)     'shape to start enumerating from

        ' PinX plus half the width of the main shape gives the horizontal reference that every
        ' block is offset from.
        posX = CDbl(MainShape.Cells("PinX").ResultIU) + (CDbl(MainShape.Cells("Width").ResultIU) / 2)



        ' Each higher block shifts right by two more shpJM2 widths and two more InsertShape
        ' widths, plus a small fixed nudge. A score above 159 matches no branch, so ColumnWidth
        ' and shpColumn stay 0.
        If Score <= 53 Then
            '1 - 53
            ColumnWidth = (posX - (CDbl(ObstacleShape.Cells("Width").ResultIU)) + (CDbl(shpJM2.Cells("Width").ResultIU)))
            shpColumn = Score

        ElseIf Score > 53 And Score <= 106 Then
            '54 - 106
            ColumnWidth = ((posX - (CDbl(ObstacleShape.Cells("Width").ResultIU)) + (CDbl(shpJM2.Cells("Width").ResultIU) * 3)) + (CDbl(InsertShape.Cells("Width").ResultIU) * 2) + 0.006)
            ' Slot inside the block, for example Score 60 gives shpColumn 7.
            shpColumn = Score - 53


        ElseIf Score > 106 And Score <= 159 Then
            ColumnWidth = ((posX - (CDbl(ObstacleShape.Cells("Width").ResultIU)) + (CDbl(shpJM2.Cells("Width").ResultIU) * 5)) + (CDbl(InsertShape.Cells("Width").ResultIU) * 4) + 0.015)
            shpColumn = Score - 106

        End If

        ' PinY plus half the height is the vertical reference; posY2 then drops below the obstacle
        ' and shpJM1 heights.
        posY = CDbl(MainShape.Cells("PinY").ResultIU) + ((CDbl(MainShape.Cells("Height").ResultIU)) / 2)

        posY2 = posY - ((CDbl(ObstacleShape.Cells("Height").ResultIU)) + CDbl(shpJM1.Cells("Height").ResultIU))
        '###########################################################

        shpStartX = ColumnWidth + ((CDbl(InsertShape.Cells("Width").ResultIU)) / 2)
        ' Slots go downward one shpJM2 height each; for shpColumn 7 that is six heights below
        ' posY2, less half an InsertShape height to centre the shape.
        shpStartY = posY2 - ((CDbl(shpJM2.Cells("Height").ResultIU)) * (shpColumn - 1)) - ((CDbl(InsertShape.Cells("Height").ResultIU)) / 2)

        ' The Formula cells take the numeric results, so the pin is set in the same internal units
        ' read from ResultIU.
        Shape.Cells("PinX").Formula = shpStartX
        Shape.Cells("PinY").Formula = shpStartY


        ' Score 1 tags the column rectangle (offset 39). Any other score uses startY plus Score
        ' minus 2; for example, Score 5 with an ID of 0 gives sheet 362.
        If Score = 1 Then
            CircleShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 39 + GetMainShapeID(MainShape))    'main rectangle shape
        Else
            rowNo = Score + (startY - 2)
            CircleShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & rowNo)    'circle shape
        End If

        CircleShape.Cells("User.PlayerNo").Formula = Pno

        ' Periods 1 and 3 colour the circle red and all other periods black, wrapped in THEMEGUARD
        ' so a document theme does not recolour it.
        Select Case PlayingPeriod()
            Case 1, 3
                CircleShape.Cells("User.Color").Formula = Database.StringToFormula("=THEMEGUARD(RGB(255,0,0))")
            Case Else
                CircleShape.Cells("User.Color").Formula = Database.StringToFormula("=THEMEGUARD(RGB(0,0,0))")
        End Select
    End Sub

    ''' <summary>
    ''' Team B version of the same placement. Its columns sit one InsertShape width further right in
    ''' every block, and circles are numbered from 517.
    ''' </summary>
    Sub PositionFreeThrowB(ByVal Score As Integer, ByVal Shape As Visio.Shape, ByVal MainShape As Visio.Shape, ByVal Pno As Integer)

        Dim startY As Integer  'row start no
        Dim posX As Double
        Dim posY As Double
        Dim shpColumn As Integer  'which column

        Dim CircleShape As Visio.Shape 'circle shape

        Dim shpJM1, shpJM2 As Visio.Shape
        Dim shpStartX, shpStartY As Double
        Dim rowNo As Integer
        Dim InsertShape As Visio.Shape

        Dim ColumnWidth As Double
        Dim posY2 As Double

        Dim ObstacleShape As Visio.Shape 'the obstacle shape

        ObstacleShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 2 + GetMainShapeID(MainShape)) 'obstacle shape

        'get correct shapes based on main shape
        shpJM1 = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1139 + GetMainShapeID(MainShape)) 'a rectangle shape that is important for the positioning of components (height)
        shpColumn = 0
        shpJM2 = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 39 + GetMainShapeID(MainShape)) 'rectangle shape for the column
        InsertShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 41 + GetMainShapeID(MainShape)) 'shape to insert shape

        startY = 517 + GetMainShapeID(MainShape)     'shape to start enumerating from

        posX = CDbl(MainShape.Cells("PinX").ResultIU) + (CDbl(MainShape.Cells("Width").ResultIU) / 2)

        ' InsertShape width multipliers are 1, 3 and 5 here, against 0, 2 and 4 for team A, which
        ' keeps B's column beside A's.
        If Score <= 53 Then
            '1 - 53
            ColumnWidth = (posX - (CDbl(ObstacleShape.Cells("Width").ResultIU)) + (CDbl(shpJM2.Cells("Width").ResultIU)) + CDbl(InsertShape.Cells("Width").ResultIU))
            shpColumn = Score

        ElseIf Score > 53 And Score <= 106 Then
            '54 - 106
            ColumnWidth = (posX - (CDbl(ObstacleShape.Cells("Width").ResultIU)) + (CDbl(shpJM2.Cells("Width").ResultIU) * 3) + (CDbl(InsertShape.Cells("Width").ResultIU) * 3) + 0.006)
            shpColumn = Score - 53

        ElseIf Score > 106 And Score <= 159 Then
            ColumnWidth = ((posX - (CDbl(ObstacleShape.Cells("Width").ResultIU)) + (CDbl(shpJM2.Cells("Width").ResultIU) * 5) + (CDbl(InsertShape.Cells("Width").ResultIU) * 5) + 0.015))
            shpColumn = Score - 106

        End If
        posY = CDbl(MainShape.Cells("PinY").ResultIU) + ((CDbl(MainShape.Cells("Height").ResultIU)) / 2)

        posY2 = posY - ((CDbl(ObstacleShape.Cells("Height").ResultIU)) + CDbl(shpJM1.Cells("Height").ResultIU))
        '###########################################################

        shpStartX = ColumnWidth + ((CDbl(InsertShape.Cells("Width").ResultIU)) / 2)
        shpStartY = posY2 - ((CDbl(shpJM2.Cells("Height").ResultIU)) * (shpColumn - 1)) - ((CDbl(InsertShape.Cells("Height").ResultIU)) / 2)

        Shape.Cells("PinX").Formula = shpStartX
        Shape.Cells("PinY").Formula = shpStartY
        ' Unlike team A, Score 1 has no special case: with an ID of 0, Score 1 maps to sheet 517.
        rowNo = Score + (startY - 1)

        CircleShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & rowNo)    'circle shape

        CircleShape.Cells("User.PlayerNo").Formula = Pno


        Select Case PlayingPeriod()
            Case 1, 3
                CircleShape.Cells("User.Color").Formula = Database.StringToFormula("=THEMEGUARD(RGB(255,0,0))")

            Case Else
                CircleShape.Cells("User.Color").Formula = Database.StringToFormula("=THEMEGUARD(RGB(0,0,0))")
        End Select


    End Sub


    ''' <summary>
    ''' Opens the lineup dialog for the team on the selected tab inside one undo scope, so the
    ''' substitution can be undone as a single step.
    ''' </summary>
    Private Sub btnSub_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSub.Click
        Dim mID As Integer

        ' Nothing is changed once the game has ended.
        If Common.GameEnded = True Then Exit Sub

        mID = visioApplication.BeginUndoScope("Substitution")

        If TabSelected() = 0 Then
            LoadPlayersInFloorA(2)
            LViewPlayersA.Focus()
        Else

            LoadPlayersInFloorB(2)
            LViewPlayersB.Focus()
        End If
        visioApplication.EndUndoScope(mID, True)


    End Sub

    ''' <summary>
    ''' Shows the starting-lineup dialog for team A and, if it was confirmed, reloads and marks the
    ''' on-floor players.
    ''' </summary>
    Sub LoadPlayersInFloorA(ByVal cndx As Integer)
        Dim frmStartingLineupJ As New frmStartingLineupJ()

        ' Set to True before the dialog, so the list is refreshed only if the dialog clears the
        ' flag on confirm.
        Common.isCanceled = True
        If Common.IsGameStartedx = True Then
            ' Adding new players is blocked once the game has started; only the existing roster
            ' can be chosen.
            frmStartingLineupJ.cmdAddPlayers.Enabled = False
        End If
        frmStartingLineupJ.LoadCND = cndx
        frmStartingLineupJ.TeamID = TeamAID
        frmStartingLineupJ.TeamName = TeamA
        frmStartingLineupJ.ShowDialog()
        If Common.isCanceled = False Then
            PlayersInFloor(TeamAID, LViewPlayersA)
            ' Substitutions (cndx 2) mark with mode 0; any other load mode marks with mode 2.
            If cndx = 2 Then
                MarkPlayersInFloorA(0)
            Else
                MarkPlayersInFloorA(2)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Team B twin of LoadPlayersInFloorA, using TeamBID, TeamB and LViewPlayersB.
    ''' </summary>
    Sub LoadPlayersInFloorB(ByVal cndx As Integer)
        Dim frmStartingLineupJ As New frmStartingLineupJ()

        Common.isCanceled = True
        If Common.IsGameStartedx = True Then
            frmStartingLineupJ.cmdAddPlayers.Enabled = False
        End If
        frmStartingLineupJ.LoadCND = cndx
        frmStartingLineupJ.TeamID = TeamBID
        frmStartingLineupJ.TeamName = TeamB
        frmStartingLineupJ.ShowDialog()
        If Common.isCanceled = False Then
            PlayersInFloor(TeamBID, LViewPlayersB)
            If cndx = 2 Then
                MarkPlayersInFloorB(0)
            Else
                MarkPlayersInFloorB(2)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when both teams have 4 or more fouls in the current period.
    ''' </summary>
    Function isInPenalty() As Boolean
        ' Check if both teams already have 4 fouls in the current period
        '################################################################# 

        Dim shpMain As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        Dim ActualPeriodFoulA As Integer
        Dim ActualPeriodFoulB As Integer

        With shpMain
            Select Case PlayingPeriod()
                Case 1
                    ActualPeriodFoulA = CInt(.Cells("User.1FoulA").ResultIU)
                    ActualPeriodFoulB = CInt(.Cells("User.1FoulB").ResultIU)
                Case 2
                    ActualPeriodFoulA = CInt(.Cells("User.2FoulA").ResultIU)
                    ActualPeriodFoulB = CInt(.Cells("User.2FoulB").ResultIU)
                Case 3
                    ActualPeriodFoulA = CInt(.Cells("User.3FoulA").ResultIU)
                    ActualPeriodFoulB = CInt(.Cells("User.3FoulB").ResultIU)
                Case 4
                    ActualPeriodFoulA = CInt(.Cells("User.4FoulA").ResultIU)
                    ActualPeriodFoulB = CInt(.Cells("User.4FoulB").ResultIU)
                ' Period 5 reuses the period-4 foul counts. Any other period value leaves both
                ' counts at 0 and returns False.
                Case 5
                    ActualPeriodFoulA = CInt(.Cells("User.4FoulA").ResultIU)
                    ActualPeriodFoulB = CInt(.Cells("User.4FoulB").ResultIU)
            End Select

            isInPenalty = False
            If ActualPeriodFoulA >= 4 And ActualPeriodFoulB >= 4 Then isInPenalty = True
        End With

        '################################################################

    End Function

    ''' <summary>
    ''' Records a foul against the player selected on the active tab. When free throws follow, the
    ''' opposing team's shooter is chosen and the free-throw routine runs. All changes share one
    ''' Foul undo scope.
    ''' </summary>
    Private Sub btnFoul_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFoul.Click

        Dim pName As String = ""
        Dim ftAttempt As Integer
        Dim found As Boolean = False
        Dim pno As Integer
        Dim i As Integer
        Dim shpMain As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")

        Dim frmFoulJ As New frmFoulJ()
        Dim frmSelectPlayerInLine As New frmSelectPlayerInLine()

        ' Any runtime error jumps to ERRH, which rolls back the undo scope and shows a message.
        On Error GoTo ERRH
        If Common.GameEnded = True Then Exit Sub

        Dim m As Integer = visioApplication.BeginUndoScope("Foul")

        ' Tells other handlers that this change comes from the foul button and is not a shape or
        ' foul load.
        Common.ShapeLoading = False
        Common.FoulLoading = False
        Common.FoulButtonClicked = True


        Dim TbSelected As Integer = TabSelected()

        Select Case TbSelected
            Case 0
                With LViewPlayersA
                    ' The loop runs up to Items.Count. If no row is selected, Items.Item(Count)
                    ' throws, and ERRH shows the select-a-player message because found is still
                    ' False.
                    For i = 0 To .Items.Count
                        If .Items.Item(i).Selected Then
                            pno = CInt(.Items.Item(i).Text)
                            pName = .Items.Item(i).SubItems(1).Text
                            found = True
                            Exit For
                        End If
                    Next
                End With
                Common.isCanceled = True
                ' The dialog is told whether both teams are already in the penalty, as isInPenalty
                ' computes it.
                frmFoulJ.isInPenalty = isInPenalty()
                frmFoulJ.lblNo.Text = pno
                frmFoulJ.lblName.Text = pName
                frmFoulJ.ShowDialog()
                If Common.isCanceled = False Then
                    ' Save the foul in the fouls table
                    PutFoulA(pno, Common.FoulString)
                    ' An empty FT field means no free throws, so the opponent is not asked for a
                    ' shooter.
                    If Common.FoulInfo.FT = "" Then
                        Exit Select
                    End If
                    ' A foul by team A gives the free throws to team B, so the shooter is picked
                    ' from team B's roster.
                    frmSelectPlayerInLine.TeamID = TeamBID
                    frmSelectPlayerInLine.TeamName = TeamB
                    frmSelectPlayerInLine.ShowDialog()
                    ' Only values 1, 2 and 3 set ftAttempt; any other value leaves it at 0.
                    If Val(Common.FoulInfo.FT) = 1 Then
                        ftAttempt = 1
                    ElseIf Val(Common.FoulInfo.FT) = 2 Then
                        ftAttempt = 2
                    ElseIf Val(Common.FoulInfo.FT) = 3 Then
                        ftAttempt = 3
                    End If

                    SearchPlayerFreeThrowB(Common.PlayerInfo.PlayerNo, Common.PlayerInfo.PlayerName, ftAttempt)
                End If
            ' Mirror of the team A case: the foul goes to team B and team A takes the free throws.
            Case 1
                With LViewPlayersB
                    For i = 0 To .Items.Count
                        If .Items.Item(i).Selected Then
                            pno = CInt(.Items.Item(i).Text)
                            pName = .Items.Item(i).SubItems(1).Text
                            found = True
                            Exit For
                        End If
                    Next
                End With
                Common.isCanceled = True
                frmFoulJ.isInPenalty = isInPenalty()
                frmFoulJ.lblNo.Text = pno
                frmFoulJ.lblName.Text = pName
                frmFoulJ.ShowDialog()
                If Common.isCanceled = False Then
                    ' Save the foul in the fouls table
                    PutFoulB(pno, Common.FoulString)
                    If Common.FoulInfo.FT = "" Then
                        Exit Select
                    End If
                    frmSelectPlayerInLine.TeamID = TeamAID
                    frmSelectPlayerInLine.TeamName = TeamA
                    frmSelectPlayerInLine.ShowDialog()
                    If Val(Common.FoulInfo.FT) = 1 Then
                        ftAttempt = 1
                    ElseIf Val(Common.FoulInfo.FT) = 2 Then
                        ftAttempt = 2
                    ElseIf Val(Common.FoulInfo.FT) = 3 Then
                        ftAttempt = 3
                    End If

                    SearchPlayerFreeThrowA(Common.PlayerInfo.PlayerNo, Common.PlayerInfo.PlayerName, ftAttempt)
                End If
        End Select
        ' Both dialogs are disposed on the success and error paths alike.
        frmFoulJ.Dispose()
        frmSelectPlayerInLine.Dispose()
        visioApplication.EndUndoScope(m, True)
        Exit Sub

ERRH:
        ' Ending the scope with False discards everything recorded since BeginUndoScope. The m
        ' check skips this if the error came before the scope was opened.
        If m <> 0 Then visioApplication.EndUndoScope(m, False)
        frmFoulJ.Dispose()
        frmSelectPlayerInLine.Dispose()
        If found Then
            ' Once a player was found, the error text itself is shown instead of the selection
            ' hint.
            MsgBox(Err.Description, MsgBoxStyle.Critical, "間違い")
        Else
            MsgBox("最初にリスト内の選手を選択して、このボタンをクリックしてください！", MsgBoxStyle.Critical, "間違い")
        End If

    End Sub


    ''' <summary>
    ''' Switches to team B's tab and selects the shooter's row. With one attempt, a made field shot
    ''' is recorded first. The free-throw dialog is then shown and, if it is confirmed,
    ''' CreateFreeThrowB runs.
    ''' </summary>
    Sub SearchPlayerFreeThrowB(ByVal PNo As Integer, ByVal PName As String, ByVal FTAttempt As Integer)

        Dim MainShape As Visio.Shape
        Dim frmFreeThrowJ As New frmFreeThrowJ() 'start the free throw form
        MainShape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        Dim frmPointsJ As New frmPointsJ()

        Dim score As Integer = 0

        TabControl1.SelectedIndex = 1


        ' If no row has that number, nothing is selected and processing continues.
        For j = 0 To LViewPlayersB.Items.Count - 1
            If CInt(LViewPlayersB.Items.Item(j).Text) = PNo Then
                LViewPlayersB.Items.Item(j).Selected = True
                Exit For
            End If
        Next


        ' A single free throw is treated as an and-one: the points dialog records the shot itself
        ' before the free throw.
        If FTAttempt = 1 Then
            Common.isCanceled = False
            frmPointsJ.ShowDialog() 'Take the amount of points
            If Common.isCanceled = False Then 'check if the cancel button was clicked
                ' The new total is the current TeamBScore cell plus the points just entered, for
                ' example 40 + 2 = 42.
                score = CInt(MainShape.Cells("User.TeamBScore").ResultIU) + Common.ShotPoints
                PutPointsB(PNo, Common.ShotPoints, CreateLine(), score) 'record which player made which throw
                PutPlayerPointsB(PNo, Common.ShotPoints, 1) 'write to the Player table and LineUp
            End If
        End If

        Select Case FTAttempt
            Case 1
                frmFreeThrowJ.rb1.Checked = True
                ' A single attempt also pre-ticks the counted-foul box on the free-throw dialog.
                frmFreeThrowJ.chkCountedFoul.Checked = True
            Case 2
                frmFreeThrowJ.rb2.Checked = True
            Case 3
                frmFreeThrowJ.rb3.Checked = True
        End Select

        frmFreeThrowJ.lblNo.Text = PNo
        frmFreeThrowJ.lblName.Text = PName
        frmFreeThrowJ.ShowDialog()
        If Common.isCanceled = False Then
            ' The flag is True only while CreateFreeThrowB runs and is cleared afterwards, even
            ' when the dialog was cancelled.
            Common.CndFreeThrowDrop = True
            ' The score is read again from the sheet, so any points recorded above are already
            ' included.
            score = CInt(MainShape.Cells("User.TeamBScore").ResultIU)
            CreateFreeThrowB(PNo, score, Common.FreeThrowInfo.TotalAttempts, MainShape)
        End If
        Common.CndFreeThrowDrop = False

        frmFreeThrowJ.Dispose()
        frmPointsJ.Dispose()
    End Sub

End Class
