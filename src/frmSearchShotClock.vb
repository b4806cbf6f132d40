''' <summary>
''' Lets the user pick a shot clock from tblShotClock and hands the choice back through shared
''' Common state. Load fills the table, and typing in the toolbar box narrows the bound rows to
''' names starting with the typed text. OK, Delete and Enter all run OkCLick, and
''' Common.ShotClockInfo is written only when Common.isCanceled is set False.
''' </summary>
Public Class frmSearchShotClock
    Private Sub frmSearchShotClock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        With Me
            ' Sizes the form to end 50 pixels below the Cancel button.
            .Height = cmdCancel.Location.Y + cmdCancel.Height + 50
        End With

        TblShotClockTableAdapter.Fill(Me.InformationDataSet.tblShotClock)


    End Sub


    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub ToolStripTextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click
    End Sub


    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress

        ' Chr(13) is Enter, which acts as OK only while the OK button is shown.
        If e.KeyChar = Chr(13) Then
            If cmdOk.Visible Then
                OkCLick()
            End If
        End If


    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        OkCLick()

    End Sub

    Public Sub OkCLick()

        ' A selection needs an ID and at least one row left after filtering; otherwise closing
        ' counts as cancelled.
        If txtShotClockID.Text <> "" And TblShotClockBindingSource.Count > 0 Then
            Common.isCanceled = False

            Common.ShotClockInfo.ShotClockID = CInt(txtShotClockID.Text)
            Common.ShotClockInfo.ShotClockName = txtShotClockName.Text
            Me.Close()
        Else
            Common.isCanceled = True
            Me.Close()
        End If

    End Sub


    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Common.isCanceled = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' Delete runs the same selection path as OK.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        OkCLick()

    End Sub

    Private Sub ToolStripTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.TextChanged
        Dim strSearchText As String = CType(sender, ToolStripTextBox).Text.TrimStart
        strSearchText = LikeLiteral(strSearchText)
        ' Doubling quotes keeps the text inside the quoted filter literal, so O'Neil becomes
        ' ShotClock_Name like 'O''Neil%'.
        strSearchText = Replace(strSearchText, "'", "''")
        If strSearchText IsNot String.Empty Then TblShotClockBindingSource.Filter = "ShotClock_Name like '" & strSearchText & "%'"
    End Sub
End Class
