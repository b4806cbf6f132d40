''' <summary>
''' Maintains a list of scorer names through one text box and a set of buttons that switch between a
''' browse mode and an entry mode. The sw field records the mode: ClickNew sets it to 1, ClickEdit
''' sets it to 2 after a search dialog returns a scorer, and ClickCancel resets it to 0.
''' cmdSave_Click acts on sw, rejecting blank or already-existing names before calling AddScorer or
''' EditScorer. When LoadCND is 1, the form acts as a picker: saving a new name or cancelling closes
''' it and reports the outcome through isCanceled and GetScorer.
''' </summary>
Public Class frmScoreKeeper
    Public sw As Integer
    Public LoadCND As Integer
    Public ScorerID As Integer
    Sub ClearTextValues()
        txtScorer.Text = ""
    End Sub

    ''' <summary>
    ''' True gives browse mode, with New/Edit/Delete/Close shown and the text box locked; False
    ''' shows only Save/Cancel and unlocks the text box.
    ''' </summary>
    Sub ShowButtons(ByVal cnd As Boolean)
        Me.cmdNew.Visible = cnd
        Me.cmdEdit.Visible = cnd
        Me.cmdDelete.Visible = cnd
        Me.cmdClose.Visible = cnd
        Me.cmdSave.Visible = Not cnd
        Me.cmdCancel.Visible = Not cnd
        txtScorer.ReadOnly = cnd

    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        ClickNew()
    End Sub

    Public Sub ClickNew()
        sw = 1
        ClearTextValues()
        ShowButtons(False)
        txtScorer.Focus()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' In picker mode, cancel closes the form with isCanceled True, so the caller sees that no
        ' scorer was chosen.
        If LoadCND = 1 Then
            Common.isCanceled = True
            Me.Close()
        Else
            ClickCancel()
        End If

    End Sub

    Public Sub ClickCancel()
        sw = 0
        ShowButtons(True)
    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Trimming means a name made only of spaces is also rejected.
        If Trim(txtScorer.Text) = "" Then
            MsgBox("入力情報が必要です！", MsgBoxStyle.Critical, "間違い")
            txtScorer.Focus()
            Exit Sub
        End If
        If sw = 1 Then 'New Case
            ' A new name is checked with an ID of 0, while an edit passes the current ScorerID.
            If isScorerExist(Trim(txtScorer.Text), 0) = False Then
                AddScorer(Trim(txtScorer.Text))
                MsgBox("情報を保存しました!", MsgBoxStyle.Information, "情報")
                ' Only new saves honour LoadCND; an edit always returns to browse mode.
                If LoadCND = 0 Then
                    ClickCancel()
                Else
                    isCanceled = False
                    GetScorer = Trim(txtScorer.Text)
                    Me.Close()
                End If
            Else
                MsgBox("入力された情報がすでにあります！", MsgBoxStyle.Exclamation, "警告")
                Exit Sub
            End If

        ElseIf sw = 2 Then  ' Edit case
            If isScorerExist(Trim(txtScorer.Text), ScorerID) = False Then
                EditScorer(Trim(txtScorer.Text), ScorerID)
                MsgBox("情報を保存しました!", MsgBoxStyle.Information, "情報")
                ClickCancel()
            Else
                MsgBox("入力された情報がすでにあります！", MsgBoxStyle.Exclamation, "警告")
                Exit Sub
            End If
        End If
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        ClickEdit()
    End Sub
    Public Sub ClickEdit()
        Dim frmSearchScorerJ As New frmSearchScorerJ
        ' isCanceled is preset to True, so ScorerInfo is read only if the search form sets it to
        ' False.
        isCanceled = True
        frmSearchScorerJ.ShowDialog()
        frmSearchScorerJ.Dispose()
        If isCanceled = False Then
            ScorerID = ScorerInfo.ScorerID
            txtScorer.Text = ScorerInfo.ScorerName
            sw = 2
            ShowButtons(False)
            txtScorer.Focus()
        End If
    End Sub

    Private Sub txtScorer_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtScorer.KeyPress
        ' Pressing Enter (character 13) moves focus to Save, but only while in entry mode.
        If e.KeyChar = Chr(13) Then
            If cmdSave.Visible = True Then cmdSave.Focus()
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ClickDelete()
    End Sub

    Public Sub ClickDelete()
        Dim Reply As Integer
        Dim frmSearchScorer As New frmSearchScorer
        isCanceled = True
        ' The same search form is reused for deletion by showing its Delete button and hiding OK.
        frmSearchScorer.cmdDelete.Visible = True
        frmSearchScorer.cmdOk.Visible = False
        frmSearchScorer.ShowDialog()
        frmSearchScorer.Dispose()
        If isCanceled = False Then
            ScorerID = ScorerInfo.ScorerID
            txtScorer.Text = ScorerInfo.ScorerName
            Reply = MsgBox("このレコードを消去しますか？", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "確認")
            If Reply = MsgBoxResult.Ok Then
                DeleteScorer(ScorerID)
                MsgBox("消去しました！", MsgBoxStyle.Information, " 情報")
                ' The form stays in browse mode, and ScorerID still holds the deleted record's ID.
                ClearTextValues()
            End If
        End If
    End Sub

    Private Sub frmScorer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form's height is set to end 40 pixels below the Cancel button.
        Me.Height = Me.cmdCancel.Location.Y + Me.cmdCancel.Height + 40
        Me.txtScorer.ImeMode = Windows.Forms.ImeMode.Hiragana
        If sw = 1 Then
            txtScorer.Focus()
            Exit Sub
        End If

    End Sub

End Class
