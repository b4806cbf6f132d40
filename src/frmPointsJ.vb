''' <summary>
''' Lets the user pick a 2- or 3-point shot and a minute and second time, passing results through
''' the shared ShotPoints, TimeoutTime, MinuteVal, SecondVal and isCanceled. Load fills the up-downs
''' from MinuteVal and SecondVal and selects 2 points, the change handlers cap the time at those
''' starting values, and OK saves it while Cancel only sets isCanceled.
''' </summary>
Public Class frmPointsJ
    Private Sub frmPointsJ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Height = Me.cmdCancel.Location.Y + Me.cmdCancel.Height + 40
        Me.UDmin.Value = MinuteVal
        Me.UDsec.Value = SecondVal
        Points(2)
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        isCanceled = True
        Me.Close()
    End Sub

    Private Sub pict2Points_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pict2Points.Click
        Points(2)
    End Sub

    ''' <summary>
    ''' Marks the chosen picture with a 3D border and stores the value in ShotPoints; a value other
    ''' than 2 or 3 changes no border but is still stored.
    ''' </summary>
    Public Sub Points(ByVal point As Integer)
        Select Case point
            Case 2 : pict2Points.BorderStyle = BorderStyle.Fixed3D : pict3Points.BorderStyle = BorderStyle.None
            Case 3 : pict2Points.BorderStyle = BorderStyle.None : pict3Points.BorderStyle = BorderStyle.Fixed3D
        End Select
        ShotPoints = point
    End Sub

    Private Sub pict3Points_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pict3Points.Click
        Points(3)
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        isCanceled = False
        TimeoutTime.Min = CInt(UDmin.Value)
        TimeoutTime.Sec = CInt(UDsec.Value)
        ' Saving back makes the next load, and its caps, start from this time.
        MinuteVal = CInt(UDmin.Value)
        SecondVal = CInt(UDsec.Value)
        Me.Close()
    End Sub

    Private Sub UDsec_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UDsec.ValueChanged
        ' Below the starting minute any second is allowed; otherwise seconds are capped at
        ' SecondVal, so with a 5:30 start, 4 minutes allows 59 and 5 minutes allows 30.
        If UDmin.Value < MinuteVal Then
            UDsec.Maximum = 59
        Else
            If UDsec.Value > SecondVal Then
                UDsec.Maximum = SecondVal
            End If
        End If
    End Sub

    Private Sub UDmin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UDmin.ValueChanged
        ' At the starting minute, raising the minute stops there and seconds are pulled down to
        ' SecondVal.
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
