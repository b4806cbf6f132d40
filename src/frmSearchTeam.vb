''' <summary>
''' A team-picker dialog: on load it sizes itself to end 50 pixels below the Cancel button and fills
''' the team table, and typing in the toolbar box narrows the bound list to rows whose team or coach
''' name starts with the typed text. Enter, OK or Delete copies the current record's fields into
''' TeamInfo and closes the form, and Enter takes the OK path when cmdOk is visible and the Delete
''' path otherwise. isCanceled tells the caller whether a team was chosen, and it is set True when
''' no team ID is shown or the filtered list is empty.
''' </summary>
Public Class frmSearchTeam

    Private Sub frmSearchTeam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Height = cmdCancel.Location.Y + cmdCancel.Height + 50
        Me.TblTeamTableAdapter.Fill(Me.InformationDataSet.tblTeam)
    End Sub
    Private Sub ToolStripTextBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click
    End Sub

    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            If cmdOk.Visible Then
                OkClick()
            Else
                DeleteClick()
            End If

        End If
    End Sub

    Private Sub ToolStripTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.TextChanged

        Dim s As String = (DirectCast(sender, ToolStripTextBox)).Text.TrimStart()
        s = LikeLiteral(s)
        ' Doubling single quotes keeps the text inside the quoted filter literal, so O'Brien
        ' becomes O''Brien.
        s = Replace(s, "'", "''")

        If s Is String.Empty Then
            Return
        End If
        ' Prefix match, so typing Bl keeps rows whose team or coach name begins with Bl.
        Me.TblTeamBindingSource.Filter = ("Team_Name like '" + s + "%' OR Coach_Name Like '" + s + "%'")
    End Sub


    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        isCanceled = True
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        OkClick()
    End Sub

    Sub OkClick()
        If txtTeamID.Text <> "" And TblTeamBindingSource.Count > 0 Then
            isCanceled = False
            TeamInfo.TeamID = CInt(txtTeamID.Text)
            TeamInfo.TeamName = txtTeamName.Text
            TeamInfo.CoachName = txtCoach.Text
            TeamInfo.ACoachName = txtACoach.Text
            Me.Close()
        Else
            isCanceled = True
            Me.Close()
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        DeleteClick()
    End Sub

    ''' <summary>
    ''' Unlike OkClick, this leaves TeamInfo.ACoachName as it was.
    ''' </summary>
    Sub DeleteClick()
        If txtTeamID.Text <> "" And TblTeamBindingSource.Count > 0 Then
            isCanceled = False
            TeamInfo.TeamID = CInt(txtTeamID.Text)
            TeamInfo.TeamName = txtTeamName.Text
            TeamInfo.CoachName = txtCoach.Text
            Me.Close()
        Else
            isCanceled = True
            Me.Close()
        End If
    End Sub
End Class
