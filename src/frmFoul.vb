''' <summary>
''' Dialog for choosing a foul time in minutes and seconds, never later than the time held in
''' MinuteVal and SecondVal. Load fills the spinners from those values, and the ValueChanged
''' handlers tighten their Maximum limits so the choice stays within that time. OK copies the choice
''' into FoulTime and back into MinuteVal and SecondVal, while Cancel or a 0:00 choice only sets
''' isCanceled.
''' </summary>
Public Class frmFoul
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        isCanceled = True
        Me.Close()
    End Sub
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' A 0:00 choice counts as a cancel, so FoulTime, MinuteVal and SecondVal keep their old
        ' values.
        If Val(UDmin.Value) = 0 And Val(UDsec.Value) = 0 Then
            isCanceled = True
            Me.Close()
            Exit Sub
        Else
            isCanceled = False
        End If

        FoulTime.Min = CType(UDmin.Value, Integer)
        FoulTime.Sec = CType(UDsec.Value, Integer)
        ' Writing the choice back makes it the cap the next time this form loads.
        MinuteVal = CType(UDmin.Value, Integer)
        SecondVal = CType(UDsec.Value, Integer)
        Me.Close()
    End Sub
    Private Sub UDmin_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UDmin.LostFocus
        If IsNumeric(UDmin.Value) = False Then
            UDmin.Value = 0
        End If
    End Sub
    Private Sub UDmin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UDmin.ValueChanged
        ' At the cap minute, the seconds are clamped: with a cap of 5:30 and seconds at 45, moving
        ' minutes to 5 pulls seconds to 30.
        If UDmin.Value >= MinuteVal Then
            UDmin.Maximum = MinuteVal
            If UDsec.Value > SecondVal Then
                UDsec.Value = SecondVal
            End If
        Else
            UDsec.Maximum = 59
        End If
    End Sub
    Private Sub UDsec_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UDsec.LostFocus
        If IsNumeric(UDsec.Value) = False Then
            UDsec.Value = 0
        End If
    End Sub
    Private Sub UDsec_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UDsec.ValueChanged
        If UDmin.Value < MinuteVal Then
            UDsec.Maximum = 59
            Exit Sub
        End If

        If UDsec.Value > SecondVal Then
            UDsec.Maximum = SecondVal
        End If
    End Sub
    Private Sub frmFoul_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form is sized to end 50 pixels below the Cancel button.
        Me.Height = cmdCancel.Location.Y + cmdCancel.Height + 50
        UDmin.Value = MinuteVal
        UDsec.Value = SecondVal
    End Sub
End Class
