' Holds the state of a Windows Forms window inside a Visio add-in for recording basketball game
' actions. It keeps team identifiers and names, string constants for parameter keys and values,
' and the controls: timeout and scoring buttons, two player list views on a tab control, menu
' items, and labels for first-half, second-half and overtime scores. Each control sits in a
' WithEvents field so that handlers declared with Handles clauses attach to it automatically.
' Dispose releases the components container only on explicit disposal, then always hands off to
' the base Form.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports JetOleDb
Imports VB = Microsoft.VisualBasic
Imports System.Timers
Imports System.Media
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<System.Runtime.InteropServices.ComVisible(False)> _
Partial Public Class frmActionWindowJ
    Inherits System.Windows.Forms.Form

#Region " Visio 2007 Add-in Modifications "

#Region " Private state "

    ' the application (only really needed if handling events like DocumentCreated)
    Private visioApplication As Visio.Application
    ' the window into which we are planning to insert a component
    Private theAnchorWindow As Visio.Window
    ' the selected tab, reset when the window loads
    Private ActionTabSelection As Integer

#End Region

#Region "Added Code"
    ''' <summary>
    ''' These keys and the values after them are compile-time constants, so every comparison uses
    ''' one spelling; changing a literal changes what any caller matches.
    ''' </summary>
    Private Const ParameterSolution As String = "solution"
    Private Const ParameterCommand As String = "cmd"
    Private Const ParameterName As String = "shape"
    Private Const ShapeName As String = "shapename"

    ''' <summary>
    ''' Fixed values ("ScoreBook", "ScoreSheet") kept next to the keys above rather than typed
    ''' inline.
    ''' </summary>
    Private Const ParameterValueSolution As String = "ScoreBook"
    Private Const ShapeScoreSheet As String = "ScoreSheet"
#End Region

    '
    ' ALWAYS OVERRIDE Dispose
    '
    ' No changes needed below
    '
    ' Visio does not dispose of the UserControl properly 
    ' when closing documents
    '
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only when Dispose is called explicitly; on the finalizer path it is
        ' False, and managed objects such as components must not be touched then.
        If disposing Then
            ' components remains Nothing unless something assigns a container, so this check
            ' prevents a NullReferenceException during disposal.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If

        ' Runs whatever the flag is, so the base Form still releases its handle and child controls
        ' even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

#End Region
    ''' <summary>
    ''' Team A and B identifiers and display names are public fields, so any code holding the form
    ''' can read or overwrite them at any time; they default to 0 and Nothing until assigned.
    ''' </summary>
    Public TeamAID As Integer
    Public TeamBID As Integer
    Public TeamA As String
    Public TeamB As String
    ''' <summary>
    ''' Four private counters that start at 0 and change only through code in this class.
    ''' </summary>
    Private Change1 As Integer
    Private Change2 As Integer
    Private Change3 As Integer
    Private Change4 As Integer

    ''' <summary>
    ''' The container released by Dispose; reassigning it without disposing the old one would leave
    ''' its components undisposed.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Because the field is WithEvents, assigning a new object moves every Handles-bound handler
    ''' from the old instance to the new one.
    ''' </summary>
    Private WithEvents ToolTip As System.Windows.Forms.ToolTip
    Public WithEvents cmd20SecTimeout As System.Windows.Forms.Button
    Public WithEvents cmdFullTimeout As System.Windows.Forms.Button
    Public WithEvents pictFirst As System.Windows.Forms.PictureBox
    Public WithEvents pictSecond As System.Windows.Forms.PictureBox
    Public WithEvents pictOT As System.Windows.Forms.PictureBox
    Public WithEvents btnTechnical As System.Windows.Forms.Button
    Public WithEvents btnSub As System.Windows.Forms.Button
    Public WithEvents btnFoul As System.Windows.Forms.Button
    Public WithEvents btnFreeThrow As System.Windows.Forms.Button
    Public WithEvents btn3Points As System.Windows.Forms.Button
    Public WithEvents grpOT As System.Windows.Forms.GroupBox
    Public WithEvents GrpSecond As System.Windows.Forms.GroupBox
    Public WithEvents grpFirst As System.Windows.Forms.GroupBox
    Friend WithEvents StartingLineupsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SitesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModifyPlayerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeletePlayerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddPlayerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Public WithEvents, so outside code can switch the selected tab and read it, and tab-change
    ''' events reach handlers in this class.
    ''' </summary>
    Public WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Each list view has three column headers declared with it: number, name and position for
    ''' LViewPlayersA, and ColumnHeader1 to ColumnHeader3 or ColumnHeader4 to ColumnHeader6 for the
    ''' other.
    ''' </summary>
    Public WithEvents LViewPlayersA As System.Windows.Forms.ListView
    Public WithEvents ColNo As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColPosition As System.Windows.Forms.ColumnHeader
    Public WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Public WithEvents LViewPlayersB As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Public WithEvents btn2Points As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Public like the other action buttons, so other code can enable, disable or click it.
    ''' </summary>
    Public WithEvents btnEndGame As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    ''' <summary>
    ''' Declared as a ToolStripSeparator despite the MenuItem name, so it has no Click behaviour of
    ''' its own.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IndexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutBasketballScorebookToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Score labels come in A/B pairs for the first half, second half (lblsecondHalfA/B) and
    ''' overtime (lblOTA/B); each pair sits beside an unnamed caption label.
    ''' </summary>
    Public WithEvents lblFirstHalfA As System.Windows.Forms.Label
    Public WithEvents lblFirstHalfB As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents lblOTB As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents lblOTA As System.Windows.Forms.Label
    Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents lblsecondHalfB As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents lblsecondHalfA As System.Windows.Forms.Label

End Class
