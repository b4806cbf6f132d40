''' <summary>
''' Shows the timer records, narrows the list by name prefix as the user types, and on confirmation
''' copies the selected timer's ID and name into TimerInfo before closing. isCanceled records
''' whether a selection was made. Enter in the search box, the OK button and the delete button all
''' go through OkCLick.
''' </summary>
Public Class frmSearchTimer
    Private Sub frmSearchTimer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sizes the form so its bottom sits 50 pixels below the Cancel button.
        Me.Height = cmdCancel.Location.Y + cmdCancel.Height + 50
        Me.TblTimerTableAdapter.Fill(Me.InformationDataSet.tblTimer)
    End Sub

    Private Sub ToolStripTextBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click

    End Sub

    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress

        ' Enter confirms only while OK is visible.
        If e.KeyChar = Chr(Keys.Enter) Then
            If Me.cmdOk.Visible Then
                OkCLick()
            End If
        End If
    End Sub

    Private Sub ToolStripTextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.TextChanged
        Dim strSearch As String = DirectCast(sender, ToolStripTextBox).Text.TrimStart()
        strSearch = LikeLiteral(strSearch)
        ' Doubling single quotes keeps the text valid inside the filter's quoted literal.
        strSearch = Replace(strSearch, "'", "''")
        If strSearch Is String.Empty Then
            Exit Sub
        End If
        ' Typing "ab" gives Timer_Name like 'ab%', a prefix match.
        Me.TblTimerBindingSource.Filter = "Timer_Name like '" & strSearch & "%'"

    End Sub

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

  
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        OkCLick()
    End Sub
   Public Sub OkCLick() 
        ' With no ID or no rows left by the filter, the dialog closes as canceled.
        If txtTimerID.Text <> "" And TblTimerBindingSource.Count > 0 Then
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
        OkCLick()
    End Sub
End Class
