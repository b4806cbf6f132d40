''' <summary>
''' Keeps the list of timer names in Database up to date, toggling between browsing and entry with
''' ShowButtons while sw records whether Save should add or edit. Edit and Delete pick the record in
''' the modal frmSearchTimerJ, which reports back through the shared isCanceled flag and TimerInfo.
''' When LoadCND is 1 the form works as a picker: a newly added timer closes it with its name in
''' GetTimer, and Cancel closes it with isCanceled True.
''' </summary>
Public Class frmTimeKeeper
    ''' <summary>
    ''' 0 for browsing, 1 for adding and 2 for editing TimerID; ClickCancel, ClickNew and ClickEdit
    ''' set it.
    ''' </summary>
    Public sw As Integer
    Public LoadCND As Integer
    ''' <summary>
    ''' Taken from TimerInfo when a record is picked. Editing passes it to isTimerExist, where
    ''' adding passes 0.
    ''' </summary>
    Public TimerID As Integer


    Public Sub ClearTextValues()
        txtTimer.Text = ""
    End Sub

    Public Sub ShowButtons(ByVal cnd As Boolean)
        cmdNew.Visible = cnd
        cmdEdit.Visible = cnd
        cmdDelete.Visible = cnd
        cmdClose.Visible = cnd

        cmdSave.Visible = Not cnd
        cmdCancel.Visible = Not cnd
        txtTimer.ReadOnly = cnd
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        ClickNew()

    End Sub

    Public Sub ClickNew()
        sw = 1
        ClearTextValues()

        ShowButtons(False)
        txtTimer.Focus()

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        If Trim(txtTimer.Text) = "" Then
            MsgBox("入力情報が必要です！", MsgBoxStyle.Critical, "間違い")
            txtTimer.Focus()
            Return
        End If

        If sw = 1 Then
            ' A name that is already present only raises a warning; sw and the typed text stay, so
            ' the user can correct it and save again.
            If (Database.isTimerExist(Trim(txtTimer.Text), 0) = False) Then
                Database.AddTimer(Trim(txtTimer.Text))
                MsgBox("情報を保存しました!", MsgBoxStyle.Information, "情報")
                If LoadCND = 0 Then
                    ClickCancel()
                Else
                    ' Hands the new name to whatever opened the form as a picker; any LoadCND
                    ' other than 0 takes this path.
                    isCanceled = False
                    GetTimer = Trim(txtTimer.Text)
                    Me.Close()
                End If

            Else
                MsgBox("入力された情報がすでにあります！", MsgBoxStyle.Exclamation, "警告")
            End If

        ElseIf sw = 2 Then
            If (Database.isTimerExist(Trim(txtTimer.Text), TimerID) = False) Then
                Database.EditTimer(Trim(txtTimer.Text), TimerID)
                MsgBox("情報を保存しました!", MsgBoxStyle.Information, "情報")
                ClickCancel()
            Else
                MsgBox("入力された情報がすでにあります！", MsgBoxStyle.Exclamation, "警告")
            End If

        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Outside picker mode, Cancel only leaves the entry state, and the text box keeps whatever
        ' was typed.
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
        Dim frmSearch As New frmSearchTimerJ
        isCanceled = True
        frmSearch.ShowDialog()
        frmSearch.Dispose()

        If isCanceled = False Then
            TimerID = TimerInfo.TimerID
            txtTimer.Text = TimerInfo.TimerName
            sw = 2
            ShowButtons(False)
            txtTimer.Focus()
        End If

    End Sub

    Private Sub txtTimer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTimer.KeyPress
        If e.KeyChar = Chr(13) Then
            If cmdSave.Visible = True Then cmdSave.Focus()
        End If

    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ClickDelete()
    End Sub

    Public Sub ClickDelete()
        Dim frmSearch As New frmSearchTimerJ
        isCanceled = True
        ' The search dialog is shown with Delete in place of OK.
        frmSearch.cmdDelete.Visible = True
        frmSearch.cmdOk.Visible = False
        frmSearch.ShowDialog()
        frmSearch.Dispose()

        If isCanceled = False Then
            TimerID = TimerInfo.TimerID
            txtTimer.Text = TimerInfo.TimerName
            ' MsgBox returns a MsgBoxResult. Only Ok deletes the record and clears the box, and sw
            ' is left untouched either way.
            Dim s As Integer = MsgBox("このレコードを消去しますか？", MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, "確認")
            If s = MsgBoxResult.Ok Then
                Database.DeleteTimer(TimerID)
                MsgBox("消去しました！", MsgBoxStyle.Information, " 情報")
                ClearTextValues()
            End If
        End If

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmTimeKeeper_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sizes the form so that it ends 40 pixels below the Cancel button.
        Me.Height = cmdCancel.Location.Y + cmdCancel.Height + 40
        txtTimer.ImeMode = ImeMode.Hiragana
    End Sub

End Class
