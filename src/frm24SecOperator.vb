''' <summary>
''' Manages shot clock names through one text box, with new, edit and delete commands and a
''' save/cancel pair. The field sw records the mode: 0 while browsing, 1 while adding, 2 while
''' editing. Edit and delete choose a record through frmSearchShotClockJ, which reports back through
''' the shared isCanceled flag and ShotClockInfo. When LoadCND is 1, the form works as an
''' add-and-return picker: cancel closes it, and a successful save passes the name back through
''' GetShotClock.
''' </summary>
Public Class frm24SecOperator

    Public sw As Integer
    Public LoadCND As Integer
    Public ShotClockID As Integer
    Private Sub frm24SecOperator_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Shrinks the form so it ends 40 pixels below the cancel button.
        Me.Height = Me.cmdCancel.Location.Y + Me.cmdCancel.Height + 40
    End Sub

    Public Sub ClearTextValues()
        Me.txtShotClock.Text = ""

    End Sub

    ''' <summary>
    ''' True gives browse mode, with command buttons and a read-only box; False gives entry mode,
    ''' where only save and cancel show.
    ''' </summary>
    Public Sub ShowButtons(ByVal cnd As Boolean)
        Me.cmdNew.Visible = cnd
        Me.cmdEdit.Visible = cnd
        Me.cmdDelete.Visible = cnd
        Me.cmdClose.Visible = cnd

        Me.cmdSave.Visible = Not cnd
        Me.cmdCancel.Visible = Not cnd

        Me.txtShotClock.ReadOnly = cnd
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Me.ClickNew()
    End Sub
    Public Sub ClickNew()
        Me.sw = 1
        Me.ClearTextValues()
        Me.ShowButtons(False)
        Me.txtShotClock.Focus()
    End Sub
    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        Me.ClickEdit()
    End Sub
    Public Sub ClickEdit()
        Dim f As New frmSearchShotClockJ
        ' Preset to True so that closing the dialog without a choice counts as a cancel; only a
        ' choice made in the dialog clears it and fills ShotClockInfo.
        isCanceled = True
        f.ShowDialog()
        f.Dispose()
        If isCanceled = False Then
            Me.ShotClockID = ShotClockInfo.ShotClockID
            txtShotClock.Text = ShotClockInfo.ShotClockName
            Me.sw = 2
            Me.ShowButtons(False)
            Me.txtShotClock.Focus()
        End If


    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' In picker mode, cancel ends the form with isCanceled True instead of returning to browse
        ' mode.
        If Me.LoadCND = 1 Then
            isCanceled = True
            Me.Close()
        Else
            Me.ClickCancel()
        End If
    End Sub
    Public Sub ClickCancel()
        Me.sw = 0
        Me.ShowButtons(True)
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click


        ' Blank or whitespace-only input is rejected before any lookup.
        If Trim(Me.txtShotClock.Text) = "" Then
            MsgBox("入力情報が必要です！", MsgBoxStyle.Critical, "間違い")
            Me.txtShotClock.Focus()
            Exit Sub
        End If


        If Me.sw = 1 Then
            ' A new entry passes 0 as the ID argument, while an edit passes the edited record's
            ' own ID.
            If isShotClockExist(Trim(Me.txtShotClock.Text), 0) = False Then
                AddShotClock(Trim(Me.txtShotClock.Text))
                MsgBox("情報を保存しました!", MsgBoxStyle.Information, "情報")
                ' LoadCND 0 returns to browse mode; otherwise the saved name and isCanceled False
                ' go back to the caller.
                If Me.LoadCND = 0 Then
                    Me.ClickCancel()
                Else
                    isCanceled = False
                    GetShotClock = Trim(Me.txtShotClock.Text)
                    Me.Close()
                End If

            Else
                MsgBox("入力された情報がすでにあります！", MsgBoxStyle.Exclamation, "警告")
            End If

        ElseIf Me.sw = 2 Then
            ' On a duplicate, the form stays in edit mode so the text can be corrected.
            If isShotClockExist(Trim(Me.txtShotClock.Text), ShotClockID) = False Then
                EditShotClock(Trim(Me.txtShotClock.Text), ShotClockID)
                MsgBox("情報を保存しました!", MsgBoxStyle.Information, "情報")
                Me.ClickCancel()
            Else
                MsgBox("入力された情報がすでにあります！", MsgBoxStyle.Exclamation, "警告")
            End If
        End If

    End Sub
    Private Sub txtShotClock_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtShotClock.KeyPress
        ' Enter only moves focus to Save; it does not save.
        If e.KeyChar = ControlChars.Cr Then
            If Me.cmdSave.Visible = True Then
                Me.cmdSave.Focus()
            End If
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Me.ClickDelete()
    End Sub
    Public Sub ClickDelete()
        Dim f As New frmSearchShotClockJ
        Dim ans As Integer
        isCanceled = True
        ' The same search dialog is reused, showing its delete button in place of OK.
        f.cmdDelete.Visible = True
        f.cmdOk.Visible = False
        f.ShowDialog()
        f.Dispose()
        If isCanceled = False Then
            Me.ShotClockID = ShotClockInfo.ShotClockID
            Me.txtShotClock.Text = ShotClockInfo.ShotClockName
            ans = MsgBox("このレコードを消去しますか？", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "確認")
            ' 1 is the value of MsgBoxResult.OK.
            If ans = 1 Then
                DeleteShotClock(Me.ShotClockID)
                MsgBox("消去しました！", MsgBoxStyle.Information, " 情報")
                Me.ClearTextValues()
            End If
        End If

    End Sub
End Class
