''' <summary>
''' Dialog that builds a foul code string from a letter picked in ComboBox1 plus a free-throw count,
''' "c" or nothing, and writes it to the shared FoulString and FoulInfo, with isCanceled telling the
''' caller whether OK was pressed. The caller sets isInPenalty before the form loads to pre-check
''' CheckBox2. CheckBox1 and CheckBox2 uncheck each other, and only CheckBox1 enables the free-throw
''' radio group.
''' </summary>
Public Class frmFoulJ

    Public isInPenalty As Boolean

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

        If CheckBox1.Checked Then
            CheckBox2.Checked = False
            GroupFT.Enabled = True
        Else
            GroupFT.Enabled = False
        End If

    End Sub

    Private Sub frmFoulJ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Height = cmdOk.Location.Y + cmdOk.Height + 40

        ComboBox1.SelectedIndex = 0

        ' Read only during Load, so it must be set before the form is shown.
        If isInPenalty Then
            CheckBox2.Checked = True
        End If

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Cancel leaves FoulString and FoulInfo as any earlier use left them.
        isCanceled = True
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        '3,4ファールが来たら入力
        isCanceled = False
        FoulString = ""

        Select Case ComboBox1.SelectedIndex
            Case 0
                FoulInfo.FoulLabel = "P"
            Case 1
                FoulInfo.FoulLabel = "T"
            Case 2
                FoulInfo.FoulLabel = "U"
            Case 3
                FoulInfo.FoulLabel = "D"
        End Select

        If CheckBox1.Checked Then
            If rb1.Checked Then
                FoulInfo.FT = 1
            ElseIf rb2.Checked Then
                FoulInfo.FT = 2
            ElseIf rb3.Checked Then
                FoulInfo.FT = 3
            End If
        Else
            If CheckBox2.Checked Then
                FoulInfo.FT = "c"
            Else
                FoulInfo.FT = ""
            End If
        End If

        ' For example, index 1 with rb2 gives "T" & 2, that is "T2"; CheckBox2 alone gives "Tc".
        FoulString = FoulInfo.FoulLabel & FoulInfo.FT

        Me.Close()
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked Then
            CheckBox1.Checked = False
        End If
    End Sub

End Class
