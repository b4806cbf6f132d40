Imports System.Collections.Generic
Imports System.Linq
Imports System.Reflection
Imports Microsoft.Win32
Imports Mono.Data.Sqlite
Imports ScoreBook

' The data jobs (teams, rosters, officials, sites, conferences and their search dialogs), each
' reached as the user reaches it: the action windows' menus and the game-data dialogs' "+" buttons.
Public Class DataTests
    Private Shared Failed As Exception

    ''' <summary>A control or menu item of a form, by its designer name.</summary>
    Private Shared Function C(f As Object, name As String) As Object
        Return f.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(f)
    End Function

    ''' <summary>Answers the next dialog of this form type with the steps, run inside the dialog so that the
    ''' dialogs and message boxes they open are answered too.</summary>
    Private Shared Sub Answer(form As String, steps As Action(Of Object))
        Dim act As Action(Of Form) = Sub(f)
                                         f.BeginInvoke(New MethodInvoker(Sub()
                                                                             Try
                                                                                 steps(f)
                                                                             Catch ex As Exception
                                                                                 If Failed Is Nothing Then Failed = ex
                                                                                 f.Close()
                                                                             End Try
                                                                         End Sub))
                                     End Sub
        Dim t = GetType(frmTimer).Assembly.GetType("ScoreBook." & form)
        GetType(Harness).GetMethod("Expect").MakeGenericMethod(t).Invoke(Nothing, {act})
    End Sub

    ''' <summary>Types into a search dialog (its box must be wide enough to click), keeps how many rows it then lists, sees
    ''' the name in the first, and takes the current one (OK or Delete).</summary>
    Private Shared Sub Search(form As String, text As String, found As List(Of Integer))
        Answer(form, Sub(s)
                         If C(s, "ToolStripTextBox1").Bounds.Width < 100 Then Throw New Exception(form & ": no room to type the search")
                         C(s, "ToolStripTextBox1").Text = text
                         found.Add(C(s, "DataGrid").Rows.Count)
                         Dim cells = DirectCast(C(s, "DataGrid"), DataGridView).Rows(0).Cells.Cast(Of DataGridViewCell)()
                         If Not cells.Any(Function(c) c.Visible AndAlso CStr(c.FormattedValue).StartsWith(text, StringComparison.OrdinalIgnoreCase)) Then Throw New Exception(form & " does not show the name")
                         If C(s, "cmdOk").Visible Then C(s, "cmdOk").PerformClick() Else C(s, "cmdDelete").PerformClick()
                     End Sub)
    End Sub

    ''' <summary>Runs the user's action and reports a failed answer.</summary>
    Private Shared Sub Run(act As Action)
        Failed = Nothing
        act()
        If Failed IsNot Nothing Then Throw Failed
    End Sub

    ''' <summary>Clicks an action window's menu item (a new E or J window).</summary>
    Private Shared Sub Menu(book As String, item As String)
        Run(Sub() Ui(Sub()
                         Using w = If(book = "E", New frmActionWindow(), CType(New frmActionWindowJ(), Form))
                             C(w, item).PerformClick()
                         End Using
                     End Sub))
    End Sub

    ''' <summary>The rows of a query as "first second" pairs, from the database itself.</summary>
    Private Shared Function Rows(sql As String) As String
        Dim l As New List(Of String)
        Using cn As New SqliteConnection("Data Source=Information.mdb")
            cn.Open()
            Using cmd = cn.CreateCommand()
                cmd.CommandText = sql
                Using r = cmd.ExecuteReader()
                    While r.Read()
                        l.Add(r(0) & " " & r(1))
                    End While
                End Using
            End Using
        End Using
        Return String.Join(", ", l)
    End Function

    ' Each official, site and conference: add, a duplicate in other case, an empty name, a second name; then edit (picked
    ' in the search dialog by the start of the name) first into the other's name, then a new one;
    ' then delete the other.
    <Theory>
    <InlineData("E", "TimerOfficialToolStripMenuItem", "frmTimer", "txtTimer", "frmSearchTimer", "frmSearchTimer", "tblTimer")>
    <InlineData("J", "ToolStripMenuItem8", "frmTimeKeeper", "txtTimer", "frmSearchTimerJ", "frmSearchTimerJ", "tblTimer")>
    <InlineData("E", "ScorerOfficialToolStripMenuItem", "frmScorer", "txtScorer", "frmSearchScorer", "frmSearchScorer", "tblScorer")>
    <InlineData("J", "ToolStripMenuItem6", "frmScoreKeeper", "txtScorer", "frmSearchScorerJ", "frmSearchScorer", "tblScorer")>
    <InlineData("J", "ToolStripMenuItem7", "frmAScoreKeeper", "txtScorer", "frmSearchAScorer", "frmSearchAScorer", "tblAScorer")>
    <InlineData("E", "ShotClockOfficialToolStripMenuItem1", "frmShotClock", "txtShotClock", "frmSearchShotClock", "frmSearchShotClock", "tblShotClock")>
    <InlineData("J", "ToolStripMenuItem9", "frm24SecOperator", "txtShotClock", "frmSearchShotClockJ", "frmSearchShotClockJ", "tblShotClock")>
    <InlineData("E", "RefereeOfficialToolStripMenuItem", "frmReferee", "txtUmpire", "frmSearchUmpire", "frmSearchUmpire", "tblUmpire")>
    <InlineData("J", "ToolStripMenuItem4", "frmUmpire", "txtUmpire", "frmSearchUmpire", "frmSearchUmpire", "tblUmpire")>
    <InlineData("E", "FirstUmpireOfficialToolStripMenuItem", "frmFirstUmpire", "txtUmpire", "frmSearchSecondary", "frmSearchSecondary", "tblSecondary")>
    <InlineData("J", "ToolStripMenuItem5", "frmSecondary", "txtSecondary", "frmSearchSecondary", "frmSearchSecondary", "tblSecondary")>
    <InlineData("E", "SecondUmpireOfficialToolStripMenuItem", "frmSecondUmpire", "txtSecondary", "frmSearchTertiary", "frmSearchTertiary", "tblTertiary")>
    <InlineData("J", "ToolStripMenuItem3", "frmConferenceJ", "txtConference", "frmSearchConference", "frmSearchConference", "tblConference")>
    <InlineData("E", "GameSiteToolStripMenuItem", "frmSite", "txtSite", "frmSearchSite", "frmSearchSite", "tblSite")>
    <InlineData("J", "GameSiteToolStripMenuItem", "frmSiteJ", "txtSite", "frmSearchSiteJ", "frmSearchSiteJ", "tblSite")>
    Public Sub OfficialIsAddedFoundEditedAndDeleted(book As String, item As String, form As String, box As String, editSearch As String, deleteSearch As String, table As String)
        StartAddIn()
        If table = "tblTertiary" Then Database.AddSecondary("Bob Bell") ' a first umpire: not the second umpires' to edit
        Dim found As New List(Of Integer), trace As New List(Of String), said As New List(Of String)
        Answer(form, Sub(f)
                         For Each name In {"Ann Lee", "ANN LEE", " ", "Bob Day", "*edit", "bob day", "Ann Smith", "*delete"}
                             If name = "*edit" Then C(f, "cmdEdit").PerformClick() : Continue For
                             If name = "*delete" Then
                                 C(f, "cmdDelete").PerformClick()
                             Else
                                 If C(f, "cmdNew").Visible Then C(f, "cmdNew").PerformClick()
                                 C(f, box).Text = name
                                 C(f, "cmdSave").PerformClick()
                             End If
                             trace.Add(Rows("SELECT * FROM " & table))
                             said.Add(Messages(Messages.Count - 1))
                         Next
                         C(f, "cmdClose").PerformClick()
                     End Sub)
        Search(editSearch, "ann", found)
        Search(deleteSearch, "Bo", found)
        Menu(book, item)
        Assert.Equal({"1 Ann Lee", "1 Ann Lee", "1 Ann Lee", "1 Ann Lee, 2 Bob Day", "1 Ann Lee, 2 Bob Day", "1 Ann Smith, 2 Bob Day", "1 Ann Smith"}, trace)
        Assert.Equal({1, 1}, found)
        ' One message per step, plus the delete's question; the refusals are not the success messages.
        Assert.Equal(8, Messages.Count)
        Assert.DoesNotContain(said(0), {said(1), said(2), said(4)})
        Assert.DoesNotContain(said(5), {said(1), said(2), said(4)})
        Assert.NotEqual(said(1), said(2))
    End Sub

    ' A search that lists no row takes none: Delete then counts as cancel and deletes nothing.
    ' A typed wildcard is taken as it stands.
    <Fact>
    Public Sub SearchThatListsNothingDeletesNothing()
        StartAddIn()
        Database.AddTimer("Ann Lee")
        Database.AddTimer("Bob Day")
        Dim listed = -1, starred = -1
        Answer("frmTimer", Sub(f)
                               C(f, "cmdDelete").PerformClick()
                               C(f, "cmdClose").PerformClick()
                           End Sub)
        Answer("frmSearchTimer", Sub(s)
                                     C(s, "ToolStripTextBox1").Text = "A*"
                                     starred = C(s, "DataGrid").Rows.Count
                                     C(s, "ToolStripTextBox1").Text = "zzz"
                                     listed = C(s, "DataGrid").Rows.Count
                                     C(s, "cmdDelete").PerformClick()
                                 End Sub)
        Menu("E", "TimerOfficialToolStripMenuItem")
        Assert.Equal({0, 0}, {starred, listed})
        Assert.Equal("1 Ann Lee, 2 Bob Day", Rows("SELECT * FROM tblTimer"))
    End Sub

    ' A team is refused without name, without coach and as a duplicate in other case, then added,
    ' with the offer of a roster (one player added there); then edited and deleted through the search.
    <Theory>
    <InlineData("E", "frmTeams", "frmPlayers", "frmSearchTeam")>
    <InlineData("J", "frmTeamJ", "frmPlayersJ", "frmSearchTeamJ")>
    Public Sub TeamIsAddedWithItsRosterThenEditedAndDeleted(book As String, form As String, players As String, finder As String)
        StartAddIn()
        Database.AddTeam("Hawks", "Hal", "")
        Dim found As New List(Of Integer), counts As New List(Of Integer), roster = ""
        Answer(form, Sub(f)
                         For Each t In {"|", "Eagles|", "HAWKS|Ed", "Eagles|Ed"}
                             C(f, "txtTeam").Text = t.Split("|"c)(0)
                             C(f, "txtCoach").Text = t.Split("|"c)(1)
                             C(f, "cmdSave").PerformClick()
                             counts.Add(Messages.Count)
                         Next
                     End Sub)
        Answer(players, Sub(f)
                            roster = C(f, "cboTeams").Text
                            C(f, "txtPlayer").Text = "Ann"
                            C(f, "txtJersey").Text = "4"
                            C(f, "cboPosition").SelectedIndex = 0
                            C(f, "cmdSave").PerformClick()
                            C(f, "cmdClose").PerformClick()
                        End Sub)
        Menu(book, "AddTeamToolStripMenuItem1")
        Assert.Equal({1, 2, 3, 3}, counts)
        Assert.Equal("Eagles", roster)
        Assert.Equal("Ann Eagles", Rows("SELECT Player_Name, Team_Name FROM qryTeamPlayers"))
        Search(finder, "ea", found)
        Answer(form, Sub(f)
                         C(f, "txtTeam").Text = "Eagles II"
                         C(f, "cmdSave").PerformClick()
                     End Sub)
        Menu(book, "EditTeamToolStripMenuItem")
        Assert.Equal("1 Hawks, 2 Eagles II", Rows("SELECT TeamID, Team_Name FROM tblTeam"))
        Search(finder, "Ea", found)
        Menu(book, "DeleteTeamToolStripMenuItem1")
        Assert.Equal("1 Hawks", Rows("SELECT TeamID, Team_Name FROM tblTeam"))
        Assert.Equal({1, 1}, found)
    End Sub

    ' A jersey number once per team (the same number in another team), a name once (a message
    ' says so), name and number required; the edit and the delete reach the player picked in the search.
    <Theory>
    <InlineData("E", "frmPlayers", "frmSearchPlayer")>
    <InlineData("J", "frmPlayersJ", "frmSearchPlayerJ")>
    Public Sub RosterKeepsNumbersOncePerTeam(book As String, form As String, finder As String)
        StartAddIn()
        Database.AddTeam("Hawks", "Hal", "")
        Database.AddTeam("Eagles", "Ed", "")
        Dim found As New List(Of Integer), trace As New List(Of String), heard As New List(Of Integer)
        Const Roster = "SELECT Player_Name || ' ' || Player_No, Team_Name FROM qryTeamPlayers ORDER BY PlayerID"
        Dim Save = Sub(f As Object, p As String)
                       Dim v = p.Split(" "c)
                       If C(f, "cmdNew").Visible Then C(f, "cmdNew").PerformClick()
                       C(f, "txtPlayer").Text = v(0)
                       C(f, "txtJersey").Text = v(1)
                       C(f, "cboTeams").Text = v(2)
                       C(f, "cboPosition").SelectedIndex = 1
                       C(f, "cmdSave").PerformClick()
                       trace.Add(Rows(Roster))
                       heard.Add(Messages.Count)
                   End Sub
        Answer(form, Sub(f)
                         For Each p In {"Ann 4 Hawks", "Bob 4 Hawks", "Bob 4 Eagles", "ANN 5 Hawks", " 5 Hawks", "Cy x Hawks"}
                             Save(f, p)
                         Next
                         C(f, "cmdCancel").PerformClick()
                         C(f, "cmdClose").PerformClick()
                     End Sub)
        Menu(book, "AddPlayerToolStripMenuItem5")
        Search(finder, "Bob", found)
        Answer(form, Sub(f)
                         For Each p In {"ann 4 Eagles", "Bob 4 Hawks", "Bob 7 Hawks"}
                             Save(f, p)
                         Next
                         C(f, "cmdClose").PerformClick()
                     End Sub)
        Menu(book, "EditPlayerToolStripMenuItem4")
        Search(finder, "Ann", found)
        Menu(book, "DeletePlayerToolStripMenuItem5")
        Dim two = "Ann 4 Hawks, Bob 4 Eagles"
        Assert.Equal({"Ann 4 Hawks", "Ann 4 Hawks", two, two, two, two, two, two, "Ann 4 Hawks, Bob 7 Hawks"}, trace)
        Assert.Equal("Bob 7 Hawks", Rows(Roster))
        Assert.Equal({1, 1}, found)
        Assert.True(heard(3) > heard(2), "a second ANN is refused without a message")
    End Sub

    ' The game-data dialogs: each "+" opens its form ready for a new name; Save adds it and the list shows it.
    <Theory>
    <InlineData(2, "frmScoreSheetData", "Button1 frmSite txtSite cboSite", "cmdAddTimer frmTimer txtTimer cboTimer",
        "cmdAddScorer frmScorer txtScorer cboScorer", "cmdAddShotClocker frmShotClock txtShotClock cboShotClock",
        "cmdAddReferee frmReferee txtUmpire cboReferee", "cmdAddUmpire1 frmFirstUmpire txtUmpire cboUmpire1",
        "cmdAddUmpire2 frmSecondUmpire txtSecondary cboUmpire2", "cmdAddTeam frmTeams txtTeam cboTeamA")>
    <InlineData(1, "frmScoreSheetDataJ", "cmdAddConference frmConferenceJ txtConference cboConference", "cmdPlace frmSiteJ txtSite cboPlace",
        "cmdUmpire frmUmpire txtUmpire cboUmpire", "cmdSecondary frmSecondary txtSecondary cboSecondary",
        "cmdScoreKeeper frmScoreKeeper txtScorer cboScoreKeeper", "cmdScorer frmAScoreKeeper txtScorer cboScorer",
        "cmdTimeKeeper frmTimeKeeper txtTimer cboTimeKeeper", "cmd24SecOptr frm24SecOperator txtShotClock cbo24SecOptr",
        "cmdTeamA frmTeamJ txtTeam cboTeamA")>
    Public Sub PlusButtonsAddToTheGameDataLists(choice As Integer, dialog As String, ParamArray plus As String())
        ForgetTrial()
        StartAddIn()
        Expect(Of frmSerial)(Sub(f) f.Button1.PerformClick())
        Expect(Of frmChoice)(Sub(f)
                                 f.Choices(choice)
                                 f.cmdOk.PerformClick()
                             End Sub)
        Dim shown As New List(Of String)
        Answer(dialog, Sub(d)
                           For Each p In plus
                               Dim v = p.Split(" "c)
                               Answer(v(1), Sub(f)
                                                C(f, v(2)).Text = v(1)
                                                If v(2) = "txtTeam" Then C(f, "txtCoach").Text = "Coach"
                                                C(f, "cmdSave").PerformClick()
                                            End Sub)
                               C(d, v(3)).Focus()
                               C(d, v(0)).Focus()
                               C(d, v(0)).PerformClick()
                               shown.Add(C(d, v(3)).Text)
                           Next
                           C(d, "cmdCancel").PerformClick()
                       End Sub)
        Run(Sub() ClickMenu("Basketball score book"))
        Assert.Equal(Array.ConvertAll(plus, Function(p) p.Split(" "c)(1)), shown)
    End Sub
End Class
