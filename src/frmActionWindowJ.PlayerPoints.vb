Imports Visio = Microsoft.Office.Interop.Visio

Partial Public Class frmActionWindowJ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Records free throws for a team A player. The first attempt also asks for the points and adds
    ''' them to the score before the free throw dialog is shown.
    ''' </summary>
    Public Sub SearchPlayerFreeThrowA(ByVal PNo As Integer, ByVal PName As String, ByVal FTAttempt As Integer)


        Dim PlayerSheet As Visio.Shape
        Dim TeamSheet As Visio.Shape
        Dim frmfreethrow As New frmFreeThrowJ
        Dim dlgPoints As New frmPointsJ
        Dim isScorePoints As Integer = 0
        Dim i As Integer
        Dim TotalScore As Integer

        TeamSheet = VisioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")

        TabControl1.SelectedIndex = 0

        'Make the selection on the listview
        For i = 0 To LViewPlayersA.Items.Count - 1
            ' The item text is compared with the number, and the first matching row is selected.
            ' If no row matches, nothing is selected.
            If LViewPlayersA.Items.Item(i).Text = PNo Then
                LViewPlayersA.Items(i).Selected = True
                Exit For
            End If
        Next

        'Put shots for free throw first attempt
        If FTAttempt = 1 Then

            ' The If below reads isCanceled as the points dialog leaves it.
            isCanceled = False

            dlgPoints.ShowDialog()

            If isCanceled = False Then
                ' cndShot 1 makes PutPlayerPointsA count this as a 2-pointer for the player and
                ' the team half totals.
                isScorePoints = 1
                'Get the current total score
                TotalScore = TeamSheet.Cells("User.TeamAScore").ResultIU + ShotPoints
                'Put the points in the main score sheet
                PutPointsA(PNo, ShotPoints, CreateLine(), TotalScore)
                'Put the points in the player row
                PutPlayerPointsA(PNo, ShotPoints, isScorePoints)
            End If

        End If

        'Select the radio button of the free throw attempt
        Select Case FTAttempt
            ' Only the first attempt also ticks the counted foul box. Values outside 1 to 3 leave
            ' every attempt button unchecked.
            Case 1
                frmfreethrow.rb1.Checked = True
                frmfreethrow.chkCountedFoul.Checked = True
            Case 2
                frmfreethrow.rb2.Checked = True
            Case 3
                frmfreethrow.rb3.Checked = True
        End Select

        frmfreethrow.lblNo.Text = PNo
        frmfreethrow.lblName.Text = PName
        frmfreethrow.ShowDialog()

        If isCanceled = False Then
            ' CndFreeThrowDrop is True only while the free throw is created, and it is reset below
            ' whether or not the dialog was canceled.
            CndFreeThrowDrop = True
            'Get the current total score
            TotalScore = TeamSheet.Cells("User.TeamAScore").ResultIU
            'Create the free throw on the score sheet
            CreateFreeThrowA(PNo, TotalScore, FreeThrowInfo.TotalAttempts, TeamSheet)
        End If

        CndFreeThrowDrop = False

        frmfreethrow.Dispose()
        dlgPoints.Dispose()

    End Sub

    ''' <summary>
    ''' Adds a scored shot to a team A player. Player rows are shapes numbered from the score
    ''' sheet's main ID + 742 on page 1, and the matching team rows from the team sheet's main ID +
    ''' 385 on page 2. Example: main IDs 10 and 20 give Sheet.752 to Sheet.769 and Sheet.405 to
    ''' Sheet.422. cndShot 1 counts a 2-pointer, 2 a 3-pointer and 3 adds Points to the free throw
    ''' total. Any other value changes only TotalPoints. A number found in none of the 18 rows
    ''' changes nothing.
    ''' </summary>
    Public Sub PutPlayerPointsA(ByVal Pno As Integer, ByVal Points As Integer, ByVal cndShot As Integer)

        Dim PageID As Integer
        Dim PageTeams As Integer
        Dim i As Integer
        Dim PlayerSheet As Visio.Shape
        Dim TeamSheet As Visio.Shape

        Dim ScoreSheet As Visio.Shape = VisioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        'Page containing the ShapeSHeet with player info
        Dim PageIDShapeSheet As Integer = 742 + Common.GetMainShapeID(ScoreSheet)

        Dim PageShapeSheetTeam As Visio.Shape = Nothing
        ' From here to the end of the procedure a failed page, shape or cell lookup does not stop
        ' it; execution moves on to the next statement and the assignment is skipped.
        On Error Resume Next
        PageShapeSheetTeam = VisioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Team Sheet")
        'Page containing the ShapeSheet with team info
        Dim PageIDTeamSheet As Integer = 385 + Common.GetMainShapeID(PageShapeSheetTeam)

        Dim e As Integer
        e = 0

        For i = 0 To 17

            PlayerSheet = VisioApplication.ActiveDocument.Pages(1).Shapes.Item("Sheet." + CStr(PageIDShapeSheet + i))
            TeamSheet = VisioApplication.ActiveDocument.Pages(2).Shapes.Item("Sheet." + CStr(PageIDTeamSheet + i))

            Dim IsMatch As Boolean = False
            IsMatch = (PlayerSheet.Cells("User.PlayerNo").ResultIU = Pno)
            If IsMatch Then

                'Get the total score for each player
                PlayerSheet.Cells("User.TotalPoints").Formula = PlayerSheet.Cells("User.TotalPoints").ResultIU + Points

                ' Periods 1 and 2 go to the first half cells. Every other period value goes to the
                ' second half cells.
                If PlayingPeriod() = 1 Or PlayingPeriod() = 2 Then
                    Select Case cndShot
                        Case 1
                            'Count the number of 2 pointers for each period for each player
                            PlayerSheet.Cells("User.2Points").Formula = PlayerSheet.Cells("User.2Points").ResultIU + 1
                            'Sum up the number of total 2 pointers for the 1st half
                            TeamSheet.Cells("User.1stTotal2P").Formula = TeamSheet.Cells("User.1stTotal2P").ResultIU + 1
                        Case 2
                            'Count the number of 3 pointers for each period for each player
                            PlayerSheet.Cells("User.3Points").Formula = PlayerSheet.Cells("User.3Points").ResultIU + 1
                            'Sum up the number of total 3 pointers for the 1st half
                            TeamSheet.Cells("User.1stTotal3P").Formula = TeamSheet.Cells("User.1stTotal3P").ResultIU + 1
                        Case 3
                            'Count the total FT sum for each period for each player
                            PlayerSheet.Cells("User.FT").Formula = PlayerSheet.Cells("User.FT").ResultIU + Points
                            'Sum up the number of total FT for the 1st half
                            TeamSheet.Cells("User.1stTotalFT").Formula = TeamSheet.Cells("User.1stTotalFT").ResultIU + Points

                    End Select
                Else
                    Select Case cndShot
                        Case 1
                            'Count the number of 2 pointers for each period for each player
                            PlayerSheet.Cells("User.2Points2").Formula = PlayerSheet.Cells("User.2Points2").ResultIU + 1
                            'Sum up the number of total 2 pointers for the 2nd half
                            TeamSheet.Cells("User.2ndTotal2P").Formula = TeamSheet.Cells("User.2ndTotal2P").ResultIU + 1
                        Case 2
                            'Count the number of 3 pointers for each period for each player
                            PlayerSheet.Cells("User.3Points2").Formula = PlayerSheet.Cells("User.3Points2").ResultIU + 1
                            'Sum up the number of total 3 pointers for the 2nd half
                            TeamSheet.Cells("User.2ndTotal3P").Formula = TeamSheet.Cells("User.2ndTotal3P").ResultIU + 1
                        Case 3
                            'Count the total FT sum for each period for each player
                            PlayerSheet.Cells("User.FT2").Formula = PlayerSheet.Cells("User.FT2").ResultIU + Points
                            'Sum up the number of total FT for the 2nd half
                            TeamSheet.Cells("User.2ndTotalFT").Formula = TeamSheet.Cells("User.2ndTotalFT").ResultIU + Points
                    End Select
                End If

                Exit Sub
            End If

        Next i

    End Sub

    ''' <summary>
    ''' Same as PutPlayerPointsA for team B: player rows start at main ID + 934 on page 1 and team
    ''' rows are on page 3.
    ''' </summary>
    Public Sub PutPlayerPointsB(ByVal Pno As Integer, ByVal Points As Integer, ByVal cndShot As Integer)

        Dim PageID As Integer
        Dim PageTeams As Integer
        Dim i As Integer
        Dim PlayerSheet As Visio.Shape
        Dim TeamSheet As Visio.Shape

        Dim ScoreSheet As Visio.Shape = VisioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        'Page containing the ShapeSHeet with player info
        Dim PageIDShapeSheet As Integer = 934 + Common.GetMainShapeID(ScoreSheet)

        Dim PageShapeSheetTeam As Visio.Shape = Nothing
        On Error Resume Next
        PageShapeSheetTeam = VisioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Team Sheet")
        'Page containing the ShapeSheet with team info
        Dim PageIDTeamSheet As Integer = 385 + Common.GetMainShapeID(PageShapeSheetTeam)

        Dim e As Integer
        e = 0

        For i = 0 To 17

            PlayerSheet = VisioApplication.ActiveDocument.Pages(1).Shapes.Item("Sheet." + CStr(PageIDShapeSheet + i))
            TeamSheet = VisioApplication.ActiveDocument.Pages(3).Shapes.Item("Sheet." + CStr(PageIDTeamSheet + i))

            Dim IsMatch As Boolean = False
            IsMatch = (PlayerSheet.Cells("User.PlayerNo").ResultIU = Pno)
            If IsMatch Then

                'Get the total score for each player
                PlayerSheet.Cells("User.TotalPoints").Formula = PlayerSheet.Cells("User.TotalPoints").ResultIU + Points

                If PlayingPeriod() = 1 Or PlayingPeriod() = 2 Then
                    Select Case cndShot
                        Case 1
                            'Count the number of 2 pointers for each period for each player
                            PlayerSheet.Cells("User.2Points").Formula = PlayerSheet.Cells("User.2Points").ResultIU + 1
                            'Sum up the number of total 2 pointers for the 1st half
                            TeamSheet.Cells("User.1stTotal2P").Formula = TeamSheet.Cells("User.1stTotal2P").ResultIU + 1
                        Case 2
                            'Count the number of 3 pointers for each period for each player
                            PlayerSheet.Cells("User.3Points").Formula = PlayerSheet.Cells("User.3Points").ResultIU + 1
                            'Sum up the number of total 3 pointers for the 1st half
                            TeamSheet.Cells("User.1stTotal3P").Formula = TeamSheet.Cells("User.1stTotal3P").ResultIU + 1
                        Case 3
                            'Count the total FT sum for each period for each player
                            PlayerSheet.Cells("User.FT").Formula = PlayerSheet.Cells("User.FT").ResultIU + Points
                            'Sum up the number of total FT for the 1st half
                            TeamSheet.Cells("User.1stTotalFT").Formula = TeamSheet.Cells("User.1stTotalFT").ResultIU + Points

                    End Select
                Else
                    Select Case cndShot
                        Case 1
                            'Count the number of 2 pointers for each period for each player
                            PlayerSheet.Cells("User.2Points2").Formula = PlayerSheet.Cells("User.2Points2").ResultIU + 1
                            'Sum up the number of total 2 pointers for the 2nd half
                            TeamSheet.Cells("User.2ndTotal2P").Formula = TeamSheet.Cells("User.2ndTotal2P").ResultIU + 1
                        Case 2
                            'Count the number of 3 pointers for each period for each player
                            PlayerSheet.Cells("User.3Points2").Formula = PlayerSheet.Cells("User.3Points2").ResultIU + 1
                            'Sum up the number of total 3 pointers for the 2nd half
                            TeamSheet.Cells("User.2ndTotal3P").Formula = TeamSheet.Cells("User.2ndTotal3P").ResultIU + 1
                        Case 3
                            'Count the total FT sum for each period for each player
                            PlayerSheet.Cells("User.FT2").Formula = PlayerSheet.Cells("User.FT2").ResultIU + Points
                            'Sum up the number of total FT for the 2nd half
                            TeamSheet.Cells("User.2ndTotalFT").Formula = TeamSheet.Cells("User.2ndTotalFT").ResultIU + Points
                    End Select
                End If

                Exit Sub
            End If

        Next i

    End Sub

    ''' <summary>
    ''' Records a foul for a team A player, in the next of the player's five foul boxes and in the
    ''' Foul1 to Foul5 cells. A player who already has 5 fouls gets nothing recorded.
    ''' </summary>
    Public Sub PutFoulA(ByVal Pno As Integer, ByVal FoulLabel As String)

        ' Every failed lookup or cell write in this procedure is passed over and the next
        ' statement runs.
        On Error Resume Next

        Dim RowIdSheetA As Integer
        Dim RowIdTeamSheetA As Integer
        Dim TeamAPlayerFoul As Integer
        Dim SheetAPlayerFoul As Integer
        Dim e As Integer
        Dim ptr As Integer

        Dim ScoreSheet As Visio.Shape = VisioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        Dim TeamSheet As Visio.Shape = VisioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Team Sheet")

        Dim SheetA As Visio.Shape
        Dim TeamSheetA As Visio.Shape
        Dim FoulsA As Visio.Shape

        RowIdSheetA = 742 + Common.GetMainShapeID(ScoreSheet)
        RowIdTeamSheetA = 385 + Common.GetMainShapeID(TeamSheet)

        TeamAPlayerFoul = 0
        SheetAPlayerFoul = 0
        FoulsA = Nothing
        SheetA = Nothing
        TeamSheetA = Nothing

        Dim NewPlayerFouls As Integer
        Dim FoulCount As Integer = 0
        Dim FoulBoxOffset As Integer = 0
        Dim qtr As Integer

        qtr = PlayingPeriod()

        e = 0

        For ptr = 0 To 17

            SheetA = VisioApplication.ActiveDocument.Pages(1).Shapes.Item("Sheet." & RowIdSheetA)
            ' The & operator binds looser than +, so RowIdTeamSheetA + e is added first and then
            ' joined to "Sheet.".
            TeamSheetA = VisioApplication.ActiveDocument.Pages(2).Shapes.Item("Sheet." & RowIdTeamSheetA + e)
            ' Foul boxes follow the 18 player rows, five per player, so this start is main ID +
            ' 778 + 5 × row. Example: main ID 0, third row (ptr 2) gives 742 + 2 + 36 + 8 = 788,
            ' and its fouls go in Sheet.788 to Sheet.792.
            SheetAPlayerFoul = RowIdSheetA + 36 + FoulBoxOffset

            Dim IsMatch As Boolean = False
            IsMatch = (SheetA.Cells("User.PlayerNo").ResultIU = Pno)
            If IsMatch Then
                FoulCount = SheetA.Cells("User.Fouls").ResultIU
                If FoulCount < 5 Then
                    ' FoulCount is the number of fouls already recorded, so the next foul goes in
                    ' the box at that offset (0 to 4) from the player's first box.
                    FoulsA = VisioApplication.ActiveDocument.Pages(1).Shapes.Item("Sheet." & SheetAPlayerFoul + FoulCount)
                    FoulsA.Cells("User.FoulLabel").Formula = StringToFormula(FoulLabel)
                    NewPlayerFouls = FoulCount + 1
                    SheetA.Cells("User.Fouls").Formula = NewPlayerFouls
                    ' This is the player's own count, written to that player's row on the team
                    ' sheet.
                    TeamSheetA.Cells("User.TotalFoul").Formula = NewPlayerFouls
                    Select Case NewPlayerFouls
                        Case 1
                            SheetA.Cells("User.Foul1").Formula = StringToFormula(FoulLabel)
                            TeamSheetA.Cells("User.Foul1").Formula = StringToFormula(FoulLabel)
                        Case 2
                            SheetA.Cells("User.Foul2").Formula = StringToFormula(FoulLabel)
                            TeamSheetA.Cells("User.Foul2").Formula = StringToFormula(FoulLabel)
                        Case 3
                            SheetA.Cells("User.Foul3").Formula = StringToFormula(FoulLabel)
                            TeamSheetA.Cells("User.Foul3").Formula = StringToFormula(FoulLabel)
                        Case 4
                            SheetA.Cells("User.Foul4").Formula = StringToFormula(FoulLabel)
                            TeamSheetA.Cells("User.Foul4").Formula = StringToFormula(FoulLabel)
                        Case 5
                            SheetA.Cells("User.Foul5").Formula = StringToFormula(FoulLabel)
                            TeamSheetA.Cells("User.Foul5").Formula = StringToFormula(FoulLabel)
                    End Select
                    ' Fouls in periods 1 and 3 are drawn red and all others black.
                    If qtr = 1 Or qtr = 3 Then
                        FoulsA.Cells("User.Color").Formula = StringToFormula("=THEMEGUARD(RGB(255,0,0))")
                    Else
                        FoulsA.Cells("User.Color").Formula = StringToFormula("=THEMEGUARD(RGB(0,0,0))")
                    End If
                    ' The team foul total is refreshed only after a foul was recorded.
                    PutTeamFoulA()
                End If
                Exit Sub
            End If

            RowIdSheetA = RowIdSheetA + 1
            FoulBoxOffset = FoulBoxOffset + 4
            e = e + 1
        Next ptr

    End Sub

End Class
