''' <summary>
''' Lets the user pick a row from tblSecondary. Rows are loaded into the bound data set and narrowed
''' by a prefix typed in the toolstrip text box. On confirm, the current row's ID and name are
''' copied into SecondaryInfo, and isCanceled tells the caller whether a pick was made. Pressing
''' Enter runs whichever of the OK or delete paths matches the visible button, and the two paths
''' behave identically.
''' </summary>
Public Class frmSearchSecondary

    Private Sub frmSearchSecondary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Sizes the form so it ends 40 pixels below the cancel button.
        Me.Height = Me.cmdCancel.Location.Y + Me.cmdCancel.Height + 40
        Me.TblSecondaryTableAdapter.Fill(Me.InformationDataSet.tblSecondary)

    End Sub

    Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しを追加します。

    End Sub

    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = Chr(13) Then
            If cmdOk.Visible = True Then
                OkClick()
            Else
                DeleteClick()
            End If
        End If
    End Sub

    Private Sub ToolStripTextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.TextChanged
        Dim txt As String

        txt = CType(sender, ToolStripTextBox).Text.TrimStart
        txt = LikeLiteral(txt)
        ' Doubling single quotes keeps the filter literal intact, so "O'B" becomes "Secondary_Name
        ' like 'O''B%'".
        txt = Replace(txt, "'", "''")

        ' Empty or all-space input leaves the previous filter in place rather than clearing it.
        If txt Is String.Empty = False Then
            Me.TblSecondaryBindingSource.Filter = "Secondary_Name like '" & txt & "%'"
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        isCanceled = True
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        OkClick()
    End Sub

    Public Sub OkClick()
        ' A pick needs both a non-empty ID and at least one row matching the filter; anything else
        ' counts as a cancel.
        If txtSecondaryID.Text <> "" And TblSecondaryBindingSource.Count > 0 Then
            isCanceled = False
            SecondaryInfo.SecondaryID = txtSecondaryID.Text
            SecondaryInfo.SecondaryName = txtSecondaryName.Text

            Me.Close()
        Else
            isCanceled = True
            Me.Close()
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        DeleteClick()
    End Sub

    Public Sub DeleteClick()
        If txtSecondaryID.Text <> "" And TblSecondaryBindingSource.Count > 0 Then
            isCanceled = False
            SecondaryInfo.SecondaryID = txtSecondaryID.Text
            SecondaryInfo.SecondaryName = txtSecondaryName.Text

            Me.Close()
        Else
            isCanceled = True
            Me.Close()
        End If
    End Sub

End Class
