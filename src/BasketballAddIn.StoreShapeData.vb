' Copies the current game's data into Visio shape cells and converts between plain strings and
' Visio string formulas. StoreShapeDataJ fills one score-sheet shape from ScoreDataJ and, based on
' GameType.Type, shows or hides the team shapes on pages 2 to 4. StoreShapeData fills the
' ShapeScoreSheet shapes on pages 1 and 2 from ScoreData. Text values always pass through
' StringToFormula, so Visio reads them as string literals, while IDs and the date are written as
' bare numbers. FormulaToString reverses the quoting, and parseMarkerEventContext splits a
' "/"-separated list of key=value pairs into a Hashtable.
Imports Visio = Microsoft.Office.Interop.Visio

Partial Public NotInheritable Class BasketballAddIn
    Inherits Microsoft.Office.Tools.AddIn

    ''' <summary>
    ''' Writes text fields quoted and ID fields unquoted, so Visio stores the IDs as numbers rather
    ''' than strings.
    ''' </summary>
    Public Sub StoreShapeDataJ(ByVal ScoreSheet As Visio.Shape)

        Dim SecondsSinceMidnight As Double
        Dim Time As Date
        Dim RoundedDays As Double
        Dim Fraction As Double

        ' refer to score sheet object
        Dim Team1A As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 11)
        ' These lookups run before On Error is set, so a missing page or shape raises an exception
        ' to the caller instead of showing the message box.
        Dim Team2A As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 12)
        Dim TeamAConfig As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 13)
        Dim Team1B As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 11)
        Dim Team2B As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 12)
        Dim TeamBConfig As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 13)
        Dim Team1C As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 11)
        Dim Team2C As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 12)
        Dim TeamCConfig As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 13)

        On Error GoTo ERR_HANDLER

        ' Keeps only the whole-day part of the game date's OLE Automation value.
        RoundedDays = Math.Floor(ScoreDataJ.GameDate.ToOADate())
        ' Keeps only the time-of-day part of the game time's OLE Automation value.
        Fraction = ScoreDataJ.GameTime.ToOADate() - Math.Floor(ScoreDataJ.GameTime.ToOADate())
        ' The sum is a combined OLE Automation date and time, not a count of seconds. For example,
        ' a GameDate of 45000.0 and a GameTime of 0.75 give 45000.75, which is that day at 18:00.
        SecondsSinceMidnight = RoundedDays + Fraction
        Time = Date.FromOADate(SecondsSinceMidnight)

        ScoreSheet.Cells("Prop.ConferenceName").Formula = StringToFormula(ScoreDataJ.ConferenceName)
        ScoreSheet.Cells("Prop.Place").Formula = StringToFormula(ScoreDataJ.Place)
        ScoreSheet.Cells("Prop.Umpire").Formula = StringToFormula(ScoreDataJ.Umpire)
        ScoreSheet.Cells("Prop.Secondary").Formula = StringToFormula(ScoreDataJ.Secondary)
        ScoreSheet.Cells("Prop.ScoreKeeper").Formula = StringToFormula(ScoreDataJ.ScoreKeeper)
        ScoreSheet.Cells("Prop.Scorer").Formula = StringToFormula(ScoreDataJ.Scorer)
        ScoreSheet.Cells("Prop.TimeKeeper").Formula = StringToFormula(ScoreDataJ.Timekeeper)
        ScoreSheet.Cells("Prop.24SecOptr").Formula = StringToFormula(ScoreDataJ.Optr24Sec)
        ' The combined value is written as a plain number, so the cell holds a date serial rather
        ' than a quoted string.
        ScoreSheet.Cells("Prop.GameDate").Formula = CStr(SecondsSinceMidnight)
        ScoreSheet.Cells("Prop.TeamA").Formula = StringToFormula(ScoreDataJ.TeamA)
        ScoreSheet.Cells("Prop.TeamB").Formula = StringToFormula(ScoreDataJ.TeamB)
        ScoreSheet.Cells("User.TeamACoach").Formula = StringToFormula(ScoreDataJ.TeamACoach)
        ScoreSheet.Cells("User.TeamBCoach").Formula = StringToFormula(ScoreDataJ.TeamBCoach)
        ScoreSheet.Cells("User.TeamAACoach").Formula = StringToFormula(ScoreDataJ.TeamAACoach)
        ScoreSheet.Cells("User.TeamBACoach").Formula = StringToFormula(ScoreDataJ.TeamBACoach)
        ScoreSheet.Cells("User.ConferenceID").Formula = CStr(ScoreDataJ.ConferenceNameID)
        ScoreSheet.Cells("User.PlaceID").Formula = CStr(ScoreDataJ.PlaceID)
        ScoreSheet.Cells("User.UmpireID").Formula = CStr(ScoreDataJ.UmpireID)
        ScoreSheet.Cells("User.SecondaryID").Formula = CStr(ScoreDataJ.SecondaryID)
        ScoreSheet.Cells("User.ScoreKeeperID").Formula = CStr(ScoreDataJ.ScoreKeeperID)
        ScoreSheet.Cells("User.ScorerID").Formula = CStr(ScoreDataJ.ScorerID)
        ScoreSheet.Cells("User.TimeKeeperID").Formula = CStr(ScoreDataJ.TimekeeperID)
        ScoreSheet.Cells("User.24SecOptrID").Formula = CStr(ScoreDataJ.Optr24SecID)
        ScoreSheet.Cells("User.TeamAID").Formula = CStr(ScoreDataJ.TeamAID)
        ScoreSheet.Cells("User.TeamBID").Formula = CStr(ScoreDataJ.TeamBID)

        ' Each game type leaves exactly one of Team1, Team2 or Config per page with a drawn line
        ' (NoLine 0) and hides the outline of the other two (NoLine 1). Any other Type value
        ' leaves User.GameType and all outlines unchanged.
        If (GameType.Type = 1) Then
            ScoreSheet.Cells("User.GameType").Formula = CStr(1)
            Team1A.Cells("Geometry1.NoLine").Formula = CStr(0)
            Team2A.Cells("Geometry1.NoLine").Formula = CStr(1)
            TeamAConfig.Cells("Geometry1.NoLine").Formula = CStr(1)
            Team1B.Cells("Geometry1.NoLine").Formula = CStr(0)
            Team2B.Cells("Geometry1.NoLine").Formula = CStr(1)
            TeamBConfig.Cells("Geometry1.NoLine").Formula = CStr(1)
            Team1C.Cells("Geometry1.NoLine").Formula = CStr(0)
            Team2C.Cells("Geometry1.NoLine").Formula = CStr(1)
            TeamCConfig.Cells("Geometry1.NoLine").Formula = CStr(1)
        ElseIf (GameType.Type = 2) Then
            ScoreSheet.Cells("User.GameType").Formula = CStr(2)
            Team1A.Cells("Geometry1.NoLine").Formula = CStr(1)
            Team2A.Cells("Geometry1.NoLine").Formula = CStr(0)
            TeamAConfig.Cells("Geometry1.NoLine").Formula = CStr(1)
            Team1B.Cells("Geometry1.NoLine").Formula = CStr(1)
            Team2B.Cells("Geometry1.NoLine").Formula = CStr(0)
            TeamBConfig.Cells("Geometry1.NoLine").Formula = CStr(1)
            Team1C.Cells("Geometry1.NoLine").Formula = CStr(1)
            Team2C.Cells("Geometry1.NoLine").Formula = CStr(0)
            TeamCConfig.Cells("Geometry1.NoLine").Formula = CStr(1)
        ElseIf (GameType.Type = 3) Then
            ScoreSheet.Cells("User.GameType").Formula = CStr(3)
            Team1A.Cells("Geometry1.NoLine").Formula = CStr(1)
            Team2A.Cells("Geometry1.NoLine").Formula = CStr(1)
            TeamAConfig.Cells("Geometry1.NoLine").Formula = CStr(0)
            Team1B.Cells("Geometry1.NoLine").Formula = CStr(1)
            Team2B.Cells("Geometry1.NoLine").Formula = CStr(1)
            TeamBConfig.Cells("Geometry1.NoLine").Formula = CStr(0)
            Team1C.Cells("Geometry1.NoLine").Formula = CStr(1)
            Team2C.Cells("Geometry1.NoLine").Formula = CStr(1)
            TeamCConfig.Cells("Geometry1.NoLine").Formula = CStr(0)
            ' Only type 3 labels the config shapes with the round number followed by 回戦. For
            ' example, a RoundTimes of 2 becomes the formula "2回戦".
            TeamAConfig.Cells("User.VisText").Formula = StringToFormula(GameType.RoundTimes & "回戦")
            TeamBConfig.Cells("User.VisText").Formula = StringToFormula(GameType.RoundTimes & "回戦")
            TeamCConfig.Cells("User.VisText").Formula = StringToFormula(GameType.RoundTimes & "回戦")
        End If

        Exit Sub

