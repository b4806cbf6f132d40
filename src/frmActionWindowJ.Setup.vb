' Hosts this form as a panel docked in a Visio anchor window, with one tab for each of two teams.
' ShowAnchorBar must run first: it stores the Visio application and creates the window that
' AnchorWindow returns. Loading the form labels the tabs with the team names, resets the tab and
' period state, and disables the "Score Sheet" shape on page 1. Destroying the form's handle
' enables that shape again.
Imports Microsoft.Office.Tools
Imports Visio = Microsoft.Office.Interop.Visio

Partial Public Class frmActionWindowJ
    Inherits System.Windows.Forms.Form

    <CLSCompliant(False)> _
    Public ReadOnly Property AnchorWindow() As Visio.Window

        Get
            ' Returns Nothing until ShowAnchorBar has created the window.
            Return Me.theAnchorWindow

        End Get
    End Property

    Private Sub frmActionWindowJ_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        ' If there is no active document or the shape is missing, teardown carries on silently and
        ' the score sheet stays disabled.
        On Error Resume Next
        Dim VShape As Visio.Shape
        'unprotect scoresheet
        VShape = visioApplication.ActiveDocument.Pages(1).Shapes("Score Sheet")
        VShape.Cells("User.Disabled").Formula = 0

    End Sub

    Private Sub frmActionWindowJ_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim VShape As Visio.Shape
        Me.Width = 350
        Me.Height = 430

        ' Set tab control to team selected from scoresheet
        TabControl1.TabPages(0).Text = TeamA
        TabControl1.TabPages(1).Text = TeamB


        ActionTabSelection = 0
        ' Every load starts again at period 1.
        PPeriodJ = 1 ''Set Period

        ' Disable Score Sheet
        VShape = visioApplication.ActiveDocument.Pages(1).Shapes("Score Sheet")
        ' Setting this to 1 is undone by the HandleDestroyed handler, so those two settings must
        ' stay paired.
        VShape.Cells("User.Disabled").Formula = 1

        'reset multiple sites cancel flag
        isCanceledSheetData = False

    End Sub

    Public Sub New()
        MyBase.New()

        Change1 = 0
        Change2 = 0
        Change3 = 0
        Change4 = 0

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    <CLSCompliant(False)> _
    Public Function ShowAnchorBar(ByVal visioApp As Visio.Application) As Visio.Window
        Try
            visioApplication = visioApp

            ' Create an anchor window that is anchored to the left side of the application window.
            theAnchorWindow = DockForm.AddAnchorWindow(visioApp, _
               Me.Text, Visio.VisWindowStates.visWSAnchorTop Or _
               Visio.VisWindowStates.visWSAnchorLeft Or _
               Visio.VisWindowStates.visWSActive Or _
               Visio.VisWindowStates.visWSVisible Or _
               Visio.VisWindowStates.visWSRestored, _
               Visio.VisWinTypes.visAnchorBarAddon)

            ' Add the form to the window's Controls 
            ' collection.
            DockForm.AddFormToAnchorWindow(Me.AnchorWindow, Me)

            Me.Refresh()

        Catch ex As System.Runtime.InteropServices.COMException

        End Try

        Return theAnchorWindow
    End Function

    Private Sub AddPlayerToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddPlayerToolStripMenuItem5.Click
        AddPlayer()
    End Sub

    Public Sub AddPlayer()
        Using dlg As New frmPlayersJ
            With dlg
                ' These are set before ShowDialog because ShowDialog blocks until the dialog
                ' closes, and Using then disposes it.
                .LoadCnd = 0
                .ClickNew()
                .ShowDialog()
            End With
        End Using
    End Sub
    Public Function TabSelected() As Integer
        ' Index 0 is the TeamA tab and 1 is the TeamB tab, as labelled in Load.
        Return TabControl1.SelectedIndex

    End Function

End Class
