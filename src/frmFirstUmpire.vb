''' <summary>
''' Maintains the list of first umpire officials through one text box and a mode switch. New and
''' Edit enter an entry mode that Save or Cancel leave, while Delete works straight from a search
''' dialog. The field sw holds the mode (0 browsing, 1 adding, 2 editing) and decides what Save
''' does. When LoadCND is 1 the form acts as a picker: it closes after one add and hands the name
''' back through GetSecondary and isCanceled.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Public Class frmFirstUmpire
    Public sw As Integer
    Public LoadCND As Integer
    ''' <summary>
    ''' Set from SecondaryInfo when a record is picked for edit or delete; Save in edit mode writes
    ''' to this ID.
    ''' </summary>
    Public SecondaryID As Integer

    Public Sub ClearTextValues()
        txtUmpire.Text = ""
    End Sub

    ''' <summary>
    ''' True is browse mode (New, Edit, Delete and Close shown, text read-only); False is entry
    ''' mode, where only Save and Cancel show and the text can be typed in.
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
        ClickNew()
    End Sub

    Public Sub ClickNew()
        sw = 1
        ClearTextValues()
        ShowButtons(False)
        txtUmpire.Focus()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' In picker mode, Cancel ends the whole form and reports a cancel, rather than going back
        ' to browse mode.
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
        If Trim(txtUmpire.Text) = "" Then
            MsgBox("Please enter name of the umpire first!", vbCritical, "Alert")
            txtUmpire.Focus()
            Exit Sub
        End If

        If sw = 1 Then
            ' The duplicate check gets 0 for a new name, and the record's own ID when editing.
            If Not Database.isSecondaryExist(Trim(txtUmpire.Text), 0) Then
                Database.AddSecondary(Trim(txtUmpire.Text))
                MsgBox("New first umpire official has been successfully added in the record!", vbInformation, "Information ")
                ' In normal use the form stays open in browse mode; in picker mode it returns the
                ' trimmed name to the caller.
                If LoadCND = 0 Then
                    ClickCancel()
                Else
                    isCanceled = False
                    GetSecondary = Trim(txtUmpire.Text)
                    Me.Close()
                End If
            Else
                MsgBox("Umpire name entered is already present in the record!", vbExclamation, "Alert")
            End If
        ElseIf sw = 2 Then  'sw=2 EDIT
            If Not Database.isSecondaryExist(Trim(txtUmpire.Text), SecondaryID) Then
                Database.EditSecondary(Trim(txtUmpire.Text), SecondaryID)
                MsgBox("First umpire official has been successfully edited in the record!", vbInformation, "Information ")
                ClickCancel()
            Else
                MsgBox("Umpire name entered is already present in the record!", vbExclamation, "Alert")
            End If
        End If
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        ClickEdit()
    End Sub

    Public Sub ClickEdit()
        Dim fUmpire As New frmSearchSecondary
        ' Preset to True so that closing the search dialog without a choice reads as a cancel;
        ' after the dialog closes, the choice is read from isCanceled and SecondaryInfo.
        isCanceled = True
        fUmpire.ShowDialog()
        fUmpire.Dispose()
        If Not isCanceled Then
            SecondaryID = SecondaryInfo.SecondaryID
            txtUmpire.Text = SecondaryInfo.SecondaryName
            sw = 2
            ShowButtons(False)
            txtUmpire.Focus()
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub txtUmpire_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles txtUmpire.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Enter only moves focus to Save while adding or editing; it does not save by itself.
        If KeyAscii = 13 And sw <> 0 Then
            cmdSave.Focus()
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ClickDelete()
    End Sub

    Public Sub ClickDelete()
        Dim fUmpire As New frmSearchSecondary
        Dim RetVal As Integer
        isCanceled = True
        ' Shows the search dialog with its delete button in place of OK.
        fUmpire.cmdDelete.Visible = True
        fUmpire.cmdOk.Visible = False
        fUmpire.ShowDialog()
        fUmpire.Dispose()
        If Not isCanceled Then
            SecondaryID = SecondaryInfo.SecondaryID
            txtUmpire.Text = SecondaryInfo.SecondaryName
            ' Answering Cancel leaves the chosen name in the text box and sw unchanged.
            RetVal = MsgBox("Are you sure you want to delete this umpire?", vbQuestion + vbOKCancel, "Confirm")
            If RetVal = vbOK Then
                Database.DeleteSecondary(SecondaryID)
                MsgBox("First umpire official has been successfully deleted in the record!", vbInformation, "Information")
                ClearTextValues()
            End If
        End If
    End Sub

    Private Sub frmFirstUmpire_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Sizes the form to end 50 pixels below Cancel; for example, Cancel at Y 120 with height
        ' 30 gives 200.
        Me.Height = cmdCancel.Location.Y + cmdCancel.Height + 50
        If sw = 1 Then txtUmpire.Focus()
    End Sub
End Class
