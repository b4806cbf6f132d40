''' <summary>
''' Lets the user pick a conference from a list filled from the conference table and narrowed by a
''' name prefix, then reports the choice through ConferenceInfo and isCanceled before closing.
''' Typing in the toolbar box filters the binding source, and Enter runs the OK path when the OK
''' button is visible, otherwise the delete path. Both paths copy the shown ID and name only when an
''' ID is present and at least one row matches.
''' </summary>
Public Class frmSearchConference
    Private Sub frmSearchConference_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        With Me
            ' The form ends 40 pixels below the cancel button; a button at Y 200 and 30 high gives
            ' a height of 270.
            .Height = cmdCancel.Location.Y + cmdCancel.Height + 40
        End With

        TblConferenceTableAdapter.Fill(InformationDataSet.tblConference)
    End Sub

    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        ' Character 13 is the carriage return sent by Enter.
        If e.KeyChar = ChrW(13) Then
            If cmdOk.Visible Then
                OkClick()
            Else
                DeleteClick()
            End If
        End If
    End Sub

    Private Sub ToolStripTextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.TextChanged
        Dim filter = CType(sender, ToolStripTextBox).Text.TrimStart
        filter = LikeLiteral(filter)
        ' Doubling quotes keeps the text valid inside the quoted filter, so O'Brien becomes
        ' O''Brien.
        filter = Replace(filter, "'", "''")
        If filter Is String.Empty Then Exit Sub

        ' The trailing % makes this a prefix match, so typing Med matches names starting with Med.
        TblConferenceBindingSource.Filter = "Conference_Name like '" + filter + "%'"
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        isCanceled = True
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        OkClick()
    End Sub

    Sub OkClick()
        If txtConferenceID.Text <> "" And TblConferenceBindingSource.Count > 0 Then
            isCanceled = False
            ConferenceInfo.ConferenceID = CInt(txtConferenceID.Text)
            ConferenceInfo.ConferenceName = txtConferenceName.Text

            Me.Close()
        Else
            ' An empty ID or no matching rows counts as a cancel.
            isCanceled = True
            Me.Close()
        End If
    End Sub
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        DeleteClick()
    End Sub

    Sub DeleteClick()
        If txtConferenceID.Text <> "" And TblConferenceBindingSource.Count > 0 Then
            isCanceled = False
            ConferenceInfo.ConferenceID = CInt(txtConferenceID.Text)
            ConferenceInfo.ConferenceName = txtConferenceName.Text

            Me.Close()
        Else
            isCanceled = True
            Me.Close()
        End If
    End Sub
End Class
