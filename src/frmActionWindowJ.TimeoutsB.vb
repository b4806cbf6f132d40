' Records a timeout on a Visio drawing. It turns the remaining minutes and seconds into a short
' label and writes that label into the first empty timeout slot on a control shape on page 1. It
' then shows or relabels the shapes linked to that slot on pages 1, 3 and 4. Periods 1 and 2 share
' slots 1–2, periods 3 and 4 share slots 3–5, and every other period value uses slots 6–7. The
' filled slot cells are the only state kept between calls, so each call takes the next free slot,
' and a call does nothing once its group's slots are full.
Imports Visio = Microsoft.Office.Interop.Visio

Partial Public Class frmActionWindowJ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the label first. A positive TimeMin gives whole minutes and ignores seconds, so 2 and
    ''' 50 give "2". Otherwise seconds are binned: 0 and 40 give "1/2", 0 and 20 give "1/4", and 0
    ''' and 10 give "0".
    ''' </summary>
    Public Sub CreateTimeOutB(ByVal TimeMin As Integer, ByVal TimeSec As Integer)

        ' This control shape on page 1 holds the User.Timeout1 to User.Timeout7 cells. A slot
        ' whose formula reads back as an empty string through FormulaToString counts as free.
        Dim ControlShape As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 876)

        Dim OnFieldGraphic1 As Visio.Shape = Nothing
        Dim OnFieldGraphic2 As Visio.Shape = Nothing
        Dim OnFieldGraphic1EE As Visio.Shape = Nothing
        Dim OnFieldGraphic1PE As Visio.Shape = Nothing
        Dim OnFieldGraphic2EE As Visio.Shape = Nothing
        Dim OnFieldGraphic2PE As Visio.Shape = Nothing
        Dim OffFieldGraphic1EE As Visio.Shape = Nothing
        Dim TimeOut As Visio.Shape = Nothing
        Dim ValidFlag As Boolean
        Dim ToText As String

        ' ToText starts as "0", so a TimeSec outside 0–59 with no minutes still yields "0" rather
        ' than an unset string. ValidFlag stays False unless a free slot is found.
        ToText = "0"
        ValidFlag = False

        If TimeMin > 0 Then
            ToText = CStr(TimeMin)
        Else
            ' This branch runs only when TimeMin is zero or negative. The ranges do not overlap,
            ' and the order of the ElseIf tests does not change the result.
            If TimeSec >= 30 And TimeSec <= 59 Then
                ToText = "1/2"
            ElseIf TimeSec >= 15 And TimeSec <= 29 Then
                ToText = "1/4"
            ElseIf TimeSec >= 0 And TimeSec <= 14 Then
                ToText = "0"
            End If
        End If

        ' PlayingPeriod is read again further down. The result assumes it returns the same value
        ' within a single call.
        Select Case Me.PlayingPeriod()
            Case 1, 2
                ' The ElseIf chain fills at most one slot per call. Writing ToText into Timeout1
                ' marks the slot as used, so the next call in period 1 or 2 falls through to
                ' Timeout2.
                If FormulaToString(ControlShape.Cells("User.Timeout1").Formula) = "" Then
                    ' Each slot has its own fixed set of shape IDs. Slot 1 maps to 1354 and 1361
                    ' on page 1, 609, 621 and 615 on page 3, and 1301, 1313 and 1307 on page 4.
                    ' The next slot's IDs are each one higher.
                    OnFieldGraphic1 = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1354)
                    OnFieldGraphic2 = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1361)
                    ControlShape.Cells("User.Timeout1").Formula = StringToFormula(ToText)
                    TimeOut = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 609)
                    OnFieldGraphic1EE = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 621)
                    OnFieldGraphic1PE = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 615)
                    OnFieldGraphic2EE = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1301)
                    OnFieldGraphic2PE = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1313)
                    OffFieldGraphic1EE = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1307)
                    ValidFlag = True
                ElseIf FormulaToString(ControlShape.Cells("User.Timeout2").Formula) = "" Then
                    OnFieldGraphic1 = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1355)
                    OnFieldGraphic2 = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1362)
                    ControlShape.Cells("User.Timeout2").Formula = StringToFormula(ToText)
                    TimeOut = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 610)
                    OnFieldGraphic1EE = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 622)
                    OnFieldGraphic1PE = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 616)
                    OnFieldGraphic2EE = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1302)
                    OnFieldGraphic2PE = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1314)
                    OffFieldGraphic1EE = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1308)
                    ValidFlag = True
                End If
                ' If both slots were already filled, every shape variable is still Nothing, so
                ' this guard keeps the code below from dereferencing them.
                If ValidFlag = True Then
                    ' Setting Geometry1.NoShow to 0 turns the shape's geometry back on. This is
                    ' how the hidden slot markers appear.
                    OnFieldGraphic1.Cells("Geometry1.NoShow").Formula = 0
                    OnFieldGraphic2.Cells("Geometry1.NoShow").Formula = 0
                    TimeOut.Cells("User.VisText").Formula = StringToFormula(ToText)
                    ' On page 3 the EE shape shows the period number and TimeOut shows the label.
                    ' On page 4 the roles are swapped: the EE shape shows the label and the PE
                    ' shape shows the period.
                    OnFieldGraphic1EE.Cells("User.VisText").Formula = StringToFormula(CStr(Me.PlayingPeriod()))
                    OnFieldGraphic1PE.Cells("Geometry1.NoShow").Formula = 0
                    OnFieldGraphic2EE.Cells("User.VisText").Formula = StringToFormula(ToText)
                    OnFieldGraphic2PE.Cells("User.VisText").Formula = StringToFormula(CStr(Me.PlayingPeriod()))
                    OffFieldGraphic1EE.Cells("Geometry1.NoShow").Formula = 0
                    ' Only timeouts taken in period 1 get a red outline. A period 2 timeout in the
                    ' same slots keeps its current line colour.
                    If Me.PlayingPeriod = 1 Then
                        OnFieldGraphic1.Cells("LineColor").Formula = StringToFormula("=THEMEGUARD(RGB(255,0,0))")
                        OnFieldGraphic2.Cells("LineColor").Formula = StringToFormula("=THEMEGUARD(RGB(255,0,0))")
                    End If
                End If
            ' This is the same pattern for periods 3 and 4, but with three slots. Slots 3, 4 and 5
            ' map to page 1 IDs 1356–1358 and 1363–1365, with matching consecutive IDs on pages 3
            ' and 4.
            Case 3, 4
                If FormulaToString(ControlShape.Cells("User.Timeout3").Formula) = "" Then
                    OnFieldGraphic1 = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1356)
                    OnFieldGraphic2 = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1363)
                    ControlShape.Cells("User.Timeout3").Formula = StringToFormula(ToText)
                    TimeOut = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 611)
                    OnFieldGraphic1EE = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 623)
                    OnFieldGraphic1PE = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 617)
                    OnFieldGraphic2EE = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1303)
                    OnFieldGraphic2PE = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1315)
                    OffFieldGraphic1EE = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1309)
                    ValidFlag = True
                ElseIf FormulaToString(ControlShape.Cells("User.Timeout4").Formula) = "" Then
                    OnFieldGraphic1 = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1357)
                    OnFieldGraphic2 = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1364)
                    ControlShape.Cells("User.Timeout4").Formula = StringToFormula(ToText)
                    TimeOut = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 612)
                    OnFieldGraphic1EE = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 624)
                    OnFieldGraphic1PE = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 618)
                    OnFieldGraphic2EE = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1304)
                    OnFieldGraphic2PE = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1316)
                    OffFieldGraphic1EE = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1310)
                    ValidFlag = True
                ElseIf FormulaToString(ControlShape.Cells("User.Timeout5").Formula) = "" Then
                    OnFieldGraphic1 = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1358)
                    OnFieldGraphic2 = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1365)
                    ControlShape.Cells("User.Timeout5").Formula = StringToFormula(ToText)
                    TimeOut = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 613)
                    OnFieldGraphic1EE = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 625)
                    OnFieldGraphic1PE = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 619)
                    OnFieldGraphic2EE = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1305)
                    OnFieldGraphic2PE = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1317)
                    OffFieldGraphic1EE = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1311)
                    ValidFlag = True
                End If
                ' This guard plays the same role as in the first group. When Timeout3 to Timeout5
                ' are all filled, nothing is shown or changed.
                If ValidFlag = True Then
                    OnFieldGraphic1.Cells("Geometry1.NoShow").Formula = 0
                    OnFieldGraphic2.Cells("Geometry1.NoShow").Formula = 0
                    TimeOut.Cells("User.VisText").Formula = StringToFormula(ToText)
                    OnFieldGraphic1EE.Cells("User.VisText").Formula = StringToFormula(CStr(Me.PlayingPeriod()))
                    OnFieldGraphic1PE.Cells("Geometry1.NoShow").Formula = 0
                    OnFieldGraphic2EE.Cells("User.VisText").Formula = StringToFormula(ToText)
                    OnFieldGraphic2PE.Cells("User.VisText").Formula = StringToFormula(CStr(Me.PlayingPeriod()))
                    OffFieldGraphic1EE.Cells("Geometry1.NoShow").Formula = 0
                    ' Red is applied only in period 3. Period 4 timeouts that land in these slots
                    ' stay uncoloured.
                    If Me.PlayingPeriod = 3 Then
                        OnFieldGraphic1.Cells("LineColor").Formula = StringToFormula("=THEMEGUARD(RGB(255,0,0))")
                        OnFieldGraphic2.Cells("LineColor").Formula = StringToFormula("=THEMEGUARD(RGB(255,0,0))")
                    End If
                End If
            ' Every other period value lands here, including values above 4 and any zero or
            ' negative value. Only two slots are available.
            Case Else
                ' For slot 6 the labels are written inside the branch itself. Only the page 3
                ' TimeOut shape and the page 4 EE shape are updated, and no period number or PE
                ' shape is touched.
                If FormulaToString(ControlShape.Cells("User.Timeout6").Formula) = "" Then
                    OnFieldGraphic1 = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1359)
                    OnFieldGraphic2 = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1366)
                    ControlShape.Cells("User.Timeout6").Formula = StringToFormula(ToText)
                    TimeOut = visioApplication.ActiveDocument.Pages.Item(3).Shapes.Item("Sheet." & 614)
                    OnFieldGraphic2EE = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & 1306)
                    TimeOut.Cells("User.VisText").Formula = StringToFormula(ToText)
                    OnFieldGraphic2EE.Cells("User.VisText").Formula = StringToFormula(ToText)
                    ValidFlag = True
                ElseIf FormulaToString(ControlShape.Cells("User.Timeout7").Formula) = "" Then
                    OnFieldGraphic1 = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1360)
                    OnFieldGraphic2 = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & 1367)
                    ControlShape.Cells("User.Timeout7").Formula = StringToFormula(ToText)
                    ValidFlag = True
                End If
                ' This group only reveals the page 1 markers and never sets a red line colour.
                If ValidFlag = True Then
                    OnFieldGraphic1.Cells("Geometry1.NoShow").Formula = 0
                    OnFieldGraphic2.Cells("Geometry1.NoShow").Formula = 0
                End If
        End Select

    End Sub

End Class
