''' <summary>
''' Maintains player records through a form that switches between a browsing state, showing New,
''' Edit, Delete and Close, and an entry state, showing Save and Cancel. The sw field carries the
''' mode: ClickNew sets 1 for adding, ClickEdit sets 2 for editing, and ClickCancel resets it to 0
''' and restores the browsing buttons, which each successful save also does. Edit and Delete both
''' open a search dialog and copy the chosen player from PlayerInfo into the fields. Dialog results
''' are read from isCanceled, which is set True before each dialog opens and checked after it
''' returns. Enter-key handlers move focus from name to team, jersey, position and then Save.
''' </summary>
Public Class frmPlayersJ
    Public sw As Integer
    Public LoadCnd As Integer
    Public PlayerId As Integer
    Public TeamId As Integer
    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        ClickNew()
    End Sub
    Sub ClickNew()
        sw = 1
        ClearTextValues()
        ShowButtons(False)
        txtPlayer.Focus()
    End Sub
    Public Sub ClearTextValues()
        txtPlayer.Text = ""
        txtJersey.Text = ""
    End Sub
    Public Sub ShowButtons(ByVal cnd As Boolean)
        cmdNew.Visible = cnd
        cmdEdit.Visible = cnd
        cmdDelete.Visible = cnd
        cmdClose.Visible = cnd
        cmdSave.Visible = Not (cnd)
        cmdCancel.Visible = Not (cnd)
    End Sub
    Private Sub frmPlayersJ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sizes the form to end 40 pixels below the Cancel button; for example, Cancel at Y=200
        ' with height 25 gives a form height of 265.
        Me.Height = cmdCancel.Location.Y + cmdCancel.Height + 40
        ' The team table is filled before cboTeams.Text is set, so the preselection below runs
        ' after the team list has been loaded.
        Me.TblTeamTableAdapter.Fill(Me.InformationDataSet.tblTeam)
        If LoadCnd = 1 Then
            cboTeams.Text = GetTeam
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ClickCancel()
    End Sub
    Sub ClickCancel()
        sw = 0
        ShowButtons(True)
    End Sub

    ''' <summary>
    ''' The team form gets LoadCND=1 and ClickNew before it is shown, and isCanceled starts True, so
    ''' the team list is reloaded only if isCanceled is False once the dialog returns.
    ''' </summary>
    Private Sub cmdAddTeam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddTeam.Click
        Dim TeamForm As New frmTeamJ
        isCanceled = True
        TeamForm.LoadCND = 1
        TeamForm.ClickNew()
        TeamForm.ShowDialog()
        If Not (isCanceled) Then
            ' Refilling tblTeam picks up the team just added before GetTeam is written into the
            ' combo.
            Me.TblTeamTableAdapter.Fill(Me.InformationDataSet.tblTeam)
            cboTeams.Refresh()
            cboTeams.Text = GetTeam
            txtJersey.Focus()
        End If

    End Sub

    Private Sub txtPlayer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPlayer.KeyPress
        If e.KeyChar = ChrW(13) Then
            ' Enter skips the team combo when it is disabled and goes straight to the jersey
            ' field.
            If cboTeams.Enabled = True Then
                cboTeams.Focus()
            Else
                txtJersey.Focus()
            End If
        End If
    End Sub

    Private Sub txtPlayer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPlayer.TextChanged

    End Sub

    Private Sub cboTeams_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboTeams.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtJersey.Focus()
        End If
    End Sub

    Private Sub cboTeams_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTeams.SelectedIndexChanged

    End Sub

    Private Sub txtJersey_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJersey.KeyPress
        Dim la As Integer

        '押されたキーの文字コードをla変数に代入します。
        la = Asc(e.KeyChar)

        '0から9の整数と、Backspaceキーの場合は何もしない
        If (la >= 48 And la <= 57) Or la = 8 Then
            Return
        End If

        'Enterキーの場合は次の項目へ移動する
        '変換範囲外の文字が入力された場合
        'キーが押されなかったようにする
        If la = 13 Then
            cboPosition.Focus()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txtJersey_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtJersey.TextChanged

    End Sub

    Private Sub cboPosition_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ChrW(13) Then
            cmdSave.Focus()
        End If
    End Sub

    Private Sub cboPosition_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Checks run in order (name, team, numeric jersey, position); the first failure shows its
        ' message, focuses that field and stops the save.
        If Trim(txtPlayer.Text) = "" Then
            MsgBox("選手名を最初に入力してください!", MsgBoxStyle.Exclamation, "間違い")
            txtPlayer.Focus()
        ElseIf Trim(cboTeams.Text) = "" Then
            MsgBox("選手のチーム名を最初に選択してください!", MsgBoxStyle.Exclamation, "間違い")
            cboTeams.Focus()
        ElseIf Not IsNumeric(txtJersey.Text) Then
            MsgBox("選手の背番号を最初に入力してください!", MsgBoxStyle.Exclamation, "間違い")
            txtJersey.Focus()
        ElseIf Trim(cboPosition.Text) = "" Then
            MsgBox("選手のポジションを最初に選択してください", MsgBoxStyle.Exclamation, "間違い")
            cboPosition.Focus()
        ElseIf sw = 1 Then
            ' When adding new player
            Dim PlayerExistCnd As Boolean
            Dim PlayerNoCnd As Boolean
            Dim tId As Integer
            ' Add mode passes 0 as the player id to both existence checks, while edit mode passes
            ' PlayerId; the team id is taken from txtTeamID and converted with CInt.
            PlayerExistCnd = isPlayerExist(txtPlayer.Text, 0)
            tId = CInt(txtTeamID.Text)

            PlayerNoCnd = isPlayerNoExist(CInt(txtJersey.Text), txtPlayer.Text, 0, tId)
            If Not PlayerExistCnd And Not PlayerNoCnd Then
                ' The player row is inserted first and its id is then looked up by name, because
                ' AddTeamPlayer needs that id to link the player to the team.
                AddPlayer(CInt(txtJersey.Text), txtPlayer.Text, cboPosition.Text)
                Dim LastPlayerId As Integer
                LastPlayerId = GetPlayerID(txtPlayer.Text)
                AddTeamPlayer(tId, LastPlayerId)
                MsgBox("情報を保存しました!", MsgBoxStyle.Information, "情報")
                ClickCancel()
            ElseIf PlayerNoCnd Then
                MsgBox("入力された情報がすでにあります！", MsgBoxStyle.Exclamation, "間違い")
                txtJersey.Focus()
            ElseIf PlayerExistCnd Then
                MsgBox("入力された情報がすでにあります！", MsgBoxStyle.Exclamation, "間違い")
                txtJersey.Focus()
            End If
        ElseIf sw = 2 Then
            ' When editing player
            Dim PlayerExistEditCnd As Boolean
            Dim PlayerNoEditCnd As Boolean
            Dim tId As Integer
            PlayerExistEditCnd = isPlayerExist(txtPlayer.Text, PlayerId)
            tId = CInt(txtTeamID.Text)

            PlayerNoEditCnd = isPlayerNoExist(CInt(txtJersey.Text), txtPlayer.Text, PlayerId, tId)
            ' On success the player row and its team link are both updated under the same
            ' PlayerId, and then the form returns to browsing mode with sw=0.
            If Not PlayerExistEditCnd And Not PlayerNoEditCnd Then
                EditPlayer(CInt(txtJersey.Text), txtPlayer.Text, cboPosition.Text, PlayerId)
                EditTeamPlayer(tId, PlayerId)
                MsgBox("情報を保存しました!", MsgBoxStyle.Information, "情報")
                ClickCancel()
            ElseIf PlayerExistEditCnd Then
                MsgBox("入力された情報がすでにあります！", MsgBoxStyle.Exclamation, "間違い")
                txtPlayer.Focus()
            ElseIf PlayerNoEditCnd Then
                MsgBox("入力された情報がすでにあります！", MsgBoxStyle.Exclamation, "間違い")
                txtJersey.Focus()
            End If
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Closing through this button always leaves isCanceled True.
        isCanceled = True
        Me.Close()
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        ClickEdit()
    End Sub
    Sub ClickEdit()
        Dim sform As New frmSearchPlayerJ
        ' The search form is disposed before the selection is used, so the chosen player is read
        ' from PlayerInfo and not from the form.
        isCanceled = True
        sform.ShowDialog()
        sform.Dispose()
        If Not isCanceled Then
            PlayerId = PlayerInfo.PlayerID
            TeamId = PlayerInfo.TeamID
            txtPlayer.Text = PlayerInfo.PlayerName
            cboTeams.Text = PlayerInfo.TeamName
            txtJersey.Text = CStr(PlayerInfo.PlayerNo)
            cboPosition.Text = PlayerInfo.PositionName
            ' Setting sw to 2 sends the next Save through the edit branch, which uses the PlayerId
            ' stored here.
            sw = 2
            ShowButtons(False)
            txtPlayer.Focus()
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ClickDelete()
    End Sub
    Sub ClickDelete()
        Dim sform As New frmSearchPlayerJ
        Dim answer As Integer
        ' Delete loads the selected player into the fields first, so the user can see the record
        ' while the confirmation is shown.
        isCanceled = True
        sform.ShowDialog()
        sform.Dispose()
        If Not isCanceled Then
            PlayerId = PlayerInfo.PlayerID
            TeamId = PlayerInfo.TeamID
            txtPlayer.Text = PlayerInfo.PlayerName
            cboTeams.Text = PlayerInfo.TeamName
            txtJersey.Text = CStr(PlayerInfo.PlayerNo)
            cboPosition.Text = PlayerInfo.PositionName
            answer = MsgBox("このレコードを消去しますか？", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "確認")
            ' Only OK deletes; the text boxes are cleared afterwards, while sw and the button
            ' state stay as they were.
            If answer = MsgBoxResult.Ok Then
                DeletePlayer(PlayerId)
                MsgBox("消去しました！", MsgBoxStyle.Information, "情報")
                ClearTextValues()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter in the position combo moves focus to Save, so pressing Enter again triggers the save.
    ''' </summary>
    Private Sub cboPosition_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cboPosition.KeyPress
        If e.KeyChar = ChrW(13) Then
            cmdSave.Focus()
        End If
    End Sub

    Private Sub cboPosition_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPosition.SelectedIndexChanged

    End Sub
End Class