' Any error after the On Error line is shown to the user and the method returns, so cells written
' before the failure keep their new values.
ERR_HANDLER:
        MsgBox(Err.Description)
    End Sub

    Public Sub StoreShapeData(ByVal ScoreSheet As Visio.Shape)

        Dim SecondsSinceMidnight As Double
        Dim Time As Date
        Dim RoundedDays As Double
        Dim Fraction As Double
        ' The target shapes are found by the ShapeScoreSheet name on pages 1 and 2 rather than
        ' through the ScoreSheet argument.
        Dim TeamAConfig As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item(ShapeScoreSheet)
        Dim TeamBConfig As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item(ShapeScoreSheet)

        On Error GoTo ERR_HANDLER

        ' Builds the same combined date and time value as StoreShapeDataJ, taking both parts from
        ' ScoreDataJ.
        RoundedDays = Math.Floor(ScoreDataJ.GameDate.ToOADate())
        Fraction = ScoreDataJ.GameTime.ToOADate() - Math.Floor(ScoreDataJ.GameTime.ToOADate())
        SecondsSinceMidnight = RoundedDays + Fraction
        Time = Date.FromOADate(SecondsSinceMidnight)

        ' Team A and team B get the same officials, site and date. Only the team name, coaches,
        ' jersey color and team ID differ between the two shapes.
        TeamAConfig.Cells("Prop.Team").Formula = StringToFormula(ScoreData.TeamA)
        TeamAConfig.Cells("Prop.Referee").Formula = StringToFormula(ScoreData.Referee)
        TeamAConfig.Cells("Prop.Umpire1").Formula = StringToFormula(ScoreData.Umpire1)
        TeamAConfig.Cells("Prop.Umpire2").Formula = StringToFormula(ScoreData.Umpire2)
        TeamAConfig.Cells("Prop.Site").Formula = StringToFormula(ScoreData.Site)
        TeamAConfig.Cells("Prop.Scorer").Formula = StringToFormula(ScoreData.Scorer)
        TeamAConfig.Cells("Prop.Timer").Formula = StringToFormula(ScoreData.Timer)
        TeamAConfig.Cells("Prop.Shot_Clock").Formula = StringToFormula(ScoreData.ShotClock)
        TeamAConfig.Cells("Prop.GameDate").Formula = CStr(SecondsSinceMidnight)
        TeamAConfig.Cells("User.CoachName").Formula = StringToFormula(ScoreData.CoachA)
        TeamAConfig.Cells("User.ACoachName").Formula = StringToFormula(ScoreData.ACoachA)
        TeamAConfig.Cells("User.JerseyColor").Formula = StringToFormula(ScoreData.ColorA)
        TeamAConfig.Cells("User.TeamID").Formula = CStr(ScoreData.TeamAID)

        TeamBConfig.Cells("Prop.Team").Formula = StringToFormula(ScoreData.TeamB)
        TeamBConfig.Cells("Prop.Referee").Formula = StringToFormula(ScoreData.Referee)
        TeamBConfig.Cells("Prop.Umpire1").Formula = StringToFormula(ScoreData.Umpire1)
        TeamBConfig.Cells("Prop.Umpire2").Formula = StringToFormula(ScoreData.Umpire2)
        TeamBConfig.Cells("Prop.Site").Formula = StringToFormula(ScoreData.Site)
        TeamBConfig.Cells("Prop.Scorer").Formula = StringToFormula(ScoreData.Scorer)
        TeamBConfig.Cells("Prop.Timer").Formula = StringToFormula(ScoreData.Timer)
        TeamBConfig.Cells("Prop.Shot_Clock").Formula = StringToFormula(ScoreData.ShotClock)
        TeamBConfig.Cells("Prop.GameDate").Formula = CStr(SecondsSinceMidnight)
        TeamBConfig.Cells("User.CoachName").Formula = StringToFormula(ScoreData.CoachB)
        TeamBConfig.Cells("User.ACoachName").Formula = StringToFormula(ScoreData.ACoachB)
        TeamBConfig.Cells("User.JerseyColor").Formula = StringToFormula(ScoreData.ColorB)
        TeamBConfig.Cells("User.TeamID").Formula = CStr(ScoreData.TeamBID)

        Exit Sub

