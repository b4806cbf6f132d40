Partial Class frmActionWindow
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmd20SecTimeout = New System.Windows.Forms.Button
        Me.cmdFullTimeout = New System.Windows.Forms.Button
        Me.pictFirst = New System.Windows.Forms.PictureBox
        Me.pictSecond = New System.Windows.Forms.PictureBox
        Me.pictOT = New System.Windows.Forms.PictureBox
        Me.btnJumpBall = New System.Windows.Forms.Button
        Me.btnSub = New System.Windows.Forms.Button
        Me.btnFoul = New System.Windows.Forms.Button
        Me.btnFreeThrow = New System.Windows.Forms.Button
        Me.btn3Points = New System.Windows.Forms.Button
        Me.btn2Points = New System.Windows.Forms.Button
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddTeamToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ModifyTeamToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteTeamToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RoosterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddPlayerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ModifyPlayerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeletePlayerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TeamsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RostersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddPlayerToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EditPlayerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeletePlayerToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FileToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AddTeamToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.EditTeamToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteTeamToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.GameOfficialsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TimerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ScorerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShotClockOfficialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SitesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StartingLineupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RosteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddPlayerToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.EditPlayerToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.DeletePlayerToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.TeamsToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.RosterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddPlayerToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.EditPlayerToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.DeletePlayerToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.TeamsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.RostersToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AddPlayerToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.EditPlayerToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.DeletePlayerToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.TeamsToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.AddTeamToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EditTeamToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteTeamToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.GameOfficialsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TimerOfficialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ScorerOfficialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShotClockOfficialToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.RefereeOfficialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FirstUmpireOfficialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SecondUmpireOfficialToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GameSiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.StartingLineupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TeamAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TeamBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RosterToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AddPlayerToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.EditPlayerToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.DeletePlayerToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.GrpSecond = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.opt4thQtr = New System.Windows.Forms.RadioButton
        Me.opt3rdQtr = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lblsecondHalfB = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblsecondHalfA = New System.Windows.Forms.Label
        Me.grpFirst = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.opt2ndQtr = New System.Windows.Forms.RadioButton
        Me.opt1stQTR = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lblFirstHalfB = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblFirstHalfA = New System.Windows.Forms.Label
        Me.grpOT = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.opt3rdOT = New System.Windows.Forms.RadioButton
        Me.opt2ndOT = New System.Windows.Forms.RadioButton
        Me.opt1stOT = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblOTB = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblOTA = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.LViewPlayersA = New System.Windows.Forms.ListView
        Me.ColNo = New System.Windows.Forms.ColumnHeader
        Me.ColName = New System.Windows.Forms.ColumnHeader
        Me.ColPosition = New System.Windows.Forms.ColumnHeader
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.LViewPlayersB = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.btnEndGame = New System.Windows.Forms.Button
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutScorebookToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.pictFirst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictSecond, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictOT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.GrpSecond.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.grpFirst.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpOT.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip
        '
        Me.ToolTip.IsBalloon = True
        Me.ToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'cmd20SecTimeout
        '
        Me.cmd20SecTimeout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd20SecTimeout.FlatAppearance.BorderSize = 0
        Me.cmd20SecTimeout.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmd20SecTimeout.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmd20SecTimeout.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd20SecTimeout.Image = My.Resources.Resources._20_sec
        Me.cmd20SecTimeout.Location = New System.Drawing.Point(15, 459)
        Me.cmd20SecTimeout.Name = "cmd20SecTimeout"
        Me.cmd20SecTimeout.Size = New System.Drawing.Size(41, 44)
        Me.cmd20SecTimeout.TabIndex = 20
        Me.ToolTip.SetToolTip(Me.cmd20SecTimeout, "Click this button to automatically add 20 seconds time out")
        Me.cmd20SecTimeout.UseVisualStyleBackColor = True
        Me.cmd20SecTimeout.Visible = False
        '
        'cmdFullTimeout
        '
        Me.cmdFullTimeout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdFullTimeout.FlatAppearance.BorderSize = 0
        Me.cmdFullTimeout.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdFullTimeout.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdFullTimeout.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFullTimeout.Image = My.Resources.Resources.fullTimeOut
        Me.cmdFullTimeout.Location = New System.Drawing.Point(141, 188)
        Me.cmdFullTimeout.Name = "cmdFullTimeout"
        Me.cmdFullTimeout.Size = New System.Drawing.Size(41, 44)
        Me.cmdFullTimeout.TabIndex = 19
        Me.ToolTip.SetToolTip(Me.cmdFullTimeout, "Click this button to automatically add full time out")
        Me.cmdFullTimeout.UseVisualStyleBackColor = True
        '
        'pictFirst
        '
        Me.pictFirst.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pictFirst.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pictFirst.Image = My.Resources.Resources._1sthalf
        Me.pictFirst.Location = New System.Drawing.Point(43, 238)
        Me.pictFirst.Name = "pictFirst"
        Me.pictFirst.Size = New System.Drawing.Size(36, 37)
        Me.pictFirst.TabIndex = 16
        Me.pictFirst.TabStop = False
        Me.ToolTip.SetToolTip(Me.pictFirst, "Click if the game is in first half")
        '
        'pictSecond
        '
        Me.pictSecond.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pictSecond.Enabled = False
        Me.pictSecond.Image = My.Resources.Resources._2ndhalf
        Me.pictSecond.Location = New System.Drawing.Point(147, 238)
        Me.pictSecond.Name = "pictSecond"
        Me.pictSecond.Size = New System.Drawing.Size(36, 37)
        Me.pictSecond.TabIndex = 17
        Me.pictSecond.TabStop = False
        Me.ToolTip.SetToolTip(Me.pictSecond, "Click if the game is in second half")
        '
        'pictOT
        '
        Me.pictOT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.pictOT.Enabled = False
        Me.pictOT.Image = My.Resources.Resources.overtime
        Me.pictOT.Location = New System.Drawing.Point(251, 238)
        Me.pictOT.Name = "pictOT"
        Me.pictOT.Size = New System.Drawing.Size(36, 37)
        Me.pictOT.TabIndex = 18
        Me.pictOT.TabStop = False
        Me.ToolTip.SetToolTip(Me.pictOT, "Click if the game is in over time")
        '
        'btnJumpBall
        '
        Me.btnJumpBall.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnJumpBall.FlatAppearance.BorderSize = 0
        Me.btnJumpBall.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnJumpBall.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnJumpBall.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnJumpBall.Image = My.Resources.Resources.jumpball
        Me.btnJumpBall.Location = New System.Drawing.Point(281, 188)
        Me.btnJumpBall.Name = "btnJumpBall"
        Me.btnJumpBall.Size = New System.Drawing.Size(41, 44)
        Me.btnJumpBall.TabIndex = 9
        Me.ToolTip.SetToolTip(Me.btnJumpBall, "Click this button to automatically make jump ball")
        Me.btnJumpBall.UseVisualStyleBackColor = True
        '
        'btnSub
        '
        Me.btnSub.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSub.FlatAppearance.BorderSize = 0
        Me.btnSub.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnSub.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnSub.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSub.Image = My.Resources.Resources._Sub
        Me.btnSub.Location = New System.Drawing.Point(187, 188)
        Me.btnSub.Name = "btnSub"
        Me.btnSub.Size = New System.Drawing.Size(41, 44)
        Me.btnSub.TabIndex = 8
        Me.ToolTip.SetToolTip(Me.btnSub, "Click this button to automatically make substitution")
        Me.btnSub.UseVisualStyleBackColor = True
        '
        'btnFoul
        '
        Me.btnFoul.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFoul.FlatAppearance.BorderSize = 0
        Me.btnFoul.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnFoul.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnFoul.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFoul.Image = My.Resources.Resources.foul
        Me.btnFoul.Location = New System.Drawing.Point(234, 188)
        Me.btnFoul.Name = "btnFoul"
        Me.btnFoul.Size = New System.Drawing.Size(41, 44)
        Me.btnFoul.TabIndex = 6
        Me.ToolTip.SetToolTip(Me.btnFoul, "Click this button to automatically add fouls for the selected player in the list")
        Me.btnFoul.UseVisualStyleBackColor = True
        '
        'btnFreeThrow
        '
        Me.btnFreeThrow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFreeThrow.FlatAppearance.BorderSize = 0
        Me.btnFreeThrow.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnFreeThrow.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnFreeThrow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFreeThrow.Image = My.Resources.Resources.freethrow
        Me.btnFreeThrow.Location = New System.Drawing.Point(94, 188)
        Me.btnFreeThrow.Name = "btnFreeThrow"
        Me.btnFreeThrow.Size = New System.Drawing.Size(41, 44)
        Me.btnFreeThrow.TabIndex = 5
        Me.ToolTip.SetToolTip(Me.btnFreeThrow, "Click this button to automatically add free throw for the selected player in the " & _
                "list")
        Me.btnFreeThrow.UseVisualStyleBackColor = True
        '
        'btn3Points
        '
        Me.btn3Points.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn3Points.FlatAppearance.BorderSize = 0
        Me.btn3Points.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn3Points.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn3Points.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn3Points.Image = My.Resources.Resources._3points
        Me.btn3Points.Location = New System.Drawing.Point(47, 188)
        Me.btn3Points.Name = "btn3Points"
        Me.btn3Points.Size = New System.Drawing.Size(41, 44)
        Me.btn3Points.TabIndex = 4
        Me.ToolTip.SetToolTip(Me.btn3Points, "Click this button to automatically add 3 points for the selected player in the li" & _
                "st")
        Me.btn3Points.UseVisualStyleBackColor = True
        '
        'btn2Points
        '
        Me.btn2Points.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btn2Points.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.btn2Points.FlatAppearance.BorderSize = 0
        Me.btn2Points.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn2Points.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btn2Points.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn2Points.Image = My.Resources.Resources._2points
        Me.btn2Points.Location = New System.Drawing.Point(0, 188)
        Me.btn2Points.Name = "btn2Points"
        Me.btn2Points.Size = New System.Drawing.Size(41, 44)
        Me.btn2Points.TabIndex = 3
        Me.ToolTip.SetToolTip(Me.btn2Points, "Click this button to automatically add 2 points for the selected player in the li" & _
                "st")
        Me.btn2Points.UseVisualStyleBackColor = True
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddTeamToolStripMenuItem, Me.ModifyTeamToolStripMenuItem, Me.DeleteTeamToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(45, 20)
        Me.FileToolStripMenuItem.Text = "&Team"
        '
        'AddTeamToolStripMenuItem
        '
        Me.AddTeamToolStripMenuItem.Name = "AddTeamToolStripMenuItem"
        Me.AddTeamToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.AddTeamToolStripMenuItem.Text = "Add Team..."
        '
        'ModifyTeamToolStripMenuItem
        '
        Me.ModifyTeamToolStripMenuItem.Name = "ModifyTeamToolStripMenuItem"
        Me.ModifyTeamToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.ModifyTeamToolStripMenuItem.Text = "Modify Team..."
        '
        'DeleteTeamToolStripMenuItem
        '
        Me.DeleteTeamToolStripMenuItem.Name = "DeleteTeamToolStripMenuItem"
        Me.DeleteTeamToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.DeleteTeamToolStripMenuItem.Text = "Delete Team..."
        '
        'RoosterToolStripMenuItem
        '
        Me.RoosterToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddPlayerToolStripMenuItem, Me.ModifyPlayerToolStripMenuItem, Me.DeletePlayerToolStripMenuItem})
        Me.RoosterToolStripMenuItem.Name = "RoosterToolStripMenuItem"
        Me.RoosterToolStripMenuItem.Size = New System.Drawing.Size(51, 20)
        Me.RoosterToolStripMenuItem.Text = "&Roster"
        '
        'AddPlayerToolStripMenuItem
        '
        Me.AddPlayerToolStripMenuItem.Name = "AddPlayerToolStripMenuItem"
        Me.AddPlayerToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.AddPlayerToolStripMenuItem.Text = "Add Player..."
        '
        'ModifyPlayerToolStripMenuItem
        '
        Me.ModifyPlayerToolStripMenuItem.Name = "ModifyPlayerToolStripMenuItem"
        Me.ModifyPlayerToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ModifyPlayerToolStripMenuItem.Text = "Modify Player..."
        '
        'DeletePlayerToolStripMenuItem
        '
        Me.DeletePlayerToolStripMenuItem.Name = "DeletePlayerToolStripMenuItem"
        Me.DeletePlayerToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.DeletePlayerToolStripMenuItem.Text = "Delete Player..."
        '
        'TeamsToolStripMenuItem
        '
        Me.TeamsToolStripMenuItem.Name = "TeamsToolStripMenuItem"
        Me.TeamsToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.TeamsToolStripMenuItem.Text = "Teams"
        '
        'RostersToolStripMenuItem
        '
        Me.RostersToolStripMenuItem.Name = "RostersToolStripMenuItem"
        Me.RostersToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.RostersToolStripMenuItem.Text = "Rosters"
        '
        'AddPlayerToolStripMenuItem1
        '
        Me.AddPlayerToolStripMenuItem1.Name = "AddPlayerToolStripMenuItem1"
        Me.AddPlayerToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.AddPlayerToolStripMenuItem1.Text = "Add Player..."
        '
        'EditPlayerToolStripMenuItem
        '
        Me.EditPlayerToolStripMenuItem.Name = "EditPlayerToolStripMenuItem"
        Me.EditPlayerToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.EditPlayerToolStripMenuItem.Text = "Edit Player..."
        '
        'DeletePlayerToolStripMenuItem1
        '
        Me.DeletePlayerToolStripMenuItem1.Name = "DeletePlayerToolStripMenuItem1"
        Me.DeletePlayerToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.DeletePlayerToolStripMenuItem1.Text = "Delete Player..."
        '
        'FileToolStripMenuItem1
        '
        Me.FileToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.GameOfficialsToolStripMenuItem, Me.SitesToolStripMenuItem, Me.StartingLineupsToolStripMenuItem})
        Me.FileToolStripMenuItem1.Name = "FileToolStripMenuItem1"
        Me.FileToolStripMenuItem1.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem1.Text = "&File"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddTeamToolStripMenuItem2, Me.EditTeamToolStripMenuItem1, Me.DeleteTeamToolStripMenuItem2})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(151, 22)
        Me.ToolStripMenuItem1.Text = "Teams"
        '
        'AddTeamToolStripMenuItem2
        '
        Me.AddTeamToolStripMenuItem2.Name = "AddTeamToolStripMenuItem2"
        Me.AddTeamToolStripMenuItem2.Size = New System.Drawing.Size(144, 22)
        Me.AddTeamToolStripMenuItem2.Text = "Add team..."
        '
        'EditTeamToolStripMenuItem1
        '
        Me.EditTeamToolStripMenuItem1.Name = "EditTeamToolStripMenuItem1"
        Me.EditTeamToolStripMenuItem1.Size = New System.Drawing.Size(144, 22)
        Me.EditTeamToolStripMenuItem1.Text = "Edit team..."
        '
        'DeleteTeamToolStripMenuItem2
        '
        Me.DeleteTeamToolStripMenuItem2.Name = "DeleteTeamToolStripMenuItem2"
        Me.DeleteTeamToolStripMenuItem2.Size = New System.Drawing.Size(144, 22)
        Me.DeleteTeamToolStripMenuItem2.Text = "Delete team..."
        '
        'GameOfficialsToolStripMenuItem
        '
        Me.GameOfficialsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TimerToolStripMenuItem, Me.ScorerToolStripMenuItem, Me.ShotClockOfficialToolStripMenuItem})
        Me.GameOfficialsToolStripMenuItem.Name = "GameOfficialsToolStripMenuItem"
        Me.GameOfficialsToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.GameOfficialsToolStripMenuItem.Text = "Game Officials"
        '
        'TimerToolStripMenuItem
        '
        Me.TimerToolStripMenuItem.Name = "TimerToolStripMenuItem"
        Me.TimerToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.TimerToolStripMenuItem.Text = "Timer Official"
        '
        'ScorerToolStripMenuItem
        '
        Me.ScorerToolStripMenuItem.Name = "ScorerToolStripMenuItem"
        Me.ScorerToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.ScorerToolStripMenuItem.Text = "Scorer Official"
        '
        'ShotClockOfficialToolStripMenuItem
        '
        Me.ShotClockOfficialToolStripMenuItem.Name = "ShotClockOfficialToolStripMenuItem"
        Me.ShotClockOfficialToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.ShotClockOfficialToolStripMenuItem.Text = "Shot Clock Official"
        '
        'SitesToolStripMenuItem
        '
        Me.SitesToolStripMenuItem.Name = "SitesToolStripMenuItem"
        Me.SitesToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.SitesToolStripMenuItem.Text = "Game Sites"
        '
        'StartingLineupsToolStripMenuItem
        '
        Me.StartingLineupsToolStripMenuItem.Name = "StartingLineupsToolStripMenuItem"
        Me.StartingLineupsToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.StartingLineupsToolStripMenuItem.Text = "Starting Lineups"
        '
        'RosteToolStripMenuItem
        '
        Me.RosteToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddPlayerToolStripMenuItem4, Me.EditPlayerToolStripMenuItem3, Me.DeletePlayerToolStripMenuItem4})
        Me.RosteToolStripMenuItem.Name = "RosteToolStripMenuItem"
        Me.RosteToolStripMenuItem.Size = New System.Drawing.Size(51, 20)
        Me.RosteToolStripMenuItem.Text = "&Roster"
        '
        'AddPlayerToolStripMenuItem4
        '
        Me.AddPlayerToolStripMenuItem4.Name = "AddPlayerToolStripMenuItem4"
        Me.AddPlayerToolStripMenuItem4.Size = New System.Drawing.Size(150, 22)
        Me.AddPlayerToolStripMenuItem4.Text = "Add player..."
        '
        'EditPlayerToolStripMenuItem3
        '
        Me.EditPlayerToolStripMenuItem3.Name = "EditPlayerToolStripMenuItem3"
        Me.EditPlayerToolStripMenuItem3.Size = New System.Drawing.Size(150, 22)
        Me.EditPlayerToolStripMenuItem3.Text = "Edit player..."
        '
        'DeletePlayerToolStripMenuItem4
        '
        Me.DeletePlayerToolStripMenuItem4.Name = "DeletePlayerToolStripMenuItem4"
        Me.DeletePlayerToolStripMenuItem4.Size = New System.Drawing.Size(150, 22)
        Me.DeletePlayerToolStripMenuItem4.Text = "Delete player..."
        '
        'TeamsToolStripMenuItem2
        '
        Me.TeamsToolStripMenuItem2.Name = "TeamsToolStripMenuItem2"
        Me.TeamsToolStripMenuItem2.Size = New System.Drawing.Size(50, 20)
        Me.TeamsToolStripMenuItem2.Text = "Teams"
        '
        'RosterToolStripMenuItem
        '
        Me.RosterToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddPlayerToolStripMenuItem3, Me.EditPlayerToolStripMenuItem2, Me.DeletePlayerToolStripMenuItem3})
        Me.RosterToolStripMenuItem.Name = "RosterToolStripMenuItem"
        Me.RosterToolStripMenuItem.Size = New System.Drawing.Size(51, 20)
        Me.RosterToolStripMenuItem.Text = "Roster"
        '
        'AddPlayerToolStripMenuItem3
        '
        Me.AddPlayerToolStripMenuItem3.Name = "AddPlayerToolStripMenuItem3"
        Me.AddPlayerToolStripMenuItem3.Size = New System.Drawing.Size(150, 22)
        Me.AddPlayerToolStripMenuItem3.Text = "Add player..."
        '
        'EditPlayerToolStripMenuItem2
        '
        Me.EditPlayerToolStripMenuItem2.Name = "EditPlayerToolStripMenuItem2"
        Me.EditPlayerToolStripMenuItem2.Size = New System.Drawing.Size(150, 22)
        Me.EditPlayerToolStripMenuItem2.Text = "Edit player..."
        '
        'DeletePlayerToolStripMenuItem3
        '
        Me.DeletePlayerToolStripMenuItem3.Name = "DeletePlayerToolStripMenuItem3"
        Me.DeletePlayerToolStripMenuItem3.Size = New System.Drawing.Size(150, 22)
        Me.DeletePlayerToolStripMenuItem3.Text = "Delete player..."
        '
        'TeamsToolStripMenuItem1
        '
        Me.TeamsToolStripMenuItem1.Name = "TeamsToolStripMenuItem1"
        Me.TeamsToolStripMenuItem1.Size = New System.Drawing.Size(50, 20)
        Me.TeamsToolStripMenuItem1.Text = "&Teams"
        '
        'RostersToolStripMenuItem1
        '
        Me.RostersToolStripMenuItem1.Name = "RostersToolStripMenuItem1"
        Me.RostersToolStripMenuItem1.Size = New System.Drawing.Size(56, 20)
        Me.RostersToolStripMenuItem1.Text = "&Rosters"
        '
        'AddPlayerToolStripMenuItem2
        '
        Me.AddPlayerToolStripMenuItem2.Name = "AddPlayerToolStripMenuItem2"
        Me.AddPlayerToolStripMenuItem2.Size = New System.Drawing.Size(152, 22)
        Me.AddPlayerToolStripMenuItem2.Text = "Add player..."
        '
        'EditPlayerToolStripMenuItem1
        '
        Me.EditPlayerToolStripMenuItem1.Name = "EditPlayerToolStripMenuItem1"
        Me.EditPlayerToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.EditPlayerToolStripMenuItem1.Text = "Edit player..."
        '
        'DeletePlayerToolStripMenuItem2
        '
        Me.DeletePlayerToolStripMenuItem2.Name = "DeletePlayerToolStripMenuItem2"
        Me.DeletePlayerToolStripMenuItem2.Size = New System.Drawing.Size(152, 22)
        Me.DeletePlayerToolStripMenuItem2.Text = "Delete player..."
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem2, Me.RosterToolStripMenuItem1, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(323, 24)
        Me.MenuStrip1.TabIndex = 7
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem2
        '
        Me.FileToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TeamsToolStripMenuItem3, Me.GameOfficialsToolStripMenuItem1, Me.GameSiteToolStripMenuItem, Me.ToolStripMenuItem2, Me.StartingLineupToolStripMenuItem})
        Me.FileToolStripMenuItem2.Name = "FileToolStripMenuItem2"
        Me.FileToolStripMenuItem2.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem2.Text = "&File"
        '
        'TeamsToolStripMenuItem3
        '
        Me.TeamsToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddTeamToolStripMenuItem1, Me.EditTeamToolStripMenuItem, Me.DeleteTeamToolStripMenuItem1})
        Me.TeamsToolStripMenuItem3.Image = My.Resources.Resources.teams
        Me.TeamsToolStripMenuItem3.Name = "TeamsToolStripMenuItem3"
        Me.TeamsToolStripMenuItem3.Size = New System.Drawing.Size(147, 22)
        Me.TeamsToolStripMenuItem3.Text = "Teams"
        '
        'AddTeamToolStripMenuItem1
        '
        Me.AddTeamToolStripMenuItem1.Image = My.Resources.Resources._NEW
        Me.AddTeamToolStripMenuItem1.Name = "AddTeamToolStripMenuItem1"
        Me.AddTeamToolStripMenuItem1.Size = New System.Drawing.Size(144, 22)
        Me.AddTeamToolStripMenuItem1.Text = "Add team..."
        '
        'EditTeamToolStripMenuItem
        '
        Me.EditTeamToolStripMenuItem.Image = My.Resources.Resources.PROP
        Me.EditTeamToolStripMenuItem.Name = "EditTeamToolStripMenuItem"
        Me.EditTeamToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me.EditTeamToolStripMenuItem.Text = "Edit team..."
        '
        'DeleteTeamToolStripMenuItem1
        '
        Me.DeleteTeamToolStripMenuItem1.Image = My.Resources.Resources.RECYFULL
        Me.DeleteTeamToolStripMenuItem1.Name = "DeleteTeamToolStripMenuItem1"
        Me.DeleteTeamToolStripMenuItem1.Size = New System.Drawing.Size(144, 22)
        Me.DeleteTeamToolStripMenuItem1.Text = "Delete team..."
        '
        'GameOfficialsToolStripMenuItem1
        '
        Me.GameOfficialsToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TimerOfficialToolStripMenuItem, Me.ScorerOfficialToolStripMenuItem, Me.ShotClockOfficialToolStripMenuItem1, Me.RefereeOfficialToolStripMenuItem, Me.FirstUmpireOfficialToolStripMenuItem, Me.SecondUmpireOfficialToolStripMenuItem})
        Me.GameOfficialsToolStripMenuItem1.Name = "GameOfficialsToolStripMenuItem1"
        Me.GameOfficialsToolStripMenuItem1.Size = New System.Drawing.Size(147, 22)
        Me.GameOfficialsToolStripMenuItem1.Text = "Game Officials"
        '
        'TimerOfficialToolStripMenuItem
        '
        Me.TimerOfficialToolStripMenuItem.Name = "TimerOfficialToolStripMenuItem"
        Me.TimerOfficialToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.TimerOfficialToolStripMenuItem.Text = "Timer Official"
        '
        'ScorerOfficialToolStripMenuItem
        '
        Me.ScorerOfficialToolStripMenuItem.Name = "ScorerOfficialToolStripMenuItem"
        Me.ScorerOfficialToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ScorerOfficialToolStripMenuItem.Text = "Scorer Official"
        '
        'ShotClockOfficialToolStripMenuItem1
        '
        Me.ShotClockOfficialToolStripMenuItem1.Name = "ShotClockOfficialToolStripMenuItem1"
        Me.ShotClockOfficialToolStripMenuItem1.Size = New System.Drawing.Size(181, 22)
        Me.ShotClockOfficialToolStripMenuItem1.Text = "Shot clock Official"
        '
        'RefereeOfficialToolStripMenuItem
        '
        Me.RefereeOfficialToolStripMenuItem.Name = "RefereeOfficialToolStripMenuItem"
        Me.RefereeOfficialToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.RefereeOfficialToolStripMenuItem.Text = "Referee Official"
        '
        'FirstUmpireOfficialToolStripMenuItem
        '
        Me.FirstUmpireOfficialToolStripMenuItem.Name = "FirstUmpireOfficialToolStripMenuItem"
        Me.FirstUmpireOfficialToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.FirstUmpireOfficialToolStripMenuItem.Text = "First Umpire Official"
        '
        'SecondUmpireOfficialToolStripMenuItem
        '
        Me.SecondUmpireOfficialToolStripMenuItem.Name = "SecondUmpireOfficialToolStripMenuItem"
        Me.SecondUmpireOfficialToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.SecondUmpireOfficialToolStripMenuItem.Text = "Second Umpire Official"
        '
        'GameSiteToolStripMenuItem
        '
        Me.GameSiteToolStripMenuItem.Name = "GameSiteToolStripMenuItem"
        Me.GameSiteToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.GameSiteToolStripMenuItem.Text = "Game Site"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(144, 6)
        '
        'StartingLineupToolStripMenuItem
        '
        Me.StartingLineupToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TeamAToolStripMenuItem, Me.TeamBToolStripMenuItem})
        Me.StartingLineupToolStripMenuItem.Name = "StartingLineupToolStripMenuItem"
        Me.StartingLineupToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.StartingLineupToolStripMenuItem.Text = "Starting line-up"
        '
        'TeamAToolStripMenuItem
        '
        Me.TeamAToolStripMenuItem.Name = "TeamAToolStripMenuItem"
        Me.TeamAToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.TeamAToolStripMenuItem.Text = "Team A"
        '
        'TeamBToolStripMenuItem
        '
        Me.TeamBToolStripMenuItem.Name = "TeamBToolStripMenuItem"
        Me.TeamBToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.TeamBToolStripMenuItem.Text = "Team B"
        '
        'RosterToolStripMenuItem1
        '
        Me.RosterToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddPlayerToolStripMenuItem5, Me.EditPlayerToolStripMenuItem4, Me.DeletePlayerToolStripMenuItem5})
        Me.RosterToolStripMenuItem1.Name = "RosterToolStripMenuItem1"
        Me.RosterToolStripMenuItem1.Size = New System.Drawing.Size(51, 20)
        Me.RosterToolStripMenuItem1.Text = "&Roster"
        '
        'AddPlayerToolStripMenuItem5
        '
        Me.AddPlayerToolStripMenuItem5.Image = My.Resources.Resources._NEW
        Me.AddPlayerToolStripMenuItem5.Name = "AddPlayerToolStripMenuItem5"
        Me.AddPlayerToolStripMenuItem5.Size = New System.Drawing.Size(150, 22)
        Me.AddPlayerToolStripMenuItem5.Text = "Add player..."
        '
        'EditPlayerToolStripMenuItem4
        '
        Me.EditPlayerToolStripMenuItem4.Image = My.Resources.Resources.PROP
        Me.EditPlayerToolStripMenuItem4.Name = "EditPlayerToolStripMenuItem4"
        Me.EditPlayerToolStripMenuItem4.Size = New System.Drawing.Size(150, 22)
        Me.EditPlayerToolStripMenuItem4.Text = "Edit player..."
        '
        'DeletePlayerToolStripMenuItem5
        '
        Me.DeletePlayerToolStripMenuItem5.Image = My.Resources.Resources.RECYFULL
        Me.DeletePlayerToolStripMenuItem5.Name = "DeletePlayerToolStripMenuItem5"
        Me.DeletePlayerToolStripMenuItem5.Size = New System.Drawing.Size(150, 22)
        Me.DeletePlayerToolStripMenuItem5.Text = "Delete player..."
        '
        'GrpSecond
        '
        Me.GrpSecond.Controls.Add(Me.Label5)
        Me.GrpSecond.Controls.Add(Me.opt4thQtr)
        Me.GrpSecond.Controls.Add(Me.opt3rdQtr)
        Me.GrpSecond.Controls.Add(Me.Label2)
        Me.GrpSecond.Controls.Add(Me.GroupBox2)
        Me.GrpSecond.Enabled = False
        Me.GrpSecond.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpSecond.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GrpSecond.Location = New System.Drawing.Point(116, 269)
        Me.GrpSecond.Name = "GrpSecond"
        Me.GrpSecond.Size = New System.Drawing.Size(96, 126)
        Me.GrpSecond.TabIndex = 15
        Me.GrpSecond.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(48, 66)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 19)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "QTR"
        '
        'opt4thQtr
        '
        Me.opt4thQtr.AutoSize = True
        Me.opt4thQtr.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt4thQtr.ForeColor = System.Drawing.Color.Black
        Me.opt4thQtr.Location = New System.Drawing.Point(6, 78)
        Me.opt4thQtr.Name = "opt4thQtr"
        Me.opt4thQtr.Size = New System.Drawing.Size(42, 17)
        Me.opt4thQtr.TabIndex = 7
        Me.opt4thQtr.Text = "4th"
        Me.opt4thQtr.UseVisualStyleBackColor = True
        '
        'opt3rdQtr
        '
        Me.opt3rdQtr.AutoSize = True
        Me.opt3rdQtr.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt3rdQtr.ForeColor = System.Drawing.Color.Black
        Me.opt3rdQtr.Location = New System.Drawing.Point(6, 55)
        Me.opt3rdQtr.Name = "opt3rdQtr"
        Me.opt3rdQtr.Size = New System.Drawing.Size(42, 17)
        Me.opt3rdQtr.TabIndex = 6
        Me.opt3rdQtr.Text = "3rd"
        Me.opt3rdQtr.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(-1, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Second Half"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Green
        Me.GroupBox2.Controls.Add(Me.lblsecondHalfB)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.lblsecondHalfA)
        Me.GroupBox2.Location = New System.Drawing.Point(-1, 19)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(96, 30)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        '
        'lblsecondHalfB
        '
        Me.lblsecondHalfB.BackColor = System.Drawing.Color.Transparent
        Me.lblsecondHalfB.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsecondHalfB.ForeColor = System.Drawing.Color.White
        Me.lblsecondHalfB.Location = New System.Drawing.Point(55, 4)
        Me.lblsecondHalfB.Name = "lblsecondHalfB"
        Me.lblsecondHalfB.Size = New System.Drawing.Size(37, 26)
        Me.lblsecondHalfB.TabIndex = 8
        Me.lblsecondHalfB.Text = "0"
        Me.lblsecondHalfB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Times New Roman", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(40, -2)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(19, 26)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "-"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblsecondHalfA
        '
        Me.lblsecondHalfA.BackColor = System.Drawing.Color.Transparent
        Me.lblsecondHalfA.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsecondHalfA.ForeColor = System.Drawing.Color.White
        Me.lblsecondHalfA.Location = New System.Drawing.Point(7, 4)
        Me.lblsecondHalfA.Name = "lblsecondHalfA"
        Me.lblsecondHalfA.Size = New System.Drawing.Size(37, 26)
        Me.lblsecondHalfA.TabIndex = 1
        Me.lblsecondHalfA.Text = "0"
        Me.lblsecondHalfA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpFirst
        '
        Me.grpFirst.Controls.Add(Me.Label4)
        Me.grpFirst.Controls.Add(Me.opt2ndQtr)
        Me.grpFirst.Controls.Add(Me.opt1stQTR)
        Me.grpFirst.Controls.Add(Me.Label1)
        Me.grpFirst.Controls.Add(Me.GroupBox1)
        Me.grpFirst.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFirst.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.grpFirst.Location = New System.Drawing.Point(14, 269)
        Me.grpFirst.Name = "grpFirst"
        Me.grpFirst.Size = New System.Drawing.Size(96, 126)
        Me.grpFirst.TabIndex = 12
        Me.grpFirst.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(47, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 19)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "QTR"
        '
        'opt2ndQtr
        '
        Me.opt2ndQtr.AutoSize = True
        Me.opt2ndQtr.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt2ndQtr.ForeColor = System.Drawing.Color.Black
        Me.opt2ndQtr.Location = New System.Drawing.Point(5, 78)
        Me.opt2ndQtr.Name = "opt2ndQtr"
        Me.opt2ndQtr.Size = New System.Drawing.Size(44, 17)
        Me.opt2ndQtr.TabIndex = 6
        Me.opt2ndQtr.Text = "2nd"
        Me.opt2ndQtr.UseVisualStyleBackColor = True
        '
        'opt1stQTR
        '
        Me.opt1stQTR.AutoSize = True
        Me.opt1stQTR.Checked = True
        Me.opt1stQTR.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt1stQTR.ForeColor = System.Drawing.Color.Black
        Me.opt1stQTR.Location = New System.Drawing.Point(5, 55)
        Me.opt1stQTR.Name = "opt1stQTR"
        Me.opt1stQTR.Size = New System.Drawing.Size(40, 17)
        Me.opt1stQTR.TabIndex = 5
        Me.opt1stQTR.TabStop = True
        Me.opt1stQTR.Text = "1st"
        Me.opt1stQTR.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(-3, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "First Half"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Green
        Me.GroupBox1.Controls.Add(Me.lblFirstHalfB)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.lblFirstHalfA)
        Me.GroupBox1.Location = New System.Drawing.Point(-1, 19)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(96, 30)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        '
        'lblFirstHalfB
        '
        Me.lblFirstHalfB.BackColor = System.Drawing.Color.Transparent
        Me.lblFirstHalfB.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirstHalfB.ForeColor = System.Drawing.Color.White
        Me.lblFirstHalfB.Location = New System.Drawing.Point(55, 4)
        Me.lblFirstHalfB.Name = "lblFirstHalfB"
        Me.lblFirstHalfB.Size = New System.Drawing.Size(37, 26)
        Me.lblFirstHalfB.TabIndex = 8
        Me.lblFirstHalfB.Text = "0"
        Me.lblFirstHalfB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Times New Roman", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(40, -2)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(19, 26)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "-"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFirstHalfA
        '
        Me.lblFirstHalfA.BackColor = System.Drawing.Color.Transparent
        Me.lblFirstHalfA.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirstHalfA.ForeColor = System.Drawing.Color.White
        Me.lblFirstHalfA.Location = New System.Drawing.Point(7, 4)
        Me.lblFirstHalfA.Name = "lblFirstHalfA"
        Me.lblFirstHalfA.Size = New System.Drawing.Size(37, 26)
        Me.lblFirstHalfA.TabIndex = 1
        Me.lblFirstHalfA.Text = "0"
        Me.lblFirstHalfA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpOT
        '
        Me.grpOT.Controls.Add(Me.Label6)
        Me.grpOT.Controls.Add(Me.opt3rdOT)
        Me.grpOT.Controls.Add(Me.opt2ndOT)
        Me.grpOT.Controls.Add(Me.opt1stOT)
        Me.grpOT.Controls.Add(Me.Label3)
        Me.grpOT.Controls.Add(Me.GroupBox3)
        Me.grpOT.Enabled = False
        Me.grpOT.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpOT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.grpOT.Location = New System.Drawing.Point(218, 269)
        Me.grpOT.Name = "grpOT"
        Me.grpOT.Size = New System.Drawing.Size(96, 126)
        Me.grpOT.TabIndex = 16
        Me.grpOT.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(51, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 19)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "OT"
        '
        'opt3rdOT
        '
        Me.opt3rdOT.AutoSize = True
        Me.opt3rdOT.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt3rdOT.ForeColor = System.Drawing.Color.Black
        Me.opt3rdOT.Location = New System.Drawing.Point(6, 101)
        Me.opt3rdOT.Name = "opt3rdOT"
        Me.opt3rdOT.Size = New System.Drawing.Size(42, 17)
        Me.opt3rdOT.TabIndex = 6
        Me.opt3rdOT.Text = "3rd"
        Me.opt3rdOT.UseVisualStyleBackColor = True
        '
        'opt2ndOT
        '
        Me.opt2ndOT.AutoSize = True
        Me.opt2ndOT.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt2ndOT.ForeColor = System.Drawing.Color.Black
        Me.opt2ndOT.Location = New System.Drawing.Point(6, 78)
        Me.opt2ndOT.Name = "opt2ndOT"
        Me.opt2ndOT.Size = New System.Drawing.Size(44, 17)
        Me.opt2ndOT.TabIndex = 5
        Me.opt2ndOT.Text = "2nd"
        Me.opt2ndOT.UseVisualStyleBackColor = True
        '
        'opt1stOT
        '
        Me.opt1stOT.AutoSize = True
        Me.opt1stOT.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opt1stOT.ForeColor = System.Drawing.Color.Black
        Me.opt1stOT.Location = New System.Drawing.Point(6, 55)
        Me.opt1stOT.Name = "opt1stOT"
        Me.opt1stOT.Size = New System.Drawing.Size(40, 17)
        Me.opt1stOT.TabIndex = 4
        Me.opt1stOT.Text = "1st"
        Me.opt1stOT.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(-2, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Overtime"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Green
        Me.GroupBox3.Controls.Add(Me.lblOTB)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.lblOTA)
        Me.GroupBox3.Location = New System.Drawing.Point(-1, 19)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(96, 30)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        '
        'lblOTB
        '
        Me.lblOTB.BackColor = System.Drawing.Color.Transparent
        Me.lblOTB.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOTB.ForeColor = System.Drawing.Color.White
        Me.lblOTB.Location = New System.Drawing.Point(55, 4)
        Me.lblOTB.Name = "lblOTB"
        Me.lblOTB.Size = New System.Drawing.Size(37, 26)
        Me.lblOTB.TabIndex = 8
        Me.lblOTB.Text = "0"
        Me.lblOTB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Times New Roman", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(40, -2)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(19, 26)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "-"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOTA
        '
        Me.lblOTA.BackColor = System.Drawing.Color.Transparent
        Me.lblOTA.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOTA.ForeColor = System.Drawing.Color.White
        Me.lblOTA.Location = New System.Drawing.Point(7, 4)
        Me.lblOTA.Name = "lblOTA"
        Me.lblOTA.Size = New System.Drawing.Size(37, 26)
        Me.lblOTA.TabIndex = 1
        Me.lblOTA.Text = "0"
        Me.lblOTA.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl1.Location = New System.Drawing.Point(0, 24)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(323, 158)
        Me.TabControl1.TabIndex = 21
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.LViewPlayersA)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(315, 132)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Team A"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'LViewPlayersA
        '
        Me.LViewPlayersA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LViewPlayersA.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColNo, Me.ColName, Me.ColPosition})
        Me.LViewPlayersA.Dock = System.Windows.Forms.DockStyle.Top
        Me.LViewPlayersA.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LViewPlayersA.FullRowSelect = True
        Me.LViewPlayersA.GridLines = True
        Me.LViewPlayersA.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LViewPlayersA.Location = New System.Drawing.Point(3, 3)
        Me.LViewPlayersA.Name = "LViewPlayersA"
        Me.LViewPlayersA.Size = New System.Drawing.Size(309, 129)
        Me.LViewPlayersA.TabIndex = 1
        Me.LViewPlayersA.UseCompatibleStateImageBehavior = False
        Me.LViewPlayersA.View = System.Windows.Forms.View.Details
        '
        'ColNo
        '
        Me.ColNo.Text = "No."
        Me.ColNo.Width = 50
        '
        'ColName
        '
        Me.ColName.Text = "Player Name"
        Me.ColName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColName.Width = 120
        '
        'ColPosition
        '
        Me.ColPosition.Text = "Position"
        Me.ColPosition.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColPosition.Width = 120
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.LViewPlayersB)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(315, 132)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Team B"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'LViewPlayersB
        '
        Me.LViewPlayersB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LViewPlayersB.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.LViewPlayersB.Dock = System.Windows.Forms.DockStyle.Top
        Me.LViewPlayersB.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LViewPlayersB.FullRowSelect = True
        Me.LViewPlayersB.GridLines = True
        Me.LViewPlayersB.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LViewPlayersB.Location = New System.Drawing.Point(3, 3)
        Me.LViewPlayersB.Name = "LViewPlayersB"
        Me.LViewPlayersB.Size = New System.Drawing.Size(309, 129)
        Me.LViewPlayersB.TabIndex = 1
        Me.LViewPlayersB.UseCompatibleStateImageBehavior = False
        Me.LViewPlayersB.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "No."
        Me.ColumnHeader1.Width = 50
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Player Name"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader2.Width = 120
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Position"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 120
        '
        'btnEndGame
        '
        Me.btnEndGame.BackColor = System.Drawing.Color.Green
        Me.btnEndGame.Enabled = False
        Me.btnEndGame.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEndGame.ForeColor = System.Drawing.Color.White
        Me.btnEndGame.Location = New System.Drawing.Point(12, 400)
        Me.btnEndGame.Name = "btnEndGame"
        Me.btnEndGame.Size = New System.Drawing.Size(300, 24)
        Me.btnEndGame.TabIndex = 36
        Me.btnEndGame.Text = "End Game"
        Me.btnEndGame.UseVisualStyleBackColor = False
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutScorebookToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'AboutScorebookToolStripMenuItem
        '
        Me.AboutScorebookToolStripMenuItem.Name = "AboutScorebookToolStripMenuItem"
        Me.AboutScorebookToolStripMenuItem.Size = New System.Drawing.Size(219, 22)
        Me.AboutScorebookToolStripMenuItem.Text = "About Basketball Scorebook..."
        '
        'frmActionWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(323, 435)
        Me.Controls.Add(Me.btnEndGame)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmd20SecTimeout)
        Me.Controls.Add(Me.cmdFullTimeout)
        Me.Controls.Add(Me.pictFirst)
        Me.Controls.Add(Me.pictSecond)
        Me.Controls.Add(Me.pictOT)
        Me.Controls.Add(Me.grpOT)
        Me.Controls.Add(Me.GrpSecond)
        Me.Controls.Add(Me.grpFirst)
        Me.Controls.Add(Me.btnJumpBall)
        Me.Controls.Add(Me.btnSub)
        Me.Controls.Add(Me.btnFoul)
        Me.Controls.Add(Me.btnFreeThrow)
        Me.Controls.Add(Me.btn3Points)
        Me.Controls.Add(Me.btn2Points)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "frmActionWindow"
        Me.Text = "Action Window"
        CType(Me.pictFirst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictSecond, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictOT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GrpSecond.ResumeLayout(False)
        Me.GrpSecond.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.grpFirst.ResumeLayout(False)
        Me.grpFirst.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.grpOT.ResumeLayout(False)
        Me.grpOT.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
