Imports System.Collections.Generic
Imports Microsoft.Win32
Imports ScoreBook
Imports Visio = Microsoft.Office.Interop.Visio

' The J book (Template.VST, JBasketBall.vss, frmActionWindowJ): each job from its start, then the rules they rest on.
' Template layout: 11 x 8.5 in Score Sheet, team A's player rows 0.15 in high from y 7.7 down, team B's from y 4.4.
Public Class JBookTests
    ''' <summary>
    ''' Both values are the middle of the first player row of each team: team A's rows start at y
    ''' 7.7, so 7.7 − 0.15/2 = 7.625, and team B's start at 4.4, giving 4.325. A row k places below
    ''' is reached by subtracting 0.15 × k.
    ''' </summary>
    Private Const RowA0 As Double = 7.625, RowB0 As Double = 4.325

    ''' <summary>A new J book through the menu button: two teams of seven players (or as many as given), officials, both line-ups (first five).</summary>
    Private Shared Sub NewGame(Optional players As Integer = 7)
        ' StartAddIn makes the database afresh and clears the answer queue and Messages, so the
        ' rows added below are the only teams, players and officials the dialogs can offer.
        StartAddIn()
        Database.AddConference("Cup") : Database.AddSite("Gym") : Database.AddUmpire("Ump") : Database.AddSecondary("Sec")
        Database.AddScorer("Keeper") : Database.AddAScorer("AScorer") : Database.AddTimer("Timer") : Database.AddShotClock("Shot")
        For t = 1 To 2
            Database.AddTeam("Team" & t, "Coach" & t, "ACoach" & t)
            ' Shirt numbers run from 4 to 3 + players, so the default seven gives 4 to 10, with
            ' starters 4 to 8 and bench 9 and 10. A roster of 18 runs 4 to 21.
            For p = 4 To 3 + players
                Database.AddPlayer(p, "P" & t & "_" & p, "C")
                ' Team IDs 1 and 2 follow the order of AddTeam on the empty database, which is why
                ' later assertions expect User.TeamBID to be 2.
                Database.AddTeamPlayer(t, Database.GetPlayerID("P" & t & "_" & p))
            Next
        Next
        ' With the trial key gone, the menu click below is a first run, so the trial dialog and
        ' the book choice come first. Their answers are queued before the others because the
        ' driver matches answers strictly in queue order.
        ForgetTrial()
        ExpectTrialAndChoice()
        Expect(Of frmScoreSheetDataJ)(Sub(f)
                                          f.cboTeamA.SelectedIndex = 0 : f.cboTeamB.SelectedIndex = 1
                                          f.cmdOk.PerformClick()
                                      End Sub)
        ' One line-up dialog opens per team. Five presses of cmdRL move the first five players to
        ' the floor, so each list view later shows 5 items.
        For i = 1 To 2
            Expect(Of frmStartingLineupJ)(Sub(f)
                                              For k = 1 To 5
                                                  f.cmdRL.PerformClick()
                                              Next
                                              f.cmdOk.PerformClick()
                                          End Sub)
        Next
        ' Every answer above is queued before this click because Ui returns only once the click
        ' and all the modal dialogs it opens have finished. An answer queued afterwards would come
        ' too late, and the driver would report the dialog as unanswered after 5 seconds.
        ClickMenu("Basketball score book")
        ' The message boxes accepted during setup are dropped, so each test sees only the texts
        ' its own steps produce.
        Messages.Clear()
    End Sub

    ''' <summary>Answers the trial dialog (continue) and the choice of the J book.</summary>
    Private Shared Sub ExpectTrialAndChoice()
        Expect(Of frmSerial)(Sub(f) f.Button1.PerformClick())
        Expect(Of frmChoice)(Sub(f) f.cmdOk.PerformClick())
    End Sub

    ''' <summary>
    ''' The window is looked up again on every call rather than kept, because Reopen closes the
    ''' document and the refresh builds a new action window. The newest entry of the active window's
    ''' list is taken, and its form's first control is the action window.
    ''' </summary>
    Private Shared Function W() As frmActionWindowJ
        Dim a = App.ActiveWindow.Windows.List
        Return DirectCast(a(a.Count - 1).Form.Controls(0), frmActionWindowJ)
    End Function

    ''' <summary>
    ''' Formulas are compared as text, so expected strings carry their own quotes (""Team1"" in
    ''' source is "Team1") while numbers do not.
    ''' </summary>
    Private Shared Function C(page As Integer, shape As String, cell As String) As String
        Return App.ActiveDocument.Pages(page).Shapes(shape).Cells(cell).Formula
    End Function

    ''' <summary>
    ''' Matches by name prefix because dropped or added shapes get names beginning with their
    ''' master's name, not a fixed sheet number.
    ''' </summary>
    Private Shared Function Named(page As Integer, prefix As String) As List(Of Visio.Shape)
        Return App.ActiveDocument.Pages(page).Shapes.List.FindAll(Function(s) s.Name.StartsWith(prefix))
    End Function

    ''' <summary>Selects the i-th on-floor player of team A (0) or B (1), as the user clicks it.</summary>
    Private Shared Sub Pick(team As Integer, i As Integer)
        Ui(Sub()
               ' The tab is switched first so that the list view of that team is the one in front,
               ' as when the user clicks it. The selection is then cleared so exactly one player
               ' is selected.
               W().TabControl1.SelectedIndex = team
               Dim lv = If(team = 0, W().LViewPlayersA, W().LViewPlayersB)
               lv.SelectedItems.Clear()
               lv.Items(i).Selected = True
           End Sub)
    End Sub

    Private Shared Sub Press(b As Button)
        Ui(Sub() b.PerformClick())
    End Sub

    ''' <summary>Clicks a control that is not a button (the period pictures), as the user does.</summary>
    Private Shared Sub Click(ctl As Control)
        ' OnClick is protected, so it is invoked by reflection to raise Click on a picture box,
        ' which has no PerformClick.
        Ui(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ctl, {EventArgs.Empty}))
    End Sub

    ''' <summary>Drops a master of the J stencil on a page of the book, as the user does.</summary>
    Private Shared Sub Drop(master As String, x As Double, y As Double, Optional page As Integer = 1)
        Ui(Sub()
               ' The stencil is opened only if it is not already among the documents, so repeated
               ' drops in one test reuse one copy.
               Dim st = App.Documents.List.Find(Function(d) d.Name = "JBasketBall.vss")
               If st Is Nothing Then st = App.Documents.OpenEx("JBasketBall.vss", 4)
               ' The page is made active first because the drop goes to ActivePage, and the add-in
               ' reacts to the page the shape lands on.
               App.ActiveWindow.Page = App.ActiveDocument.Pages(page)
               App.ActivePage.Drop(st.Masters.ItemU(master), x, y)
           End Sub)
    End Sub

    Private Shared Sub Points(b As Button, team As Integer, i As Integer)
        Pick(team, i)
        ' The answer must be queued before Press, since the points dialog opens inside the click.
        Expect(Of frmPointsTime)(Sub(f) f.cmdOk.PerformClick())
        Press(b)
    End Sub

    ''' <summary>
    ''' The count of values picks the shot-count radio button, so one to three values are expected;
    ''' each check box is ticked only for a made shot. For example, (True, False) checks rb2 and
    ''' only CheckBox1.
    ''' </summary>
    Private Shared Sub AnswerFreeThrows(ParamArray made() As Boolean)
        Expect(Of frmFreeThrowJ)(Sub(f)
                                     Dim rb = {f.rb1, f.rb2, f.rb3}, cb = {f.CheckBox1, f.CheckBox2, f.CheckBox3}
                                     rb(made.Length - 1).Checked = True
                                     For k = 0 To 2
                                         cb(k).Checked = k < made.Length AndAlso made(k)
                                     Next
                                     f.cmdOk.PerformClick()
                                 End Sub)
    End Sub

    ''' <summary>Takes the first on-floor player of the other team, as listed, as the shooter.</summary>
    Private Shared Sub AnswerShooter()
        ' OK is pressed without changing the selection, so the first listed player of the other
        ' team is taken.
        Expect(Of frmSelectPlayerInLine)(Sub(f)
                                             f.cmdOk.PerformClick()
                                         End Sub)
    End Sub

    ''' <summary>
    ''' The foul dialog is accepted as it opens, which the tests treat as a plain personal foul
    ''' recorded as "P".
    ''' </summary>
    Private Shared Sub Foul(team As Integer, i As Integer)
        Pick(team, i)
        Expect(Of frmFoulJ)(Sub(f) f.cmdOk.PerformClick())
        Press(W().btnFoul)
    End Sub

    <Fact>
    Public Sub NewBookTakesGameDataAndLineUps()
        NewGame()
        ' Checks that game data and both line-ups reached the Score Sheet. P2_10 is team B's
        ' seventh and last player, number 10 in the 4 to 10 range.
        Assert.Equal("""Team1""", C(1, "Score Sheet", "Prop.TeamA"))
        Assert.Equal("2", C(1, "Score Sheet", "User.TeamBID"))
        Assert.Equal("""P1_4""", C(1, "Sheet.724", "User.PlayerName"))
        Assert.Equal("4", C(1, "Sheet.742", "User.PlayerNo"))
        Assert.Equal("1", C(1, "Sheet.742", "User.IsStarting"))
        Assert.Equal("""X""", C(1, "Sheet.764", "User.In"))
        Assert.Equal("""""", C(1, "Sheet.765", "User.In"))
        Assert.Equal("""P2_10""", C(1, "Sheet.922", "User.PlayerName"))
        Assert.Equal("1", C(1, "Score Sheet", "User.Disabled"))
        Assert.Equal({"Team1", "Team2"}, {W().TabControl1.TabPages(0).Text, W().TabControl1.TabPages(1).Text})
        Assert.Equal({5, 5}, {W().LViewPlayersA.Items.Count, W().LViewPlayersB.Items.Count})
        ' The Team A, Team B and Official pages get the rosters, the X marks and the starters' circles.
        Assert.Equal("""P1_4""", C(2, "Sheet.334", "User.PlayerName"))
        Assert.Equal("""X""", C(2, "Sheet.351", "User.VisIN"))
        Assert.Equal("""P2_4""", C(3, "Sheet.334", "User.PlayerName"))
        Assert.Equal("""P2_4""", C(4, "Sheet.597", "User.PlayerName"))
        Assert.Equal("""Cup""", C(2, "Sheet.4", "User.VisText"))
        ' Only shapes added after the template's own are counted on the Team A page, and five are
        ' expected.
        Assert.Equal(5, App.ActiveDocument.Pages(2).Shapes.List.FindAll(Function(s) s.ID > 621).Count)
    End Sub

    <Fact>
    Public Sub ReconfigureRewritesTheHeader()
        NewGame()
        Dim shown = ""
        ' The dialog's combo texts are captured to show that reconfiguring opens the dialog
        ' already filled with the game's teams. rb1 then sets game type 1.
        Expect(Of frmScoreSheetDataJ)(Sub(f)
                                          shown = f.cboTeamA.Text & "/" & f.cboTeamB.Text
                                          f.rb1.Checked = True
                                          f.cmdOk.PerformClick()
                                      End Sub)
        ' Double-clicking the Score Sheet is simulated by running its EventDblClick cell; the
        ' dialog answer above was queued for it.
        Ui(Sub() App.RunEventCell(App.ActiveDocument.Pages(1).Shapes("Score Sheet"), "EventDblClick"))
        Assert.Equal("Team1/Team2", shown)
        Assert.Equal("1", C(1, "Score Sheet", "User.GameType"))
        Assert.Equal("0", C(3, "Sheet.11", "Geometry1.NoLine"))
    End Sub

    ' A reopened book's round is shown again when it is reconfigured, in a new session too.
    <Fact>
    Public Sub ReconfigureOfAReopenedBookKeepsTheRound()
        NewGame()
        Dim round = 0D
        Expect(Of frmScoreSheetDataJ)(Sub(f)
                                          f.UpDown1.Value = 2
                                          f.cmdOk.PerformClick()
                                      End Sub)
        Ui(Sub() App.RunEventCell(App.ActiveDocument.Pages(1).Shapes("Score Sheet"), "EventDblClick"))
        Reopen()
        ' Resetting the shared RoundTimes makes the dialog's value of 2 come from the reopened
        ' document rather than from memory left by the first configuration.
        GameType.RoundTimes = 0 ' as in a new Visio session
        Expect(Of frmScoreSheetDataJ)(Sub(f)
                                          round = f.UpDown1.Value
                                          f.cmdOk.PerformClick()
                                      End Sub)
        Ui(Sub() App.RunEventCell(App.ActiveDocument.Pages(1).Shapes("Score Sheet"), "EventDblClick"))
        Assert.Equal(2D, round)
        Assert.Equal("""2回戦""", C(2, "Sheet.13", "User.VisText"))
    End Sub

    ''' <summary>Saves, closes and reopens the book, then refreshes it.</summary>
    Private Shared Sub Reopen()
        ' Each step runs in its own Ui call so any error from save, close, open or refresh
        ' surfaces at that step. The last step runs the Score Sheet's first action row, the
        ' refresh that rebuilds the action window.
        Ui(Sub() App.Save(App.ActiveDocument, "jgame.vsd"))
        Ui(Sub() App.Close(App.ActiveDocument))
        Ui(Sub() App.Documents.OpenEx("jgame.vsd", 0))
        Ui(Sub() App.RunEventCell(App.ActiveDocument.Pages(1).Shapes("Score Sheet"), "Actions.Row_1.Action"))
    End Sub

    <Fact>
    Public Sub RefreshRebuildsTheWindowOfAReopenedGame()
        NewGame()
        ' Team B scores 2 in the first period and the period is moved to the second before saving.
        ' The second basket after reopening must land in period 2, giving a total of 4 and a
        ' period-2 score of 2.
        Points(W().btn2Points, 1, 0)
        Ui(Sub() W().opt2ndQtr.Checked = True)
        Reopen()
        Assert.Equal({"Team1", "Team2"}, {W().TabControl1.TabPages(0).Text, W().TabControl1.TabPages(1).Text})
        Assert.Equal({5, 5}, {W().LViewPlayersA.Items.Count, W().LViewPlayersB.Items.Count})
        Assert.True(W().opt2ndQtr.Checked)
        Points(W().btn2Points, 1, 0)
        Assert.Equal("4", C(1, "Score Sheet", "User.TeamBScore"))
        Assert.Equal("2", C(1, "Score Sheet", "User.2ScoreB"))
        Foul(1, 0)
        Assert.Equal("1", C(1, "Score Sheet", "User.2FoulB"))
        ' The line-up menu then works on the reopened game's teams, with a player added to the
        ' roster, while another page is shown.
        ScoreDataJ = Nothing ' as in a new Visio session
        Database.AddPlayer(30, "P1_30", "C")
        Database.AddTeamPlayer(1, Database.GetPlayerID("P1_30"))
        Ui(Sub() App.ActiveWindow.Page = App.ActiveDocument.Pages(2))
        Expect(Of frmStartingLineupJ)(Sub(f) f.cmdOk.PerformClick())
        Ui(Sub() W().ToolStripMenuItem11.PerformClick())
        Assert.Equal(5, W().LViewPlayersA.Items.Count)
        Assert.Equal("""P1_30""", C(1, "Sheet.731", "User.PlayerName"))
    End Sub

    <Fact>
    Public Sub TeamSheetsAreBuiltFromTheScoreSheet()
        NewGame()
        Foul(1, 0)
        ' The Score Sheet's second action row builds the team sheets on pages 6 and 7. An empty
        ' Messages shows that no error box was raised on the way.
        Ui(Sub() App.RunEventCell(App.ActiveDocument.Pages(1).Shapes("Score Sheet"), "Actions.Row_2.Action"))
        Assert.Empty(Messages)
        Dim a = Named(6, "Team Sheet")(0), b = Named(7, "Team Sheet")(0)
        Assert.Equal({"""Team1""", """Team2"""}, {a.Cells("User.TeamName").Formula, b.Cells("User.TeamName").Formula})
        ' The single foul by team B's first player is carried to team B's sheet as a total of 1.
        Assert.Equal("1", b.Cells("User.TotalFoul").Formula)
        Assert.Equal("""P""", C(3, "Sheet.385", "User.Foul1"))
        Assert.Equal("""P2_10""", C(3, "Sheet.340", "User.PlayerName"))
    End Sub

    <Fact>
    Public Sub TeamSheetsTakeARosterOfNine()
        ' Nine players are numbered 4 to 12, so P2_12 is the ninth roster row on the Team B page.
        NewGame(9)
        Ui(Sub() App.RunEventCell(App.ActiveDocument.Pages(1).Shapes("Score Sheet"), "Actions.Row_2.Action"))
        Assert.Empty(Messages)
        Assert.Equal("""P2_12""", C(3, "Sheet.342", "User.PlayerName"))
    End Sub

    <Fact>
    Public Sub FieldGoalsGoToScoreQuarterAndPlayer()
        NewGame()
        ' A 2 and a 3 by team A's first player in the first period give 5 for the team, the
        ' period, the player's total and the first-half label.
        Points(W().btn2Points, 0, 0)
        Points(W().btn3Points, 0, 0)
        Assert.Equal("5", C(1, "Score Sheet", "User.TeamAScore"))
        Assert.Equal("5", C(1, "Score Sheet", "User.1ScoreA"))
        Assert.Equal({"5", "1", "1"}, {C(1, "Sheet.742", "User.TotalPoints"), C(1, "Sheet.742", "User.2Points"), C(1, "Sheet.742", "User.3Points")})
        Assert.Equal("4", C(1, "Sheet.362", "User.PlayerNo"))
        Assert.Equal("""4""", C(5, "Sheet.455", "User.VisText"))
        Assert.Equal("5", C(2, "Team Sheet", "User.TotalPoints"))
        Assert.Equal("5", W().lblFirstHalfA.Text)
    End Sub

    <Fact>
    Public Sub FreeThrowsByButtonAndByDrop()
        NewGame()
        Pick(0, 0)
        ' Both free throws made by team A's first player give 2.
        AnswerFreeThrows(True, True)
        Press(W().btnFreeThrow)
        Assert.Equal("2", C(1, "Score Sheet", "User.TeamAScore"))
        Assert.Equal("2", C(1, "Sheet.742", "User.FT"))
        ' The 2FreeThrowJ master dropped on team B's first row: one of two made.
        AnswerFreeThrows(True, False)
        ' RowB0 is the middle of team B's first row, so the drop is taken as that player's free
        ' throws. It is recorded once, one of two made, and the dropped shape is then removed.
        Drop("2FreeThrowJ", 1, RowB0)
        Assert.Equal("1", C(1, "Score Sheet", "User.TeamBScore"))
        Assert.Equal("1", C(1, "Sheet.934", "User.FT"))
        Assert.Empty(Named(1, "2FreeThrowJ"))
    End Sub

    <Fact>
    Public Sub FoulWithAFreeThrowAndAFoulDrop()
        NewGame()
        Pick(0, 0)
        Expect(Of frmFoulJ)(Sub(f)
                                ' One free throw is awarded with the foul, which opens the shooter
                                ' choice, the points dialog and the free-throw dialog in that
                                ' order. The answers are queued in the same order.
                                f.CheckBox1.Checked = True : f.rb1.Checked = True
                                f.cmdOk.PerformClick()
                            End Sub)
        AnswerShooter()
        Expect(Of frmPointsJ)(Sub(f) f.cmdOk.PerformClick())
        AnswerFreeThrows(True)
        Press(W().btnFoul)
        Assert.Equal("""P1""", C(1, "Sheet.742", "User.Foul1"))
        Assert.Equal("1", C(1, "Score Sheet", "User.1FoulA"))
        ' The shot accepted in the points dialog and the one made free throw together bring team
        ' B, and its first player, to 3.
        Assert.Equal("3", C(1, "Score Sheet", "User.TeamBScore"))
        Assert.Equal("3", C(1, "Sheet.934", "User.TotalPoints"))
        ' The FoulJ master dropped on team A's third row.
        Expect(Of frmFoulJ)(Sub(f) f.cmdOk.PerformClick())
        ' RowA0 − 0.3 is two rows of 0.15 below the first row's middle, that is 7.325, the middle
        ' of team A's third row.
        Drop("FoulJ", 1, RowA0 - 0.3)
        Assert.Equal("""P""", C(1, "Sheet.744", "User.Foul1"))
        Assert.Equal("2", C(1, "Score Sheet", "User.1FoulA"))
        Assert.Empty(Named(1, "FoulJ"))
    End Sub

    <Fact>
    Public Sub TechnicalFoulWithFreeThrows()
        NewGame()
        Expect(Of frmTechnicalsJ)(Sub(f)
                                      ' A coach technical with two free throws: the shooter is
                                      ' taken from the other team and both shots are made, so team
                                      ' B gains 2.
                                      f.rbCoach.Checked = True : f.CheckBox1.Checked = True : f.rb2.Checked = True
                                      f.cmdOk.PerformClick()
                                  End Sub)
        AnswerShooter()
        AnswerFreeThrows(True, True)
        Pick(0, 0)
        Press(W().btnTechnical)
        Assert.Equal({"1", """T2"""}, {C(1, "Sheet.720", "User.Technicals"), C(1, "Sheet.720", "User.Technical1")})
        Assert.Equal("""T2""", C(1, "Sheet.868", "User.CellLabel"))
        Assert.Equal("""T2""", C(2, "Sheet.413", "User.Technical1"))
        Assert.Equal("2", C(1, "Score Sheet", "User.TeamBScore"))
    End Sub

    <Fact>
    Public Sub TimeoutsByButtonAndByDrop()
        NewGame()
        Pick(0, 0)
        ' A timeout taken with the dialog's own values; the first slot of the row and the page-2
        ' mark receive it.
        Expect(Of frmTimeoutJ)(Sub(f) f.cmdOk.PerformClick())
        Press(W().cmdFullTimeout)
        Assert.Equal("""9""", C(1, "Sheet.690", "User.Timeout1"))
        Assert.Equal({"0", """1"""}, {C(1, "Sheet.1340", "Geometry1.NoShow"), C(2, "Sheet.609", "User.VisText")})
        ' FullTimeOutJ dropped on team B's rows of the main sheet, and on the Team A page.
        Expect(Of frmTimeoutJ)(Sub(f)
                                   ' The time is changed to 0 min 40 s before OK, and the slot
                                   ' then reads "1/2" rather than the "9" the unchanged dialog
                                   ' gives.
                                   f.UDmin.Value = 0 : f.UDsec.Value = 40
                                   f.cmdOk.PerformClick()
                               End Sub)
        Drop("FullTimeOutJ", 1, RowB0 - 1)
        Assert.Equal("""1/2""", C(1, "Sheet.876", "User.Timeout1"))
        Expect(Of frmTimeoutJ)(Sub(f) f.cmdOk.PerformClick())
        ' A timeout master dropped on the Team A page (page 2) is recorded in team A's next slot
        ' on the main sheet and removed from page 2.
        Drop("FullTimeOutJ", 5, 5, 2)
        Assert.Equal("""9""", C(1, "Sheet.690", "User.Timeout2"))
        Assert.Empty(Named(2, "FullTimeOutJ"))
    End Sub

    <Fact>
    Public Sub SubstitutionMarksThePlayerComingIn()
        NewGame()
        Pick(0, 0)
        Expect(Of frmStartingLineupJ)(Sub(f)
                                          ' Floor index 0 is player 4 and bench index 0 is player
                                          ' 9 (the starters are 4 to 8), so after the swap the
                                          ' first floor item reads 9.
                                          f.listFloor.SelectedIndex = 0 : f.listBench.SelectedIndex = 0
                                          f.cmdRL.PerformClick()
                                          f.cmdOk.PerformClick()
                                      End Sub)
        Press(W().btnSub)
        Assert.Equal("9", W().LViewPlayersA.Items(0).Text)
        Assert.Equal("6", C(1, "Sheet.690", "User.Player1"))
        Assert.Equal({"""X""", """=THEMEGUARD(RGB(255,0,0))"""}, {C(1, "Sheet.765", "User.In"), C(1, "Sheet.765", "User.Color")})
        Assert.Equal("""X""", C(2, "Sheet.356", "User.VisIN"))
    End Sub

    <Fact>
    Public Sub PeriodsEndAndCopyTheirScores()
        NewGame()
        Points(W().btn2Points, 0, 0)
        Ui(Sub() W().opt2ndQtr.Checked = True)
        Points(W().btn3Points, 1, 0)
        ' Two line-up answers are queued for the second-half line-ups that pictSecond asks for,
        ' one per team.
        For i = 1 To 2
            Expect(Of frmStartingLineupJ)(Sub(f) f.cmdOk.PerformClick())
        Next
        ' Each period change asks to end the period before it, and AcceptAllMessages answers OK.
        ' That yields the three questions for periods 1 to 3 asserted below.
        Click(W().pictSecond)
        Ui(Sub() W().opt4thQtr.Checked = True)
        Assert.Equal("4", C(1, "Score Sheet", "User.CurrentQTR"))
        Assert.Equal({"2", "3"}, {C(1, "Sheet.1077", "User.Score"), C(1, "Sheet.1083", "User.Score")})
        Assert.Equal("1", C(1, "Sheet.742", "User.IsStarting2"))
        Assert.Equal({"第1ピリオドを終了しますか？", "第2ピリオドを終了しますか？", "第3ピリオドを終了しますか？"}, Messages.ToArray())
        Assert.True(W().btnEndGame.Enabled)
    End Sub

    ''' <summary>
    ''' Takes a game from period 1 to period 4 the same way, then clears Messages so callers see
    ''' only their own message boxes.
    ''' </summary>
    Private Shared Sub ToFourthQuarter()
        Ui(Sub() W().opt2ndQtr.Checked = True)
        For i = 1 To 2
            Expect(Of frmStartingLineupJ)(Sub(f) f.cmdOk.PerformClick())
        Next
        Click(W().pictSecond)
        Ui(Sub() W().opt4thQtr.Checked = True)
        Messages.Clear()
    End Sub

    <Fact>
    Public Sub EndOfGameWritesFinalScoresAndStopsRecording()
        NewGame()
        Points(W().btn3Points, 0, 0)
        ToFourthQuarter()
        ' Ending the game asks one question, answered OK. The final scores 3 and 0 are written,
        ' and a basket scored afterwards leaves team A's score at 3.
        Press(W().btnEndGame)
        Assert.Equal({"1", "3", "0"}, {C(1, "Score Sheet", "User.EndGame"), C(1, "Sheet.1089", "User.VisText"), C(1, "Sheet.1090", "User.VisText")})
        Assert.Equal("試合を終了しますか?", Messages(0))
        Points(W().btn2Points, 0, 0)
        Assert.Equal("3", C(1, "Score Sheet", "User.TeamAScore"))
    End Sub

    ' The end of the game shows the unused foul boxes of each filled row; the last row of a full
    ' roster keeps to its own boxes on the team page, clear of the technical boxes.
    <Fact>
    Public Sub EndOfGameLeavesTheUsedTechnicalBoxOfAFullRoster()
        ' A roster of 18, numbers 4 to 21, fills every player row on the team page. A coach
        ' technical is taken before the game is ended.
        NewGame(18)
        Expect(Of frmTechnicalsJ)(Sub(f)
                                      f.rbCoach.Checked = True
                                      f.cmdOk.PerformClick()
                                  End Sub)
        Pick(0, 0)
        Press(W().btnTechnical)
        Points(W().btn3Points, 0, 0)
        ToFourthQuarter()
        Press(W().btnEndGame)
        Assert.Equal({"0", "", "0"}, {C(2, "Sheet.578", "Geometry1.NoShow"), C(2, "Sheet.579", "Geometry1.NoShow"), C(2, "Sheet.580", "Geometry1.NoShow")})
    End Sub

    <Fact>
    Public Sub EndOfGameAfterARefreshInTheFourthQuarter()
        NewGame()
        Points(W().btn3Points, 0, 0)
        ToFourthQuarter()
        Reopen()
        Press(W().btnEndGame)
        Assert.Equal("1", C(1, "Score Sheet", "User.EndGame"))
    End Sub

    ' A name added through a "+" button, then the game-data dialog closed by its close box: no game is set up.
    <Fact>
    Public Sub GameDataClosedByItsBoxAfterAnAdd()
        ' No NewGame here, so the database has no conference. The "+" button opens frmConferenceJ
        ' on top of the game-data dialog; its answer runs while the first answer is still in
        ' progress, and that first answer then closes the dialog.
        StartAddIn()
        ForgetTrial()
        ExpectTrialAndChoice()
        Expect(Of frmScoreSheetDataJ)(Sub(f)
                                          f.cmdAddConference.PerformClick()
                                          f.Close()
                                      End Sub)
        Expect(Of frmConferenceJ)(Sub(f)
                                      f.txtConference.Text = "Cup"
                                      f.cmdSave.PerformClick()
                                  End Sub)
        ClickMenu("Basketball score book")
        ' Closing the dialog by its box leaves no action window, and the sheet stays disabled.
        Assert.Empty(App.ActiveWindow.Windows.List)
        Assert.Equal("1", C(1, "Score Sheet", "User.Disabled"))
    End Sub

    <Fact>
    Public Sub StartingLineUpFromTheMenu()
        NewGame()
        Expect(Of frmStartingLineupJ)(Sub(f)
                                          ' Floor index 4 is player 8 and bench index 1 is player
                                          ' 10, so after the swap item 4 reads 10.
                                          f.listFloor.SelectedIndex = 4 : f.listBench.SelectedIndex = 1
                                          f.cmdRL.PerformClick()
                                          f.cmdOk.PerformClick()
                                      End Sub)
        Ui(Sub() W().ToolStripMenuItem11.PerformClick())
        Assert.Equal("10", W().LViewPlayersA.Items(4).Text)
        Assert.Equal("1", C(1, "Sheet.748", "User.IsStarting"))
    End Sub

    <Fact>
    Public Sub AboutAndHelp()
        NewGame()
        Dim about = False
        Expect(Of frmAbout)(Sub(f)
                                about = True
                                f.cmdOk.PerformClick()
                            End Sub)
        Ui(Sub() W().AboutBasketballScorebookToolStripMenuItem.PerformClick())
        Assert.True(about)
        ' Mono hands Help.hlp to the viewer MONO_HELP_VIEWER names.
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", "true")
        Ui(Sub() W().IndexToolStripMenuItem.PerformClick())
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub EditedHeaderAndScoresAreKeptInStep()
        NewGame()
        ' Writing the place on the Score Sheet must update both the header shape and the Team A
        ' page's text.
        Ui(Sub() App.ActiveDocument.Pages(1).Shapes("Score Sheet").Cells("Prop.Place").Formula = """Arena""")
        Assert.Equal({"""Arena""", """Arena"""}, {C(1, "Sheet.35", "User.TextValue"), C(2, "Sheet.10", "User.VisText")})
        ' A period score typed into the sheet must reach the action window's first-half label.
        Ui(Sub() App.ActiveDocument.Pages(1).Shapes("Score Sheet").Cells("User.1ScoreB").Formula = "12")
        Assert.Equal("12", W().lblFirstHalfB.Text)
    End Sub

    <Fact>
    Public Sub MarksAreMirroredOnTheTeamAndOfficialPages()
        NewGame()
        Points(W().btn2Points, 0, 0)
        Foul(0, 0)
        Assert.Equal("1", Named(2, "ポイント")(0).Cells("User.Points").Formula)
        Assert.Equal("""P""", Named(2, "ファウル")(0).Cells("User.FoulType").Formula)
        Assert.Equal("""P""", Named(4, "ファウル")(0).Cells("User.FoulType").Formula)
        ' A timeout entered on the Team B sheet while the user views it is dropped there once, without a dialog.
        Ui(Sub()
               ' The Team B page is shown while its timeout cell is typed. The mark is dropped on
               ' that page and on the officials' page, and the main sheet's slot stays empty.
               App.ActiveWindow.Page = App.ActiveDocument.Pages(3)
               App.ActivePage.Shapes("Team Sheet").Cells("User.Timeout1").Formula = """5"""
           End Sub)
        Assert.Equal("""5""", Named(3, "タイム アウト")(0).Cells("User.TimeTaken").Formula)
        Assert.Equal(1, Named(4, "タイム アウト").Count)
        Assert.Equal("""""", C(1, "Sheet.876", "User.Timeout1"))
    End Sub

    <Fact>
    Public Sub SaveUnlocksTheSheetAndClosingClosesTheWindow()
        NewGame()
        Dim win = W()
        Ui(Sub() App.Save(App.ActiveDocument, "jsaved.vsd"))
        ' The saved file's text is searched for the Disabled cell written as 0.
        Assert.Contains("cell User.Disabled 0", IO.File.ReadAllText("jsaved.vsd"))
        Ui(Sub() App.Close(App.ActiveDocument))
        Assert.True(win.IsDisposed)
    End Sub

    <Fact>
    Public Sub ClosingABookWhoseSetUpWasCancelled()
        StartAddIn()
        ForgetTrial()
        ExpectTrialAndChoice()
        Expect(Of frmScoreSheetDataJ)(Sub(f) f.cmdCancel.PerformClick())
        ClickMenu("Basketball score book")
        Assert.Equal("1", C(1, "Score Sheet", "User.Disabled"))
        Ui(Sub() App.Close(App.ActiveDocument))
        ' No document with pages may remain, so closing a book whose setup was cancelled closes it
        ' fully.
        Assert.Empty(App.Documents.List.FindAll(Function(d) d.Pages.List.Count > 0))
    End Sub

    <Fact>
    Public Sub DropsOutsideAPlayerRowAreRemoved()
        NewGame()
        ' Three drops, each outside the player rows: x 5 on team A's first row, 1.5 in (ten rows)
        ' below it, and x 12, y 9, beyond the 11 × 8.5 in page. All are removed, and no foul is
        ' counted.
        Drop("FoulJ", 5, RowA0)
        Drop("1FreeThrowJ", 1, RowA0 - 0.15 * 10)
        Drop("FullTimeOutJ", 12, 9)
        Assert.Equal({"Please drop shape in player coordinates!"}, Messages.ToArray())
        Assert.Empty(App.ActivePage.Shapes.List.FindAll(Function(s) s.Name.Contains("J")))
        Assert.Equal("0", C(1, "Score Sheet", "User.TotalFoulA"))
    End Sub

    <Fact>
    Public Sub ASixthFoulIsNotRecorded()
        NewGame()
        ' The same team B player is fouled six times; only five fouls are recorded, for the player
        ' and for the team.
        For i = 1 To 6
            Foul(1, 2)
        Next
        Assert.Equal("5", C(1, "Sheet.936", "User.Fouls"))
        Assert.Equal("""P""", C(1, "Sheet.936", "User.Foul5"))
        Assert.Equal("5", C(1, "Score Sheet", "User.TotalFoulB"))
    End Sub

    <Fact>
    Public Sub InThePenaltyAFoulAwardsFreeThrowsToAShooter()
        NewGame()
        ' Four fouls for each team in the first period bring both teams to the team-foul limit
        ' before the fifth.
        For i = 1 To 4
            Foul(0, 1) : Foul(1, 1)
        Next
        Dim preset = False
        Pick(0, 2)
        Expect(Of frmFoulJ)(Sub(f)
                                ' The dialog's state is captured as it opens, to show that the
                                ' penalty free throws are preset before the user chooses anything.
                                preset = f.CheckBox2.Checked
                                f.cmdOk.PerformClick()
                            End Sub)
        AnswerShooter()
        AnswerFreeThrows(True, True)
        Press(W().btnFoul)
        Assert.True(preset)
        Assert.Equal("""Pc""", C(1, "Sheet.744", "User.Foul1"))
        Assert.Equal("2", C(1, "Score Sheet", "User.TeamBScore"))
        Assert.Empty(Messages)
    End Sub

    <Fact>
    Public Sub TimeoutSlotsFollowThePeriods()
        NewGame()
        ' Three timeouts in the first half: two slots are filled and the third stays empty. After
        ' the move to period 4, the next timeout takes the third slot.
        For i = 1 To 3
            Pick(0, 0)
            Expect(Of frmTimeoutJ)(Sub(f) f.cmdOk.PerformClick())
            Press(W().cmdFullTimeout)
        Next
        Assert.Equal({"""9""", """9""", """"""}, {C(1, "Sheet.690", "User.Timeout1"), C(1, "Sheet.690", "User.Timeout2"), C(1, "Sheet.690", "User.Timeout3")})
        ToFourthQuarter()
        Pick(0, 0)
        Expect(Of frmTimeoutJ)(Sub(f) f.cmdOk.PerformClick())
        Press(W().cmdFullTimeout)
        Assert.Equal("""9""", C(1, "Sheet.690", "User.Timeout3"))
    End Sub

    <Fact>
    Public Sub OvertimeOnlyOnATie()
        NewGame()
        Points(W().btn2Points, 0, 0)
        ToFourthQuarter()
        ' The scores are 2 to 0, so the overtime picture refuses with a message instead of
        ' starting overtime.
        Click(W().pictOT)
        Assert.Equal("Game score of Team A and Team B must be tied to proceed to overtime!", Messages(0))
        Points(W().btn2Points, 1, 0)
        ' Once tied, ending the game asks to go to overtime and then to end the fourth period. OK
        ' to both moves the game to period 5; Messages 1 and 2 hold these questions, after the
        ' refusal at 0.
        Press(W().btnEndGame)
        Assert.Equal("5", C(1, "Score Sheet", "User.CurrentQTR"))
        Assert.Equal(4, MinuteVal)
        ' Team fouls in overtime count as the fourth period's.
        Foul(0, 0) : Foul(1, 0)
        Assert.Equal({"1", "1"}, {C(1, "Score Sheet", "User.4FoulA"), C(1, "Score Sheet", "User.4FoulB")})
        Assert.Equal({"同点です。延長戦に入りますか？", "第4ピリオドを終了しますか？"}, Messages.GetRange(1, 2).ToArray())
    End Sub
End Class
