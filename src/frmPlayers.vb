' Runs a player maintenance form that adds, edits and deletes players and links each player to a
' team. The public sw field holds the mode: 0 means idle, ClickNew sets 1 (add) and ClickEdit sets
' 2 (edit). cmdSave_Click reads sw to choose between insert and update. Child dialogs report back
' through the shared isCanceled flag and the PlayerInfo values. ShowButtons swaps the navigation
' buttons for Save/Cancel whenever a mode is entered or left.
Imports System.Windows.Forms

Public Class frmPlayers

    ''' <summary>
    ''' Mode selector read by cmdSave_Click: 1 inserts a new player, 2 updates PlayerId, and any
    ''' other value makes Save do nothing after validation.
    ''' </summary>
    Public sw As Integer
    ''' <summary>
    ''' When 1, the form opens with GetTeam preselected, and Enter in the name box skips the team
    ''' combo.
    ''' </summary>
    Public LoadCnd As Integer
    ''' <summary>
    ''' Set from PlayerInfo by ClickEdit or ClickDelete, and used as the record to update or delete.
    ''' The add branch declares its own local PlayerId and TeamId, so these fields are not touched
    ''' there.
    ''' </summary>
    Public PlayerId As Integer
    Public TeamId As Integer

    Private Sub frmPlayers_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sizes the form so it ends 50 pixels below the Cancel button. For example, with Cancel at
        ' Y=300 and 25 high, the height is 375.
        Me.Height = cmdCancel.Location.Y + (cmdCancel.Height) + 50
        Me.TblTeamTableAdapter.Fill(Me.InformationDataSet.tblTeam)
        If LoadCnd = 1 Then
            cboTeams.Text = GetTeam
        End If
    End Sub

    Public Sub ClickCancel()
        sw = 0
        ShowButtons(True)
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ClickCancel()
    End Sub

    Private Sub cmdAddTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddTeam.Click
        Dim clsFrmTeam As frmTeams = New frmTeams

        ' Preset to True so that closing the team dialog any other way counts as a cancel; only a
        ' False value after ShowDialog returns triggers the reload below.
        isCanceled = True
        clsFrmTeam.LoadCND = 1
        clsFrmTeam.ClickNew()
        clsFrmTeam.ShowDialog()

        If isCanceled = False Then
            ' Refills tblTeam so the combo lists the team just created before GetTeam selects it.
            Me.TblTeamTableAdapter.Fill(Me.InformationDataSet.tblTeam)
            cboTeams.Refresh()
            cboTeams.Text = GetTeam
            txtJersey.Focus()
        End If

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Trim(txtPlayer.Text) = "" Then
            MsgBox("Please enter player name first!", MsgBoxStyle.Exclamation, "Alert")
            txtPlayer.Focus()
            Exit Sub
        End If
        If Trim(cboTeams.Text) = "" Then
            MsgBox("Please select team of the player first!", MsgBoxStyle.Exclamation, "Alert")
            cboTeams.Focus()
            Exit Sub
        End If
        ' The jersey KeyPress filter blocks typed non-digits, but this check still catches an
        ' empty box before CInt runs.
        If Not IsNumeric(txtJersey.Text) Then
            MsgBox("Please enter jersey number of the player first!", MsgBoxStyle.Exclamation, "Alert")
            txtJersey.Focus()
            Exit Sub
        End If
        If Trim(cboPosition.Text) = "" Then
            MsgBox("Please select position of the player first!", MsgBoxStyle.Exclamation, "Alert")
            cboPosition.Focus()
            Exit Sub
        End If

        If sw = 1 Then
            ' Passing 0 as the id means no existing player is excluded from the name check.
            Dim isPlayerExist As Boolean = Database.isPlayerExist(txtPlayer.Text, 0)
            Dim isJerseyExist As Boolean
            Dim PlayerId As Integer
            Dim TeamId As Integer

            TeamId = Database.GetTeamID(cboTeams.Text)
            isJerseyExist = Database.isPlayerNoExist(CInt(txtJersey.Text), txtPlayer.Text, 0, TeamId)

            ' Both checks must be clear to insert. If both fail, the jersey message wins here,
            ' while the edit branch below reports the name first.
            If isPlayerExist = False And isJerseyExist = False Then
                Database.AddPlayer(CInt(txtJersey.Text), txtPlayer.Text, cboPosition.Text)
                ' The new id is looked up by name, which only identifies the row because the
                ' duplicate-name check above has just passed.
                PlayerId = Database.GetPlayerID(txtPlayer.Text)
                Database.AddTeamPlayer(TeamId, PlayerId)
                MsgBox("New player has been successfully added in the record!", MsgBoxStyle.Information, "Information ")
                ClickCancel()
            ElseIf isJerseyExist = True Then
                MsgBox("Jersey no. of the entered player is already used by another player present in the team. " & vbCr & "Please change or edit the no. of player first to continue.", MsgBoxStyle.Exclamation, "Alert")
                txtJersey.Focus()
            ElseIf isPlayerExist = True Then
                MsgBox("Cannot add this player because player name entered is already present in the record!", MsgBoxStyle.Exclamation, "Alert")
                txtPlayer.Focus()
            End If
        ElseIf sw = 2 Then
            ' Passes the player's own id, so keeping an unchanged name is not reported as a
            ' duplicate of itself.
            Dim isPlayerExist As Boolean = Database.isPlayerExist(txtPlayer.Text, PlayerId)
            Dim isJerseyExist As Boolean
            Dim TeamId As Integer

            TeamId = Database.GetTeamID(cboTeams.Text)
            isJerseyExist = Database.isPlayerNoExist(CInt(txtJersey.Text), txtPlayer.Text, PlayerId, TeamId)

            If isPlayerExist = False And isJerseyExist = False Then
                Database.EditPlayer(CInt(txtJersey.Text), txtPlayer.Text, cboPosition.Text, PlayerId)
                ' Rewrites the team link, so choosing another team in the combo moves the player.
                Database.EditTeamPlayer(TeamId, PlayerId)
                MsgBox("Player has been successfully edited in the record!", MsgBoxStyle.Information, "Information ")
                ClickCancel()
            ElseIf isPlayerExist = True Then
                MsgBox("Cannot edit this player because player name entered is already present in the record!", MsgBoxStyle.Exclamation, "Alert")
                txtPlayer.Focus()
            ElseIf isJerseyExist = True Then
                MsgBox("Jersey no. of the entered player is already used by another player present in the team. " & vbCr & "Please change or edit the no. of player first to continue.", MsgBoxStyle.Exclamation, "Alert")
                txtJersey.Focus()
            End If
        End If
    End Sub

    Private Sub txtPlayer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPlayer.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            ' With a preset team, Enter jumps straight to the jersey box.
            If LoadCnd = 1 Then
                txtJersey.Focus()
            Else
                cboTeams.Focus()
            End If
        End If
    End Sub

    Private Sub cboTeams_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboTeams.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            txtJersey.Focus()
        End If
    End Sub

    Private Sub txtJersey_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJersey.KeyPress
        'for number
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        ' Allows the characters 0 to 9 (codes 48 to 57) and Backspace (8). Enter (13) moves on to
        ' the position combo, and any other key is swallowed by setting Handled.
        If (KeyAscii >= 48 And KeyAscii <= 57) Or KeyAscii = 8 Then
        ElseIf KeyAscii = 13 Then
            cboPosition.Focus()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub cboPosition_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboPosition.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            cmdSave.Focus()
        End If
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        ClickNew()
    End Sub

    Public Sub ClickNew()
        sw = 1
        ClearTextValues()
        ' 0 converts to False, which hides New/Edit/Delete/Close and shows Save/Cancel.
        ShowButtons(0)
        txtPlayer.Focus()
    End Sub

    ''' <summary>
    ''' Clears only the name and jersey boxes; the team and position combos keep their text.
    ''' </summary>
    Public Sub ClearTextValues()
        txtPlayer.Text = ""
        txtJersey.Text = ""
    End Sub

    Public Sub ShowButtons(ByVal cnd As Boolean)
        cmdNew.Visible = cnd
        cmdEdit.Visible = cnd
        cmdDelete.Visible = cnd
        cmdClose.Visible = cnd
        cmdSave.Visible = Not cnd
        cmdCancel.Visible = Not cnd
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Marks the form as cancelled for any caller that opened it as a dialog and checks
        ' isCanceled afterwards.
        isCanceled = True
        Me.Close()
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        ClickEdit()
    End Sub

    Public Sub ClickEdit()
        Dim clsFrmSearchPlayer As frmSearchPlayer = New frmSearchPlayer


        ' The search dialog fills PlayerInfo. A False isCanceled after it closes means a player
        ' was chosen and PlayerInfo is read.
        isCanceled = True
        clsFrmSearchPlayer.ShowDialog()
        clsFrmSearchPlayer.Dispose()

        If isCanceled = False Then
            PlayerId = PlayerInfo.PlayerID
            TeamId = PlayerInfo.TeamID
            txtPlayer.Text = PlayerInfo.PlayerName
            cboTeams.Text = PlayerInfo.TeamName
            txtJersey.Text = PlayerInfo.PlayerNo
            cboPosition.Text = PlayerInfo.PositionName
            ' Edit mode is entered only after the fields are loaded, so Save updates the player
            ' that was selected.
            sw = 2
            ShowButtons(0)
            txtPlayer.Focus()
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ClickDelete()
    End Sub

    ''' <summary>
    ''' Loads the chosen player into the form so the user can see it, then asks for confirmation. sw
    ''' stays unchanged and the buttons are not swapped.
    ''' </summary>
    Public Sub ClickDelete()
        Dim opt As Integer
        Dim clsFrmSearchPlayer As frmSearchPlayer = New frmSearchPlayer


        isCanceled = True
        clsFrmSearchPlayer.ShowDialog()
        clsFrmSearchPlayer.Dispose()

        If isCanceled = False Then
            PlayerId = PlayerInfo.PlayerID
            TeamId = PlayerInfo.TeamID
            txtPlayer.Text = PlayerInfo.PlayerName
            cboTeams.Text = PlayerInfo.TeamName
            txtJersey.Text = PlayerInfo.PlayerNo
            cboPosition.Text = PlayerInfo.PositionName

            opt = MsgBox("Are you sure you want to delete this player?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Confirm")
            ' MsgBox returns a MsgBoxResult that was stored as an Integer; only OK deletes, and
            ' Cancel leaves the loaded values on screen.
            If opt = MsgBoxResult.Ok Then
                Database.DeletePlayer(PlayerId)
                MsgBox("Player has been successfully deleted in the record!", MsgBoxStyle.Information, "Information")
                ClearTextValues()
            End If
        End If
    End Sub

    Private Sub txtPlayer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPlayer.TextChanged

    End Sub

    Private Sub cboPosition_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPosition.SelectedIndexChanged

    End Sub
End Class
