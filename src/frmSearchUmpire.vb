''' <summary>
''' Shows the umpire table, narrows it to names starting with what is typed in the toolstrip box,
''' and closes with the chosen umpire's ID and name in UmpireInfo and the outcome in isCanceled. OK,
''' Delete and Enter all go through OkClick or DeleteClick, and both do the same thing. Each returns
''' a selection only when an ID is shown and the filtered list still has rows; otherwise the form
''' closes as canceled.
''' </summary>
Public Class frmSearchUmpire

    Private Sub frmSearchUmpire_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        Me.Height = cmdCancel.Location.Y + cmdCancel.Height + 40
        Me.TblUmpireTableAdapter.Fill(Me.InformationDataSet.tblUmpire)
    End Sub

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub ToolStripTextBox1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripTextBox1.Click

    End Sub

    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        ' Enter runs the OK path when cmdOk is shown, and the delete path otherwise.
        If e.KeyChar = Global.Microsoft.VisualBasic.ChrW(Keys.Return) Then
            If cmdOk.Visible Then
                OkClick()
            Else
                DeleteClick()
            End If
        End If
    End Sub

    Private Sub ToolStripTextBox1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripTextBox1.TextChanged
        Dim strValue As String
        strValue = CType(sender, ToolStripTextBox).Text.TrimStart()
        strValue = LikeLiteral(strValue)
        ' Single quotes are doubled so that a name such as O'Brien stays inside the quoted filter
        ' literal.
        strValue = Replace(strValue, "'", "''")

        If strValue IsNot String.Empty Then
            ' This is a prefix match: typing "Sm" gives Umpire_Name like 'Sm%', which keeps only
            ' the names that begin with Sm.
            Me.TblUmpireBindingSource.Filter = "Umpire_Name like '" & strValue & "%'"
        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        isCanceled = True
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOk.Click
        OkClick()
    End Sub

    Public Sub OkClick()
        ' With And, both tests are always evaluated. A blank ID or an empty filtered list sends
        ' the form down the canceled branch.
        If Not txtUmpireID.Text = "" And TblUmpireBindingSource.Count > 0 Then
            isCanceled = False
            UmpireInfo.UmpireID = CInt(txtUmpireID.Text)
            UmpireInfo.UmpireName = txtUmpireName.Text
            Me.Close()
        Else
            isCanceled = True
            Me.Close()
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDelete.Click
        DeleteClick()
    End Sub

    Public Sub DeleteClick()
        If Not txtUmpireID.Text = "" And TblUmpireBindingSource.Count > 0 Then
            isCanceled = False
            ' The form deletes nothing itself. It hands back the chosen umpire exactly as OkClick
            ' does.
            UmpireInfo.UmpireID = CInt(txtUmpireID.Text)
            UmpireInfo.UmpireName = txtUmpireName.Text
            Me.Close()
        Else
            isCanceled = True
            Me.Close()
        End If
    End Sub
End Class
