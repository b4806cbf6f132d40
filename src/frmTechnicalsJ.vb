''' <summary>
''' Records a technical foul. OK fills the shared TechnicalInfo and builds FoulString from the
''' checkboxes and option buttons, while Cancel only sets isCanceled True. CheckBox1, whose count is
''' chosen in GroupFT, and CheckBox2 exclude each other.
''' </summary>
Public Class frmTechnicalsJ

    Public isInPenalty As Boolean

    Private Sub frmTechnicalsJ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Height = cmdOk.Location.Y + cmdOk.Height + 40
        ' isInPenalty must be set before the form loads to take effect.
        If isInPenalty Then
            CheckBox2.Checked = True
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Ticking one box unticks the other, but unticking one leaves the other as it is; GroupFT
        ' can be used only while CheckBox1 is ticked.
        If CheckBox1.Checked Then CheckBox2.Checked = False
        GroupFT.Enabled = CheckBox1.Checked
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked Then CheckBox1.Checked = False
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        isCanceled = True
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        isCanceled = False
        TechnicalInfo.IsCoach = rbCoach.Checked
        TechnicalInfo.FT = ""
        If CheckBox1.Checked Then
            If rb1.Checked Then
                TechnicalInfo.FT = "1"
            ElseIf rb2.Checked Then
                TechnicalInfo.FT = "2"
            Else
                TechnicalInfo.FT = "3"
            End If
        End If
        ' Same codes as frmFoulJ: "T2" with two free throws, "Tc" past the team-foul limit, else "T".
        FoulString = "T" & TechnicalInfo.FT
        ' The two boxes are never left ticked together, so FT is empty whenever "c" is added. The
        ' results are therefore T, T1, T2, T3 or Tc.
        If CheckBox2.Checked Then FoulString = FoulString & "c"
        Me.Close()
    End Sub

End Class
