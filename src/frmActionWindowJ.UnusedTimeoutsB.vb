' Shows the first geometry section of timeout shapes on pages 1, 3 and 4 of the active Visio
' document for each timeout slot with no recorded value. The routine gets the period from
' PlayingPeriod, reads the User.Timeout cells of one page-1 shape, and for each empty slot sets
' Geometry1.NoShow to 0 on six shapes. It relies on the form's visioApplication field, on an open
' document with at least four pages, and on every numbered shape existing.
Imports System.Drawing.Color
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop.Visio

Partial Public Class frmActionWindowJ
    Inherits System.Windows.Forms.Form

    '+++ TimeOut stuff

    '***********************************************
    '                   FillUnusedTOB
    '   Possibly disable unused timeout buttons
    '***********************************************
    Public Sub FillUnusedTOB()
        ' One is reused as the target of every cell write in turn.
        Dim One, Two, Three, shapActionTimeOut, shapSheet As Shape
        shapActionTimeOut = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 690)
        ' Sheet.876 holds the User.Timeout1 to User.Timeout5 cells that decide which slots are
        ' empty. The concatenation turns 876 into "Sheet.876", and a name missing from the page
        ' makes the Shapes lookup raise an error.
        shapSheet = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 876)

        One = Nothing : Two = Nothing : Three = Nothing

        ' Only periods 3, 4 and 5 are handled, and any other value leaves every shape unchanged.
        ' Periods 3 and 4 share slots 1 and 2, while period 5 covers slots 3 to 5.
        Select Case PlayingPeriod()
            Case 3, 4
                ' A slot counts as empty when FormulaToString of its cell's formula returns an
                ' empty string. Any other text leaves its six shapes as they are.
                If FormulaToString(shapSheet.Cells("User.Timeout1").Formula) = "" Then
                    ' Each slot n touches six shapes whose IDs step by one per slot: 584+n and
                    ' 590+n on page 3, 1142+n and 1148+n on page 4, and 1381+n and 1388+n on page
                    ' 1. For slot 1 that gives 585, 591, 1143, 1149, 1382 and 1389.
                    One = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 585)
                    ' NoShow set to 0 makes Visio draw this geometry section, and the integer is
                    ' stored as the formula text "0".
                    One.Cells("Geometry1.NoShow").Formula = 0
                    One = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 591)
                    One.Cells("Geometry1.NoShow").Formula = 0
                    One = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1143)
                    One.Cells("Geometry1.NoShow").Formula = 0
                    One = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1149)
                    One.Cells("Geometry1.NoShow").Formula = 0
                    One = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1382)
                    One.Cells("Geometry1.NoShow").Formula = 0
                    One = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1389)
                    One.Cells("Geometry1.NoShow").Formula = 0
                End If

                ' Slot 2 uses 586/592, 1144/1150 and 1383/1390, which is 584+2 through 1388+2.
                If FormulaToString(shapSheet.Cells("User.Timeout2").Formula) = "" Then
                    One = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 586)
                    One.Cells("Geometry1.NoShow").Formula = 0
                    One = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 592)
                    One.Cells("Geometry1.NoShow").Formula = 0
                    One = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1144)
                    One.Cells("Geometry1.NoShow").Formula = 0
                    One = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1150)
                    One.Cells("Geometry1.NoShow").Formula = 0
                    One = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1383)
                    One.Cells("Geometry1.NoShow").Formula = 0
                    One = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1390)
                    One.Cells("Geometry1.NoShow").Formula = 0
                End If

            Case 5
                ' Period 5 checks slots 3, 4 and 5 independently, so any mix of empty slots is
                ' handled in one call.
                If FormulaToString(shapSheet.Cells("User.Timeout3").Formula) = "" Then
                    One = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 587)
                    One.Cells("Geometry1.NoShow").Formula = 0
                    One = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 593)
                    One.Cells("Geometry1.NoShow").Formula = 0
                    One = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1145)
                    One.Cells("Geometry1.NoShow").Formula = 0

                    One = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1151)
                    One.Cells("Geometry1.NoShow").Formula = 0
                    One = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1384)
                    One.Cells("Geometry1.NoShow").Formula = 0
                    One = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1391)
                    One.Cells("Geometry1.NoShow").Formula = 0
                End If

                ' Slot 4 uses 588/594, 1146/1152 and 1385/1392.
                If FormulaToString(shapSheet.Cells("User.Timeout4").Formula) = "" Then
                    One = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 588)
                    One.Cells("Geometry1.NoShow").Formula = 0
                    One = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 594)
                    One.Cells("Geometry1.NoShow").Formula = 0
                    One = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1146)
                    One.Cells("Geometry1.NoShow").Formula = 0
                    One = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1152)
                    One.Cells("Geometry1.NoShow").Formula = 0
                    One = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1385)
                    One.Cells("Geometry1.NoShow").Formula = 0
                    One = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1392)
                    One.Cells("Geometry1.NoShow").Formula = 0
                End If

                ' This routine only ever writes 0 and never sets NoShow back, so a slot filled
                ' after a call does not hide its shapes again here.
                If FormulaToString(shapSheet.Cells("User.Timeout5").Formula) = "" Then
                    One = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 589)
                    One.Cells("Geometry1.NoShow").Formula = 0
                    One = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 595)
                    One.Cells("Geometry1.NoShow").Formula = 0
                    One = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1147)
                    One.Cells("Geometry1.NoShow").Formula = 0
                    One = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1153)
                    One.Cells("Geometry1.NoShow").Formula = 0
                    One = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1386)
                    One.Cells("Geometry1.NoShow").Formula = 0
                    One = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1393)
                    One.Cells("Geometry1.NoShow").Formula = 0
                End If
        End Select

    End Sub

    '+++ End TimeOut stuff

End Class
