''' <summary>
''' Collects the header details of a score sheet (conference, site, officials, the two teams with
''' their IDs and coaches, date, time and game type) and passes them back through shared globals. On
''' load it fills nine lookup tables into the dataset. When LoadCND is 1, it also prefills every
''' control from PassedDataJ and GameType. OK runs isInputValid, copies the controls into ScoreDataJ
''' and GameType, and clears isCanceled before closing; Cancel sets isCanceled and closes. Each add
''' button opens a child dialog for a new record and, if that dialog cleared isCanceled, reloads the
''' matching table and shows a shared value such as GetConference.
''' </summary>
Public Class frmScoreSheetDataJ
    ''' <summary>
    ''' Chooses which team combo receives a newly added team: 1 for team A, 2 for team B. It is set
    ''' to 1 on load and changes whenever either team combo loses focus, so it names the last team
    ''' box the user left.
    ''' </summary>
    Dim TeamFocus As Integer
    ''' <summary>
    ''' Must be set by the caller before the form is shown, because Load reads it. A value of 1
    ''' prefills the controls from PassedDataJ and GameType; any other value keeps the defaults and
    ''' enables both team combos and the add-team button.
    ''' </summary>
    Public LoadCND As Integer

    Private Sub frmScoreSheetDataJ_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
      ' Any error from closing the splash screen is ignored. This handler runs on every
      ' activation, not just the first, so repeated close calls rely on this to pass silently.
      On Error Resume Next
      Call Common.SplashScreen.Close()

    End Sub


    Private Sub frmScoreSheetDataJ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sizes the form so its bottom edge sits 40 pixels below the Cancel button. For example, a
        ' button at Y 300 that is 25 high gives a height of 365.
        Me.Height = Me.cmdCancel.Location.Y + Me.cmdCancel.Height + 40
        ' Each lookup table is filled before LoadInfo runs, so the lists behind the combos are
        ' already loaded when their text is set from PassedDataJ.
        Me.TblTeamTableAdapter.Fill(Me.InformationDataSet.tblTeam)

        Me.TblShotClockTableAdapter.Fill(Me.InformationDataSet.tblShotClock)

        Me.TblTimerTableAdapter.Fill(Me.InformationDataSet.tblTimer)

        Me.TblAScorerTableAdapter.Fill(Me.InformationDataSet.tblAScorer)

        Me.TblScorerTableAdapter.Fill(Me.InformationDataSet.tblScorer)

        Me.TblSecondaryTableAdapter.Fill(Me.InformationDataSet.tblSecondary)

        Me.TblUmpireTableAdapter.Fill(Me.InformationDataSet.tblUmpire)

        Me.TblSiteTableAdapter.Fill(Me.InformationDataSet.tblSite)

        Me.TblConferenceTableAdapter.Fill(Me.InformationDataSet.tblConference)
        ' Date and time default to now; LoadInfo overwrites both when LoadCND is 1.
        dtDate.Value = Now
        dtTime.Value = Now
        Me.TeamFocus = 1

        If LoadCND = 1 Then
            Call LoadInfo()
            ' If both teams are already known, the add-team button is disabled. The team combos'
            ' enabled state is not changed in this branch.
            If Me.cboTeamA.Text <> "" And Me.cboTeamB.Text <> "" Then

                Me.cmdTeamA.Enabled = False
            End If
        Else
            Me.cboTeamA.Enabled = True
            Me.cboTeamB.Enabled = True
            Me.cmdTeamA.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Copies a saved sheet into the controls. Names go to the combos, numeric IDs to TextBox1
    ''' through TextBox10, and coach names to TextBox11 through TextBox14. These are the same slots
    ''' that cmdOk_Click reads back.
    ''' </summary>
    Sub LoadInfo()
        Me.cboConference.Text = PassedDataJ.ConferenceName
        Me.cboPlace.Text = PassedDataJ.Place
        Me.cboUmpire.Text = PassedDataJ.Umpire
        Me.cboSecondary.Text = PassedDataJ.Secondary
        Me.cboScoreKeeper.Text = PassedDataJ.ScoreKeeper
        Me.cboScorer.Text = PassedDataJ.Scorer
        Me.cboTimeKeeper.Text = PassedDataJ.Timekeeper
        Me.cbo24SecOptr.Text = PassedDataJ.Optr24Sec
        Me.dtTime.Value = PassedDataJ.GameTime
        Me.dtDate.Value = PassedDataJ.GameDate
        Me.cboTeamA.Text = PassedDataJ.TeamA
        Me.cboTeamB.Text = PassedDataJ.TeamB

        Me.TextBox1.Text = PassedDataJ.ConferenceNameID
        Me.TextBox2.Text = PassedDataJ.PlaceID
        Me.TextBox3.Text = PassedDataJ.UmpireID
        Me.TextBox4.Text = PassedDataJ.SecondaryID
        Me.TextBox5.Text = PassedDataJ.ScoreKeeperID
        Me.TextBox6.Text = PassedDataJ.ScorerID
        Me.TextBox7.Text = PassedDataJ.TimekeeperID
        Me.TextBox8.Text = PassedDataJ.Optr24SecID
        Me.TextBox9.Text = PassedDataJ.TeamAID
        Me.TextBox10.Text = PassedDataJ.TeamBID
        Me.TextBox11.Text = PassedDataJ.TeamACoach
        Me.TextBox12.Text = PassedDataJ.TeamBCoach
        Me.TextBox13.Text = PassedDataJ.TeamAACoach
        Me.TextBox14.Text = PassedDataJ.TeamBACoach
        ' Game type 1, 2 or 3 checks the matching radio button, and only type 3 carries a round
        ' count. Checking rb3 here also fires rb3_CheckedChanged, which enables UpDown1. Any other
        ' type value leaves the radios unchanged.
        If GameType.Type = 1 Then
            Me.rb1.Checked = True
        ElseIf GameType.Type = 2 Then
            Me.rb2.Checked = True
        ElseIf GameType.Type = 3 Then
            Me.rb3.Checked = True
            Me.UpDown1.Value = GameType.RoundTimes
        End If
    End Sub

    ''' <summary>
    ''' Checks the required combos in screen order and stops at the first empty one, showing a
    ''' critical message and focusing that box. Exit Function returns the function's implicit value,
    ''' which is False because it is never assigned, so ret only matters on the success path.
    ''' </summary>
    Public Function isInputValid() As Boolean
        Dim ret As Boolean = True

        If Me.cboConference.Text = "" Then
            Call MsgBox("入力情報が必要です！", MsgBoxStyle.Critical, "間違い")
            ret = False
            Me.cboConference.Focus()
            Exit Function
        End If

        If Me.cboPlace.Text = "" Then
            Call MsgBox("入力情報が必要です！", MsgBoxStyle.Critical, "間違い")
            ret = False
            Me.cboPlace.Focus()
            Exit Function
        End If

        If Me.cboUmpire.Text = "" Then
            Call MsgBox("入力情報が必要です！", MsgBoxStyle.Critical, "間違い")
            ret = False
            Me.cboUmpire.Focus()
            Exit Function
        End If

        If Me.cboSecondary.Text = "" Then
            Call MsgBox("入力情報が必要です！", MsgBoxStyle.Critical, "間違い")
            ret = False
            Me.cboSecondary.Focus()
            Exit Function
        End If

        If Me.cboScoreKeeper.Text = "" Then
            Call MsgBox("入力情報が必要です！", MsgBoxStyle.Critical, "間違い")
            ret = False
            Me.cboScoreKeeper.Focus()
            Exit Function
        End If

        If Me.cboScorer.Text = "" Then
            Call MsgBox("入力情報が必要です！", MsgBoxStyle.Critical, "間違い")
            ret = False
            Me.cboScorer.Focus()
            Exit Function
        End If

        If Me.cboTimeKeeper.Text = "" Then
            Call MsgBox("入力情報が必要です！", MsgBoxStyle.Critical, "間違い")
            ret = False
            Me.cboTimeKeeper.Focus()
            Exit Function
        End If

        If Me.cbo24SecOptr.Text = "" Then
            Call MsgBox("入力情報が必要です！", MsgBoxStyle.Critical, "間違い")
            ret = False
            Me.cbo24SecOptr.Focus()
            Exit Function
        End If

        If Me.cboTeamA.Text = "" Then
            Call MsgBox("入力情報が必要です！", MsgBoxStyle.Critical, "間違い")
            ret = False
            Me.cboTeamA.Focus()
            Exit Function
        End If

        If Me.cboTeamB.Text = "" Then
            Call MsgBox("入力情報が必要です！", MsgBoxStyle.Critical, "間違い")
            ret = False
            Me.cboTeamB.Focus()
            Exit Function
        End If

        ' Rejects the same team name on both sides; focus goes to team B so the second pick can be
        ' changed.
        If Me.cboTeamA.Text = Me.cboTeamB.Text Then
            Call MsgBox("チームAとチームBは、同じチーム名では利用できません！", MsgBoxStyle.Critical, "間違い")
            ret = False
            Me.cboTeamB.Focus()
            Exit Function
        End If

        Return ret
    End Function

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Setting isCanceled tells the caller the sheet data was not accepted.
        isCanceled = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs only when isInputValid passes. It writes into ScoreDataJ, a different global from the
    ''' PassedDataJ that LoadInfo reads.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        If isInputValid() Then
            ScoreDataJ.ConferenceName = cboConference.Text
            ScoreDataJ.Place = cboPlace.Text
            ScoreDataJ.Umpire = cboUmpire.Text
            ScoreDataJ.Secondary = cboSecondary.Text
            ScoreDataJ.ScoreKeeper = cboScoreKeeper.Text
            ScoreDataJ.Scorer = cboScorer.Text
            ScoreDataJ.Timekeeper = cboTimeKeeper.Text
            ScoreDataJ.Optr24Sec = cbo24SecOptr.Text
            ScoreDataJ.GameTime = dtTime.Value
            ScoreDataJ.GameDate = dtDate.Value
            ScoreDataJ.TeamA = cboTeamA.Text
            ScoreDataJ.TeamB = cboTeamB.Text
            ' CInt raises an InvalidCastException when an ID box is empty or not numeric.
            ' isInputValid checks only the combos, not these boxes.
            ScoreDataJ.ConferenceNameID = CInt(TextBox1.Text)
            ScoreDataJ.PlaceID = CInt(TextBox2.Text)
            ScoreDataJ.UmpireID = CInt(TextBox3.Text)
            ScoreDataJ.SecondaryID = CInt(TextBox4.Text)
            ScoreDataJ.ScoreKeeperID = CInt(TextBox5.Text)
            ScoreDataJ.ScorerID = CInt(TextBox6.Text)
            ScoreDataJ.TimekeeperID = CInt(TextBox7.Text)
            ScoreDataJ.Optr24SecID = CInt(TextBox8.Text)
            ScoreDataJ.TeamAID = CInt(TextBox9.Text)
            ScoreDataJ.TeamBID = CInt(TextBox10.Text)
            ScoreDataJ.TeamACoach = TextBox11.Text
            ScoreDataJ.TeamBCoach = TextBox12.Text
            ScoreDataJ.TeamAACoach = TextBox13.Text
            ScoreDataJ.TeamBACoach = TextBox14.Text
            ' If no radio is checked, GameType keeps its previous values. RoundTimes is written
            ' only for type 3, so types 1 and 2 keep whatever round count was already stored.
            If rb1.Checked = True Then
                GameType.Type = 1
            ElseIf rb2.Checked = True Then
                GameType.Type = 2
            ElseIf rb3.Checked = True Then
                GameType.Type = 3
                ' UpDown1.Value is a Decimal; CInt rounds it to the nearest whole number, with
                ' halves going to the even number.
                GameType.RoundTimes = CInt(UpDown1.Value)

            End If

            ' Cleared only after every value has been copied, so the caller sees acceptance
            ' together with the new data.
            isCanceled = False
            Me.Close()
        End If
    End Sub

    Private Sub cmdAddConference_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddConference.Click
        Dim frmMyForm As New frmConferenceJ
        ' The child dialog must clear isCanceled for the list to be reloaded; if it stays True,
        ' the add counts as cancelled. It is set back to True afterwards, so that closing this form
        ' by its close box still counts as cancelled.
        isCanceled = True
        'This is new item
        frmMyForm.LoadCND = 1
        ' ClickNew is called on the dialog while it is still hidden, before ShowDialog blocks
        ' until the dialog closes.
        frmMyForm.ClickNew()
        frmMyForm.ShowDialog()
        If isCanceled = False Then
            Me.TblConferenceTableAdapter.Fill(Me.InformationDataSet.tblConference)
            Me.cboConference.Refresh()
            ' The refilled list now holds the new row, and GetConference supplies the name to
            ' select.
            Me.cboConference.Text = GetConference
        End If
        isCanceled = True

    End Sub

    ''' <summary>
    ''' Uses the same pattern as the conference button, for sites: tblSite is reloaded and GetSite
    ''' is shown.
    ''' </summary>
    Private Sub cmdPlace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlace.Click

        Dim frmMyForm As New frmSiteJ
        isCanceled = True
        'This is new item
        frmMyForm.LoadCND = 1
        frmMyForm.ClickNew()
        frmMyForm.ShowDialog()
        If isCanceled = False Then
            Me.TblSiteTableAdapter.Fill(Me.InformationDataSet.tblSite)
            Me.cboPlace.Refresh()
            Me.cboPlace.Text = GetSite
        End If
        isCanceled = True

    End Sub

    ''' <summary>
    ''' Uses the same pattern for the umpire list, reloading tblUmpire and showing GetUmpire.
    ''' </summary>
    Private Sub cmdUmpire_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUmpire.Click

        Dim frmMyForm As New frmUmpire
        isCanceled = True
        'This is new item
        frmMyForm.LoadCND = 1
        frmMyForm.ClickNew()
        frmMyForm.ShowDialog()
        If isCanceled = False Then
            Me.TblUmpireTableAdapter.Fill(Me.InformationDataSet.tblUmpire)
            Me.cboUmpire.Refresh()
            Me.cboUmpire.Text = GetUmpire
        End If
        isCanceled = True

    End Sub

    ''' <summary>
    ''' Uses the same pattern for the secondary list, reloading tblSecondary and showing
    ''' GetSecondary.
    ''' </summary>
    Private Sub cmdSecondary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSecondary.Click

        Dim frmMyForm As New frmSecondary
        isCanceled = True
        'This is new item
        frmMyForm.LoadCND = 1
        frmMyForm.ClickNew()
        frmMyForm.ShowDialog()
        If isCanceled = False Then
            Me.TblSecondaryTableAdapter.Fill(Me.InformationDataSet.tblSecondary)
            Me.cboSecondary.Refresh()
            Me.cboSecondary.Text = GetSecondary
        End If
        isCanceled = True

    End Sub

    ''' <summary>
    ''' The score keeper button reloads tblScorer and reads GetScorer, while the scorer button below
    ''' uses tblAScorer and GetAScorer. Keep each pair together when changing either handler.
    ''' </summary>
    Private Sub cmdScoreKeeper_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdScoreKeeper.Click

        Dim frmMyForm As New frmScoreKeeper
        isCanceled = True
        'This is new item
        frmMyForm.LoadCND = 1
        frmMyForm.ClickNew()
        frmMyForm.ShowDialog()
        If isCanceled = False Then
            Me.TblScorerTableAdapter.Fill(Me.InformationDataSet.tblScorer)
            Me.cboScoreKeeper.Refresh()
            Me.cboScoreKeeper.Text = GetScorer
        End If
        isCanceled = True

    End Sub

    Private Sub cmdScorer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdScorer.Click

        Dim frmMyForm As New frmAScoreKeeper
        isCanceled = True
        'This is new item
        frmMyForm.LoadCND = 1
        frmMyForm.ClickNew()
        frmMyForm.ShowDialog()
        If isCanceled = False Then
            Me.TblAScorerTableAdapter.Fill(Me.InformationDataSet.tblAScorer)
            Me.cboScorer.Refresh()
            Me.cboScorer.Text = GetAScorer
        End If
        isCanceled = True

    End Sub

    ''' <summary>
    ''' Uses the same pattern for timekeepers, reloading tblTimer and showing GetTimer.
    ''' </summary>
    Private Sub cmdTimeKeeper_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTimeKeeper.Click

        Dim frmMyForm As New frmTimeKeeper
        isCanceled = True
        'This is new item
        frmMyForm.LoadCND = 1
        frmMyForm.ClickNew()
        frmMyForm.ShowDialog()
        If isCanceled = False Then
            Me.TblTimerTableAdapter.Fill(Me.InformationDataSet.tblTimer)
            Me.cboTimeKeeper.Refresh()
            Me.cboTimeKeeper.Text = GetTimer
        End If
        isCanceled = True

    End Sub

    ''' <summary>
    ''' Uses the same pattern for the shot clock operator, reloading tblShotClock and showing
    ''' GetShotClock.
    ''' </summary>
    Private Sub cmd24SecOptr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd24SecOptr.Click

        Dim frmMyForm As New frm24SecOperator
        isCanceled = True
        'This is new item
        frmMyForm.LoadCND = 1
        frmMyForm.ClickNew()
        frmMyForm.ShowDialog()
        If isCanceled = False Then
            Me.TblShotClockTableAdapter.Fill(Me.InformationDataSet.tblShotClock)
            Me.cbo24SecOptr.Refresh()
            Me.cbo24SecOptr.Text = GetShotClock
        End If
        isCanceled = True

    End Sub

    ''' <summary>
    ''' Adds a team and places it in whichever combo TeamFocus names. Clicking the button moves
    ''' focus off the combo the user was in, so that combo's LostFocus handler has already set
    ''' TeamFocus.
    ''' </summary>
    Private Sub cmdTeamA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTeamA.Click

        Dim CurTeamA, CurteamB As String

        Dim frmMyForm As New frmTeamJ
        isCanceled = True
        'This is new item
        frmMyForm.LoadCND = 1
        frmMyForm.ClickNew()
        frmMyForm.ShowDialog()
        If isCanceled = False Then
            ' Both texts are saved before the team table is refilled, so the combo that does not
            ' receive the new team can be given its old text back.
            CurTeamA = cboTeamA.Text
            CurteamB = cboTeamB.Text

            Me.TblTeamTableAdapter.Fill(Me.InformationDataSet.tblTeam)
            If TeamFocus = 1 Then
                Me.cboTeamA.Refresh()
                Me.cboTeamA.Text = GetTeam
                ' Focus moves to team B, the next box to fill. When focus later leaves B,
                ' TeamFocus becomes 2, so the next added team lands in B.
                Me.cboTeamB.Focus()
                Me.cboTeamB.Text = CurteamB
            ElseIf TeamFocus = 2 Then
                Me.cboTeamB.Refresh()
                Me.cboTeamB.Text = GetTeam
                Me.cboTeamA.Text = CurTeamA


            End If
        End If
        ' Reset so that closing this form by its close box still counts as cancelled.
        isCanceled = True


    End Sub

    Private Sub cboTeamA_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTeamA.LostFocus
        TeamFocus = 1
    End Sub

    Private Sub cboTeamA_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTeamA.SelectedIndexChanged

    End Sub

    Private Sub cboTeamB_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTeamB.LostFocus
        TeamFocus = 2
    End Sub

    Private Sub cboTeamB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTeamB.SelectedIndexChanged

    End Sub

    Private Sub bnHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bnHELP.Click
        ' GetAddInPath's result is joined directly to the file name, so it has to end with a path
        ' separator. Help opens at the topic named Score Sheet Data.
        System.Windows.Forms.Help.ShowHelp(Me, GetAddInPath() & "Help.hlp", HelpNavigator.Topic, "Score Sheet Data")

    End Sub

    ''' <summary>
    ''' CheckedChanged fires for the radio being cleared as well as the one being set, so each
    ''' handler acts only when its own radio is now checked. Choosing rb1 or rb2 disables UpDown1.
    ''' </summary>
    Private Sub rb1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb1.CheckedChanged
        If rb1.Checked = True Then
            Me.UpDown1.Enabled = False
        End If
    End Sub

    Private Sub rb2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb2.CheckedChanged
        If rb2.Checked = True Then
            Me.UpDown1.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' UpDown1 is enabled only while rb3 is checked, because only game type 3 stores a round count.
    ''' </summary>
    Private Sub rb3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb3.CheckedChanged
        If rb3.Checked = True Then
            Me.UpDown1.Enabled = True

        End If
    End Sub
End Class
