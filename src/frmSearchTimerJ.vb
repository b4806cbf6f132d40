''' <summary>
''' Lets the user choose a timer from tblTimer, narrowing the bound list by name prefix as they
''' type, and returns the choice through TimerInfo and isCanceled. Load fills the dataset, and
''' TextChanged sets the binding source filter. Enter, OK and Delete all go through OkCLick, which
''' records the selection only when txtTimerID has text and the filtered list has rows, and
''' otherwise flags cancellation; either way the form then closes.
''' </summary>
Public Class frmSearchTimerJ

    Private Sub frmSearchTimer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'フォームの高さ
        Me.Height = Me.cmdCancel.Location.Y + Me.cmdCancel.Height + 40

        Me.TblTimerTableAdapter.Fill(Me.InformationDataSet.tblTimer)

    End Sub

    Private Sub ToolStripTextBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click
    End Sub

    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, _
                                           ByVal e As System.Windows.Forms.KeyPressEventArgs) _
    Handles ToolStripTextBox1.KeyPress
        ' Enter submits only while cmdOk is visible.
        If Asc(e.KeyChar) = 13 Then 'ENTERキーが押された場合
            If Me.cmdOk.Visible Then Me.OkCLick()
        End If
    End Sub

    Private Sub ToolStripTextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.TextChanged

        Dim sKey As String = CType(sender, ToolStripTextBox).Text.TrimStart

        sKey = LikeLiteral(sKey)
        sKey = Replace(sKey, "'", "''") 'シングルクォートが入っていると、エラーになるので２個の ' に置き換え

        ' An emptied box leaves the previous filter in place rather than clearing it.
        If sKey Is String.Empty Then Exit Sub
        ' Typing " ab" is trimmed to "ab", giving the filter Timer_Name like 'ab%', a prefix
        ' match.
        TblTimerBindingSource.Filter = ("Timer_Name like '" + sKey + "%'")
        Exit Sub

    End Sub

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Me.OkCLick()
    End Sub

    Public Sub OkCLick()

        If Me.txtTimerID.Text <> "" And Me.TblTimerBindingSource.Count > 0 Then
            isCanceled = False
            TimerInfo.TimerID = CInt(Me.txtTimerID.Text)
            TimerInfo.TimerName = Me.txtTimerName.Text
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
        Me.OkCLick()
    End Sub
End Class
