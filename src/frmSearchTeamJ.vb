''' <summary>
''' Lets the user pick a team from the team table, either to choose it or to delete it, and reports
''' the pick through isCanceled and TeamInfo before closing. Typing in the tool-strip box narrows
''' the binding source to rows whose team or coach name starts with the typed text. Enter then acts
''' as OK or Delete, whichever mode the form is in. Both actions read the current row through the
''' bound text boxes.
''' </summary>
Public Class frmSearchTeamJ

    Private Sub frmSearchTeamJ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Sizes the form so its bottom edge sits 40 pixels below the Cancel button.
        Me.Height = cmdCancel.Location.Y + cmdCancel.Height + 40
        Me.TblTeamTableAdapter.Fill(Me.InformationDataSet.tblTeam)
    End Sub

    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            ' The form's mode comes from cmdOk's visibility: Enter runs OK when it is shown and
            ' Delete otherwise.
            If cmdOk.Visible Then
                OkClick()
            Else
                DeleteClick()
            End If
        End If
    End Sub

    Private Sub ToolStripTextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.TextChanged
        Dim strInput As String
        ' Leading spaces are dropped, so " Ea" filters the same as "Ea".
        strInput = CType(sender, ToolStripTextBox).Text.TrimStart()
        strInput = LikeLiteral(strInput)
        ' Single quotes are doubled so the value stays inside the quoted literal in the filter
        ' expression.
        strInput = Replace(strInput, "'", "''")
        If strInput IsNot String.Empty Then
            ' The trailing % makes this a prefix match on either column.
            Me.TblTeamBindingSource.Filter = "Team_Name like '" & strInput & "%' OR Coach_Name Like '" & strInput & "%'"
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        isCanceled = True
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        OkClick()
    End Sub
    Public Sub OkClick()
        ' With no ID or no matching rows, the form closes as canceled instead of reporting a team.
        If txtTeamID.Text <> "" And TblTeamBindingSource.Count > 0 Then
            isCanceled = False
            TeamInfo.TeamID = CType(txtTeamID.Text, Integer)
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
    Public Sub DeleteClick()
        If txtTeamID.Text <> "" And TblTeamBindingSource.Count > 0 Then
            isCanceled = False
            TeamInfo.TeamID = CType(txtTeamID.Text, Integer)
            TeamInfo.TeamName = txtTeamName.Text
            TeamInfo.CoachName = txtCoach.Text
            Me.Close()
        Else
            isCanceled = True
            Me.Close()
        End If
    End Sub

    Private Sub ToolStripTextBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click
    End Sub
End Class
