' Reveals display shapes for timeout slots whose stored formula is empty, depending on the current
' playing period. The method reads the User.Timeout1 to User.Timeout5 cells of shape Sheet.690 on
' page 1. For each slot it checks, an empty formula sets Geometry1.NoShow to 0 on six shapes: two
' on page 2, two on page 4 and two on page 1. Periods 3 and 4 check slots 1 and 2, and period 5
' checks slots 3 to 5.
Imports Microsoft.Office.Interop

Partial Public Class frmActionWindowJ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Visio collections are 1-based, and shapes are looked up by name. If a name is missing, Item
    ''' fails, and the method stops partway with the earlier shapes already changed.
    ''' </summary>
    Public Sub FillUnusedTOA()
        Dim sh, newSh, oldSh As Visio.Shape
        'get proper IDNumber
        Dim thisPageSh As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & CStr(690))
        Dim otherPageSh As Visio.Shape = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & CStr(876))
        newSh = Nothing : oldSh = Nothing
        sh = Nothing
        Dim nDum As Integer

        ' Any period other than 3, 4 or 5, including 1 and 2, falls through the Select and leaves
        ' every shape unchanged.
        Select Case PlayingPeriod()
            Case 3, 4

                ' A slot counts as empty only when the text returned by FormulaToString is empty.
                ' A slot holding any formula keeps its shapes untouched.
                If FormulaToString(thisPageSh.Cells("User.Timeout1").Formula) = "" Then

                    ' Shape IDs rise by one per slot within each pair. On page 2 they are 585–589
                    ' and 591–595, on page 4 1131–1135 and 1137–1141, and on page 1 1368–1372 and
                    ' 1375–1379. For example, Timeout3 maps to 587, 593, 1133, 1139, 1370 and
                    ' 1377.
                    sh = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & CStr(585))
                    ' Writing "0" to Geometry1.NoShow makes the first geometry section draw. The
                    ' method only ever writes 0, so a shape it reveals stays visible until other
                    ' code sets NoShow again.
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)
                    sh = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & CStr(591))
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)

                    sh = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & CStr(1131))
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)
                    sh = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & CStr(1137))
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)

                    ' The page 1 pair is seven IDs apart (1368 and 1375), while the pairs on pages
                    ' 2 and 4 are six apart, so the second ID cannot be derived from the first by
                    ' a shared offset.
                    sh = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & CStr(1368))
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)
                    sh = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & CStr(1375))
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)
                End If

                ' Slot 2 repeats the slot 1 steps with every shape ID one higher.
                If FormulaToString(thisPageSh.Cells("User.Timeout2").Formula) = "" Then

                    sh = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & CStr(586))
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)
                    sh = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & CStr(592))
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)

                    sh = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & CStr(1132))
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)
                    sh = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & CStr(1138))
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)

                    sh = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & CStr(1369))
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)
                    sh = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & CStr(1376))
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)

                End If

            ' Period 5 checks only slots 3, 4 and 5; slots 1 and 2 are not looked at again here,
            ' so their shapes keep whatever state earlier calls left.
            Case 5
                If FormulaToString(thisPageSh.Cells("User.Timeout3").Formula) = "" Then

                    sh = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & CStr(587))
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)
                    sh = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & CStr(593))
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)

                    sh = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & CStr(1133))
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)
                    sh = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & CStr(1139))
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)

                    sh = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & CStr(1370))
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)
                    sh = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & CStr(1377))
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)

                End If

                ' Slot 4 uses IDs 588/594, 1134/1140 and 1371/1378.
                If FormulaToString(thisPageSh.Cells("User.Timeout4").Formula) = "" Then

                    sh = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & CStr(588))
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)
                    sh = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & CStr(594))
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)

                    sh = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & CStr(1134))
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)
                    sh = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & CStr(1140))
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)

                    sh = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & CStr(1371))
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)
                    sh = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & CStr(1378))
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)

                End If

                ' Slot 5 is the last slot, using IDs 589/595, 1135/1141 and 1372/1379, the top of
                ' each ID range.
                If FormulaToString(thisPageSh.Cells("User.Timeout5").Formula) = "" Then

                    sh = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & CStr(589))
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)
                    sh = visioApplication.ActiveDocument.Pages.Item(2).Shapes.Item("Sheet." & CStr(595))
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)

                    sh = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & CStr(1135))
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)
                    sh = visioApplication.ActiveDocument.Pages.Item(4).Shapes.Item("Sheet." & CStr(1141))
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)

                    sh = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & CStr(1372))
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)
                    sh = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Sheet." & CStr(1379))
                    sh.Cells("Geometry1.NoShow").Formula = CStr(0)
                End If

        End Select

    End Sub

End Class
