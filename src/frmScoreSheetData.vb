''' <summary>
''' Collects a score sheet's header: the site, six officials, the date and time, and both teams with
''' their coaches and jersey colours. It copies these into the shared ScoreData and ScoreDataJ
''' records only after IsInputValid passes. On load it fills the lookup tables behind the combo
''' boxes, and when LoadCND is 1 it prefills the fields from PassedData. Each Add button opens an
''' entry dialog; if that dialog clears isCanceled, the matching table is refilled and the new name,
''' read from a shared Get value, goes into its combo. Pressing Enter moves focus along a fixed
''' chain that ends by running OKCLICK.
''' </summary>
Public Class frmScoreSheetData
    ''' <summary>
    ''' Tells cmdAddTeam_Click which team box gets a newly added team: 1 for Team A, 2 for Team B.
    ''' It starts at 1 on load and is then set by whichever team or colour box last lost focus.
    ''' </summary>
    Dim TeamFocus As Integer
    ''' <summary>
    ''' Set by the caller before the form is shown; only the value 1 makes the Load handler prefill
    ''' from PassedData.
    ''' </summary>
    Public LoadCND As Integer
    ''' <summary>
    ''' Checks the required fields in a fixed order and stops at the first problem, showing one
    ''' message and focusing that box. The order is site, timer, scorer, shot clock, referee, both
    ''' umpires, both teams and both colours, followed by the two pairwise checks. The coach boxes
    ''' and ID boxes are not checked, so they may be empty when OKCLICK runs.
    ''' </summary>
    Function IsInputValid() As Boolean
        IsInputValid = True

        ' A field counts as missing only when its text is exactly empty; a value typed but not
        ' picked from the list still passes.
        If cboSite.Text = "" Then
            MsgBox("Please enter game site first！", MsgBoxStyle.Critical, "Alert")
            IsInputValid = False
            cboSite.Focus()
            Exit Function
        End If
        If cboTimer.Text = "" Then
            MsgBox("Please enter timer official first！", MsgBoxStyle.Critical, "Alert")
            IsInputValid = False
            cboTimer.Focus()
            Exit Function
        End If
        If cboScorer.Text = "" Then
            MsgBox("Please enter scorer official first！", MsgBoxStyle.Critical, "Alert")
            IsInputValid = False
            cboScorer.Focus()
            Exit Function
        End If
        If cboShotClock.Text = "" Then
            MsgBox("Please enter shot clock official first！", MsgBoxStyle.Critical, "Alert")
            IsInputValid = False
            cboShotClock.Focus()
            Exit Function
        End If
        If cboReferee.Text = "" Then
            MsgBox("Please enter referee official first！", MsgBoxStyle.Critical, "Alert")
            IsInputValid = False
            cboReferee.Focus()
            Exit Function
        End If
        If cboUmpire1.Text = "" Then
            MsgBox("Please enter first umpire official first！", MsgBoxStyle.Critical, "Alert")
            IsInputValid = False
            cboUmpire1.Focus()
            Exit Function
        End If
        If cboUmpire2.Text = "" Then
            MsgBox("Please enter second umpire official first！", MsgBoxStyle.Critical, "Alert")
            IsInputValid = False
            cboUmpire2.Focus()
            Exit Function
        End If
        If cboTeamA.Text = "" Then
            MsgBox("Please enter Team A！", MsgBoxStyle.Critical, "Alert")
            IsInputValid = False
            cboTeamA.Focus()

            Exit Function
        End If
        If cboTeamB.Text = "" Then
            MsgBox("Please enter Team B！", MsgBoxStyle.Critical, "Alert")
            IsInputValid = False
            cboTeamB.Focus()
            Exit Function
        End If
        If cboColorA.Text = "" Then
            MsgBox("Please ente jersey color of Team A first!", MsgBoxStyle.Critical, "Alert")
            IsInputValid = False
            cboColorA.Focus()
            Exit Function
        End If
        If cboColorB.Text = "" Then
            MsgBox("Please ente jersey color of Team B first!", MsgBoxStyle.Critical, "Alert")
            IsInputValid = False
            cboColorB.Focus()
            Exit Function
        End If

        ' Compares the displayed names, so entering "Lions" in both team boxes fails here and puts
        ' focus on the Team B box.
        If cboTeamA.Text = cboTeamB.Text Then
            MsgBox("Team A must not be equal to team B！", MsgBoxStyle.Critical, "Alert")
            IsInputValid = False
            cboTeamB.Focus()
            Exit Function
        End If
        ' Runs only after both colours are known to be non-empty; on a match, focus goes to the
        ' Team A colour box rather than Team B's.
        If cboColorA.Text = cboColorB.Text Then
            MsgBox("Jersey color of Team A must not be equal to the jersey color of team B！", MsgBoxStyle.Critical, "Alert")
            IsInputValid = False
            cboColorA.Focus()
            Exit Function
        End If

    End Function
    ''' <summary>
    ''' Shared by the OK button and by Enter in the Team B colour box, so both paths go through the
    ''' same validation before anything is written. When validation fails, nothing is copied and the
    ''' form stays open.
    ''' </summary>
    Sub OKCLICK()
        If IsInputValid() Then
            With ScoreData
                .Site = cboSite.Text
                .Timer = cboTimer.Text
                .Scorer = cboScorer.Text
                .ShotClock = cboShotClock.Text
                ' Date and time go into ScoreDataJ as two full DateTime values. dtTime still
                ' carries a date and dtDate a time of day, so readers must take only the relevant
                ' part.
                ScoreDataJ.GameTime = dtTime.Value
                ScoreDataJ.GameDate = dtDate.Value
                .Referee = cboReferee.Text
                .Umpire1 = cboUmpire1.Text
                .Umpire2 = cboUmpire2.Text
                .TeamA = cboTeamA.Text
                .TeamB = cboTeamB.Text
                .CoachA = TextBox11.Text
                .ACoachA = TextBox13.Text
                .CoachB = TextBox12.Text
                .ACoachB = TextBox14.Text
                .ColorA = cboColorA.Text
                .ColorB = cboColorB.Text
                ' Each ID box must hold text that CInt can convert. Text such as "12" becomes 12,
                ' but empty or non-numeric text makes CInt throw before the remaining fields are
                ' set and before isCanceled is cleared.
                .SiteID = CInt(txtSiteID.Text)
                .TimerID = CInt(txtTimerID.Text)
                .ScorerID = CInt(txtScorerID.Text)
                .ShotClockID = CInt(txtShotClockID.Text)
                .RefereeID = CInt(txtRefereeID.Text)
                .Umpire1ID = CInt(txtUmpire1ID.Text)
                .Umpire2ID = CInt(txtUmpire2ID.Text)
                .TeamAID = CInt(txtTeamAID.Text)
                .TeamBID = CInt(txtTeamBID.Text)
            End With
            ' This is the only place on this form that clears isCanceled; Cancel sets it to True,
            ' and the Add handlers reset it to True after their dialogs close.
            isCanceled = False
            Me.Close()
        End If
    End Sub
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        OKCLICK()
    End Sub


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Leaves ScoreData exactly as it was, since only OKCLICK writes to it.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        isCanceled = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter in a field moves focus to the next box: Team A goes to its colour box, not to Team B.
    ''' </summary>
    Private Sub cboTeam_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboTeamA.KeyPress
        If e.KeyChar = Chr(13) Then
            cboColorA.Focus()
        End If
    End Sub

   
    Private Sub cboSite_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboSite.KeyPress
        If e.KeyChar = Chr(13) Then
            cboTimer.Focus()
        End If
    End Sub

    Private Sub cboSite_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSite.SelectedIndexChanged

    End Sub

    Private Sub cboTimer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboTimer.KeyPress
        If e.KeyChar = Chr(13) Then
            cboScorer.Focus()
        End If
    End Sub

    Private Sub cboTimer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTimer.SelectedIndexChanged

    End Sub

    Private Sub cboScorer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboScorer.KeyPress
        If e.KeyChar = Chr(13) Then
            cboShotClock.Focus()
        End If
    End Sub

    Private Sub cboScorer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboScorer.SelectedIndexChanged

    End Sub

    Private Sub cboShotClock_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboShotClock.KeyPress
        If e.KeyChar = Chr(13) Then
            cboReferee.Focus()
        End If
    End Sub

    Private Sub cboShotClock_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboShotClock.SelectedIndexChanged

    End Sub

    Private Sub frmScoreSheetData_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The splash screen was never shown when the book was opened rather than made here.
        On Error Resume Next
        ' Activated fires each time the form regains focus, so this Close runs repeatedly. On
        ' Error Resume Next ignores any error it raises.
        Common.SplashScreen.Close()
    End Sub

    ''' <summary>
    ''' Fills every lookup table first so the combo boxes have their lists before LoadInfo sets
    ''' their text.
    ''' </summary>
    Private Sub frmScoreSheetData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.QryColorsTableAdapter.Fill(Me.InformationDataSet.qryColors)
        Me.TblTertiaryTableAdapter.Fill(Me.InformationDataSet.tblTertiary)
        Me.TblSecondaryTableAdapter.Fill(Me.InformationDataSet.tblSecondary)
        Me.TblUmpireTableAdapter.Fill(Me.InformationDataSet.tblUmpire)
        Me.TblShotClockTableAdapter.Fill(Me.InformationDataSet.tblShotClock)
        Me.TblScorerTableAdapter.Fill(Me.InformationDataSet.tblScorer)
        Me.TblTimerTableAdapter.Fill(Me.InformationDataSet.tblTimer)
        Me.TblSiteTableAdapter.Fill(Me.InformationDataSet.tblSite)
        Me.TblTeamTableAdapter.Fill(Me.InformationDataSet.tblTeam)
        ' Sizes the form to end 50 pixels below the Cancel button; for example, a button at Y =
        ' 400 with a height of 30 gives a form height of 480.
        Me.Height = cmdCancel.Location.Y + cmdCancel.Height + 50
        CloseButton.Disable(Me)
        ' Both pickers default to the current moment. LoadInfo overwrites them when LoadCND is 1.
        dtDate.Value = Now
        dtTime.Value = Now
        TeamFocus = 1
        If Me.LoadCND = 1 Then
            LoadInfo()
            ' The Add Team button is turned off only when both prefilled team names are non-empty;
            ' if either is blank it keeps whatever state the designer gave it.
            If cboTeamA.Text <> "" And cboTeamB.Text <> "" Then
                cmdAddTeam.Enabled = False
            End If
        Else
            ' With no prefill, both team boxes and Add Team are explicitly enabled so that a new
            ' sheet can pick or create teams.
            cboTeamA.Enabled = True
            cboTeamB.Enabled = True
            cmdAddTeam.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Restores names, coaches, colours, date and time from PassedData. The ID text boxes that
    ''' OKCLICK converts with CInt are not written here.
    ''' </summary>
    Sub LoadInfo()
        With PassedData
            cboSite.Text = .Site
            cboTimer.Text = .Timer
            cboScorer.Text = .Scorer
            cboShotClock.Text = .ShotClock
            cboReferee.Text = .Referee
            cboUmpire1.Text = .Umpire1
            cboUmpire2.Text = .Umpire2
            cboTeamA.Text = .TeamA
            cboTeamB.Text = .TeamB
            TextBox11.Text = .CoachA
            TextBox13.Text = .ACoachA
            TextBox12.Text = .CoachB
            TextBox14.Text = .ACoachB
            cboColorA.Text = .ColorA
            cboColorB.Text = .ColorB
            ' Restores the separate date and time values written by OKCLICK, each into its own
            ' picker.
            dtDate.Value = .GameDate
            dtTime.Value = .GameTime

        End With
    End Sub

    ''' <summary>
    ''' Clicking this button moves focus away from the team or colour box last used, so TeamFocus
    ''' already names the team the new entry is meant for.
    ''' </summary>
    Private Sub cmdAddTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddTeam.Click
        Dim frm As New frmTeams
        Dim TeamA, TeamB As String
        ' Set True before the child dialog opens. If it is still True afterwards, nothing here is
        ' reloaded or changed. It is set back to True afterwards, so that closing this form other
        ' than by its buttons still counts as cancelled. The same pattern is used by every add button.
        isCanceled = True
        ' Every Add handler follows the same order before showing its dialog: set LoadCND to 1,
        ' then call ClickNew.
        frm.LoadCND = 1
        frm.ClickNew()
        frm.ShowDialog()
        If Not isCanceled Then
            TeamA = cboTeamA.Text
            TeamB = cboTeamB.Text
            Me.TblTeamTableAdapter.Fill(Me.InformationDataSet.tblTeam)
            ' The other team box's text is captured before the refill and written back afterwards,
            ' so only the box chosen by TeamFocus takes the name from GetTeam.
            If TeamFocus = 1 Then
                cboTeamA.Refresh()
                cboTeamA.Text = GetTeam
                cboTeamB.Focus()
                cboTeamB.Text = TeamB
            ElseIf TeamFocus = 2 Then
                cboTeamB.Refresh()
                cboTeamB.Text = GetTeam
                cboTeamA.Text = TeamA
            End If
        End If
        isCanceled = True
    End Sub

    ''' <summary>
    ''' Same pattern as Add Team but for a single box: refill tblTimer and show GetTimer in the
    ''' timer box.
    ''' </summary>
    Private Sub cmdAddTimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddTimer.Click
        Dim frm As New frmTimer
        isCanceled = True
        frm.LoadCND = 1
        frm.ClickNew()
        frm.ShowDialog()
        If Not isCanceled Then
            Me.TblTimerTableAdapter.Fill(Me.InformationDataSet.tblTimer)
            cboTimer.Refresh()
            cboTimer.Text = GetTimer
        End If
        isCanceled = True
    End Sub

    Private Sub cmdAddScorer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddScorer.Click
        Dim frm As New frmScorer
        isCanceled = True
        frm.LoadCND = 1
        frm.ClickNew()
        frm.ShowDialog()
        If Not isCanceled Then
            Me.TblScorerTableAdapter.Fill(Me.InformationDataSet.tblScorer)
            cboScorer.Refresh()
            cboScorer.Text = GetScorer
        End If
        isCanceled = True
    End Sub

    Private Sub cmdAddShotClocker_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddShotClocker.Click
        Dim frm As New frmShotClock
        isCanceled = True
        frm.LoadCND = 1
        frm.ClickNew()
        frm.ShowDialog()
        If Not isCanceled Then
            Me.TblShotClockTableAdapter.Fill(Me.InformationDataSet.tblShotClock)
            cboShotClock.Refresh()
            cboShotClock.Text = GetShotClock
        End If
        isCanceled = True
    End Sub

    ''' <summary>
    ''' Adds a site. After a confirmed dialog, tblSite is refilled and the box shows GetSite.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim frm As New frmSite
        isCanceled = True
        frm.LoadCND = 1
        frm.ClickNew()
        frm.ShowDialog()
        If Not isCanceled Then
            Me.TblSiteTableAdapter.Fill(Me.InformationDataSet.tblSite)
            cboSite.Refresh()
            cboSite.Text = GetSite
        End If
        isCanceled = True
    End Sub

    Private Sub cboTeamA_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTeamA.LostFocus
        TeamFocus = 1
    End Sub

    Private Sub cboTeamA_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTeamA.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Referees are refilled from tblUmpire and read through GetUmpire. The first umpire box uses
    ''' tblSecondary and the second uses tblTertiary.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddReferee.Click
        Dim frm As New frmReferee
        isCanceled = True
        frm.LoadCND = 1
        frm.ClickNew()
        frm.ShowDialog()
        If Not isCanceled Then
            Me.TblUmpireTableAdapter.Fill(Me.InformationDataSet.tblUmpire)
            cboReferee.Refresh()
            cboReferee.Text = GetUmpire
        End If
        isCanceled = True
    End Sub

    ''' <summary>
    ''' Refills tblSecondary, the table behind the first umpire box, and selects GetSecondary after
    ''' a confirmed dialog.
    ''' </summary>
    Private Sub cmdAddUmpire1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddUmpire1.Click
        Dim frm As New frmFirstUmpire
        isCanceled = True
        frm.LoadCND = 1
        frm.ClickNew()
        frm.ShowDialog()
        If Not isCanceled Then
            Me.TblSecondaryTableAdapter.Fill(Me.InformationDataSet.tblSecondary)
            cboUmpire1.Refresh()
            cboUmpire1.Text = GetSecondary
        End If
        isCanceled = True
    End Sub

    ''' <summary>
    ''' Refills tblTertiary, the table behind the second umpire box, and selects GetTertiary after a
    ''' confirmed dialog.
    ''' </summary>
    Private Sub cmdAddUmpire2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddUmpire2.Click
        Dim frm As New frmSecondUmpire
        isCanceled = True
        frm.LoadCND = 1
        frm.ClickNew()
        frm.ShowDialog()
        If Not isCanceled Then
            Me.TblTertiaryTableAdapter.Fill(Me.InformationDataSet.tblTertiary)
            cboUmpire2.Refresh()
            cboUmpire2.Text = GetTertiary
        End If
        isCanceled = True
    End Sub

    Private Sub cboReferee_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboReferee.KeyPress
        If e.KeyChar = Chr(13) Then
            cboUmpire1.Focus()
        End If
    End Sub

    Private Sub cboReferee_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboReferee.SelectedIndexChanged

    End Sub

    Private Sub cboUmpire1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboUmpire1.KeyPress
        If e.KeyChar = Chr(13) Then
            cboUmpire2.Focus()
        End If
    End Sub

    Private Sub cboUmpire1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUmpire1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The Enter chain leaves the officials here and passes through the date and time pickers
    ''' before reaching the teams.
    ''' </summary>
    Private Sub cboUmpire2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboUmpire2.KeyPress
        If e.KeyChar = Chr(13) Then
            dtDate.Focus()
        End If
    End Sub

    Private Sub cboUmpire2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUmpire2.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Enter on the date picker moves focus to the time picker.
    ''' </summary>
    Private Sub dtDate_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtDate.KeyPress
        If e.KeyChar = Chr(13) Then
            dtTime.Focus()
        End If
    End Sub

    Private Sub dtDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtDate.ValueChanged

    End Sub

    ''' <summary>
    ''' From the time picker, Enter returns to the team section, starting with Team A.
    ''' </summary>
    Private Sub dtTime_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtTime.KeyPress
        If e.KeyChar = Chr(13) Then
            cboTeamA.Focus()
        End If
    End Sub

    Private Sub dtTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtTime.ValueChanged

    End Sub

    
    Private Sub cboTeamB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboTeamB.KeyPress
        If e.KeyChar = Chr(13) Then
            cboColorB.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Team B and its colour box both set TeamFocus to 2, while Team A and its colour box set it to
    ''' 1.
    ''' </summary>
    Private Sub cboTeamB_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTeamB.LostFocus
        TeamFocus = 2
    End Sub

    Private Sub cboTeamB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTeamB.SelectedIndexChanged

    End Sub


    Private Sub cboColorA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboColorA.KeyPress
        If e.KeyChar = Chr(13) Then
            cboTeamB.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Leaving the Team A colour box still counts as working on Team A for a later Add Team click.
    ''' </summary>
    Private Sub cboColorA_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboColorA.LostFocus
        TeamFocus = 1
    End Sub

    Private Sub cboColorA_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboColorA.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Enter here ends the keyboard chain by running the same accept path as the OK button.
    ''' </summary>
    Private Sub cboColorB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboColorB.KeyPress
        If e.KeyChar = Chr(13) Then
            OKCLICK()
        End If
    End Sub

    Private Sub cboColorB_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboColorB.LostFocus
        TeamFocus = 2
    End Sub

    Private Sub cboColorB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboColorB.SelectedIndexChanged

    End Sub
End Class
