''' <summary>
''' Records a free-throw result. The radio buttons pick one to three attempts, and the check boxes
''' mark which were made. OK stores both in the shared FreeThrowInfo and sets isCanceled to False,
''' while Cancel sets it to True. If neither rb1 nor rb2 is checked, three attempts are stored.
''' </summary>
Public Class frmFreeThrow

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        isCanceled = True
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        isCanceled = False
        If rb1.Checked Then
            FreeThrowInfo.TotalAttempts = 1
        ElseIf rb2.Checked Then
            FreeThrowInfo.TotalAttempts = 2
        Else
            FreeThrowInfo.TotalAttempts = 3
        End If
        ' Checked means made; flags past TotalAttempts are not read.
        FreeThrowInfo.Attempt1 = CheckBox1.Checked
        FreeThrowInfo.Attempt2 = CheckBox2.Checked
        FreeThrowInfo.Attempt3 = CheckBox3.Checked
        Me.Close()
    End Sub

    ' Shows one made/missed box per attempt.
    Private Sub rb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb1.CheckedChanged, rb2.CheckedChanged, rb3.CheckedChanged
        CheckBox2.Visible = Not rb1.Checked
        CheckBox3.Visible = rb3.Checked
    End Sub

End Class
