''' <summary>
''' Adds, renames and deletes referee names through Database. The mode field sw decides what Save
''' does, and ShowButtons switches between the browsing buttons and Save/Cancel, unlocking the text
''' box while editing. Edit and Delete open frmSearchUmpire modally and read the chosen referee from
''' UmpireInfo only if the shared isCanceled flag ends up False. When LoadCND is 1, adding a referee
''' or cancelling closes the form and reports the result through isCanceled and GetUmpire.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> Public Class frmReferee

    ''' <summary>
    ''' 1 makes Save add a new referee and 2 makes it rename UmpireID; any other value leaves Save
    ''' doing nothing after the blank check.
    ''' </summary>
    Public sw As Integer
    Public LoadCND As Integer
    Public UmpireID As Integer

    Public Sub ClearTextValues()
        txtUmpire.Text = ""
    End Sub

    ''' <summary>
    ''' True shows the browsing buttons and locks the text box; False shows only Save and Cancel and
    ''' unlocks it.
    ''' </summary>
    Public Sub ShowButtons(ByVal cnd As Boolean)
        cmdNew.Visible = cnd
        cmdEdit.Visible = cnd
        cmdDelete.Visible = cnd
        cmdClose.Visible = cnd
        cmdSave.Visible = Not cnd
        cmdCancel.Visible = Not cnd
        txtUmpire.ReadOnly = cnd
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Call ClickNew()
    End Sub

    Public Sub ClickNew()
        sw = 1
        Call ClearTextValues()
        Call ShowButtons(False)
        txtUmpire.Focus()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Trim(txtUmpire.Text) = "" Then
            MsgBox("Please enter referee name first！", vbCritical, "Alert")
            txtUmpire.Focus()
            Exit Sub
        End If

        If sw = 1 Then
            If Not Database.isUmpireExist(Trim(txtUmpire.Text), 0) Then
                Call Database.AddUmpire(Trim(txtUmpire.Text))
                MsgBox("New referee has been added in the record!", MsgBoxStyle.Information, "Information")
                ' With LoadCND 1 the form closes after adding and hands the name back instead of
                ' returning to browsing.
                If LoadCND = 0 Then
                    Call ClickCancel()
                Else
                    isCanceled = False
                    GetUmpire = Trim(txtUmpire.Text)
                    Me.Close()
                End If

            Else
                MsgBox("Referee entered is already present in the record！", vbExclamation, "Alert")
            End If

        ElseIf sw = 2 Then
            ' Passes the edited referee's id where adding passes 0.
            If Not Database.isUmpireExist(Trim(txtUmpire.Text), UmpireID) Then
                Call Database.EditUmpire(Trim(txtUmpire.Text), UmpireID)
                MsgBox("Referee has been successfully edited in the record!", MsgBoxStyle.Information, "Information")
                Call ClickCancel()
            Else
                MsgBox("Referee entered is already present in the record！", vbExclamation, "Alert")
            End If
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        If LoadCND = 1 Then
            isCanceled = True
            Me.Close()
        Else
            Call ClickCancel()
        End If
    End Sub
    Public Sub ClickCancel()
        sw = 0
        Call ShowButtons(True)
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        Call ClickEdit()
    End Sub
    Public Sub ClickEdit()
        Dim ftm As New frmSearchUmpire
        ' Preset to True so closing the dialog without choosing leaves the form unchanged.
        isCanceled = True
        ftm.ShowDialog()
        ftm.Dispose()
        If Not isCanceled Then
            UmpireID = UmpireInfo.UmpireID
            txtUmpire.Text = UmpireInfo.UmpireName
            sw = 2
            Call ShowButtons(False)
            txtUmpire.Focus()
        End If
    End Sub

    Private Sub txtUmpire_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUmpire.KeyPress
        ' Enter moves focus to Save when Save is visible, without saving.
        If e.KeyChar = Chr(13) Then
            If cmdSave.Visible Then cmdSave.Focus()
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Call ClickDelete()
    End Sub
    Public Sub ClickDelete()
        Dim ftm As New frmSearchUmpire
        isCanceled = True
        ' The search dialog is reused for deletion by showing its Delete button and hiding OK.
        ftm.cmdDelete.Visible = True
        ftm.cmdOk.Visible = False
        ftm.ShowDialog()
        ftm.Dispose()
        If Not isCanceled Then
            UmpireID = UmpireInfo.UmpireID
            txtUmpire.Text = UmpireInfo.UmpireName

            Dim answer As Integer
            ' Only an OK answer deletes; otherwise the selected name stays in the text box.
            answer = MsgBox("Are you sure you want to delete this referee？", vbOKCancel + vbQuestion, "Confirm")
            If answer = vbOK Then
                Call Database.DeleteUmpire(UmpireID)
                MsgBox("Referee deleted！", MsgBoxStyle.Information, "Information")
                Call ClearTextValues()
            End If
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmUmpire_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sizes the form to end 50 pixels below the Cancel button.
        Me.Height = Me.cmdCancel.Location.Y + Me.cmdCancel.Height + 50
    End Sub
End Class
