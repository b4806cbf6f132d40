' Records technical fouls for either team on a Visio score sheet and opens dialogs for officials,
' site and conference details from the menu. The Technical button shows a foul dialog, writes the
' foul for the team on the selected tab, and, if free throws were awarded, asks for a shooter from
' the other team and passes the count on. PutTechnicalA and PutTechnicalB work the same way: a
' counter cell on one page-1 shape picks the next of three slots, and once that counter reaches
' three, later fouls go to a second shape with three more slots, so each team can have at most
' six. The button handler wraps its work in one Visio undo scope named Technical.
Imports Visio = Microsoft.Office.Interop.Visio

Partial Public Class frmActionWindowJ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws two parallel horizontal lines in Color, spaced 0.05 apart and starting 0.05 below
    ''' BeginY, each as wide as ShapeTimeOutTitle and ending at BeginX; for example, BeginX 5 and
    ''' width 1.2 give lines from 3.8 to 5.0 at BeginY - 0.05 and BeginY - 0.1.
    ''' </summary>
    Public Sub LineEmptyCell(ByVal BeginX As Double, ByVal BeginY As Double, ByVal ShapeTimeOutTitle As Visio.Shape, ByVal Color As String)
        Dim shp As Visio.Shape = Nothing
        Dim shp2 As Visio.Shape = Nothing

        shp = CreateLine()
        shp.Cells("BeginX").Formula = BeginX - ShapeTimeOutTitle.Cells("Width").ResultIU
        ' Subtracting and then adding the same width puts EndX back at BeginX, so the line runs
        ' one title-width leftward from BeginX.
        shp.Cells("EndX").Formula = BeginX - ShapeTimeOutTitle.Cells("Width").ResultIU + ShapeTimeOutTitle.Cells("Width").ResultIU
        shp.Cells("BeginY").Formula = BeginY - 0.05
        shp.Cells("EndY").Formula = BeginY - 0.05
        shp.Cells("LineColor").Formula = StringToFormula(Color)

        shp2 = CreateLine()
        shp2.Cells("BeginX").Formula = BeginX - ShapeTimeOutTitle.Cells("Width").ResultIU
        shp2.Cells("EndX").Formula = BeginX - ShapeTimeOutTitle.Cells("Width").ResultIU + ShapeTimeOutTitle.Cells("Width").ResultIU
        ' The second line repeats the first with the offset doubled, giving a double rule under
        ' the cell.
        shp2.Cells("BeginY").Formula = BeginY - 0.1
        shp2.Cells("EndY").Formula = BeginY - 0.1
        shp2.Cells("LineColor").Formula = StringToFormula(Color)
    End Sub

    ''' <summary>
    ''' Shows the technical foul dialog for the team on the selected tab, records the foul, and
    ''' optionally collects a free-throw shooter from the opposing team.
    ''' </summary>
    Private Sub btnTechnical_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTechnical.Click
        Dim SelPlayer As New frmSelectPlayerInLine
        Dim frmTechnical As New frmTechnicalsJ
        Dim FT As Integer = 0
        Dim undoScope As Integer

        ' Returns before any undo scope is opened, so after the game has ended the button does
        ' nothing.
        If GameEnded = True Then Exit Sub

        undoScope = visioApplication.BeginUndoScope("Technical")

        ' These form-level flags are set before any dialog opens, and only FoulDropped is cleared
        ' again at the end of this handler.
        ShapeLoading = False
        FoulDropped = True
        FoulLoading = False
        FoulButtonClicked = True

        ' Tab 0 records against team A with team B shooting; tab 1 is the reverse; any other value
        ' records nothing but still opens and closes the undo scope.
        Select Case TabSelected()
            Case 0
                ' Recording happens only if isCanceled is False once ShowDialog returns, so the
                ' field must be cleared while the dialog is showing for the foul to be kept.
                isCanceled = True
                frmTechnical.isInPenalty = isInPenalty()
                frmTechnical.lblName.Text = TeamA
                frmTechnical.ShowDialog()
                If isCanceled = False Then
                    ' TechnicalInfo and FoulString are read only after the dialog closes, so they
                    ' must hold the values chosen in it.
                    Call PutTechnicalA(TechnicalInfo.IsCoach, FoulString)
                    ' An empty FT means no free throws; otherwise it goes through CInt, so a
                    ' non-numeric string raises an error.
                    If TechnicalInfo.FT <> "" Then
                        SelPlayer.TeamID = TeamBID
                        SelPlayer.ShowDialog()
                        ' Values 1 to 3 are copied into FT, for example "2" gives 2; any other
                        ' number leaves FT at 0, which is still passed on.
                        If CInt(TechnicalInfo.FT) = 1 Then
                            FT = 1
                        ElseIf CInt(TechnicalInfo.FT) = 2 Then
                            FT = 2
                        ElseIf CInt(TechnicalInfo.FT) = 3 Then
                            FT = 3
                        End If
                        ' PlayerInfo is read after the player picker closes and is taken to
                        ' describe the player chosen there.
                        Call SearchPlayerFreeThrowB(PlayerInfo.PlayerNo, PlayerInfo.PlayerName, FT)
                    End If
                End If
            Case 1
                isCanceled = True
                frmTechnical.isInPenalty = isInPenalty()
                frmTechnical.lblName.Text = TeamB
                frmTechnical.ShowDialog()
                If isCanceled = False Then
                    Call PutTechnicalB(TechnicalInfo.IsCoach, FoulString)
                    If TechnicalInfo.FT <> "" Then
                        ' For a team B foul the shooter is picked from team A, mirroring the tab 0
                        ' branch.
                        SelPlayer.TeamID = TeamAID
                        SelPlayer.ShowDialog()
                        If CInt(TechnicalInfo.FT) = 1 Then
                            FT = 1
                        ElseIf CInt(TechnicalInfo.FT) = 2 Then
                            FT = 2
                        ElseIf CInt(TechnicalInfo.FT) = 3 Then
                            FT = 3
                        End If
                        Call SearchPlayerFreeThrowA(PlayerInfo.PlayerNo, PlayerInfo.PlayerName, FT)

                    End If
                End If
        End Select

        ' Ending the scope with True commits every change made since BeginUndoScope as one undo
        ' step.
        visioApplication.EndUndoScope(undoScope, True)

        FoulDropped = False

    End Sub

    ''' <summary>
    ''' Picks the slot from the User.Technicals counter on Sheet.720; for example, a counter of 1
    ''' writes TechnicalLabel into Technical2 on Sheet.720 and Sheet.413 of page 2, labels
    ''' Sheet.869, and sets both counters to 2. If Sheet.720 already holds 3, the same steps run
    ''' against Sheet.721, Sheet.414 and Sheet.871 to 873. If both hold 3, nothing changes.
    ''' </summary>
    Public Sub PutTechnicalA(ByVal IsCoach As Boolean, ByVal TechnicalLabel As String)
        Dim shpScoreBook As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")

        Dim shpTechnicals As Visio.Shape
        Dim shpTechnicalGeneral As Visio.Shape
        Dim shpTechnicalTeam As Visio.Shape = Nothing

        Dim shpPage As Visio.Shape = Nothing
        Dim pagePar As Integer = 0
        Dim technicals As Integer = 0
        Dim s As Integer = 0

        ' Shapes.Item raises an error for a missing name, so every shape looked up here must exist
        ' even when the reference is later replaced or not used.
        shpTechnicals = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 720)
        shpTechnicalGeneral = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 721)
        shpPage = Nothing
        shpTechnicalTeam = Nothing

        shpPage = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Team Sheet")

        ' Only the page-1 counter is read to choose the slot; the page-2 shape receives the same
        ' value but is never consulted.
        technicals = shpTechnicals.Cells("User.Technicals").ResultIU

        If technicals < 3 Then

            shpTechnicalTeam = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 413)

            ' The three label cells for this group are consecutive shapes 868 to 870, chosen by
            ' the zero-based count before it is incremented.
            shpPage = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & (868 + technicals))

            s = technicals + 1

            shpTechnicals.Cells("User.Technicals").Formula = s

            shpTechnicalTeam.Cells("User.Technicals").Formula = s

            ' The case is chosen by the count before incrementing, so a count of 0 fills
            ' Technical1, and the written counter and slot number always match.
            Select Case technicals
                Case 0
                    shpTechnicals.Cells("User.Technical1").Formula = StringToFormula(TechnicalLabel)
                    shpTechnicalTeam.Cells("User.Technical1").Formula = StringToFormula(TechnicalLabel)
                Case 1
                    shpTechnicals.Cells("User.Technical2").Formula = StringToFormula(TechnicalLabel)
                    shpTechnicalTeam.Cells("User.Technical2").Formula = StringToFormula(TechnicalLabel)
                Case 2
                    shpTechnicals.Cells("User.Technical3").Formula = StringToFormula(TechnicalLabel)
                    shpTechnicalTeam.Cells("User.Technical3").Formula = StringToFormula(TechnicalLabel)
            End Select

            shpPage.Cells("User.CellLabel").Formula = StringToFormula(TechnicalLabel)

            ' Periods 1 and 3 colour the label red; every other period value, including 2 and 4,
            ' colours it black.
            If PlayingPeriod() = 1 Or PlayingPeriod() = 3 Then
                shpPage.Cells("User.Color").Formula = StringToFormula("=THEMEGUARD(RGB(255,0,0))")
            Else
                shpPage.Cells("User.Color").Formula = StringToFormula("=THEMEGUARD(RGB(0,0,0))")
            End If

        Else
            ' The second group is checked only when the first already holds three fouls, so its
            ' slots fill strictly after the first group's.
            technicals = shpTechnicalGeneral.Cells("User.Technicals").ResultIU

            If technicals < 3 Then

                shpTechnicalTeam = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 414)

                ' Labels for the second group are shapes 871 to 873, directly after the first
                ' group's three.
                shpPage = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & (871 + technicals))

                s = technicals + 1

                shpTechnicalGeneral.Cells("User.Technicals").Formula = s

                shpTechnicalTeam.Cells("User.Technicals").Formula = s

                Select Case technicals
                    Case 0
                        shpTechnicalGeneral.Cells("User.Technical1").Formula = StringToFormula(TechnicalLabel)
                        shpTechnicalTeam.Cells("User.Technical1").Formula = StringToFormula(TechnicalLabel)
                    Case 1
                        shpTechnicalGeneral.Cells("User.Technical2").Formula = StringToFormula(TechnicalLabel)
                        shpTechnicalTeam.Cells("User.Technical2").Formula = StringToFormula(TechnicalLabel)
                    Case 2
                        shpTechnicalGeneral.Cells("User.Technical3").Formula = StringToFormula(TechnicalLabel)
                        shpTechnicalTeam.Cells("User.Technical3").Formula = StringToFormula(TechnicalLabel)
                End Select

                shpPage.Cells("User.CellLabel").Formula = StringToFormula(TechnicalLabel)

                If PlayingPeriod() = 1 Or PlayingPeriod() = 3 Then
                    shpPage.Cells("User.Color").Formula = StringToFormula("=THEMEGUARD(RGB(255,0,0))")
                Else
                    shpPage.Cells("User.Color").Formula = StringToFormula("=THEMEGUARD(RGB(0,0,0))")
                End If

            End If

        End If

    End Sub 'PutTechnicalA

    ''' <summary>
    ''' Same slot logic as PutTechnicalA, but for team B: counters on Sheet.912 and Sheet.913, team
    ''' shapes 413 and 414 on page 3, and label shapes 1060 to 1062 and then 1063 to 1065.
    ''' </summary>
    Public Sub PutTechnicalB(ByVal IsCoach As Boolean, ByVal TechnicalLabel As String)
        Dim shpScoreBook As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")


        Dim shpTechnicals As Visio.Shape
        Dim shpTechnicalGeneral As Visio.Shape
        Dim shpTechnicalTeam As Visio.Shape = Nothing
        Dim shpPage As Visio.Shape = Nothing
        Dim pagePar As Integer = 0
        Dim technicals As Integer = 0
        Dim s As Integer = 0

        shpTechnicals = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 912)
        shpTechnicalGeneral = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 913)
        shpPage = Nothing
        shpTechnicalTeam = Nothing

        shpPage = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Team Sheet")

        technicals = shpTechnicals.Cells("User.Technicals").ResultIU

        If technicals < 3 Then

            shpTechnicalTeam = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 413)

            ' Team B's first-group labels start at 1060, with the count from Sheet.912 selecting
            ' one of the three.
            shpPage = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & (1060 + technicals))

            s = technicals + 1

            shpTechnicals.Cells("User.Technicals").Formula = s

            shpTechnicalTeam.Cells("User.Technicals").Formula = s

            Select Case technicals
                Case 0
                    shpTechnicals.Cells("User.Technical1").Formula = StringToFormula(TechnicalLabel)
                    shpTechnicalTeam.Cells("User.Technical1").Formula = StringToFormula(TechnicalLabel)
                Case 1
                    shpTechnicals.Cells("User.Technical2").Formula = StringToFormula(TechnicalLabel)
                    shpTechnicalTeam.Cells("User.Technical2").Formula = StringToFormula(TechnicalLabel)
                Case 2
                    shpTechnicals.Cells("User.Technical3").Formula = StringToFormula(TechnicalLabel)
                    shpTechnicalTeam.Cells("User.Technical3").Formula = StringToFormula(TechnicalLabel)
            End Select

            shpPage.Cells("User.CellLabel").Formula = StringToFormula(TechnicalLabel)

            ' Uses the same period colouring rule as team A, red for periods 1 and 3 and black for
            ' the rest.
            If PlayingPeriod() = 1 Or PlayingPeriod() = 3 Then
                shpPage.Cells("User.Color").Formula = StringToFormula("=THEMEGUARD(RGB(255,0,0))")
            Else
                shpPage.Cells("User.Color").Formula = StringToFormula("=THEMEGUARD(RGB(0,0,0))")
            End If
        Else
            technicals = shpTechnicalGeneral.Cells("User.Technicals").ResultIU

            If technicals < 3 Then

                shpTechnicalTeam = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 414)

                ' Second-group labels for team B start at 1063, right after the first three.
                shpPage = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & (1063 + technicals))

                s = technicals + 1

                shpTechnicalGeneral.Cells("User.Technicals").Formula = s

                shpTechnicalTeam.Cells("User.Technicals").Formula = s

                Select Case technicals
                    Case 0
                        shpTechnicalGeneral.Cells("User.Technical1").Formula = StringToFormula(TechnicalLabel)
                        shpTechnicalTeam.Cells("User.Technical1").Formula = StringToFormula(TechnicalLabel)
                    Case 1
                        shpTechnicalGeneral.Cells("User.Technical2").Formula = StringToFormula(TechnicalLabel)
                        shpTechnicalTeam.Cells("User.Technical2").Formula = StringToFormula(TechnicalLabel)
                    Case 2
                        shpTechnicalGeneral.Cells("User.Technical3").Formula = StringToFormula(TechnicalLabel)
                        shpTechnicalTeam.Cells("User.Technical3").Formula = StringToFormula(TechnicalLabel)
                End Select

                shpPage.Cells("User.CellLabel").Formula = StringToFormula(TechnicalLabel)

                If PlayingPeriod() = 1 Or PlayingPeriod() = 3 Then
                    shpPage.Cells("User.Color").Formula = StringToFormula("=THEMEGUARD(RGB(255,0,0))")
                Else
                    shpPage.Cells("User.Color").Formula = StringToFormula("=THEMEGUARD(RGB(0,0,0))")
                End If
            End If
        End If
    End Sub 'PutTechnicalB

    ''' <summary>
    ''' Each menu handler from here on creates a new dialog, sets its sw field to 0 and shows it
    ''' modally; nothing is read back after it closes.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Dim NewForm As New frmUmpire
        NewForm.sw = 0
        NewForm.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        Dim NewForm As New frmSecondary
        NewForm.sw = 0
        NewForm.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        Dim NewForm As New frmScoreKeeper
        NewForm.sw = 0
        NewForm.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        Dim NewForm As New frmAScoreKeeper
        NewForm.sw = 0
        NewForm.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        Dim NewForm As New frmTimeKeeper
        NewForm.sw = 0
        NewForm.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        ' The shot-clock operator dialog follows the same pattern as the other official dialogs
        ' above.
        Dim Newform As New frm24SecOperator
        Newform.sw = 0
        Newform.ShowDialog()
    End Sub

    Private Sub GameSiteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GameSiteToolStripMenuItem.Click
        ' The game site dialog is opened with sw set to 0, like the official dialogs.
        Dim NewForm As New frmSiteJ
        NewForm.sw = 0
        NewForm.ShowDialog()

    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' The conference dialog follows the same create, set sw to 0, show modally pattern.
        Dim ConferenceForm As New frmConferenceJ
        ConferenceForm.sw = 0
        ConferenceForm.ShowDialog()

    End Sub
End Class
