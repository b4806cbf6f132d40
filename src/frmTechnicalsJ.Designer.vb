<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTechnicalsJ
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.GroupType = New System.Windows.Forms.GroupBox()
        Me.rbPlayer = New System.Windows.Forms.RadioButton()
        Me.rbCoach = New System.Windows.Forms.RadioButton()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.GroupFT = New System.Windows.Forms.GroupBox()
        Me.rb3 = New System.Windows.Forms.RadioButton()
        Me.rb2 = New System.Windows.Forms.RadioButton()
        Me.rb1 = New System.Windows.Forms.RadioButton()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.GroupBox2.SuspendLayout()
        Me.GroupType.SuspendLayout()
        Me.GroupFT.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblName)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(302, 55)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "チーム"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(6, 25)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(96, 19)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Team Name"
        '
        'GroupType
        '
        Me.GroupType.Controls.Add(Me.rbPlayer)
        Me.GroupType.Controls.Add(Me.rbCoach)
        Me.GroupType.Location = New System.Drawing.Point(12, 73)
        Me.GroupType.Name = "GroupType"
        Me.GroupType.Size = New System.Drawing.Size(302, 45)
        Me.GroupType.TabIndex = 1
        Me.GroupType.TabStop = False
        Me.GroupType.Text = "テクニカル・ファウル"
        '
        'rbPlayer
        '
        Me.rbPlayer.AutoSize = True
        Me.rbPlayer.Checked = True
        Me.rbPlayer.Location = New System.Drawing.Point(6, 19)
        Me.rbPlayer.Name = "rbPlayer"
        Me.rbPlayer.Size = New System.Drawing.Size(49, 17)
        Me.rbPlayer.TabIndex = 0
        Me.rbPlayer.TabStop = True
        Me.rbPlayer.Text = "選手"
        Me.rbPlayer.UseVisualStyleBackColor = True
        '
        'rbCoach
        '
        Me.rbCoach.AutoSize = True
        Me.rbCoach.Location = New System.Drawing.Point(105, 19)
        Me.rbCoach.Name = "rbCoach"
        Me.rbCoach.Size = New System.Drawing.Size(100, 17)
        Me.rbCoach.TabIndex = 1
        Me.rbCoach.Text = "コーチ（ベンチ）"
        Me.rbCoach.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(15, 124)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(85, 17)
        Me.CheckBox1.TabIndex = 2
        Me.CheckBox1.Text = "フリースロー"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'GroupFT
        '
        Me.GroupFT.Controls.Add(Me.rb3)
        Me.GroupFT.Controls.Add(Me.rb2)
        Me.GroupFT.Controls.Add(Me.rb1)
        Me.GroupFT.Enabled = False
        Me.GroupFT.Location = New System.Drawing.Point(12, 124)
        Me.GroupFT.Name = "GroupFT"
        Me.GroupFT.Size = New System.Drawing.Size(302, 61)
        Me.GroupFT.TabIndex = 3
        Me.GroupFT.TabStop = False
        '
        'rb3
        '
        Me.rb3.AutoSize = True
        Me.rb3.Location = New System.Drawing.Point(204, 28)
        Me.rb3.Name = "rb3"
        Me.rb3.Size = New System.Drawing.Size(91, 17)
        Me.rb3.TabIndex = 2
        Me.rb3.Text = "3フリースロー"
        Me.rb3.UseVisualStyleBackColor = True
        '
        'rb2
        '
        Me.rb2.AutoSize = True
        Me.rb2.Checked = True
        Me.rb2.Location = New System.Drawing.Point(105, 28)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(91, 17)
        Me.rb2.TabIndex = 1
        Me.rb2.TabStop = True
        Me.rb2.Text = "2フリースロー"
        Me.rb2.UseVisualStyleBackColor = True
        '
        'rb1
        '
        Me.rb1.AutoSize = True
        Me.rb1.Location = New System.Drawing.Point(6, 28)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(91, 17)
        Me.rb1.TabIndex = 0
        Me.rb1.Text = "1フリースロー"
        Me.rb1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(12, 191)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(300, 57)
        Me.CheckBox2.TabIndex = 4
        Me.CheckBox2.Text = "両チームとも、4チームファールをこえた場合、チェックを入れてください。"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(166, 254)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(103, 29)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "取り消し"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(57, 254)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(103, 29)
        Me.cmdOk.TabIndex = 5
        Me.cmdOk.Text = "確定"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'frmTechnicalsJ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(326, 295)
        Me.ControlBox = False
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.GroupFT)
        Me.Controls.Add(Me.GroupType)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTechnicalsJ"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "テクニカル・ファウル"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupType.ResumeLayout(False)
        Me.GroupType.PerformLayout()
        Me.GroupFT.ResumeLayout(False)
        Me.GroupFT.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents GroupType As System.Windows.Forms.GroupBox
    Friend WithEvents rbPlayer As System.Windows.Forms.RadioButton
    Friend WithEvents rbCoach As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupFT As System.Windows.Forms.GroupBox
    Friend WithEvents rb3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb1 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOk As System.Windows.Forms.Button
End Class
