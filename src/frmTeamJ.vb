''' <summary>
''' Maintains team records (team name, coach, assistant coach) through a form that switches between
''' a browse state and an editing state. New, Edit and Delete set a mode in sw and fill the text
''' boxes, either empty or from TeamInfo after a search dialog. ShowButtons swaps which buttons show
''' and whether the boxes can be typed in. Save checks the fields and looks for a duplicate name
''' with isTeamExist, then calls AddTeam or EditTeam and closes the form. isCanceled, GetTeam and
''' TeamInfo are declared outside this class, and the handlers depend on the order in which they are
''' set and read.
''' </summary>
Public Class frmTeamJ
    
    ''' <summary>
    ''' Mode of the form: 1 while adding, 2 while editing the loaded team, 0 after a cancel; Save
    ''' does nothing when it is neither 1 nor 2.
    ''' </summary>
    Public sw As Integer
    ''' <summary>
    ''' ID of the team loaded by Edit or Delete; it is passed to isTeamExist and EditTeam in mode 2.
    ''' </summary>
    Public TeamID As Integer
    ''' <summary>
    ''' When 1, Cancel closes the whole form with isCanceled set to True instead of returning to the
    ''' browse state.
    ''' </summary>
    Public LoadCND As Integer
   
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

        ' Any runtime error in the steps below jumps to errhandle, which only shows the error
        ' text, so the form stays open.
        On Error GoTo errhandle
10:      If Trim(txtTeam.Text) = "" Then
20:          MsgBox("入力情報が必要です！", MsgBoxStyle.Critical, "間違い")
30:          txtTeam.Focus()
            ' Team name and coach are required, and a name of only spaces counts as empty because
            ' of Trim; the assistant coach may be blank.
            Exit Sub
40:      End If

50:      If Trim(txtCoach.Text) = "" Then
60:          MsgBox("入力情報が必要です！", MsgBoxStyle.Critical, "間違い")
70:          txtCoach.Focus()
            Exit Sub
80:      End If

90:      If sw = 1 Then


100:         If isTeamExist(txtTeam.Text, 0) = False Then

110:             AddTeam(txtTeam.Text, txtCoach.Text, txtACoach.Text)

120:             isCanceled = False
                ' Hands the new team name back through GetTeam after isCanceled is cleared, so a
                ' caller can tell a save from a cancel.
                GetTeam = txtTeam.Text
130:             Me.Close()

140:         Else
150:             MsgBox("入力された情報がすでにあります！", MsgBoxStyle.Exclamation Or _
                  MsgBoxStyle.OkOnly, "警告")
160:         End If

170:     ElseIf sw = 2 Then
180:         If isTeamExist(txtTeam.Text, TeamID) = False Then

190:             EditTeam(TeamID, txtTeam.Text, txtCoach.Text, txtACoach.Text)
200:             isCanceled = False
210:             MsgBox("情報を保存しました!", MsgBoxStyle.Information, "情報")
220:             Me.Close()
230:         Else
240:             MsgBox("入力された情報がすでにあります！", MsgBoxStyle.Exclamation Or _
                  MsgBoxStyle.OkOnly, "警告")
250:         End If
260:     End If

        ' Skips past the handler label so a normal run shows no error box.
        Exit Sub

