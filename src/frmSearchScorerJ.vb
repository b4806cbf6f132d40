' A dialog for picking a scorer: on load it sizes itself to its Cancel button and fills the scorer
' table, and typing in the toolbar box narrows the bound list by name prefix. OK, Delete, and
' Enter in that box all run OkCLick, which stores the chosen ID and name in ScorerInfo or sets
' isCanceled, then closes.
Imports Microsoft.VisualBasic
Public Class frmSearchScorerJ

    Private Sub frmSearchScorer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The height ends 40 pixels below the Cancel button, e.g. Y=200 and height 30 give 270.
        Me.Height = Me.cmdCancel.Location.Y + Me.cmdCancel.Height + 40
        Me.TblScorerTableAdapter.Fill(Me.InformationDataSet.tblScorer)
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        OkCLick()
    End Sub

    Public Sub OkCLick()
        ' Count above zero means the filter still matches a row. An empty ID or no match is
        ' treated as a cancel.
        If Me.txtScorerID.Text <> "" And Me.TblScorerBindingSource.Count > 0 Then
            isCanceled = False
            ' CInt needs the ID text to be numeric.
            ScorerInfo.ScorerID = CInt(Me.txtScorerID.Text)
            ScorerInfo.ScorerName = Me.txtScorerName.Text
            Me.Close()
        Else
            isCanceled = True
            Me.Close()
        End If
    End Sub


    Private Sub ToolStripTextBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click

    End Sub

    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        ' ChrW(13) is Enter.
        If (e.KeyChar = ChrW(13)) Then
            If Me.cmdOk.Visible = True Then
                Me.OkCLick()
            End If
        End If
    End Sub
    Private Sub ToolStripTextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.TextChanged
        Dim strSearch As String = DirectCast(sender, ToolStripTextBox).Text.TrimStart(New Char() {})
        strSearch = LikeLiteral(strSearch)
        ' Single quotes are doubled so the text can sit inside the quoted filter literal.
        strSearch = Replace(strSearch, "'", "''")
        If strSearch Is String.Empty Then Exit Sub

        ' Prefix match, e.g. "Sm" gives Scorer_Name like 'Sm%'.
        Me.TblScorerBindingSource.Filter = "Scorer_Name like '" & strSearch & "%'"

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        isCanceled = True
        Me.Close()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        OkCLick()
    End Sub
End Class
