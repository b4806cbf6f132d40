''' <summary>
''' Lets the user pick a scorer from a list loaded from tblScorer, filtered as they type in the
''' toolbar box, and reports the choice through ScorerInfo and isCanceled. OK, Enter and the delete
''' button all go through OkCLick, which stores the bound ID and name only when the ID box is filled
''' and the filtered list is not empty, and otherwise marks the search canceled.
''' </summary>
Public Class frmSearchScorer
    Private Sub frmSearchScorer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sizes the form so it ends 50 pixels below the Cancel button.
        Me.Height = cmdCancel.Location.Y + cmdCancel.Height + 50
        Me.TblScorerTableAdapter.Fill(Me.InformationDataSet.tblScorer)
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        OkCLick()
    End Sub

    Overloads Sub OkCLick()
        If (Me.txtScorerID.Text <> "") And Me.TblScorerBindingSource.Count > 0 Then
            isCanceled = False
            ' CInt expects the ID box to hold a number.
            ScorerInfo.ScorerID = CInt(Me.txtScorerID.Text)
            ScorerInfo.ScorerName = Me.txtScorerName.Text
            Me.Close()
        Else
            isCanceled = True
            Me.Close()
        End If
    End Sub

    Private Sub ToolStripTextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click

    End Sub

    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If (e.KeyChar = ChrW(13)) Then
            ' Enter selects only while OK is shown.
            If (Me.cmdOk.Visible = True) Then
                OkCLick()
            End If
        End If
    End Sub

    Private Sub ToolStripTextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.TextChanged
        Dim txt As String = CType(sender, System.Windows.Forms.ToolStripTextBox).Text.TrimStart()
        txt = LikeLiteral(txt)
        ' Doubling quotes keeps names with apostrophes from breaking the filter expression.
        txt = Replace(txt, "'", "''")

        If Not (txt Is String.Empty) Then
            ' Prefix match, so typing "Sm" gives "Scorer_Name like 'Sm%'".
            Me.TblScorerBindingSource.Filter = "Scorer_Name like '" & txt & "%'"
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
