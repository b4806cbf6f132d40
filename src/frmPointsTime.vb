''' <summary>
''' Lets the user pick a minutes-and-seconds time. The pick is capped by Common.MinuteVal and
''' Common.SecondVal, which also fill the two spinners on load. Below the minute limit, seconds may
''' run from 0 to 59; at the limit, the ValueChanged handlers hold them to SecondVal. OK with a
''' nonzero time stores the choice, while Cancel or a zero time sets isCanceled.
''' </summary>
Public Class frmPointsTime

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' An all-zero time counts as Cancel and leaves TimeoutTime unchanged.
        If Val(UDmin.Value) = 0 And Val(UDsec.Value) = 0 Then
            isCanceled = True
            Me.Close()
        Else
            isCanceled = False
            TimeoutTime.Min = CInt(UDmin.Value)
            TimeoutTime.Sec = CInt(UDsec.Value)
            ' Writing back makes this time the start value and cap the next time the form loads.
            MinuteVal = CInt(UDmin.Value)
            SecondVal = CInt(UDsec.Value)
            Me.Close()
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        isCanceled = True
        Me.Close()
    End Sub

    Private Sub UDsec_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UDsec.LostFocus
        If Not IsNumeric(UDsec.Value) Then
            UDsec.Value = 0
        End If
    End Sub

    Private Sub UDsec_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UDsec.ValueChanged
        ' With MinuteVal 5 and SecondVal 30, choosing 5:45 lowers the maximum to 30, which pulls
        ' the value back to 30.
        If UDmin.Value < Common.MinuteVal Then
            UDsec.Maximum = 59
        Else
            If UDsec.Value > Common.SecondVal Then UDsec.Maximum = Common.SecondVal
        End If
    End Sub

    Private Sub UDmin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UDmin.GotFocus

    End Sub

    Private Sub UDmin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UDmin.LostFocus
        If Not IsNumeric(UDmin.Value) Then
            UDmin.Value = 0
        End If
    End Sub

    Private Sub UDmin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UDmin.ValueChanged
        If UDmin.Value >= Common.MinuteVal Then
            ' Once the minute limit is reached, the minutes can't go past it and the seconds are
            ' trimmed to SecondVal.
            UDmin.Maximum = Common.MinuteVal
            If UDsec.Value > Common.SecondVal Then UDsec.Value = Common.SecondVal
        Else
            UDsec.Maximum = 59
        End If
    End Sub

    Private Sub frmPointsTime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sizes the form to end 40 pixels below the OK button.
        Me.Height = cmdOk.Location.Y + cmdOk.Height + 40
        Me.UDmin.Value = Common.MinuteVal
        Me.UDsec.Value = Common.SecondVal
    End Sub


End Class
