' Drives the game window's period display and reloads each team's players on the floor from a
' Visio score sheet shape. ChangedQuarter holds Change1–Change4 at 1 while it switches pictures,
' group boxes and period options, then sets them back to 0. Periods 1 and 2 use the first panel,
' periods 3 and 4 use the second, and period 5 uses the overtime panel. LoadPlayersInShapeA and
' LoadPlayersInShapeB replace a team's floor list with the five numbers in the
' User.Player1–User.Player5 cells, then refresh that team's list view. The lineup menu items show
' the starting-lineup dialog modally and then reload and mark that team's floor players.
Option Strict Off
Option Explicit On
Imports System
Imports Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Partial Public Class frmActionWindowJ
    Inherits System.Windows.Forms.Form


    Public Sub ChangedQuarter(ByVal QTR As Integer)
        ' These flags stay at 1 for the whole Select, so any CheckedChanged handlers fired by the
        ' Checked assignments below run while they are set.
        Change1 = 1
        Change2 = 1
        Change3 = 1
        Change4 = 1


        ' A QTR outside 1–5 matches no case, so only the flags are toggled and the display is left
        ' unchanged.
        Select Case QTR

            Case 1
                'first quarter
                pictFirst.Enabled = True
                pictSecond.Enabled = False
                pictOT.Enabled = False

                pictFirst.BorderStyle = BorderStyle.Fixed3D
                pictSecond.BorderStyle = BorderStyle.None
                pictOT.BorderStyle = BorderStyle.None

                grpFirst.Enabled = True
                GrpSecond.Enabled = False
                grpOT.Enabled = False

                opt1stQTR.Enabled = True
                opt1stQTR.Checked = True
                opt2ndQtr.Checked = False


            ' Period 2 keeps the first panel's group active and highlighted, but it also enables
            ' the second picture.
            Case 2
                'second quarter
                pictFirst.Enabled = True
                pictSecond.Enabled = True
                pictOT.Enabled = False

                pictFirst.BorderStyle = BorderStyle.Fixed3D
                pictSecond.BorderStyle = BorderStyle.None
                pictOT.BorderStyle = BorderStyle.None

                grpFirst.Enabled = True
                GrpSecond.Enabled = False
                grpOT.Enabled = False

                opt2ndQtr.Enabled = True
                opt2ndQtr.Checked = True
                opt3rdQtr.Checked = False

            ' Period 3 moves both the highlight and the active group to the second panel.
            Case 3
                'third qt
                pictFirst.Enabled = False
                pictSecond.Enabled = True
                pictOT.Enabled = False

                pictFirst.BorderStyle = BorderStyle.None
                pictSecond.BorderStyle = BorderStyle.Fixed3D
                pictOT.BorderStyle = BorderStyle.None

                grpFirst.Enabled = False
                GrpSecond.Enabled = True
                grpOT.Enabled = False

                opt3rdQtr.Enabled = True
                opt3rdQtr.Checked = True
                opt4thQtr.Checked = False
            ' Period 4 stays on the second panel but also enables the overtime picture.
            Case 4
                'fourth qtr
                pictFirst.Enabled = False
                pictSecond.Enabled = True
                pictOT.Enabled = True

                pictFirst.BorderStyle = BorderStyle.None
                pictSecond.BorderStyle = BorderStyle.Fixed3D
                pictOT.BorderStyle = BorderStyle.None

                grpFirst.Enabled = False
                GrpSecond.Enabled = True
                grpOT.Enabled = False

                opt4thQtr.Enabled = True
                opt4thQtr.Checked = True
                ' Each case checks its own option and unchecks the option for the next period.
                opt1stOT.Checked = False

            Case 5
                'OT
                pictFirst.Enabled = False
                pictSecond.Enabled = False
                pictOT.Enabled = True

                pictFirst.BorderStyle = BorderStyle.None
                pictSecond.BorderStyle = BorderStyle.None
                pictOT.BorderStyle = BorderStyle.Fixed3D

                grpFirst.Enabled = False
                GrpSecond.Enabled = False
                grpOT.Enabled = True

                opt1stOT.Enabled = True
                opt1stOT.Checked = True

        End Select
        ' The end-game button is enabled from the fourth period onward; nothing here disables it
        ' again.
        If QTR = 4 Or QTR = 5 Then btnEndGame.Enabled = True

        Change1 = 0
        Change2 = 0
        Change3 = 0
        Change4 = 0
    End Sub
    Public Sub LoadPlayersInShapeA(ByVal Shape As Visio.Shape)
        Dim PlayerNO As Integer

        ' Shows team A's tab before its floor list is rewritten.
        TabControl1.SelectedIndex = 0

        ' Deletes the existing floor rows first, so the five saves below replace the list instead
        ' of adding to it.
        DeletePlayersInFloor(TeamAID)

        ' ResultIU reads the cell in internal units, and the value is converted to Integer when it
        ' is assigned.
        PlayerNO = Shape.Cells("User.Player1").ResultIU
        SavePlayersInFloor(TeamAID, PlayerNO)

        PlayerNO = Shape.Cells("User.Player2").ResultIU
        SavePlayersInFloor(TeamAID, PlayerNO)

        PlayerNO = Shape.Cells("User.Player3").ResultIU
        SavePlayersInFloor(TeamAID, PlayerNO)

        PlayerNO = Shape.Cells("User.Player4").ResultIU
        SavePlayersInFloor(TeamAID, PlayerNO)

        PlayerNO = Shape.Cells("User.Player5").ResultIU
        SavePlayersInFloor(TeamAID, PlayerNO)

        ' Refills team A's list view from the rows just saved.
        PlayersInFloor(TeamAID, LViewPlayersA)

    End Sub
    Public Sub LoadPlayersInShapeB(ByVal Shape As Visio.Shape)
        Dim PlayerNO As Integer

        ' Same steps as LoadPlayersInShapeA, but for team B, its tab and its list view.
        TabControl1.SelectedIndex = 1

        DeletePlayersInFloor(TeamBID)

        PlayerNO = Shape.Cells("User.Player1").ResultIU
        SavePlayersInFloor(TeamBID, PlayerNO)

        PlayerNO = Shape.Cells("User.Player2").ResultIU
        SavePlayersInFloor(TeamBID, PlayerNO)

        PlayerNO = Shape.Cells("User.Player3").ResultIU
        SavePlayersInFloor(TeamBID, PlayerNO)

        PlayerNO = Shape.Cells("User.Player4").ResultIU
        SavePlayersInFloor(TeamBID, PlayerNO)

        PlayerNO = Shape.Cells("User.Player5").ResultIU
        SavePlayersInFloor(TeamBID, PlayerNO)

        PlayersInFloor(TeamBID, LViewPlayersB)
    End Sub

    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click
        Dim frmStrLineup As frmStartingLineupJ
        Dim MyShape As Visio.Shape

        frmStrLineup = New frmStartingLineupJ


        ' Finds the shape by the name "Score Sheet" on the first page of the active Visio
        ' document.
        MyShape = visioApplication.ActiveDocument.Pages(1).Shapes("Score Sheet")

        frmStrLineup.LoadCND = 1
        ' The lineup dialog is given the team by both id and name.
        frmStrLineup.TeamID = TeamAID
        frmStrLineup.TeamName = TeamA
        TabControl1.SelectedIndex = 0

        ' The dialog is modal, and the reload below runs after it closes whether or not the lineup
        ' changed.
        frmStrLineup.ShowDialog()

        Call LoadPlayersAJ(TeamAID, MyShape)
        Call PlayersInFloor(TeamAID, LViewPlayersA)
        Call MarkPlayersInFloorA(1)
    End Sub

    Private Sub ToolStripMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem12.Click
        Dim frmStrLineup As frmStartingLineupJ
        Dim MyShape As Visio.Shape

        frmStrLineup = New frmStartingLineupJ

        MyShape = visioApplication.ActiveDocument.Pages(1).Shapes("Score Sheet")

        frmStrLineup.LoadCND = 1
        frmStrLineup.TeamID = TeamBID
        frmStrLineup.TeamName = TeamB
        TabControl1.SelectedIndex = 1
        frmStrLineup.ShowDialog()
        LoadPlayersBJ(TeamBID, MyShape)
        PlayersInFloor(TeamBID, LViewPlayersB)
        MarkPlayersInFloorB(1)
        ' Unlike the team A handler, this one switches back to the first tab when it finishes.
        TabControl1.SelectedIndex = 0
    End Sub

    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click

    End Sub


    Private Sub AboutBasketballScorebookToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutBasketballScorebookToolStripMenuItem.Click
        Dim frmAbout As New frmAbout
        frmAbout.ShowDialog()
    End Sub

    Private Sub IndexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndexToolStripMenuItem.Click
        ' The help file is expected in the folder given by GetAddInPath.
        Help.ShowHelp(Me, GetAddInPath & "Help.hlp")
    End Sub

    Private Sub opt2ndOT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt2ndOT.CheckedChanged
        ' Selecting second or third overtime sets the clock values to 4 and 59; the handler also
        ' runs when the option is unchecked.
        MinuteVal = 4
        SecondVal = 59
    End Sub

    Private Sub opt3rdOT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt3rdOT.CheckedChanged
        MinuteVal = 4
        SecondVal = 59
    End Sub

    Private Sub opt1stQTR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opt1stQTR.CheckedChanged

    End Sub
End Class
