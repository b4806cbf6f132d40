''' <summary>
''' Dialog that asks for technicals text. OK or Enter stores non-empty text in Technicals and clears
''' isCanceled, while Cancel or an empty box sets isCanceled; every path closes the form.
''' </summary>
Public Class frmTechnicals

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        isCanceled = True
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        OkClick()
    End Sub

    Sub OkClick()
        ' Empty text counts as a cancel, so Technicals keeps its previous value.
        If txtTechnicals.Text <> "" Then
            isCanceled = False
            Technicals = txtTechnicals.Text
            Me.Close()
        Else
            isCanceled = True
            Me.Close()
        End If

    End Sub

    Private Sub txtTechnicals_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTechnicals.KeyPress
        Select Case e.KeyChar
            ' Chr(13) is Enter, which acts like OK.
            Case Chr(13)
                OkClick()
        End Select
    End Sub

    Private Sub txtTechnicals_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTechnicals.TextChanged

    End Sub

    Private Sub frmTechnicals_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Sizes the form to end 50 pixels below the Cancel button.
        Me.Height = cmdCancel.Location.Y + cmdCancel.Height + 50
    End Sub

End Class
