<System.Runtime.InteropServices.ComVisible(False)> _
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFreeThrowJ
    Inherits System.Windows.Forms.Form

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblNo = New System.Windows.Forms.Label
        Me.lblName = New System.Windows.Forms.Label
        Me.rb3 = New System.Windows.Forms.RadioButton
        Me.rb2 = New System.Windows.Forms.RadioButton
        Me.rb1 = New System.Windows.Forms.RadioButton
        Me.pctMade3 = New System.Windows.Forms.PictureBox
        Me.pctMade2 = New System.Windows.Forms.PictureBox
        Me.pctMade1 = New System.Windows.Forms.PictureBox
        Me.pctMiss3 = New System.Windows.Forms.PictureBox
        Me.pctMiss2 = New System.Windows.Forms.PictureBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.pctMiss1 = New System.Windows.Forms.PictureBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOk = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.chkCountedFoul = New System.Windows.Forms.CheckBox
        Me.UDsec = New System.Windows.Forms.NumericUpDown
        Me.UDmin = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox2.SuspendLayout()
        CType(Me.pctMade3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctMade2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctMade1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctMiss3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctMiss2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pctMiss1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UDsec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UDmin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblNo)
        Me.GroupBox2.Controls.Add(Me.lblName)
        Me.GroupBox2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(2, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(302, 55)
        Me.GroupBox2.TabIndex = 41
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "選手名"
        '
        'lblNo
        '
        Me.lblNo.BackColor = System.Drawing.Color.Transparent
        Me.lblNo.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNo.ForeColor = System.Drawing.Color.White
        Me.lblNo.Image = My.Resources.Resources.sando
        Me.lblNo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblNo.Location = New System.Drawing.Point(4, 16)
        Me.lblNo.Name = "lblNo"
        Me.lblNo.Size = New System.Drawing.Size(31, 36)
        Me.lblNo.TabIndex = 1
        Me.lblNo.Text = "23"
        Me.lblNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.Color.Black
        Me.lblName.Location = New System.Drawing.Point(41, 25)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(96, 19)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Player Name"
        '
        'rb3
        '
        Me.rb3.AutoSize = True
        Me.rb3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb3.Location = New System.Drawing.Point(212, 65)
        Me.rb3.Name = "rb3"
        Me.rb3.Size = New System.Drawing.Size(93, 23)
        Me.rb3.TabIndex = 28
        Me.rb3.Text = "3フリースロ"
        Me.rb3.UseVisualStyleBackColor = True
        '
        'rb2
        '
        Me.rb2.AutoSize = True
        Me.rb2.Checked = True
        Me.rb2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb2.Location = New System.Drawing.Point(107, 64)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(93, 23)
        Me.rb2.TabIndex = 27
        Me.rb2.TabStop = True
        Me.rb2.Text = "2フリースロ"
        Me.rb2.UseVisualStyleBackColor = True
        '
        'rb1
        '
        Me.rb1.AutoSize = True
        Me.rb1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rb1.Location = New System.Drawing.Point(7, 65)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(93, 23)
        Me.rb1.TabIndex = 26
        Me.rb1.Text = "1フリースロ"
        Me.rb1.UseVisualStyleBackColor = True
        '
        'pctMade3
        '
        Me.pctMade3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pctMade3.Image = My.Resources.Resources.freethrow_3rd_J
        Me.pctMade3.Location = New System.Drawing.Point(77, 463)
        Me.pctMade3.Name = "pctMade3"
        Me.pctMade3.Size = New System.Drawing.Size(27, 27)
        Me.pctMade3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctMade3.TabIndex = 40
        Me.pctMade3.TabStop = False
        '
        'pctMade2
        '
        Me.pctMade2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pctMade2.Image = My.Resources.Resources.freethrow_2nd_J
        Me.pctMade2.Location = New System.Drawing.Point(44, 463)
        Me.pctMade2.Name = "pctMade2"
        Me.pctMade2.Size = New System.Drawing.Size(27, 27)
        Me.pctMade2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctMade2.TabIndex = 39
        Me.pctMade2.TabStop = False
        '
        'pctMade1
        '
        Me.pctMade1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pctMade1.Image = My.Resources.Resources.freethrow_1st_J
        Me.pctMade1.Location = New System.Drawing.Point(13, 463)
        Me.pctMade1.Name = "pctMade1"
        Me.pctMade1.Size = New System.Drawing.Size(27, 27)
        Me.pctMade1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctMade1.TabIndex = 38
        Me.pctMade1.TabStop = False
        '
        'pctMiss3
        '
        Me.pctMiss3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pctMiss3.Image = My.Resources.Resources.freethrow_3rdX_J
        Me.pctMiss3.Location = New System.Drawing.Point(77, 430)
        Me.pctMiss3.Name = "pctMiss3"
        Me.pctMiss3.Size = New System.Drawing.Size(27, 27)
        Me.pctMiss3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctMiss3.TabIndex = 37
        Me.pctMiss3.TabStop = False
        '
        'pctMiss2
        '
        Me.pctMiss2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pctMiss2.Image = My.Resources.Resources.freethrow_2ndX_J
        Me.pctMiss2.Location = New System.Drawing.Point(44, 430)
        Me.pctMiss2.Name = "pctMiss2"
        Me.pctMiss2.Size = New System.Drawing.Size(27, 27)
        Me.pctMiss2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctMiss2.TabIndex = 36
        Me.pctMiss2.TabStop = False
        '
        'CheckBox3
        '
        Me.CheckBox3.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox3.FlatAppearance.BorderSize = 0
        Me.CheckBox3.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.CheckBox3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.CheckBox3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox3.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.Image = My.Resources.Resources.freethrow_3rd_J
        Me.CheckBox3.Location = New System.Drawing.Point(223, 186)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(70, 70)
        Me.CheckBox3.TabIndex = 35
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox2.FlatAppearance.BorderSize = 0
        Me.CheckBox2.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.CheckBox2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.CheckBox2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Image = My.Resources.Resources.freethrow_2nd_J
        Me.CheckBox2.Location = New System.Drawing.Point(157, 186)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(70, 70)
        Me.CheckBox2.TabIndex = 34
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'pctMiss1
        '
        Me.pctMiss1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pctMiss1.Image = My.Resources.Resources.freethrow_1stX_J
        Me.pctMiss1.Location = New System.Drawing.Point(13, 430)
        Me.pctMiss1.Name = "pctMiss1"
        Me.pctMiss1.Size = New System.Drawing.Size(27, 27)
        Me.pctMiss1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctMiss1.TabIndex = 33
        Me.pctMiss1.TabStop = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCancel.Image = My.Resources.Resources.Cancel
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(157, 265)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(103, 29)
        Me.cmdCancel.TabIndex = 31
        Me.cmdCancel.Text = "     取り消し"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdOk.Image = My.Resources.Resources.CHECK
        Me.cmdOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOk.Location = New System.Drawing.Point(48, 265)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(103, 29)
        Me.cmdOk.TabIndex = 30
        Me.cmdOk.Text = "    確定"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox1.FlatAppearance.BorderSize = 0
        Me.CheckBox1.FlatAppearance.CheckedBackColor = System.Drawing.Color.White
        Me.CheckBox1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.CheckBox1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CheckBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox1.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Image = My.Resources.Resources.freethrow_1st_J
        Me.CheckBox1.Location = New System.Drawing.Point(81, 186)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(70, 70)
        Me.CheckBox1.TabIndex = 29
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'chkCountedFoul
        '
        Me.chkCountedFoul.AutoSize = True
        Me.chkCountedFoul.Enabled = False
        Me.chkCountedFoul.Location = New System.Drawing.Point(7, 94)
        Me.chkCountedFoul.Name = "chkCountedFoul"
        Me.chkCountedFoul.Size = New System.Drawing.Size(267, 17)
        Me.chkCountedFoul.TabIndex = 42
        Me.chkCountedFoul.Text = "フィールド・ショット成功 プラス・ワン・フリースロー成功"
        Me.chkCountedFoul.UseVisualStyleBackColor = True
        '
        'UDsec
        '
        Me.UDsec.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UDsec.Location = New System.Drawing.Point(158, 141)
        Me.UDsec.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.UDsec.Name = "UDsec"
        Me.UDsec.Size = New System.Drawing.Size(72, 29)
        Me.UDsec.TabIndex = 60
        Me.UDsec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'UDmin
        '
        Me.UDmin.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UDmin.Location = New System.Drawing.Point(80, 141)
        Me.UDmin.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.UDmin.Name = "UDmin"
        Me.UDmin.Size = New System.Drawing.Size(72, 29)
        Me.UDmin.TabIndex = 59
        Me.UDmin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(146, 141)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(19, 25)
        Me.Label1.TabIndex = 61
        Me.Label1.Text = ":"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(177, 124)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 15)
        Me.Label3.TabIndex = 63
        Me.Label3.Text = "秒"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(100, 124)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 15)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "分"
        '
        'frmFreeThrowJ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(308, 307)
        Me.Controls.Add(Me.UDsec)
        Me.Controls.Add(Me.UDmin)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkCountedFoul)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.pctMade3)
        Me.Controls.Add(Me.pctMade2)
        Me.Controls.Add(Me.pctMade1)
        Me.Controls.Add(Me.pctMiss3)
        Me.Controls.Add(Me.pctMiss2)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.pctMiss1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.rb3)
        Me.Controls.Add(Me.rb2)
        Me.Controls.Add(Me.rb1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFreeThrowJ"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "フリースロー　情報"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.pctMade3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctMade2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctMade1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctMiss3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctMiss2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pctMiss1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UDsec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UDmin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblNo As System.Windows.Forms.Label
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents pctMade3 As System.Windows.Forms.PictureBox
    Friend WithEvents pctMade2 As System.Windows.Forms.PictureBox
    Friend WithEvents pctMade1 As System.Windows.Forms.PictureBox
    Friend WithEvents pctMiss3 As System.Windows.Forms.PictureBox
    Friend WithEvents pctMiss2 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents pctMiss1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents rb3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb1 As System.Windows.Forms.RadioButton
    Friend WithEvents chkCountedFoul As System.Windows.Forms.CheckBox
    Friend WithEvents UDsec As System.Windows.Forms.NumericUpDown
    Friend WithEvents UDmin As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
