' Dialog for choosing a timeout as minutes and seconds, starting from MinuteVal and SecondVal. The
' ValueChanged handlers keep the pair at or below MinuteVal:SecondVal. Closing reports back
' through the shared isCanceled flag and, on a nonzero OK, TimeoutTime.
Imports System.Windows.Forms

Public Class frmTimeoutJ

    '確定ボタン
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        '未入力の場合
        If Val(UDmin.Value) = 0 And Val(UDsec.Value) = 0 Then
            '取り消し追加 2011/02/26
            isCanceled = True
            ' Zero minutes and zero seconds counts as a cancel, so TimeoutTime is left unchanged.
            Me.Close()
            Exit Sub
        Else
            '取り消し追加 2011/02/26
            isCanceled = False
            '分
            TimeoutTime.Min = UDmin.Value
            '秒
            TimeoutTime.Sec = UDsec.Value
            Me.Close()
        End If

    End Sub

    '取り消しボタン
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        '取り消し追加 2011/02/26
        isCanceled = True

        Me.Close()

    End Sub

    Private Sub UDsec_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UDsec.LostFocus
        If IsNumeric(UDsec.Value) = False Then UDsec.Value = 0
    End Sub

    Private Sub UDmin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UDmin.LostFocus
        If IsNumeric(UDmin.Value) = False Then UDmin.Value = 0
    End Sub
    Private Sub UDsec_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UDsec.ValueChanged

        ' Below the minute limit any second from 0 to 59 is allowed. At the limit, the cap drops
        ' only once seconds exceed SecondVal; with a 5:30 limit, 5 min 45 s sets Maximum to 30.
        If UDmin.Value < MinuteVal Then
            UDsec.Maximum = 59
        Else
            If UDsec.Value > SecondVal Then
                UDsec.Maximum = SecondVal
            End If
        End If

    End Sub

    Private Sub UDmin_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UDmin.ValueChanged

        ' Reaching the limit caps minutes at MinuteVal and pulls seconds down to SecondVal.
        If UDmin.Value >= MinuteVal Then
            UDmin.Maximum = MinuteVal
            If UDsec.Value > SecondVal Then
                UDsec.Value = SecondVal
            End If
        Else
            UDsec.Maximum = 59
        End If

    End Sub

    Private Sub frmTimeoutJ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fits the form to end 40 pixels below the OK button.
        Me.Height = cmdOk.Location.Y + cmdOk.Height + 40
        UDmin.Value = MinuteVal
        UDsec.Value = SecondVal
    End Sub
End Class
