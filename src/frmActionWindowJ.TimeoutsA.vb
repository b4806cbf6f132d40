' Records a timeout in an open Visio scoresheet document. It turns the remaining time into a short
' label, picks the first free timeout slot for the current playing period, and stores the label in
' a user cell on a page 1 shape. It then reveals and fills in that slot's matching shapes on pages
' 1, 2 and 4. PlayingPeriod() picks the slot group: periods 1 and 2 use slots 1–2, periods 3 and 4
' use slots 3–5, and any other value uses slots 6–7. A slot is free while its User.TimeoutN cell
' reads as empty through Database.FormulaToString, so repeated calls fill slots in order, and once
' a group is full a call changes nothing.
Imports ADODB
Imports Microsoft.VisualStudio.Tools.Applications.Runtime
Imports System.Threading
Imports Visio = Microsoft.Office.Interop.Visio

Partial Public Class frmActionWindowJ
    Inherits System.Windows.Forms.Form

#Region " LOTS of Timeout subs "
    ''' <summary>
    ''' Takes the remaining time as separate minutes and seconds. The seconds only count when
    ''' TimeMin is zero or negative. visioApplication must have an active document with at least
    ''' four pages holding the named shapes, because Shapes.Item raises an error for a name it
    ''' cannot find.
    ''' </summary>
    Public Sub CreateTimeOutA(ByVal TimeMin As Integer, ByVal TimeSec As Integer)
        Dim mystr As String
        Dim ScoreSheet As Visio.Shape
        Dim SecondSheet As Visio.Shape
        Dim TimeoutIndicator As Visio.Shape
        Dim TimeOutNumber As Visio.Shape
        Dim TimeOutSec As Visio.Shape
        Dim ActionCard As Visio.Shape
        Dim TimeOutNumberAction As Visio.Shape
        Dim TimeOutMinAction As Visio.Shape
        Dim FieldBox As Visio.Shape
        Dim TimeOutNumberBox As Visio.Shape
        Dim TimeOutMinBox As Visio.Shape

        ' ScoreSheet holds the User.Timeout1 to User.Timeout7 cells, which act as the record of
        ' used slots: each is read to find a free slot and written to claim it.
        ScoreSheet = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 690)
        SecondSheet = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 876)
        ' Every shape reference starts as Nothing and only the chosen slot's shapes are assigned,
        ' which is why the display steps below are guarded by ShapeAssigned.
        TimeoutIndicator = Nothing
        TimeOutNumber = Nothing
        TimeOutSec = Nothing
        FieldBox = Nothing
        TimeOutNumberBox = Nothing
        TimeOutMinBox = Nothing
        ActionCard = Nothing
        TimeOutNumberAction = Nothing
        TimeOutMinAction = Nothing

        ' The default "0" is kept for any input the branches below do not match, such as TimeMin 0
        ' with negative seconds or with seconds above 59.
        mystr = "0"
        Dim ShapeAssigned As Boolean = False
        Dim rc As Integer

        ' round off the seconds, this needs more work to round up when making 10 min TO - at 9:30-9:59 not tested
        If TimeMin > 0 Then
            ' Whole minutes take priority and the seconds are dropped without rounding, so 3 min
            ' 45 s gives "3".
            mystr = CStr(TimeMin)
        ElseIf TimeSec >= 30 And TimeSec <= 59 Then
            ' Under a minute the label becomes a fraction: 0 min 40 s gives "1/2", 0 min 20 s
            ' gives "1/4" and 0 min 10 s gives "0".
            mystr = "1/2"
        ElseIf TimeSec >= 15 And TimeSec <= 29 Then
            mystr = "1/4"
        ElseIf TimeSec >= 0 And TimeSec <= 14 Then
            mystr = "0"
        End If

        ' Each branch calls PlayingPeriod() again for the displayed number and the colour check,
        ' so the slot group, the shown period and the red colouring each come from a separate
        ' call.
        Select Case PlayingPeriod()
            Case 1, 2
                ' The ElseIf chain claims the lowest empty slot. If Timeout1 already has a value,
                ' the call falls through to Timeout2, and when both are filled ShapeAssigned stays
                ' False.
                If Database.FormulaToString(ScoreSheet.Cells("User.Timeout1").Formula) = "" Then
                    TimeoutIndicator = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1340)  ' find the timeout 1 marker
                    TimeOutNumber = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1347)
                    ' Writing the label into the user cell is what makes this slot count as used
                    ' on the next call.
                    ScoreSheet.Cells("User.Timeout1").Formula = Database.StringToFormula(mystr)
                    ' Each slot has its own set of shapes: a label box, a period-number box and a
                    ' shape to reveal, on both page 2 and page 4.
                    FieldBox = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 597)
                    TimeOutNumberBox = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 609)
                    TimeOutMinBox = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 603)
                    ActionCard = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1263)
                    TimeOutNumberAction = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1275)
                    TimeOutMinAction = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1269)
                    ShapeAssigned = True
                ElseIf Database.FormulaToString(ScoreSheet.Cells("User.Timeout2").Formula) = "" Then
                    TimeoutIndicator = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1341)  ' find the timeout 2 marker
                    TimeOutNumber = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1348)
                    ScoreSheet.Cells("User.Timeout2").Formula = Database.StringToFormula(mystr)
                    FieldBox = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 598)
                    TimeOutNumberBox = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 610)
                    TimeOutMinBox = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 604)
                    ActionCard = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1264)
                    TimeOutNumberAction = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1276)
                    TimeOutMinAction = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1270)
                    ShapeAssigned = True
                End If
                If ShapeAssigned Then
                    ' Setting Geometry1.NoShow to 0 makes the shape's first geometry section
                    ' visible, which reveals the page 1 marker and its number.
                    TimeoutIndicator.Cells("Geometry1.NoShow").Formula = 0
                    TimeOutNumber.Cells("Geometry1.NoShow").Formula = 0
                    FieldBox.Cells("User.VisText").Formula = Database.StringToFormula(mystr)
                    ' The period number is written, not the slot number, so a timeout in period 2
                    ' shows 2 whichever of slots 1 and 2 it took.
                    TimeOutNumberBox.Cells("User.VisText").Formula = Database.StringToFormula(CStr(PlayingPeriod()))
                    TimeOutMinBox.Cells("Geometry1.NoShow").Formula = 0
                    ActionCard.Cells("User.VisText").Formula = Database.StringToFormula(mystr)
                    TimeOutNumberAction.Cells("User.VisText").Formula = Database.StringToFormula(CStr(PlayingPeriod()))
                    TimeOutMinAction.Cells("Geometry1.NoShow").Formula = 0
                    ' Only a period 1 timeout turns the page 1 markers red. A period 2 timeout
                    ' shows them in their existing line colour.
                    If PlayingPeriod() = 1 Then
                        TimeoutIndicator.Cells("LineColor").Formula = Database.StringToFormula("=THEMEGUARD(RGB(255,0,0))")
                        TimeOutNumber.Cells("LineColor").Formula = Database.StringToFormula("=THEMEGUARD(RGB(255,0,0))")
                    End If
                End If
            Case 3, 4
                ' This group has three slots, checked in the order 3, 4, 5, and each one is filled
                ' the same way as slots 1 and 2.
                If Database.FormulaToString(ScoreSheet.Cells("User.Timeout3").Formula) = "" Then
                    TimeoutIndicator = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1342)  ' find the timeout 3 marker
                    TimeOutNumber = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1349)
                    ScoreSheet.Cells("User.Timeout3").Formula = Database.StringToFormula(mystr)
                    FieldBox = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 599)
                    TimeOutNumberBox = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 611)
                    TimeOutMinBox = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 605)
                    ActionCard = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1265)
                    TimeOutNumberAction = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1277)
                    TimeOutMinAction = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1271)
                    ShapeAssigned = True
                ElseIf Database.FormulaToString(ScoreSheet.Cells("User.Timeout4").Formula) = "" Then
                    TimeoutIndicator = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1343)  ' find the timeout 4 marker
                    TimeOutNumber = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1350)
                    ScoreSheet.Cells("User.Timeout4").Formula = Database.StringToFormula(mystr)
                    FieldBox = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 600)
                    TimeOutNumberBox = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 612)
                    TimeOutMinBox = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 606)
                    ActionCard = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1266)
                    TimeOutNumberAction = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1278)
                    TimeOutMinAction = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1272)
                    ShapeAssigned = True
                ElseIf Database.FormulaToString(ScoreSheet.Cells("User.Timeout5").Formula) = "" Then
                    TimeoutIndicator = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1344)  ' find the timeout 5 marker
                    TimeOutNumber = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1351)
                    ScoreSheet.Cells("User.Timeout5").Formula = Database.StringToFormula(mystr)
                    FieldBox = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 601)
                    TimeOutNumberBox = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 613)
                    TimeOutMinBox = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 607)
                    ActionCard = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1267)
                    TimeOutNumberAction = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1279)
                    TimeOutMinAction = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1273)
                    ShapeAssigned = True
                End If
                If ShapeAssigned Then
                    TimeoutIndicator.Cells("Geometry1.NoShow").Formula = 0
                    TimeOutNumber.Cells("Geometry1.NoShow").Formula = 0
                    FieldBox.Cells("User.VisText").Formula = Database.StringToFormula(mystr)
                    ' As in the first group, the period number (3 or 4) goes into the number boxes
                    ' on pages 2 and 4.
                    TimeOutNumberBox.Cells("User.VisText").Formula = Database.StringToFormula(CStr(PlayingPeriod()))
                    TimeOutMinBox.Cells("Geometry1.NoShow").Formula = 0
                    ActionCard.Cells("User.VisText").Formula = Database.StringToFormula(mystr)
                    TimeOutNumberAction.Cells("User.VisText").Formula = Database.StringToFormula(CStr(PlayingPeriod()))
                    TimeOutMinAction.Cells("Geometry1.NoShow").Formula = 0
                    ' Red line colour is applied only to period 3 timeouts. Period 4 markers are
                    ' revealed without a colour change.
                    If PlayingPeriod() = 3 Then
                        TimeoutIndicator.Cells("LineColor").Formula = Database.StringToFormula("=THEMEGUARD(RGB(255,0,0))")
                        TimeOutNumber.Cells("LineColor").Formula = Database.StringToFormula("=THEMEGUARD(RGB(255,0,0))")
                    End If
                End If
            ' Covers every other value PlayingPeriod() returns, including any period above 4.
            Case Else
                If Database.FormulaToString(ScoreSheet.Cells("User.Timeout6").Formula) = "" Then
                    TimeoutIndicator = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1345)  ' find the timeout 6 marker
                    TimeOutNumber = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1352)
                    ScoreSheet.Cells("User.Timeout6").Formula = Database.StringToFormula(mystr)
                    ' Slot 6 only sets the label text on pages 2 and 4. It has no period-number
                    ' box or revealed shape there, and its text is written here rather than in the
                    ' shared step below.
                    FieldBox = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & 602)
                    ActionCard = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1268)
                    FieldBox.Cells("User.VisText").Formula = Database.StringToFormula(mystr)
                    ActionCard.Cells("User.VisText").Formula = Database.StringToFormula(mystr)
                    ShapeAssigned = True
                ElseIf Database.FormulaToString(ScoreSheet.Cells("User.Timeout7").Formula) = "" Then
                    ' Slot 7 only records the label and reveals the page 1 marker and number.
                    ' Pages 2 and 4 are left unchanged.
                    TimeoutIndicator = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1346)  ' find the timeout 7 marker
                    TimeOutNumber = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1353)
                    ScoreSheet.Cells("User.Timeout7").Formula = Database.StringToFormula(mystr)
                    ShapeAssigned = True
                End If
                ' This group reveals the page 1 markers but never changes their line colour.
                If ShapeAssigned Then
                    TimeoutIndicator.Cells("Geometry1.NoShow").Formula = 0
                    TimeOutNumber.Cells("Geometry1.NoShow").Formula = 0
                End If
        End Select

    End Sub


#End Region

End Class
