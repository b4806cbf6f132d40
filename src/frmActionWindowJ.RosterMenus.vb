' Creates locked circle and line marker shapes on the first page of the active Visio document,
' places circles against the rows of the "Score Sheet" shape, and runs the roster menu commands
' for players and teams. The roster commands share state through Common: each sets
' Common.isCanceled to True, shows a search or edit dialog, and acts only when the flag has become
' False, reading the choice from Common.PlayerInfo or Common.TeamInfo. The 3-points button adds 3
' to the selected tab's team score. It then passes a new line from CreateLine to that team's point
' routines, all inside one Visio undo scope.
Imports ADODB
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Visio
Imports System
Imports System.ComponentModel
Imports System.Threading
Imports System.Drawing.Bitmap
Imports System.Drawing.Design
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Object


Partial Public Class frmActionWindowJ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws a circle on page 1 and locks size, position, rotation, deletion, selection and text
    ''' editing, so the marker cannot be changed by hand on the sheet.
    ''' </summary>
    Function CreateCircle(ByVal FillPattern As Integer, ByVal xrad As String, ByVal yrad As String, ByVal LineColor As String) As Visio.Shape
        Dim VisS As Visio.Shape
        VisS = Common.drawCircleShape(visioApplication.ActiveDocument.Pages.Item(1))
        VisS.Cells("FillPattern").Formula = FillPattern
        ' Both Width and Height are taken from xrad, so the shape comes out as a circle rather
        ' than an ellipse.
        VisS.Cells("Width").Formula = Database.StringToFormula(xrad)
        VisS.Cells("Height").Formula = Database.StringToFormula(xrad)
        VisS.Cells("LineColor").Formula = Database.StringToFormula(LineColor)
        'lock things
        VisS.Cells("LockWidth").Formula = 1
        VisS.Cells("LockHeight").Formula = 1
        VisS.Cells("LockMoveX").Formula = 1
        VisS.Cells("LockMoveY").Formula = 1
        VisS.Cells("LockRotate").Formula = 1
        VisS.Cells("LockDelete").Formula = 1
        VisS.Cells("LockSelect").Formula = 1
        VisS.Cells("LockTextEdit").Formula = 1
        CreateCircle = VisS

    End Function

    ''' <summary>
    ''' Draws a line on page 1 with the same locks as CreateCircle, plus LockBegin and LockEnd so
    ''' its endpoints cannot be dragged.
    ''' </summary>
    Function CreateLine() As Visio.Shape
        Dim VisS As Visio.Shape
        VisS = Nothing
        VisS = Common.drawLineShape(visioApplication.ActiveDocument.Pages.Item(1))
        VisS.Cells("LockWidth").Formula = 1
        VisS.Cells("LockHeight").Formula = 1
        VisS.Cells("LockMoveX").Formula = 1
        VisS.Cells("LockMoveY").Formula = 1
        VisS.Cells("LockBegin").Formula = 1
        VisS.Cells("LockEnd").Formula = 1
        VisS.Cells("LockRotate").Formula = 1
        VisS.Cells("LockDelete").Formula = 1
        VisS.Cells("LockSelect").Formula = 1
        VisS.Cells("LockTextEdit").Formula = 1
        CreateLine = VisS
    End Function

    ''' <summary>
    ''' Puts the circle's centre just right of three columns of the Score Sheet, in team A's row
    ''' number Index. Example: sheet PinX 4, Width 8 gives left edge 0; PinY 5.5, Height 11 gives
    ''' top 11. Column widths 0.3+0.3+1.2 give Rightx 1.8. A 0.2 circle then gets NewX
    ''' 0+1.8+0.1+0.028 = 1.928. Heights 0.5+0.3 plus row 0.2×3 give Topy 1.4, so NewY =
    ''' 11-1.4-0.1-0.01 = 9.49.
    ''' </summary>
    Sub PositionStartingShapeCircleA(CircleShape As Visio.Shape, Index As Integer)
        Dim NewX As Double
        Dim NewY As Double
        Dim VisS, m1Left, m1Right, m2, sn As Visio.Shape
        VisS = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        ' Sub-shapes are found by name as an offset added to the Score Sheet's main shape ID; +
        ' binds tighter than &, so an ID of 5 gives "Sheet.707".
        m1Left = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 702 + Common.GetMainShapeID(VisS))
        m1Right = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 724 + Common.GetMainShapeID(VisS))
        m2 = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 760 + Common.GetMainShapeID(VisS))
        sn = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 28 + Common.GetMainShapeID(VisS))


        Dim ac As Visio.Shape
        Dim lx, ly As Double
        ac = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1141 + Common.GetMainShapeID(VisS))
        ' Left and top edges of the sheet are worked out from its pin, on the basis that the pin
        ' is at the shape's centre; ResultIU values are in Visio internal units.
        lx = VisS.Cells("PinX").ResultIU - (VisS.Cells("Width").ResultIU / 2)
        ly = VisS.Cells("PinY").ResultIU + (VisS.Cells("Height").ResultIU / 2)

        Dim Rightx, Topy As Double
        Rightx = m1Left.Cells("Width").ResultIU + m1Right.Cells("Width").ResultIU + m2.Cells("Width").ResultIU
        Topy = sn.Cells("Height").ResultIU + ac.Cells("Height").ResultIU + (m1Left.Cells("Height").ResultIU * Index)

        NewX = lx + Rightx + (CircleShape.Cells("Width").ResultIU / 2) + 0.028
        NewY = ly - Topy - (CircleShape.Cells("Height").ResultIU / 2) - 0.01

        ' The Double is written as the cell formula, so the position is fixed and not linked to
        ' the sheet's cells.
        CircleShape.Cells("Pinx").Formula = NewX
        CircleShape.Cells("Piny").Formula = NewY
    End Sub
    ''' <summary>
    ''' Same column placement as PositionStartingShapeCircleA, but for team B's rows, which sit
    ''' below team A's block.
    ''' </summary>
    Sub PositionStartingShapeCircleB(CircleShape As Visio.Shape, Index As Integer)
        Dim NewX As Double
        Dim NewY As Double
        Dim VisS, m1Left, m1Right, m2, sn As Visio.Shape
        VisS = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        m1Left = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 702 + Common.GetMainShapeID(VisS))
        m1Right = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 724 + Common.GetMainShapeID(VisS))
        m2 = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 760 + Common.GetMainShapeID(VisS))
        sn = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 28 + Common.GetMainShapeID(VisS))
        Dim ac1, mscell, ac, mscell2 As Visio.Shape
        Dim lx, ly As Double
        ac = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1141 + Common.GetMainShapeID(VisS))
        ac1 = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 37 + Common.GetMainShapeID(VisS))
        mscell = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 878 + Common.GetMainShapeID(VisS))
        mscell2 = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 881 + Common.GetMainShapeID(VisS))
        lx = VisS.Cells("PinX").ResultIU - (VisS.Cells("Width").ResultIU / 2)
        ly = VisS.Cells("PinY").ResultIU + (VisS.Cells("Height").ResultIU / 2)

        Dim Rightx, Topy As Double
        Rightx = m1Left.Cells("Width").ResultIU + m1Right.Cells("Width").ResultIU + m2.Cells("Width").ResultIU
        ' Skips 20 row heights for team A's block plus the three separator shapes before counting
        ' Index rows. Unlike team A, no extra 0.01 offset is subtracted further down.
        Topy = sn.Cells("Height").ResultIU + ac.Cells("Height").ResultIU + (m1Left.Cells("Height").ResultIU * 20) + ac1.Cells("Height").ResultIU + mscell.Cells("Height").ResultIU + mscell2.Cells("Height").ResultIU + (m1Left.Cells("Height").ResultIU * Index)

        NewX = lx + Rightx + (CircleShape.Cells("Width").ResultIU / 2) + 0.028
        NewY = ly - Topy - (CircleShape.Cells("Height").ResultIU / 2)
        CircleShape.Cells("Pinx").Formula = NewX
        CircleShape.Cells("Piny").Formula = NewY
    End Sub

    Private Sub EditPlayerToolStripMenuItem4_Click(sender As System.Object, e As System.EventArgs) Handles EditPlayerToolStripMenuItem4.Click
        EditPlayer()
    End Sub

    ''' <summary>
    ''' Opens the player search; on a pick, copies the chosen player into a new frmPlayersJ and
    ''' shows it modally. The sheet does not redraw afterwards, so the user is told to refresh its
    ''' data by hand.
    ''' </summary>
    Sub EditPlayer()
        Dim searchplayer As New frmSearchPlayerJ
        Dim PlayerForm As New frmPlayersJ
        ' Set before the dialog so that closing the search without a pick leaves the flag True and
        ' skips the edit.
        Common.isCanceled = True
        searchplayer.ShowDialog()
        If (Common.isCanceled = False) Then

            PlayerForm.LoadCnd = 1
            ' Common.GetTeam is shared state, so this also changes the team value other code reads
            ' later.
            Common.GetTeam = Common.PlayerInfo.TeamName

            PlayerForm.PlayerId = Common.PlayerInfo.PlayerID
            PlayerForm.TeamId = Common.PlayerInfo.TeamID

            'display the player details that were found above
            PlayerForm.txtPlayer.Text = Common.PlayerInfo.PlayerName
            PlayerForm.cboTeams.Text = Common.PlayerInfo.TeamName
            PlayerForm.txtJersey.Text = Common.PlayerInfo.PlayerNo
            PlayerForm.cboPosition.Text = Common.PlayerInfo.PositionName
            PlayerForm.sw = 2
            PlayerForm.ShowButtons(False)
            PlayerForm.txtPlayer.Focus()
            PlayerForm.ShowDialog()

            MsgBox("Please refresh the shape sheet for the changes to take effect!" & vbCr & "To do this, right click the score sheet shape then click refresh data...", MsgBoxStyle.Information, "情報")
        End If
    End Sub

    ''' <summary>
    ''' Reuses the search dialog in delete mode by hiding OK and showing Delete; after a pick, asks
    ''' for confirmation before calling Database.DeletePlayer.
    ''' </summary>
    Sub DeletePlayer()

        Dim searchplayer As New frmSearchPlayerJ
        Dim yesorno As Integer
        Dim playerId As Integer
        ' Any runtime error in the dialog or the delete jumps to Err_Handler, which shows the
        ' error text instead of ending the program.
        On Error GoTo Err_Handler
        Common.isCanceled = True

        searchplayer.Text = "入力情報が必要です！"
        searchplayer.cmdOk.Visible = False
        searchplayer.cmdDelete.Visible = True
        searchplayer.ShowDialog()
        If Common.isCanceled = False Then
            playerId = Common.PlayerInfo.PlayerID
            MsgBox(Common.PlayerInfo.PlayerID)
            yesorno = MsgBox("このレコードを消去しますか？", vbOKCancel + vbQuestion, "確認")
            If yesorno = vbOK Then
                Database.DeletePlayer(playerId)
                MsgBox("消去しました！", vbInformation, "情報")
            End If
        End If
        Exit Sub
