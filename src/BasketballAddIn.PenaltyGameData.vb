' Reads game state from the Visio score sheet shapes: foul totals per period, header data such as
' officials, teams, coaches and dates, and where dropped shapes land. The J methods read one score
' sheet on page 1 and fill PassedDataJ and GameType, while GetDataE combines the passed sheet with
' the score sheet shapes on pages 1 and 2 to fill PassedData. The hit tests build rectangles from
' each shape's pin and size. IsFreeThrowInCoordinatesJA finds the player row under a drop,
' confirms it in a free-throw dialog and passes the result to ActionWindowJ. Every method goes
' through visioApplication.ActiveDocument, so the open document must have these pages, shapes and
' cells.
Imports System
Imports System.Threading

Imports Microsoft.Office.Interop.Visio
Imports Microsoft.Office.Interop.Visio.VisCellIndices
Imports Microsoft.Office.Tools
Partial Public NotInheritable Class BasketballAddIn
    Inherits Microsoft.Office.Tools.AddIn

#Region " Variables "

#End Region

    ''' <summary>
    ''' Gives True only when both teams have at least 4 fouls in the period. For example, 4 and 5
    ''' gives True, but 4 and 3 gives False. A period of 0 or less matches no case, so the function
    ''' returns its default of False.
    ''' </summary>
    Public Function isInPenalty(ByVal PlayingPeriod As Integer) As Boolean
        Dim ScoreSheet As Shape = visioApplication.ActiveDocument.Pages(1).Shapes(ShapeScoreSheet)
        Select Case PlayingPeriod
            Case 1
                Dim FoulA As Integer = CInt(ScoreSheet.Cells("User.1FoulA").ResultIU)
                Dim FoulB As Integer = CInt(ScoreSheet.Cells("User.1FoulB").ResultIU)
                isInPenalty = False
                If FoulA >= 4 And FoulB >= 4 Then isInPenalty = True
            Case 2
                Dim FoulA As Integer = CInt(ScoreSheet.Cells("User.2FoulA").ResultIU)
                Dim FoulB As Integer = CInt(ScoreSheet.Cells("User.2FoulB").ResultIU)
                isInPenalty = False
                If FoulA >= 4 And FoulB >= 4 Then isInPenalty = True
            Case 3
                Dim FoulA As Integer = CInt(ScoreSheet.Cells("User.3FoulA").ResultIU)
                Dim FoulB As Integer = CInt(ScoreSheet.Cells("User.3FoulB").ResultIU)
                isInPenalty = False
                If FoulA >= 4 And FoulB >= 4 Then isInPenalty = True
            Case 4
                Dim FoulA As Integer = CInt(ScoreSheet.Cells("User.4FoulA").ResultIU)
                Dim FoulB As Integer = CInt(ScoreSheet.Cells("User.4FoulB").ResultIU)
                isInPenalty = False
                If FoulA >= 4 And FoulB >= 4 Then isInPenalty = True
            ' Every period after the fourth reads the period 4 cells, so periods 5, 6 and later
            ' share the fourth period's foul totals.
            Case Is > 4
                Dim FoulA As Integer = CInt(ScoreSheet.Cells("User.4FoulA").ResultIU)
                Dim FoulB As Integer = CInt(ScoreSheet.Cells("User.4FoulB").ResultIU)
                isInPenalty = False
                If FoulA >= 4 And FoulB >= 4 Then isInPenalty = True
        End Select
    End Function

    ''' <summary>
    ''' Copies the header of a single-sheet game into PassedDataJ: text from the formulas of the
    ''' Prop and User cells, and numeric IDs from the User cells.
    ''' </summary>
    Public Sub GetDataJ(ByVal ScoreSheet As Shape, ByVal ScoreDataFormJ As frmScoreSheetDataJ)

        PassedDataJ.ConferenceName = FormulaToString(ScoreSheet.Cells("Prop.ConferenceName").Formula)
        PassedDataJ.Place = FormulaToString(ScoreSheet.Cells("Prop.Place").Formula)
        PassedDataJ.Umpire = FormulaToString(ScoreSheet.Cells("Prop.Umpire").Formula)
        PassedDataJ.Secondary = FormulaToString(ScoreSheet.Cells("Prop.Secondary").Formula)
        PassedDataJ.ScoreKeeper = FormulaToString(ScoreSheet.Cells("Prop.ScoreKeeper").Formula)
        PassedDataJ.Scorer = FormulaToString(ScoreSheet.Cells("Prop.Scorer").Formula)
        PassedDataJ.Timekeeper = FormulaToString(ScoreSheet.Cells("Prop.TimeKeeper").Formula)
        PassedDataJ.Optr24Sec = FormulaToString(ScoreSheet.Cells("Prop.24SecOptr").Formula)
        ' Both fields come from the same Prop.GameDate cell. FromOADate turns the whole-day part
        ' into the date and the fraction into the time of day, so each field holds the full date
        ' and time.
        PassedDataJ.GameDate = Date.FromOADate(ScoreSheet.Cells("Prop.GameDate").ResultIU)
        PassedDataJ.GameTime = Date.FromOADate(ScoreSheet.Cells("Prop.GameDate").ResultIU)
        PassedDataJ.TeamA = FormulaToString(ScoreSheet.Cells("Prop.TeamA").Formula)
        PassedDataJ.TeamB = FormulaToString(ScoreSheet.Cells("Prop.TeamB").Formula)
        PassedDataJ.TeamACoach = FormulaToString(ScoreSheet.Cells("User.TeamACoach").Formula)
        PassedDataJ.TeamBCoach = FormulaToString(ScoreSheet.Cells("User.TeamBCoach").Formula)
        PassedDataJ.TeamAACoach = FormulaToString(ScoreSheet.Cells("User.TeamAACoach").Formula)
        PassedDataJ.TeamBACoach = FormulaToString(ScoreSheet.Cells("User.TeamBACoach").Formula)

        ' IDs are truncated to Integer by CInt, so a cell value such as 3.6 becomes 4.
        PassedDataJ.ConferenceNameID = CInt(ScoreSheet.Cells("User.ConferenceID").ResultIU)
        PassedDataJ.PlaceID = CInt(ScoreSheet.Cells("User.PlaceID").ResultIU)
        PassedDataJ.UmpireID = CInt(ScoreSheet.Cells("User.UmpireID").ResultIU)
        PassedDataJ.SecondaryID = CInt(ScoreSheet.Cells("User.SecondaryID").ResultIU)

        PassedDataJ.ScoreKeeperID = CInt(ScoreSheet.Cells("User.ScoreKeeperID").ResultIU)
        PassedDataJ.ScorerID = CInt(ScoreSheet.Cells("User.ScorerID").ResultIU)
        PassedDataJ.TimekeeperID = CInt(ScoreSheet.Cells("User.TimeKeeperID").ResultIU)
        PassedDataJ.Optr24SecID = CInt(ScoreSheet.Cells("User.24SecOptrID").ResultIU)
        PassedDataJ.TeamAID = CInt(ScoreSheet.Cells("User.TeamAID").ResultIU)
        PassedDataJ.TeamBID = CInt(ScoreSheet.Cells("User.TeamBID").ResultIU)

        ' Val reads only the leading number of the label, so an empty label or a non-numeric label
        ' gives a round of 0.
        GameType.Type = CInt(ScoreSheet.Cells("User.GameType").ResultIU)
        ' The round is read back from the label that StoreShapeDataJ writes for a type 3 game.
        GameType.RoundTimes = Val(FormulaToString(visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 13).Cells("User.VisText").Formula))
    End Sub

    ''' <summary>
    ''' Team names, jersey colours and coaches come from the score sheet shapes on pages 1 and 2,
    ''' one page per team, while officials, site and date come from the ScoreSheet argument.
    ''' </summary>
    Public Sub GetDataE(ByVal ScoreSheet As Shape, ByVal ScoreDataForm As frmScoreSheetData)
        Dim TeamAPage As Shape = visioApplication.ActiveDocument.Pages(1).Shapes(ShapeScoreSheet)
        Dim TeamBPage As Shape = visioApplication.ActiveDocument.Pages(2).Shapes(ShapeScoreSheet)

        PassedData.TeamA = FormulaToString(TeamAPage.Cells("Prop.Team").Formula)
        PassedData.TeamB = FormulaToString(TeamBPage.Cells("Prop.Team").Formula)
        PassedData.Referee = FormulaToString(ScoreSheet.Cells("Prop.Referee").Formula)
        PassedData.Umpire1 = FormulaToString(ScoreSheet.Cells("Prop.Umpire1").Formula)
        PassedData.Umpire2 = FormulaToString(ScoreSheet.Cells("Prop.Umpire2").Formula)
        PassedData.Site = FormulaToString(ScoreSheet.Cells("Prop.Site").Formula)
        PassedData.Scorer = FormulaToString(ScoreSheet.Cells("Prop.Scorer").Formula)
        PassedData.Timer = FormulaToString(ScoreSheet.Cells("Prop.Timer").Formula)
        PassedData.ShotClock = FormulaToString(ScoreSheet.Cells("Prop.Shot_Clock").Formula)
        PassedData.GameDate = Date.FromOADate(ScoreSheet.Cells("Prop.GameDate").ResultIU)
        PassedData.GameTime = Date.FromOADate(ScoreSheet.Cells("Prop.GameDate").ResultIU)
        PassedData.ColorA = FormulaToString(TeamAPage.Cells("User.JerseyColor").Formula)
        PassedData.ColorB = FormulaToString(TeamBPage.Cells("User.JerseyColor").Formula)
        PassedData.CoachA = FormulaToString(TeamAPage.Cells("User.CoachName").Formula)
        PassedData.ACoachA = FormulaToString(TeamAPage.Cells("User.ACoachName").Formula)
        PassedData.CoachB = FormulaToString(TeamBPage.Cells("User.CoachName").Formula)
        PassedData.ACoachB = FormulaToString(TeamBPage.Cells("User.ACoachName").Formula)

    End Sub

    Public Function isShapeInCoordinatesJ(ByVal Shape As Shape) As Boolean
        Dim ScoreSheetA As Shape = visioApplication.ActiveDocument.Pages(1).Shapes(ShapeScoreSheet)
        ' Each edge is the pin plus or minus half the width or height, which assumes the pin sits
        ' at the shape's centre.
        Dim x1 As Double = ScoreSheetA.Cells("Pinx").ResultIU - ScoreSheetA.Cells("Width").ResultIU / 2
        Dim y1 As Double = ScoreSheetA.Cells("Piny").ResultIU - ScoreSheetA.Cells("Height").ResultIU / 2
        Dim x2 As Double = ScoreSheetA.Cells("Pinx").ResultIU + ScoreSheetA.Cells("Width").ResultIU / 2
        Dim y2 As Double = ScoreSheetA.Cells("Piny").ResultIU + ScoreSheetA.Cells("Height").ResultIU / 2


        Dim Xr1, Xr2, Yr1, Yr2 As Double
        Xr1 = Shape.Cells("Pinx").ResultIU - Shape.Cells("Width").ResultIU / 2
        Yr1 = Shape.Cells("Piny").ResultIU - Shape.Cells("Height").ResultIU / 2
        Xr2 = Shape.Cells("Pinx").ResultIU + Shape.Cells("Width").ResultIU / 2
        Yr2 = Shape.Cells("Piny").ResultIU + Shape.Cells("Height").ResultIU / 2


        Dim Check As Boolean
        Check = False
        ' The overlap test is strict, so rectangles that only touch edges do not count. For
        ' example, a sheet with PinX 5 and Width 4 spans 3 to 7. A shape with PinX 7.5 and Width 1
        ' starts at 7, which is not less than 7, so the result is False.
        If Xr2 > x1 And Xr1 < x2 And Yr2 > y1 And Yr1 < y2 Then Check = True

        isShapeInCoordinatesJ = Check
    End Function

    ''' <summary>
    ''' Hit-tests a drop against team A's player-number column. If the drop lands in a filled row,
    ''' the free-throw dialog opens for that player.
    ''' </summary>
    Public Function IsFreeThrowInCoordinatesJA(ByVal Shape As Shape, ByVal Period As Integer, ByVal Shots As Integer) As Boolean
        Dim ScoreSheet As Shape = visioApplication.ActiveDocument.Pages(1).Shapes(ShapeScoreSheet)

        Dim FreeThrowDialogBox1 As New frmFreeThrowJ
        Dim PlayerNo As Integer
        Dim CntID As Integer
        Dim PlayerPanel As Shape
        Dim PlayerNameShape As Shape = Nothing
        Dim Player As Shape = Nothing

        Dim PlayerName As String = ""
        ' These shapes are found by fixed offsets from the score sheet's main shape ID. Player
        ' number shapes start at offset 742, and each row's name shape sits 18 IDs before its
        ' number shape.
        Dim FoulSymbol As Shape = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & CStr(28 + GetMainShapeID(ScoreSheet)))
        Dim CurrentScore As Shape = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & CStr(1141 + GetMainShapeID(ScoreSheet)))
        Dim PlayerNoStart As Integer = 742 + GetMainShapeID(ScoreSheet)
        Dim PlayerNameEnd As Integer = 934 + GetMainShapeID(ScoreSheet)

        Dim x1, x2, y1, y2 As Double
        Dim CntX As Integer
        Dim CntY As Double
        Dim TeamAScore As Integer

        ' The column runs from the sheet's left edge for one foul-symbol width, and y1 starts at
        ' the sheet's top edge.
        x1 = ScoreSheet.Cells("PinX").ResultIU - ScoreSheet.Cells("Width").ResultIU / 2
        x2 = x1 + FoulSymbol.Cells("Width").ResultIU
        y1 = ScoreSheet.Cells("PinY").ResultIU + ScoreSheet.Cells("Height").ResultIU / 2
        Player = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & CStr(PlayerNoStart))
        ' The first row begins below the heights of the foul symbol and the current score shapes.
        CntY = y1 - FoulSymbol.Cells("Height").ResultIU - CurrentScore.Cells("Height").ResultIU
        IsFreeThrowInCoordinatesJA = False
        If Shape.Cells("Pinx").ResultIU > x1 And Shape.Cells("Pinx").ResultIU < x2 Then
            For CntX = 0 To 17
                ' The row height comes from the player shape fetched on the previous pass. On the
                ' first pass it is the PlayerNoStart shape set above.
                y1 = CntY - Player.Cells("Height").ResultIU
                Player = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & CStr(PlayerNoStart + CntX))
                PlayerNameShape = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & CStr(PlayerNoStart + CntX - 18))
                ' Each row spans from CntY down to y1. With CntY at 10 and rows 0.25 high, a drop
                ' at 9.9 hits row 0. A drop at 9.6 moves CntY to 9.75 and hits row 1 on the next
                ' pass.
                If Shape.Cells("Piny").ResultIU < CntY And Shape.Cells("Piny").ResultIU > y1 Then
                    ' A row with an empty player number shows no dialog and leaves the result
                    ' False, but the loop still stops there.
                    If FormulaToString(Player.Cells("User.PlayerNo").Formula) <> "" Then
                        PlayerNo = CInt(Player.Cells("User.PlayerNo").ResultIU)
                        PlayerName = FormulaToString(PlayerNameShape.Cells("User.PlayerName").Formula)
                        ' isCanceled is set before the dialog opens. The free throw is recorded
                        ' only if isCanceled has been cleared when ShowDialog returns.
                        isCanceled = True
                        ' Shot counts 1 to 3 preselect the matching button and disable the other
                        ' two. Any other count leaves the buttons as the dialog set them.
                        Select Case Shots
                            Case 1
                                FreeThrowDialogBox1.rb1.Checked = True
                                FreeThrowDialogBox1.rb1.Enabled = True
                                FreeThrowDialogBox1.rb2.Enabled = False
                                FreeThrowDialogBox1.rb3.Enabled = False
                            Case 2
                                FreeThrowDialogBox1.rb2.Checked = True
                                FreeThrowDialogBox1.rb2.Enabled = True
                                FreeThrowDialogBox1.rb1.Enabled = False
                                FreeThrowDialogBox1.rb3.Enabled = False
                            Case 3
                                FreeThrowDialogBox1.rb3.Checked = True
                                FreeThrowDialogBox1.rb3.Enabled = True
                                FreeThrowDialogBox1.rb2.Enabled = False
                                FreeThrowDialogBox1.rb1.Enabled = False
                        End Select
                        FreeThrowDialogBox1.lblNo.Text = CStr(PlayerNo)
                        FreeThrowDialogBox1.lblName.Text = PlayerName
                        FreeThrowDialogBox1.ShowDialog()
                        ' After confirmation, the flag is raised and the free throw is created
                        ' with team A's current score and FreeThrowInfo.TotalAttempts. isCanceled
                        ' is then reset for the next drop.
                        If Not isCanceled Then
                            CndFreeThrowDrop = True
                            TeamAScore = CInt(ScoreSheet.Cells("User.TeamAScore").ResultIU)
                            ActionWindowJ.CreateFreeThrowA(PlayerNo, TeamAScore, FreeThrowInfo.TotalAttempts, ScoreSheet)
                            isCanceled = False
                        End If
                        ' Returns True for any drop on a filled row, whether the dialog was
                        ' confirmed or cancelled.
                        IsFreeThrowInCoordinatesJA = True
                    End If
                    Exit For
                Else
                    ' If the drop is not in this row, the next row's band starts at this row's
                    ' bottom edge.
                    CntY = y1
                End If
            Next
        End If
        ' The dialog is created at the start of every call, so it is disposed here whether or not
        ' it was shown.
        FreeThrowDialogBox1.Dispose()
    End Function

End Class