ERR_HANDLER:
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Splits the context on "/" and keeps each non-empty piece that has exactly one "=". For
    ''' example, "a=1/b=2" yields {a:1, b:2}, while "x" and "x=1=2" are skipped.
    ''' </summary>
    Private Shared Function parseMarkerEventContext(ByVal context As String) As Hashtable
        Dim result As New Hashtable

        ' Treating Nothing as an empty string means a null context yields an empty table instead
        ' of failing on Trim.
        If context Is Nothing Then context = ""
        Dim contextList As String() = context.Trim().Split("/"c)
        For i As Integer = 0 To contextList.Length - 1
            Dim entryPart As String = contextList(i).Trim()
            If entryPart.Length > 0 Then
                ' Only the whole piece is trimmed, so spaces around "=" stay part of the key or
                ' value.
                Dim kvpList As String() = entryPart.Split("="c)
                If kvpList.Length = 2 Then
                    ' Hashtable.Add throws on a repeated key, so a context that repeats a key
                    ' raises an exception instead of overwriting the earlier value.
                    result.Add(kvpList(0), kvpList(1))
                End If
            End If
        Next

        Return result
    End Function

    ''' <summary>
    ''' A single double-quote character, the delimiter of a Visio string literal.
    ''' </summary>
    Private Const CHAR_DOUBLE_QUOTE As String = """"
    ''' <summary>
    ''' Two double-quote characters, the escaped form of one quote inside a Visio string literal.
    ''' </summary>
    Private Const DOUBLE_DOUBLE_QUOTE As String = """"""

    ''' <summary>
    ''' Turns plain text into a Visio string formula by doubling each embedded quote and then
    ''' wrapping the whole value in quotes. For example, He said "hi" becomes "He said ""hi""".
    ''' </summary>
    Public Function StringToFormula(ByVal inputValue As String) As String
        Dim result As String

        Try
            result = inputValue
            ' Quotes must be doubled before the outer quotes are added, or the outer quotes would
            ' be doubled too.
            result = Replace(result, CHAR_DOUBLE_QUOTE, DOUBLE_DOUBLE_QUOTE)
            result = CHAR_DOUBLE_QUOTE + result + CHAR_DOUBLE_QUOTE

        Catch ex As System.Runtime.InteropServices.COMException
            System.Diagnostics.Debug.WriteLine(ex.Message)
            result = ""
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Reverses StringToFormula. For example, "a""b" becomes a"b. Input that is not wrapped in
    ''' quotes, such as a numeric formula like 12, is returned unchanged.
    ''' </summary>
    Public Function FormulaToString(ByVal formula As String) As String
        Dim result As String = ""

        Try
            result = formula

            ' Only a fully quoted formula is unwrapped, so values already stored as numbers pass
            ' through as they are.
            If result.StartsWith(CHAR_DOUBLE_QUOTE) And result.EndsWith(CHAR_DOUBLE_QUOTE) Then
                ' Removes the outer quotes first and then collapses the doubled quotes inside, the
                ' reverse order of StringToFormula.
                result = result.Substring(1, result.Length - 2)
                result = result.Replace(DOUBLE_DOUBLE_QUOTE, CHAR_DOUBLE_QUOTE)
            End If

        Catch ex As System.Runtime.InteropServices.COMException
            result = ""
            System.Diagnostics.Debug.WriteLine(ex.Message)
        End Try

        Return result

    End Function


End Class
