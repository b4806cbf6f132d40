Partial Class frmActionWindowJ
    Inherits System.Windows.Forms.Form

    Friend WithEvents FileToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TeamsToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddTeamToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditTeamToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteTeamToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GameOfficialsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GameSiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeletePlayerToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents opt3rdOT As System.Windows.Forms.RadioButton
    Friend WithEvents opt2ndOT As System.Windows.Forms.RadioButton
    Friend WithEvents AddPlayerToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents opt1stOT As System.Windows.Forms.RadioButton
    Friend WithEvents AddPlayerToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditPlayerToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditPlayerToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeletePlayerToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents opt4thQtr As System.Windows.Forms.RadioButton
    Friend WithEvents opt3rdQtr As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents opt2ndQtr As System.Windows.Forms.RadioButton
    Friend WithEvents opt1stQTR As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DeletePlayerToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents EditPlayerToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RosterToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddPlayerToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddTeamToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModifyTeamToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteTeamToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents DeleteTeamToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GameOfficialsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScorerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShotClockOfficialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditTeamToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddTeamToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem


End Class
