' Lets the user choose Japanese or English by clicking a picture or its label, storing 1 or 2 in
' Choice, then closing on OK. Every click goes through Choices, which bolds the chosen label,
' gives its picture a 3D border and sets still frames. Hovering over a picture starts that
' picture's timer, which shows four frames, one per tick, then stops itself. Leaving the picture
' stops the timer and restores the still frame that matches Choice. Jx and Ex hold each
' animation's next frame and go back to 4 so the next hover starts from frame 1.
#Region "Imports directives"
Imports ScoreBook.Common
#End Region

<System.Runtime.InteropServices.ComVisible(False)> _
Public Class frmChoice

#Region "Module Variables"
    ''' <summary>
    ''' Countdown for the Japanese animation: 4 shows J1, 3 shows J2, 2 shows J3, 1 shows J4.
    ''' </summary>
    Dim Jx As Integer
    ''' <summary>
    ''' Same countdown for the English animation driven by Timer2.
    ''' </summary>
    Dim Ex As Integer
#End Region

#Region "UserDefined Functions"
    ''' <summary>
    ''' A cnd of 1 selects Japanese and 2 selects English; any other value leaves the form and
    ''' Choice unchanged.
    ''' </summary>
    Public Sub Choices(ByVal cnd As Integer)
        Select Case cnd
            Case 1
                ChoiceJapan.BorderStyle = BorderStyle.Fixed3D
                ChoiceEnglish.BorderStyle = BorderStyle.None
                lblJapan.Font = New Font("Times New Roman", 10, FontStyle.Bold)
                lblEnglish.Font = New Font("Times New Roman", 10, FontStyle.Regular)
                ' The selected picture shows its last frame and the other shows its first.
                ChoiceJapan.Image = J4.Image
                ChoiceEnglish.Image = E1.Image
                Choice = 1
            Case 2
                ChoiceJapan.BorderStyle = BorderStyle.None
                ChoiceEnglish.BorderStyle = BorderStyle.Fixed3D
                lblJapan.Font = New Font("Times New Roman", 10, FontStyle.Regular)
                lblEnglish.Font = New Font("Times New Roman", 10, FontStyle.Bold)
                ChoiceJapan.Image = J1.Image
                ChoiceEnglish.Image = E4.Image
                Choice = 2
        End Select
    End Sub

    Private Sub frmChoice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sizes the form to end 40 pixels below the OK button.
        Me.Height = cmdOk.Location.Y + cmdOk.Height + 40
        Choice = 1
        ChoiceJapan.Image = J4.Image
        ChoiceEnglish.Image = E1.Image
        Jx = 4
        Ex = 4
    End Sub

    Private Sub ChoiceJapan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChoiceJapan.Click
        Choices(1)
    End Sub

    Private Sub ChoiceEnglish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChoiceEnglish.Click
        Choices(2)
    End Sub

    Private Sub lblJapan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblJapan.Click
        Choices(1)
    End Sub

    Private Sub lblEnglish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblEnglish.Click
        Choices(2)
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' Choice keeps the last selection after the form closes.
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' With Jx at 4, four ticks show J1, J2, J3 and J4; the last tick stops the timer and
        ' resets Jx to 4.
        If Jx = 4 Then
            ChoiceJapan.Image = J1.Image
            Jx = 3
        ElseIf Jx = 3 Then
            ChoiceJapan.Image = J2.Image
            Jx = 2
        ElseIf Jx = 2 Then
            ChoiceJapan.Image = J3.Image
            Jx = 1
        ElseIf Jx = 1 Then
            ChoiceJapan.Image = J4.Image
            Jx = 4
            Timer1.Enabled = False
        End If
    End Sub

    Private Sub ChoiceJapan_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChoiceJapan.MouseHover
        ' Enabling an already running timer leaves Jx as it is, so the sequence continues rather
        ' than restarting.
        Timer1.Enabled = True
    End Sub

    Private Sub ChoiceJapan_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChoiceJapan.MouseLeave
        ' Restores the still frame for the current selection and resets the counter for the next
        ' hover.
        If Choice = 1 Then
            ChoiceJapan.Image = J4.Image
        Else
            ChoiceJapan.Image = J1.Image
        End If
        Timer1.Enabled = False
        Jx = 4
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Mirrors Timer1_Tick for the English picture.
        If Ex = 4 Then
            ChoiceEnglish.Image = E1.Image
            Ex = 3
        ElseIf Ex = 3 Then
            ChoiceEnglish.Image = E2.Image
            Ex = 2
        ElseIf Ex = 2 Then
            ChoiceEnglish.Image = E3.Image
            Ex = 1
        ElseIf Ex = 1 Then
            ChoiceEnglish.Image = E4.Image
            Ex = 4
            Timer2.Enabled = False
        End If
    End Sub

    Private Sub ChoiceEnglish_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChoiceEnglish.MouseHover
        Timer2.Enabled = True
    End Sub

    Private Sub ChoiceEnglish_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChoiceEnglish.MouseLeave
        ' Mirrors ChoiceJapan_MouseLeave, with Choice 2 meaning English is selected.
        If Choice = 2 Then
            ChoiceEnglish.Image = E4.Image
        Else
            ChoiceEnglish.Image = E1.Image
        End If
        Timer2.Enabled = False
        Ex = 4
    End Sub
#End Region
End Class
