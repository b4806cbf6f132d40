''' <summary>
''' A site-picker dialog: loading fills tblSite, typing narrows the binding source to names starting
''' with the typed text, and Enter, OK or Delete commit the current site. Committing copies the site
''' ID and name into SiteInfo and clears isCanceled only when txtSiteID has text and rows remain;
''' otherwise, as with Cancel, isCanceled is set True, so the form always closes with that flag set.
''' </summary>
Public Class frmSearchSite
    Private Sub frmSearchSite_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The height ends 50 pixels below the Cancel button, e.g. Y 200 plus height 25 gives 275.
        Me.Height = Me.cmdCancel.Location.Y + cmdCancel.Height + 50
        Me.TblSiteTableAdapter.Fill(Me.InformationDataSet.tblSite)
    End Sub

    Private Sub ToolStripTextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click
    End Sub

    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            If cmdOk.Visible = True Then OkCLick()
        End If
    End Sub

    Private Sub ToolStripTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.TextChanged
        ''Without the trap below a single quote in the search text
        ''would break the filter expression.
        Dim search As String = CType(sender, ToolStripTextBox).Text.TrimStart
        search = LikeLiteral(search)
        search = Replace(search, "'", "''")
        If search Is String.Empty Then Exit Sub

        ' Typing "Oak" yields Site_Name like 'Oak%', a prefix match.
        TblSiteBindingSource.Filter = "Site_Name like '" & search & "%'"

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
        ' Delete commits the selection exactly as OK does.
        OkCLick()
    End Sub
End Class
