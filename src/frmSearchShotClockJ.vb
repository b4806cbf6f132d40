''' <summary>
''' Lets the user pick a shot clock from tblShotClock, narrowing the list by name prefix as they
''' type in the toolbar box, then writes the chosen ID and name to ShotClockInfo and sets isCanceled
''' before closing. Enter in the search box, OK and Delete all end in OkCLick, while Cancel only
''' marks the dialog canceled.
''' </summary>
Public Class frmSearchShotClockJ
    Private Sub frmSearchShotClock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The form's bottom edge sits 40 pixels below the Cancel button; a button at Y=200 with
        ' height 30 gives a height of 270.
        Me.Height = cmdCancel.Location.Y + cmdCancel.Height + 40
        Me.TblShotClockTableAdapter.Fill(Me.InformationDataSet.tblShotClock)
    End Sub

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加してください。

    End Sub

    Private Sub ToolStripTextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click
    End Sub

    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = vbCr Then
            ' Enter confirms only while the OK button is visible.
            If cmdOk.Visible = True Then
                Call OkCLick()
            End If
        End If
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Call OkCLick()
    End Sub

    Public Sub OkCLick()
        ' A pick needs a non-empty ID and at least one row left by the current filter; anything
        ' else closes as canceled.
        If txtShotClockID.Text <> "" And TblShotClockBindingSource.Count > 0 Then
            isCanceled = False
            ShotClockInfo.ShotClockID = CInt(txtShotClockID.Text)
            ShotClockInfo.ShotClockName = txtShotClockName.Text
            Me.Close()
        Else
            isCanceled = True
            Me.Close()
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        isCanceled = True
        Me.Close()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Call OkCLick()
    End Sub

    Private Sub ToolStripTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.TextChanged
        Dim searchstr As String

        searchstr = CType(sender, ToolStripTextBox).Text.TrimStart()
        searchstr = LikeLiteral(searchstr)
        ' Single quotes are doubled so the text can sit inside the quoted filter literal, so
        ' O'Neil becomes O''Neil.
        searchstr = Replace(searchstr, "'", "''")
        If searchstr IsNot String.Empty Then
            ' The trailing % keeps names that start with the typed text.
            TblShotClockBindingSource.Filter = "ShotClock_Name like '" & searchstr & "%'"
        End If
    End Sub
End Class
