<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<System.Runtime.InteropServices.ComVisible(False)> _
Partial Class frmJumpBall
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
        Me.UDsec = New System.Windows.Forms.NumericUpDown
        Me.UDmin = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboTip = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOk = New System.Windows.Forms.Button
        Me.rb1 = New System.Windows.Forms.RadioButton
        Me.rb2 = New System.Windows.Forms.RadioButton
        CType(Me.UDsec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UDmin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UDsec
        '
        Me.UDsec.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UDsec.Location = New System.Drawing.Point(160, 93)
        Me.UDsec.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.UDsec.Name = "UDsec"
        Me.UDsec.Size = New System.Drawing.Size(72, 29)
        Me.UDsec.TabIndex = 45
        Me.UDsec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'UDmin
        '
        Me.UDmin.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UDmin.Location = New System.Drawing.Point(82, 93)
        Me.UDmin.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.UDmin.Name = "UDmin"
        Me.UDmin.Size = New System.Drawing.Size(72, 29)
        Me.UDmin.TabIndex = 44
        Me.UDmin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(148, 93)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(19, 25)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = ":"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(172, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 15)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "Seconds"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(94, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 15)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "Minutes"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 15)
        Me.Label5.TabIndex = 46
        Me.Label5.Text = "Tip Ball:"
        '
        'cboTip
        '
        Me.cboTip.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTip.FormattingEnabled = True
        Me.cboTip.Location = New System.Drawing.Point(84, 7)
        Me.cboTip.Name = "cboTip"
        Me.cboTip.Size = New System.Drawing.Size(208, 21)
        Me.cboTip.TabIndex = 47
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 15)
        Me.Label6.TabIndex = 48
        Me.Label6.Text = "Direction:"
        '
        'cmdCancel
        '
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCancel.Image = My.Resources.Resources.Cancel
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(160, 134)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(103, 29)
        Me.cmdCancel.TabIndex = 39
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdOk.Image = My.Resources.Resources.CHECK
        Me.cmdOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOk.Location = New System.Drawing.Point(51, 134)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(103, 29)
        Me.cmdOk.TabIndex = 38
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'rb1
        '
        Me.rb1.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb1.Checked = True
        Me.rb1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rb1.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rb1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rb1.Image = My.Resources.Resources.LeftArrow
        Me.rb1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.rb1.Location = New System.Drawing.Point(85, 35)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(58, 25)
        Me.rb1.TabIndex = 49
        Me.rb1.TabStop = True
        Me.rb1.Text = "      Left"
        Me.rb1.UseVisualStyleBackColor = True
        '
        'rb2
        '
        Me.rb2.Appearance = System.Windows.Forms.Appearance.Button
        Me.rb2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rb2.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rb2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rb2.Image = My.Resources.Resources.RightArrow
        Me.rb2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rb2.Location = New System.Drawing.Point(157, 35)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(58, 25)
        Me.rb2.TabIndex = 50
        Me.rb2.Text = "Right"
        Me.rb2.UseVisualStyleBackColor = True
        '
        'frmJumpBall
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(307, 181)
        Me.ControlBox = False
        Me.Controls.Add(Me.rb2)
        Me.Controls.Add(Me.rb1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cboTip)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.UDsec)
        Me.Controls.Add(Me.UDmin)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmJumpBall"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Jump Ball"
        CType(Me.UDsec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UDmin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UDsec As System.Windows.Forms.NumericUpDown
    Friend WithEvents UDmin As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboTip As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents rb1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb2 As System.Windows.Forms.RadioButton
End Class
