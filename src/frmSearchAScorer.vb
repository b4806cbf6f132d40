''' <summary>
''' A search dialog that loads the AScorer table, narrows its rows by a typed name prefix, and hands
''' the chosen row back through AScorerInfo and isCanceled. Enter in the search box runs OkClick
''' when the Ok button is visible, otherwise DeleteClick. Both pick the row the same way, and Cancel
''' closes the form with isCanceled set to True. Callers should read the two shared values only
''' after the form has closed.
''' </summary>
Public Class frmSearchAScorer

#Region "Form Event "
    Private Sub frmSearchAScorer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sizes the form so it ends 40 pixels below the Cancel button.
        Me.Height = Me.cmdCancel.Location.Y + Me.cmdCancel.Height + 40
        Me.TblAScorerTableAdapter.Fill(Me.InformationDataSet.tblAScorer)
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region "Search Function "
    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            If Me.cmdOk.Visible = True Then
                Call OkClick()
            Else
                Call DeleteClick()
            End If
        End If
    End Sub

    Private Sub ToolStripTextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.TextChanged
        Dim strWhere As String
        strWhere = DirectCast(sender, ToolStripTextBox).Text.TrimStart
        strWhere = LikeLiteral(strWhere)
        ' Doubles single quotes so the typed text can sit inside the quoted literal of the filter
        ' expression.
        strWhere = Replace(strWhere, "'", "''")
        If strWhere Is String.Empty Then
            Exit Sub
        End If
        ' Keeps only rows whose name starts with the typed text.
        Me.TblAScorerBindingSource.Filter = "AScorer_Name like '" & strWhere & "%'"
    End Sub
#End Region

#Region "Command Event Functions "
    '---------------------------------------
    'When click from 'cancle button'
    '***************************************
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Public Infomarion setting
        isCanceled = True
        Me.Close()
    End Sub

    '---------------------------------------
    'When click from 'ok button'
    '***************************************
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Call OkClick()
    End Sub

    Public Sub OkClick()
        ' Both an ID and at least one matching row are required; if the filter leaves no rows, the
        ' form closes as cancelled.
        If txtAScorerID.Text <> "" And TblAScorerBindingSource.Count > 0 Then
            ' Public Infomarion setting
            isCanceled = False
            ' CInt throws if the ID text is not numeric.
            AScorerInfo.AScorerID = CInt(txtAScorerID.Text)
            AScorerInfo.AScorerName = txtAScorerName.Text
            Me.Close()
        Else
            ' Public Infomarion setting
            isCanceled = True
            Me.Close()
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Call DeleteClick()
    End Sub

    ''' <summary>
    ''' Sets the same values as OkClick, so a caller cannot tell from AScorerInfo or isCanceled
    ''' which button was used.
    ''' </summary>
    Public Sub DeleteClick()
        If txtAScorerID.Text <> "" And TblAScorerBindingSource.Count > 0 Then
            ' Public Infomarion setting
            isCanceled = False
            AScorerInfo.AScorerID = CInt(txtAScorerID.Text)
            AScorerInfo.AScorerName = txtAScorerName.Text
            Me.Close()
        Else
            ' Public Infomarion setting
            isCanceled = True
            Me.Close()
        End If
    End Sub
#End Region

End Class
