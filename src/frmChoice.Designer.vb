<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChoice
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.lblJapan = New System.Windows.Forms.Label
        Me.lblEnglish = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.E3 = New System.Windows.Forms.PictureBox
        Me.E2 = New System.Windows.Forms.PictureBox
        Me.E1 = New System.Windows.Forms.PictureBox
        Me.J4 = New System.Windows.Forms.PictureBox
        Me.J3 = New System.Windows.Forms.PictureBox
        Me.J2 = New System.Windows.Forms.PictureBox
        Me.J1 = New System.Windows.Forms.PictureBox
        Me.ChoiceEnglish = New System.Windows.Forms.PictureBox
        Me.ChoiceJapan = New System.Windows.Forms.PictureBox
        Me.cmdOk = New System.Windows.Forms.Button
        Me.E4 = New System.Windows.Forms.PictureBox
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.E3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.E2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.E1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.J4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.J3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.J2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.J1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChoiceEnglish, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChoiceJapan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.E4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblJapan
        '
        Me.lblJapan.AutoSize = True
        Me.lblJapan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblJapan.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJapan.Location = New System.Drawing.Point(26, 91)
        Me.lblJapan.Name = "lblJapan"
        Me.lblJapan.Size = New System.Drawing.Size(100, 15)
        Me.lblJapan.TabIndex = 5
        Me.lblJapan.Text = "Japan Scorebook"
        Me.lblJapan.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblEnglish
        '
        Me.lblEnglish.AutoSize = True
        Me.lblEnglish.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEnglish.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnglish.Location = New System.Drawing.Point(132, 91)
        Me.lblEnglish.Name = "lblEnglish"
        Me.lblEnglish.Size = New System.Drawing.Size(107, 15)
        Me.lblEnglish.TabIndex = 6
        Me.lblEnglish.Text = "English Scorebook"
        Me.lblEnglish.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Timer1
        '
        '
        'E3
        '
        Me.E3.Image = My.Resources.Resources.E3
        Me.E3.Location = New System.Drawing.Point(101, 264)
        Me.E3.Name = "E3"
        Me.E3.Size = New System.Drawing.Size(38, 34)
        Me.E3.TabIndex = 13
        Me.E3.TabStop = False
        '
        'E2
        '
        Me.E2.Image = My.Resources.Resources.E2
        Me.E2.Location = New System.Drawing.Point(57, 264)
        Me.E2.Name = "E2"
        Me.E2.Size = New System.Drawing.Size(38, 34)
        Me.E2.TabIndex = 12
        Me.E2.TabStop = False
        '
        'E1
        '
        Me.E1.Image = My.Resources.Resources.E1
        Me.E1.Location = New System.Drawing.Point(13, 264)
        Me.E1.Name = "E1"
        Me.E1.Size = New System.Drawing.Size(38, 34)
        Me.E1.TabIndex = 11
        Me.E1.TabStop = False
        '
        'J4
        '
        Me.J4.Image = My.Resources.Resources.J4
        Me.J4.Location = New System.Drawing.Point(145, 208)
        Me.J4.Name = "J4"
        Me.J4.Size = New System.Drawing.Size(38, 34)
        Me.J4.TabIndex = 10
        Me.J4.TabStop = False
        '
        'J3
        '
        Me.J3.Image = My.Resources.Resources.J3
        Me.J3.Location = New System.Drawing.Point(101, 208)
        Me.J3.Name = "J3"
        Me.J3.Size = New System.Drawing.Size(38, 34)
        Me.J3.TabIndex = 9
        Me.J3.TabStop = False
        '
        'J2
        '
        Me.J2.Image = My.Resources.Resources.J2
        Me.J2.Location = New System.Drawing.Point(57, 208)
        Me.J2.Name = "J2"
        Me.J2.Size = New System.Drawing.Size(38, 34)
        Me.J2.TabIndex = 8
        Me.J2.TabStop = False
        '
        'J1
        '
        Me.J1.Image = My.Resources.Resources.J1
        Me.J1.Location = New System.Drawing.Point(13, 208)
        Me.J1.Name = "J1"
        Me.J1.Size = New System.Drawing.Size(38, 34)
        Me.J1.TabIndex = 7
        Me.J1.TabStop = False
        '
        'ChoiceEnglish
        '
        Me.ChoiceEnglish.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ChoiceEnglish.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChoiceEnglish.Location = New System.Drawing.Point(143, 12)
        Me.ChoiceEnglish.Name = "ChoiceEnglish"
        Me.ChoiceEnglish.Size = New System.Drawing.Size(86, 76)
        Me.ChoiceEnglish.TabIndex = 4
        Me.ChoiceEnglish.TabStop = False
        '
        'ChoiceJapan
        '
        Me.ChoiceJapan.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ChoiceJapan.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ChoiceJapan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ChoiceJapan.Location = New System.Drawing.Point(34, 12)
        Me.ChoiceJapan.Name = "ChoiceJapan"
        Me.ChoiceJapan.Size = New System.Drawing.Size(86, 76)
        Me.ChoiceJapan.TabIndex = 3
        Me.ChoiceJapan.TabStop = False
        '
        'cmdOk
        '
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdOk.Image = My.Resources.Resources.CHECK
        Me.cmdOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOk.Location = New System.Drawing.Point(80, 128)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(103, 36)
        Me.cmdOk.TabIndex = 2
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'E4
        '
        Me.E4.Image = My.Resources.Resources.E4
        Me.E4.Location = New System.Drawing.Point(145, 264)
        Me.E4.Name = "E4"
        Me.E4.Size = New System.Drawing.Size(38, 34)
        Me.E4.TabIndex = 14
        Me.E4.TabStop = False
        '
        'Timer2
        '
        '
        'frmChoice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(264, 177)
        Me.ControlBox = False
        Me.Controls.Add(Me.E4)
        Me.Controls.Add(Me.E3)
        Me.Controls.Add(Me.E2)
        Me.Controls.Add(Me.E1)
        Me.Controls.Add(Me.J4)
        Me.Controls.Add(Me.J3)
        Me.Controls.Add(Me.J2)
        Me.Controls.Add(Me.J1)
        Me.Controls.Add(Me.lblEnglish)
        Me.Controls.Add(Me.lblJapan)
        Me.Controls.Add(Me.ChoiceEnglish)
        Me.Controls.Add(Me.ChoiceJapan)
        Me.Controls.Add(Me.cmdOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmChoice"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Score book type"
        CType(Me.E3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.E2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.E1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.J4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.J3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.J2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.J1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChoiceEnglish, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChoiceJapan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.E4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents ChoiceJapan As System.Windows.Forms.PictureBox
    Friend WithEvents ChoiceEnglish As System.Windows.Forms.PictureBox
    Friend WithEvents lblEnglish As System.Windows.Forms.Label
    Friend WithEvents lblJapan As System.Windows.Forms.Label
    Friend WithEvents J1 As System.Windows.Forms.PictureBox
    Friend WithEvents J2 As System.Windows.Forms.PictureBox
    Friend WithEvents J3 As System.Windows.Forms.PictureBox
    Friend WithEvents J4 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents E1 As System.Windows.Forms.PictureBox
    Friend WithEvents E2 As System.Windows.Forms.PictureBox
    Friend WithEvents E3 As System.Windows.Forms.PictureBox
    Friend WithEvents E4 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
End Class
