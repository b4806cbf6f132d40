' Maintains a list of scorer names through one text box and a set of buttons that switches between
' a browsing mode and an entry mode. The field sw records the pending operation (0 none, 1 add, 2
' edit), and cmdSave_Click reads it to choose between adding and updating. Edit and Delete pick a
' record through a search dialog, which reports back through the shared isCanceled flag and
' AScorerInfo. When LoadCND is 1, the form acts as a picker: saving a new name returns it in
' GetAScorer and closes the form, and Cancel sets isCanceled and closes.
Imports System
Imports Microsoft.VisualBasic
<System.Runtime.InteropServices.ComVisible(False)> Public Class frmAScoreKeeper
    ''' <summary>
    ''' Pending operation: 0 idle, 1 adding (set by ClickNew), 2 editing (set by ClickEdit);
    ''' ClickCancel resets it to 0.
    ''' </summary>
    Public sw As Integer
    ''' <summary>
    ''' When this is 1, a successful add or a Cancel closes the form instead of returning to browse
    ''' mode.
    ''' </summary>
    Public LoadCND As Integer
    ''' <summary>
    ''' Id of the record picked in ClickEdit or ClickDelete; the edit branch of cmdSave_Click passes
    ''' it to both the duplicate check and the update.
    ''' </summary>
    Public AScorerID As Integer

    Sub ClearTextValues()
        txtScorer.Text = ""
    End Sub

    ''' <summary>
    ''' True gives browse mode (New/Edit/Delete/Close shown, text read-only); False gives entry mode
    ''' (only Save and Cancel shown, text editable).
    ''' </summary>
    Sub ShowButtons(ByVal cnd As Boolean)
        cmdNew.Visible = cnd
        cmdEdit.Visible = cnd
        cmdDelete.Visible = cnd
        cmdClose.Visible = cnd
        cmdSave.Visible = Not cnd
        cmdCancel.Visible = Not cnd
        txtScorer.ReadOnly = cnd
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        ClickNew()
    End Sub

    Sub ClickNew()
        sw = 1
        Call ClearTextValues()

        Call ShowButtons(False)
        txtScorer.Focus()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        If LoadCND = 1 Then
            isCanceled = True
            Me.Close()
        Else
            ClickCancel()
        End If

    End Sub

    Sub ClickCancel()
        sw = 0
        Call ShowButtons(True)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' A blank or whitespace-only name is rejected before sw is checked, so the mode stays
        ' unchanged and the user can correct it.
        If Trim(txtScorer.Text) = "" Then
            MsgBox("入力情報が必要です！", MsgBoxStyle.Critical, "間違い")
            txtScorer.Focus()
        ElseIf sw = 1 Then
            ' The add branch checks duplicates with id 0, while the edit branch passes AScorerID;
            ' that id is the only difference between the two checks.
            If Not isAScorerExist(Trim(txtScorer.Text), 0) Then
                AddAScorer(Trim(txtScorer.Text))
                MsgBox("情報を保存しました!", MsgBoxStyle.Information, "情報")
                If LoadCND = 0 Then
                    ClickCancel()
                Else
                    isCanceled = False
                    GetAScorer = Trim(txtScorer.Text)
                    Me.Close()
                End If
            Else
                MsgBox("入力された情報がすでにあります！", MsgBoxStyle.Exclamation, "警告")
            End If

        ElseIf sw = 2 Then
            If Not isAScorerExist(Trim(txtScorer.Text), AScorerID) Then
                EditAScorer(Trim(txtScorer.Text), AScorerID)
                MsgBox("情報を保存しました!", MsgBoxStyle.Information, "情報")
                ClickCancel()
            Else
                MsgBox("入力された情報がすでにあります！", MsgBoxStyle.Exclamation, "警告")
            End If

        End If

    End Sub
    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        ClickEdit()
    End Sub
    Sub ClickEdit()
        Dim frmSearch As New frmSearchAScorer
        ' Set before the dialog opens, so closing it without a choice leaves it True and nothing
        ' is loaded.
        isCanceled = True
        frmSearch.ShowDialog()
        frmSearch.Dispose()
        If isCanceled = False Then
            AScorerID = AScorerInfo.AScorerID
            txtScorer.Text = AScorerInfo.AScorerName
            sw = 2
            Call ShowButtons(False)
            txtScorer.Focus()
        End If
    End Sub
    Private Sub txtScorer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtScorer.KeyPress
        ' Enter only moves focus to Save in entry mode; it does not save.
        If e.KeyChar = e.KeyChar.Parse(vbCr) Then
            If cmdSave.Visible Then cmdSave.Focus()
        End If
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()

    End Sub
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ClickDelete()
    End Sub
    Sub ClickDelete()
        Dim frmSearch As New frmSearchAScorer
        Dim act As Integer
        isCanceled = True
        ' Opens the search dialog with its Delete button in place of OK.
        frmSearch.cmdDelete.Visible = True
        frmSearch.cmdOk.Visible = False

        frmSearch.ShowDialog()
        frmSearch.Dispose()
        If isCanceled = False Then

            AScorerID = AScorerInfo.AScorerID
            txtScorer.Text = AScorerInfo.AScorerName


            ' Only OK deletes; on Cancel the chosen name stays in the text box.
            act = MsgBox("このレコードを消去しますか？", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "確認")
            If act = MsgBoxResult.Ok Then
                DeleteAScorer(AScorerID)
                MsgBox("消去しました！", MsgBoxStyle.Information, " 情報")
                ClearTextValues()
            End If
        End If

    End Sub
    Private Sub frmScorer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sizes the form to end 40 pixels below the Cancel button.
        Me.Height = cmdCancel.Location.Y + cmdCancel.Height + 40
        txtScorer.ImeMode = Windows.Forms.ImeMode.Hiragana
        ' Focus is requested only when the form opens already in add mode.
        If sw = 1 Then txtScorer.Focus()
    End Sub
End Class
