''' <summary>
''' A dialog for recording a free throw set: the number of attempts, which attempts were made, and a
''' minute and second time that cannot go past the time remembered from the previous use. Selecting
''' one, two or three attempts shows that many made or missed toggle boxes, lays them out, and
''' allows the counted-foul option only for a single attempt. OK copies the choices into
''' FreeThrowInfo, TimeoutTime, MinuteVal, SecondVal and IsCountedFoul and clears isCanceled, while
''' Cancel only sets isCanceled before closing.
''' </summary>
Public Class frmFreeThrowJ

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        isCanceled = True

        Me.Close()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        isCanceled = False
        ' If no attempt option is checked, TotalAttempts keeps its earlier value.
        If rb1.Checked Then
            FreeThrowInfo.TotalAttempts = 1
        ElseIf rb2.Checked Then
            FreeThrowInfo.TotalAttempts = 2
        ElseIf rb3.Checked Then
            FreeThrowInfo.TotalAttempts = 3
        End If

        TimeoutTime.Min = CInt(UDmin.Value)
        TimeoutTime.Sec = CInt(UDsec.Value)

        'To retain the the time to the next session
        MinuteVal = CInt(UDmin.Value)
        SecondVal = CInt(UDsec.Value)

        FreeThrowInfo.Attempt1 = CheckBox1.Checked
        FreeThrowInfo.Attempt2 = CheckBox2.Checked
        FreeThrowInfo.Attempt3 = CheckBox3.Checked
        ' The flag is raised only while the box is enabled, so only with one attempt; an unchecked
        ' box leaves IsCountedFoul as it was.
        If chkCountedFoul.Enabled And chkCountedFoul.Checked Then
            IsCountedFoul = True
        End If
        Me.Close()
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb2.CheckedChanged
        CheckBox1.Visible = True
        CheckBox2.Visible = True
        CheckBox3.Visible = False
        chkCountedFoul.Enabled = False
        ' Two or three attempts disable the counted-foul box, so the flag is cleared here too.
        IsCountedFoul = False

        ' The boxes are spaced 76 pixels apart: 82 and 158 for two boxes, and 44, 120 and 196 for
        ' three.
        CheckBox1.Left = 82
        CheckBox2.Left = 158

    End Sub

    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb3.CheckedChanged
        CheckBox1.Visible = True
        CheckBox2.Visible = True
        CheckBox3.Visible = True
        chkCountedFoul.Enabled = False
        IsCountedFoul = False

        CheckBox1.Left = 44
        CheckBox2.Left = 120
        CheckBox3.Left = 196
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb1.CheckedChanged
        CheckBox1.Visible = True
        CheckBox2.Visible = False
        CheckBox3.Visible = False
        CheckBox1.Left = 119
        chkCountedFoul.Enabled = True

    End Sub

    Private Sub frmFreeThrow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form's height ends 40 pixels below the Cancel button.
        Me.Height = cmdCancel.Location.Y + cmdCancel.Height + 40
        UDmin.Value = MinuteVal
        UDsec.Value = SecondVal
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            ' The image comes from the matching made or missed picture box, so each box shows its
            ' result.
            CheckBox1.Image = pctMade1.Image
        Else
            CheckBox1.Image = pctMiss1.Image
        End If
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            CheckBox2.Image = pctMade2.Image
        Else
            CheckBox2.Image = pctMiss2.Image
        End If
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If CheckBox3.Checked = True Then
            CheckBox3.Image = pctMade3.Image
        Else
            CheckBox3.Image = pctMiss3.Image
        End If

    End Sub

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    Private Sub UDsec_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UDsec.ValueChanged
        ' With MinuteVal 5 and SecondVal 20, minute 4 allows seconds up to 59, while at minute 5
        ' seconds above 20 lower the maximum to 20.
        If UDmin.Value < MinuteVal Then
            UDsec.Maximum = 59
        Else
            If UDsec.Value > SecondVal Then
                UDsec.Maximum = SecondVal
            End If
        End If

    End Sub

    Private Sub UDmin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UDmin.ValueChanged
        ' At or above the remembered minute, the minute maximum becomes MinuteVal and seconds are
        ' pulled back to SecondVal, so the time never passes MinuteVal:SecondVal.
        If UDmin.Value >= MinuteVal Then
            UDmin.Maximum = MinuteVal
            If UDsec.Value > SecondVal Then
                UDsec.Value = SecondVal
            End If
        Else
            UDsec.Maximum = 59
        End If
    End Sub
End Class
