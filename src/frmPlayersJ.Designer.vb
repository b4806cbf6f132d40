<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlayersJ
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPlayersJ))
        Me.cmdAddTeam = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboTeams = New System.Windows.Forms.ComboBox
        Me.TblTeamBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.InformationDataSet = New ScoreBook.InformationDataSet
        Me.txtJersey = New System.Windows.Forms.TextBox
        Me.txtPlayer = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.cmdEdit = New System.Windows.Forms.Button
        Me.cmdNew = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TblTeamTableAdapter = New ScoreBook.InformationDataSetTableAdapters.tblTeamTableAdapter
        Me.cboPosition = New System.Windows.Forms.ComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtTeamID = New System.Windows.Forms.TextBox
        CType(Me.TblTeamBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InformationDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdAddTeam
        '
        Me.cmdAddTeam.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAddTeam.Image = Global.ScoreBook.My.Resources.Resources.PLUS
        Me.cmdAddTeam.Location = New System.Drawing.Point(328, 38)
        Me.cmdAddTeam.Name = "cmdAddTeam"
        Me.cmdAddTeam.Size = New System.Drawing.Size(24, 24)
        Me.cmdAddTeam.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cmdAddTeam, "新規 チーム")
        Me.cmdAddTeam.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(9, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "チーム:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cboTeams
        '
        Me.cboTeams.DataSource = Me.TblTeamBindingSource
        Me.cboTeams.DisplayMember = "Team_Name"
        Me.cboTeams.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTeams.FormattingEnabled = True
        Me.cboTeams.Location = New System.Drawing.Point(86, 38)
        Me.cboTeams.Name = "cboTeams"
        Me.cboTeams.Size = New System.Drawing.Size(238, 21)
        Me.cboTeams.TabIndex = 1
        '
        'TblTeamBindingSource
        '
        Me.TblTeamBindingSource.DataMember = "tblTeam"
        Me.TblTeamBindingSource.DataSource = Me.InformationDataSet
        '
        'InformationDataSet
        '
        Me.InformationDataSet.DataSetName = "InformationDataSet"
        Me.InformationDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'txtJersey
        '
        Me.txtJersey.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtJersey.Location = New System.Drawing.Point(86, 69)
        Me.txtJersey.Name = "txtJersey"
        Me.txtJersey.Size = New System.Drawing.Size(60, 20)
        Me.txtJersey.TabIndex = 3
        '
        'txtPlayer
        '
        Me.txtPlayer.Location = New System.Drawing.Point(86, 12)
        Me.txtPlayer.Name = "txtPlayer"
        Me.txtPlayer.Size = New System.Drawing.Size(267, 20)
        Me.txtPlayer.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(140, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 14)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "ポジション:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "背番号:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(9, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "選手名:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdClose
        '
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.Color.Black
        Me.cmdClose.Image = Global.ScoreBook.My.Resources.Resources.DELETE
        Me.cmdClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdClose.Location = New System.Drawing.Point(269, 104)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(79, 29)
        Me.cmdClose.TabIndex = 8
        Me.cmdClose.Text = "    閉じる"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.Image = Global.ScoreBook.My.Resources.Resources.RECYFULL
        Me.cmdDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDelete.Location = New System.Drawing.Point(184, 104)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(79, 29)
        Me.cmdDelete.TabIndex = 7
        Me.cmdDelete.Text = "  削除" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'cmdEdit
        '
        Me.cmdEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdEdit.Image = Global.ScoreBook.My.Resources.Resources.PROP
        Me.cmdEdit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdEdit.Location = New System.Drawing.Point(99, 104)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(79, 29)
        Me.cmdEdit.TabIndex = 6
        Me.cmdEdit.Text = "    変更"
        Me.cmdEdit.UseVisualStyleBackColor = True
        '
        'cmdNew
        '
        Me.cmdNew.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdNew.Image = Global.ScoreBook.My.Resources.Resources._NEW
        Me.cmdNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdNew.Location = New System.Drawing.Point(14, 104)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(79, 29)
        Me.cmdNew.TabIndex = 5
        Me.cmdNew.Text = "    新規"
        Me.cmdNew.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCancel.Image = Global.ScoreBook.My.Resources.Resources.Cancel
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(193, 104)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(92, 29)
        Me.cmdCancel.TabIndex = 10
        Me.cmdCancel.Text = "     取り消し"
        Me.cmdCancel.UseVisualStyleBackColor = True
        Me.cmdCancel.Visible = False
        '
        'cmdSave
        '
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSave.Image = Global.ScoreBook.My.Resources.Resources.SAVE
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSave.Location = New System.Drawing.Point(95, 104)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(92, 29)
        Me.cmdSave.TabIndex = 9
        Me.cmdSave.Text = "保存"
        Me.cmdSave.UseVisualStyleBackColor = True
        Me.cmdSave.Visible = False
        '
        'TblTeamTableAdapter
        '
        Me.TblTeamTableAdapter.ClearBeforeFill = True
        '
        'cboPosition
        '
        Me.cboPosition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPosition.FormattingEnabled = True
        Me.cboPosition.Items.AddRange(New Object() {"ポイントガード", "シューティングガード", "シューティングフォワード", "パワーフォワード", "センター"})
        Me.cboPosition.Location = New System.Drawing.Point(210, 67)
        Me.cboPosition.Name = "cboPosition"
        Me.cboPosition.Size = New System.Drawing.Size(142, 21)
        Me.cboPosition.TabIndex = 17
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtTeamID)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(12, 224)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 42)
        Me.GroupBox1.TabIndex = 19
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'txtTeamID
        '
        Me.txtTeamID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblTeamBindingSource, "TeamID", True))
        Me.txtTeamID.Location = New System.Drawing.Point(6, 13)
        Me.txtTeamID.Name = "txtTeamID"
        Me.txtTeamID.Size = New System.Drawing.Size(100, 20)
        Me.txtTeamID.TabIndex = 19
        '
        'frmPlayersJ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(368, 149)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cboPosition)
        Me.Controls.Add(Me.txtJersey)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdEdit)
        Me.Controls.Add(Me.cmdNew)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdAddTeam)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboTeams)
        Me.Controls.Add(Me.txtPlayer)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPlayersJ"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "選手" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " 情報"
        CType(Me.TblTeamBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InformationDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdAddTeam As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboTeams As System.Windows.Forms.ComboBox
    Friend WithEvents txtJersey As System.Windows.Forms.TextBox
    Friend WithEvents txtPlayer As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdEdit As System.Windows.Forms.Button
    Friend WithEvents cmdNew As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents InformationDataSet As ScoreBook.InformationDataSet
    Friend WithEvents TblTeamBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblTeamTableAdapter As ScoreBook.InformationDataSetTableAdapters.tblTeamTableAdapter
    Friend WithEvents cboPosition As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTeamID As System.Windows.Forms.TextBox
End Class
