' Reacts to Visio marker events raised by the basketball score-sheet shapes: the context string is
' parsed into parameters, and the event is ignored unless its solution value matches this add-in.
' The shape name selects a branch and a numeric command selects an action inside it. Actions show
' a modal form, then write shape cells, build an action window or create marks inside an undo
' scope. Many branches rely on shared state: isCanceled is set True before each dialog and only a
' form that clears it lets the change go ahead, while ActionWindow and ActionWindowJ must be built
' by a score-sheet command before the foul, jump-ball, free-throw and timeout branches can use
' them.
Imports ADODB
Imports System.Windows.Forms
Imports Microsoft.Office
Imports System
Imports Microsoft.Office.Interop.Visio
Imports Visio = Microsoft.Office.Interop.Visio

Partial Public NotInheritable Class BasketballAddIn
    Inherits Microsoft.Office.Tools.AddIn

    ''' <summary>
    ''' Runs for every marker event the application raises, so most of the work is guarded by the
    ''' solution check and by the shape name and command held in ContextString.
    ''' </summary>
    Private Sub Application_MarkerEvent(ByVal app As Visio.Application, ByVal SequenceNum As Integer, _
        ByVal ContextString As String) Handles Application.MarkerEvent
        ' Holds the current quarter, read from the main score sheet's User.CurrentQTR, for the J
        ' free-throw and foul coordinate checks.
        Dim counterJ As Integer
        ' Command number from the context: 2 is handled by most branches, 3 and 4 only by the two
        ' score-sheet branches, and 5 only by JScoreSheet.
        Dim Cmd As Short
        Dim SelShape As Visio.Shape = Nothing
        Dim Params As Hashtable
        ' All four forms are built on every event, whichever branch runs, and are disposed
        ' together at the end of the method.
        Dim frmScoreSheetData As New frmScoreSheetData
        Dim frmScoreSheetDataJ As New frmScoreSheetDataJ
        Dim frmStartingLineupE As New frmStartingLineupE
        Dim frmStartingLineupJ As New frmStartingLineupJ


        ' Set only when the solution matches; it is the ShapeScoreSheet shape on the first page of
        ' the active document.
        Dim MainScoreSheet As Visio.Shape = Nothing


        ' Hashtable.Item returns Nothing for a missing key, so absent parameters surface below as
        ' Nothing rather than as an error at lookup.
        Params = parseMarkerEventContext(ContextString)
        Dim CmdName As String
        Dim ObjShapeName As String
        Dim ObjShape As Visio.Shape
        Dim ObjShapeU As Visio.Shape
        ' CStr(Nothing) gives an empty string, so an event without a solution parameter skips the
        ' whole handler instead of throwing.
        If CStr(Params.Item(ParameterSolution)) = ParameterValueSolution Then
            MainScoreSheet = _
                visioApplication.ActiveDocument. _
                Pages(1). _
                Shapes(ShapeScoreSheet)
            ' The command value is converted implicitly from Object to Short; a non-numeric value
            ' would raise a conversion error here.
            Cmd = Params.Item(ParameterCommand)
            ' The dispatch key is read under the ShapeName key, while the shape itself is found by
            ' the ParameterName value below.
            CmdName = Params.Item(ShapeName)
            ObjShapeName = Params.Item(ParameterName)
            ' ObjShape and ObjShapeU are looked up by the same name on the active page, so they
            ' refer to one shape; the J branches mostly use ObjShapeU for the coordinate check and
            ' ObjShape for deletion.
            ObjShape = visioApplication.ActivePage.Shapes.Item(ObjShapeName)
            ObjShapeU = visioApplication.ActivePage.Shapes.Item(ObjShapeName)

            ' Each Case matches the exact name string of a marker shape; names without a Case fall
            ' through with no action.
            Select Case CmdName
                Case "ScoreSheet"
                    ' Command 2 sets up a new score sheet: the data form opens in new mode, and on
                    ' confirmation the data is stored, a fresh action window is shown and both
                    ' teams' starting lineups are collected in turn.
                    If Cmd = 2 Then
                        'Load Score Sheet Data Form 
                        Dim NewActionWindow As New frmActionWindow
                        ' IsCanceled and isCanceled are the same variable because VB names are not
                        ' case-sensitive; the dialog has to clear it for the branch to continue.
                        IsCanceled = True
                        frmScoreSheetData.LoadCND = 0
                        frmScoreSheetData.ShowDialog()
                        If isCanceled = False Then
                            ' ScoreData is read right after this call for the team names and ids
                            ' handed to the action window.
                            StoreShapeData(ObjShape)
                            ' Replaces any earlier shared action window; the Foul, JumpBall,
                            ' FullTimeOut and Cmd 4 paths all work through this reference.
                            ActionWindow = NewActionWindow

                            ActionWindow.TeamA = ScoreData.Teama
                            ActionWindow.TeamB = ScoreData.Teamb
                            ActionWindow.TeamAID = ScoreData.TeamAId
                            ActionWindow.TeamBID = ScoreData.TeamBId

                            ' The anchor bar is shown before the lineup dialogs so the player
                            ' lists are visible while lineups are chosen.
                            ActionWindow.ShowAnchorBar(visioApplication)

                            'Load players A Starting Lineup
                            isCanceled = True
                            ' isCanceled is reset before each lineup dialog, but the players are
                            ' loaded afterwards whatever the dialog returned.
                            frmStartingLineupE.LoadCND = 1
                            frmStartingLineupE.TeamID = ScoreData.TeamAId
                            frmStartingLineupE.TeamName = ScoreData.Teama
                            ' Team A's tab is selected before its lineup dialog opens, and team
                            ' B's tab before the second one.
                            ActionWindow.TabControl1.SelectedIndex = 0
                            frmStartingLineupE.ShowDialog()


                            ' Loads team A's players into the score-sheet shape, fills the team A
                            ' list view with the players on the floor, then marks them in the
                            ' window.
                            Database.LoadPlayersAE(ScoreData.TeamAId, ObjShape)
                            Database.PlayersInFloor(ScoreData.TeamAId, ActionWindow.LViewPlayersA)
                            ' Mark players on the floor 
                            ActionWindow.MarkPlayersInFloorA(1)

                            'Load players B Starting Lineup
                            isCanceled = True
                            ' The same lineup form instance is reused for team B, so its TeamID
                            ' and TeamName are overwritten before the second dialog.
                            frmStartingLineupE.LoadCND = 1
                            frmStartingLineupE.TeamID = ScoreData.TeamBId
                            frmStartingLineupE.TeamName = ScoreData.Teamb
                            ActionWindow.TabControl1.SelectedIndex = 1
                            frmStartingLineupE.ShowDialog()

                            Database.LoadPlayersBE(ScoreData.TeamBId, ObjShape)
                            Database.PlayersInFloor(ScoreData.TeamBId, ActionWindow.LViewPlayersB)
                            ' Mark players on the floor 
                            ActionWindow.MarkPlayersInFloorB(1)

                            ' Returns the window to team A's tab once both lineups are done.
                            ActionWindow.TabControl1.SelectedIndex = 0

                        Else
                            ' Records that the initial setup was cancelled; command 3 checks this
                            ' flag and sets User.Enabled on the shape to 0 when the data is later
                            ' confirmed.
                            IsCanceledSheetdata = True
                        End If


                    ElseIf Cmd = 3 Then

                        'Show when the game has not started 
                        If Not IsGameStarted() Then
                            isCanceled = True
                            ' Get shape data and pass to form
                            getDataE(ObjShape, frmScoreSheetData)
                            frmScoreSheetData.LoadCND = 1
                            frmScoreSheetData.ShowDialog()
                            If isCanceled = False Then
                                Dim undoScopeID As Integer
                                ' The cell change and StoreShapeData are grouped under one undo
                                ' entry named "Configure"; passing True to EndUndoScope keeps the
                                ' changes rather than discarding them.
                                undoScopeID = visioApplication.BeginUndoScope("Configure")
                                If IsCanceledSheetdata = True Then
                                    ObjShape.Cells("User.Enabled").Formula = 0
                                End If
                                StoreShapeData(ObjShape)
                                visioApplication.EndUndoScope(undoScopeID, True)
                            End If
                        Else
                            MsgBox("Cannot configure Shape data ones the game started!", vbCritical + vbOKOnly, "Alert")
                        End If
                    ElseIf Cmd = 4 Then
                        Dim NewActionWindow As New frmActionWindow()
                        ' Team A's sheet is ShapeScoreSheet on page 1 and team B's is the shape of
                        ' the same name on page 2, so the document needs both pages holding that
                        ' shape.
                        Dim ScoreSheetA As Visio.Shape = _
                             visioApplication.ActiveDocument. _
                             Pages(1). _
                             Shapes(ShapeScoreSheet)

                        Dim ScoreSheetB As Visio.Shape = _
                            visioApplication.ActiveDocument. _
                            Pages(2). _
                            Shapes(ShapeScoreSheet)
                        ActionWindow = NewActionWindow
                        With ActionWindow
                            'Set the properties for both team actions windows 
                            .TeamA = FormulaToString(ScoreSheetA.Cells("Prop.Team").Formula)
                            .TeamB = FormulaToString(ScoreSheetB.Cells("Prop.Team").Formula)
                            .TeamAId = ScoreSheetA.Cells("User.TeamID").ResultIU
                            .TeamBId = ScoreSheetB.Cells("User.TeamID").ResultIU

                            .ShowAnchorBar(visioApplication)

                            ' The current quarter is taken from page 1's sheet only and applied to
                            ' the whole window.
                            .ChangedQuarter(ScoreSheetA.Cells("User.CurrentQuarter").ResultIU)

                            .LoadPlayersInShapeA(ScoreSheetA)
                            .LoadPlayersInShapeB(ScoreSheetB)

                            .TabControl1.SelectedIndex = 0

                            ' Choice is set to 2 here and to 1 by the JScoreSheet rebuild, so it
                            ' records which kind of score sheet the last rebuilt window belongs
                            ' to.
                            Choice = 2
                        End With


                    End If
                ' A foul dropped outside the coordinate area is removed; otherwise ValidateFoul
                ' checks it against the current period PPeriod inside its own undo scope.
                Case "Foul"
                    If Cmd = 2 Then
                        'Validate Foul Shape is in a coordinate 
                        If Not isShapeInCoordinates(ObjShape) Then
                            ' LockDelete is set to 0 before Delete throughout this handler so that
                            ' the lock does not block removing the shape.
                            ObjShape.Cells("LockDelete").Formula = 0
                            ObjShape.Delete()
                        Else
                            ' Validate Foul to reduce the maximum foul of the team and the player 
                            Dim undoScopeID As Integer
                            undoScopeID = visioApplication.BeginUndoScope("Foul")

                            ValidateFoul(ObjShape, PPeriod)
                            visioApplication.EndUndoScope(undoScopeID, True)
                        End If
                    End If


                Case "JumpBall"

                    ' The jump-ball marker only triggers entry: in every path the dropped shape is
                    ' deleted, whether the dialog was confirmed or not.
                    If Cmd = 2 Then
                        If Not isShapeInCoordinates(ObjShape) Then
                            ObjShape.Cells("LockDelete").Formula = 0
                            ObjShape.Delete()
                        Else
                            Dim jumpBall As New frmJumpBall
                            isCanceled = True
                            jumpBall.ShowDialog()
                            jumpBall.Dispose()
                            If isCanceled = False Then
                                Dim undoScopeID As Integer
                                undoScopeID = visioApplication.BeginUndoScope("JumpBall")
                                ' The same time, tip and direction from JumpTime are written to
                                ' both teams; this needs an ActionWindow built by a ScoreSheet
                                ' command 2 or 4.
                                ActionWindow.CreateJumpBallA(JumpTime.Min, JumpTime.Sec, JumpTime.TipString, JumpTime.Direction)
                                ActionWindow.CreateJumpBallB(JumpTime.Min, JumpTime.Sec, JumpTime.TipString, JumpTime.Direction)
                                visioApplication.EndUndoScope(undoScopeID, True)
                                ' The marker is deleted after EndUndoScope, so its removal is a
                                ' separate undo step from the jump-ball entries.
                                ObjShape.Cells("LockDelete").Formula = 0
                                ObjShape.Delete()
                            Else
                                ObjShape.Cells("LockDelete").Formula = 0
                                ObjShape.Delete()
                            End If
                        End If
                    End If

                ' A full or 20-second timeout is recorded for the team on the action window's
                ' selected tab, and the marker shape is always removed afterwards.
                Case "FullTimeOut"
                    Dim ScoreSheetA As Visio.Shape
                    Dim TimeoutLenght As Integer
                    ScoreSheetA = Nothing
                    Dim ft As New frmTimeOut()

                    If Cmd = 2 Then
                        isCanceled = True

                        ' Tab 0 stands for team A and any other tab for team B; the same test
                        ' picks the page below.
                        If ActionWindow.TabSelected = 0 Then
                            ft.TeamID = ActionWindow.TeamAId
                        Else
                            ft.TeamID = ActionWindow.TeamBId

                        End If

                        ft.ShowDialog()
                        ft.Dispose()
                        If isCanceled = False Then
                            Dim undoScopeID As Integer
                            undoScopeID = visioApplication.BeginUndoScope("FullTimeout")
                            ' This method will continue logging actions to this undo scope until 
                            ' the next call to the EndUndoScope method which identifies the 
                            ' scope being closed. 

                            'Update tab A 
                            If ActionWindow.TabSelected = 0 Then
                                ' Team A's limit is read from page 1's sheet, team B's from page
                                ' 2's sheet.
                                ScoreSheetA = visioApplication.ActiveDocument. _
                                Pages(1). _
                                Shapes(ShapeScoreSheet)
                                ' Identify if the timeout is 1 minute or 20 seconds 
                                If TimeoutType = 1 Then
                                    TimeoutLenght = ScoreSheetA.Cells("User.FullTimeOut").ResultIU
                                Else

                                    TimeoutLenght = ScoreSheetA.Cells("User.20SecTimeOut").ResultIU
                                End If
                                ' Player number, minute and second come from the shared
                                ' TimeoutTime filled in by the dialog.
                                ActionWindow.CreateTimeoutA(TimeoutTime.PlayerNo, TimeoutType, TimeoutTime.Min, TimeoutTime.Sec, TimeoutLenght)
                            Else
                                ScoreSheetA = visioApplication.ActiveDocument. _
                                       Pages(2). _
                                       Shapes(ShapeScoreSheet)

                                ' Identify if the timeout is 1 minute or 20 seconds 
                                If TimeoutType = 1 Then
                                    TimeoutLenght = ScoreSheetA.Cells("User.FullTimeOut").ResultIU
                                Else
                                    TimeoutLenght = ScoreSheetA.Cells("User.20SecTimeOut").ResultIU
                                End If
                                ActionWindow.CreateTimeoutB(TimeoutTime.PlayerNo, TimeoutType, TimeoutTime.Min, TimeoutTime.Sec, TimeoutLenght)
                            End If

                            visioApplication.EndUndoScope(undoScopeID, True)
                        End If

                        'Remove shape 
                        ObjShape.Cells("LockDelete").Formula = 0
                        ObjShape.Delete()
                    End If

                ' The technicals note lives in the shape's Prop.Note cell, and the existing text
                ' is loaded into the form for editing.
                Case "Technicals"
                    If Cmd = 2 Then
                        'Add Technicals as a note shape 
                        Dim frmTechnicals As New frmTechnicals
                        isCanceled = True
                        frmTechnicals.txtTechnicals.Text = FormulaToString(ObjShape.Cells("Prop.Note").Formula)
                        frmTechnicals.ShowDialog()
                        frmTechnicals.Dispose()
                        If isCanceled = False Then
                            ' On confirmation the shared Technicals text is written back as a
                            ' formula; on cancel the shape is removed.
                            ObjShape.Cells("Prop.Note").Formula = StringToFormula(Technicals)
                        Else
                            ObjShape.Delete()
                        End If

                    End If

                Case "1FreeThrow"
                    ' While CndFreeThrowDrop is True, a drop is skipped once and the flag is
                    ' cleared; for example, Cmd 2 with the flag set goes to the ElseIf, resets it
                    ' and does no validation.
                    If Cmd = 2 And CndFreeThrowDrop = False Then
                        'Validate freethrow 1 
                        If Not isShapeInCoordinates(ObjShape) Then
                            ObjShape.Cells("LockDelete").Formula = 0
                            ObjShape.Delete()
                        Else
                            Dim undoScopeID As Integer
                            ' ValidateFreeThrow gets the current period and the count (1, 2 or 3)
                            ' matching the marker that was dropped.
                            undoScopeID = visioApplication.BeginUndoScope("FreeThrow2")
                            ValidateFreeThrow(ObjShape, PPeriod, 1)
                            visioApplication.EndUndoScope(undoScopeID, True)
                        End If
                    ElseIf CndFreeThrowDrop = True Then
                        CndFreeThrowDrop = False
                    End If
                Case "2FreeThrow"
                    ' Same handling as the single free throw, with a count of 2 passed to
                    ' ValidateFreeThrow.
                    If Cmd = 2 And CndFreeThrowDrop = False Then
                        'Validate freethrow 2 
                        If Not isShapeInCoordinates(ObjShape) Then
                            ObjShape.Cells("LockDelete").Formula = 0
                            ObjShape.Delete()
                        Else
                            Dim undoScopeID As Integer
                            undoScopeID = visioApplication.BeginUndoScope("FreeThrow2")
                            ValidateFreeThrow(ObjShape, PPeriod, 2)
                            visioApplication.EndUndoScope(undoScopeID, True)
                        End If
                    ElseIf CndFreeThrowDrop = True Then
                        CndFreeThrowDrop = False
                    End If
                Case "3FreeThrow"
                    ' Same handling again, with a count of 3.
                    If Cmd = 2 And CndFreeThrowDrop = False Then
                        'Validate freethrow 3 
                        If Not isShapeInCoordinates(ObjShape) Then
                            ObjShape.Cells("LockDelete").Formula = 0
                            ObjShape.Delete()
                        Else
                            Dim undoScopeID As Integer
                            undoScopeID = visioApplication.BeginUndoScope("FreeThrow3")
                            ValidateFreeThrow(ObjShape, PPeriod, 3)
                            visioApplication.EndUndoScope(undoScopeID, True)
                        End If
                    ElseIf CndFreeThrowDrop = True Then
                        CndFreeThrowDrop = False
                    End If

                ' Parallels the ScoreSheet branch for the J score sheet, using the J forms,
                ' StoreShapeDataJ, ScoreDataJ and ActionWindowJ, and it also creates the
                ' individual team shapes at the end.
                Case "JScoreSheet"
                    If Cmd = 2 Then

                        Dim NewActionWindowJ As New frmActionWindowJ
                        IsCanceled = True
                        frmScoreSheetDataJ.LoadCND = 0
                        frmScoreSheetDataJ.ShowDialog()

                        'Code to store scoresheet data
                        If isCanceled = False Then
                            ' ScoreDataJ is read right after storing, for the team names and ids
                            ' given to the new window.
                            StoreShapeDataJ(ObjShapeU)
                            ActionWindowJ = NewActionWindowJ
                            ActionWindowJ.TeamA = ScoreDataJ.TeamA
                            ActionWindowJ.TeamB = ScoreDataJ.TeamB
                            ActionWindowJ.TeamAId = ScoreDataJ.TeamAId
                            ActionWindowJ.TeamBId = ScoreDataJ.TeamBId

                            ActionWindowJ.ShowAnchorBar(visioApplication)

                            'Load players A Starting Lineup
                            isCanceled = True
                            ' The J lineup form is reused for both teams, and players load
                            ' whatever each lineup dialog returns.
                            frmStartingLineupJ.LoadCND = 1
                            frmStartingLineupJ.TeamID = ScoreDataJ.TeamAId
                            frmStartingLineupJ.TeamName = ScoreDataJ.TeamA
                            ActionWindowJ.TabControl1.SelectedIndex = 0
                            frmStartingLineupJ.ShowDialog()

                            Database.LoadPlayersAJ(ScoreDataJ.TeamAId, ObjShapeU)
                            Database.PlayersInFloor(ScoreDataJ.TeamAId, ActionWindowJ.LViewPlayersA)
                            ' Mark players on the floor 
                            ActionWindowJ.MarkPlayersInFloorA(1)

                            'Load players B Starting Lineup
                            isCanceled = True
                            frmStartingLineupJ.LoadCND = 1
                            frmStartingLineupJ.TeamID = ScoreDataJ.TeamBId
                            frmStartingLineupJ.TeamName = ScoreDataJ.TeamB
                            ActionWindowJ.TabControl1.SelectedIndex = 1
                            frmStartingLineupJ.ShowDialog()

                            Database.LoadPlayersBJ(ScoreDataJ.TeamBId, ObjShapeU)
                            Database.PlayersInFloor(ScoreDataJ.TeamBId, ActionWindowJ.LViewPlayersB)
                            ' Mark players on the floor 
                            ActionWindowJ.MarkPlayersInFloorB(1)

                            ActionWindowJ.TabControl1.SelectedIndex = 0
                            'Update the team shapes data 
                            CreateIndividualTeamShape()
                        Else
                            IsCanceledSheetdata = True
                            ' A cancelled setup sets User.Disabled to 1 and IsCanceledSheetdata;
                            ' command 3 sets the cell back to 0 once the data is confirmed.
                            ObjShapeU.Cells("User.Disabled").Formula = 1
                        End If

                    ElseIf Cmd = 3 Then
                        ' Unlike the ScoreSheet branch, editing here is not limited to before the
                        ' game starts.
                        isCanceled = True
                        ' Get shape data and pass to form
                        getDataJ(ObjShapeU, frmScoreSheetDataJ)
                        frmScoreSheetDataJ.LoadCND = 1
                        frmScoreSheetDataJ.ShowDialog()

                        'Code to store scoresheet data
                        If isCanceled = False Then
                            Dim undoScopeID As Integer
                            undoScopeID = visioApplication.BeginUndoScope("Configure")
                            If IsCanceledSheetdata = True Then
                                ObjShapeU.Cells("User.Disabled").Formula = 0
                            End If
                            StoreShapeDataJ(ObjShapeU)
                            visioApplication.EndUndoScope(undoScopeID, True)
                        End If

                    ElseIf Cmd = 4 Then
                        ' Command 4 rebuilds ActionWindowJ from the main J shape and two team
                        ' shapes on page 1 found by offset ids.
                        Dim NewActionWindowJ As New frmActionWindowJ()

                        ' & binds more loosely than +, so the offset is added first: if
                        ' GetMainShapeID returns 5, the shapes looked up are "Sheet.695" here and
                        ' "Sheet.881" below.
                        Dim ObjShapeU2 As Visio.Shape = _
                                visioApplication.ActiveDocument. _
                                Pages(1). _
                                Shapes("Sheet." & 690 + GetMainShapeID(ObjShapeU))


                        Dim ObjShapeU3 As Visio.Shape = _
                                visioApplication.ActiveDocument. _
                               Pages(1). _
                               Shapes("Sheet." & 876 + GetMainShapeID(ObjShapeU))

                        ActionWindowJ = NewActionWindowJ
                        With ActionWindowJ
                            ' Both team names, both ids and the quarter all come from the single
                            ' main J shape rather than from one sheet per team.
                            .TeamA = FormulaToString(ObjShapeU.Cells("Prop.TeamA").Formula)
                            .TeamB = FormulaToString(ObjShapeU.Cells("Prop.TeamB").Formula)
                            .TeamAId = ObjShapeU.Cells("User.TeamAID").ResultIU
                            .TeamBId = ObjShapeU.Cells("User.TeamBID").ResultIU

                            .ShowAnchorBar(visioApplication)

                            .ChangedQuarter(ObjShapeU.Cells("User.CurrentQTR").ResultIU)
                            .LoadPlayersInShapeA(ObjShapeU2)
                            .LoadPlayersInShapeB(ObjShapeU3)

                            .TabControl1.SelectedIndex = 0

                            Choice = 1
                        End With
                    ElseIf Cmd = 5 Then
                        ' Command 5 only calls CreateIndividualTeam, with no dialog or undo scope.
                        CreateIndividualTeam()
                    End If


                ' The quarter comes from the page 1 score sheet, and the drop position is checked
                ' against team A's and then team B's free-throw areas for that quarter.
                Case "1FreeThrowJ"
                    If Cmd = 2 Then
                        counterJ = MainScoreSheet.Cells("User.CurrentQTR").ResultIU

                        'Validate freethrow 1 
                        If Not isShapeInCoordinates(ObjShapeU) Then
                            ObjShape.Cells("LockDelete").Formula = 0
                            ObjShape.Delete()
                        Else
                            Dim undoScopeID As Integer
                            undoScopeID = visioApplication.BeginUndoScope("1FreeThrowJ")


                            ' Whatever the checks return, the marker is deleted; only the alert
                            ' depends on them, e.g. quarter 2 and count 1 fail both JA(shape, 2,
                            ' 1) and JB(shape, 2, 1) before the alert is shown.
                            If Not IsFreeThrowInCoordinatesJA(ObjShape, counterJ, 1) Then
                                If Not IsFreeThrowInCoordinatesJB(ObjShape, counterJ, 1) Then
                                    MsgBox("Please drop shape in player coordinates!", vbCritical + vbOKOnly, "Alert")
                                    'Take off the Lock Delete cell to enable deletion
                                    ObjShape.Cells("LockDelete").Formula = 0
                                    'Remove shape
                                    ObjShape.Delete()
                                Else
                                    'Take off the Lock Delete cell to enable deletion
                                    ObjShape.Cells("LockDelete").Formula = 0
                                    'Remove shape
                                    ObjShape.Delete()
                                End If
                            Else
                                'Take off the Lock Delete cell to enable deletion
                                ObjShape.Cells("LockDelete").Formula = 0
                                'Remove shape
                                ObjShape.Delete()
                            End If
                            visioApplication.EndUndoScope(undoScopeID, True)
                        End If
                    End If
                Case "2FreeThrowJ"
                    ' Same sequence as the single J free throw, with a count of 2.
                    If Cmd = 2 Then
                        counterJ = MainScoreSheet.Cells("User.CurrentQTR").ResultIU
                        'Validate freethrow 2
                        If Not isShapeInCoordinates(ObjShapeU) Then
                            ObjShape.Delete()
                        Else
                            Dim undoScopeID As Integer
                            undoScopeID = visioApplication.BeginUndoScope("2FreeThrowJ")
                            ' This method will continue logging actions to this undo scope until 
                            ' the next call to the EndUndoScope method which identifies the scope 
                            ' being closed. 
                            If Not IsFreeThrowInCoordinatesJA(ObjShape, counterJ, 2) Then
                                If Not IsFreeThrowInCoordinatesJB(ObjShape, counterJ, 2) Then
                                    MsgBox("Please drop shape in player coordinates!", vbCritical + vbOKOnly, "Alert")
                                    'Remove shape
                                    ObjShape.Delete()
                                Else
                                    'Remove shape
                                    ObjShape.Delete()
                                End If
                            Else
                                'Remove shape
                                ObjShape.Delete()
                            End If
                            visioApplication.EndUndoScope(undoScopeID, True)
                        End If
                    End If
                Case "3FreeThrowJ"
                    ' Same sequence again, with a count of 3.
                    If Cmd = 2 Then
                        counterJ = MainScoreSheet.Cells("User.CurrentQTR").ResultIU
                        'Validate freethrow 3
                        If Not isShapeInCoordinates(ObjShapeU) Then
                            ObjShape.Delete()
                        Else
                            Dim undoScopeID As Integer
                            undoScopeID = visioApplication.BeginUndoScope("3FreeThrowJ")
                            ' This method will continue logging actions to this undo scope until 
                            ' the next call to the EndUndoScope method which identifies the scope 
                            ' being closed. 
                            If Not IsFreeThrowInCoordinatesJA(ObjShape, counterJ, 3) Then
                                If Not IsFreeThrowInCoordinatesJB(ObjShape, counterJ, 3) Then
                                    MsgBox("Please drop shape in player coordinates!", vbCritical + vbOKOnly, "Alert")
                                    'Remove shape
                                    ObjShape.Delete()
                                Else
                                    'Remove shape
                                    ObjShape.Delete()
                                End If
                            Else
                                'Remove shape
                                ObjShape.Delete()
                            End If
                            visioApplication.EndUndoScope(undoScopeID, True)
                        End If

                    End If
                Case "FoulJ"
                    If Cmd = 2 Then
                        ' The containing page's name is compared with the ShapeScoreSheet value,
                        ' so the J score-sheet page has to carry that name for drops to be
                        ' validated.
                        If ObjShape.ContainingPage.Name = ShapeScoreSheet Then
                            ' FoulDropped True makes this drop be skipped once and clears the
                            ' flag.
                            If Not FoulDropped Then
                                counterJ = MainScoreSheet.Cells("User.CurrentQTR").ResultIU
                                If Not isShapeInCoordinates(ObjShapeU) Then
                                    ObjShape.Cells("LockDelete").Formula = 0
                                    'Remove shape
                                    ObjShape.Delete()
                                Else
                                    Dim undoScopeID As Integer
                                    undoScopeID = visioApplication.BeginUndoScope("FoulJ")
                                    ' This method will continue logging actions to this undo scope until 
                                    ' the next call to the EndUndoScope method which identifies the scope 
                                    ' being closed. 
                                    If Not IsFoulInCoordinatesJA(ObjShape, counterJ) Then
                                        If Not IsFoulInCoordinatesJB(ObjShape, counterJ) Then
                                            'Remove shape
                                            ObjShape.Cells("LockDelete").Formula = 0
                                            ObjShape.Delete()
                                        Else
                                            'Remove shape
                                            ObjShape.Cells("LockDelete").Formula = 0
                                            ObjShape.Delete()
                                        End If
                                    Else
                                        ObjShape.Cells("LockDelete").Formula = 0
                                        ObjShape.Delete()
                                    End If
                                    visioApplication.EndUndoScope(undoScopeID, True)
                                End If
                            Else
                                FoulDropped = False
                            End If
                        Else
                            ' Off the score-sheet page, a foul shape is removed unless a foul
                            ' button started it or ShapeLoading is set.
                            If Not FoulButtonClicked Then
                                If Not ShapeLoading Then
                                    ObjShape.Cells("LockDelete").Formula = 0
                                    ObjShape.Delete()
                                End If
                            Else
                                ' Counts drops started by the foul button; e.g. after a click, the
                                ' first event gives 1 and the second gives 2, which clears
                                ' FoulButtonClicked so later drops are removed again.
                                FoulCTRDropped = FoulCTRDropped + 1
                                If FoulCTRDropped = 2 Then
                                    'reset values
                                    FoulButtonClicked = False
                                End If
                            End If
                        End If
                    End If
                Case "FullTimeOutJ"
                    Dim timeOutJ As New frmTimeoutJ()
                    If Cmd = 2 Then
                        ' On the score-sheet page the timeout marker is checked against team A's
                        ' and then team B's timeout areas and deleted in every outcome.
                        If ObjShape.ContainingPage.Name = ShapeScoreSheet Then
                            If Not isShapeInCoordinates(ObjShapeU) Then
                                ObjShape.Cells("LockDelete").Formula = 0
                                'Remove shape
                                ObjShape.Delete()
                            Else
                                Dim undoScopeID As Integer
                                undoScopeID = visioApplication.BeginUndoScope("FullTimeOutJ")
                                ' This method will continue logging actions to this undo scope until 
                                ' the next call to the EndUndoScope method which identifies the scope 
                                ' being closed. 
                                If Not IsTimeoutInCoordinatesJA(ObjShape, counterJ) Then
                                    If Not IsTimeoutInCoordinatesJB(ObjShape, counterJ) Then
                                        'Remove shape
                                        ObjShape.Cells("LockDelete").Formula = 0
                                        ObjShape.Delete()
                                    Else
                                        'Remove shape
                                        ObjShape.Cells("LockDelete").Formula = 0
                                        ObjShape.Delete()
                                    End If
                                Else
                                    ObjShape.Cells("LockDelete").Formula = 0
                                    ObjShape.Delete()
                                End If
                                visioApplication.EndUndoScope(undoScopeID, True)
                            End If
                        ElseIf TimeoutDropped And FormulaToString(ObjShape.Cells("User.TimeTaken").Formula) <> "" Then
                            ' A timeout mark CreateTimeoutA/B dropped on a team or the official page stays as it is.
                        ElseIf ObjShape.ContainingPage.Name = "Team A" Then
                            isCanceled = True
                            timeOutJ.ShowDialog()
                            timeOutJ.Dispose()
                            If isCanceled = False Then
                                ' Remove the old add a time out to the team 
                                ObjShape.Cells("LockDelete").Formula = 0
                                ObjShape.Delete()
                                ActionWindowJ.CreateTimeOutA(TimeoutTime.Min, TimeoutTime.Sec)
                            End If
                        ElseIf ObjShape.ContainingPage.Name = "Team B" Then
                            isCanceled = True
                            timeOutJ.ShowDialog()
                            timeOutJ.Dispose()
                            If isCanceled = False Then
                                ' Remove the old add a time out to the team 
                                ObjShape.Cells("LockDelete").Formula = 0
                                ObjShape.Delete()
                                ActionWindowJ.CreateTimeOutB(TimeoutTime.Min, TimeoutTime.Sec)
                            End If
                        Else
                            ObjShape.Cells("LockDelete").Formula = 0
                            ObjShape.Delete()
                        End If


                    End If
                Case "JPoints"
                    Dim points As New frmPointsJ()
                    ' Acts only while PointsDropped is True; Cmd is not checked in this branch.
                    If PointsDropped = True Then
                        isCanceled = True
                        points.ShowDialog()
                        points.Dispose()
                        If isCanceled = False Then
                            ' Adds one to the stored total, e.g. a ResultIU of 3 becomes the
                            ' formula 4; cancelling deletes the dropped shape instead.
                            ObjShape.Cells("User.Points").Formula = ObjShape.Cells("User.Points").ResultIU + 1
                        Else
                            ObjShape.Cells("LockDelete").Formula = 0
                            ObjShape.Delete()
                        End If
                    End If

            End Select
        End If
        ' The forms created at the start are disposed here on every normal exit, including when
        ' the solution check fails.
        frmScoreSheetData.Dispose()
        frmScoreSheetDataJ.Dispose()
        frmStartingLineupE.Dispose()
        frmStartingLineupJ.Dispose()
    End Sub
End Class
