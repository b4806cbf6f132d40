''' <summary>
''' Dialog for picking a minutes-and-seconds time no later than MinuteVal:SecondVal, which also seed
''' both up-down controls on load. The ValueChanged handlers keep the pair under that cap by
''' adjusting maximums and values, and OK stores the choice in TimeoutTime and in MinuteVal and
''' SecondVal. Callers check isCanceled after Close.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Public Class frmPointsTimeE

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' A time of 0:00 counts as a cancel, so TimeoutTime and the cap stay unchanged.
        If Val(UDmin.Value) = 0 And Val(UDsec.Value) = 0 Then
            isCanceled = True
            Me.Close()
        Else
            isCanceled = False
            TimeoutTime.Min = CInt(UDmin.Value)
            TimeoutTime.Sec = CInt(UDsec.Value)
            ' Writing back means the next opening starts at the chosen time, e.g. 2:10 after
            ' picking 2:10 from 5:00.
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
        If Not IsNumeric(UDsec.Value) Then UDsec.Value = 0
    End Sub

    Private Sub UDsec_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UDsec.ValueChanged
        If UDmin.Value < MinuteVal Then
            UDsec.Maximum = 59
        Else
            If UDsec.Value > SecondVal Then UDsec.Maximum = SecondVal
        End If
    End Sub

    Private Sub UDmin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UDmin.GotFocus
    End Sub

    Private Sub UDmin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UDmin.LostFocus
        If Not IsNumeric(UDmin.Value) Then UDmin.Value = 0
    End Sub

    Private Sub UDmin_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UDmin.ValueChanged
        ' At the cap minute, seconds are pulled back to SecondVal; below it, any second from 0 to
        ' 59 is allowed.
        If UDmin.Value >= MinuteVal Then
            UDmin.Maximum = MinuteVal
            If UDsec.Value > SecondVal Then UDsec.Value = SecondVal
        Else
            UDsec.Maximum = 59
        End If
    End Sub

    Private Sub frmPointsTime_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The form ends 40 pixels below the OK button.
        Me.Height = cmdOk.Location.Y + cmdOk.Height + 40
        UDmin.Value = MinuteVal
        UDsec.Value = SecondVal
    End Sub
End Class
