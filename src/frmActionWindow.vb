' Designer-generated partial declaration of a Windows Forms window for recording game actions. It
' declares buttons for fouls, substitutions, two-point, three-point and free-throw scoring, jump
' balls, timeouts and ending the game. It also declares radio buttons for the four quarters and
' three overtime periods, two tabbed player lists, and labels grouped by first half, second half
' and overtime. Beyond the controls, it holds string constants, Visio application and window
' references, and the IDs and names of the two teams.
Imports System.Collections.Generic
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports System.Diagnostics
Imports ADODB
Imports System.Drawing.Drawing2D
Imports Visio = Microsoft.Office.Interop.Visio

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<System.Runtime.InteropServices.ComVisible(False)> _
Partial Public Class frmActionWindow
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit dispose, and only when the container
        ' was created, because components stays Nothing if the designer never needed it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both the explicit and the finalizer path, so the base form always gets to
        ' release its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any handler with a Handles clause on these buttons attach automatically, and
    ''' Public exposes the buttons to code outside the form.
    ''' </summary>
    Public WithEvents btnFoul As System.Windows.Forms.Button
    Public WithEvents btnSub As System.Windows.Forms.Button
    Public WithEvents btn3Points As System.Windows.Forms.Button
    Public WithEvents btnFreeThrow As System.Windows.Forms.Button
    Public WithEvents btnJumpBall As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StartingLineupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents grpFirst As System.Windows.Forms.GroupBox
    Public WithEvents GrpSecond As System.Windows.Forms.GroupBox
    Public WithEvents pictFirst As System.Windows.Forms.PictureBox
    Public WithEvents pictSecond As System.Windows.Forms.PictureBox
    Public WithEvents pictOT As System.Windows.Forms.PictureBox
    Public WithEvents grpOT As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' When quarter and overtime radio buttons share one parent container, Windows Forms lets only
    ''' one of them be checked at a time.
    ''' </summary>
    Public WithEvents opt4thQtr As System.Windows.Forms.RadioButton
    Public WithEvents opt3rdQtr As System.Windows.Forms.RadioButton
    Public WithEvents opt2ndQtr As System.Windows.Forms.RadioButton
    Public WithEvents opt1stQTR As System.Windows.Forms.RadioButton
    Public WithEvents opt1stOT As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents opt3rdOT As System.Windows.Forms.RadioButton
    Public WithEvents opt2ndOT As System.Windows.Forms.RadioButton
    Friend WithEvents cmdFullTimeout As System.Windows.Forms.Button
    Friend WithEvents cmd20SecTimeout As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The team A list shows number, name and position columns, and LViewPlayersB below repeats the
    ''' same three-column layout with generic header names.
    ''' </summary>
    Friend WithEvents LViewPlayersA As System.Windows.Forms.ListView
    Friend WithEvents ColNo As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColPosition As System.Windows.Forms.ColumnHeader
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents LViewPlayersB As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btn2Points As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The A and B label pairs inside each group box hold per-team values for a half or for
    ''' overtime, with Label8, Label10 and Label13 sitting between them.
    ''' </summary>
    Friend WithEvents lblFirstHalfB As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblFirstHalfA As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblsecondHalfB As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblsecondHalfA As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblOTB As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblOTA As System.Windows.Forms.Label
    Friend WithEvents btnEndGame As System.Windows.Forms.Button
    Friend WithEvents RefereeOfficialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FirstUmpireOfficialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondUmpireOfficialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TeamAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TeamBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutScorebookToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' These are fixed key and value strings; "shape" and "shapename" are separate constants, so
    ''' swapping ParameterName and ShapeName changes which text is matched.
    ''' </summary>
    Private Const ParameterSolution As String = "solution"
    Private Const ParameterCommand As String = "cmd"
    Private Const ParameterName As String = "shape"

    Private Const ShapeName As String = "shapename"
    Private Const ParameterValueSolution As String = "ScoreBook"


    Private Const ShapeScoreSheet As String = "ScoreSheet"

    ''' <summary>
    ''' Dim at class level makes these two fields Private, so only this class can set the Visio
    ''' application and its anchor window, and they stay Nothing until assigned.
    ''' </summary>
    Dim visioApplication As Visio.Application
    Dim theAnchorWindow As Visio.Window
    ''' <summary>
    ''' The public team fields start as 0 for the IDs and Nothing for the names until other code
    ''' assigns them.
    ''' </summary>
    Public TeamAID As Integer
    Public TeamBID As Integer
    Public TeamA As String
    Public TeamB As String
End Class
