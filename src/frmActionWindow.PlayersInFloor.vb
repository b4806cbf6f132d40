' Docks this form into a Visio anchor bar and drives the player, team and official dialogs from
' its menus. Most flows set Common.isCanceled to True, show a modal dialog, and act only if the
' dialog cleared the flag, reading the chosen record from Common.PlayerInfo or Common.TeamInfo.
' Players on the floor move two ways: MarkPlayersInFloorA/B copy a list view into the "Score
' Sheet" shape's User.Player1 to User.Player5 cells and draw matching marker shapes, while
' LoadPlayersInShapeA/B read those cells back into the database and list view. Side A uses page 1
' and LViewPlayersA, and side B uses page 2 and LViewPlayersB. The Visio calls here use the
' visioApplication field that ShowAnchorBar sets, so ShowAnchorBar must run first.
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices

Partial Public Class frmActionWindow
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stores visioApp in the shared visioApplication field, creates an anchor window titled with
    ''' the form's caption and puts this form in it. A COMException anywhere in the block is caught
    ''' with no message, and the function returns whatever theAnchorWindow holds at that point.
    ''' </summary>
    <CLSCompliant(False)> _
    Function ShowAnchorBar(ByVal visioApp As Visio.Application) As Visio.Window
        Try
            visioApplication = visioApp
            Dim winState As Object
            ' The window-state flags come from a fixed numeric value cast to VisWindowStates, and
            ' they are passed to AddAnchorWindow as Object.
            winState = CType(&H1C000060, Visio.VisWindowStates)
            theAnchorWindow = DockForm.AddAnchorWindow(visioApp, Me.Text, winState, Visio.VisWinTypes.visAnchorBarAddon)
            ' Add the form Icon into the anchor bar
            DockForm.AddFormToAnchorWindow(AnchorWindow, Me)
            ' Redraw the form
            Me.Refresh()
        Catch ex As COMException
        End Try
        Return theAnchorWindow
    End Function

#Region "Parameter sub / menu click events"

    ''' <summary>
    ''' Opens the player editor with LoadCnd 0, calling ClickNew before it is shown. The refresh
    ''' reminder appears after the editor closes, whether or not anything was saved.
    ''' </summary>
    Public Sub AddPlayer()
        Dim frmP As New frmPlayers
        frmP.LoadCnd = 0
        frmP.ClickNew()
        frmP.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' explicitly.
        frmP.Dispose()
        MsgBox("Please refresh the shape sheet for the changes to take effect!" & Chr(13) & "To do this, right click the score sheet shape then click refresh data...", MsgBoxStyle.Information, "Information")
    End Sub

    Public Sub EditPlayer()
        Dim frmS As New frmSearchPlayer
        Dim frmP As New frmPlayers

        ' The flag starts as True, so closing the search dialog without clearing it counts as a
        ' cancel and ends the sub before the editor is built up.
        Common.isCanceled = True
        frmS.ShowDialog()
        If Common.isCanceled = True Then Exit Sub

        frmP.LoadCnd = 1

        ' Common.GetTeam is updated to the selected player's team name before the editor opens.
        Common.GetTeam = Common.PlayerInfo.TeamName

        ' Copies the selection that the search dialog left in Common.PlayerInfo into the editor's
        ' fields and IDs.
        frmP.PlayerId = Common.PlayerInfo.PlayerID
        frmP.TeamId = Common.PlayerInfo.TeamID
        frmP.txtPlayer.Text = Common.PlayerInfo.PlayerName
        frmP.cboTeams.Text = Common.PlayerInfo.TeamName
        frmP.txtJersey.Text = Common.PlayerInfo.PlayerNo
        frmP.cboPosition.Text = Common.PlayerInfo.PositionName

        ' sw is set to 2 and the buttons are hidden before showing, which is the same pair
        ' EditTeam uses.
        frmP.sw = 2
        frmP.ShowButtons(False)
        frmP.txtPlayer.Focus()
        frmP.ShowDialog()
        frmP.Dispose()
        MsgBox("Please refresh the shape sheet for the changes to take effect!" & Chr(13) & "To do this, right click the score sheet shape then click refresh data...", MsgBoxStyle.Information, "Information")
    End Sub

    ''' <summary>
    ''' Reuses the player search dialog in delete mode by hiding cmdOk and showing cmdDelete. The
    ''' deletion itself happens here, after a second OK/Cancel confirmation.
    ''' </summary>
    Public Sub DeletePlayer()
        Dim frmS As New frmSearchPlayer
        Dim ResDel As Integer
        Dim PlyerID As Integer
        Common.isCanceled = True
        frmS.Text = "Select player to delete..."
        frmS.cmdOk.Visible = False
        frmS.cmdDelete.Visible = True
        frmS.ShowDialog()
        If Common.isCanceled = False Then
            ' The ID is captured before the confirmation box, so the deletion uses the player
            ' chosen in the search dialog.
            PlyerID = Common.PlayerInfo.PlayerID
            ResDel = MsgBox("Are you sure you want to delete this player?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "Confirm")
            ' MsgBox returns 1 (MsgBoxResult.Ok) only when OK is pressed. Cancel returns 2 and
            ' leaves the record untouched.
            If ResDel = 1 Then
                Call Database.DeletePlayer(PlyerID)
                MsgBox("Player has been successfully deleted in the record!", MsgBoxStyle.Information, "Information")
                MsgBox("Please refresh the shape sheet for the changes to take effect!" & Chr(13) & "To do this, right click the score sheet shape then click refresh data...", MsgBoxStyle.Information, "Information")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the team editor for a new team. If the dialog cleared Common.isCanceled and left a
    ''' non-blank Common.GetTeam, it offers to open the player editor with LoadCnd 1 to enter that
    ''' team's roster.
    ''' </summary>
    Public Sub AddTeam()
        Dim frmP As New frmPlayers
        Dim frmT As New frmTeams
        Dim ResAdd As Integer
        Common.isCanceled = True
        frmT.LoadCND = 0
        frmT.ClickNew()
        frmT.ShowDialog()
        If Common.isCanceled = False And Common.GetTeam <> "" Then

            'Prompt add players on the newly saved team
            ResAdd = MsgBox("Do you want to add roster on this newly added team?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "Confirm")
            If ResAdd = 1 Then
                frmP.LoadCnd = 1
                frmP.ClickNew()
                frmP.ShowDialog()
                frmP.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Edits a team in the same order as EditPlayer: search, stop on cancel, copy Common.TeamInfo
    ''' into frmTeams, then show it with sw 2 and the buttons hidden.
    ''' </summary>
    Public Sub EditTeam()
        Dim frmS As New frmSearchTeam
        Dim frmT As New frmTeams

        Common.isCanceled = True
        frmS.ShowDialog()
        If Common.isCanceled = True Then Exit Sub

        frmT.LoadCND = 0
        frmT.TeamID = Common.TeamInfo.TeamID
        frmT.txtTeam.Text = Common.TeamInfo.TeamName
        frmT.txtCoach.Text = Common.TeamInfo.CoachName
        frmT.txtACoach.Text = Common.TeamInfo.ACoachName
        frmT.sw = 2
        frmT.ShowButtons(False)
        frmT.txtTeam.Focus()
        frmT.ShowDialog()
    End Sub

    ''' <summary>
    ''' Mirrors DeletePlayer for teams, using the team search dialog in delete mode, but without the
    ''' shape-sheet refresh reminder.
    ''' </summary>
    Public Sub DeleteTeam()
        Dim frmS As New frmSearchTeam
        Dim ResDel As Integer
        Dim TmID As Integer
        Common.isCanceled = True
        frmS.Text = "Select team to delete..."
        frmS.cmdOk.Visible = False
        frmS.cmdDelete.Visible = True
        frmS.ShowDialog()
        If Common.isCanceled = False Then
            TmID = Common.TeamInfo.TeamID
            ResDel = MsgBox("Are you sure you want to delete this team?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "Confirm")
            If ResDel = 1 Then
                Call Database.DeleteTeam(TmID)
                MsgBox("Team has been successfully deleted in the record!", MsgBoxStyle.Information, "Information")
            End If
        End If
    End Sub

    ''' <summary>
    ''' For each row of LViewPlayersA, compares the row's jersey number with Prop.Number of the
    ''' fifteen number shapes Sheet.182 to Sheet.196 on page 1, stepping a marker shape ID by 2 in
    ''' step with them. On the first match, the marker's Geometry1.NoLine is set to 0 so its outline
    ''' is drawn. Starting = 1 begins the markers at Sheet.272, and any other value begins them at
    ''' Sheet.273.
    ''' </summary>
    Public Sub MarkPlayersInFloorA(ByVal Starting As Integer)

        Dim MarkerID As Integer
        Dim indexStart As Integer
        Dim PlayerID As Integer
        Dim FNotFound As Boolean

        Dim PNoInShtEx As Integer
        Dim PlayerNo As Integer

        Dim vshape_scrBk As Visio.Shape = visioApplication.ActiveDocument.Pages(1).Shapes.Item("Score Sheet")

        Dim vShapePyr As Visio.Shape = Nothing
        Dim vShapeNo As Visio.Shape = Nothing
        FNotFound = False
        indexStart = 182
        ' Any error, such as a missing Sheet shape, a missing cell or a non-numeric list text,
        ' jumps to Er, shows the message and ends the sub. Cells already written stay as they are.
        On Error GoTo Er
        For i As Integer = 0 To LViewPlayersA.Items.Count - 1
            ' The row text and SubItems(3) are converted implicitly to Integer.
            PlayerNo = LViewPlayersA.Items(i).Text
            PlayerID = LViewPlayersA.Items(i).SubItems(3).Text
            If Starting = 1 Then
                MarkerID = 272
            Else
                MarkerID = 273
            End If
            ' Example: with Starting 0 and a jersey that matches Sheet.185 (x = 3), MarkerID has
            ' gone 273, 275, 277 and then 279, so Sheet.279 is drawn. A number with no match
            ' changes none of the fifteen markers.
            For x = 0 To 14
                vShapePyr = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & MarkerID)
                vShapeNo = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & indexStart + x)
                PNoInShtEx = vShapeNo.Cells("Prop.Number").ResultIU
                If PNoInShtEx = PlayerNo Then
                    vShapePyr.Cells("Geometry1.NoLine").Formula = 0
                    Exit For
                End If
                MarkerID = MarkerID + 2
            Next

            ' Only the first five rows are written to User.Player1 to User.Player5. Later rows
            ' still get their marker drawn but are not stored in the shape.
            Select Case i
                Case 0
                    vshape_scrBk.Cells("User.Player1").Formula = PlayerID
                Case 1
                    vshape_scrBk.Cells("User.Player2").Formula = PlayerID
                Case 2
                    vshape_scrBk.Cells("User.Player3").Formula = PlayerID
                Case 3
                    vshape_scrBk.Cells("User.Player4").Formula = PlayerID
                Case 4
                    vshape_scrBk.Cells("User.Player5").Formula = PlayerID
            End Select

        Next

        ' Exit Sub keeps a normal finish from falling into the handler.
        Exit Sub

Er:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Same procedure as MarkPlayersInFloorA, using LViewPlayersB and the same shape IDs looked up
    ''' on page 2.
    ''' </summary>
    Public Sub MarkPlayersInFloorB(ByVal Starting As Integer)

        Dim MarkerID As Integer
        Dim indexStart As Integer
        Dim PlayerID As Integer
        Dim FNotFound As Boolean

        Dim PNoInShtEx As Integer
        Dim PlayerNo As Integer

        Dim vshape_scrBk As Visio.Shape = visioApplication.ActiveDocument.Pages(2).Shapes.Item("Score Sheet")

        Dim vShapePyr As Visio.Shape = Nothing
        Dim vShapeNo As Visio.Shape = Nothing
        FNotFound = False
        indexStart = 182
        On Error GoTo Er
        For i As Integer = 0 To LViewPlayersB.Items.Count - 1
            PlayerNo = LViewPlayersB.Items(i).Text
            PlayerID = LViewPlayersB.Items(i).SubItems(3).Text
            If Starting = 1 Then
                MarkerID = 272
            Else
                MarkerID = 273
            End If
            For x = 0 To 14
                vShapePyr = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & MarkerID)
                vShapeNo = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & indexStart + x)
                PNoInShtEx = vShapeNo.Cells("Prop.Number").ResultIU
                If PNoInShtEx = PlayerNo Then
                    vShapePyr.Cells("Geometry1.NoLine").Formula = 0
                    Exit For
                End If
                MarkerID = MarkerID + 2
            Next

            Select Case i
                Case 0
                    vshape_scrBk.Cells("User.Player1").Formula = PlayerID
                Case 1
                    vshape_scrBk.Cells("User.Player2").Formula = PlayerID
                Case 2
                    vshape_scrBk.Cells("User.Player3").Formula = PlayerID
                Case 3
                    vshape_scrBk.Cells("User.Player4").Formula = PlayerID
                Case 4
                    vshape_scrBk.Cells("User.Player5").Formula = PlayerID
            End Select

        Next

        Exit Sub

Er:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Reverse of MarkPlayersInFloorA: selects the first tab, calls DeletePlayersInFloor for team
    ''' A, saves the five IDs from the given shape's User.Player1 to User.Player5 cells, then
    ''' refills LViewPlayersA from the database. All five cells are read, so the shape must define
    ''' each one.
    ''' </summary>
    Public Sub LoadPlayersInShapeA(ByVal Shape As Visio.Shape)
        Dim p As Integer
        Me.TabControl1.SelectedIndex = 0
        ' The delete call runs before the five saves, so it acts on the team's earlier set and not
        ' on the IDs being written.
        Database.DeletePlayersInFloor(Me.TeamAID)
        p = Shape.Cells("User.Player1").ResultIU
        Database.SavePlayersInFloor(Me.TeamAID, p)
        p = Shape.Cells("User.Player2").ResultIU
        Database.SavePlayersInFloor(Me.TeamAID, p)
        p = Shape.Cells("User.Player3").ResultIU
        Database.SavePlayersInFloor(Me.TeamAID, p)
        p = Shape.Cells("User.Player4").ResultIU
        Database.SavePlayersInFloor(Me.TeamAID, p)
        p = Shape.Cells("User.Player5").ResultIU
        Database.SavePlayersInFloor(Me.TeamAID, p)

        Database.PlayersInFloor(Me.TeamAID, Me.LViewPlayersA)
    End Sub

    ''' <summary>
    ''' Team B counterpart of LoadPlayersInShapeA: it selects the second tab, uses TeamBID and
    ''' refills LViewPlayersB.
    ''' </summary>
    Public Sub LoadPlayersInShapeB(ByVal Shape As Visio.Shape)
        Dim p As Integer
        Me.TabControl1.SelectedIndex = 1
        Database.DeletePlayersInFloor(TeamBID)
        p = Shape.Cells("User.Player1").ResultIU
        Database.SavePlayersInFloor(Me.TeamBID, p)
        p = Shape.Cells("User.Player2").ResultIU
        Database.SavePlayersInFloor(Me.TeamBID, p)
        p = Shape.Cells("User.Player3").ResultIU
        Database.SavePlayersInFloor(Me.TeamBID, p)
        p = Shape.Cells("User.Player4").ResultIU
        Database.SavePlayersInFloor(Me.TeamBID, p)
        p = Shape.Cells("User.Player5").ResultIU
        Database.SavePlayersInFloor(Me.TeamBID, p)

        Database.PlayersInFloor(Me.TeamBID, Me.LViewPlayersB)
    End Sub
    ''' <summary>
    ''' Each Load sub from here sets sw to 0 on its dialog and shows it modally.
    ''' </summary>
    Public Sub LoadTimer()
        Dim frmT As New frmTimer
        frmT.sw = 0
        frmT.ShowDialog()
    End Sub

    Public Sub LoadScorer()
        Dim frmS As New frmScorer
        frmS.sw = 0
        frmS.ShowDialog()
    End Sub

    Public Sub LoadShotClock()
        Dim frmSC As New frmShotClock()
        frmSC.sw = 0
        frmSC.ShowDialog()
    End Sub

    Public Sub LoadReferee()
        Dim frmRef As New frmReferee
        frmRef.sw = 0
        frmRef.ShowDialog()
    End Sub

    Public Sub LoadUmpire1()
        Dim frmU As New frmFirstUmpire
        frmU.sw = 0
        frmU.ShowDialog()
    End Sub
    Public Sub LoadUmpire2()
        Dim frmU As New frmSecondUmpire
        frmU.sw = 0
        frmU.ShowDialog()
    End Sub

    Public Sub LoadSites()
        Dim frmS As New frmSite
        frmS.sw = 0
        frmS.ShowDialog()
    End Sub

    Public Sub LoadStartingLineup()

    End Sub

    Public Sub LoadPlayersInFloor()
    End Sub

    ''' <summary>
    ''' These menu handlers only forward to the public subs above, so the same flows can also be
    ''' started without the menu.
    ''' </summary>
    Private Sub AddPlayerToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddPlayerToolStripMenuItem5.Click
        AddPlayer()
    End Sub

    Private Sub EditPlayerToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditPlayerToolStripMenuItem4.Click
        EditPlayer()
    End Sub

    Private Sub DeletePlayerToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeletePlayerToolStripMenuItem5.Click
        DeletePlayer()
    End Sub

    Private Sub AddTeamToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddTeamToolStripMenuItem1.Click
        AddTeam()
    End Sub

    Private Sub EditTeamToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditTeamToolStripMenuItem.Click
        EditTeam()
    End Sub

    Private Sub DeleteTeamToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteTeamToolStripMenuItem1.Click
        DeleteTeam()
    End Sub

    Private Sub TimerOfficialToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerOfficialToolStripMenuItem.Click
        LoadTimer()
    End Sub

    Private Sub ScorerOfficialToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScorerOfficialToolStripMenuItem.Click
        LoadScorer()
    End Sub

    Private Sub ShotClockOfficialToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShotClockOfficialToolStripMenuItem1.Click
        LoadShotClock()
    End Sub

    Private Sub GameSiteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GameSiteToolStripMenuItem.Click
        LoadSites()
    End Sub

    ''' <summary>
    ''' Does nothing once Common.GameEnded is set. Otherwise it opens the lineup dialog in
    ''' substitution mode (2) for the team on the selected tab, and wraps the Visio changes in one
    ''' undo scope named Substitution, so a single Undo in Visio reverts them together.
    ''' </summary>
    Private Sub btnSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSub.Click
        Dim undo As Integer
        If Common.GameEnded = True Then
            Exit Sub
        End If

        undo = visioApplication.BeginUndoScope("Substitution")

        If TabSelected() = 0 Then
            LoadPlayersInFloorA(2)
            Me.LViewPlayersA.Focus()
        Else
            LoadPlayersInFloorB(2)
            Me.LViewPlayersB.Focus()
        End If

        ' Passing True commits the scope. The ID must be the one returned by BeginUndoScope above.
        visioApplication.EndUndoScope(undo, True)
    End Sub

    ''' <summary>
    ''' Shows frmStartingLineupE for team A in the given mode, with cmdAddPlayers disabled once
    ''' Common.IsGameStartedx is set. If the dialog cleared Common.isCanceled, it refills
    ''' LViewPlayersA from the database and then draws the markers from that refreshed list.
    ''' </summary>
    Public Sub LoadPlayersInFloorA(ByVal cndx As Integer)
        Dim frmPlyI As New frmStartingLineupE
        Common.isCanceled = True
        If Common.IsGameStartedx = True Then
            frmPlyI.cmdAddPlayers.Enabled = False
        End If
        frmPlyI.LoadCND = cndx 'Substitution(2)/Bringing Player in Floor(0)
        frmPlyI.TeamID = Me.TeamAID
        frmPlyI.TeamName = Me.TeamA
        frmPlyI.ShowDialog()

        If Common.isCanceled = False Then
            Database.PlayersInFloor(Me.TeamAID, Me.LViewPlayersA)
            ' Substitution (2) marks with Starting 0, and any other mode marks with 2. The callers
            ' in this file pass neither as 1, so both start at marker Sheet.273.
            If cndx = 2 Then
                MarkPlayersInFloorA(0)
            Else
                MarkPlayersInFloorA(2)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Team B counterpart of LoadPlayersInFloorA, using TeamBID, TeamB, LViewPlayersB and
    ''' MarkPlayersInFloorB.
    ''' </summary>
    Public Sub LoadPlayersInFloorB(ByVal cndx As Integer)
        Dim frmPlyI As New frmStartingLineupE
        Common.isCanceled = True
        If Common.IsGameStartedx = True Then
            frmPlyI.cmdAddPlayers.Enabled = False
        End If
        frmPlyI.LoadCND = cndx 'Substitution(2)/Bringing Player in Floor(0)
        frmPlyI.TeamID = Me.TeamBID
        frmPlyI.TeamName = Me.TeamB
        frmPlyI.ShowDialog()

        If Common.isCanceled = False Then
            Database.PlayersInFloor(Me.TeamBID, Me.LViewPlayersB)
            If cndx = 2 Then
                MarkPlayersInFloorB(0)
            Else
                MarkPlayersInFloorB(2)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gets the period number from whichever of pictFirst, pictSecond or pictOT has a Fixed3D
    ''' border, checked in that order, plus the quarter option inside it, and stores the same number
    ''' in Common.PPeriod. Example: if pictSecond is Fixed3D and opt3rdQtr is unchecked, the result
    ''' is 4. If none of the three is Fixed3D, the function returns 0 and Common.PPeriod is left
    ''' unchanged.
    ''' </summary>
    Public Function PPlayingPeriod() As Integer
        If pictFirst.BorderStyle = BorderStyle.Fixed3D Then
            If opt1stQTR.Checked = True Then
                PPlayingPeriod = 1
                Common.PPeriod = 1
            Else
                PPlayingPeriod = 2
                Common.PPeriod = 2
            End If

        ElseIf pictSecond.BorderStyle = BorderStyle.Fixed3D Then
            If opt3rdQtr.Checked = True Then
                PPlayingPeriod = 3
                Common.PPeriod = 3
            Else
                PPlayingPeriod = 4
                Common.PPeriod = 4
            End If

        ElseIf pictOT.BorderStyle = BorderStyle.Fixed3D Then
            PPlayingPeriod = 5
            Common.PPeriod = 5
        End If

    End Function

#End Region

End Class
