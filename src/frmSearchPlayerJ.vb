''' <summary>
''' Lets the user pick a player from the team-player query: loading sizes the form and fills the
''' data set, and typing in the toolbar box narrows the binding source by name, team or jersey
''' number. Enter or OK copies the current player's fields into PlayerInfo and sets isCanceled to
''' False. Cancel, or OK with nothing to pick, sets isCanceled to True, and every path closes the
''' form.
''' </summary>
Public Class frmSearchPlayerJ
    Private Sub frmSearchPlayerJ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sizes the form to end 40 pixels below the Cancel button.
        Me.Height = cmdCancel.Location.Y + cmdCancel.Height + 40
        Me.QryTeamPlayersTableAdapter.Fill(Me.InformationDataSet.qryTeamPlayers)
    End Sub

    Public Sub New()
        ' この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        ' Enter acts like OK only while the OK button is shown.
        If e.KeyChar = ControlChars.Cr Then
            If cmdOk.Visible Then
                Call OkClick()
            End If
        End If

    End Sub

    Private Sub ToolStripTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.TextChanged
        Dim WherePhrase As String = CType(sender, ToolStripTextBox).Text.TrimStart
        WherePhrase = LikeLiteral(WherePhrase)
        ' Doubling quotes keeps them from ending the filter's string literal, so "O'Neil" becomes
        ' "O''Neil".
        WherePhrase = Replace(WherePhrase, "'", "''")
        If WherePhrase IsNot String.Empty Then
            ' Val turns non-numeric text into 0, so "Sato" also matches jersey number 0; "12a"
            ' gives 12. A number too large for a jersey leaves the number out.
            Dim NoPhrase As String = ""
            Try
                NoPhrase = " OR Player_No = " & CInt(Val(WherePhrase))
            Catch ex As OverflowException
            End Try
            ' Each text part is a prefix match, so "Ta" matches players or teams whose names start
            ' with "Ta".
            Me.QryTeamPlayersBindingSource.Filter = _
                "Player_Name like '" & WherePhrase & "%'" & NoPhrase & " OR Team_Name Like '" & WherePhrase & "%'"
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        isCanceled = True
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Call OkClick()
    End Sub

    Public Sub OkClick()
        ' An empty ID or an empty filtered list is treated as a cancel.
        If Me.txtPlayerID.Text <> "" And Me.QryTeamPlayersBindingSource.Count > 0 Then
            isCanceled = False
            PlayerInfo.PlayerID = CInt(Me.txtPlayerID.Text)
            PlayerInfo.PlayerName = Me.txtPlayerName.Text
            PlayerInfo.TeamID = CInt(Me.txtTeamID.Text)
            PlayerInfo.TeamName = Me.txtTeamName.Text
            PlayerInfo.PlayerNo = CInt(Me.txtJerseyNo.Text)
            PlayerInfo.PositionName = Me.txtPosition.Text
            Me.Close()
        Else
            isCanceled = True
            Me.Close()
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        'このボタンは非表示となっているので使用しない
        Call OkClick()
    End Sub

End Class
