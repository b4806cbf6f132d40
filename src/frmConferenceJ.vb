' Runs a dialog for adding, editing and deleting conference names, switching between a browse
' state and an input state. The sw field holds the mode: 0 for browsing, 1 for a new entry and 2
' for editing. ClickNew and ClickEdit enter the input state, and ClickCancel returns to browsing.
' The shared isCanceled flag carries results to and from frmSearchConference and back to whoever
' opened this form. When LoadCND is 1, the form works as a one-shot picker: saving a new name or
' cancelling closes it.
Imports VB = Microsoft.VisualBasic
Imports JetOleDb
Imports System
Imports ADODB

Public Class frmConferenceJ

    Public sw As Integer
    Public LoadCND As Integer
    'This LoadCND will stor whether this form loaded from Setting or not

    Public ConferenceID As Integer

    Private Sub frmConferenceJ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sizes the form to end 40 pixels below the Cancel button; for example, a button at Y=200
        ' with height 30 gives a height of 270.
        Me.Height = (cmdCancel.Location.Y + cmdCancel.Height) + 40
    End Sub
    Public Sub ClearTextValues()
        txtConference.Text = ""
    End Sub
    ''' <summary>
    ''' True shows the browse buttons and locks the text box; False shows only Save and Cancel and
    ''' unlocks the text box for input.
    ''' </summary>
    Public Sub ShowButtons(ByVal cnd As Boolean)
        cmdNew.Visible = cnd
        cmdEdit.Visible = cnd
        cmdDelete.Visible = cnd
        cmdClose.Visible = cnd

        cmdSave.Visible = Not cnd
        cmdCancel.Visible = Not cnd
        txtConference.ReadOnly = cnd
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        ClickNew()
    End Sub

    Public Sub ClickNew()
        sw = 1
        ClearTextValues()
        ShowButtons(False)
        txtConference.Focus()

    End Sub


    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        ' A name that is blank or only spaces is rejected before any database call, and the stored
        ' value is always the trimmed text.
        If Trim(txtConference.Text) = "" Then
            MsgBox("入力情報が必要です！", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "間違い")
            txtConference.Focus()
            Exit Sub
        End If
        If sw = 1 Then
            ' The second argument is 0 for a new record; the edit branch passes ConferenceID
            ' instead.
            If Database.isConferenceExist(Trim(txtConference.Text), 0) = False Then
                Database.AddConference(Trim(txtConference.Text))
                MsgBox("情報を保存しました!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "情報")
                ' Opened normally, the form returns to browsing; opened as a picker, it hands the
                ' new name back through GetConference and closes.
                If LoadCND = 0 Then
                    ClickCancel()
                Else
                    isCanceled = False
                    GetConference = Trim(txtConference.Text)
                    Me.Close()
                End If

            Else
                MsgBox("入力された情報がすでにあります！", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "警告")
            End If
        ElseIf sw = 2 Then
            If Database.isConferenceExist(Trim(txtConference.Text), ConferenceID) = False Then
                Database.EditConference(Trim(txtConference.Text), ConferenceID)
                MsgBox("情報を保存しました!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "情報")
                ' Saving an edit always returns to browsing, whatever LoadCND holds.
                ClickCancel()
            Else
                MsgBox("入力された情報がすでにあります！", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "警告")
            End If

        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        If LoadCND = 1 Then
            'If this form loads from Setting, Cancel will cancel whole operation
            'LoadCND variable should be 1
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

    Private Sub txtConference_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConference.KeyPress
        ' Enter only moves focus to Save in new or edit mode; it does not save.
        If e.KeyChar = ChrW(13) And sw <> 0 Then
            cmdSave.Focus()
        End If
    End Sub
    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        ClickEdit()
    End Sub

    Public Sub ClickEdit()
        Dim x As New frmSearchConference
        ' isCanceled is preset so that closing the search dialog without a choice leaves it True
        ' and skips edit mode.
        isCanceled = True
        x.ShowDialog()
        x.Dispose()
        If Not isCanceled Then
            ConferenceID = ConferenceInfo.ConferenceID
            txtConference.Text = ConferenceInfo.ConferenceName
            sw = 2
            ShowButtons(False)
            txtConference.Focus()
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ClickDelete()
    End Sub
    Public Sub ClickDelete()
        Dim x As New frmSearchConference
        isCanceled = True
        x.cmdDelete.Visible = True
        x.cmdOk.Visible = False
        x.ShowDialog()
        x.Dispose()
        If Not isCanceled Then
            ConferenceID = ConferenceInfo.ConferenceID
            txtConference.Text = ConferenceInfo.ConferenceName
            Dim res As Integer = MsgBox("このレコードを消去しますか？", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "確認")
            ' 1 is the OK result; any other answer keeps the record and leaves its name shown.
            If res = 1 Then
                Database.DeleteConference(ConferenceID)
                MsgBox("消去しました！", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, " 情報")
                ClearTextValues()
            End If
        End If

    End Sub
End Class
