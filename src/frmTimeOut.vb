''' <summary>
''' A dialog that collects a timeout's length, its kind and, optionally, the player who takes it,
''' and hands them back through shared variables (isCanceled, TimeoutType, TimeoutTime) rather than
''' a return value. MinuteVal and SecondVal serve both as the opening values and as the upper limit
''' on the length. The player list is filtered by TeamID, so that field must be set before the form
''' is shown.
''' </summary>
Public Class frmTimeOut
    Public TeamID As Integer
    Private Sub UDmin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UDmin.LostFocus
        If Not IsNumeric(UDmin.Value) Then UDmin.Value = 0
    End Sub

    Private Sub UDmin_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UDmin.ValueChanged
        ' Once minutes reach MinuteVal, minutes are capped there and seconds are clamped. For
        ' example, with MinuteVal 1 and SecondVal 30, moving to 1 minute with 45 seconds leaves
        ' 1:30.
        If UDmin.Value >= MinuteVal Then
            UDmin.Maximum = MinuteVal
            If UDsec.Value > SecondVal Then UDsec.Value = SecondVal
        Else
            UDsec.Maximum = 59
        End If
    End Sub

    Private Sub UDsec_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles UDsec.LostFocus
        If Not IsNumeric(UDsec.Value) Then UDsec.Value = 0
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        isCanceled = True
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' A zero length is treated the same as Cancel.
        If Val(UDmin.Value) = 0 And Val(UDsec.Value) = 0 Then
            isCanceled = True
            Me.Close()
        Else
            isCanceled = False
            If optFull.Checked Then
                TimeoutType = 1
            Else
                TimeoutType = 2
            End If

            If CheckBox1.Checked Then
                TimeoutTime.PlayerNo = txtPID.Text
            Else
                TimeoutTime.PlayerNo = ""
            End If

            TimeoutTime.Min = UDmin.Value
            TimeoutTime.Sec = UDsec.Value
            Me.Close()
        End If
    End Sub

    Private Sub frmTimeOut_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            ' Sizes the form to end 50 pixels below the Cancel button.
            .Height = cmdCancel.Location.Y + cmdCancel.Height + 50
        End With

        'the player who's going to assign timeouts
        QryPlayersInFloorTableAdapter.Fill(Me.InformationDataSet.qryPlayersInFloor)
        ' Shows only the players from the team in TeamID.
        QryPlayersInFloorBindingSource.Filter = "TeamID = " & TeamID

        'Set to default values
        UDmin.Value = MinuteVal
        UDsec.Value = SecondVal
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            grpPlayer.Enabled = True
        Else
            grpPlayer.Enabled = False
        End If
    End Sub

    Private Sub UDsec_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UDsec.ValueChanged
        If UDmin.Value >= MinuteVal Then
            ' Lowering Maximum below the current value also pulls the value down to the new
            ' Maximum.
            If UDsec.Value > SecondVal Then UDsec.Maximum = SecondVal
        Else
            UDsec.Maximum = 59
        End If
    End Sub
End Class
