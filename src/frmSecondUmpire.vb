' Maintains the list of second umpire officials through one form that switches between a browse
' mode and an entry mode. The sw field records the pending action (1 adding, 2 editing, 0 none),
' and ShowButtons swaps the visible buttons and the text box's read-only state to match. Edit and
' delete first open a frmSearchTertiary dialog and read the chosen record from SecondaryInfo only
' when the shared isCanceled flag is False once the dialog closes. When LoadCND is 1, saving a new
' name or cancelling closes the form and reports the outcome through isCanceled and GetTertiary.
Imports JetOleDb
Imports ADODB

Public Class frmSecondUmpire
    ''' <summary>
    ''' Pending action for cmdSave_Click: 1 inserts a new name, 2 updates the record in SecondaryID,
    ''' and 0 (set by ClickCancel) matches neither branch.
    ''' </summary>
    Public sw As Integer
    ''' <summary>
    ''' 1 makes Save of a new name and Cancel close the form and report back through isCanceled; 0
    ''' keeps the form open in browse mode.
    ''' </summary>
    Public LoadCND As Integer
    ''' <summary>
    ''' Key of the record picked in ClickEdit or ClickDelete, used for the duplicate check, the
    ''' update and the delete.
    ''' </summary>
    Public SecondaryID As Integer

    Sub ClearTextValues()
        txtSecondary.Text = ""
    End Sub

    ''' <summary>
    ''' True shows the browse buttons and locks the text box; False leaves only Save and Cancel and
    ''' unlocks the text box for typing.
    ''' </summary>
    Sub ShowButtons(ByVal cnd As Boolean)
        cmdNew.Visible = cnd
        cmdEdit.Visible = cnd
        cmdDelete.Visible = cnd
        cmdClose.Visible = cnd

        cmdSave.Visible = Not cnd
        cmdCancel.Visible = Not cnd

        txtSecondary.ReadOnly = cnd
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        ClickNew()
    End Sub

    Sub ClickNew()
        sw = 1
        ClearTextValues()
        ShowButtons(False)
        txtSecondary.Focus()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        ' The name is trimmed here and in every later call, so a name of only spaces is rejected
        ' and stored names carry no padding.
        If Trim(txtSecondary.Text) = "" Then
            MsgBox("Enter name first！", MsgBoxStyle.Critical, "Alert")
            txtSecondary.Focus()
            Exit Sub
        End If


        If sw = 1 Then
            ' A new record passes 0 to isTertiaryExist where an edit passes SecondaryID.
            If Not isTertiaryExist(Trim(txtSecondary.Text), 0) Then
                AddSecondUmpire(Trim(txtSecondary.Text))
                MsgBox("Second umpire official has been added in the record!", MsgBoxStyle.Information, "Information")
                If LoadCND = 0 Then
                    ClickCancel()
                Else
                    ' The caller reads the saved name from GetTertiary, and isCanceled False marks
                    ' the result as valid.
                    isCanceled = False
                    GetTertiary = Trim(txtSecondary.Text)
                    Close()
                End If
            Else
                MsgBox("Second Umpire official is already present in the record！", MsgBoxStyle.Exclamation, "Alert")
                Exit Sub
            End If
        ElseIf sw = 2 Then
            If Not isTertiaryExist(Trim(txtSecondary.Text), SecondaryID) Then
                EditSecondUmpire(Trim(txtSecondary.Text), SecondaryID)
                MsgBox("Second umpire official has been edited in the record!", MsgBoxStyle.Information, "Information")
                ClickCancel()
            Else
                MsgBox("Second umpire official is already present in the record！", MsgBoxStyle.Exclamation, "Alert")
                Exit Sub
            End If
        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        If LoadCND = 1 Then
            isCanceled = True
            Close()
        Else
            ClickCancel()
        End If

    End Sub

    Sub ClickCancel()

        sw = 0
        ShowButtons(True)

    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        ClickEdit()
    End Sub

    Sub ClickEdit()
        Dim frmSearchSecondary As New frmSearchTertiary

        ' Preset to True so that a dialog closed without a choice leaves the form unchanged.
        isCanceled = True

        frmSearchSecondary.ShowDialog()
        frmSearchSecondary.Dispose()

        If Not isCanceled Then
            SecondaryID = SecondaryInfo.SecondaryID
            txtSecondary.Text = SecondaryInfo.SecondaryName
            sw = 2
            ShowButtons(False)
            txtSecondary.Focus()
        End If

    End Sub



    Private Sub txtUmpire_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSecondary.KeyPress
        ' Enter only moves focus to Save while in entry mode, and a second Enter then presses the
        ' focused button.
        If e.KeyChar = Chr(System.Windows.Forms.Keys.Enter) Then
            If cmdSave.Visible = True Then cmdSave.Focus()
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ClickDelete()
    End Sub

    Sub ClickDelete()

        Dim result As Integer

        Dim frmSearchSecondary As New frmSearchTertiary

        isCanceled = True

        ' The search dialog offers its Delete button in place of OK.
        frmSearchSecondary.cmdDelete.Visible = True
        frmSearchSecondary.cmdOk.Visible = False

        frmSearchSecondary.ShowDialog()
        frmSearchSecondary.Dispose()

        If Not isCanceled Then
            SecondaryID = SecondaryInfo.SecondaryID
            txtSecondary.Text = SecondaryInfo.SecondaryName

            ' Only an Ok answer deletes; Cancel leaves the picked name shown in the text box.
            result = MsgBox("Are you sure you want to delete this official？", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "Confirm")
            If result = MsgBoxResult.Ok Then
                DeleteSecondUmpire(SecondaryID)
                MsgBox("Official successfully deleted！", MsgBoxStyle.Information, " Information")
                ClearTextValues()
            End If
        End If

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub

    Private Sub frmUmpire_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form is sized to end 50 pixels below the Cancel button.
        Me.Height = cmdCancel.Location.Y + cmdCancel.Height + 50
    End Sub
End Class
