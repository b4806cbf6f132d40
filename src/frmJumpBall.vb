Imports Microsoft.Office.Interop.Visio.VisUnitCodes
Imports Microsoft.Office.Interop.Visio
Public Class frmJumpBall

    ''' <summary>
    ''' Resets the minutes box to 0 when it loses focus holding a non-numeric value.
    ''' </summary>
    Private Sub UDmin_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UDmin.LostFocus
        If Not IsNumeric(UDmin.Value) Then
            UDmin.Value = 0
        End If
    End Sub

    Private Sub UDmin_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UDmin.ValueChanged
        ' MinuteVal and SecondVal act as the latest allowed time: at the top minute, minutes are
        ' capped and seconds pulled back. For example, with MinuteVal 8 and SecondVal 30, picking
        ' 8 minutes while seconds show 45 drops the seconds to 30. Below the top minute, seconds
        ' may range up to 59.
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
        If Not IsNumeric(UDsec.Value) Then
            UDsec.Value = 0
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        isCanceled = True
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        With cmdOk
            ' A zero time counts as a cancel, so JumpTime is left untouched.
            If Val(UDmin.Value) = 0 And Val(UDsec.Value) = 0 Then
                isCanceled = True
                Me.Close()
            Else
                isCanceled = False
                JumpTime.Min = CInt(UDmin.Value)
                JumpTime.Sec = CInt(UDsec.Value)
                JumpTime.TipString = cboTip.Text
                ' Direction is stored as 1 for rb1 and 2 for any other choice.
                If rb1.Checked Then
                    JumpTime.Direction = 1
                Else
                    JumpTime.Direction = 2
                End If
                Me.Close()
            End If
        End With
    End Sub

    Private Sub frmJumpBall_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tipJerseyA, tipJerseyB As String
        Dim indx As Integer
        Dim shApp1, shApp2 As Shape
        'SCORING
        shApp1 = visioApplication.ActiveDocument.Pages(1).Shapes("Score Sheet")
        shApp2 = visioApplication.ActiveDocument.Pages(2).Shapes("Score Sheet")
        With Me
            ' Sizes the form to end 40 pixels below the Cancel button.
            .Height = cmdCancel.Location.Y + cmdCancel.Height + 40
        End With
        cboTip.Items.Clear()
        tipJerseyA = FormulaToString(shApp1.Cells("User.JerseyColor").Formula)
        tipJerseyB = FormulaToString(shApp2.Cells("User.JerseyColor").Formula)
        ' Offers four entries: a tip won by each jersey color, then each bare color.
        indx = cboTip.Items.Add("Tip-" & tipJerseyA)
        indx = cboTip.Items.Add("Tip-" & tipJerseyB)

        indx = cboTip.Items.Add(tipJerseyA)
        indx = cboTip.Items.Add(tipJerseyB)

        cboTip.Text = "Tip-" & tipJerseyA

        ' Preloading the stored time runs the ValueChanged handlers, which apply the caps.
        UDmin.Value = MinuteVal
        UDsec.Value = SecondVal
    End Sub

    Private Sub UDsec_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UDsec.ValueChanged
        ' Seconds are capped at SecondVal only once they exceed it at the top minute.
        If UDmin.Value >= MinuteVal Then
            If UDsec.Value > SecondVal Then
                UDsec.Maximum = SecondVal
            End If
        Else
            UDsec.Maximum = 59
        End If
    End Sub
End Class
