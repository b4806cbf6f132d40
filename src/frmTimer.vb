''' <summary>
''' Form for adding, editing and deleting timer records. The field sw holds the mode (0 browsing, 1
''' adding, 2 editing), and ShowButtons switches between the browse buttons and Save/Cancel to match
''' it. Edit and delete open frmSearchTimer modally and copy the chosen record from TimerInfo only
''' when the shared isCanceled flag comes back False. With LoadCND set to 1, the form acts as a
''' picker: saving a new timer puts its name in GetTimer and closes, while Cancel closes with
''' isCanceled left True.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Public Class frmTimer
    ''' <summary>
    ''' Mode flag read by the Save handler and the Enter-key handler: 0 idle, 1 adding, 2 editing.
    ''' </summary>
    Public sw As Integer
    ''' <summary>
    ''' 1 means the form was opened so a caller can create and receive a timer; 0 means standalone
    ''' use.
    ''' </summary>
    Public LoadCND As Integer
    ''' <summary>
    ''' Record being edited or deleted; it is passed to the duplicate check, where adding passes 0
    ''' instead.
    ''' </summary>
    Public TimerID As Integer

    Public Sub ClearTextValues()
        txtTimer.Text = ""
    End Sub

    ''' <summary>
    ''' True gives browse mode with the action buttons shown and read-only text; False gives entry
    ''' mode with only Save and Cancel.
    ''' </summary>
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

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' In picker mode, cancelling closes the form and tells the caller through isCanceled.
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
        ' Trim makes a name of only spaces count as empty.
        If Trim(txtTimer.Text) = "" Then
            MsgBox("Please enter name of the timer first!", vbCritical, "Alert")
            txtTimer.Focus()
            Exit Sub
        End If

        ' With sw at 0, neither branch runs and Save does nothing.
        If sw = 1 Then
            If Not Database.isTimerExist(Trim(txtTimer.Text), 0) Then
                Database.AddTimer(Trim(txtTimer.Text))
                MsgBox("New timer official has been successfully added in the record!", vbInformation, "Information ")
                ' Standalone use returns to browse mode, while picker mode hands back the trimmed
                ' name and closes.
                If LoadCND = 0 Then
                    ClickCancel()
                Else
                    isCanceled = False
                    GetTimer = Trim(txtTimer.Text)
                    Me.Close()
                End If
            Else
                MsgBox("Timer name entered is already present in the record!", vbExclamation, "Alert")
            End If
        ElseIf sw = 2 Then  'sw=2 EDIT
            ' Passes the current TimerID to the duplicate check in place of the 0 used when
            ' adding.
            If Not Database.isTimerExist(Trim(txtTimer.Text), TimerID) Then
                Database.EditTimer(Trim(txtTimer.Text), TimerID)
                MsgBox("Timer official has been successfully edited in the record!", vbInformation, "Information ")
                ClickCancel()
            Else
                MsgBox("Timer name entered is already present in the record!", vbExclamation, "Alert")
            End If
        End If
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        ClickEdit()
    End Sub

    Public Sub ClickEdit()
        Dim fTimer As New frmSearchTimer
        ' Preset to True, so closing the search dialog without a choice leaves nothing copied.
        isCanceled = True
        fTimer.ShowDialog()
        ' TimerInfo is read after Dispose, so the selection has to live outside the dialog.
        fTimer.Dispose()
        If Not isCanceled Then
            TimerID = TimerInfo.TimerID
            txtTimer.Text = TimerInfo.TimerName
            sw = 2
            ShowButtons(False)
            txtTimer.Focus()
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub txtTimer_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles txtTimer.KeyPress
        ' Enter (13) only moves focus to Save while adding or editing; it does not save.
        Dim KeyAscii As Short = Asc(e.KeyChar)
        If KeyAscii = 13 And sw <> 0 Then
            cmdSave.Focus()
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ClickDelete()
    End Sub

    Public Sub ClickDelete()
        Dim fTimer As New frmSearchTimer
        Dim RetVal As Integer
        isCanceled = True
        ' The dialog shows Delete in place of OK for this use.
        fTimer.cmdDelete.Visible = True
        fTimer.cmdOk.Visible = False
        fTimer.ShowDialog()
        fTimer.Dispose()
        If Not isCanceled Then
            TimerID = TimerInfo.TimerID
            txtTimer.Text = TimerInfo.TimerName
            ' Only OK deletes; Cancel leaves the record and the loaded text in place.
            RetVal = MsgBox("Are you sure you want to delete this timer?", vbQuestion + vbOKCancel, "Confirm")
            If RetVal = vbOK Then
                Database.DeleteTimer(TimerID)
                MsgBox("Timer official has been successfully deleted in the record!", vbInformation, "Information")
                ' Clears the text but leaves sw and the buttons as they were.
                ClearTextValues()
            End If
        End If
    End Sub

    Private Sub frmTimer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Sizes the form to end 50 pixels below Cancel, so Cancel at Y 120 with height 30 gives
        ' 200.
        Me.Height = cmdCancel.Location.Y + cmdCancel.Height + 50
        ' A caller may set sw to 1 before showing the form so that it opens ready for typing.
        If sw = 1 Then txtTimer.Focus()
    End Sub
End Class
