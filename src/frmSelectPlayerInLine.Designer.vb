<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectPlayerInLine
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
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.QryPlayersInFloorBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.InformationDataSet = New ScoreBook.InformationDataSet
        Me.QryPlayersInFloorTableAdapter = New ScoreBook.InformationDataSetTableAdapters.qryPlayersInFloorTableAdapter
        Me.cmdOk = New System.Windows.Forms.Button
        Me.ListBox2 = New System.Windows.Forms.ListBox
        CType(Me.QryPlayersInFloorBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InformationDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.DataSource = Me.QryPlayersInFloorBindingSource
        Me.ListBox1.DisplayMember = "PlayerNameNo"
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(12, 12)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(316, 173)
        Me.ListBox1.TabIndex = 0
        '
        'QryPlayersInFloorBindingSource
        '
        Me.QryPlayersInFloorBindingSource.DataMember = "qryPlayersInFloor"
        Me.QryPlayersInFloorBindingSource.DataSource = Me.InformationDataSet
        '
        'InformationDataSet
        '
        Me.InformationDataSet.DataSetName = "InformationDataSet"
        Me.InformationDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'QryPlayersInFloorTableAdapter
        '
        Me.QryPlayersInFloorTableAdapter.ClearBeforeFill = True
        '
        'cmdOk
        '
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdOk.Image = My.Resources.Resources.CHECK
        Me.cmdOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOk.Location = New System.Drawing.Point(119, 194)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(103, 29)
        Me.cmdOk.TabIndex = 33
        Me.cmdOk.Text = "    確定"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'ListBox2
        '
        Me.ListBox2.DataSource = Me.QryPlayersInFloorBindingSource
        Me.ListBox2.DisplayMember = "Player_No"
        Me.ListBox2.Enabled = False
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(365, 12)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(120, 173)
        Me.ListBox2.TabIndex = 34
        '
        'frmSelectPlayerInLine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(342, 232)
        Me.ControlBox = False
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.ListBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelectPlayerInLine"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "選手名"
        CType(Me.QryPlayersInFloorBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InformationDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents InformationDataSet As ScoreBook.InformationDataSet
    Friend WithEvents QryPlayersInFloorBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents QryPlayersInFloorTableAdapter As ScoreBook.InformationDataSetTableAdapters.qryPlayersInFloorTableAdapter
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
End Class
