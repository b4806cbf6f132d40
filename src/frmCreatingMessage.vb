' Builds two team sheets from the score sheet on the first page of the active Visio drawing,
' inside one undo scope, while this form shows progress text. LoadMessage adds a "Team A" and a
' "Team B" page, drops a team sheet shape on the first and copies it to the second. It then calls
' GetMainInfoA/B to copy match header cells, and LoadPlayersTeamA/B to copy player rows,
' technicals, totals, team fouls and timeouts. Every other shape is found by the name "Sheet."
' plus a fixed offset added to GetMainShapeID of the score sheet or the team sheet. The Position
' methods place starter circles made by CreateCircle over the team sheet grid.
Imports Microsoft.Office.Interop

''' <summary>
''' Progress form: its label shows the current step, and LoadMessage closes it at the end whether
''' the load succeeds or fails.
''' </summary>
Public Class frmCreatingMessage
    ''' <summary>
    ''' Undo scope ID from BeginUndoScope, kept so that both exits of LoadMessage end the same
    ''' scope, one committing it and one discarding it.
    ''' </summary>
    Private ScopeID As Integer
    ''' <summary>
    ''' Runs the whole build in a fixed order: pages and shapes first, then header cells, then
    ''' players. The loaders index Pages(2) and Pages(3), so those pages must exist before they run.
    ''' </summary>
    Public Sub LoadMessage(ByVal Str As String)
        Dim oPgSheet As Visio.Shape
        Dim TeamSheet1 As Visio.Shape = Nothing
        Dim TeamSheet2 As Visio.Shape = Nothing
        Dim vDoc As Visio.Document

        ' The document is read once here, and both new pages are added to it.
        vDoc = visioApplication.ActiveDocument
        Dim Shp As Visio.Shape = Nothing
        Dim ShapeHeader As Visio.Shape = Nothing

        ' Any failure below jumps to L0 and shows Err.Description, including a shape name missing
        ' from Shapes(...). On failure the undo scope is ended without committing, so its changes
        ' are rolled back, and the form is closed.
        On Error GoTo L0

        ' The caller's text is shown first, then replaced by fixed step messages as work goes on.
        lblMessage.Text = Str

        ' The work runs on the form's own thread, so Refresh forces the label to repaint before
        ' the long Visio calls begin.
        Me.Refresh()

        ScopeID = visioApplication.BeginUndoScope("IndividualSheet")

        'Create team 1

        'Add page
        oPgSheet = vDoc.Pages.Add.PageSheet
        ' PrintPageOrientation 2 is Visio's landscape setting, matching the 13 by 8.5 inch page
        ' size set next. The second page gets the same setup.
        oPgSheet.Cells("PrintPageOrientation").Formula = 2
        oPgSheet.Cells("PageWidth").Formula = "13 in"
        oPgSheet.Cells("PageHeight").Formula = "8.5 in"

        ' Assumes the document had exactly one page, the score sheet page, so the new page lands
        ' at index 2. The Team A loaders use Pages(2) and the Team B loaders use Pages(3).
        vDoc.Pages(2).Name = "Team A"

        ZoomExact(visioApplication, 1)

        'Draw team sheet
        TeamSheet1 = Common.DropShape(1, 1, "Team Sheet")


        'Add page
        oPgSheet = vDoc.Pages.Add.PageSheet
        oPgSheet.Cells("PrintPageOrientation").Formula = 2
        oPgSheet.Cells("PageWidth").Formula = "13 in"
        oPgSheet.Cells("PageHeight").Formula = "8.5 in"

        vDoc.Pages(3).Name = "Team B"

        ZoomExact(visioApplication, 1)

        ' The copy gets the same pin as the first team sheet, so both team pages share one layout.
        ' LoadPlayersTeamB relies on the copy's sub-shapes keeping the same ID offsets from
        ' GetMainShapeID(TeamSheet2).
        TeamSheet2 = CopyShape(vDoc, TeamSheet1.Cells("PinX").ResultIU, TeamSheet1.Cells("PinY").ResultIU, TeamSheet1)

        lblMessage.Text = "Loading Team Information..."

        Me.Refresh()

        ' Header cells go in first, before the player and total cells are written by the loaders.
        GetMainInfoA(TeamSheet1)
        GetMainInfoB(TeamSheet2)

        lblMessage.Text = "Loading Team Players..."

        Me.Refresh()

        ' ShapeLoading, and later FoulLoading and TimeoutLoading, are set to True before the
        ' matching cells are written and are not reset anywhere here.
        ShapeLoading = True
        LoadPlayersTeamA(TeamSheet1)
        LoadPlayersTeamB(TeamSheet2)

        visioApplication.EndUndoScope(ScopeID, True)
        Me.Close()

        Exit Sub
