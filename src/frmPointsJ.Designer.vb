<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<Global.System.Runtime.InteropServices.ComVisible(False)> _
Partial Class frmPointsJ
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
        Me.pict3Points = New System.Windows.Forms.PictureBox
        Me.pict2Points = New System.Windows.Forms.PictureBox
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOk = New System.Windows.Forms.Button
        Me.UDsec = New System.Windows.Forms.NumericUpDown
        Me.UDmin = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        CType(Me.pict3Points, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pict2Points, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UDsec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UDmin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pict3Points
        '
        Me.pict3Points.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pict3Points.Image = My.Resources.Resources._3pointsbtn_J
        Me.pict3Points.Location = New System.Drawing.Point(119, 12)
        Me.pict3Points.Name = "pict3Points"
        Me.pict3Points.Size = New System.Drawing.Size(60, 59)
        Me.pict3Points.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pict3Points.TabIndex = 35
        Me.pict3Points.TabStop = False
        '
        'pict2Points
        '
        Me.pict2Points.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pict2Points.Image = My.Resources.Resources._2pointsbtn_J
        Me.pict2Points.Location = New System.Drawing.Point(49, 12)
        Me.pict2Points.Name = "pict2Points"
        Me.pict2Points.Size = New System.Drawing.Size(60, 59)
        Me.pict2Points.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pict2Points.TabIndex = 34
        Me.pict2Points.TabStop = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCancel.Image = My.Resources.Resources.Cancel
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(121, 151)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(103, 29)
        Me.cmdCancel.TabIndex = 33
        Me.cmdCancel.Text = "     取り消し"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdOk.Image = My.Resources.Resources.CHECK
        Me.cmdOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOk.Location = New System.Drawing.Point(12, 151)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(103, 29)
        Me.cmdOk.TabIndex = 32
        Me.cmdOk.Text = "    確定"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'UDsec
        '
        Me.UDsec.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UDsec.Location = New System.Drawing.Point(119, 104)
        Me.UDsec.Maximum = New Decimal(New Integer() {59, 0, 0, 0})
        Me.UDsec.Name = "UDsec"
        Me.UDsec.Size = New System.Drawing.Size(72, 29)
        Me.UDsec.TabIndex = 60
        Me.UDsec.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'UDmin
        '
        Me.UDmin.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UDmin.Location = New System.Drawing.Point(41, 104)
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
        Me.Label1.Location = New System.Drawing.Point(107, 104)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(19, 25)
        Me.Label1.TabIndex = 61
        Me.Label1.Text = ":"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(138, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 15)
        Me.Label3.TabIndex = 63
        Me.Label3.Text = "秒"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(61, 87)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 15)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "分"
        '
        'frmPointsJ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(230, 204)
        Me.ControlBox = False
        Me.Controls.Add(Me.UDsec)
        Me.Controls.Add(Me.UDmin)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.pict3Points)
        Me.Controls.Add(Me.pict2Points)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmPointsJ"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "テンスウ"
        CType(Me.pict3Points, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pict2Points, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UDsec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UDmin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents pict2Points As System.Windows.Forms.PictureBox
    Friend WithEvents pict3Points As System.Windows.Forms.PictureBox
    Friend WithEvents UDsec As System.Windows.Forms.NumericUpDown
    Friend WithEvents UDmin As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
