<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<System.Runtime.InteropServices.ComVisible(False)> _
Partial Class frmScoreSheetDataJ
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScoreSheetDataJ))
        Me.cmdAddConference = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboConference = New System.Windows.Forms.ComboBox
        Me.TblConferenceBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.InformationDataSet = New ScoreBook.InformationDataSet
        Me.cmdPlace = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboPlace = New System.Windows.Forms.ComboBox
        Me.TblSiteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.cmdUmpire = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboUmpire = New System.Windows.Forms.ComboBox
        Me.TblUmpireBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.cmdSecondary = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboSecondary = New System.Windows.Forms.ComboBox
        Me.TblSecondaryBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.cmdScoreKeeper = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboScoreKeeper = New System.Windows.Forms.ComboBox
        Me.TblScorerBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.cmdScorer = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboScorer = New System.Windows.Forms.ComboBox
        Me.TblAScorerBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.cmdTimeKeeper = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.cboTimeKeeper = New System.Windows.Forms.ComboBox
        Me.TblTimerBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.cmd24SecOptr = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.cbo24SecOptr = New System.Windows.Forms.ComboBox
        Me.TblShotClockBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label9 = New System.Windows.Forms.Label
        Me.dtDate = New System.Windows.Forms.DateTimePicker
        Me.dtTime = New System.Windows.Forms.DateTimePicker
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmdTeamA = New System.Windows.Forms.Button
        Me.cboTeamA = New System.Windows.Forms.ComboBox
        Me.TblTeamBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.cboTeamB = New System.Windows.Forms.ComboBox
        Me.TblTeamBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label12 = New System.Windows.Forms.Label
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOk = New System.Windows.Forms.Button
        Me.TblConferenceTableAdapter = New ScoreBook.InformationDataSetTableAdapters.tblConferenceTableAdapter
        Me.TblSiteTableAdapter = New ScoreBook.InformationDataSetTableAdapters.tblSiteTableAdapter
        Me.TblUmpireTableAdapter = New ScoreBook.InformationDataSetTableAdapters.tblUmpireTableAdapter
        Me.TblSecondaryTableAdapter = New ScoreBook.InformationDataSetTableAdapters.tblSecondaryTableAdapter
        Me.TblScorerTableAdapter = New ScoreBook.InformationDataSetTableAdapters.tblScorerTableAdapter
        Me.TblAScorerTableAdapter = New ScoreBook.InformationDataSetTableAdapters.tblAScorerTableAdapter
        Me.TblTimerTableAdapter = New ScoreBook.InformationDataSetTableAdapters.tblTimerTableAdapter
        Me.TblShotClockTableAdapter = New ScoreBook.InformationDataSetTableAdapters.tblShotClockTableAdapter
        Me.TblTeamTableAdapter = New ScoreBook.InformationDataSetTableAdapters.tblTeamTableAdapter
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.bnHELP = New System.Windows.Forms.Button
        Me.rb1 = New System.Windows.Forms.RadioButton
        Me.rb2 = New System.Windows.Forms.RadioButton
        Me.rb3 = New System.Windows.Forms.RadioButton
        Me.UpDown1 = New System.Windows.Forms.NumericUpDown
        CType(Me.TblConferenceBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InformationDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblSiteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblUmpireBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblSecondaryBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblScorerBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblAScorerBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblTimerBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblShotClockBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblTeamBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TblTeamBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.UpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdAddConference
        '
        Me.cmdAddConference.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdAddConference.Image = My.Resources.Resources.PLUS
        resources.ApplyResources(Me.cmdAddConference, "cmdAddConference")
        Me.cmdAddConference.Name = "cmdAddConference"
        Me.cmdAddConference.UseVisualStyleBackColor = True
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'cboConference
        '
        Me.cboConference.DataSource = Me.TblConferenceBindingSource
        Me.cboConference.DisplayMember = "Conference_Name"
        Me.cboConference.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboConference.FormattingEnabled = True
        resources.ApplyResources(Me.cboConference, "cboConference")
        Me.cboConference.Name = "cboConference"
        '
        'TblConferenceBindingSource
        '
        Me.TblConferenceBindingSource.DataMember = "tblConference"
        Me.TblConferenceBindingSource.DataSource = Me.InformationDataSet
        '
        'InformationDataSet
        '
        Me.InformationDataSet.DataSetName = "InformationDataSet"
        Me.InformationDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'cmdPlace
        '
        Me.cmdPlace.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdPlace.Image = My.Resources.Resources.PLUS
        resources.ApplyResources(Me.cmdPlace, "cmdPlace")
        Me.cmdPlace.Name = "cmdPlace"
        Me.cmdPlace.UseVisualStyleBackColor = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'cboPlace
        '
        Me.cboPlace.DataSource = Me.TblSiteBindingSource
        Me.cboPlace.DisplayMember = "Site_Name"
        Me.cboPlace.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPlace.FormattingEnabled = True
        resources.ApplyResources(Me.cboPlace, "cboPlace")
        Me.cboPlace.Name = "cboPlace"
        '
        'TblSiteBindingSource
        '
        Me.TblSiteBindingSource.DataMember = "tblSite"
        Me.TblSiteBindingSource.DataSource = Me.InformationDataSet
        '
        'cmdUmpire
        '
        Me.cmdUmpire.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdUmpire.Image = My.Resources.Resources.PLUS
        resources.ApplyResources(Me.cmdUmpire, "cmdUmpire")
        Me.cmdUmpire.Name = "cmdUmpire"
        Me.cmdUmpire.UseVisualStyleBackColor = True
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'cboUmpire
        '
        Me.cboUmpire.DataSource = Me.TblUmpireBindingSource
        Me.cboUmpire.DisplayMember = "Umpire_Name"
        Me.cboUmpire.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUmpire.FormattingEnabled = True
        resources.ApplyResources(Me.cboUmpire, "cboUmpire")
        Me.cboUmpire.Name = "cboUmpire"
        '
        'TblUmpireBindingSource
        '
        Me.TblUmpireBindingSource.DataMember = "tblUmpire"
        Me.TblUmpireBindingSource.DataSource = Me.InformationDataSet
        '
        'cmdSecondary
        '
        Me.cmdSecondary.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdSecondary.Image = My.Resources.Resources.PLUS
        resources.ApplyResources(Me.cmdSecondary, "cmdSecondary")
        Me.cmdSecondary.Name = "cmdSecondary"
        Me.cmdSecondary.UseVisualStyleBackColor = True
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'cboSecondary
        '
        Me.cboSecondary.DataSource = Me.TblSecondaryBindingSource
        Me.cboSecondary.DisplayMember = "Secondary_Name"
        Me.cboSecondary.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSecondary.FormattingEnabled = True
        resources.ApplyResources(Me.cboSecondary, "cboSecondary")
        Me.cboSecondary.Name = "cboSecondary"
        '
        'TblSecondaryBindingSource
        '
        Me.TblSecondaryBindingSource.DataMember = "tblSecondary"
        Me.TblSecondaryBindingSource.DataSource = Me.InformationDataSet
        '
        'cmdScoreKeeper
        '
        Me.cmdScoreKeeper.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdScoreKeeper.Image = My.Resources.Resources.PLUS
        resources.ApplyResources(Me.cmdScoreKeeper, "cmdScoreKeeper")
        Me.cmdScoreKeeper.Name = "cmdScoreKeeper"
        Me.cmdScoreKeeper.UseVisualStyleBackColor = True
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'cboScoreKeeper
        '
        Me.cboScoreKeeper.DataSource = Me.TblScorerBindingSource
        Me.cboScoreKeeper.DisplayMember = "Scorer_Name"
        Me.cboScoreKeeper.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScoreKeeper.FormattingEnabled = True
        resources.ApplyResources(Me.cboScoreKeeper, "cboScoreKeeper")
        Me.cboScoreKeeper.Name = "cboScoreKeeper"
        '
        'TblScorerBindingSource
        '
        Me.TblScorerBindingSource.DataMember = "tblScorer"
        Me.TblScorerBindingSource.DataSource = Me.InformationDataSet
        '
        'cmdScorer
        '
        Me.cmdScorer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdScorer.Image = My.Resources.Resources.PLUS
        resources.ApplyResources(Me.cmdScorer, "cmdScorer")
        Me.cmdScorer.Name = "cmdScorer"
        Me.cmdScorer.UseVisualStyleBackColor = True
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'cboScorer
        '
        Me.cboScorer.DataSource = Me.TblAScorerBindingSource
        Me.cboScorer.DisplayMember = "AScorer_Name"
        Me.cboScorer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScorer.FormattingEnabled = True
        resources.ApplyResources(Me.cboScorer, "cboScorer")
        Me.cboScorer.Name = "cboScorer"
        '
        'TblAScorerBindingSource
        '
        Me.TblAScorerBindingSource.DataMember = "tblAScorer"
        Me.TblAScorerBindingSource.DataSource = Me.InformationDataSet
        '
        'cmdTimeKeeper
        '
        Me.cmdTimeKeeper.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTimeKeeper.Image = My.Resources.Resources.PLUS
        resources.ApplyResources(Me.cmdTimeKeeper, "cmdTimeKeeper")
        Me.cmdTimeKeeper.Name = "cmdTimeKeeper"
        Me.cmdTimeKeeper.UseVisualStyleBackColor = True
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'cboTimeKeeper
        '
        Me.cboTimeKeeper.DataSource = Me.TblTimerBindingSource
        Me.cboTimeKeeper.DisplayMember = "Timer_Name"
        Me.cboTimeKeeper.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTimeKeeper.FormattingEnabled = True
        resources.ApplyResources(Me.cboTimeKeeper, "cboTimeKeeper")
        Me.cboTimeKeeper.Name = "cboTimeKeeper"
        '
        'TblTimerBindingSource
        '
        Me.TblTimerBindingSource.DataMember = "tblTimer"
        Me.TblTimerBindingSource.DataSource = Me.InformationDataSet
        '
        'cmd24SecOptr
        '
        Me.cmd24SecOptr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd24SecOptr.Image = My.Resources.Resources.PLUS
        resources.ApplyResources(Me.cmd24SecOptr, "cmd24SecOptr")
        Me.cmd24SecOptr.Name = "cmd24SecOptr"
        Me.cmd24SecOptr.UseVisualStyleBackColor = True
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'cbo24SecOptr
        '
        Me.cbo24SecOptr.DataSource = Me.TblShotClockBindingSource
        Me.cbo24SecOptr.DisplayMember = "ShotClock_Name"
        Me.cbo24SecOptr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbo24SecOptr.FormattingEnabled = True
        resources.ApplyResources(Me.cbo24SecOptr, "cbo24SecOptr")
        Me.cbo24SecOptr.Name = "cbo24SecOptr"
        '
        'TblShotClockBindingSource
        '
        Me.TblShotClockBindingSource.DataMember = "tblShotClock"
        Me.TblShotClockBindingSource.DataSource = Me.InformationDataSet
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'dtDate
        '
        resources.ApplyResources(Me.dtDate, "dtDate")
        Me.dtDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtDate.Name = "dtDate"
        Me.dtDate.ShowUpDown = True
        '
        'dtTime
        '
        resources.ApplyResources(Me.dtTime, "dtTime")
        Me.dtTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTime.Name = "dtTime"
        Me.dtTime.ShowUpDown = True
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'cmdTeamA
        '
        Me.cmdTeamA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdTeamA.Image = My.Resources.Resources.PLUS
        resources.ApplyResources(Me.cmdTeamA, "cmdTeamA")
        Me.cmdTeamA.Name = "cmdTeamA"
        Me.cmdTeamA.UseVisualStyleBackColor = True
        '
        'cboTeamA
        '
        Me.cboTeamA.DataSource = Me.TblTeamBindingSource
        Me.cboTeamA.DisplayMember = "Team_Name"
        Me.cboTeamA.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTeamA.FormattingEnabled = True
        resources.ApplyResources(Me.cboTeamA, "cboTeamA")
        Me.cboTeamA.Name = "cboTeamA"
        '
        'TblTeamBindingSource
        '
        Me.TblTeamBindingSource.DataMember = "tblTeam"
        Me.TblTeamBindingSource.DataSource = Me.InformationDataSet
        '
        'cboTeamB
        '
        Me.cboTeamB.DataSource = Me.TblTeamBindingSource1
        Me.cboTeamB.DisplayMember = "Team_Name"
        Me.cboTeamB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTeamB.FormattingEnabled = True
        resources.ApplyResources(Me.cboTeamB, "cboTeamB")
        Me.cboTeamB.Name = "cboTeamB"
        '
        'TblTeamBindingSource1
        '
        Me.TblTeamBindingSource1.DataMember = "tblTeam"
        Me.TblTeamBindingSource1.DataSource = Me.InformationDataSet
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'cmdCancel
        '
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdCancel.Image = My.Resources.Resources.Cancel
        resources.ApplyResources(Me.cmdCancel, "cmdCancel")
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOk
        '
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdOk.Image = My.Resources.Resources.CHECK
        resources.ApplyResources(Me.cmdOk, "cmdOk")
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.UseVisualStyleBackColor = True
        '
        'TblConferenceTableAdapter
        '
        Me.TblConferenceTableAdapter.ClearBeforeFill = True
        '
        'TblSiteTableAdapter
        '
        Me.TblSiteTableAdapter.ClearBeforeFill = True
        '
        'TblUmpireTableAdapter
        '
        Me.TblUmpireTableAdapter.ClearBeforeFill = True
        '
        'TblSecondaryTableAdapter
        '
        Me.TblSecondaryTableAdapter.ClearBeforeFill = True
        '
        'TblScorerTableAdapter
        '
        Me.TblScorerTableAdapter.ClearBeforeFill = True
        '
        'TblAScorerTableAdapter
        '
        Me.TblAScorerTableAdapter.ClearBeforeFill = True
        '
        'TblTimerTableAdapter
        '
        Me.TblTimerTableAdapter.ClearBeforeFill = True
        '
        'TblShotClockTableAdapter
        '
        Me.TblShotClockTableAdapter.ClearBeforeFill = True
        '
        'TblTeamTableAdapter
        '
        Me.TblTeamTableAdapter.ClearBeforeFill = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBox14)
        Me.GroupBox1.Controls.Add(Me.TextBox13)
        Me.GroupBox1.Controls.Add(Me.TextBox12)
        Me.GroupBox1.Controls.Add(Me.TextBox11)
        Me.GroupBox1.Controls.Add(Me.TextBox10)
        Me.GroupBox1.Controls.Add(Me.TextBox9)
        Me.GroupBox1.Controls.Add(Me.TextBox8)
        Me.GroupBox1.Controls.Add(Me.TextBox7)
        Me.GroupBox1.Controls.Add(Me.TextBox6)
        Me.GroupBox1.Controls.Add(Me.TextBox5)
        Me.GroupBox1.Controls.Add(Me.TextBox4)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'TextBox14
        '
        Me.TextBox14.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblTeamBindingSource1, "ACoach_Name", True))
        resources.ApplyResources(Me.TextBox14, "TextBox14")
        Me.TextBox14.Name = "TextBox14"
        '
        'TextBox13
        '
        Me.TextBox13.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblTeamBindingSource, "ACoach_Name", True))
        resources.ApplyResources(Me.TextBox13, "TextBox13")
        Me.TextBox13.Name = "TextBox13"
        '
        'TextBox12
        '
        Me.TextBox12.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblTeamBindingSource1, "Coach_Name", True))
        resources.ApplyResources(Me.TextBox12, "TextBox12")
        Me.TextBox12.Name = "TextBox12"
        '
        'TextBox11
        '
        Me.TextBox11.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblTeamBindingSource, "Coach_Name", True))
        resources.ApplyResources(Me.TextBox11, "TextBox11")
        Me.TextBox11.Name = "TextBox11"
        '
        'TextBox10
        '
        Me.TextBox10.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblTeamBindingSource1, "TeamID", True))
        resources.ApplyResources(Me.TextBox10, "TextBox10")
        Me.TextBox10.Name = "TextBox10"
        '
        'TextBox9
        '
        Me.TextBox9.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblTeamBindingSource, "TeamID", True))
        resources.ApplyResources(Me.TextBox9, "TextBox9")
        Me.TextBox9.Name = "TextBox9"
        '
        'TextBox8
        '
        Me.TextBox8.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblShotClockBindingSource, "ShotClockID", True))
        resources.ApplyResources(Me.TextBox8, "TextBox8")
        Me.TextBox8.Name = "TextBox8"
        '
        'TextBox7
        '
        Me.TextBox7.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblTimerBindingSource, "TimerID", True))
        resources.ApplyResources(Me.TextBox7, "TextBox7")
        Me.TextBox7.Name = "TextBox7"
        '
        'TextBox6
        '
        Me.TextBox6.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblAScorerBindingSource, "AScorerID", True))
        resources.ApplyResources(Me.TextBox6, "TextBox6")
        Me.TextBox6.Name = "TextBox6"
        '
        'TextBox5
        '
        Me.TextBox5.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblScorerBindingSource, "ScorerID", True))
        resources.ApplyResources(Me.TextBox5, "TextBox5")
        Me.TextBox5.Name = "TextBox5"
        '
        'TextBox4
        '
        Me.TextBox4.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblSecondaryBindingSource, "SecondaryID", True))
        resources.ApplyResources(Me.TextBox4, "TextBox4")
        Me.TextBox4.Name = "TextBox4"
        '
        'TextBox3
        '
        Me.TextBox3.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblUmpireBindingSource, "UmpireID", True))
        resources.ApplyResources(Me.TextBox3, "TextBox3")
        Me.TextBox3.Name = "TextBox3"
        '
        'TextBox2
        '
        Me.TextBox2.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblSiteBindingSource, "SiteID", True))
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.Name = "TextBox2"
        '
        'TextBox1
        '
        Me.TextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.TblConferenceBindingSource, "ConferenceID", True))
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Name = "TextBox1"
        '
        'bnHELP
        '
        Me.bnHELP.Image = My.Resources.Resources.Help2
        resources.ApplyResources(Me.bnHELP, "bnHELP")
        Me.bnHELP.Name = "bnHELP"
        Me.bnHELP.UseVisualStyleBackColor = True
        '
        'rb1
        '
        resources.ApplyResources(Me.rb1, "rb1")
        Me.rb1.Name = "rb1"
        Me.rb1.TabStop = True
        Me.rb1.UseVisualStyleBackColor = True
        '
        'rb2
        '
        resources.ApplyResources(Me.rb2, "rb2")
        Me.rb2.Name = "rb2"
        Me.rb2.TabStop = True
        Me.rb2.UseVisualStyleBackColor = True
        '
        'rb3
        '
        resources.ApplyResources(Me.rb3, "rb3")
        Me.rb3.Checked = True
        Me.rb3.Name = "rb3"
        Me.rb3.TabStop = True
        Me.rb3.UseVisualStyleBackColor = True
        '
        'UpDown1
        '
        resources.ApplyResources(Me.UpDown1, "UpDown1")
        Me.UpDown1.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.UpDown1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.UpDown1.Name = "UpDown1"
        Me.UpDown1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'frmScoreSheetDataJ
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.UpDown1)
        Me.Controls.Add(Me.rb3)
        Me.Controls.Add(Me.rb2)
        Me.Controls.Add(Me.rb1)
        Me.Controls.Add(Me.bnHELP)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.cboTeamB)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cmdTeamA)
        Me.Controls.Add(Me.cboTeamA)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.dtTime)
        Me.Controls.Add(Me.dtDate)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cmd24SecOptr)
        Me.Controls.Add(Me.cbo24SecOptr)
        Me.Controls.Add(Me.cmdTimeKeeper)
        Me.Controls.Add(Me.cboTimeKeeper)
        Me.Controls.Add(Me.cmdScorer)
        Me.Controls.Add(Me.cboScorer)
        Me.Controls.Add(Me.cmdScoreKeeper)
        Me.Controls.Add(Me.cboScoreKeeper)
        Me.Controls.Add(Me.cmdSecondary)
        Me.Controls.Add(Me.cboSecondary)
        Me.Controls.Add(Me.cmdUmpire)
        Me.Controls.Add(Me.cboUmpire)
        Me.Controls.Add(Me.cmdPlace)
        Me.Controls.Add(Me.cboPlace)
        Me.Controls.Add(Me.cmdAddConference)
        Me.Controls.Add(Me.cboConference)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScoreSheetDataJ"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        CType(Me.TblConferenceBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InformationDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblSiteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblUmpireBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblSecondaryBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblScorerBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblAScorerBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblTimerBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblShotClockBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblTeamBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TblTeamBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.UpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdAddConference As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboConference As System.Windows.Forms.ComboBox
    Friend WithEvents cmdPlace As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboPlace As System.Windows.Forms.ComboBox
    Friend WithEvents cmdUmpire As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboUmpire As System.Windows.Forms.ComboBox
    Friend WithEvents cmdSecondary As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboSecondary As System.Windows.Forms.ComboBox
    Friend WithEvents cmdScoreKeeper As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboScoreKeeper As System.Windows.Forms.ComboBox
    Friend WithEvents cmdScorer As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboScorer As System.Windows.Forms.ComboBox
    Friend WithEvents cmdTimeKeeper As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboTimeKeeper As System.Windows.Forms.ComboBox
    Friend WithEvents cmd24SecOptr As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cbo24SecOptr As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmdTeamA As System.Windows.Forms.Button
    Friend WithEvents cboTeamA As System.Windows.Forms.ComboBox
    Friend WithEvents cboTeamB As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOk As System.Windows.Forms.Button
    Friend WithEvents InformationDataSet As ScoreBook.InformationDataSet
    Friend WithEvents TblConferenceBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblConferenceTableAdapter As ScoreBook.InformationDataSetTableAdapters.tblConferenceTableAdapter
    Friend WithEvents TblSiteBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblSiteTableAdapter As ScoreBook.InformationDataSetTableAdapters.tblSiteTableAdapter
    Friend WithEvents TblUmpireBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblUmpireTableAdapter As ScoreBook.InformationDataSetTableAdapters.tblUmpireTableAdapter
    Friend WithEvents TblSecondaryBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblSecondaryTableAdapter As ScoreBook.InformationDataSetTableAdapters.tblSecondaryTableAdapter
    Friend WithEvents TblScorerBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblScorerTableAdapter As ScoreBook.InformationDataSetTableAdapters.tblScorerTableAdapter
    Friend WithEvents TblAScorerBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblAScorerTableAdapter As ScoreBook.InformationDataSetTableAdapters.tblAScorerTableAdapter
    Friend WithEvents TblTimerBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblTimerTableAdapter As ScoreBook.InformationDataSetTableAdapters.tblTimerTableAdapter
    Friend WithEvents TblShotClockBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblShotClockTableAdapter As ScoreBook.InformationDataSetTableAdapters.tblShotClockTableAdapter
    Friend WithEvents TblTeamBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblTeamTableAdapter As ScoreBook.InformationDataSetTableAdapters.tblTeamTableAdapter
    Friend WithEvents TblTeamBindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents bnHELP As System.Windows.Forms.Button
    Friend WithEvents rb1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents rb3 As System.Windows.Forms.RadioButton
    Friend WithEvents UpDown1 As System.Windows.Forms.NumericUpDown
End Class
