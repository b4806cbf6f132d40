Public Class frmSelectPlayerInLine

    Public TeamID As Integer
    Public TeamName As String

    Private Sub frmSelectPlayerInLine_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Height = cmdOk.Location.Y + cmdOk.Height + 40

        QryPlayersInFloorTableAdapter.Fill(InformationDataSet.qryPlayersInFloor)
        ' Fill loads every team's players, then the filter narrows the list, so TeamID 7 gives
        ' "TeamID = 7".
        QryPlayersInFloorBindingSource.Filter = "TeamID = " & TeamID
        ' Both lists start on the current player, so OK at once takes the first one (Mono's lists
        ' start unselected after the filter).
        ListBox1.SelectedIndex = QryPlayersInFloorBindingSource.Position
        ListBox2.SelectedIndex = QryPlayersInFloorBindingSource.Position
        Me.Text = "選手名 (" & TeamName & ")"
        ListBox1.Refresh()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' ListBox2 shares ListBox1's binding source, so its text is the selected player's number.
        If ListBox2.Text <> "" Then PlayerInfo.PlayerNo = CInt(ListBox2.Text) Else PlayerInfo.PlayerNo = -1
        PlayerInfo.PlayerName = ListBox1.Text

        Me.Close()
    End Sub
End Class
