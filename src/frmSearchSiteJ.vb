' A dialog for choosing a site: loading fills the site table, typing in the toolbar box filters
' sites by name prefix, and Enter, Ok or Delete accept the current row. Accepting stores the ID
' and name text boxes in SiteInfo and clears isCanceled, but only when the ID box has text and the
' filter leaves at least one row; otherwise, as with Cancel, isCanceled is set and the form
' closes.
Option Explicit On
Option Strict On
Public Class frmSearchSiteJ

    Private Sub frmSearchSite_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Height = cmdCancel.Location.Y + cmdCancel.Height + 40

        Me.TblSiteTableAdapter.Fill(Me.InformationDataSet.tblSite)

    End Sub

    Private Sub ToolStripTextBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click
    End Sub

    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress

        If e.KeyChar = ControlChars.Cr Then
            ' Enter accepts only while the Ok button is visible.
            If Me.cmdOk.Visible = True Then
                OkCLick()
            End If
        End If

    End Sub

    Private Sub ToolStripTextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.TextChanged

        Dim txt_filter As String = CType(sender, ToolStripTextBox).Text.TrimStart()

        txt_filter = LikeLiteral(txt_filter)
        ' Single quotes are doubled so the text fits inside the quoted filter, so O'Hare becomes
        ' O''Hare.
        txt_filter = Replace(txt_filter, "'", "''")

        If (txt_filter IsNot String.Empty) Then
            ' Typing "Ri" gives Site_Name like 'Ri%', which keeps names starting with Ri.
            Me.TblSiteBindingSource.Filter = "Site_Name like '" & txt_filter & "%'"
        End If

    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        OkCLick()

    End Sub

    Public Sub OkCLick()
        If txtSiteID.Text <> "" And TblSiteBindingSource.Count > 0 Then
            isCanceled = False
            SiteInfo.SiteID = CInt(txtSiteID.Text)
            SiteInfo.SiteName = txtSiteName.Text

            Me.Close()
        Else
            isCanceled = True
            Me.Close()
        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        isCanceled = True
        Me.Close()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        OkCLick()
    End Sub

End Class
