Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Tools.Ribbon
Partial Public NotInheritable Class BasketballAddIn
    Inherits Microsoft.Office.Tools.AddIn

    ''' <summary>
    ''' Handles a changed cell and copies its value to the matching shapes on the other pages. It
    ''' routes first on Choice, then on the master name that GetShapeName returns, then on the page
    ''' name, then on the cell name. The writes below change cells too, so they can raise this event
    ''' again; each nested call is routed by its own target's shape, page and cell name.
    ''' </summary>
    Private Sub Application_CellChanged(ByVal Cell As Microsoft.Office.Interop.Visio.Cell) Handles Application.CellChanged
        'Update any data that needs updating
        Dim AddnlShp As Visio.Shape
        ' Day fractions compared in the Prop.GameDate case: the rebuilt game time and the noon
        ' cut-off, both as ToOADate values between 0 and 1.
        Dim timeValDbl, timeComparisonDbl As Double
        ' Noon is set once below, while timeFinal is rebuilt from hour and minute twice per
        ' Prop.GameDate change, once for each page pass.
        Dim Noon, timeFinal As Date
        ' Hour of the game time, 0 to 23, taken from the cell result before the time text is
        ' rebuilt.
        Dim hrs As Integer
        ' This lookup runs before On Error is set, so a failure here is not routed to L0. Every
        ' later offset lookup in the Choice = 1 branch is relative to this shape.
        Dim MainShape As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item(ShapeScoreSheet)
        ' Minute of the game time, 0 to 59. Seconds are not read anywhere, so 10:30:45 is compared
        ' as 10:30.
        Dim min As Integer
        ' Partner of AddnlShp in each LinePattern pair. In every pair written below the two shapes
        ' get opposite values, one 1 and one 0.
        Dim comp As Visio.Shape
        ' ShapeName is the raw instance name such as "Sheet.790". MainShapeName drives the Choice
        ' = 1 routing and ShapeShort drives the other branch, although both hold the same
        ' GetShapeName result.
        Dim ShapeName, ShapeShort, MainShapeName As String
        ' Reused as the current write target in almost every branch. Because it starts at Nothing,
        ' a write reached with no matching page name raises and ends at L0.
        Dim shpTemp As Visio.Shape = Nothing
        Dim SmallestShape As Visio.Shape = Nothing
        Dim AddnlShpTemp As Visio.Shape = Nothing
        AddnlShp = Nothing
        comp = Nothing
        ' A time-only Date literal, used as the noon cut-off. Its ToOADate is 0.5, because .NET
        ' treats a value under one day as a time of day.
        Noon = #12:00:00 PM#
        ' Any runtime error after this point jumps to L0 and ends the handler quietly. Targets
        ' written before the error keep their new values and the rest are skipped, so a missing
        ' "Sheet.N" lookup leaves the copies only partly updated.
        On Error GoTo L0
        ' The full instance name is used only in the score sheet page branch, where it tells the
        ' team A and team B lineup shapes apart.
        ShapeName = Cell.Shape.Name
        ' Routing key for the Choice = 1 branch. A shape whose GetShapeName result matches none of
        ' the tested names falls through to the page-name tests further down.
        MainShapeName = GetShapeName(Cell.Shape.Name)
        ' Same value as MainShapeName, kept as the Select Case key of the branch taken when Choice
        ' is not 1.
        ShapeShort = GetShapeName(Cell.Shape.Name)
        ' Foul counts capped at 4, used as loop bounds for the redraw loops while FoulLoading is
        ' set.
        Dim ShapeFoulNo As Integer
        Dim ShapeFoulNo1 As Integer
        ' Page index for companion lookups in the points, foul and timeout branches: 2, 3 or 4
        ' chosen by page name, and 0 when no name matches.
        Dim ShapeIdNo As Integer
        ' Shape ID of the points shape. Its companions are found from ID + 1 upward.
        Dim ShapeID As Integer
        ' Shape ID of the foul shape, whose companions sit at ID + 1 and ID + 2.
        Dim ShapeFoul As Integer
        ' Shape ID of the timeout shape, the base for its three companions.
        Dim ShapeBiginID As Integer
        ' ShapeNo is the changed shape's ID, tested against the player-row ranges. ShapeNo1 is the
        ' player number read from that row's User.PlayerNo cell.
        Dim ShapeNo As Integer
        Dim ShapeNo1 As Integer
        ' Shape ID of a free-throw shape. Shot N writes to the shape at ID + N.
        Dim ShapeShot As Integer
        ' Team sheet on page 2 or 3. Its GetMainShapeID result offsets the player-row and
        ' technical-foul IDs.
        Dim ShapeTemp As Visio.Shape

        ' With 1, routing goes first by master name and then by page name. Any other value routes
        ' only by master name, through ShapeShort.
        If Choice = 1 Then
            ' Only the score sheet master is handled here, and its cell names select which copies
            ' are written.
            If MainShapeName = ShapeScoreSheet Then
                ' Cell names that are not listed fall out of the Select without any write.
                Select Case Cell.Name
                    Case "Prop.ConferenceName"
                        ' Targets are named "Sheet." plus a fixed offset plus
                        ' GetMainShapeID(MainShape). If that returns 100, this writes "Sheet.131",
                        ' and Prop.Place below writes "Sheet.135". Renumbering shapes on page 1
                        ' breaks every offset in this branch.
                        shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 31 + GetMainShapeID(MainShape))
                        ' Assigning Formula copies the formula text, not its evaluated result. A
                        ' formula that refers to other cells is therefore evaluated in the target
                        ' shape.
                        shpTemp.Cells("User.TextValue").Formula = Cell.Formula

                        ' Pages 2 to 4 each hold their own Sheet.4, because shape names are unique
                        ' only within a page. Each copy gets the name in User.VisText rather than
                        ' User.TextValue.
                        shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 4)
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 4)
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 4)
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula
                    ' Writes the date to two page 1 shapes. Then, for pages 2 and 3, it copies the
                    ' date to Sheet.7 and Sheet.8 and sets the Sheet.14 and Sheet.15 line patterns
                    ' from the time of day. Page 4 gets the patterns twice and its text copies
                    ' last.
                    Case "Prop.GameDate"

                        ' The sum is worked out before the concatenation because & binds more
                        ' loosely than +. With GetMainShapeID returning 100 the name is
                        ' "Sheet.1168", not "Sheet.1068100".
                        shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1068 + GetMainShapeID(MainShape))
                        shpTemp.Cells("User.TimeVal").Formula = Cell.Formula

                        ' The neighbouring offset 1069 takes the same formula, this time in
                        ' User.Date.
                        shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1069 + GetMainShapeID(MainShape))
                        shpTemp.Cells("User.Date").Formula = Cell.Formula

                        ' Sheet.7 and Sheet.8 on page 2 both receive the full date formula.
                        ' Neither one is cut down to only a date or only a time here.
                        shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 7)
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 8)
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula

                        ' Cell.ResultIU is read as an OLE Automation date. Only the hour and
                        ' minute are kept, which drops the date and the seconds.
                        hrs = Hour(Date.FromOADate(Cell.ResultIU))
                        min = Minute(Date.FromOADate(Cell.ResultIU))

                        ' Rebuilds a time-only value from text, for example "9:5" for 09:05, so
                        ' that both sides of the comparison are times of day. 10:30 gives 0.4375,
                        ' which is below 0.5 and takes the first branch.
                        timeFinal = CDate(hrs & ":" & min)

                        ' With a game time of 14:15 this is 0.59375, which is not below 0.5, so
                        ' the from-noon branch runs.
                        timeValDbl = timeFinal.ToOADate
                        ' Recomputed on each pass although Noon does not change, so the value is
                        ' always 0.5.
                        timeComparisonDbl = Noon.ToOADate

                        ' Before noon, Sheet.14 gets LinePattern 1 and Sheet.15 gets 0. From noon
                        ' on it is the reverse, and exactly 12:00 counts as afternoon. Page 4 is
                        ' set in both this block and the later one for page 3, with the same
                        ' values.
                        If timeValDbl < timeComparisonDbl Then
                            ' Sheet.14 takes the before-noon mark and Sheet.15 the from-noon mark,
                            ' judging by which one gets LinePattern 1 in each branch.
                            AddnlShp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 14)
                            comp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 15)
                            ' The integer becomes the formula text "1". In the ShapeSheet,
                            ' LinePattern 1 draws a solid line and 0 draws none.
                            AddnlShp.Cells("LinePattern").Formula = 1
                            comp.Cells("LinePattern").Formula = 0
                            ' Page 4 is updated inside the page 2 block too, so it matches page 2
                            ' until the page 3 block writes the same result over it.
                            AddnlShp = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 14)
                            comp = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 15)
                            AddnlShp.Cells("LinePattern").Formula = 1
                            comp.Cells("LinePattern").Formula = 0
                        Else
                            ' Noon or later: the pattern values swap, so Sheet.15 shows its line
                            ' and Sheet.14 is hidden.
                            AddnlShp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 14)
                            comp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 15)
                            AddnlShp.Cells("LinePattern").Formula = 0
                            comp.Cells("LinePattern").Formula = 1
                            AddnlShp = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 14)
                            comp = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 15)
                            AddnlShp.Cells("LinePattern").Formula = 0
                            comp.Cells("LinePattern").Formula = 1
                        End If


                        ' The page 3 block uses the same shape names and cells as the page 2
                        ' block.
                        shpTemp = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 7)
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 8)
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula

                        ' The page 3 pass rebuilds the time the same way as the page 2 pass. An
                        ' edit to the time rule has to be made in both passes to keep them in
                        ' step.
                        hrs = Hour(Date.FromOADate(Cell.ResultIU))
                        min = Minute(Date.FromOADate(Cell.ResultIU))

                        timeFinal = CDate(hrs & ":" & min)

                        timeValDbl = timeFinal.ToOADate
                        timeComparisonDbl = Noon.ToOADate

                        ' Same rule as the page 2 pass. Only times strictly before 0.5 take this
                        ' branch, so 11:59 does and 12:00 does not.
                        If timeValDbl < timeComparisonDbl Then
                            AddnlShp = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 14)
                            comp = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 15)
                            AddnlShp.Cells("LinePattern").Formula = 1
                            comp.Cells("LinePattern").Formula = 0
                            AddnlShp = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 14)
                            comp = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 15)
                            AddnlShp.Cells("LinePattern").Formula = 1
                            comp.Cells("LinePattern").Formula = 0
                        Else
                            AddnlShp = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 14)
                            comp = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 15)
                            AddnlShp.Cells("LinePattern").Formula = 0
                            comp.Cells("LinePattern").Formula = 1
                            AddnlShp = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 14)
                            comp = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 15)
                            AddnlShp.Cells("LinePattern").Formula = 0
                            comp.Cells("LinePattern").Formula = 1
                        End If

                        ' The page 4 text copies come after both pattern blocks, so they are the
                        ' last writes of this case.
                        shpTemp = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 7)
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 8)
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula
                    ' Place follows the conference name layout: page 1 at offset 35 in
                    ' User.TextValue, and Sheet.10 on pages 2 to 4 in User.VisText.
                    Case "Prop.Place"

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 35 + GetMainShapeID(MainShape))
                        shpTemp.Cells("User.TextValue").Formula = Cell.Formula

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 10)
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 10)
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 10)
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula

                    ' Umpire goes to page 1 and to Sheet.4 on page 5. That is a different shape
                    ' from the Sheet.4 copies on pages 2 to 4.
                    Case "Prop.Umpire"

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1071 + GetMainShapeID(MainShape))
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 4)
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula
                    ' Secondary is written to page 1 offset 1072 and to page 5 Sheet.5, the
                    ' neighbour of the umpire copy.
                    Case "Prop.Secondary"

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1072 + GetMainShapeID(MainShape))
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 5)
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula
                    ' ScoreKeeper, Scorer, TimeKeeper and 24SecOptr each have a single copy on
                    ' page 1, at consecutive offsets 1073 to 1076.
                    Case "Prop.ScoreKeeper"

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1073 + GetMainShapeID(MainShape))
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula

                    Case "Prop.Scorer"

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1074 + GetMainShapeID(MainShape))
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula

                    Case "Prop.TimeKeeper"

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1075 + GetMainShapeID(MainShape))
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula

                    Case "Prop.24SecOptr"

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1076 + GetMainShapeID(MainShape))
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula

                    ' Team A's name goes to five places: two page 1 shapes, Sheet.492 on page 2,
                    ' Sheet.487 on page 4 and Sheet.9 on page 5.
                    Case "Prop.TeamA"

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1087 + GetMainShapeID(MainShape))
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula

                        ' Offset 1091 receives the name in User.TeamName rather than User.VisText.
                        ' The page 2 target below uses the same cell name.
                        shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1091 + GetMainShapeID(MainShape))
                        shpTemp.Cells("User.TeamName").Formula = Cell.Formula
                        shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 492)
                        shpTemp.Cells("User.TeamName").Formula = Cell.Formula

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 487)
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 9)
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula

                    ' Mirrors Prop.TeamA with offsets 1088 and 1092, page 3 in place of page 2,
                    ' Sheet.493 on page 4 and Sheet.10 on page 5.
                    Case "Prop.TeamB"

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1088 + GetMainShapeID(MainShape))
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1092 + GetMainShapeID(MainShape))
                        shpTemp.Cells("User.TeamName").Formula = Cell.Formula

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 492)
                        shpTemp.Cells("User.TeamName").Formula = Cell.Formula

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 493)
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 10)
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula

                    ' The coach name fills User.CoachName on page 1, User.PlayerName on page 2
                    ' Sheet.411 and User.Name on page 4 Sheet.464. Each target uses a different
                    ' cell name.
                    Case "User.TeamACoach"

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 874 + GetMainShapeID(MainShape))
                        shpTemp.Cells("User.CoachName").Formula = Cell.Formula

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 411)
                        shpTemp.Cells("User.PlayerName").Formula = Cell.Formula

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 464)
                        shpTemp.Cells("User.Name").Formula = Cell.Formula

                    ' Team B's coach uses offset 1066 on page 1, page 3 Sheet.411 and page 4
                    ' Sheet.1013. The page 4 IDs are therefore not a fixed step from the Team A
                    ' ones.
                    Case "User.TeamBCoach"

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1066 + GetMainShapeID(MainShape))
                        shpTemp.Cells("User.CoachName").Formula = Cell.Formula

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 411)
                        shpTemp.Cells("User.PlayerName").Formula = Cell.Formula

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1013)
                        shpTemp.Cells("User.Name").Formula = Cell.Formula

                    ' Each assistant coach sits one ID after the coach: 875 after 874 on page 1,
                    ' 412 after 411 on page 2 and 465 after 464 on page 4.
                    Case "User.TeamAACoach"

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 875 + GetMainShapeID(MainShape))
                        shpTemp.Cells("User.ACoachName").Formula = Cell.Formula

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 412)
                        shpTemp.Cells("User.PlayerName").Formula = Cell.Formula

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 465)
                        shpTemp.Cells("User.Name").Formula = Cell.Formula

                    ' Team B's assistant coach follows the same step: offset 1067, Sheet.412 on
                    ' page 3 and Sheet.1014 on page 4.
                    Case "User.TeamBACoach"

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1067 + GetMainShapeID(MainShape))
                        shpTemp.Cells("User.ACoachName").Formula = Cell.Formula

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 412)
                        shpTemp.Cells("User.PlayerName").Formula = Cell.Formula

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1014)
                        shpTemp.Cells("User.Name").Formula = Cell.Formula

                    ' Team A period scores go to page 1 offsets 1077 to 1081 and to page 5
                    ' Sheet.14, 18, 21, 24 and 27. Team B uses offsets 1082 to 1086 and page 5 IDs
                    ' one higher.
                    Case "User.1ScoreA"

                        ' Period index 1 to 4 is a quarter and 5 is overtime, matching
                        ' User.OTScoreA. The B cases use the same numbering.
                        PutScoreInWindowA(1, MainShape)

                        ' With GetMainShapeID returning 100 this is Sheet.1177.
                        shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1077 + GetMainShapeID(MainShape))
                        shpTemp.Cells("User.Score").Formula = Cell.Formula
                        ' Any score entry disables ToolStripMenuItem10 and sets IsGameStartedx.
                        ' The same pair is set on a quarter change and when EndGame returns to 0.
                        ActionWindowJ.ToolStripMenuItem10.Enabled = False

                        ' The page 5 copy is written after the menu item is disabled. If this
                        ' lookup raises, the item stays disabled and IsGameStartedx keeps its
                        ' earlier value.
                        shpTemp = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 14)
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        IsGameStartedx = True
                    ' Period 2 follows the same order: window update, page 1 copy, menu item, page
                    ' 5 copy, then the flag.
                    Case "User.2ScoreA"

                        ' PutScoreInWindowA runs before any write, so the window is updated even
                        ' if a later lookup in this case fails.
                        PutScoreInWindowA(2, MainShape)

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1078 + GetMainShapeID(MainShape))
                        shpTemp.Cells("User.Score").Formula = Cell.Formula
                        ActionWindowJ.ToolStripMenuItem10.Enabled = False

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 18)
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        IsGameStartedx = True
                    ' Period 3 uses offset 1079 and page 5 Sheet.21.
                    Case "User.3ScoreA"

                        PutScoreInWindowA(3, MainShape)

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1079 + GetMainShapeID(MainShape))
                        shpTemp.Cells("User.Score").Formula = Cell.Formula
                        ActionWindowJ.ToolStripMenuItem10.Enabled = False

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 21)
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        IsGameStartedx = True
                    ' Period 4 uses offset 1080 and page 5 Sheet.24.
                    Case "User.4ScoreA"

                        PutScoreInWindowA(4, MainShape)

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1080 + GetMainShapeID(MainShape))
                        shpTemp.Cells("User.Score").Formula = Cell.Formula
                        ActionWindowJ.ToolStripMenuItem10.Enabled = False

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 24)
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        IsGameStartedx = True
                    ' Overtime passes index 5 and uses offset 1081 and page 5 Sheet.27.
                    Case "User.OTScoreA"

                        PutScoreInWindowA(5, MainShape)

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1081 + GetMainShapeID(MainShape))
                        shpTemp.Cells("User.Score").Formula = Cell.Formula
                        ActionWindowJ.ToolStripMenuItem10.Enabled = False

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 27)
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        IsGameStartedx = True
                    ' Team B's first period calls PutScoreInWindowB and uses offset 1082 and page
                    ' 5 Sheet.15, next to Team A's Sheet.14.
                    Case "User.1ScoreB"

                        PutScoreInWindowB(1, MainShape)

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1082 + GetMainShapeID(MainShape))
                        shpTemp.Cells("User.Score").Formula = Cell.Formula
                        ActionWindowJ.ToolStripMenuItem10.Enabled = False

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 15)
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        IsGameStartedx = True
                    ' Period 2 for Team B uses offset 1083 and page 5 Sheet.19.
                    Case "User.2ScoreB"

                        PutScoreInWindowB(2, MainShape)

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1083 + GetMainShapeID(MainShape))
                        shpTemp.Cells("User.Score").Formula = Cell.Formula
                        ActionWindowJ.ToolStripMenuItem10.Enabled = False

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 19)
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        IsGameStartedx = True
                    ' Period 3 for Team B uses offset 1084 and page 5 Sheet.22.
                    Case "User.3ScoreB"

                        PutScoreInWindowB(3, MainShape)

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1084 + GetMainShapeID(MainShape))
                        shpTemp.Cells("User.Score").Formula = Cell.Formula
                        ActionWindowJ.ToolStripMenuItem10.Enabled = False

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 22)
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        IsGameStartedx = True
                    ' Period 4 for Team B uses offset 1085 and page 5 Sheet.25.
                    Case "User.4ScoreB"

                        PutScoreInWindowB(4, MainShape)

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1085 + GetMainShapeID(MainShape))
                        shpTemp.Cells("User.Score").Formula = Cell.Formula
                        ActionWindowJ.ToolStripMenuItem10.Enabled = False

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 25)
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        IsGameStartedx = True
                    ' Overtime for Team B passes index 5 and uses offset 1086 and page 5 Sheet.28.
                    Case "User.OTScoreB"

                        PutScoreInWindowB(5, MainShape)

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1086 + GetMainShapeID(MainShape))
                        shpTemp.Cells("User.Score").Formula = Cell.Formula
                        ActionWindowJ.ToolStripMenuItem10.Enabled = False

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(5).Shapes.Item("Sheet." & 28)
                        shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        IsGameStartedx = True
                    ' The quarter is passed to ChangedQuarter after CInt, which rounds to the
                    ' nearest whole number with halves going to even, so 2.5 passes 2.
                    Case "User.CurrentQTR"

                        Call ActionWindowJ.ChangedQuarter(CInt(Cell.ResultIU))

                        ActionWindowJ.ToolStripMenuItem10.Enabled = False
                        IsGameStartedx = True
                    ' Handles the end-of-game cell being cleared, which sets the game back to
                    ' started.
                    Case "User.EndGame"

                        ' Only a value of 0 is handled here. Any non-zero value leaves
                        ' IsGameStartedx, GameEnded and the menu item unchanged.
                        If CInt(Cell.ResultIU) = 0 Then
                            ActionWindowJ.ToolStripMenuItem10.Enabled = False
                            IsGameStartedx = True
                            ' Within the Choice = 1 branch, GameEnded is cleared only here.
                            GameEnded = False
                        End If

                End Select
            ElseIf MainShapeName = "Team Sheet" Then

                ' Each timeout, total or foul cell is routed first by its own name and then by
                ' page, so one block serves both teams' sheets.
                Select Case Cell.Name
                    ' The third argument follows the timeout number for 1 to 4. Timeout 5 passes 4
                    ' and timeout 6 passes 0. Keep this mapping when adding timeouts.
                    Case "User.Timeout1"
                        ' Team is chosen by page name. A "Team Sheet" shape on any other page
                        ' matches no branch and is ignored.
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            ' Arguments are the timeout number, the cell's formula passed through
                            ' FormulaToString, and the mapped third value.
                            CreateTimeoutA(1, FormulaToString(Cell.Formula), 1)
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            CreateTimeoutB(1, FormulaToString(Cell.Formula), 1)
                        End If
                    Case "User.Timeout2"
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            CreateTimeoutA(2, FormulaToString(Cell.Formula), 2)
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            CreateTimeoutB(2, FormulaToString(Cell.Formula), 2)
                        End If
                    Case "User.Timeout3"
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            CreateTimeoutA(3, FormulaToString(Cell.Formula), 3)
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            CreateTimeoutB(3, FormulaToString(Cell.Formula), 3)
                        End If
                    Case "User.Timeout4"
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            CreateTimeoutA(4, FormulaToString(Cell.Formula), 4)
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            CreateTimeoutB(4, FormulaToString(Cell.Formula), 4)
                        End If
                    Case "User.Timeout5"
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            ' Timeout 5 passes 4 as the third argument, the same value as timeout
                            ' 4.
                            CreateTimeoutA(5, FormulaToString(Cell.Formula), 4)
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            CreateTimeoutB(5, FormulaToString(Cell.Formula), 4)
                        End If
                    Case "User.Timeout6"
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            ' Timeout 6 passes 0 as the third argument.
                            CreateTimeoutA(6, FormulaToString(Cell.Formula), 0)
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            CreateTimeoutB(6, FormulaToString(Cell.Formula), 0)
                        End If
                    ' Keys passed to CreateTeamTotalA and CreateTeamTotalB match the cell names
                    ' without "User.", except that the 1st and 2nd shot keys also drop "Total".
                    ' User.1stTotal2P gives "1st2P", but User.1stTotalPoints gives
                    ' "1stTotalPoints".
                    Case "User.1stTotal2P"
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            ' The 2P total is divided by 2 and the 3P total by 3 before it is
                            ' passed on, so 14 gives 7 and 9 gives 3. A value that is not a
                            ' multiple gives a fraction, such as 5 / 2 = 2.5. FT, points and foul
                            ' totals are passed unchanged.
                            CreateTeamTotalA("1st2P", Cell.ResultIU / 2)
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            CreateTeamTotalB("1st2P", Cell.ResultIU / 2)
                        End If
                    Case "User.1stTotal3P"
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            ' A 3P total of 12 passes 4.
                            CreateTeamTotalA("1st3P", Cell.ResultIU / 3)
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            CreateTeamTotalB("1st3P", Cell.ResultIU / 3)
                        End If
                    Case "User.1stTotalFT"
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            ' FT totals are not divided, so a total of 5 passes 5.
                            CreateTeamTotalA("1stFT", Cell.ResultIU)
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            CreateTeamTotalB("1stFT", Cell.ResultIU)
                        End If
                    Case "User.1stTotalPoints"
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            CreateTeamTotalA("1stTotalPoints", Cell.ResultIU)
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            CreateTeamTotalB("1stTotalPoints", Cell.ResultIU)
                        End If
                    ' Second-half keys follow the same pattern with the "2nd" prefix.
                    Case "User.2ndTotal2P"
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            CreateTeamTotalA("2nd2P", Cell.ResultIU / 2)
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            CreateTeamTotalB("2nd2P", Cell.ResultIU / 2)
                        End If
                    Case "User.2ndTotal3P"
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            CreateTeamTotalA("2nd3P", Cell.ResultIU / 3)
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            CreateTeamTotalB("2nd3P", Cell.ResultIU / 3)
                        End If
                    Case "User.2ndTotalFT"
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            CreateTeamTotalA("2ndFT", Cell.ResultIU)
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            CreateTeamTotalB("2ndFT", Cell.ResultIU)
                        End If
                    Case "User.2ndTotalPoints"
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            CreateTeamTotalA("2ndTotalPoints", Cell.ResultIU)
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            CreateTeamTotalB("2ndTotalPoints", Cell.ResultIU)
                        End If
                    ' Whole-game keys keep "Total" in the name, such as "Total2P". The division
                    ' rules are the same as for the halves.
                    Case "User.Total2P"
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            CreateTeamTotalA("Total2P", Cell.ResultIU / 2)
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            CreateTeamTotalB("Total2P", Cell.ResultIU / 2)
                        End If
                    Case "User.Total3P"
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            CreateTeamTotalA("Total3P", Cell.ResultIU / 3)
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            CreateTeamTotalB("Total3P", Cell.ResultIU / 3)
                        End If
                    Case "User.TotalFT"
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            CreateTeamTotalA("TotalFT", Cell.ResultIU)
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            CreateTeamTotalB("TotalFT", Cell.ResultIU)
                        End If
                    Case "User.TotalPoints"
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            CreateTeamTotalA("TotalPoints", Cell.ResultIU)
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            CreateTeamTotalB("TotalPoints", Cell.ResultIU)
                        End If
                    ' The third argument is the period, 1 to 4, taken from the cell name.
                    Case "User.1Foul"
                        ' Team A fouls go through CreateTeamFoulA, with the foul number first and
                        ' the period second.
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            ' During normal entry, only the foul whose number equals the new count
                            ' is drawn, and only for counts 1 to 4. A count of 0 still calls
                            ' CreateTeamFoulA with 0, and a count of 5 or more draws nothing.
                            If FoulLoading = False Then
                                If CInt(Cell.ResultIU) <= 4 Then
                                    ' The new count doubles as the foul number, so going from 2 to
                                    ' 3 fouls draws foul 3 only and leaves earlier marks as they
                                    ' are.
                                    CreateTeamFoulA(CInt(Cell.ResultIU), 1)
                                End If
                            Else
                                ' While FoulLoading is set, marks 1 up to the count, capped at 4,
                                ' are redrawn in one pass. A count of 6 draws 1 to 4, and a count
                                ' of 0 runs the loop zero times.
                                If CInt(Cell.ResultIU) <= 4 Then
                                    ShapeFoulNo1 = CInt(Cell.ResultIU)
                                Else
                                    ShapeFoulNo1 = 4
                                End If
                                ' Redraws marks 1 to ShapeFoulNo1 for period 1, so a count of 3
                                ' calls CreateTeamFoulA with 1, 2 and 3.
                                For i As Integer = 1 To ShapeFoulNo1
                                    CreateTeamFoulA(i, 1)
                                Next
                            End If
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            ' Team B follows the same rules through CreateTeamFoulB.
                            If FoulLoading = False Then
                                If CInt(Cell.ResultIU) <= 4 Then
                                    CreateTeamFoulB(CInt(Cell.ResultIU), 1)
                                End If
                            Else
                                If CInt(Cell.ResultIU) <= 4 Then
                                    ShapeFoulNo = CInt(Cell.ResultIU)
                                Else
                                    ShapeFoulNo = 4
                                End If
                                ' A count of 4 or more gives four calls, for foul numbers 1 to 4.
                                For i As Integer = 1 To ShapeFoulNo
                                    CreateTeamFoulB(i, 1)
                                Next
                            End If
                        End If

                    ' Period 2 repeats the period 1 logic with 2 as the second argument.
                    Case "User.2Foul"
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            If FoulLoading = False Then
                                If CInt(Cell.ResultIU) <= 4 Then
                                    CreateTeamFoulA(CInt(Cell.ResultIU), 2)
                                End If
                            Else
                                If CInt(Cell.ResultIU) <= 4 Then
                                    ShapeFoulNo1 = CInt(Cell.ResultIU)
                                Else
                                    ShapeFoulNo1 = 4
                                End If
                                For i As Integer = 1 To ShapeFoulNo1
                                    CreateTeamFoulA(i, 2)
                                Next
                            End If
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            If FoulLoading = False Then
                                If CInt(Cell.ResultIU) <= 4 Then
                                    CreateTeamFoulB(CInt(Cell.ResultIU), 2)
                                End If
                            Else
                                If CInt(Cell.ResultIU) <= 4 Then
                                    ShapeFoulNo = CInt(Cell.ResultIU)
                                Else
                                    ShapeFoulNo = 4
                                End If
                                For i As Integer = 1 To ShapeFoulNo
                                    CreateTeamFoulB(i, 2)
                                Next
                            End If
                        End If
                    ' Period 3 uses the same logic with 3 as the second argument.
                    Case "User.3Foul"
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            If FoulLoading = False Then
                                If CInt(Cell.ResultIU) <= 4 Then
                                    CreateTeamFoulA(CInt(Cell.ResultIU), 3)
                                End If
                            Else
                                If CInt(Cell.ResultIU) <= 4 Then
                                    ShapeFoulNo1 = CInt(Cell.ResultIU)
                                Else
                                    ShapeFoulNo1 = 4
                                End If
                                For i As Integer = 1 To ShapeFoulNo1
                                    CreateTeamFoulA(i, 3)
                                Next
                            End If
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            If FoulLoading = False Then
                                If CInt(Cell.ResultIU) <= 4 Then
                                    CreateTeamFoulB(CInt(Cell.ResultIU), 3)
                                End If
                            Else
                                If CInt(Cell.ResultIU) <= 4 Then
                                    ShapeFoulNo = CInt(Cell.ResultIU)
                                Else
                                    ShapeFoulNo = 4
                                End If
                                For i As Integer = 1 To ShapeFoulNo
                                    CreateTeamFoulB(i, 3)
                                Next
                            End If
                        End If
                    ' Period 4 uses the same logic with 4 as the second argument.
                    Case "User.4Foul"
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            If FoulLoading = False Then
                                If CInt(Cell.ResultIU) <= 4 Then
                                    CreateTeamFoulA(CInt(Cell.ResultIU), 4)
                                End If
                            Else
                                If CInt(Cell.ResultIU) <= 4 Then
                                    ShapeFoulNo1 = CInt(Cell.ResultIU)
                                Else
                                    ShapeFoulNo1 = 4
                                End If
                                For i As Integer = 1 To ShapeFoulNo1
                                    CreateTeamFoulA(i, 4)
                                Next
                            End If
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            If FoulLoading = False Then
                                If CInt(Cell.ResultIU) <= 4 Then
                                    CreateTeamFoulB(CInt(Cell.ResultIU), 4)
                                End If
                            Else
                                If CInt(Cell.ResultIU) <= 4 Then
                                    ShapeFoulNo1 = CInt(Cell.ResultIU)
                                Else
                                    ShapeFoulNo1 = 4
                                End If
                                For i As Integer = 1 To ShapeFoulNo1
                                    CreateTeamFoulB(i, 4)
                                Next
                            End If
                        End If
                    ' The total foul count is passed undivided to the team total routine, under
                    ' the key "TotalFoul".
                    Case "User.TotalFoul"
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            CreateTeamTotalA("TotalFoul", Cell.ResultIU)
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            CreateTeamTotalB("TotalFoul", Cell.ResultIU)
                        End If
                End Select
            ElseIf MainShapeName = "ポイント" Then
                ' Team A maps to page 2, Team B to page 3 and Official to page 4. Any other page
                ' name leaves ShapeIdNo at 0, and the page lookup below then raises, which ends
                ' the handler through L0.
                If Cell.Shape.ContainingPage.Name = "Team A" Then
                    ShapeIdNo = 2
                ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                    ShapeIdNo = 3
                ElseIf Cell.Shape.ContainingPage.Name = "Official" Then
                    ShapeIdNo = 4
                End If
                ' Only the User.Points cell of a points shape acts. Other cells of this master are
                ' ignored.
                If Cell.Name = "User.Points" Then
                    ' The companion shapes must follow the points shape with consecutive IDs. With
                    ' ID 500 and 3 points, Sheet.501 to Sheet.503 get their line shown. A value of
                    ' 0 or below changes nothing.
                    ShapeID = Cell.Shape.ID
                    ' ResultIU is compared as a Double, so 0.4 passes this test, and CInt then
                    ' rounds it to 0, which gives an empty loop.
                    If Cell.ResultIU > 0 Then
                        For i As Integer = 1 To CInt(Cell.ResultIU)
                            ' The sum comes before the concatenation, so with ID 500 and i = 2 the
                            ' name is "Sheet.502".
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(ShapeIdNo).Shapes.Item("Sheet." & ShapeID + i)
                            ' Clearing Geometry1.NoLine makes the first geometry section draw its
                            ' line.
                            shpTemp.Cells("Geometry1.NoLine").Formula = 0
                        Next
                    End If
                End If

            ElseIf MainShapeName = "ファウル" Then

                ' Page mapping is the same as in the points branch.
                If Cell.Shape.ContainingPage.Name = "Team A" Then
                    ShapeIdNo = 2
                ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                    ShapeIdNo = 3
                ElseIf Cell.Shape.ContainingPage.Name = "Official" Then
                    ShapeIdNo = 4
                End If
                ' Only User.FoulType acts on a foul shape. A non-empty type fills the companions
                ' and an empty one deletes the shape.
                If Cell.Name = "User.FoulType" Then
                    If FormulaToString(Cell.Formula) <> "" Then
                        ' The foul shape's two companions must be at ID + 1 and ID + 2. The first
                        ' gets the FoulDesc text. The second gets the FoulFT count, or an empty
                        ' string when FoulFT returns 0.
                        ShapeFoul = Cell.Shape.ID
                        ' The first companion at ID + 1 gets the FoulDesc result, passed through
                        ' StringToFormula before it is assigned.
                        shpTemp = visioApplication.ActiveDocument.Pages.Item(ShapeIdNo).Shapes.Item("Sheet." & ShapeFoul + 1)
                        shpTemp.Cells("User.Foul").Formula = StringToFormula(FoulDesc(FormulaToString(Cell.Formula)))
                        ' FoulFT is called with the same foul text for both the test and the
                        ' write.
                        If FoulFT(FormulaToString(Cell.Formula)) <> 0 Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(ShapeIdNo).Shapes.Item("Sheet." & ShapeFoul + 2)
                            ' The number is assigned directly, so a result of 2 becomes the
                            ' formula text "2" and is not passed through StringToFormula.
                            shpTemp.Cells("User.Foul").Formula = FoulFT(FormulaToString(Cell.Formula))
                        Else
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(ShapeIdNo).Shapes.Item("Sheet." & ShapeFoul + 2)
                            ' With no free throws, the second companion is given StringToFormula
                            ' of an empty string, so it is blanked rather than showing 0.
                            shpTemp.Cells("User.Foul").Formula = StringToFormula("")
                        End If
                    Else
                        ' LockDelete has to be cleared before Delete, because the shape protection
                        ' would otherwise block the deletion. Clearing the foul type removes the
                        ' foul shape itself. Nothing after this touches Cell, which now belongs to
                        ' a deleted shape.
                        Cell.Shape.Cells("LockDelete").Formula = 0
                        Cell.Shape.Delete()
                    End If
                End If
            ElseIf MainShapeName = "タイム アウト" Then
                ' Timeout shapes use the same page mapping as points and fouls.
                If Cell.Shape.ContainingPage.Name = "Team A" Then
                    ShapeIdNo = 2
                ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                    ShapeIdNo = 3
                ElseIf Cell.Shape.ContainingPage.Name = "Official" Then
                    ShapeIdNo = 4
                End If

                ' Companions sit at ID + 1 for the time taken, ID + 2 for the period and ID + 3
                ' for the mark whose line is toggled.
                ShapeBiginID = Cell.Shape.ID

                ' Two cells act here: TimeTaken writes to ID + 1, and Period writes to ID + 2 and
                ' then sets the line of ID + 3.
                If Cell.Name = "User.TimeTaken" Then
                    ' The time taken is copied as a formula into the first companion's cell of the
                    ' same name.
                    shpTemp = visioApplication.ActiveDocument.Pages.Item(ShapeIdNo).Shapes.Item("Sheet." & ShapeBiginID + 1)
                    shpTemp.Cells("User.TimeTaken").Formula = Cell.Formula
                ElseIf Cell.Name = "User.Period" Then
                    shpTemp = visioApplication.ActiveDocument.Pages.Item(ShapeIdNo).Shapes.Item("Sheet." & ShapeBiginID + 2)
                    shpTemp.Cells("User.Period").Formula = Cell.Formula
                    ' Reads back the formula just written to ID + 2. A non-empty period shows the
                    ' line on ID + 3, and an empty period hides it again.
                    If FormulaToString(shpTemp.Cells("User.Period").Formula) <> "" Then

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(ShapeIdNo).Shapes.Item("Sheet." & ShapeBiginID + 3)
                        shpTemp.Cells("Geometry1.NoLine").Formula = 0

                    Else

                        shpTemp = visioApplication.ActiveDocument.Pages.Item(ShapeIdNo).Shapes.Item("Sheet." & ShapeBiginID + 3)
                        shpTemp.Cells("Geometry1.NoLine").Formula = 1

                    End If

                End If

            ElseIf Cell.Shape.ContainingPage.Name = ShapeScoreSheet Then

                ' Lineup shapes sit at offsets 690 (team A) and 876 (team B) from
                ' GetMainShapeID(MainShape).
                If ShapeName = "Sheet." & 690 + GetMainShapeID(MainShape) Then
                    ' Or evaluates every comparison, so all five names are checked each time, and
                    ' any of User.Player1 to User.Player5 qualifies.
                    If Cell.Name = "User.Player1" Or Cell.Name = "User.Player2" Or Cell.Name = "User.Player3" Or Cell.Name = "User.Player4" Or Cell.Name = "User.Player5" Then

                        ' Player changes are reloaded into the action window only during undo or
                        ' redo. Ordinary edits to these cells are not handled here.
                        If visioApplication.IsUndoingOrRedoing Then
                            ' The shape is passed rather than the cell, so LoadPlayersInShapeA is
                            ' not told which player slot changed.
                            ActionWindowJ.LoadPlayersInShapeA(Cell.Shape)
                        End If
                    End If
                ElseIf ShapeName = "Sheet." & 876 + GetMainShapeID(MainShape) Then
                    If Cell.Name = "User.Player1" Or Cell.Name = "User.Player2" Or Cell.Name = "User.Player3" Or Cell.Name = "User.Player4" Or Cell.Name = "User.Player5" Then
                        If visioApplication.IsUndoingOrRedoing Then
                            ' Team B counterpart, using LoadPlayersInShapeB.
                            ActionWindowJ.LoadPlayersInShapeB(Cell.Shape)
                        End If
                    End If
                Else
                    ' Any other shape on the score sheet page is tested against the fixed
                    ' player-row ID ranges.
                    AddnlShp = Nothing

                    ShapeNo = Cell.Shape.ID
                    ' The player rows use absolute IDs here, 742 to 759 for team A and 934 to 951
                    ' for team B, 18 rows each. Unlike the other lookups, they are not offset by
                    ' GetMainShapeID.
                    If ShapeNo >= 742 And ShapeNo <= 759 Then
                        AddnlShp = Cell.Shape
                        ' User.PlayerNo on the row selects the player passed to every call below.
                        ShapeNo1 = AddnlShp.Cells("User.PlayerNo").ResultIU

                        ' Each half-in cell passes the cell value and the half, 1 or 2, to the
                        ' window routine and then to the official routine.
                        If Cell.Name = "User.1stHalfIn" Then
                            PlayerInA(ShapeNo1, Cell.ResultIU, 1)
                            OfficialPlayerInA(ShapeNo1, Cell.ResultIU, 1)
                        ElseIf Cell.Name = "User.2ndHalfIn" Then
                            PlayerInA(ShapeNo1, Cell.ResultIU, 2)
                            OfficialPlayerInA(ShapeNo1, Cell.ResultIU, 2)
                        ElseIf Cell.Name = "User.IsStarting2" Then

                            ' Only a non-zero IsStarting2 triggers the updates. Clearing it back
                            ' to 0 does nothing here.
                            If CInt(Cell.ResultIU) <> 0 Then
                                ' A non-zero IsStarting2 for Team A updates both the window and
                                ' the official record for that player number.
                                Starting2A(ShapeNo1)
                                OfficialStarting2A(ShapeNo1)
                            End If

                        End If

                    ElseIf ShapeNo >= 934 And ShapeNo <= 951 Then
                        ' Team B rows mirror Team A and call the B routines.
                        AddnlShp = Cell.Shape

                        ShapeNo1 = AddnlShp.Cells("User.PlayerNo").ResultIU
                        If Cell.Name = "User.1stHalfIn" Then
                            PlayerInB(ShapeNo1, Cell.ResultIU, 1)
                            OfficialPlayerInB(ShapeNo1, Cell.ResultIU, 1)
                        ElseIf Cell.Name = "User.2ndHalfIn" Then
                            PlayerInB(ShapeNo1, Cell.ResultIU, 2)
                            OfficialPlayerInB(ShapeNo1, Cell.ResultIU, 2)
                        ElseIf Cell.Name = "User.IsStarting2" Then
                            If CInt(Cell.ResultIU) <> 0 Then
                                Starting2B(ShapeNo1)
                                OfficialStarting2B(ShapeNo1)
                            End If
                        End If

                    End If
                End If
            ElseIf Cell.Shape.ContainingPage.Name = "Team A" Then
                ' The Team A page takes its team sheet from page 2, and a change on that page is
                ' matched against IDs derived from this shape.
                ShapeTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Team Sheet")

                AddnlShp = Nothing
                ' ID of the changed shape, compared with the player-row range and with the two
                ' technical-foul shapes.
                ShapeNo = Cell.Shape.ID

                ' Player rows take 17 IDs, from offset 385 to 401 from the team sheet's
                ' GetMainShapeID. If that returns 10, the rows are IDs 395 to 405.
                If ShapeNo >= 385 + GetMainShapeID(ShapeTemp) And ShapeNo <= 401 + GetMainShapeID(ShapeTemp) Then
                    AddnlShp = Cell.Shape

                    ' The row's User.PlayerNo, not the row's place in the range, selects the
                    ' player passed to every call below.
                    ShapeNo1 = AddnlShp.Cells("User.PlayerNo").ResultIU

                    If Cell.Name = "User.1stTotal2P" Then

                        ' The last two arguments are the half (1 or 2) and the category (1 = 2P, 2
                        ' = 3P, 3 = FT). PutPlayerPointsA takes the player first and the category
                        ' last. The two Create calls take the value first, then category, player
                        ' and half.
                        PutPlayerPointsA(ShapeNo1, Val(Cell.ResultIU), 1, 1)
                        ' After the window update, the same value is drawn as points shapes for
                        ' the player and then again on the official sheet.
                        CreatePointsShapeA(Cell.ResultIU, 1, ShapeNo1, 1)
                        CreateOfficialPointsShapeA(Cell.ResultIU, 1, ShapeNo1, 1)

                    ElseIf Cell.Name = "User.2ndTotal2P" Then

                        PutPlayerPointsA(ShapeNo1, Val(Cell.ResultIU), 2, 1)
                        CreatePointsShapeA(Cell.ResultIU, 1, ShapeNo1, 2)
                        CreateOfficialPointsShapeA(Cell.ResultIU, 1, ShapeNo1, 2)

                    ElseIf Cell.Name = "User.1stTotal3P" Then

                        ' 3P entries pass category 2 and keep the half from the cell name.
                        PutPlayerPointsA(ShapeNo1, Val(Cell.ResultIU), 1, 2)
                        CreatePointsShapeA(Cell.ResultIU, 2, ShapeNo1, 1)
                        CreateOfficialPointsShapeA(Cell.ResultIU, 2, ShapeNo1, 1)

                    ElseIf Cell.Name = "User.2ndTotal3P" Then

                        PutPlayerPointsA(ShapeNo1, Val(Cell.ResultIU), 2, 2)
                        CreatePointsShapeA(Cell.ResultIU, 2, ShapeNo1, 2)
                        CreateOfficialPointsShapeA(Cell.ResultIU, 2, ShapeNo1, 2)

                    ElseIf Cell.Name = "User.1stTotalFT" Then

                        ' Free throws pass category 3.
                        PutPlayerPointsA(ShapeNo1, Val(Cell.ResultIU), 1, 3)
                        CreatePointsShapeA(Cell.ResultIU, 3, ShapeNo1, 1)
                        CreateOfficialPointsShapeA(Cell.ResultIU, 3, ShapeNo1, 1)

                    ElseIf Cell.Name = "User.2ndTotalFT" Then

                        PutPlayerPointsA(ShapeNo1, Val(Cell.ResultIU), 2, 3)
                        CreatePointsShapeA(Cell.ResultIU, 3, ShapeNo1, 2)
                        CreateOfficialPointsShapeA(Cell.ResultIU, 3, ShapeNo1, 2)

                    ElseIf Cell.Name = "User.Foul1" Then
                        ' Foul1 to Foul5 map to indexes 0 to 4, which are zero-based unlike the
                        ' team fouls.
                        CreatePlayerFoulA(ShapeNo1, FormulaToString(Cell.Formula), 0)
                    ElseIf Cell.Name = "User.Foul2" Then
                        CreatePlayerFoulA(ShapeNo1, FormulaToString(Cell.Formula), 1)
                    ElseIf Cell.Name = "User.Foul3" Then
                        CreatePlayerFoulA(ShapeNo1, FormulaToString(Cell.Formula), 2)
                    ElseIf Cell.Name = "User.Foul4" Then
                        CreatePlayerFoulA(ShapeNo1, FormulaToString(Cell.Formula), 3)
                    ElseIf Cell.Name = "User.Foul5" Then
                        CreatePlayerFoulA(ShapeNo1, FormulaToString(Cell.Formula), 4)
                    ElseIf Cell.Name = "User.TotalFoul" Then
                        ' The player's total foul count goes to CreateTotalFoulA as the raw cell
                        ' result.
                        CreateTotalFoulA(ShapeNo1, Cell.ResultIU)
                    End If

                ElseIf ShapeNo = 413 + GetMainShapeID(ShapeTemp) Then
                    ' The first argument is True for the shape at offset 413 and False for the one
                    ' at 414. The last argument is the technical number, 1 to 3, taken from the
                    ' cell name.
                    If Cell.Name = "User.Technical1" Then
                        CreateTechnicalFoulA(True, FormulaToString(Cell.Formula), 1)
                    ElseIf Cell.Name = "User.Technical2" Then
                        CreateTechnicalFoulA(True, FormulaToString(Cell.Formula), 2)
                    ElseIf Cell.Name = "User.Technical3" Then
                        CreateTechnicalFoulA(True, FormulaToString(Cell.Formula), 3)
                    End If
                ElseIf ShapeNo = 414 + GetMainShapeID(ShapeTemp) Then
                    If Cell.Name = "User.Technical1" Then
                        CreateTechnicalFoulA(False, FormulaToString(Cell.Formula), 1)
                    ElseIf Cell.Name = "User.Technical2" Then
                        CreateTechnicalFoulA(False, FormulaToString(Cell.Formula), 2)
                    ElseIf Cell.Name = "User.Technical3" Then
                        CreateTechnicalFoulA(False, FormulaToString(Cell.Formula), 3)
                    End If
                End If

            ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                ' Same layout as Team A, but the team sheet is taken from page 3.
                ShapeTemp = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Team Sheet")

                AddnlShp = Nothing
                ShapeNo = Cell.Shape.ID

                ' Team B rows use the same 385 to 401 range, offset from the page 3 team sheet.
                If ShapeNo >= 385 + GetMainShapeID(ShapeTemp) And ShapeNo <= 401 + GetMainShapeID(ShapeTemp) Then
                    AddnlShp = Cell.Shape

                    ShapeNo1 = AddnlShp.Cells("User.PlayerNo").ResultIU

                    If Cell.Name = "User.1stTotal2P" Then

                        ' Team B calls keep the same argument order as Team A.
                        PutPlayerPointsB(ShapeNo1, Val(Cell.ResultIU), 1, 1)
                        CreatePointsShapeB(Cell.ResultIU, 1, ShapeNo1, 1)
                        CreateOfficialPointsShapeB(Cell.ResultIU, 1, ShapeNo1, 1)

                    ElseIf Cell.Name = "User.2ndTotal2P" Then

                        PutPlayerPointsB(ShapeNo1, Val(Cell.ResultIU), 2, 1)
                        CreatePointsShapeB(Cell.ResultIU, 1, ShapeNo1, 2)
                        CreateOfficialPointsShapeB(Cell.ResultIU, 1, ShapeNo1, 2)

                    ElseIf Cell.Name = "User.1stTotal3P" Then

                        PutPlayerPointsB(ShapeNo1, Val(Cell.ResultIU), 1, 2)
                        CreatePointsShapeB(Cell.ResultIU, 2, ShapeNo1, 1)
                        CreateOfficialPointsShapeB(Cell.ResultIU, 2, ShapeNo1, 1)

                    ElseIf Cell.Name = "User.2ndTotal3P" Then

                        PutPlayerPointsB(ShapeNo1, Val(Cell.ResultIU), 2, 2)
                        CreatePointsShapeB(Cell.ResultIU, 2, ShapeNo1, 2)
                        CreateOfficialPointsShapeB(Cell.ResultIU, 2, ShapeNo1, 2)

                    ElseIf Cell.Name = "User.1stTotalFT" Then

                        PutPlayerPointsB(ShapeNo1, Val(Cell.ResultIU), 1, 3)
                        CreatePointsShapeB(Cell.ResultIU, 3, ShapeNo1, 1)
                        CreateOfficialPointsShapeB(Cell.ResultIU, 3, ShapeNo1, 1)

                    ElseIf Cell.Name = "User.2ndTotalFT" Then

                        PutPlayerPointsB(ShapeNo1, Val(Cell.ResultIU), 2, 3)
                        CreatePointsShapeB(Cell.ResultIU, 3, ShapeNo1, 2)
                        CreateOfficialPointsShapeB(Cell.ResultIU, 3, ShapeNo1, 2)

                    ElseIf Cell.Name = "User.Foul1" Then
                        ' Player fouls for Team B use the same zero-based index as Team A.
                        CreatePlayerFoulB(ShapeNo1, FormulaToString(Cell.Formula), 0)
                    ElseIf Cell.Name = "User.Foul2" Then
                        CreatePlayerFoulB(ShapeNo1, FormulaToString(Cell.Formula), 1)
                    ElseIf Cell.Name = "User.Foul3" Then
                        CreatePlayerFoulB(ShapeNo1, FormulaToString(Cell.Formula), 2)
                    ElseIf Cell.Name = "User.Foul4" Then
                        CreatePlayerFoulB(ShapeNo1, FormulaToString(Cell.Formula), 3)
                    ElseIf Cell.Name = "User.Foul5" Then
                        CreatePlayerFoulB(ShapeNo1, FormulaToString(Cell.Formula), 4)
                    ElseIf Cell.Name = "User.TotalFoul" Then
                        CreateTotalFoulB(ShapeNo1, Cell.ResultIU)
                    End If
                ElseIf ShapeNo = 413 + GetMainShapeID(ShapeTemp) Then
                    ' Technical fouls for Team B use the same True and False split between offsets
                    ' 413 and 414.
                    If Cell.Name = "User.Technical1" Then
                        CreateTechnicalFoulB(True, FormulaToString(Cell.Formula), 1)
                    ElseIf Cell.Name = "User.Technical2" Then
                        CreateTechnicalFoulB(True, FormulaToString(Cell.Formula), 2)
                    ElseIf Cell.Name = "User.Technical3" Then
                        CreateTechnicalFoulB(True, FormulaToString(Cell.Formula), 3)
                    End If
                ElseIf ShapeNo = 414 + GetMainShapeID(ShapeTemp) Then
                    If Cell.Name = "User.Technical1" Then
                        CreateTechnicalFoulB(False, FormulaToString(Cell.Formula), 1)
                    ElseIf Cell.Name = "User.Technical2" Then
                        CreateTechnicalFoulB(False, FormulaToString(Cell.Formula), 2)
                    ElseIf Cell.Name = "User.Technical3" Then
                        CreateTechnicalFoulB(False, FormulaToString(Cell.Formula), 3)
                    End If

                End If

            End If

        Else
            ' When Choice is not 1, shape IDs on pages 1 and 2 are absolute. A change on the "Team
            ' A" page writes to page 1 and one on "Team B" writes to page 2. That differs from the
            ' Choice = 1 branch, where Team A is page 2.
            Select Case ShapeShort
                ' In this layout the score sheet master routes by cell name through an If chain.
                Case ShapeScoreSheet

                    ' Text fields go to fixed shapes numbered 610 to 622: page 1 for Team A and
                    ' page 2 for Team B, with the same ID on both.
                    If Cell.Name = "Prop.Team" Then
                        ' A page that is neither "Team A" nor "Team B" writes nothing for these
                        ' text fields.
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            ' Page 1 and page 2 each have their own Sheet.610, so the page index
                            ' alone picks the team's copy.
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet.610")
                            shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet.610")
                            shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        End If
                    ElseIf Cell.Name = "Prop.Referee" Then
                        ' Referee goes to Sheet.611.
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet.611")
                            shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet.611")
                            shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        End If
                    ElseIf Cell.Name = "Prop.Umpire1" Then
                        ' Umpire1 and Umpire2 go to Sheet.622 and Sheet.614, which are not
                        ' adjacent IDs.
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet.622")
                            shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet.622")
                            shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        End If
                    ElseIf Cell.Name = "Prop.Umpire2" Then
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet.614")
                            shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet.614")
                            shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        End If
                    ElseIf Cell.Name = "Prop.Site" Then
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet.612")
                            shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet.612")
                            shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        End If
                    ElseIf Cell.Name = "Prop.Scorer" Then
                        ' Scorer, Timer and Shot_Clock go to Sheet.617, Sheet.615 and Sheet.618.
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet.617")
                            shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet.617")
                            shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        End If
                    ElseIf Cell.Name = "Prop.Timer" Then
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet.615")
                            shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet.615")
                            shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        End If
                    ElseIf Cell.Name = "Prop.Shot_Clock" Then
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet.618")
                            shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet.618")
                            shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        End If
                    ElseIf Cell.Name = "Prop.GameDate" Then
                        ' The game date is written to both Sheet.619 and Sheet.620 on the team's
                        ' page, with the same formula in each.
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet.619")
                            shpTemp.Cells("User.VisText").Formula = Cell.Formula

                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet.620")
                            shpTemp.Cells("User.VisText").Formula = Cell.Formula

                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet.619")
                            shpTemp.Cells("User.VisText").Formula = Cell.Formula

                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet.620")
                            shpTemp.Cells("User.VisText").Formula = Cell.Formula

                        End If

                    ElseIf Cell.Name = "User.CoachName" Then
                        ' Coach and assistant coach names go to Sheet.613 and Sheet.616.
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet.613")
                            shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet.613")
                            shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        End If
                    ElseIf Cell.Name = "User.ACoachName" Then
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet.616")
                            shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet.616")
                            shpTemp.Cells("User.VisText").Formula = Cell.Formula
                        End If
                    ElseIf Cell.Name = "User.TotalFG1" Then

                        ' Every field-goal and free-throw case sets IsGameStartedx before writing.
                        IsGameStartedx = True

                        ' If the page is neither team, shpTemp stays Nothing or keeps an earlier
                        ' target. The write below then raises and ends at L0, or writes to that
                        ' earlier target.
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            ' The field-goal pairs use Sheet.543, 545 and 547 for the 1, 2 and OT
                            ' cells. The free-throw pairs use 544, 546 and 548.
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 543)

                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 543)

                        End If
                        ' Shows field goals with the 3-pointers in brackets, so 12 and 3 give "12
                        ' (3)". Both halves of a pair re-read the sibling cell, so changing either
                        ' one rewrites the whole text. CInt rounds half to even, so 2.5 gives 2.
                        shpTemp.Cells("User.VisText").Formula = StringToFormula(CInt(Cell.ResultIU) & " (" & CInt(Cell.Shape.Cells("User.Total3P1").ResultIU) & ")")

                    ElseIf Cell.Name = "User.TotalFG2" Then

                        IsGameStartedx = True

                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 545)

                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 545)

                        End If

                        ' Second pair: TotalFG2 with Total3P2, into Sheet.545.
                        shpTemp.Cells("User.VisText").Formula = StringToFormula(CInt(Cell.ResultIU) & " (" & CInt(Cell.Shape.Cells("User.Total3P2").ResultIU) & ")")

                    ElseIf Cell.Name = "User.TotalFGOT" Then
                        IsGameStartedx = True

                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 547)
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 547)
                        End If
                        ' Overtime pair: TotalFGOT with Total3POT, into Sheet.547.
                        shpTemp.Cells("User.VisText").Formula = StringToFormula(CInt(Cell.ResultIU) & " (" & CInt(Cell.Shape.Cells("User.Total3POT").ResultIU) & ")")

                    ElseIf Cell.Name = "User.Total3P1" Then

                        IsGameStartedx = True

                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 543)
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 543)
                        End If
                        ' The other side of the first pair: the 3-pointer count changed, so the
                        ' field-goal count is read again from User.TotalFG1.
                        shpTemp.Cells("User.VisText").Formula = StringToFormula(CInt(Cell.Shape.Cells("User.TotalFG1").ResultIU) & " (" & CInt(Cell.ResultIU) & ")")
                    ElseIf Cell.Name = "User.Total3P2" Then
                        IsGameStartedx = True

                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 545)
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 545)
                        End If
                        shpTemp.Cells("User.VisText").Formula = StringToFormula(CInt(Cell.Shape.Cells("User.TotalFG2").ResultIU) & " (" & CInt(Cell.ResultIU) & ")")
                    ElseIf Cell.Name = "User.Total3POT" Then
                        IsGameStartedx = True

                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 547)
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 547)
                        End If
                        shpTemp.Cells("User.VisText").Formula = StringToFormula(CInt(Cell.Shape.Cells("User.TotalFGOT").ResultIU) & " (" & CInt(Cell.ResultIU) & ")")
                    ElseIf Cell.Name = "User.FTA1" Then

                        ' Each free-throw case sets the flag first, so it stays set even when the
                        ' lookup that follows fails.
                        IsGameStartedx = True

                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 544)
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 544)
                        End If
                        ' Shows made before attempted, so 7 made of 10 gives "7 - 10". The FTM
                        ' cases below build the same text from the other side.
                        shpTemp.Cells("User.VisText").Formula = StringToFormula(CInt(Cell.Shape.Cells("User.FTM1").ResultIU) & " - " & CInt(Cell.ResultIU))
                    ElseIf Cell.Name = "User.FTA2" Then

                        IsGameStartedx = True

                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 546)
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 546)
                        End If
                        ' Second-set free throws use Sheet.546, paired with User.FTM2.
                        shpTemp.Cells("User.VisText").Formula = StringToFormula(CInt(Cell.Shape.Cells("User.FTM2").ResultIU) & " - " & CInt(Cell.ResultIU))
                    ElseIf Cell.Name = "User.FTAOT" Then

                        IsGameStartedx = True

                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 548)
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 548)
                        End If
                        ' Overtime free throws use Sheet.548, paired with User.FTMOT.
                        shpTemp.Cells("User.VisText").Formula = StringToFormula(CInt(Cell.Shape.Cells("User.FTMOT").ResultIU) & " - " & CInt(Cell.ResultIU))

                    ElseIf Cell.Name = "User.FTM1" Then

                        IsGameStartedx = True

                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 544)
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 544)
                        End If
                        ' The made count changed, so the attempts are read again from User.FTA1. 8
                        ' made of 12 gives "8 - 12".
                        shpTemp.Cells("User.VisText").Formula = StringToFormula(CInt(Cell.ResultIU) & " - " & CInt(Cell.Shape.Cells("User.FTA1").ResultIU))

                    ElseIf Cell.Name = "User.FTM2" Then

                        IsGameStartedx = True

                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 546)
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 546)
                        End If
                        shpTemp.Cells("User.VisText").Formula = StringToFormula(CInt(Cell.ResultIU) & " - " & CInt(Cell.Shape.Cells("User.FTA2").ResultIU))
                    ElseIf Cell.Name = "User.FTMOT" Then

                        IsGameStartedx = True

                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 548)
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 548)
                        End If
                        shpTemp.Cells("User.VisText").Formula = StringToFormula(CInt(Cell.ResultIU) & " - " & CInt(Cell.Shape.Cells("User.FTAOT").ResultIU))
                    ElseIf Cell.Name = "User.CurrentQuarter" Then

                        ' This branch uses ActionWindow, whereas the Choice = 1 branch uses
                        ' ActionWindowJ.
                        Call ActionWindow.ChangedQuarter(CInt(Cell.ResultIU))

                        ' Set after ChangedQuarter returns. If that call raises, L0 is reached and
                        ' the flag is not set by this case.
                        IsGameStartedx = True

                    ElseIf Cell.Name = "User.GameEnded" Then
                        ' As with User.EndGame, only a value of 0 is acted on.
                        If CInt(Cell.ResultIU) = 0 Then
                            ' GameEnded is cleared and the started flag is set, with no menu
                            ' change in this layout.
                            IsGameStartedx = True
                            GameEnded = False
                        End If
                    ElseIf Cell.Name = "User.Score1" Then
                        ' Score1, Score2 and ScoreOT go to the first-half, second-half and
                        ' overtime labels of each team.
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            ' CInt followed by CStr gives a whole number as text, so a result of
                            ' 10.6 shows "11".
                            ActionWindow.lblFirstHalfA.Text = CStr(CInt(Cell.ResultIU))
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            ActionWindow.lblFirstHalfB.Text = CStr(CInt(Cell.ResultIU))
                        End If
                    ElseIf Cell.Name = "User.Score2" Then
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            ActionWindow.lblsecondHalfA.Text = CStr(CInt(Cell.ResultIU))
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            ActionWindow.lblsecondHalfB.Text = CStr(CInt(Cell.ResultIU))
                        End If
                    ElseIf Cell.Name = "User.ScoreOT" Then
                        If Cell.Shape.ContainingPage.Name = "Team A" Then
                            ActionWindow.lblOTA.Text = CStr(CInt(Cell.ResultIU))
                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then
                            ActionWindow.lblOTB.Text = CStr(CInt(Cell.ResultIU))
                        End If

                    End If
                ' Free-throw masters are told apart by name, and each handles only as many Shot
                ' cells as its name states.
                Case "1 Free Throw"

                    ' Shot N updates the companion at ID + N, on page 1 for Team A and page 2 for
                    ' Team B. The companion count must match the master: one, two or three.
                    ShapeShot = Cell.Shape.ID

                    If Cell.Name = "User.Shot1" Then

                        If Cell.Shape.ContainingPage.Name = "Team A" Then

                            ' If the page is neither team, shpTemp is still Nothing from the
                            ' start, so the write below raises and the handler ends at L0.
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & ShapeShot + 1)

                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then

                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & ShapeShot + 1)

                        End If

                        ' Only exactly 1 applies the THEME accent formula. Every other value,
                        ' including 0 and 2, applies the tinted black.
                        If Cell.ResultIU = 1 Then

                            ' The formula text is built by nesting StringToFormula, once around
                            ' AccentColor inside the THEME call and once around the whole
                            ' expression.
                            shpTemp.Cells("User.Shot1").Formula = StringToFormula("THEMEGUARD(THEME(" & StringToFormula("AccentColor") & "))")

                        Else

                            ' Any other result writes the fixed TINT of black in place of the
                            ' theme accent.
                            shpTemp.Cells("User.Shot1").Formula = StringToFormula("THEMEGUARD(TINT(RGB(0,0,0),120))")

                        End If

                    End If

                ' Two-shot master: Shot1 goes to ID + 1 and Shot2 to ID + 2.
                Case "2 Free Throws"

                    ShapeShot = Cell.Shape.ID

                    If Cell.Name = "User.Shot1" Then

                        If Cell.Shape.ContainingPage.Name = "Team A" Then

                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & ShapeShot + 1)

                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then

                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & ShapeShot + 1)

                        End If

                        If Cell.ResultIU = 1 Then

                            shpTemp.Cells("User.Shot1").Formula = StringToFormula("THEMEGUARD(THEME(" & StringToFormula("AccentColor") & "))")

                        Else

                            shpTemp.Cells("User.Shot1").Formula = StringToFormula("THEMEGUARD(TINT(RGB(0,0,0),120))")

                        End If

                    ElseIf Cell.Name = "User.Shot2" Then

                        ' Shot2 looks up ID + 2 on the team's page.
                        If Cell.Shape.ContainingPage.Name = "Team A" Then

                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & ShapeShot + 2)

                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then

                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & ShapeShot + 2)

                        End If

                        If Cell.ResultIU = 1 Then

                            ' Every companion carries its own User.Shot1 cell, so Shot2 and Shot3
                            ' also write User.Shot1, on their own shape.
                            shpTemp.Cells("User.Shot1").Formula = StringToFormula("THEMEGUARD(THEME(" & StringToFormula("AccentColor") & "))")

                        Else

                            shpTemp.Cells("User.Shot1").Formula = StringToFormula("THEMEGUARD(TINT(RGB(0,0,0),120))")

                        End If

                    End If

                ' Three-shot master: shots 1 to 3 go to ID + 1 through ID + 3, and the write rules
                ' are the same as for one and two shots.
                Case "3 Free Throws"

                    ShapeShot = Cell.Shape.ID

                    If Cell.Name = "User.Shot1" Then

                        If Cell.Shape.ContainingPage.Name = "Team A" Then

                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & ShapeShot + 1)

                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then

                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & ShapeShot + 1)

                        End If

                        If Cell.ResultIU = 1 Then

                            shpTemp.Cells("User.Shot1").Formula = StringToFormula("THEMEGUARD(THEME(" & StringToFormula("AccentColor") & "))")

                        Else

                            shpTemp.Cells("User.Shot1").Formula = StringToFormula("THEMEGUARD(TINT(RGB(0,0,0),120))")

                        End If

                    ElseIf Cell.Name = "User.Shot2" Then

                        If Cell.Shape.ContainingPage.Name = "Team A" Then

                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & ShapeShot + 2)

                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then

                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & ShapeShot + 2)

                        End If

                        If Cell.ResultIU = 1 Then

                            shpTemp.Cells("User.Shot1").Formula = StringToFormula("THEMEGUARD(THEME(" & StringToFormula("AccentColor") & "))")

                        Else

                            shpTemp.Cells("User.Shot1").Formula = StringToFormula("THEMEGUARD(TINT(RGB(0,0,0),120))")

                        End If

                    ElseIf Cell.Name = "User.Shot3" Then

                        If Cell.Shape.ContainingPage.Name = "Team A" Then

                            ' The third companion, at ID + 3 on the team's page.
                            shpTemp = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & ShapeShot + 3)

                        ElseIf Cell.Shape.ContainingPage.Name = "Team B" Then

                            shpTemp = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & ShapeShot + 3)

                        End If

                        ' The test compares a Double for exact equality, so 0.999 takes the tinted
                        ' branch.
                        If Cell.ResultIU = 1 Then

                            shpTemp.Cells("User.Shot1").Formula = StringToFormula("THEMEGUARD(THEME(" & StringToFormula("AccentColor") & "))")

                        Else

                            shpTemp.Cells("User.Shot1").Formula = StringToFormula("THEMEGUARD(TINT(RGB(0,0,0),120))")

                        End If

                    End If

            End Select

        End If
        ' Keeps normal completion from falling into the error label.
        Exit Sub
' Errors end here with no logging and no rollback, and the Visio change that raised the event
' still stands.
L0:
    End Sub
End Class
