''' <summary>
''' Maintains the list of shot clock officials with one text box and a set of add, edit, delete,
''' save and cancel buttons. The sw field records the pending action (1 add, 2 edit, 0 none), and
''' ShowButtons switches between browsing and entry. Edit and delete pick a record through
''' frmSearchShotClock, then read the choice from the shared ShotClockInfo and isCanceled values.
''' When LoadCND is 1, the form acts as a picker: saving a new official stores the name in
''' GetShotClock and closes the form, and Cancel closes it with isCanceled left True.
''' </summary>
Public Class frmShotClock
    ''' <summary>
    ''' Save reads this to decide between AddShotClock (1) and EditShotClock (2). Any other value,
    ''' including the default 0, makes Save do nothing after the empty-name check.
    ''' </summary>
    Public sw As Integer
    ''' <summary>
    ''' 0 is normal maintenance; 1 makes Cancel and a successful add close the form so a caller can
    ''' read isCanceled and GetShotClock.
    ''' </summary>
    Public LoadCND As Integer
    Public ShotClockID As Integer

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
    Sub ClearTextValues()
        txtShotClock.Text = ""
    End Sub

    ''' <summary>
    ''' True gives browse mode: the navigation buttons are shown and the text is read-only. False
    ''' shows only Save and Cancel and unlocks the text box.
    ''' </summary>
    Sub ShowButtons(ByVal cnd As Boolean)
        cmdNew.Visible = cnd
        cmdEdit.Visible = cnd
        cmdDelete.Visible = cnd
        cmdClose.Visible = cnd

        cmdSave.Visible = Not cnd
        cmdCancel.Visible = Not cnd

        txtShotClock.ReadOnly = cnd
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        Call ClickNew()
    End Sub
    Sub ClickNew()
        sw = 1
        Call ClearTextValues()
        Call ShowButtons(False)
        txtShotClock.Focus()
    End Sub
    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click

        Call ClickEdit()
    End Sub
    Sub ClickEdit()

        Dim frmSearchShotClock As New frmSearchShotClock
        ' Preset to True so the form treats the search as cancelled unless isCanceled is False
        ' once the dialog returns.
        isCanceled = True
        frmSearchShotClock.ShowDialog()
        frmSearchShotClock.Dispose()

        If Not isCanceled Then
            ShotClockID = ShotClockInfo.ShotClockID
            txtShotClock.Text = ShotClockInfo.ShotClockName
            sw = 2
            ShowButtons(False)
            txtShotClock.Focus()
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' In picker mode, cancelling ends the whole form rather than just the entry mode.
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
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Trim makes a name made only of spaces count as empty.
        If Trim(txtShotClock.Text) = "" Then
            MsgBox("Please enter name of the shot clock official first!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Alert")
            txtShotClock.Focus()
            Exit Sub
        End If


        If sw = 1 Then 'add new record
            ' The second argument is 0 for a new record and the record's own ID when editing.
            If Not isShotClockExist(Trim(txtShotClock.Text), 0) Then
                AddShotClock(Trim(txtShotClock.Text))
                MsgBox("New shot clock official has been successfully added in the record!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Information ")

                If LoadCND = 0 Then
                    Call ClickCancel()
                Else
                    isCanceled = False
                    ' The caller receives the trimmed name, matching what was stored.
                    GetShotClock = Trim(txtShotClock.Text)
                    Me.Close()
                End If
            Else
                MsgBox("Shot clocker name entered is already present in the record!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Alert")
            End If
        ElseIf sw = 2 Then '  editing the record
            If Not isShotClockExist(Trim(txtShotClock.Text), ShotClockID) Then
                EditShotClock(Trim(txtShotClock.Text), ShotClockID)
                MsgBox("Shot clock official has been successfully edited in the record!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Information ")
                Call ClickCancel()
            Else
                MsgBox("Shot clocker name entered is already present in the record!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Alert")

            End If
        End If
    End Sub
    Private Sub txtShotClock_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtShotClock.KeyPress
        ' Chr(13) is Enter. It moves focus to Save only in entry mode and does not save by itself.
        If e.KeyChar = Chr(13) Then
            If cmdSave.Visible = True Then
                cmdSave.Focus()
            End If
        End If
    End Sub
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Call ClickDelete()


    End Sub
    Sub ClickDelete()
        Dim answer As Integer
        Dim frmSearchShotClock As New frmSearchShotClock
        isCanceled = True
        ' The search dialog is reused with its Ok button swapped for Delete.
        frmSearchShotClock.cmdDelete.Visible = True
        frmSearchShotClock.cmdOk.Visible = False
        frmSearchShotClock.ShowDialog()
        frmSearchShotClock.Dispose()
        If Not isCanceled Then
            ShotClockID = ShotClockInfo.ShotClockID
            txtShotClock.Text = ShotClockInfo.ShotClockName
            answer = MsgBox("Are you sure you want to delete this shot clock official?", MsgBoxStyle.Question + MsgBoxStyle.OkCancel, "Confirm")
            ' After a delete, the text is cleared but sw and the buttons are left as they were.
            If answer = vbOK Then
                DeleteShotClock(ShotClockID)
                MsgBox("Shot clock official has been successfully deleted in the record!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Information")
                ClearTextValues()
            End If
        End If
    End Sub

    Private Sub frmShotClock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sizes the form to end 50 pixels below the Cancel button, whatever height the designer
        ' set.
        Me.Height = cmdCancel.Location.Y + cmdCancel.Height + 50
    End Sub
End Class
