''' <summary>
''' Maintains the list of game sites through a single text box and three modes held in sw: 0
''' browsing, 1 adding and 2 editing. New and Edit enter entry mode, and Save or Cancel leave it.
''' Delete runs straight from the search dialog without entering a mode. With LoadCND set to 1 the
''' form serves as a picker, closing after one add with the name in GetSite and isCanceled False.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Public Class frmSite
    Public sw As Integer
    Public LoadCND As Integer
    ''' <summary>
    ''' Taken from SiteInfo once a site is chosen in the search dialog; edit-mode Save and Delete
    ''' both use it.
    ''' </summary>
    Public SiteID As Integer

    Public Sub ClearTextValues()
        txtSite.Text = ""
    End Sub

    ''' <summary>
    ''' Passing True shows the browse buttons and locks the text. Passing False shows only Save and
    ''' Cancel and unlocks it.
    ''' </summary>
    Public Sub ShowButtons(ByVal cnd As Boolean)
        cmdNew.Visible = cnd
        cmdEdit.Visible = cnd
        cmdDelete.Visible = cnd
        cmdClose.Visible = cnd
        cmdSave.Visible = Not cnd
        cmdCancel.Visible = Not cnd
        txtSite.ReadOnly = cnd
    End Sub

    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click
        ClickNew()
    End Sub

    Public Sub ClickNew()
        sw = 1
        ClearTextValues()
        ShowButtons(False)
        txtSite.Focus()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' As a picker the form closes and reports a cancel; otherwise it just returns to browse
        ' mode.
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
        ' A blank or all-space name is refused before any database call, so sw stays as it was.
        If Trim(txtSite.Text) = "" Then
            MsgBox("Please enter name of the game site first!", vbCritical, "Alert")
            txtSite.Focus()
            Exit Sub
        End If

        ' With sw at 0 neither branch runs, but Save is hidden then.
        If sw = 1 Then
            ' 0 is passed when adding; the site's own ID is passed when editing.
            If Not Database.isSiteExist(Trim(txtSite.Text), 0) Then
                Database.AddSite(Trim(txtSite.Text))
                MsgBox("New game site has been successfully added in the record!", vbInformation, "Information ")
                If LoadCND = 0 Then
                    ClickCancel()
                Else
                    isCanceled = False
                    GetSite = Trim(txtSite.Text)
                    Me.Close()
                End If
            Else
                MsgBox("Site name entered is already present in the record!", vbExclamation, "Alert")
            End If
        ElseIf sw = 2 Then  'sw=2 EDIT
            If Not Database.isSiteExist(Trim(txtSite.Text), SiteID) Then
                Database.EditSite(Trim(txtSite.Text), SiteID)
                MsgBox("Game site has been successfully edited in the record!", vbInformation, "Information ")
                ClickCancel()
            Else
                MsgBox("Site name entered is already present in the record!", vbExclamation, "Alert")
            End If
        End If
    End Sub

    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click
        ClickEdit()
    End Sub

    Public Sub ClickEdit()
        Dim fSite As New frmSearchSite
        ' Set first so that a search dialog closed without picking a site counts as canceled.
        isCanceled = True
        fSite.ShowDialog()
        fSite.Dispose()
        If Not isCanceled Then
            SiteID = SiteInfo.SiteID
            txtSite.Text = SiteInfo.SiteName
            sw = 2
            ShowButtons(False)
            txtSite.Focus()
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub txtSite_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles txtSite.KeyPress
        Dim KeyAscii As Short = Asc(e.KeyChar)
        ' Moves focus to Save on Enter only while adding or editing.
        If KeyAscii = 13 And sw <> 0 Then
            cmdSave.Focus()
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ClickDelete()
    End Sub

    Public Sub ClickDelete()
        Dim fSite As New frmSearchSite
        Dim RetVal As Integer
        isCanceled = True
        ' The search dialog offers its delete button instead of OK.
        fSite.cmdDelete.Visible = True
        fSite.cmdOk.Visible = False
        fSite.ShowDialog()
        fSite.Dispose()
        If Not isCanceled Then
            SiteID = SiteInfo.SiteID
            txtSite.Text = SiteInfo.SiteName
            ' If the user cancels, the site name stays shown and nothing is deleted.
            RetVal = MsgBox("Are you sure you want to delete this game site?", vbQuestion + vbOKCancel, "Confirm")
            If RetVal = vbOK Then
                Database.DeleteSite(SiteID)
                MsgBox("Game site has been successfully deleted in the record!", vbInformation, "Information")
                ClearTextValues()
            End If
        End If
    End Sub

    Private Sub frmSite_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Fits the height to 50 pixels below the Cancel button.
        Me.Height = cmdCancel.Location.Y + cmdCancel.Height + 50
        If sw = 1 Then txtSite.Focus()
    End Sub
End Class
