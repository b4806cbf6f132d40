''' <summary>
''' Form for adding, renaming and deleting umpire names. The current mode is kept in sw, and
''' ShowButtons switches the form between its browse buttons and its Save/Cancel entry state. Edit
''' and delete open frmSearchUmpire and read the chosen record from the shared isCanceled flag and
''' UmpireInfo. When LoadCND is 1, a newly saved name is handed back through GetUmpire and the form
''' closes.
''' </summary>
Public Class frmUmpire

    ''' <summary>
    ''' sw is 0 while browsing, 1 while adding and 2 while editing. LoadCND of 1 makes Save and
    ''' Cancel close the form. UmpireID holds the record chosen for editing or deletion.
    ''' </summary>
    Public sw, LoadCND, UmpireID As Integer

    Sub ClearTextValues()
        txtUmpire.Text = ""
    End Sub
    ''' <summary>
    ''' True shows New/Edit/Delete/Close and locks the text box. False shows only Save/Cancel and
    ''' unlocks the text box for typing.
    ''' </summary>
    Sub ShowButtons(ByVal cnd As Boolean)
        cmdNew.Visible = cnd
        cmdEdit.Visible = cnd
        cmdDelete.Visible = cnd
        cmdClose.Visible = cnd
        cmdSave.Visible = Not cnd
        cmdCancel.Visible = Not cnd
        txtUmpire.ReadOnly = cnd
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        ClickNew()
    End Sub

    Public Sub ClickNew()
        sw = 1
        ClearTextValues()
        ShowButtons(False)
        txtUmpire.Focus()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' A blank or whitespace-only name is rejected before any duplicate check or write.
        If Trim(txtUmpire.Text) = "" Then
            MsgBox("入力情報が必要です！", MsgBoxStyle.Critical, "間違い")
            txtUmpire.Focus()
            Exit Sub
        End If
        If sw = 1 Then
            ' The duplicate check gets 0 as the id when adding, but the edited record's UmpireID
            ' in edit mode.
            If Not isUmpireExist(Trim(txtUmpire.Text), 0) Then
                AddUmpire(Trim(txtUmpire.Text))
                MsgBox("情報を保存しました!", MsgBoxStyle.Information, "情報")
                If LoadCND = 0 Then
                    ClickCancel()
                Else
                    ' The caller reads isCanceled False together with GetUmpire holding the
                    ' trimmed name just saved.
                    isCanceled = False
                    GetUmpire = Trim(txtUmpire.Text)
                    Me.Close()
                End If
            Else
                MsgBox("入力された情報がすでにあります！", MsgBoxStyle.Exclamation, "警告")
            End If
        ElseIf sw = 2 Then
            If Not isUmpireExist(Trim(txtUmpire.Text), UmpireID) Then
                EditUmpire(Trim(txtUmpire.Text), UmpireID)
                MsgBox("情報を保存しました!", MsgBoxStyle.Information, "情報")
                ClickCancel()
            Else
                MsgBox("入力された情報がすでにあります！", MsgBoxStyle.Exclamation, "警告")
            End If
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' With LoadCND of 1, Cancel closes the form and reports cancellation. Otherwise it only
        ' returns to browse mode.
        If LoadCND = 1 Then
            isCanceled = True
            Me.Close()
        Else
            ClickCancel()
        End If
    End Sub
    Public Sub ClickCancel()
        sw = 0
        ShowButtons(True)
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        ClickEdit()
    End Sub

    Public Sub ClickEdit()
        Dim frmSrcUmp As New frmSearchUmpire

        ' Set before the dialog opens, so closing the search without a selection leaves it True
        ' and nothing changes.
        isCanceled = True
        frmSrcUmp.ShowDialog()
        frmSrcUmp.Dispose()

        If Not isCanceled Then
            UmpireID = UmpireInfo.UmpireID
            txtUmpire.Text = UmpireInfo.UmpireName

            sw = 2
            ShowButtons(False)
            txtUmpire.Focus()
        End If
    End Sub

    Private Sub txtUmpire_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUmpire.KeyPress
        ' Enter moves focus to Save, but only while the form is in entry mode.
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            If cmdSave.Visible Then cmdSave.Focus()
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ClickDelete()
    End Sub

    Public Sub ClickDelete()
        Dim frmSrcUmp As New frmSearchUmpire
        Dim resp As Integer

        isCanceled = True
        ' The search dialog shows a delete button in place of OK.
        frmSrcUmp.cmdDelete.Visible = True
        frmSrcUmp.cmdOk.Visible = False

        frmSrcUmp.ShowDialog()
        frmSrcUmp.Dispose()

        If Not isCanceled Then
            UmpireID = UmpireInfo.UmpireID
            txtUmpire.Text = UmpireInfo.UmpireName

            ' Only OK deletes. Cancel keeps the record, though its name stays in the text box.
            resp = MsgBox("このレコードを消去しますか？", vbQuestion + vbOKCancel, "確認")
            If resp = vbOK Then
                DeleteUmpire(UmpireID)
                MsgBox("消去しました！", MsgBoxStyle.Information, " 情報")

                ClearTextValues()
            End If
        End If

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmUmpire_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The form ends 40 pixels below the Cancel button, and the text box starts in Hiragana
        ' input.
        Me.Height = cmdCancel.Location.Y + cmdCancel.Height + 40
        txtUmpire.ImeMode = Windows.Forms.ImeMode.Hiragana
    End Sub
End Class
