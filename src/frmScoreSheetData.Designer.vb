<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScoreSheetData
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScoreSheetData))
        Me.cboTeamA = New System.Windows.Forms.ComboBox
        Me.TblTeamBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.InformationDataSet = New ScoreBook.InformationDataSet
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboSite = New System.Windows.Forms.ComboBox
        Me.TblSiteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboTimer = New System.Windows.Forms.ComboBox
        Me.TblTimerBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.cboScorer = New System.Windows.Forms.ComboBox
        Me.TblScorerBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboShotClock = New System.Windows.Forms.ComboBox
        Me.TblShotClockBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label7 = New System.Windows.Forms.Label
        Me.dtDate = New System.Windows.Forms.DateTimePicker
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOk = New System.Windows.Forms.Button
        Me.cmdAddTeam = New System.Windows.Forms.Button
        Me.cmdAddTimer = New System.Windows.Forms.Button
        Me.cmdAddScorer = New System.Windows.Forms.Button
        Me.cmdAddShotClocker = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button1 = New System.Windows.Forms.Button
        Me.cmdAddReferee = New System.Windows.Forms.Button
        Me.cmdAddUmpire1 = New System.Windows.Forms.Button
        Me.cmdAddUmpire2 = New System.Windows.Forms.Button
        Me.TblTeamTableAdapter = New ScoreBook.InformationDataSetTableAdapters.tblTeamTableAdapter
        Me.TblSiteTableAdapter = New ScoreBook.InformationDataSetTableAdapters.tblSiteTableAdapter
        Me.TblTimerTableAdapter = New ScoreBook.InformationDataSetTableAdapters.tblTimerTableAdapter
        Me.TblScorerTableAdapter = New ScoreBook.InformationDataSetTableAdapters.tblScorerTableAdapter
        Me.TblShotClockTableAdapter = New ScoreBook.InformationDataSetTableAdapters.tblShotClockTableAdapter
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TblTeamBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.txtTeamBID = New System.Windows.Forms.TextBox
        Me.txtUmpire2ID = New System.Windows.Forms.TextBox
        Me.TblUmpireBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.txtUmpire1ID = New System.Windows.Forms.TextBox
        Me.TblSecondaryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.txtRefereeID = New System.Windows.Forms.TextBox
        Me.txtShotClockID = New System.Windows.Forms.TextBox
        Me.txtScorerID = New System.Windows.Forms.TextBox
        Me.txtTimerID = New System.Windows.Forms.TextBox
        Me.txtSiteID = New System.Windows.Forms.TextBox
        Me.txtTeamAID = New System.Windows.Forms.TextBox
        Me.cboReferee = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboUmpire1 = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.cboUmpire2 = New System.Windows.Forms.ComboBox
        Me.TblTertiaryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label9 = New System.Windows.Forms.Label
        Me.dtTime = New System.Windows.Forms.DateTimePicker
        Me.cboTeamB = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TblUmpireTableAdapter = New ScoreBook.InformationDataSetTableAdapters.tblUmpireTableAdapter
        Me.TblSecondaryTableAdapter = New ScoreBook.InformationDataSetTableAdapters.tblSecondaryTableAdapter
        Me.TblTertiaryTableAdapter = New ScoreBook.InformationDataSetTableAdapters.tblTertiaryTableAdapter
        Me.cboColorA = New System.Windows.Forms.ComboBox
        Me.QryColorsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.cboColorB = New System.Windows.Forms.ComboBox
        Me.QryColorsBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.QryColorsTableAdapter = New ScoreBook.InformationDataSetTableAdapters.qryColorsTableAdapter
        CType(Me.TblTeamBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InformationDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblSiteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblTimerBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblScorerBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblShotClockBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.TblTeamBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblUmpireBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblSecondaryBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblTertiaryBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QryColorsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QryColorsBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboTeamA
        '
        Me.cboTeamA.DataSource = Me.TblTeamBindingSource
        Me.cboTeamA.DisplayMember = "Team_Name"
        Me.cboTeamA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTeamA.FormattingEnabled = True
        Me.cboTeamA.Location = New System.Drawing.Point(90, 242)
        Me.cboTeamA.Name = "cboTeamA"
        Me.cboTeamA.Size = New System.Drawing.Size(260, 21)
        Me.cboTeamA.TabIndex = 16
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
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 245)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Team A:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Site:"
        '
        'cboSite
        '
        Me.cboSite.DataSource = Me.TblSiteBindingSource
        Me.cboSite.DisplayMember = "Site_Name"
        Me.cboSite.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSite.FormattingEnabled = True
        Me.cboSite.Location = New System.Drawing.Point(90, 10)
        Me.cboSite.Name = "cboSite"
        Me.cboSite.Size = New System.Drawing.Size(260, 21)
        Me.cboSite.TabIndex = 0
        '
        'TblSiteBindingSource
        '
        Me.TblSiteBindingSource.DataMember = "tblSite"
        Me.TblSiteBindingSource.DataSource = Me.InformationDataSet
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Timer:"
        '
        'cboTimer
        '
        Me.cboTimer.DataSource = Me.TblTimerBindingSource
        Me.cboTimer.DisplayMember = "Timer_Name"
        Me.cboTimer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTimer.FormattingEnabled = True
        Me.cboTimer.Location = New System.Drawing.Point(90, 37)
        Me.cboTimer.Name = "cboTimer"
        Me.cboTimer.Size = New System.Drawing.Size(260, 21)
        Me.cboTimer.TabIndex = 2
        '
        'TblTimerBindingSource
        '
        Me.TblTimerBindingSource.DataMember = "tblTimer"
        Me.TblTimerBindingSource.DataSource = Me.InformationDataSet
        '
        'cboScorer
        '
        Me.cboScorer.DataSource = Me.TblScorerBindingSource
        Me.cboScorer.DisplayMember = "Scorer_Name"
        Me.cboScorer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScorer.FormattingEnabled = True
        Me.cboScorer.Location = New System.Drawing.Point(90, 64)
        Me.cboScorer.Name = "cboScorer"
        Me.cboScorer.Size = New System.Drawing.Size(260, 21)
        Me.cboScorer.TabIndex = 4
        '
        'TblScorerBindingSource
        '
        Me.TblScorerBindingSource.DataMember = "tblScorer"
        Me.TblScorerBindingSource.DataSource = Me.InformationDataSet
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 67)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Scorer:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 94)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Shot clock:"
        '
        'cboShotClock
        '
        Me.cboShotClock.DataSource = Me.TblShotClockBindingSource
        Me.cboShotClock.DisplayMember = "ShotClock_Name"
        Me.cboShotClock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboShotClock.FormattingEnabled = True
        Me.cboShotClock.Location = New System.Drawing.Point(90, 91)
        Me.cboShotClock.Name = "cboShotClock"
        Me.cboShotClock.Size = New System.Drawing.Size(260, 21)
        Me.cboShotClock.TabIndex = 6
        '
        'TblShotClockBindingSource
        '
        Me.TblShotClockBindingSource.DataMember = "tblShotClock"
        Me.TblShotClockBindingSource.DataSource = Me.InformationDataSet
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 206)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Date:"
        '
        'dtDate
        '
        Me.dtDate.CustomFormat = "MMMM dd, yyyy"
        Me.dtDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDate.Location = New System.Drawing.Point(90, 202)
        Me.dtDate.Name = "dtDate"
        Me.dtDate.ShowUpDown = True
        Me.dtDate.Size = New System.Drawing.Size(134, 20)
        Me.dtDate.TabIndex = 14
        '
        'cmdCancel
        '
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCancel.Image = My.Resources.Resources.Cancel
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.Location = New System.Drawing.Point(206, 361)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(103, 29)
        Me.cmdCancel.TabIndex = 20
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdOk.Image = My.Resources.Resources.CHECK
        Me.cmdOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOk.Location = New System.Drawing.Point(97, 361)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(103, 29)
        Me.cmdOk.TabIndex = 19
        Me.cmdOk.Text = "Ok"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'cmdAddTeam
        '
        Me.cmdAddTeam.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAddTeam.Image = My.Resources.Resources.PLUS
        Me.cmdAddTeam.Location = New System.Drawing.Point(364, 282)
        Me.cmdAddTeam.Name = "cmdAddTeam"
        Me.cmdAddTeam.Size = New System.Drawing.Size(24, 24)
        Me.cmdAddTeam.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.cmdAddTeam, "Click to add a new team")
        Me.cmdAddTeam.UseVisualStyleBackColor = True
        '
        'cmdAddTimer
        '
        Me.cmdAddTimer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAddTimer.Image = My.Resources.Resources.PLUS
        Me.cmdAddTimer.Location = New System.Drawing.Point(364, 35)
        Me.cmdAddTimer.Name = "cmdAddTimer"
        Me.cmdAddTimer.Size = New System.Drawing.Size(24, 24)
        Me.cmdAddTimer.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.cmdAddTimer, "Click to add new timer")
        Me.cmdAddTimer.UseVisualStyleBackColor = True
        '
        'cmdAddScorer
        '
        Me.cmdAddScorer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAddScorer.Image = My.Resources.Resources.PLUS
        Me.cmdAddScorer.Location = New System.Drawing.Point(364, 63)
        Me.cmdAddScorer.Name = "cmdAddScorer"
        Me.cmdAddScorer.Size = New System.Drawing.Size(24, 24)
        Me.cmdAddScorer.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.cmdAddScorer, "Click to add new scorer")
        Me.cmdAddScorer.UseVisualStyleBackColor = True
        '
        'cmdAddShotClocker
        '
        Me.cmdAddShotClocker.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAddShotClocker.Image = My.Resources.Resources.PLUS
        Me.cmdAddShotClocker.Location = New System.Drawing.Point(364, 91)
        Me.cmdAddShotClocker.Name = "cmdAddShotClocker"
        Me.cmdAddShotClocker.Size = New System.Drawing.Size(24, 24)
        Me.cmdAddShotClocker.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.cmdAddShotClocker, "Click to add new shot clocker")
        Me.cmdAddShotClocker.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Image = My.Resources.Resources.PLUS
        Me.Button1.Location = New System.Drawing.Point(364, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(24, 24)
        Me.Button1.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.Button1, "Click to add a new game site")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cmdAddReferee
        '
        Me.cmdAddReferee.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAddReferee.Image = My.Resources.Resources.PLUS
        Me.cmdAddReferee.Location = New System.Drawing.Point(364, 119)
        Me.cmdAddReferee.Name = "cmdAddReferee"
        Me.cmdAddReferee.Size = New System.Drawing.Size(24, 24)
        Me.cmdAddReferee.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.cmdAddReferee, "Click to add new timer")
        Me.cmdAddReferee.UseVisualStyleBackColor = True
        '
        'cmdAddUmpire1
        '
        Me.cmdAddUmpire1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAddUmpire1.Image = My.Resources.Resources.PLUS
        Me.cmdAddUmpire1.Location = New System.Drawing.Point(364, 147)
        Me.cmdAddUmpire1.Name = "cmdAddUmpire1"
        Me.cmdAddUmpire1.Size = New System.Drawing.Size(24, 24)
        Me.cmdAddUmpire1.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.cmdAddUmpire1, "Click to add new timer")
        Me.cmdAddUmpire1.UseVisualStyleBackColor = True
        '
        'cmdAddUmpire2
        '
        Me.cmdAddUmpire2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAddUmpire2.Image = My.Resources.Resources.PLUS
        Me.cmdAddUmpire2.Location = New System.Drawing.Point(364, 175)
        Me.cmdAddUmpire2.Name = "cmdAddUmpire2"
        Me.cmdAddUmpire2.Size = New System.Drawing.Size(24, 24)
        Me.cmdAddUmpire2.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.cmdAddUmpire2, "Click to add new timer")
        Me.cmdAddUmpire2.UseVisualStyleBackColor = True
        '
        'TblTeamTableAdapter
        '
        Me.TblTeamTableAdapter.ClearBeforeFill = True
        '
        'TblSiteTableAdapter
        '
        Me.TblSiteTableAdapter.ClearBeforeFill = True
        '
        'TblTimerTableAdapter
        '
        Me.TblTimerTableAdapter.ClearBeforeFill = True
        '
        'TblScorerTableAdapter
        '
        Me.TblScorerTableAdapter.ClearBeforeFill = True
        '
        'TblShotClockTableAdapter
        '
        Me.TblShotClockTableAdapter.ClearBeforeFill = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBox14)
        Me.GroupBox1.Controls.Add(Me.TextBox13)
        Me.GroupBox1.Controls.Add(Me.TextBox12)
        Me.GroupBox1.Controls.Add(Me.TextBox11)
        Me.GroupBox1.Controls.Add(Me.txtTeamBID)
        Me.GroupBox1.Controls.Add(Me.txtUmpire2ID)
        Me.GroupBox1.Controls.Add(Me.txtUmpire1ID)
        Me.GroupBox1.Controls.Add(Me.txtRefereeID)
        Me.GroupBox1.Controls.Add(Me.txtShotClockID)
        Me.GroupBox1.Controls.Add(Me.txtScorerID)
        Me.GroupBox1.Controls.Add(Me.txtTimerID)
        Me.GroupBox1.Controls.Add(Me.txtSiteID)
        Me.GroupBox1.Controls.Add(Me.txtTeamAID)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(458, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(213, 312)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        '
        'TextBox14
        '
        Me.TextBox14.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblTeamBindingSource1, "ACoach_Name", True))
        Me.TextBox14.Location = New System.Drawing.Point(130, 262)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(67, 20)
        Me.TextBox14.TabIndex = 26
        '
        'TblTeamBindingSource1
        '
        Me.TblTeamBindingSource1.DataMember = "tblTeam"
        Me.TblTeamBindingSource1.DataSource = Me.InformationDataSet
        '
        'TextBox13
        '
        Me.TextBox13.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblTeamBindingSource, "ACoach_Name", True))
        Me.TextBox13.Location = New System.Drawing.Point(131, 230)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(67, 20)
        Me.TextBox13.TabIndex = 25
        '
        'TextBox12
        '
        Me.TextBox12.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblTeamBindingSource1, "Coach_Name", True))
        Me.TextBox12.Location = New System.Drawing.Point(58, 262)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(67, 20)
        Me.TextBox12.TabIndex = 24
        '
        'TextBox11
        '
        Me.TextBox11.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblTeamBindingSource, "Coach_Name", True))
        Me.TextBox11.Location = New System.Drawing.Point(58, 230)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(67, 20)
        Me.TextBox11.TabIndex = 23
        '
        'txtTeamBID
        '
        Me.txtTeamBID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblTeamBindingSource1, "TeamID", True))
        Me.txtTeamBID.Location = New System.Drawing.Point(6, 262)
        Me.txtTeamBID.Name = "txtTeamBID"
        Me.txtTeamBID.Size = New System.Drawing.Size(46, 20)
        Me.txtTeamBID.TabIndex = 22
        '
        'txtUmpire2ID
        '
        Me.txtUmpire2ID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblTertiaryBindingSource, "TertiaryID", True))
        Me.txtUmpire2ID.Location = New System.Drawing.Point(6, 170)
        Me.txtUmpire2ID.Name = "txtUmpire2ID"
        Me.txtUmpire2ID.Size = New System.Drawing.Size(46, 20)
        Me.txtUmpire2ID.TabIndex = 21
        '
        'TblUmpireBindingSource
        '
        Me.TblUmpireBindingSource.DataMember = "tblUmpire"
        Me.TblUmpireBindingSource.DataSource = Me.InformationDataSet
        '
        'txtUmpire1ID
        '
        Me.txtUmpire1ID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblSecondaryBindingSource, "SecondaryID", True))
        Me.txtUmpire1ID.Location = New System.Drawing.Point(6, 144)
        Me.txtUmpire1ID.Name = "txtUmpire1ID"
        Me.txtUmpire1ID.Size = New System.Drawing.Size(46, 20)
        Me.txtUmpire1ID.TabIndex = 20
        '
        'TblSecondaryBindingSource
        '
        Me.TblSecondaryBindingSource.DataMember = "tblSecondary"
        Me.TblSecondaryBindingSource.DataSource = Me.InformationDataSet
        '
        'txtRefereeID
        '
        Me.txtRefereeID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblUmpireBindingSource, "UmpireID", True))
        Me.txtRefereeID.Location = New System.Drawing.Point(6, 115)
        Me.txtRefereeID.Name = "txtRefereeID"
        Me.txtRefereeID.Size = New System.Drawing.Size(46, 20)
        Me.txtRefereeID.TabIndex = 19
        '
        'txtShotClockID
        '
        Me.txtShotClockID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblShotClockBindingSource, "ShotClockID", True))
        Me.txtShotClockID.Location = New System.Drawing.Point(6, 87)
        Me.txtShotClockID.Name = "txtShotClockID"
        Me.txtShotClockID.Size = New System.Drawing.Size(46, 20)
        Me.txtShotClockID.TabIndex = 18
        '
        'txtScorerID
        '
        Me.txtScorerID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblScorerBindingSource, "ScorerID", True))
        Me.txtScorerID.Location = New System.Drawing.Point(6, 59)
        Me.txtScorerID.Name = "txtScorerID"
        Me.txtScorerID.Size = New System.Drawing.Size(46, 20)
        Me.txtScorerID.TabIndex = 17
        '
        'txtTimerID
        '
        Me.txtTimerID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblTimerBindingSource, "TimerID", True))
        Me.txtTimerID.Location = New System.Drawing.Point(6, 31)
        Me.txtTimerID.Name = "txtTimerID"
        Me.txtTimerID.Size = New System.Drawing.Size(46, 20)
        Me.txtTimerID.TabIndex = 16
        '
        'txtSiteID
        '
        Me.txtSiteID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblSiteBindingSource, "SiteID", True))
        Me.txtSiteID.Location = New System.Drawing.Point(6, 5)
        Me.txtSiteID.Name = "txtSiteID"
        Me.txtSiteID.Size = New System.Drawing.Size(46, 20)
        Me.txtSiteID.TabIndex = 15
        '
        'txtTeamAID
        '
        Me.txtTeamAID.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblTeamBindingSource, "TeamID", True))
        Me.txtTeamAID.Location = New System.Drawing.Point(6, 230)
        Me.txtTeamAID.Name = "txtTeamAID"
        Me.txtTeamAID.Size = New System.Drawing.Size(46, 20)
        Me.txtTeamAID.TabIndex = 14
        '
        'cboReferee
        '
        Me.cboReferee.DataSource = Me.TblUmpireBindingSource
        Me.cboReferee.DisplayMember = "Umpire_Name"
        Me.cboReferee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboReferee.FormattingEnabled = True
        Me.cboReferee.Location = New System.Drawing.Point(90, 120)
        Me.cboReferee.Name = "cboReferee"
        Me.cboReferee.Size = New System.Drawing.Size(260, 21)
        Me.cboReferee.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 123)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Referee:"
        '
        'cboUmpire1
        '
        Me.cboUmpire1.DataSource = Me.TblSecondaryBindingSource
        Me.cboUmpire1.DisplayMember = "Secondary_Name"
        Me.cboUmpire1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUmpire1.FormattingEnabled = True
        Me.cboUmpire1.Location = New System.Drawing.Point(90, 147)
        Me.cboUmpire1.Name = "cboUmpire1"
        Me.cboUmpire1.Size = New System.Drawing.Size(260, 21)
        Me.cboUmpire1.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 150)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "1st Umpire:"
        '
        'cboUmpire2
        '
        Me.cboUmpire2.DataSource = Me.TblTertiaryBindingSource
        Me.cboUmpire2.DisplayMember = "Tertiary_Name"
        Me.cboUmpire2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUmpire2.FormattingEnabled = True
        Me.cboUmpire2.Location = New System.Drawing.Point(90, 175)
        Me.cboUmpire2.Name = "cboUmpire2"
        Me.cboUmpire2.Size = New System.Drawing.Size(260, 21)
        Me.cboUmpire2.TabIndex = 12
        '
        'TblTertiaryBindingSource
        '
        Me.TblTertiaryBindingSource.DataMember = "tblTertiary"
        Me.TblTertiaryBindingSource.DataSource = Me.InformationDataSet
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 178)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 13)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "2nd Umpire:"
        '
        'dtTime
        '
        Me.dtTime.CustomFormat = "HH:mm"
        Me.dtTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTime.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.dtTime.Location = New System.Drawing.Point(230, 202)
        Me.dtTime.Name = "dtTime"
        Me.dtTime.ShowUpDown = True
        Me.dtTime.Size = New System.Drawing.Size(120, 20)
        Me.dtTime.TabIndex = 15
        '
        'cboTeamB
        '
        Me.cboTeamB.DataSource = Me.TblTeamBindingSource1
        Me.cboTeamB.DisplayMember = "Team_Name"
        Me.cboTeamB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTeamB.FormattingEnabled = True
        Me.cboTeamB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cboTeamB.Location = New System.Drawing.Point(90, 295)
        Me.cboTeamB.Name = "cboTeamB"
        Me.cboTeamB.Size = New System.Drawing.Size(260, 21)
        Me.cboTeamB.TabIndex = 18
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 298)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 13)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = "Team B:"
        '
        'TblUmpireTableAdapter
        '
        Me.TblUmpireTableAdapter.ClearBeforeFill = True
        '
        'TblSecondaryTableAdapter
        '
        Me.TblSecondaryTableAdapter.ClearBeforeFill = True
        '
        'TblTertiaryTableAdapter
        '
        Me.TblTertiaryTableAdapter.ClearBeforeFill = True
        '
        'cboColorA
        '
        Me.cboColorA.DataSource = Me.QryColorsBindingSource
        Me.cboColorA.DisplayMember = "ColorName"
        Me.cboColorA.FormattingEnabled = True
        Me.cboColorA.Location = New System.Drawing.Point(206, 267)
        Me.cboColorA.Name = "cboColorA"
        Me.cboColorA.Size = New System.Drawing.Size(144, 21)
        Me.cboColorA.TabIndex = 37
        '
        'QryColorsBindingSource
        '
        Me.QryColorsBindingSource.DataMember = "qryColors"
        Me.QryColorsBindingSource.DataSource = Me.InformationDataSet
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(94, 270)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 13)
        Me.Label11.TabIndex = 38
        Me.Label11.Text = "Jersey Color A:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(94, 330)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(77, 13)
        Me.Label12.TabIndex = 40
        Me.Label12.Text = "Jersey Color B:"
        '
        'cboColorB
        '
        Me.cboColorB.DataSource = Me.QryColorsBindingSource1
        Me.cboColorB.DisplayMember = "ColorName"
        Me.cboColorB.FormattingEnabled = True
        Me.cboColorB.Location = New System.Drawing.Point(206, 322)
        Me.cboColorB.Name = "cboColorB"
        Me.cboColorB.Size = New System.Drawing.Size(144, 21)
        Me.cboColorB.TabIndex = 39
        '
        'QryColorsBindingSource1
        '
        Me.QryColorsBindingSource1.DataMember = "qryColors"
        Me.QryColorsBindingSource1.DataSource = Me.InformationDataSet
        '
        'QryColorsTableAdapter
        '
        Me.QryColorsTableAdapter.ClearBeforeFill = True
        '
        'frmScoreSheetData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(407, 407)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cboColorB)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cboColorA)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cboTeamB)
        Me.Controls.Add(Me.dtTime)
        Me.Controls.Add(Me.cmdAddUmpire2)
        Me.Controls.Add(Me.cboUmpire2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cmdAddUmpire1)
        Me.Controls.Add(Me.cboUmpire1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmdAddReferee)
        Me.Controls.Add(Me.cboReferee)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cmdAddShotClocker)
        Me.Controls.Add(Me.cmdAddScorer)
        Me.Controls.Add(Me.cmdAddTimer)
        Me.Controls.Add(Me.cmdAddTeam)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.dtDate)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cboShotClock)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cboScorer)
        Me.Controls.Add(Me.cboTimer)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboSite)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cboTeamA)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScoreSheetData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Score sheet data"
        CType(Me.TblTeamBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InformationDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblSiteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblTimerBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblScorerBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblShotClockBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.TblTeamBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblUmpireBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblSecondaryBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblTertiaryBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QryColorsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QryColorsBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cboTeamA As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboSite As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboTimer As System.Windows.Forms.ComboBox
    Friend WithEvents cboScorer As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboShotClock As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdAddTeam As System.Windows.Forms.Button
    Friend WithEvents cmdAddTimer As System.Windows.Forms.Button
    Friend WithEvents cmdAddScorer As System.Windows.Forms.Button
    Friend WithEvents cmdAddShotClocker As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents InformationDataSet As ScoreBook.InformationDataSet
    Friend WithEvents TblTeamBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblTeamTableAdapter As ScoreBook.InformationDataSetTableAdapters.tblTeamTableAdapter
    Friend WithEvents TblSiteBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblSiteTableAdapter As ScoreBook.InformationDataSetTableAdapters.tblSiteTableAdapter
    Friend WithEvents TblTimerBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblTimerTableAdapter As ScoreBook.InformationDataSetTableAdapters.tblTimerTableAdapter
    Friend WithEvents TblScorerBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblScorerTableAdapter As ScoreBook.InformationDataSetTableAdapters.tblScorerTableAdapter
    Friend WithEvents TblShotClockBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblShotClockTableAdapter As ScoreBook.InformationDataSetTableAdapters.tblShotClockTableAdapter
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtTeamAID As System.Windows.Forms.TextBox
    Friend WithEvents txtShotClockID As System.Windows.Forms.TextBox
    Friend WithEvents txtScorerID As System.Windows.Forms.TextBox
    Friend WithEvents txtTimerID As System.Windows.Forms.TextBox
    Friend WithEvents txtSiteID As System.Windows.Forms.TextBox
    Friend WithEvents cmdAddReferee As System.Windows.Forms.Button
    Friend WithEvents cboReferee As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdAddUmpire1 As System.Windows.Forms.Button
    Friend WithEvents cboUmpire1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmdAddUmpire2 As System.Windows.Forms.Button
    Friend WithEvents cboUmpire2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboTeamB As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TblUmpireBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblUmpireTableAdapter As ScoreBook.InformationDataSetTableAdapters.tblUmpireTableAdapter
    Friend WithEvents txtTeamBID As System.Windows.Forms.TextBox
    Friend WithEvents txtUmpire2ID As System.Windows.Forms.TextBox
    Friend WithEvents txtUmpire1ID As System.Windows.Forms.TextBox
    Friend WithEvents txtRefereeID As System.Windows.Forms.TextBox
    Friend WithEvents TblSecondaryBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblSecondaryTableAdapter As ScoreBook.InformationDataSetTableAdapters.tblSecondaryTableAdapter
    Friend WithEvents TblTertiaryBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblTertiaryTableAdapter As ScoreBook.InformationDataSetTableAdapters.tblTertiaryTableAdapter
    Friend WithEvents TblTeamBindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents cboColorA As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboColorB As System.Windows.Forms.ComboBox
    Friend WithEvents QryColorsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents QryColorsTableAdapter As ScoreBook.InformationDataSetTableAdapters.qryColorsTableAdapter
    Friend WithEvents QryColorsBindingSource1 As System.Windows.Forms.BindingSource
End Class
