''' <summary>
''' A search form that loads the team-player query and narrows it as the user types, matching on
''' player name, jersey number or team name. Pressing Enter, OK or Delete copies the current row's
''' bound text boxes into PlayerInfo and clears isCanceled, then closes the form. Cancel, or
''' confirming with no row, closes it with isCanceled set and PlayerInfo left as it was.
''' </summary>
Public Class frmSearchPlayer

    Private Sub frmSearchPlayer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sizes the form to end 50 pixels below the Cancel button.
        Me.Height = cmdCancel.Location.Y + cmdCancel.Height + 50
        Me.QryTeamPlayersTableAdapter.Fill(Me.InformationDataSet.qryTeamPlayers)
    End Sub

    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            ' Enter confirms only while the OK button is shown.
            If cmdOk.Visible = True Then
                OkClick()
            End If
        End If
    End Sub

    Private Sub ToolStripTextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.TextChanged
        Dim sStr As String
        sStr = CType(sender, ToolStripTextBox).Text.TrimStart
        sStr = LikeLiteral(sStr)
        ' Doubling apostrophes keeps a name such as O'Neil (O''Neil) from ending the quoted filter
        ' literal.
        sStr = Replace(sStr, "'", "''")
        If sStr IsNot String.Empty Then
            ' Non-numeric text makes Val return 0, so players numbered 0 also match. An emptied
            ' box lists every player. A number too large for a jersey leaves the number out.
            Dim sNoClause As String = ""
            Try
                sNoClause = " OR Player_No = " & CInt(Val(sStr))
            Catch ex As OverflowException
            End Try
            ' Typing "7" gives the filter Player_Name like '7%' OR Player_No = 7 OR Team_Name Like
            ' '7%'.
            QryTeamPlayersBindingSource.Filter = "Player_Name like '" & sStr & "%'" & sNoClause & " OR Team_Name Like '" & sStr & "%'"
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
        ' An empty ID box or a filter with no matching rows counts as a cancel.
        If txtPlayerID.Text <> "" And QryTeamPlayersBindingSource.Count > 0 Then
            isCanceled = False
            PlayerInfo.PlayerID = CInt(txtPlayerID.Text)
            PlayerInfo.PlayerName = txtPlayerName.Text
            PlayerInfo.TeamID = CInt(txtTeamID.Text)
            PlayerInfo.TeamName = txtTeamName.Text
            PlayerInfo.PlayerNo = CInt(txtJerseyNo.Text)
            PlayerInfo.PositionName = txtPosition.Text
            Me.Close()
        Else
            isCanceled = True
            Me.Close()
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ' Delete runs the same confirm path as OK.
        OkClick()
    End Sub
End Class
