''' <summary>
''' Maintains team records (team name, coach, assistant coach) on a form that switches between a
''' browse state showing New, Edit, Delete and Close and an entry state showing Save and Cancel. sw
''' records the entry mode and decides whether Save adds or edits, while TeamID holds the team being
''' edited or deleted. Edit and Delete pick a team through a modal search dialog and read the choice
''' from the shared isCanceled flag and TeamInfo. Save closes the form after a successful write, and
''' Cancel closes it only when LoadCND is 1.
''' </summary>
Public Class frmTeams

    '1 for new, 2 for edit
    Public sw As Integer
    Public TeamID As Integer
    ''' <summary>
    ''' When set to 1, Cancel closes the form and reports isCanceled = True instead of returning to
    ''' the browse buttons.
    ''' </summary>
    Public LoadCND As Integer


    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        On Error GoTo Err_Handler

        ' Whitespace-only text counts as empty, and the assistant coach is optional, so only these
        ' two fields are checked.
        If Trim$(txtTeam.Text) = "" Then
            MsgBox("Please enter team first!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Alert")
            txtTeam.Focus()
            Exit Sub
        End If

        If Trim$(txtCoach.Text) = "" Then
            MsgBox("Please enter coach first!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Alert")
            txtCoach.Focus()
            Exit Sub
        End If

        If sw = 1 Then
            ' A duplicate name blocks the add and leaves the form in entry mode so the name can be
            ' corrected.
            If isTeamExist(txtTeam.Text, 0) = False Then
                AddTeam(txtTeam.Text, txtCoach.Text, txtACoach.Text)
                isCanceled = False
                ' GetTeam, together with isCanceled = False, passes the new team's name back to
                ' whatever opened this form.
                GetTeam = txtTeam.Text
                Me.Close()
            Else
                MsgBox("Team name entered is already present in the record!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Alert")
                Exit Sub
            End If
        ElseIf sw = 2 Then
            If isTeamExist(txtTeam.Text, TeamID) = False Then
                EditTeam(TeamID, txtTeam.Text, txtCoach.Text, txtACoach.Text)
                isCanceled = False
                MsgBox("Team has been successfully edited in the record!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Information")
                Me.Close()
            Else
                MsgBox("Team name entered is already present in the record!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Alert")
            End If
        End If
        ' Keeps normal flow from falling into the error handler below.
        Exit Sub
Err_Handler:
        ' Any runtime error during validation or the record calls is shown as a message, and the
        ' form stays open in entry mode.
        MsgBox(Err.Description)
    End Sub


    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        If Me.LoadCND = 1 Then
            isCanceled = True
            Me.Close()
        Else
            Call ClickCancel()
        End If
    End Sub
    Public Sub ClickCancel()
        ' With sw at 0, neither Save branch matches, so a Save in this state writes nothing; the
        ' text fields keep their values.
        sw = 0
        ShowButtons(True)
    End Sub

    Private Sub txtTeam_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTeam.KeyPress
        ' Enter moves focus from Team to Coach, then to the assistant coach and on to Save.
        If e.KeyChar = Chr(13) Then
            txtCoach.Focus()
        End If
    End Sub

    Private Sub txtCoach_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCoach.KeyPress
        If e.KeyChar = Chr(13) Then
            txtACoach.Focus()
        End If
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        ClickNew()
    End Sub
    Public Sub ClickNew()
        sw = 1
        ClearTextValues()
        ShowButtons(False)
        txtTeam.Focus()
    End Sub

    Public Sub ClearTextValues()
        txtTeam.Text = ""
        txtCoach.Text = ""
        txtACoach.Text = ""
    End Sub

    Public Sub ShowButtons(ByVal cnd As Boolean)
        cmdNew.Visible = cnd
        cmdEdit.Visible = cnd
        cmdDelete.Visible = cnd
        cmdClose.Visible = cnd
        cmdSave.Visible = Not cnd
        cmdCancel.Visible = Not cnd
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        ClickEdit()
    End Sub
    Public Sub ClickEdit()
        Dim frm As New frmSearchTeam

        ' Preset to True so that closing the search dialog without choosing leaves the form
        ' untouched; a pick must set it False and fill TeamInfo.
        isCanceled = True
        frm.ShowDialog()
        frm.Dispose()
        If isCanceled = False Then
            TeamID = TeamInfo.TeamID
            txtTeam.Text = TeamInfo.TeamName
            txtCoach.Text = TeamInfo.CoachName
            txtACoach.Text = TeamInfo.ACoachName
            sw = 2
            ShowButtons(False)
            txtTeam.Focus()
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ClickDelete()
    End Sub
    Public Sub ClickDelete()
        Dim ans As Integer
        Dim frm As New frmSearchTeam

        isCanceled = True
        frm.ShowDialog()
        frm.Dispose()
        If isCanceled = False Then
            TeamID = TeamInfo.TeamID
            txtTeam.Text = TeamInfo.TeamName
            txtCoach.Text = TeamInfo.CoachName
            txtACoach.Text = TeamInfo.ACoachName
            ' Only OK deletes; on Cancel the fields keep showing the chosen team, and the form
            ' stays in browse state either way.
            ans = MsgBox("Are you sure you want to delete this team?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "Confirm")
            If ans = vbOK Then
                DeleteTeam(TeamID)
                MsgBox("Team has been successfully deleted in the record!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Information")
                ClearTextValues()
            End If
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub txtCoach_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCoach.TextChanged

    End Sub

    Private Sub txtACoach_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtACoach.KeyPress
        If e.KeyChar = Chr(13) Then
            cmdSave.Focus()
        End If
    End Sub

    Private Sub txtACoach_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtACoach.TextChanged

    End Sub

    Private Sub frmTeams_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Sizes the form to end 50 units below the Cancel button.
        Me.Height = cmdCancel.Location.Y + cmdCancel.Height + 50
    End Sub
End Class