Err_Handler:
        MsgBox(Err.Description)
    End Sub

    Private Sub DeletePlayerToolStripMenuItem5_Click(sender As System.Object, e As System.EventArgs) Handles DeletePlayerToolStripMenuItem5.Click
        DeletePlayer()
    End Sub

    Private Sub EditTeamToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles EditTeamToolStripMenuItem.Click
        EditTeam()
    End Sub

    ''' <summary>
    ''' Same search-then-edit flow as EditPlayer, using Common.TeamInfo to fill frmTeamJ.
    ''' </summary>
    Sub EditTeam()
        Dim searchteam As New frmSearchTeamJ
        Dim frmteam As New frmTeamJ
        Common.isCanceled = True
        searchteam.ShowDialog()
        If Common.isCanceled = False Then
            frmteam.LoadCND = 0
            frmteam.TeamID = Common.TeamInfo.TeamID
            frmteam.txtTeam.Text = Common.TeamInfo.TeamName
            frmteam.txtCoach.Text = Common.TeamInfo.CoachName
            frmteam.txtACoach.Text = Common.TeamInfo.ACoachName
            frmteam.sw = 2
            frmteam.ShowButtons(False)

            frmteam.txtTeam.Focus()
            frmteam.ShowDialog()
        End If
    End Sub

    Private Sub DeleteTeamToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles DeleteTeamToolStripMenuItem1.Click
        DeleteTeam()
    End Sub

    ''' <summary>
    ''' Delete flow for teams, the same as DeletePlayer but with no error handler, so a failure in
    ''' Database.DeleteTeam reaches the caller.
    ''' </summary>
    Sub DeleteTeam()
        Dim searchteam As New frmSearchTeamJ
        Dim yesorno As Integer
        Dim teamId As Integer
        Common.isCanceled = True

        searchteam.cmdOk.Visible = False
        searchteam.cmdDelete.Visible = True
        searchteam.ShowDialog()

        If Common.isCanceled = False Then
            teamId = Common.TeamInfo.TeamID
            yesorno = MsgBox("このレコードを消去しますか？", vbOKCancel + vbQuestion, "確認")
            If yesorno = vbOK Then
                Database.DeleteTeam(teamId)
                MsgBox("消去しました！", vbInformation, "情報")
            End If
        End If
    End Sub

    Private Sub AddTeamToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles AddTeamToolStripMenuItem1.Click
        AddTeam()
    End Sub

    ''' <summary>
    ''' Opens a blank team form. Roster entry is offered only if that dialog was not canceled and
    ''' Common.GetTeam holds a team name afterwards.
    ''' </summary>
    Sub AddTeam()
        Dim response As Integer
        Dim PlayerForm As New frmPlayersJ
        Dim frmteam As New frmTeamJ
        Common.isCanceled = True
        frmteam.LoadCND = 0
        frmteam.ClickNew()
        frmteam.ShowDialog()

        If Common.isCanceled = False And Common.GetTeam <> "" Then
            response = MsgBox("Do you want to add roster on this newly added team?", vbOKCancel + vbQuestion, "確認")
            If response = vbOK Then
                PlayerForm.LoadCnd = 1
                PlayerForm.ClickNew()
                PlayerForm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ends at once if the game is over or the points dialog is canceled. Otherwise it adds 3
    ''' points for the player selected on the active tab, wrapped in one undo scope so the change
    ''' can be undone as a single action.
    ''' </summary>
    Private Sub btn3Points_Click(sender As System.Object, e As System.EventArgs) Handles btn3Points.Click
        Dim ButtonOn As Boolean
        Dim UndoItem, tabsel, pnum As Integer
        Dim x As Integer
        Dim myCircle As Visio.Shape
        Dim PointsForm As New frmPointsTime
        Dim newpoints As Integer = 0
        ButtonOn = False
        myCircle = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        On Error GoTo Err_Handler
        If Common.GameEnded = False Then
            Common.isCanceled = True
            PointsForm.ShowDialog()
            PointsForm.Dispose()
            If Common.isCanceled = True Then
                Exit Sub
            End If
        Else
            Exit Sub
        End If
        ' Everything drawn or changed between here and EndUndoScope becomes one undo step named
        ' "3Points". A tab value other than 0 or 1 closes the scope with no changes.
        UndoItem = visioApplication.BeginUndoScope("3Points")
        tabsel = TabSelected()
        Select Case tabsel
            Case 0
                ' New team total is the stored score plus 3, so a TeamAScore of 45 is passed on as
                ' 48.
                newpoints = CInt(myCircle.Cells("User.TeamAScore").ResultIU()) + 3
                ' If no row is selected, the loop reaches Items(Count), which raises an error and
                ' jumps to Err_Handler. A non-numeric row text also raises an error when it is
                ' converted to the Integer pnum.
                For x = 0 To LViewPlayersA.Items.Count
                    If LViewPlayersA.Items(x).Selected = True Then
                        pnum = LViewPlayersA.Items(x).Text
                        ButtonOn = True
                        Exit For
                    End If
                Next
                ' CreateLine is evaluated here, so a fresh locked line is drawn before PutPointsA
                ' gets it.
                PutPointsA(pnum, 3, CreateLine, newpoints)
                PutPlayerPointsA(pnum, 3, 2)
                LViewPlayersA.Focus()
            Case 1
                newpoints = CInt(myCircle.Cells("User.TeamBScore").ResultIU()) + 3
                For x = 0 To LViewPlayersB.Items.Count
                    If LViewPlayersB.Items(x).Selected = True Then
                        pnum = LViewPlayersB.Items(x).Text
                        ButtonOn = True
                        Exit For
                    End If
                Next
                PutPointsB(pnum, 3, CreateLine, newpoints)
                PutPlayerPointsB(pnum, 3, 2)
                LViewPlayersB.Focus()
        End Select
        visioApplication.EndUndoScope(UndoItem, True)

        Exit Sub
Err_Handler:
        ' UndoItem is 0 only if the error came before the scope opened; otherwise ending with
        ' False throws away the shapes and cell changes made so far.
        If UndoItem <> 0 Then
            visioApplication.EndUndoScope(UndoItem, False)
        End If
        MsgBox("最初にリスト内の選手を選択して、このボタンをクリックしてください！", MsgBoxStyle.Critical, "間違い")
    End Sub

End Class
