''' <summary>
''' Maintains a list of secondary names through Database, allowing an entry to be added, renamed or
''' deleted in one text box. Field sw holds the mode (0 browsing, 1 adding, 2 editing), and
''' ShowButtons swaps between the browse buttons and Save/Cancel. Edit and delete pick a record in a
''' frmSearchSecondary dialog, which reports back through the shared isCanceled and SecondaryInfo.
''' When LoadCND is 1, the form acts as a picker: saving a new entry puts its name in GetSecondary
''' and closes the form, and Cancel closes it with isCanceled True.
''' </summary>
Public Class frmSecondary
    Public sw As Integer
    Public LoadCND As Integer
    ''' <summary>
    ''' Holds the record chosen for edit or delete, and is passed to isSecondaryExist when editing,
    ''' where adding passes 0.
    ''' </summary>
    Public SecondaryID As Integer


    Public Sub ClearTextValues()
        txtSecondary.Text = ""
    End Sub

    Public Sub ShowButtons(ByVal cnd As Boolean)
        cmdNew.Visible = cnd
        cmdEdit.Visible = cnd
        cmdDelete.Visible = cnd
        cmdClose.Visible = cnd

        cmdSave.Visible = Not cnd
        cmdCancel.Visible = Not cnd
        ' The text box is editable only while Save and Cancel are shown.
        txtSecondary.ReadOnly = cnd
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        ClickNew()

    End Sub

    Public Sub ClickNew()
        sw = 1
        ClearTextValues()

        ShowButtons(False)
        txtSecondary.Focus()

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        ' Blank or whitespace-only input stops before any database call, and the trimmed text is
        ' what gets checked and stored, so "  abc " is saved as "abc".
        If Trim(txtSecondary.Text) = "" Then
            MsgBox("入力情報が必要です！", MsgBoxStyle.Critical, "間違い")
            txtSecondary.Focus()
            Return
        End If

        ' When sw is 0, Save does nothing.
        If sw = 1 Then
            If (Database.isSecondaryExist(Trim(txtSecondary.Text), 0) = False) Then
                Database.AddSecondary(Trim(txtSecondary.Text))
                MsgBox("情報を保存しました!", MsgBoxStyle.Information, "情報")
                If LoadCND = 0 Then
                    ClickCancel()
                Else
                    isCanceled = False
                    GetSecondary = Trim(txtSecondary.Text)
                    Me.Close()
                End If

            Else
                MsgBox("入力された情報がすでにあります！", MsgBoxStyle.Exclamation, "警告")
            End If

        ElseIf sw = 2 Then
            If (Database.isSecondaryExist(Trim(txtSecondary.Text), SecondaryID) = False) Then
                Database.EditSecondary(Trim(txtSecondary.Text), SecondaryID)
                MsgBox("情報を保存しました!", MsgBoxStyle.Information, "情報")
                ClickCancel()
            Else
                MsgBox("入力された情報がすでにあります！", MsgBoxStyle.Exclamation, "警告")
            End If

        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' In picker mode, Cancel closes the whole form instead of returning to browse mode.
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
        Dim frmSearch As New frmSearchSecondary
        ' Preset to cancelled, so unless the dialog sets it False, no record is loaded and sw
        ' stays unchanged.
        isCanceled = True
        frmSearch.ShowDialog()
        frmSearch.Dispose()

        If isCanceled = False Then
            SecondaryID = SecondaryInfo.SecondaryID
            txtSecondary.Text = SecondaryInfo.SecondaryName
            sw = 2
            ShowButtons(False)
            txtSecondary.Focus()
        End If

    End Sub

    Private Sub txtUmpire_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSecondary.KeyPress
        ' Enter (character 13) only moves focus to Save while it is visible, that is, in add or
        ' edit mode; it doesn't save.
        If e.KeyChar = Chr(13) Then
            If cmdSave.Visible = True Then cmdSave.Focus()
        End If

    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ClickDelete()
    End Sub

    Public Sub ClickDelete()
        Dim frmSearch As New frmSearchSecondary
        isCanceled = True
        ' The same search dialog is reused, showing Delete instead of OK.
        frmSearch.cmdDelete.Visible = True
        frmSearch.cmdOk.Visible = False
        frmSearch.ShowDialog()
        frmSearch.Dispose()

        If isCanceled = False Then
            SecondaryID = SecondaryInfo.SecondaryID
            txtSecondary.Text = SecondaryInfo.SecondaryName
            ' Deletion runs only on Ok; on Cancel the chosen name stays in the text box.
            Dim s As Integer = MsgBox("このレコードを消去しますか？", MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, "確認")
            If s = MsgBoxResult.Ok Then
                Database.DeleteSecondary(SecondaryID)
                MsgBox("消去しました！", MsgBoxStyle.Information, " 情報")
                ClearTextValues()
            End If
        End If

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmUmpire_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fits the height to end 40 pixels below the Cancel button.
        Me.Height = cmdCancel.Location.Y + cmdCancel.Height + 40
        txtSecondary.ImeMode = ImeMode.Hiragana
    End Sub

End Class
