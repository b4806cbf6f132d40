<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<Global.System.Runtime.InteropServices.ComVisible(False)> _
Partial Class frmSearchPlayer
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearchPlayer))
        Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.QryTeamPlayersBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.InformationDataSet = New ScoreBook.InformationDataSet()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripTextBox1 = New System.Windows.Forms.ToolStripTextBox()
        Me.DataGrid = New System.Windows.Forms.DataGridView()
        Me.PlayerIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TeamIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PlayerNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PlayerNoDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PositionNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TeamNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CoachNameDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.QryTeamPlayersTableAdapter = New ScoreBook.InformationDataSetTableAdapters.qryTeamPlayersTableAdapter()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtPosition = New System.Windows.Forms.TextBox()
        Me.txtJerseyNo = New System.Windows.Forms.TextBox()
        Me.txtTeamName = New System.Windows.Forms.TextBox()
        Me.txtTeamID = New System.Windows.Forms.TextBox()
        Me.txtPlayerName = New System.Windows.Forms.TextBox()
        Me.txtPlayerID = New System.Windows.Forms.TextBox()
        Me.cmdDelete = New System.Windows.Forms.Button()
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator1.SuspendLayout()
        CType(Me.QryTeamPlayersBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InformationDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'BindingNavigator1
        '
        Me.BindingNavigator1.AddNewItem = Nothing
        Me.BindingNavigator1.BindingSource = Me.QryTeamPlayersBindingSource
        Me.BindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.BindingNavigator1.DeleteItem = Nothing
        Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.ToolStripLabel1, Me.ToolStripTextBox1})
        Me.BindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.BindingNavigator1.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.BindingNavigator1.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.BindingNavigator1.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.BindingNavigator1.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.BindingNavigator1.Name = "BindingNavigator1"
        Me.BindingNavigator1.PositionItem = Me.BindingNavigatorPositionItem
        Me.BindingNavigator1.Size = New System.Drawing.Size(429, 25)
        Me.BindingNavigator1.TabIndex = 1
        Me.BindingNavigator1.Text = "BindingNavigator1"
        '
        'QryTeamPlayersBindingSource
        '
        Me.QryTeamPlayersBindingSource.DataMember = "qryTeamPlayers"
        Me.QryTeamPlayersBindingSource.DataSource = Me.InformationDataSet
        '
        'InformationDataSet
        '
        Me.InformationDataSet.DataSetName = "InformationDataSet"
        Me.InformationDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(36, 22)
        Me.BindingNavigatorCountItem.Text = "of {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Total number of items"
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 21)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Current position"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(30, 22)
        Me.ToolStripLabel1.Text = "Seek"
        '
        'ToolStripTextBox1
        '
        Me.ToolStripTextBox1.Name = "ToolStripTextBox1"
        Me.ToolStripTextBox1.Size = New System.Drawing.Size(160, 25)
        Me.ToolStripTextBox1.TextBox.MinimumSize = New System.Drawing.Size(160, 0)
        '
        'DataGrid
        '
        Me.DataGrid.AllowUserToAddRows = False
        Me.DataGrid.AllowUserToDeleteRows = False
        Me.DataGrid.AutoGenerateColumns = False
        Me.DataGrid.BackgroundColor = System.Drawing.Color.White
        Me.DataGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.PlayerIDDataGridViewTextBoxColumn, Me.TeamIDDataGridViewTextBoxColumn, Me.PlayerNameDataGridViewTextBoxColumn, Me.PlayerNoDataGridViewTextBoxColumn, Me.PositionNameDataGridViewTextBoxColumn, Me.TeamNameDataGridViewTextBoxColumn, Me.CoachNameDataGridViewTextBoxColumn})
        Me.DataGrid.DataSource = Me.QryTeamPlayersBindingSource
        Me.DataGrid.Dock = System.Windows.Forms.DockStyle.Top
        Me.DataGrid.Location = New System.Drawing.Point(0, 25)
        Me.DataGrid.Name = "DataGrid"
        Me.DataGrid.ReadOnly = True
        Me.DataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGrid.Size = New System.Drawing.Size(429, 178)
        Me.DataGrid.TabIndex = 2
        '
        'PlayerIDDataGridViewTextBoxColumn
        '
        Me.PlayerIDDataGridViewTextBoxColumn.DataPropertyName = "PlayerID"
        Me.PlayerIDDataGridViewTextBoxColumn.HeaderText = "PlayerID"
        Me.PlayerIDDataGridViewTextBoxColumn.Name = "PlayerIDDataGridViewTextBoxColumn"
        Me.PlayerIDDataGridViewTextBoxColumn.ReadOnly = True
        Me.PlayerIDDataGridViewTextBoxColumn.Visible = False
        '
        'TeamIDDataGridViewTextBoxColumn
        '
        Me.TeamIDDataGridViewTextBoxColumn.DataPropertyName = "TeamID"
        Me.TeamIDDataGridViewTextBoxColumn.HeaderText = "TeamID"
        Me.TeamIDDataGridViewTextBoxColumn.Name = "TeamIDDataGridViewTextBoxColumn"
        Me.TeamIDDataGridViewTextBoxColumn.ReadOnly = True
        Me.TeamIDDataGridViewTextBoxColumn.Visible = False
        '
        'PlayerNameDataGridViewTextBoxColumn
        '
        Me.PlayerNameDataGridViewTextBoxColumn.DataPropertyName = "Player_Name"
        Me.PlayerNameDataGridViewTextBoxColumn.HeaderText = "Player_Name"
        Me.PlayerNameDataGridViewTextBoxColumn.Name = "PlayerNameDataGridViewTextBoxColumn"
        Me.PlayerNameDataGridViewTextBoxColumn.ReadOnly = True
        Me.PlayerNameDataGridViewTextBoxColumn.Width = 150
        '
        'PlayerNoDataGridViewTextBoxColumn
        '
        Me.PlayerNoDataGridViewTextBoxColumn.DataPropertyName = "Player_No"
        Me.PlayerNoDataGridViewTextBoxColumn.HeaderText = "No"
        Me.PlayerNoDataGridViewTextBoxColumn.Name = "PlayerNoDataGridViewTextBoxColumn"
        Me.PlayerNoDataGridViewTextBoxColumn.ReadOnly = True
        Me.PlayerNoDataGridViewTextBoxColumn.Width = 50
        '
        'PositionNameDataGridViewTextBoxColumn
        '
        Me.PositionNameDataGridViewTextBoxColumn.DataPropertyName = "Position_Name"
        Me.PositionNameDataGridViewTextBoxColumn.HeaderText = "Position"
        Me.PositionNameDataGridViewTextBoxColumn.Name = "PositionNameDataGridViewTextBoxColumn"
        Me.PositionNameDataGridViewTextBoxColumn.ReadOnly = True
        '
        'TeamNameDataGridViewTextBoxColumn
        '
        Me.TeamNameDataGridViewTextBoxColumn.DataPropertyName = "Team_Name"
        Me.TeamNameDataGridViewTextBoxColumn.HeaderText = "Team"
        Me.TeamNameDataGridViewTextBoxColumn.Name = "TeamNameDataGridViewTextBoxColumn"
        Me.TeamNameDataGridViewTextBoxColumn.ReadOnly = True
        Me.TeamNameDataGridViewTextBoxColumn.Width = 150
        '
        'CoachNameDataGridViewTextBoxColumn
        '
        Me.CoachNameDataGridViewTextBoxColumn.DataPropertyName = "Coach_Name"
        Me.CoachNameDataGridViewTextBoxColumn.HeaderText = "Coach_Name"
        Me.CoachNameDataGridViewTextBoxColumn.Name = "CoachNameDataGridViewTextBoxColumn"
        Me.CoachNameDataGridViewTextBoxColumn.ReadOnly = True
        Me.CoachNameDataGridViewTextBoxColumn.Visible = False
        '
        'QryTeamPlayersTableAdapter
        '
        Me.QryTeamPlayersTableAdapter.ClearBeforeFill = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCancel.Image = My.Resources.Resources.Cancel
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(213, 219)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(103, 29)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdOk.Image = My.Resources.Resources.CHECK
        Me.cmdOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOk.Location = New System.Drawing.Point(104, 219)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(103, 29)
        Me.cmdOk.TabIndex = 0
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtPosition)
        Me.GroupBox1.Controls.Add(Me.txtJerseyNo)
        Me.GroupBox1.Controls.Add(Me.txtTeamName)
        Me.GroupBox1.Controls.Add(Me.txtTeamID)
        Me.GroupBox1.Controls.Add(Me.txtPlayerName)
        Me.GroupBox1.Controls.Add(Me.txtPlayerID)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 300)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(405, 63)
        Me.GroupBox1.TabIndex = 13
        Me.GroupBox1.TabStop = False
        '
        'txtPosition
        '
        Me.txtPosition.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.QryTeamPlayersBindingSource, "Position_Name", True))
        Me.txtPosition.Location = New System.Drawing.Point(298, 19)
        Me.txtPosition.Name = "txtPosition"
        Me.txtPosition.Size = New System.Drawing.Size(52, 20)
        Me.txtPosition.TabIndex = 18
        '
        'txtJerseyNo
        '
        Me.txtJerseyNo.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.QryTeamPlayersBindingSource, "Player_No", True))
        Me.txtJerseyNo.Location = New System.Drawing.Point(240, 19)
        Me.txtJerseyNo.Name = "txtJerseyNo"
        Me.txtJerseyNo.Size = New System.Drawing.Size(52, 20)
        Me.txtJerseyNo.TabIndex = 17
        '
        'txtTeamName
        '
        Me.txtTeamName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.QryTeamPlayersBindingSource, "Team_Name", True))
        Me.txtTeamName.Location = New System.Drawing.Point(182, 19)
        Me.txtTeamName.Name = "txtTeamName"
        Me.txtTeamName.Size = New System.Drawing.Size(52, 20)
        Me.txtTeamName.TabIndex = 16
        '
        'txtTeamID
        '
        Me.txtTeamID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.QryTeamPlayersBindingSource, "TeamID", True))
        Me.txtTeamID.Location = New System.Drawing.Point(124, 19)
        Me.txtTeamID.Name = "txtTeamID"
        Me.txtTeamID.Size = New System.Drawing.Size(52, 20)
        Me.txtTeamID.TabIndex = 15
        '
        'txtPlayerName
        '
        Me.txtPlayerName.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.QryTeamPlayersBindingSource, "Player_Name", True))
        Me.txtPlayerName.Location = New System.Drawing.Point(66, 19)
        Me.txtPlayerName.Name = "txtPlayerName"
        Me.txtPlayerName.Size = New System.Drawing.Size(52, 20)
        Me.txtPlayerName.TabIndex = 14
        '
        'txtPlayerID
        '
        Me.txtPlayerID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.QryTeamPlayersBindingSource, "PlayerID", True))
        Me.txtPlayerID.Location = New System.Drawing.Point(6, 19)
        Me.txtPlayerID.Name = "txtPlayerID"
        Me.txtPlayerID.Size = New System.Drawing.Size(54, 20)
        Me.txtPlayerID.TabIndex = 13
        '
        'cmdDelete
        '
        Me.cmdDelete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdDelete.Image = My.Resources.Resources.RECYFULL
        Me.cmdDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDelete.Location = New System.Drawing.Point(104, 219)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(103, 29)
        Me.cmdDelete.TabIndex = 16
        Me.cmdDelete.Text = "&Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        Me.cmdDelete.Visible = False
        '
        'frmSearchPlayer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(429, 265)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.DataGrid)
        Me.Controls.Add(Me.BindingNavigator1)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.cmdDelete)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSearchPlayer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Search Player"
        CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator1.ResumeLayout(False)
        Me.BindingNavigator1.PerformLayout()
        CType(Me.QryTeamPlayersBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InformationDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripTextBox1 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents DataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents InformationDataSet As ScoreBook.InformationDataSet
    Friend WithEvents QryTeamPlayersBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents QryTeamPlayersTableAdapter As ScoreBook.InformationDataSetTableAdapters.qryTeamPlayersTableAdapter
    Friend WithEvents PlayerIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TeamIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PlayerNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PlayerNoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PositionNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TeamNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CoachNameDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPlayerName As System.Windows.Forms.TextBox
    Friend WithEvents txtPlayerID As System.Windows.Forms.TextBox
    Friend WithEvents txtJerseyNo As System.Windows.Forms.TextBox
    Friend WithEvents txtTeamName As System.Windows.Forms.TextBox
    Friend WithEvents txtTeamID As System.Windows.Forms.TextBox
    Friend WithEvents txtPosition As System.Windows.Forms.TextBox
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
End Class