errhandle:
270:     MsgBox(Err.Description)
    End Sub

   

    ' Cancel button click event 
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

       
        If LoadCND = 1 Then
            isCanceled = True
            Me.Close()
        Else
            ' Otherwise cancel only leaves editing mode and keeps whatever text is in the boxes.
            ClickCancel()
           
        End If
    End Sub

    ' Cancel click
    Public Sub ClickCancel()

        ' Reset to 0 so a later Save does nothing until New or Edit sets a mode again.
        sw = 0
        ShowButtons(True)

    End Sub

    ' Key press event of the text Team
    Private Sub txtTeam_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTeam.KeyPress
        ' Enter moves focus from team to coach to assistant coach and then to Save.
        If e.KeyChar = ChrW(13) Then
            txtCoach.Focus()
        End If
    End Sub

    ' Key press event of the text box coach
    Private Sub txtCoach_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCoach.KeyPress
        If e.KeyChar = ChrW(13) Then
            txtACoach.Focus()
        End If
    End Sub

    ' New button click event
    Private Sub cmdNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNew.Click

        ClickNew()

    End Sub

    Public Sub ClickNew()

        ' Mode 1 makes Save add a record rather than update one, and the duplicate check uses ID
        ' 0.
        sw = 1
        ClearTextValues()
        ShowButtons(False)

        txtTeam.Focus()


    End Sub

    Public Sub ClearTextValues()

        txtTeam.Text = ""
        txtCoach.Text = ""
        txtACoach.Text = ""

    End Sub

    ''' <summary>
    ''' True gives the browse state: command buttons shown, Save and Cancel hidden, boxes read-only;
    ''' False gives the reverse for typing.
    ''' </summary>
    Public Sub ShowButtons(ByVal cnd As Boolean)

        cmdNew.Visible = cnd
        cmdEdit.Visible = cnd
        cmdDelete.Visible = cnd
        cmdClose.Visible = cnd

        cmdSave.Visible = Not cnd
        cmdCancel.Visible = Not cnd

        txtTeam.ReadOnly = cnd
        txtCoach.ReadOnly = cnd
        txtACoach.ReadOnly = cnd

    End Sub

    ' Edit button click event
    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click

        ClickEdit()

    End Sub

    Public Sub ClickEdit()

        Dim objSearch As New frmSearchTeamJ

        ' Preset to True so closing the search dialog without a choice leaves the form unchanged;
        ' TeamInfo is read only if a False value was set while the dialog was open.
        isCanceled = True
        objSearch.ShowDialog()
        objSearch.Dispose()

        If isCanceled = False Then

            TeamID = TeamInfo.TeamID
            txtTeam.Text = TeamInfo.TeamName
            txtCoach.Text = TeamInfo.CoachName
            txtACoach.Text = TeamInfo.ACoachName

            ' Mode 2 is entered only after a team is loaded, so TeamID matches the boxes when Save
            ' runs.
            sw = 2
            ShowButtons(False)
            txtTeam.Focus()

        End If

    End Sub


    ' Delete button click event
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        ClickDelete()
    End Sub
    Public Sub ClickDelete()

        Dim Result As Integer

        Dim objSearch As New frmSearchTeamJ

        isCanceled = True
        objSearch.ShowDialog()
        objSearch.Dispose()

        If isCanceled = False Then

            TeamID = TeamInfo.TeamID
            txtTeam.Text = TeamInfo.TeamName
            txtCoach.Text = TeamInfo.CoachName
            txtACoach.Text = TeamInfo.ACoachName

            ' Only OK deletes the record by TeamID and clears the boxes; the form stays in the
            ' browse state either way.
            Result = MsgBox("このレコードを消去しますか？", MsgBoxStyle.Question Or MsgBoxStyle.OkCancel, "確認")

            If Result = MsgBoxResult.Ok Then
                DeleteTeam(TeamID)
                MsgBox("消去しました！", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, " 情報")
                ClearTextValues()
            End If
        End If


    End Sub

    ' Close button click event
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click

        Me.Close()

    End Sub

    Private Sub txtCoach_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCoach.TextChanged

    End Sub

    Private Sub txtACoach_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtACoach.KeyPress
        If e.KeyChar = ChrW(13) Then
            cmdSave.Focus()
        End If
    End Sub

    Private Sub txtACoach_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtACoach.TextChanged

    End Sub

    Private Sub frmTeamJ_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Sets the form height to 40 pixels below Cancel's bottom edge; for example, Cancel at Y
        ' 300 with height 25 gives 365.
        Height = cmdCancel.Location.Y + cmdCancel.Height + 40
        ' Hiragana IME mode lets Japanese text be typed straight into the boxes.
        txtTeam.ImeMode = Windows.Forms.ImeMode.Hiragana
        txtCoach.ImeMode = Windows.Forms.ImeMode.Hiragana
        txtACoach.ImeMode = Windows.Forms.ImeMode.Hiragana
    End Sub

    ''' <summary>
    ''' Also handles cmdSave.Click but is empty, so all save work happens in cmdSave_Click.
    ''' </summary>
    Private Sub cmdSave_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click

    End Sub
End Class
