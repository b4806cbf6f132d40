' Maintains the list of scorer officials through one name box. The integer sw switches the form
' between a browse state (0), adding (1) and editing (2). Edit and delete first open
' frmSearchScorer as a modal dialog, then read the chosen record from ScorerInfo, using isCanceled
' to learn whether a choice was made. When LoadCND is 1 the form acts as a picker: saving a new
' scorer puts its name in GetScorer and closes the form, and Cancel closes it with isCanceled
' True.
Imports System.Windows.Forms

Public Class frmScorer

    ''' <summary>
    ''' Mode flag read by Save and Load: 0 in browse state, 1 while adding, 2 while editing.
    ''' </summary>
    Public sw As Integer
    ''' <summary>
    ''' 1 when the form is opened to add and hand back one scorer; only Cancel and Save read it.
    ''' </summary>
    Public LoadCND As Integer
    Public ScorerID As Integer
    ' this public method clear the text box values
    Public Sub ClearTextValues()
        txtScorer.Text = ""
    End Sub
    ' this public method enabled or disables the command buttons of this form
    Public Sub ShowButtons(ByVal cnd As Boolean)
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
    Public Sub ClickNew()
        ' Save does nothing unless sw is 1 or 2, so this must be set before entry.
        sw = 1
        ClearTextValues()
        ShowButtons(False)
        txtScorer.Focus()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' In picker mode Cancel closes the form and reports isCanceled True instead of returning
        ' to browse state.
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
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Trim(txtScorer.Text) = "" Then
            MsgBox("Please enter name of the scorer first!", MsgBoxStyle.Critical, "Alert")
            txtScorer.Focus()
        Else
            ' The trimmed name is used for both the duplicate check and storage, so "  X " is
            ' checked and saved as "X".
            If sw = 1 Then
                ' Adding checks with ID 0 and editing with ScorerID; on a duplicate the form stays
                ' in entry state so the name can be corrected.
                If isScorerExist(Trim(txtScorer.Text), 0) = False Then
                    AddScorer(Trim(txtScorer.Text))
                    MsgBox("New scorer official has been successfully added in the record!", MsgBoxStyle.Information, "Information ")
                    ' Outside picker mode the form returns to browse state; in picker mode the new
                    ' name goes back through GetScorer and the form closes.
                    If Me.LoadCND = 0 Then
                        ClickCancel()
                    Else
                        isCanceled = False
                        GetScorer = Trim(Me.txtScorer.Text)
                        Me.Close()
                    End If
                Else
                    MsgBox("Scorer name entered is already present in the record!", MsgBoxStyle.Exclamation, "Alert")
                End If
            ElseIf sw = 2 Then
                If isScorerExist(Trim(txtScorer.Text), ScorerID) = False Then
                    EditScorer(Trim(txtScorer.Text), ScorerID)
                    MsgBox("Scorer official has been successfully edited in the record!", MsgBoxStyle.Information, "Information ")
                    ClickCancel()
                Else
                    MsgBox("Scorer name entered is already present in the record!", MsgBoxStyle.Exclamation, "Alert")
                End If
            End If
        End If
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        ClickEdit()
    End Sub
    Public Sub ClickEdit()
        Dim frmSearchScorer As New frmSearchScorer
        ' Preset to True, so if the search dialog leaves it unchanged the edit is dropped; the
        ' fields load only when it is False afterwards.
        isCanceled = True
        frmSearchScorer.ShowDialog()
        frmSearchScorer.Dispose()
        If isCanceled = False Then
            Me.ScorerID = ScorerInfo.ScorerID
            Me.txtScorer.Text = ScorerInfo.ScorerName
            sw = 2
            ShowButtons(False)
            txtScorer.Focus()
        End If
    End Sub

    Private Sub txtScorer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtScorer.KeyPress
        ' Enter (character 13) only moves focus to Save, and only in entry state where Save is
        ' visible; it does not save.
        If e.KeyChar = Chr(13) Then
            If cmdSave.Visible Then
                cmdSave.Focus()
            End If
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ClickDelete()
    End Sub
    Public Sub ClickDelete()
        Dim SelectedOK As Integer
        Dim frmSearchScorer As New frmSearchScorer
        isCanceled = True
        ' The same search dialog serves deletion by showing its delete button in place of OK.
        frmSearchScorer.cmdDelete.Visible = True
        frmSearchScorer.cmdOk.Visible = False
        frmSearchScorer.ShowDialog()
        frmSearchScorer.Dispose()
        If isCanceled = False Then
            Me.ScorerID = ScorerInfo.ScorerID
            Me.txtScorer.Text = ScorerInfo.ScorerName
            SelectedOK = MsgBox("Are you sure you want to delete this scorer?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "Confirm")
            ' MsgBox returns 1 for OK; Cancel leaves the record and the loaded text untouched.
            If SelectedOK = 1 Then
                DeleteScorer(ScorerID)
                MsgBox("Scorer official has been successfully deleted in the record!", MsgBoxStyle.Information, "Information")
                Me.ClearTextValues()
            End If
        End If
    End Sub

    Private Sub frmScorer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        With Me
            ' Sizes the form to end 50 pixels below Cancel, e.g. Cancel at Y 120 with height 30
            ' gives height 200.
            .Height = cmdCancel.Location.Y + cmdCancel.Height + 50
        End With
        ' Focuses the name box on load when sw is already 1, as after ClickNew is called before
        ' the form is shown.
        If sw = 1 Then
            txtScorer.Focus()
        End If
    End Sub
End Class