L0:

        ' Errors raised inside the called Subs also land here, because they have no handler of
        ' their own and VB passes the error up to this one.
        MsgBox(Err.Description)
        visioApplication.EndUndoScope(ScopeID, False)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Copies nine header cells from the "Score Sheet" shape on page 1 to the Team A sheet. It
    ''' copies the formula text, not the computed result, and does so unconditionally. Only the team
    ''' ID, name and both coach cells read Team-A-specific sources.
    ''' </summary>
    Public Sub GetMainInfoA(ByVal TeamAShape As Visio.Shape)
        Dim shp As Visio.Shape


        shp = visioApplication.ActiveDocument.Pages(1).Shapes("Score Sheet")

        TeamAShape.Cells("User.ConferenceName").Formula = shp.Cells("Prop.ConferenceName").Formula
        TeamAShape.Cells("User.ConferenceID").Formula = shp.Cells("User.ConferenceID").Formula
        TeamAShape.Cells("User.PlaceID").Formula = shp.Cells("User.PlaceID").Formula
        TeamAShape.Cells("User.PlaceName").Formula = shp.Cells("Prop.Place").Formula
        TeamAShape.Cells("User.TeamID").Formula = shp.Cells("User.TeamAID").Formula
        TeamAShape.Cells("User.TeamName").Formula = shp.Cells("Prop.TeamA").Formula
        TeamAShape.Cells("User.GameDate").Formula = shp.Cells("Prop.GameDate").Formula
        TeamAShape.Cells("User.CoachName").Formula = shp.Cells("User.TeamACoach").Formula
        TeamAShape.Cells("User.ACoachName").Formula = shp.Cells("User.TeamAACoach").Formula

    End Sub
    ''' <summary>
    ''' Same mapping as GetMainInfoA, except that team ID, team name and both coach cells come from
    ''' the Team B source cells. The conference, place and date cells are identical on both sheets.
    ''' </summary>
    Public Sub GetMainInfoB(ByVal TeamBShape As Visio.Shape)

        Dim shp As Visio.Shape


        shp = visioApplication.ActiveDocument.Pages(1).Shapes("Score Sheet")

        TeamBShape.Cells("User.ConferenceName").Formula = shp.Cells("Prop.ConferenceName").Formula
        TeamBShape.Cells("User.ConferenceID").Formula = shp.Cells("User.ConferenceID").Formula
        TeamBShape.Cells("User.PlaceID").Formula = shp.Cells("User.PlaceID").Formula
        TeamBShape.Cells("User.PlaceName").Formula = shp.Cells("Prop.Place").Formula
        TeamBShape.Cells("User.TeamID").Formula = shp.Cells("User.TeamBID").Formula
        TeamBShape.Cells("User.TeamName").Formula = shp.Cells("Prop.TeamB").Formula
        TeamBShape.Cells("User.GameDate").Formula = shp.Cells("Prop.GameDate").Formula
        TeamBShape.Cells("User.CoachName").Formula = shp.Cells("User.TeamBCoach").Formula
        TeamBShape.Cells("User.ACoachName").Formula = shp.Cells("User.TeamBACoach").Formula

    End Sub
    ''' <summary>
    ''' Copies Team A data from page 1 into the team sheet on page 2. It copies technicals, up to 17
    ''' player rows, team totals, team fouls per period and timeouts. Each copy is guarded, so an
    ''' empty or zero source leaves the target cell unchanged.
    ''' </summary>
    Public Sub LoadPlayersTeamA(ByVal TeamAShape As Visio.Shape)
        Dim MShape As Visio.Shape = visioApplication.ActiveDocument.Pages(1).Shapes("Score Sheet")
        Dim IDVal As Integer
        ' Shape holding the Team A totals and timeouts on page 1, at offset 690 from the score
        ' sheet's ID.
        Dim TShape As Visio.Shape = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 690 + GetMainShapeID(MShape))
        Dim PlayerNo As Visio.Shape = Nothing
        Dim Name As Visio.Shape = Nothing
        Dim VisIN1 As Visio.Shape = Nothing
        Dim VisIN2 As Visio.Shape = Nothing
        Dim Station As Visio.Shape = Nothing

        Dim PointStart1 As Integer
        Dim PointStart2 As Integer
        Dim PointStart3 As Integer
        Dim VisStart1 As Integer
        Dim VisStart2 As Integer
        Dim FoulStart As Integer
        Dim TotalVal As Integer
        Dim TimeoutB1 As Visio.Shape
        Dim TimeoutB2 As Visio.Shape
        Dim TechnicalComments As Visio.Shape
        Dim TechnicalComments2 As Visio.Shape

        ' Row bases: PointStart1/2/3 are on page 1, counted from the score sheet's ID, and
        ' VisStart1/2, FoulStart and TotalVal are on page 2, counted from the team sheet's ID.
        ' Example: score sheet ID 100 and team sheet ID 2000 give row 5 a name read from Sheet.829
        ' and written to Sheet.2339, and a number read from Sheet.847 and written to Sheet.2390.
        PointStart1 = 724 + GetMainShapeID(MShape)
        PointStart2 = 742 + GetMainShapeID(MShape)

        PointStart3 = 760 + GetMainShapeID(MShape)
        VisStart1 = 334 + GetMainShapeID(TeamAShape)
        VisStart2 = 385 + GetMainShapeID(TeamAShape)

        FoulStart = 351 + GetMainShapeID(TeamAShape)
        TotalVal = 368 + GetMainShapeID(TeamAShape)

        TimeoutB1 = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 720 + GetMainShapeID(MShape))
        TimeoutB2 = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 721 + GetMainShapeID(MShape))

        ' Two technical-comment targets on page 2, filled from the two source shapes at offsets
        ' 720 and 721 on page 1.
        TechnicalComments = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 413 + GetMainShapeID(TeamAShape))

        TechnicalComments2 = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 414 + GetMainShapeID(TeamAShape))

        ' The count is copied only when its result is above zero, and each Technical cell only
        ' when FormulaToString of its formula is non-empty.
        If TimeoutB1.Cells("User.Technicals").ResultIU > 0 Then TechnicalComments.Cells("User.Technicals").Formula = TimeoutB1.Cells("User.Technicals").Formula
        If Not FormulaToString(TimeoutB1.Cells("User.Technical1").Formula) = "" Then TechnicalComments.Cells("User.Technical1").Formula = TimeoutB1.Cells("User.Technical1").Formula
        If Not FormulaToString(TimeoutB1.Cells("User.Technical2").Formula) = "" Then TechnicalComments.Cells("User.Technical2").Formula = TimeoutB1.Cells("User.Technical2").Formula
        If Not FormulaToString(TimeoutB1.Cells("User.Technical3").Formula) = "" Then TechnicalComments.Cells("User.Technical3").Formula = TimeoutB1.Cells("User.Technical3").Formula

        If TimeoutB2.Cells("User.Technicals").ResultIU > 0 Then TechnicalComments2.Cells("User.Technicals").Formula = TimeoutB2.Cells("User.Technicals").Formula
        If Not FormulaToString(TimeoutB2.Cells("User.Technical1").Formula) = "" Then TechnicalComments2.Cells("User.Technical1").Formula = TimeoutB2.Cells("User.Technical1").Formula
        If Not FormulaToString(TimeoutB2.Cells("User.Technical2").Formula) = "" Then TechnicalComments2.Cells("User.Technical2").Formula = TimeoutB2.Cells("User.Technical2").Formula
        If Not FormulaToString(TimeoutB2.Cells("User.Technical3").Formula) = "" Then TechnicalComments2.Cells("User.Technical3").Formula = TimeoutB2.Cells("User.Technical3").Formula
        ' IDVal runs from 0 through 16 inclusive, so 17 consecutive row shapes are read from each
        ' base.
        For IDVal = 0 To 16
            Dim NameShape As Visio.Shape = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & PointStart1 + IDVal)
            Dim NoShape As Visio.Shape = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & PointStart2 + IDVal)
            Dim Shape As Visio.Shape = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & PointStart3 + IDVal)

            ' Rows whose source name is empty are skipped entirely, so their number, half marks,
            ' starter circles, fouls and points are not copied even if set.
            If Not FormulaToString(NameShape.Cells("User.PlayerName").Formula) = "" Then
                Name = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & VisStart1 + IDVal)
                Name.Cells("User.PlayerName").Formula = NameShape.Cells("User.PlayerName").Formula
                PlayerNo = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & VisStart2 + IDVal)
                PlayerNo.Cells("User.PlayerNo").Formula = NoShape.Cells("User.PlayerNo").Formula

                ' CInt rounds ResultIU to even on a .5 tie. A flag reading 1.4 becomes 1 and
                ' passes, while 0.5 becomes 0 and fails.
                If CInt(NoShape.Cells("User.1stHalfIn").ResultIU) = 1 Then
                    VisIN1 = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & FoulStart + IDVal)
                    ' First-half presence marks the row at FoulStart + IDVal, and second-half
                    ' presence marks the row at TotalVal + IDVal.
                    VisIN1.Cells("User.VisIN").Formula = StringToFormula("X")
                End If
                If CInt(NoShape.Cells("User.2ndHalfIn").ResultIU) = 1 Then
                    VisIN2 = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & TotalVal + IDVal)
                    VisIN2.Cells("User.VisIN").Formula = StringToFormula("X")
                End If

                ' A starter gets a new locked circle on page 2 for each flagged half. The row
                ' index and half number decide where PositionStartingShapeCircleA puts it.
                If CInt(NoShape.Cells("User.IsStarting").ResultIU) = 1 Then
                    Station = CreateCircle(0, "3.5 mm", "3.5 mm", "=THEMEGUARD(RGB(0,0,0))", 2)
                    PositionStartingShapeCircleA(TeamAShape, Station, IDVal, 1)
                End If

                If CInt(NoShape.Cells("User.IsStarting2").ResultIU) = 1 Then
                    Station = CreateCircle(0, "3.5 mm", "3.5 mm", "=THEMEGUARD(RGB(0,0,0))", 2)
                    PositionStartingShapeCircleA(TeamAShape, Station, IDVal, 2)
                End If

                ' Text foul cells are copied when non-empty and numeric counts when above zero.
                ' Unsuffixed point cells fill the 1st-half totals, and cells ending in 2 fill the
                ' 2nd-half totals.
                If Not FormulaToString(NoShape.Cells("User.Foul1").Formula) = "" Then PlayerNo.Cells("User.Foul1").Formula = NoShape.Cells("User.Foul1").Formula
                If Not FormulaToString(NoShape.Cells("User.Foul2").Formula) = "" Then PlayerNo.Cells("User.Foul2").Formula = NoShape.Cells("User.Foul2").Formula
                If Not FormulaToString(NoShape.Cells("User.Foul3").Formula) = "" Then PlayerNo.Cells("User.Foul3").Formula = NoShape.Cells("User.Foul3").Formula
                If Not FormulaToString(NoShape.Cells("User.Foul4").Formula) = "" Then PlayerNo.Cells("User.Foul4").Formula = NoShape.Cells("User.Foul4").Formula
                If Not FormulaToString(NoShape.Cells("User.Foul5").Formula) = "" Then PlayerNo.Cells("User.Foul5").Formula = NoShape.Cells("User.Foul5").Formula
                If NoShape.Cells("User.Fouls").ResultIU > 0 Then PlayerNo.Cells("User.TotalFoul").Formula = NoShape.Cells("User.Fouls").Formula
                If NoShape.Cells("User.2Points").ResultIU > 0 Then PlayerNo.Cells("User.1stTotal2P").Formula = NoShape.Cells("User.2Points").Formula
                If NoShape.Cells("User.3Points").ResultIU > 0 Then PlayerNo.Cells("User.1stTotal3P").Formula = NoShape.Cells("User.3Points").Formula
                If NoShape.Cells("User.FT").ResultIU > 0 Then PlayerNo.Cells("User.1stTotalFT").Formula = NoShape.Cells("User.FT").Formula

                If NoShape.Cells("User.2Points2").ResultIU > 0 Then PlayerNo.Cells("User.2ndTotal2P").Formula = NoShape.Cells("User.2Points2").Formula
                If NoShape.Cells("User.3Points2").ResultIU > 0 Then PlayerNo.Cells("User.2ndTotal3P").Formula = NoShape.Cells("User.3Points2").Formula
                If NoShape.Cells("User.FT2").ResultIU > 0 Then PlayerNo.Cells("User.2ndTotalFT").Formula = NoShape.Cells("User.FT2").Formula
            End If
        Next
        'Team total
        If CInt(TShape.Cells("User.1stTotal2P").ResultIU) > 0 Then TeamAShape.Cells("User.1stTotal2P").Formula = TShape.Cells("User.1stTotal2P").Formula
        ' Team totals use CInt before the > 0 test, so a result of 0.4 rounds to 0 and is not
        ' copied.
        If CInt(TShape.Cells("User.2ndTotal2P").ResultIU) > 0 Then TeamAShape.Cells("User.2ndTotal2P").Formula = TShape.Cells("User.2ndTotal2P").Formula
        If CInt(TShape.Cells("User.1stTotal3P").ResultIU) > 0 Then TeamAShape.Cells("User.1stTotal3P").Formula = TShape.Cells("User.1stTotal3P").Formula
        If CInt(TShape.Cells("User.2ndTotal3P").ResultIU) > 0 Then TeamAShape.Cells("User.2ndTotal3P").Formula = TShape.Cells("User.2ndTotal3P").Formula
        If CInt(TShape.Cells("User.1stTotalFT").ResultIU) > 0 Then TeamAShape.Cells("User.1stTotalFT").Formula = TShape.Cells("User.1stTotalFT").Formula
        If CInt(TShape.Cells("User.2ndTotalFT").ResultIU) > 0 Then TeamAShape.Cells("User.2ndTotalFT").Formula = TShape.Cells("User.2ndTotalFT").Formula
        If CInt(TShape.Cells("User.1stTotalPoints").ResultIU) > 0 Then TeamAShape.Cells("User.1stTotalPoints").Formula = TShape.Cells("User.1stTotalPoints").Formula
        If CInt(TShape.Cells("User.2ndTotalPoints").ResultIU) > 0 Then TeamAShape.Cells("User.2ndTotalPoints").Formula = TShape.Cells("User.2ndTotalPoints").Formula
        If CInt(TShape.Cells("User.Total2P").ResultIU) > 0 Then TeamAShape.Cells("User.Total2P").Formula = TShape.Cells("User.Total2P").Formula
        If CInt(TShape.Cells("User.Total3P").ResultIU) > 0 Then TeamAShape.Cells("User.Total3P").Formula = TShape.Cells("User.Total3P").Formula
        If CInt(TShape.Cells("User.TotalFT").ResultIU) > 0 Then TeamAShape.Cells("User.TotalFT").Formula = TShape.Cells("User.TotalFT").Formula
        If CInt(TShape.Cells("User.TotalPoints").ResultIU) > 0 Then TeamAShape.Cells("User.TotalPoints").Formula = TShape.Cells("User.TotalPoints").Formula

        FoulLoading = True
        'Fouls
        If CInt(MShape.Cells("User.1FoulA").ResultIU) > 0 Then TeamAShape.Cells("User.1Foul").Formula = MShape.Cells("User.1FoulA").Formula
        ' Score sheet cells with an "A" suffix map to the team sheet's unsuffixed period-foul
        ' cells.
        If CInt(MShape.Cells("User.2FoulA").ResultIU) > 0 Then TeamAShape.Cells("User.2Foul").Formula = MShape.Cells("User.2FoulA").Formula
        If CInt(MShape.Cells("User.3FoulA").ResultIU) > 0 Then TeamAShape.Cells("User.3Foul").Formula = MShape.Cells("User.3FoulA").Formula
        If CInt(MShape.Cells("User.4FoulA").ResultIU) > 0 Then TeamAShape.Cells("User.4Foul").Formula = MShape.Cells("User.4FoulA").Formula
        If CInt(MShape.Cells("User.TotalFoulA").ResultIU) > 0 Then TeamAShape.Cells("User.TotalFoul").Formula = MShape.Cells("User.TotalFoulA").Formula


        TimeoutLoading = True

        ' Each timeout cell is copied only if its text is non-empty, so timeouts already on the
        ' team sheet stay when the source is blank.
        If Not FormulaToString(TShape.Cells("User.Timeout1").Formula) = "" Then TeamAShape.Cells("User.Timeout1").Formula = TShape.Cells("User.Timeout1").Formula
        If Not FormulaToString(TShape.Cells("User.Timeout2").Formula) = "" Then TeamAShape.Cells("User.Timeout2").Formula = TShape.Cells("User.Timeout2").Formula
        If Not FormulaToString(TShape.Cells("User.Timeout3").Formula) = "" Then TeamAShape.Cells("User.Timeout3").Formula = TShape.Cells("User.Timeout3").Formula
        If Not FormulaToString(TShape.Cells("User.Timeout4").Formula) = "" Then TeamAShape.Cells("User.Timeout4").Formula = TShape.Cells("User.Timeout4").Formula
        If Not FormulaToString(TShape.Cells("User.Timeout5").Formula) = "" Then TeamAShape.Cells("User.Timeout5").Formula = TShape.Cells("User.Timeout5").Formula
        If Not FormulaToString(TShape.Cells("User.Timeout6").Formula) = "" Then TeamAShape.Cells("User.Timeout6").Formula = TShape.Cells("User.Timeout6").Formula

    End Sub
    ''' <summary>
    ''' Mirrors LoadPlayersTeamA for Team B. It reads page 1 shapes at offsets 876, 916, 934, 912
    ''' and 913 from the score sheet's ID and writes to page 3. The team-sheet offsets match Team
    ''' A's because page 3 holds a copy of the same sheet.
    ''' </summary>
    Public Sub LoadPlayersTeamB(ByVal TeamBShape As Visio.Shape)
        Dim MainShape As Visio.Shape = visioApplication.ActiveDocument.Pages(1).Shapes("Score Sheet")
        Dim PointStart1 As Integer
        Dim PointStart2 As Integer

        Dim VisStart1 As Integer
        Dim VisStart2 As Integer
        Dim FoulStart As Integer
        Dim TotalVal As Integer

        Dim IDVal As Integer
        ' Shape holding the Team B totals and timeouts on page 1.
        Dim TShape As Visio.Shape = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 876 + GetMainShapeID(MainShape))

        Dim PlayerNo As Visio.Shape = Nothing
        Dim Name As Visio.Shape = Nothing
        Dim VisIN1 As Visio.Shape = Nothing
        Dim VisIN2 As Visio.Shape = Nothing
        Dim Station As Visio.Shape = Nothing
        Dim TimeoutA1 As Visio.Shape
        Dim TimeoutA2 As Visio.Shape
        Dim TechnicalComments As Visio.Shape
        Dim TechnicalComments2 As Visio.Shape

        ' Only two source row bases are used here, one for names and one for numbers with their
        ' foul, point, half and starter cells.
        PointStart1 = 916 + GetMainShapeID(MainShape)
        PointStart2 = 934 + GetMainShapeID(MainShape)
        VisStart1 = 334 + GetMainShapeID(TeamBShape)
        VisStart2 = 385 + GetMainShapeID(TeamBShape)

        FoulStart = 351 + GetMainShapeID(TeamBShape)
        TotalVal = 368 + GetMainShapeID(TeamBShape)

        TimeoutA1 = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 912 + GetMainShapeID(MainShape))
        TimeoutA2 = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 913 + GetMainShapeID(MainShape))

        ' The technical-comment targets are on page 3, the Team B page.
        TechnicalComments = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 413 + GetMainShapeID(TeamBShape))

        TechnicalComments2 = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 414 + GetMainShapeID(TeamBShape))

        If TimeoutA1.Cells("User.Technicals").ResultIU > 0 Then TechnicalComments.Cells("User.Technicals").Formula = TimeoutA1.Cells("User.Technicals").Formula
        If Not FormulaToString(TimeoutA1.Cells("User.Technical1").Formula) = "" Then TechnicalComments.Cells("User.Technical1").Formula = TimeoutA1.Cells("User.Technical1").Formula
        If Not FormulaToString(TimeoutA1.Cells("User.Technical2").Formula) = "" Then TechnicalComments.Cells("User.Technical2").Formula = TimeoutA1.Cells("User.Technical2").Formula
        If Not FormulaToString(TimeoutA1.Cells("User.Technical3").Formula) = "" Then TechnicalComments.Cells("User.Technical3").Formula = TimeoutA1.Cells("User.Technical3").Formula

        If TimeoutA2.Cells("User.Technicals").ResultIU > 0 Then TechnicalComments2.Cells("User.Technicals").Formula = TimeoutA2.Cells("User.Technicals").Formula
        If Not FormulaToString(TimeoutA2.Cells("User.Technical1").Formula) = "" Then TechnicalComments2.Cells("User.Technical1").Formula = TimeoutA2.Cells("User.Technical1").Formula
        If Not FormulaToString(TimeoutA2.Cells("User.Technical2").Formula) = "" Then TechnicalComments2.Cells("User.Technical2").Formula = TimeoutA2.Cells("User.Technical2").Formula
        If Not FormulaToString(TimeoutA2.Cells("User.Technical3").Formula) = "" Then TechnicalComments2.Cells("User.Technical3").Formula = TimeoutA2.Cells("User.Technical3").Formula
        ' Same 17-row walk as Team A, with the same rule that skips a row whose name is empty.
        For IDVal = 0 To 16
            Dim NameShape As Visio.Shape = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & PointStart1 + IDVal)
            Dim NoShape As Visio.Shape = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & PointStart2 + IDVal)

            If Not FormulaToString(NameShape.Cells("User.PlayerName").Formula) = "" Then
                Name = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & VisStart1 + IDVal)
                Name.Cells("User.PlayerName").Formula = NameShape.Cells("User.PlayerName").Formula
                PlayerNo = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & VisStart2 + IDVal)
                PlayerNo.Cells("User.PlayerNo").Formula = NoShape.Cells("User.PlayerNo").Formula

                If CInt(NoShape.Cells("User.1stHalfIn").ResultIU) = 1 Then
                    VisIN1 = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & FoulStart + IDVal)
                    VisIN1.Cells("User.VisIN").Formula = StringToFormula("X")
                End If
                If CInt(NoShape.Cells("User.2ndHalfIn").ResultIU) = 1 Then
                    VisIN2 = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & TotalVal + IDVal)
                    VisIN2.Cells("User.VisIN").Formula = StringToFormula("X")
                End If

                If CInt(NoShape.Cells("User.IsStarting").ResultIU) = 1 Then
                    ' The circle is created on page 3 so that it sits on the Team B sheet.
                    Station = CreateCircle(0, "3.5 mm", "3.5 mm", "=THEMEGUARD(RGB(0,0,0))", 3)
                    PositionStartingShapeCircleB(TeamBShape, Station, IDVal, 1)
                End If
                If CInt(NoShape.Cells("User.IsStarting2").ResultIU) = 1 Then
                    Station = CreateCircle(0, "3.5 mm", "3.5 mm", "=THEMEGUARD(RGB(0,0,0))", 3)
                    PositionStartingShapeCircleB(TeamBShape, Station, IDVal, 2)
                End If


                If Not FormulaToString(NoShape.Cells("User.Foul1").Formula) = "" Then PlayerNo.Cells("User.Foul1").Formula = NoShape.Cells("User.Foul1").Formula
                If Not FormulaToString(NoShape.Cells("User.Foul2").Formula) = "" Then PlayerNo.Cells("User.Foul2").Formula = NoShape.Cells("User.Foul2").Formula
                If Not FormulaToString(NoShape.Cells("User.Foul3").Formula) = "" Then PlayerNo.Cells("User.Foul3").Formula = NoShape.Cells("User.Foul3").Formula
                If Not FormulaToString(NoShape.Cells("User.Foul4").Formula) = "" Then PlayerNo.Cells("User.Foul4").Formula = NoShape.Cells("User.Foul4").Formula
                If Not FormulaToString(NoShape.Cells("User.Foul5").Formula) = "" Then PlayerNo.Cells("User.Foul5").Formula = NoShape.Cells("User.Foul5").Formula
                If NoShape.Cells("User.Fouls").ResultIU > 0 Then PlayerNo.Cells("User.TotalFoul").Formula = NoShape.Cells("User.Fouls").Formula
                If NoShape.Cells("User.2Points").ResultIU > 0 Then PlayerNo.Cells("User.1stTotal2P").Formula = NoShape.Cells("User.2Points").Formula
                If NoShape.Cells("User.3Points").ResultIU > 0 Then PlayerNo.Cells("User.1stTotal3P").Formula = NoShape.Cells("User.3Points").Formula
                If NoShape.Cells("User.FT").ResultIU > 0 Then PlayerNo.Cells("User.1stTotalFT").Formula = NoShape.Cells("User.FT").Formula

                If NoShape.Cells("User.2Points2").ResultIU > 0 Then PlayerNo.Cells("User.2ndTotal2P").Formula = NoShape.Cells("User.2Points2").Formula
                If NoShape.Cells("User.3Points2").ResultIU > 0 Then PlayerNo.Cells("User.2ndTotal3P").Formula = NoShape.Cells("User.3Points2").Formula
                If NoShape.Cells("User.FT2").ResultIU > 0 Then PlayerNo.Cells("User.2ndTotalFT").Formula = NoShape.Cells("User.FT2").Formula
            End If
        Next

        ' Team B totals follow the same CInt > 0 guard as Team A.
        If CInt(TShape.Cells("User.1stTotal2P").ResultIU) > 0 Then TeamBShape.Cells("User.1stTotal2P").Formula = TShape.Cells("User.1stTotal2P").Formula
        If CInt(TShape.Cells("User.2ndTotal2P").ResultIU) > 0 Then TeamBShape.Cells("User.2ndTotal2P").Formula = TShape.Cells("User.2ndTotal2P").Formula
        If CInt(TShape.Cells("User.1stTotal3P").ResultIU) > 0 Then TeamBShape.Cells("User.1stTotal3P").Formula = TShape.Cells("User.1stTotal3P").Formula
        If CInt(TShape.Cells("User.2ndTotal3P").ResultIU) > 0 Then TeamBShape.Cells("User.2ndTotal3P").Formula = TShape.Cells("User.2ndTotal3P").Formula
        If CInt(TShape.Cells("User.1stTotalFT").ResultIU) > 0 Then TeamBShape.Cells("User.1stTotalFT").Formula = TShape.Cells("User.1stTotalFT").Formula
        If CInt(TShape.Cells("User.2ndTotalFT").ResultIU) > 0 Then TeamBShape.Cells("User.2ndTotalFT").Formula = TShape.Cells("User.2ndTotalFT").Formula
        If CInt(TShape.Cells("User.1stTotalPoints").ResultIU) > 0 Then TeamBShape.Cells("User.1stTotalPoints").Formula = TShape.Cells("User.1stTotalPoints").Formula
        If CInt(TShape.Cells("User.2ndTotalPoints").ResultIU) > 0 Then TeamBShape.Cells("User.2ndTotalPoints").Formula = TShape.Cells("User.2ndTotalPoints").Formula
        If CInt(TShape.Cells("User.Total2P").ResultIU) > 0 Then TeamBShape.Cells("User.Total2P").Formula = TShape.Cells("User.Total2P").Formula
        If CInt(TShape.Cells("User.Total3P").ResultIU) > 0 Then TeamBShape.Cells("User.Total3P").Formula = TShape.Cells("User.Total3P").Formula
        If CInt(TShape.Cells("User.TotalFT").ResultIU) > 0 Then TeamBShape.Cells("User.TotalFT").Formula = TShape.Cells("User.TotalFT").Formula
        If CInt(TShape.Cells("User.TotalPoints").ResultIU) > 0 Then TeamBShape.Cells("User.TotalPoints").Formula = TShape.Cells("User.TotalPoints").Formula

        FoulLoading = True
        ' Score sheet cells with a "B" suffix supply the Team B period fouls.
        If CInt(MainShape.Cells("User.1FoulB").ResultIU) > 0 Then TeamBShape.Cells("User.1Foul").Formula = MainShape.Cells("User.1FoulB").Formula
        If CInt(MainShape.Cells("User.2FoulB").ResultIU) > 0 Then TeamBShape.Cells("User.2Foul").Formula = MainShape.Cells("User.2FoulB").Formula
        If CInt(MainShape.Cells("User.3FoulB").ResultIU) > 0 Then TeamBShape.Cells("User.3Foul").Formula = MainShape.Cells("User.3FoulB").Formula
        If CInt(MainShape.Cells("User.4FoulB").ResultIU) > 0 Then TeamBShape.Cells("User.4Foul").Formula = MainShape.Cells("User.4FoulB").Formula
        If CInt(MainShape.Cells("User.TotalFoulB").ResultIU) > 0 Then TeamBShape.Cells("User.TotalFoul").Formula = MainShape.Cells("User.TotalFoulB").Formula


        TimeoutLoading = True

        If Not FormulaToString(TShape.Cells("User.Timeout1").Formula) = "" Then TeamBShape.Cells("User.Timeout1").Formula = TShape.Cells("User.Timeout1").Formula
        If Not FormulaToString(TShape.Cells("User.Timeout2").Formula) = "" Then TeamBShape.Cells("User.Timeout2").Formula = TShape.Cells("User.Timeout2").Formula
        If Not FormulaToString(TShape.Cells("User.Timeout3").Formula) = "" Then TeamBShape.Cells("User.Timeout3").Formula = TShape.Cells("User.Timeout3").Formula
        If Not FormulaToString(TShape.Cells("User.Timeout4").Formula) = "" Then TeamBShape.Cells("User.Timeout4").Formula = TShape.Cells("User.Timeout4").Formula
        If Not FormulaToString(TShape.Cells("User.Timeout5").Formula) = "" Then TeamBShape.Cells("User.Timeout5").Formula = TShape.Cells("User.Timeout5").Formula
        If Not FormulaToString(TShape.Cells("User.Timeout6").Formula) = "" Then TeamBShape.Cells("User.Timeout6").Formula = TShape.Cells("User.Timeout6").Formula

    End Sub
    ''' <summary>
    ''' Places a starter circle over row Index of the Team A sheet grid on page 2, measuring from
    ''' the sheet's top-left corner with widths and heights of template sub-shapes. Worked example:
    ''' sheet pin (6.5, 4.25) with size 12 by 8 gives a corner at (0.5, 8.25). Name width 2 and
    ''' number width 0.5 put half 1 at x = 2.75. Heights 0.5, 0.3, 0.4 and a row height of 0.2 put
    ''' Index 3 at y = 8.25 - 1.3 - 0.6 = 6.35.
    ''' </summary>
    Public Sub PositionStartingShapeCircleA(ByVal TeamAShape As Visio.Shape, ByVal CircleShape As Visio.Shape, ByVal Index As Integer, ByVal HalfPeriod As Integer)
        Dim Player1EmptyCircleAShape As Visio.Shape = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 493 + GetMainShapeID(TeamAShape))
        Dim JNSA As Visio.Shape = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 2 + GetMainShapeID(TeamAShape))
        Dim NameShapeA As Visio.Shape = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 484 + GetMainShapeID(TeamAShape))
        Dim NoShapeA As Visio.Shape = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 485 + GetMainShapeID(TeamAShape))
        Dim VisINShape As Visio.Shape = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 351 + GetMainShapeID(TeamAShape))
        Dim OffsetX As Double
        Dim OffsetY As Double
        Dim NewPinX As Double
        Dim NewPinY As Double
        Dim YVal As Double
        Dim Offset As Double
        ' The corner is taken as pin minus half the width and pin plus half the height, which
        ' treats the pin as the centre and y as growing upward.
        OffsetX = (TeamAShape.Cells("PinX").ResultIU) - (TeamAShape.Cells("Width").ResultIU / 2)
        OffsetY = (TeamAShape.Cells("PinY").ResultIU) + (TeamAShape.Cells("Height").ResultIU / 2)
        ' HalfPeriod 1 centres the circle in the column right after the name column. Any other
        ' value moves it one number-column width further right.
        If HalfPeriod = 1 Then
            NewPinX = OffsetX + NameShapeA.Cells("Width").ResultIU + NoShapeA.Cells("Width").ResultIU / 2
        Else
            NewPinX = OffsetX + NameShapeA.Cells("Width").ResultIU + NoShapeA.Cells("Width").ResultIU + (NoShapeA.Cells("Width").ResultIU / 2)
        End If
        'Add up all heights
        NewPinY = Player1EmptyCircleAShape.Cells("Height").ResultIU + JNSA.Cells("Height").ResultIU + NameShapeA.Cells("Height").ResultIU + VisINShape.Cells("Height").ResultIU / 2
        ' Each Index moves one row height down, using the height of the first-half mark shape as
        ' the row pitch.
        Offset = VisINShape.Cells("Height").ResultIU * Index
        YVal = OffsetY - NewPinY - Offset
        ' The Double results are in internal units (inches), and assigning them to Formula stores
        ' them as plain numbers.
        CircleShape.Cells("Pinx").Formula = NewPinX
        CircleShape.Cells("Piny").Formula = YVal
    End Sub
    ''' <summary>
    ''' Same placement rule as PositionStartingShapeCircleA, but it reads the template sub-shapes
    ''' from page 3 for the Team B sheet.
    ''' </summary>
    Public Sub PositionStartingShapeCircleB(ByVal TeamBShape As Visio.Shape, ByVal CircleShape As Visio.Shape, ByVal Index As Integer, ByVal HalfPeriod As Integer)
        Dim Player1EmptyCircleBShape As Visio.Shape = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 493 + GetMainShapeID(TeamBShape))
        Dim JNSB As Visio.Shape = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 2 + GetMainShapeID(TeamBShape))
        Dim NameShapeB As Visio.Shape = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 484 + GetMainShapeID(TeamBShape))
        Dim NoShapeB As Visio.Shape = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 485 + GetMainShapeID(TeamBShape))
        Dim VisINShape As Visio.Shape = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 351 + GetMainShapeID(TeamBShape))
        Dim OffsetX As Double
        Dim OffsetY As Double
        Dim NewPinX As Double
        Dim NewPinY As Double
        Dim YVal As Double
        Dim Offset As Double
        OffsetX = (TeamBShape.Cells("PinX").ResultIU) - (TeamBShape.Cells("Width").ResultIU / 2)
        OffsetY = (TeamBShape.Cells("PinY").ResultIU) + (TeamBShape.Cells("Height").ResultIU / 2)
        If HalfPeriod = 1 Then
            NewPinX = OffsetX + NameShapeB.Cells("Width").ResultIU + NoShapeB.Cells("Width").ResultIU / 2
        Else
            NewPinX = OffsetX + NameShapeB.Cells("Width").ResultIU + NoShapeB.Cells("Width").ResultIU + (NoShapeB.Cells("Width").ResultIU / 2)
        End If
        'Add up all heights
        NewPinY = Player1EmptyCircleBShape.Cells("Height").ResultIU + JNSB.Cells("Height").ResultIU + NameShapeB.Cells("Height").ResultIU + VisINShape.Cells("Height").ResultIU / 2
        Offset = VisINShape.Cells("Height").ResultIU * Index
        YVal = OffsetY - NewPinY - Offset
        CircleShape.Cells("Pinx").Formula = NewPinX
        CircleShape.Cells("Piny").Formula = YVal
    End Sub

    ''' <summary>
    ''' Draws a circle on the given page index and styles it from the string arguments through
    ''' StringToFormula. The callers pass fill pattern 0, which in Visio means no fill, so the grid
    ''' stays visible beneath it.
    ''' </summary>
    Public Function CreateCircle(ByVal FillPattern As Integer, ByVal xrad As String, ByVal yrad As String, ByVal LineColor As String, ByVal Page As Integer) As Visio.Shape
        Dim ShapeX As Microsoft.Office.Interop.Visio.Shape = drawCircleShape(visioApplication.ActiveDocument.Pages(Page))
        ShapeX.Cells("FillPattern").Formula = FillPattern
        ShapeX.Cells("Width").Formula = StringToFormula(xrad)
        ShapeX.Cells("Height").Formula = StringToFormula(xrad)
        ShapeX.Cells("LineColor").Formula = StringToFormula(LineColor)

        ' The locks block moving, resizing, rotating, deleting, selecting and text editing from
        ' the Visio interface. The caller still sets the pin afterwards by writing the cells from
        ' code.
        ShapeX.Cells("LockWidth").Formula = 1
        ShapeX.Cells("LockHeight").Formula = 1
        ShapeX.Cells("LockMoveX").Formula = 1
        ShapeX.Cells("LockMoveY").Formula = 1
        ShapeX.Cells("LockRotate").Formula = 1

        ShapeX.Cells("LockDelete").Formula = 1
        ShapeX.Cells("LockSelect").Formula = 1
        ShapeX.Cells("LockTextEdit").Formula = 1

        Return ShapeX
    End Function
    ''' <summary>
    ''' Duplicates a shape through the clipboard and moves the pasted result to the given pin.
    ''' Whatever the clipboard held before is replaced.
    ''' </summary>
    Public Function CopyShape(ByVal Document As Visio.Document, ByVal pinX As Double, ByVal pinY As Double, ByVal Shape As Visio.Shape) As Visio.Shape
        Dim shapeIndex As Visio.Shape = Shape
        Dim shp As Visio.Shape
        Shape.Copy(Visio.VisCutCopyPasteCodes.visCopyPasteNormal)
        visioApplication.ActivePage.Paste(Visio.VisCutCopyPasteCodes.visCopyPasteNormal)
        ' Page.Paste leaves the pasted shapes selected, and this loop reads them back from the
        ' active window's selection, so the paste goes to the page the window shows: the page just added.
        ' If the selection is empty, the loop never runs and the source Shape is returned unmoved.
        ' If it holds several shapes, all of them get the same pin and the last one is returned.
        For Each shp In visioApplication.ActiveWindow.Selection
            shapeIndex = shp
            ' The pin values are the caller's ResultIU numbers in internal units, so the copy
            ' lands at the same spot as the source on its own page.
            shapeIndex.Cells("PinX").Formula = pinX
            shapeIndex.Cells("PinY").Formula = pinY

        Next

        Return shapeIndex
    End Function
    Private Sub frmCreatingMessage_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
