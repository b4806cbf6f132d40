Imports System.Reflection
Imports Microsoft.Win32
Imports ScoreBook

' The E book (English score book, Choice 2): each job from its start, through the menu button, the
' Score Sheet's markers, the action window and the masters of BasketBall.vss.
Public Class EBookTests
    ''' <summary>
    ''' The action window of the open game, set only by FindWindow; every test must run NewGame (and
    ''' Reopen where used) before Press or the list asserts read it.
    ''' </summary>
    Private W As frmActionWindow

    ' Team A "Hawks" (#4-#9, page 1) and team B "Eagles" (#10-#15, page 2), then the new book
    ' with the first five of each team on the floor, and the stencil open.
    Private Sub NewGame()
        ForgetTrial()
        StartAddIn()
        ' Two sites are added so that index 0 picks Gym now and index 1 picks Arena when a test
        ' reconfigures; each other list gets one name, so index 0 of those boxes is always valid.
        Database.AddSite("Gym") : Database.AddSite("Arena") : Database.AddTimer("Tim") : Database.AddScorer("Sam")
        Database.AddShotClock("Sid") : Database.AddUmpire("Ray") : Database.AddSecondary("Uma") : Database.AddSecondUmpire("Ule")
        For t = 0 To 1
            Database.AddTeam({"Hawks", "Eagles"}(t), "Coach" & t, "Assistant" & t)
            For i = 0 To 5
                ' Team t gets numbers 4 + 6*t + i: t = 0 gives 4 to 9, t = 1 gives 10 to 15 (i = 5
                ' gives 15), and team IDs are passed as t + 1, that is 1 and 2.
                AddPlayer(t + 1, 4 + 6 * t + i)
            Next
        Next
        ' The dialog answers are queued in the order the menu click shows them: trial, choice,
        ' game data, then one line-up for team A and one for team B.
        ExpectTrialAndChoice()
        Expect(Of frmScoreSheetData)(Sub(f)
                                         f.cboSite.SelectedIndex = 0
                                         f.cboTeamA.SelectedIndex = 0
                                         f.cboTeamB.SelectedIndex = 1
                                         f.cboColorB.SelectedIndex = 1
                                         f.cmdOk.PerformClick()
                                     End Sub)
        Lineup(5)
        Lineup(5)
        ' The menu click consumes the queued answers; the stencil is opened after it so that Drop
        ' can find its masters.
        ClickMenu("Basketball score book")
        Ui(Sub() App.Documents.OpenEx("BasketBall.vss", 0))
        FindWindow()
    End Sub

    ' Answers the trial dialog (continue) and the choice of the E book.
    Private Shared Sub ExpectTrialAndChoice()
        Expect(Of frmSerial)(Sub(f) f.Button1.PerformClick())
        Expect(Of frmChoice)(Sub(f)
                                 f.Choices(2)
                                 f.cmdOk.PerformClick()
                             End Sub)
    End Sub

    ''' <summary>
    ''' The player is added under the name "P" plus its number and then looked up by that name, so
    ''' two players with one number would share a name.
    ''' </summary>
    Private Shared Sub AddPlayer(team As Integer, no As Integer)
        Database.AddPlayer(no, "P" & no, "Guard")
        Database.AddTeamPlayer(team, Database.GetPlayerID("P" & no))
    End Sub

    Private Sub FindWindow()
        Dim anchors = App.ActiveWindow.Windows.List
        ' The last entry of the active window's list is taken as the newest window; DirectCast
        ' throws if its first control is not a frmActionWindow, so a missing action window fails
        ' here.
        W = DirectCast(anchors(anchors.Count - 1).Form.Controls(0), frmActionWindow)
    End Sub

    ' Answers the line-up dialog: n players of the bench go to the floor, slot after slot.
    Private Shared Sub Lineup(n As Integer)
        Expect(Of frmStartingLineupE)(Sub(f)
                                          For i = 1 To n
                                              ' cmdRL is pressed with nothing selected, so the
                                              ' dialog decides which bench player moves; with n =
                                              ' 0 the current floor is confirmed unchanged.
                                              f.cmdRL.PerformClick()
                                          Next
                                          f.cmdOk.PerformClick()
                                      End Sub)
    End Sub

    Private Shared Function Cell(page As Integer, shape As String, name As String) As String
        ' Returns the cell's formula text, not its value, so text cells compare with their quotes,
        ' as in """Hawks""", numbers as digits and an unset cell as "".
        Return App.ActiveDocument.Pages(page).Shapes(shape).Cells(name).Formula
    End Function

    Private Shared Sub SetCell(page As Integer, shape As String, name As String, formula As String)
        ' Runs on the UI thread; the tests that use it then assert values the add-in derived from
        ' the changed cell.
        Ui(Sub() App.ActiveDocument.Pages(page).Shapes(shape).Cells(name).Formula = formula)
    End Sub

    ' The user drops a master of the open stencil on the active page.
    Private Shared Sub Drop(master As String, x As Double, y As Double)
        ' The master is taken from the stencil document by its universal name, so it fails unless
        ' NewGame opened BasketBall.vss.
        Ui(Sub() App.ActivePage.Drop(App.Documents("BasketBall.vss").Masters.ItemU(master), x, y))
    End Sub

    ' The centre of player row i (0-14) of the template.
    Private Shared Function RowY(i As Integer) As Double
        ' Rows are 0.25 apart: row 0 is at 9.375, row 14 at 9.375 - 3.5 = 5.875, and a point
        ' within 0.125 of a centre lies nearer that row than any other.
        Return 9.375 - 0.25 * i
    End Function

    ' The user's double-click (EventDblClick) or right-click action (Actions.Row_1.Action) on a shape.
    Private Shared Sub Marker(shape As String, cellName As String)
        ' Runs the formula of the named cell of the named shape on the active page, as Visio does
        ' for that user action.
        Ui(Sub() App.RunEventCell(App.ActivePage.Shapes(shape), cellName))
    End Sub

    ' Selects the player in list row "row" of the selected tab (if given), then clicks the control.
    Private Sub Press(b As Control, Optional row As Integer = -1)
        Ui(Sub()
               ' Tab 0 is team A, so the selected tab decides whose list the row index refers to.
               Dim lv = If(W.TabControl1.SelectedIndex = 0, W.LViewPlayersA, W.LViewPlayersB)
               ' The row is selected before the click so the handler finds that player selected;
               ' without a row the selection is left as it is.
               If row >= 0 Then lv.Items(row).Selected = True
               If TypeOf b Is Button Then
                   DirectCast(b, Button).PerformClick()
               Else
                   ' Controls other than buttons, such as the pictSecond and pictOT pictures, have
                   ' no public click method, so the protected Control.OnClick is invoked by
                   ' reflection to raise their Click event.
                   GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(b, {EventArgs.Empty})
               End If
           End Sub)
    End Sub

    ' Saves and closes the game, then reopens it as a later session would (nothing of it in ScoreData,
    ' the floor in the database since changed) and refreshes it.
    Private Sub Reopen()
        Ui(Sub()
               App.Save(App.ActiveDocument, "EGame.vsd")
               App.Close(App.ActiveDocument)
               ScoreData = Nothing
               Database.DeletePlayersInFloor(1)
               App.Documents.OpenEx("EGame.vsd", 0)
           End Sub)
        ' The right-click action of the Score Sheet refreshes the reopened game; FindWindow comes
        ' after it because closing the document disposes the old window, as
        ' SaveClearsTheFlagsAndClosingClosesTheWindow shows.
        Marker("Score Sheet", "Actions.Row_1.Action")
        FindWindow()
    End Sub

    Private Shared Sub GameTime()
        ' Accepts the time dialog with its defaults; each scoring Press in these tests is preceded
        ' by one such answer.
        Expect(Of frmPointsTimeE)(Sub(f) f.cmdOk.PerformClick())
    End Sub

    <Fact>
    Public Sub SetUpWritesHeaderRostersAndTheFive()
        NewGame()
        Assert.Equal("""Eagles""", Cell(2, "Score Sheet", "Prop.Team"))
        Assert.Equal("""Hawks""", Cell(1, "Sheet.610", "User.VisText"))
        ' The roster holds all six players, bench included: 9 is team A's sixth player and 15 team
        ' B's, while the list views show only the five on the floor.
        Assert.Equal("9", Cell(1, "Sheet.187", "Prop.Number"))
        Assert.Equal("""P15""", Cell(2, "Sheet.307", "Prop.PlayerName"))
        Assert.Equal(5, W.LViewPlayersB.Items.Count)
        Assert.Equal("0", Cell(2, "Sheet.280", "Geometry1.NoLine"))
        Assert.Equal("", Cell(2, "Sheet.282", "Geometry1.NoLine"))
    End Sub

    <Fact>
    Public Sub ReconfigureUntilTheGameStarts()
        NewGame()
        ' Queued before the double-click that shows the dialog; index 1 is Arena, the second site
        ' added.
        Expect(Of frmScoreSheetData)(Sub(f)
                                         f.cboSite.SelectedIndex = 1
                                         f.cmdOk.PerformClick()
                                     End Sub)
        Marker("Score Sheet", "EventDblClick")
        Assert.Equal("""Arena""", Cell(2, "Score Sheet", "Prop.Site"))
        Assert.Equal("""Arena""", Cell(1, "Sheet.612", "User.VisText"))
        Assert.Equal("""Coach0""", Cell(1, "Score Sheet", "User.CoachName"))
        GameTime()
        Press(W.btn2Points, 0)
        ' The same double-click after a field goal only adds a message instead of showing the
        ' dialog.
        Marker("Score Sheet", "EventDblClick")
        Assert.Equal("Cannot configure Shape data ones the game started!", Messages(Messages.Count - 1))
    End Sub

    ' A name added through a "+" button, then the game-data dialog closed other than by its buttons: no game is set up.
    <Fact>
    Public Sub GameDataClosedAfterAnAdd()
        ForgetTrial()
        StartAddIn()
        ExpectTrialAndChoice()
        Expect(Of frmScoreSheetData)(Sub(f)
                                         ' cmdAddTimer shows frmTimer while the game-data dialog
                                         ' is still open, so its answer is queued right after.
                                         f.cmdAddTimer.PerformClick()
                                         f.Close()
                                     End Sub)
        Expect(Of frmTimer)(Sub(f)
                                f.txtTimer.Text = "Tim"
                                f.cmdSave.PerformClick()
                            End Sub)
        ClickMenu("Basketball score book")
        ' No action window exists, so the menu click after the closed dialog set up no game.
        Assert.Empty(App.ActiveWindow.Windows.List)
    End Sub

    ' The reopened dialog shows the date and the afternoon start time as they were set.
    <Fact>
    Public Sub ReconfigureKeepsTheGameDate()
        NewGame()
        ' The game is set three days ahead and its start at day + 14.5 hours, that is 14:30.
        Dim day = Today.AddDays(3), shown As Date, time = ""
        Expect(Of frmScoreSheetData)(Sub(f)
                                         f.dtDate.Value = day
                                         f.dtTime.Value = day.AddHours(14.5)
                                         f.cmdOk.PerformClick()
                                     End Sub)
        Marker("Score Sheet", "EventDblClick")
        ' Answers the second opening, at the later double-click, and reads back what the first
        ' pass stored.
        Expect(Of frmScoreSheetData)(Sub(f)
                                         shown = f.dtDate.Value
                                         time = f.dtTime.Text
                                         f.cboReferee.SelectedIndex = 0
                                         f.cmdOk.PerformClick()
                                     End Sub)
        Marker("Score Sheet", "EventDblClick")
        Assert.Equal(day, shown.Date)
        Assert.Equal("14:30", time)
        ' The date is kept as a number in the cell: Val parses the formula text and FromOADate
        ' turns it back into a Date.
        Assert.Equal(day, Date.FromOADate(Val(Cell(2, "Score Sheet", "Prop.GameDate"))).Date)
    End Sub

    <Fact>
    Public Sub RefreshRebuildsTheWindowOfAReopenedGame()
        NewGame()
        Reopen()
        ' TeamA is plain text, unlike the quoted formula text Cell returns.
        Assert.Equal("Hawks", W.TeamA)
        Assert.Equal(5, W.LViewPlayersA.Items.Count)
        ' Both lists hold five again although the floor of team 1 was deleted in the database
        ' before reopening.
        Assert.Equal(5, W.LViewPlayersB.Items.Count)
    End Sub

    <Fact>
    Public Sub FieldGoalsGoToPlayerTeamAndRunningScore()
        NewGame()
        GameTime()
        Press(W.btn3Points, 0)
        Assert.Equal("1", Cell(1, "Sheet.182", "User.3PointsTotal"))
        Assert.Equal("3", Cell(1, "Score Sheet", "User.TotalScore"))
        Assert.Equal("""1 (1)""", Cell(1, "Sheet.543", "User.VisText"))
        Assert.Equal("0", Cell(1, "Sheet.876", "Geometry1.NoLine"))
        Assert.Equal("""09:59""", Cell(1, "Sheet.1236", "User.VisText"))
        ' One three-pointer by row 0 gives one three-point attempt to that player, 3 to the team
        ' total and 3 to the first-half label.
        Assert.Equal("3", W.lblFirstHalfA.Text)
    End Sub

    <Fact>
    Public Sub FreeThrowsByButtonAndByDroppedMark()
        NewGame()
        Expect(Of frmFreeThrow)(Sub(f)
                                    ' The first free-throw dialog is answered with CheckBox2
                                    ' cleared; the second one, for the dropped mark, keeps its
                                    ' default.
                                    f.CheckBox2.Checked = False
                                    f.cmdOk.PerformClick()
                                End Sub)
        Press(W.btnFreeThrow, 0)
        Assert.Equal("""1 - 2""", Cell(1, "Sheet.544", "User.VisText"))
        Expect(Of frmFreeThrow)(Sub(f) f.cmdOk.PerformClick())
        Drop("1 Free Throw", 4, RowY(1))
        ' The button and the dropped mark together bring team A to 2 points.
        Assert.Equal("2", Cell(1, "Score Sheet", "User.TotalScore"))
        Assert.Equal("1", Cell(1, "Sheet.183", "User.TotalFTAttempts"))
        Assert.Equal("""5""", Cell(1, "Sheet.1055", "User.VisText"))
        ' Both marks stay on the page as shapes whose names contain "Free Throw".
        Assert.Equal(2, App.ActivePage.Shapes.List.FindAll(Function(s) s.Name Like "* Free Throw*").Count)
    End Sub

    <Fact>
    Public Sub FoulsByButtonAndByDroppedFoul()
        NewGame()
        Expect(Of frmFoul)(Sub(f) f.cmdOk.PerformClick())
        Press(W.btnFoul, 0)
        Expect(Of frmFoul)(Sub(f) f.cmdOk.PerformClick())
        Drop("Foul", 4, RowY(1))
        Assert.Equal("0", Cell(1, "Sheet.202", "Geometry1.NoLine"))
        Assert.Equal("""09:59""", Cell(1, "Sheet.112", "User.VisText"))
        Assert.Equal("2", Cell(1, "Sheet.553", "User.VisText"))
        Assert.Equal("""5""", Cell(1, "Sheet.523", "User.VisText"))
        ' One foul by button on row 0 and one by drop on row 1 give a team foul count of 2.
        Assert.Equal("2", Cell(1, "Score Sheet", "User.TeamFoul1"))
    End Sub

    ' Below the clock's minute every second can be entered again.
    <Fact>
    Public Sub FoulTimeSecondsFollowTheMinutes()
        NewGame()
        Expect(Of frmFoul)(Sub(f)
                               f.UDsec.Value = 30
                               f.cmdOk.PerformClick()
                           End Sub)
        Press(W.btnFoul, 0)
        Expect(Of frmFoul)(Sub(f)
                               ' The second foul's time is set with spin steps, not by Value, so
                               ' the dialog's own step handling applies; FoulTime then reads 8:31.
                               f.UDsec.UpButton()
                               f.UDmin.DownButton()
                               f.UDsec.UpButton()
                               f.cmdOk.PerformClick()
                           End Sub)
        Press(W.btnFoul, 0)
        Assert.Equal({8, 31}, {FoulTime.Min, FoulTime.Sec})
    End Sub

    <Fact>
    Public Sub JumpBallByButtonAndByDrop()
        NewGame()
        Expect(Of frmJumpBall)(Sub(f) f.cmdOk.PerformClick())
        Press(W.btnJumpBall)
        Expect(Of frmJumpBall)(Sub(f) f.cmdOk.PerformClick())
        ' The drop is counted with the button's jump ball, giving 2, and the dropped shape is then
        ' removed from the page.
        Drop("JumpBall", 4, 2)
        Assert.Equal("""Tip-White""", Cell(2, "Sheet.1417", "User.VisText"))
        Assert.Equal("2", Cell(1, "Score Sheet", "User.JumpBall"))
        Assert.Null(App.ActivePage.Shapes.List.Find(Function(s) s.Name = "JumpBall"))
    End Sub

    <Fact>
    Public Sub TimeoutsByButtonAndByDrop()
        NewGame()
        Expect(Of frmTimeOut)(Sub(f) f.cmdOk.PerformClick())
        Press(W.cmdFullTimeout)
        Expect(Of frmTimeOut)(Sub(f) f.cmdOk.PerformClick())
        ' The dropped time-out counts with the button's one, giving 2.
        Drop("FullTimeOut", 4, 2)
        Assert.Equal("0", Cell(1, "Sheet.667", "Geometry1.NoLine"))
        Assert.Equal("""09:59""", Cell(1, "Sheet.640", "User.VisText"))
        Assert.Equal("2", Cell(1, "Score Sheet", "User.FullTimeOut"))
    End Sub

    <Fact>
    Public Sub TechnicalNoteOnTheDroppedShape()
        NewGame()
        Expect(Of frmTechnicals)(Sub(f)
                                     f.txtTechnicals.Text = "Bench warning"
                                     f.cmdOk.PerformClick()
                                 End Sub)
        Drop("Technicals", 4, 2)
        ' The dropped shape keeps the name Technicals and carries the note typed in the dialog.
        Assert.Equal("""Bench warning""", Cell(1, "Technicals", "Prop.Note"))
    End Sub

    <Fact>
    Public Sub SubstitutionMarksTheNewFive()
        NewGame()
        Expect(Of frmStartingLineupE)(Sub(f)
                                          ' Index 0 of the floor is #4 and index 0 of the bench is
                                          ' #9, the only bench player, so the swap puts #9 on and
                                          ' takes #4 off.
                                          f.listFloor.SelectedIndex = 0
                                          f.listBench.SelectedIndex = 0
                                          f.cmdRL.PerformClick()
                                          f.cmdOk.PerformClick()
                                      End Sub)
        Press(W.btnSub)
        Assert.NotNull(W.LViewPlayersA.FindItemWithText("9", False, 0, False))
        Assert.Null(W.LViewPlayersA.FindItemWithText("4", False, 0, False))
        Assert.Equal("0", Cell(1, "Sheet.283", "Geometry1.NoLine"))
    End Sub

    <Fact>
    Public Sub QuartersThenOvertimeOnlyOnATie()
        NewGame()
        Ui(Sub() W.opt2ndQtr.Checked = True)
        ' Two line-up confirmations with no change, one per team, for the line-up dialogs that
        ' come next.
        Lineup(0)
        Lineup(0)
        Press(W.pictSecond)
        Ui(Sub() W.opt4thQtr.Checked = True)
        ' The quarter checked in the window is written to team B's page as well.
        Assert.Equal("4", Cell(2, "Score Sheet", "User.CurrentQuarter"))
        GameTime()
        Press(W.btn2Points, 0)
        ' Team A leads 2 to 0, so overtime is refused with a message.
        Press(W.pictOT)
        Assert.Equal("Game score of Team A and Team B must be tied to proceed to overtime!", Messages(Messages.Count - 1))
        Ui(Sub() W.TabControl1.SelectedIndex = 1)
        GameTime()
        Press(W.btn2Points, 0)
        ' Team B's two points tie the game at 2, so ending the game moves to quarter 5 and checks
        ' the first overtime instead.
        Press(W.btnEndGame)
        Assert.Equal("5", Cell(1, "Score Sheet", "User.CurrentQuarter"))
        Assert.True(W.opt1stOT.Checked)
    End Sub

    ' A new game with team A two points up, in the 4th quarter.
    Private Sub FourthQuarterTwoUp()
        NewGame()
        GameTime()
        Press(W.btn2Points, 0)
        Ui(Sub() W.opt4thQtr.Checked = True)
    End Sub

    <Fact>
    Public Sub EndOfGameLocksTheBook()
        FourthQuarterTwoUp()
        Press(W.btnEndGame)
        Assert.Equal("1", Cell(2, "Score Sheet", "User.GameEnded"))
        Assert.Equal("2", Cell(1, "Sheet.575", "User.Total"))
        Press(W.btn2Points, 0)
        ' After the end a scoring press changes nothing: the total stays 2.
        Assert.Equal("2", Cell(1, "Score Sheet", "User.TotalScore"))
    End Sub

    <Fact>
    Public Sub EndOfGameAfterARefreshInTheFourthQuarter()
        FourthQuarterTwoUp()
        Reopen()
        Press(W.btnEndGame)
        Assert.Equal("1", Cell(2, "Score Sheet", "User.GameEnded"))
    End Sub

    <Fact>
    Public Sub StartingLineupBeforeTipOffOnly()
        NewGame()
        Reopen()
        ' #16 exists only in the database; the reopened drawing knows nothing of it until the
        ' line-up places it.
        AddPlayer(1, 16)
        Expect(Of frmStartingLineupE)(Sub(f)
                                          f.listFloor.SelectedIndex = 4
                                          ' The bench index is looked up by the entry text, name
                                          ' then number in brackets, since #16 is added last.
                                          f.listBench.SelectedIndex = f.listBench.Items.IndexOf("P16 (16)")
                                          f.cmdRL.PerformClick()
                                          f.cmdOk.PerformClick()
                                      End Sub)
        Ui(Sub() W.TeamAToolStripMenuItem.PerformClick())
        Assert.Equal("16", Cell(1, "Sheet.188", "Prop.Number"))
        ' #16 replaces the fifth floor player, so the list still holds five.
        Assert.Equal(5, W.LViewPlayersA.Items.Count)
        Assert.Equal("0", Cell(1, "Sheet.284", "Geometry1.NoLine"))
        GameTime()
        Press(W.btn2Points, 0)
        Ui(Sub() W.TeamAToolStripMenuItem.PerformClick())
        Assert.Equal("Cannot configure Shape data ones the game started!", Messages(Messages.Count - 1))
    End Sub

    <Fact>
    Public Sub TeamTabShowsThatTeamsPage()
        NewGame()
        Ui(Sub() W.TabControl1.SelectedIndex = 1)
        ' Selecting a tab makes that team's page active.
        Assert.Equal("Team B", App.ActivePage.Name)
        Ui(Sub() W.TabControl1.SelectedIndex = 0)
        Assert.Equal("Team A", App.ActivePage.Name)
    End Sub

    <Fact>
    Public Sub HeaderAndTotalsFollowTheSheet()
        NewGame()
        SetCell(2, "Score Sheet", "Prop.Referee", """Rex""")
        SetCell(2, "Score Sheet", "User.FTA2", "4")
        SetCell(2, "Score Sheet", "User.Score2", "7")
        SetCell(1, "Score Sheet", "User.CurrentQuarter", "3")
        Assert.Equal("""Rex""", Cell(2, "Sheet.611", "User.VisText"))
        ' Team B's free-throw attempts, set to 4 directly in the cell, show as 0 made out of 4.
        Assert.Equal("""0 - 4""", Cell(2, "Sheet.546", "User.VisText"))
        Assert.Equal("7", W.lblsecondHalfB.Text)
        ' The quarter written on team A's page checks the matching option in the window.
        Assert.True(W.opt3rdQtr.Checked)
    End Sub

    <Fact>
    Public Sub SaveClearsTheFlagsAndClosingClosesTheWindow()
        NewGame()
        Assert.Equal("1", Cell(2, "Score Sheet", "User.Enabled"))
        Ui(Sub() App.Save(App.ActiveDocument, "EGame.vsd"))
        Assert.Equal("0", Cell(1, "Score Sheet", "User.Enabled"))
        Assert.Equal("0", Cell(2, "Score Sheet", "User.Enabled"))
        ' Saved again while another drawing is the active one.
        SetCell(1, "Score Sheet", "User.Enabled", "1")
        SetCell(2, "Score Sheet", "User.Enabled", "1")
        Dim game = App.ActiveDocument
        ' Opening a blank drawing makes it the active document, so the next save acts on one that
        ' is not active.
        Ui(Sub() App.Documents.OpenEx("", 0))
        Ui(Sub() App.Save(game))
        ' The flags of both pages of the saved game are cleared even though another drawing was
        ' active.
        Assert.Equal({"0", "0"}, {game.Pages(1).Shapes("Score Sheet").Cells("User.Enabled").Formula, game.Pages(2).Shapes("Score Sheet").Cells("User.Enabled").Formula})
        Ui(Sub() App.Close(App.ActiveDocument))
        Ui(Sub() App.Close(game))
        ' Closing the game disposes its action window.
        Assert.True(W.IsDisposed)
    End Sub

    <Fact>
    Public Sub DropsCountOnlyOnAPlayersRowAndNoSixthFoul()
        NewGame()
        ' Neither drop counts: the first is off row 0 at x = 9, the second on row 6, where team A
        ' has no player; no foul dialog is queued for them.
        Drop("Foul", 9, RowY(0))
        Drop("Foul", 4, RowY(6))
        ' Player on Sheet.184 is set to five fouls, so the next foul on row 2 must be refused.
        SetCell(1, "Sheet.184", "User.TotalFouls", "5")
        Expect(Of frmFoul)(Sub(f) f.cmdOk.PerformClick())
        Drop("Foul", 4, RowY(2))
        Assert.Equal("Cannot continue because player has reached the maximum fouls allowed!", Messages(Messages.Count - 1))
        Assert.Equal("5", Cell(1, "Sheet.184", "User.TotalFouls"))
        Expect(Of frmFoul)(Sub(f) f.cmdOk.PerformClick())
        ' RowY(2) + 0.2 = 9.075 lies 0.05 from row 1's centre at 9.125, so the foul goes to row 1,
        ' the row RowY(1) reached in the free-throw test.
        Drop("Foul", 4, RowY(2) + 0.2)
        Assert.Equal("1", Cell(1, "Sheet.183", "User.TotalFouls"))
        ' Every dropped Foul shape, counted or refused, is removed from the page.
        Assert.Empty(App.ActivePage.Shapes.List.FindAll(Function(s) s.Name Like "Foul*"))
    End Sub
End Class
