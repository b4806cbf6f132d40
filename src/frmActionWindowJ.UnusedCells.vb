Imports Visio = Microsoft.Office.Interop.Visio

Partial Public Class frmActionWindowJ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the unused foul, technical-foul and time-out boxes on pages 1 to 4, based on counts
    ''' and fields held in page 1 shapes. Every shape number is tied to the drawing's layout, so any
    ''' change to the template's shapes must be matched here.
    ''' </summary>
    Public Sub FillUnusedCell()
        'Blanking out unused time out boxes
        Dim iGoalData As Integer
        Dim iGoalTable As Integer
        Dim iAstShapeID As Integer
        Dim shpThisGoalTable As Visio.Shape
        Dim shpThisTable As Visio.Shape
        Dim shp1stHalfTable As Visio.Shape
        Dim shp2ndHalfTable As Visio.Shape
        Dim shpTechnicalFoul1stHalfTable As Visio.Shape
        Dim shpTechnicalFoul2ndHalfTable As Visio.Shape
        Dim shpThis As Visio.Shape
        Dim shpThisData As Visio.Shape
        ' Shapes are looked up by the name "Sheet.N", and Visio raises an error when that name is
        ' not on the page. There is no handler, so a missing shape stops the method with earlier
        ' changes already applied.
        Dim shpTimeOut As Visio.Shape = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 690)
        Dim shpTheirTimeOut As Visio.Shape = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 876)

        Dim iFoulCount As Integer
        Dim iTechnicalFouls As Integer


        shpThisData = Nothing
        shpThisTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 934)
        shpTechnicalFoul1stHalfTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 720)
        shpTechnicalFoul2ndHalfTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 721)
        shp1stHalfTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 912)
        shp2ndHalfTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 913)
        shpThisGoalTable = Nothing
        shpThis = Nothing

        ' If there are less than 5 fouls marked on the table, blank out the rest (up to 5)
        iFoulCount = 0
        iTechnicalFouls = 0
        iGoalTable = 0
        iAstShapeID = 0

        ' There are 18 player rows, shapes 742 to 759 on page 1, and each owns five consecutive
        ' box shapes on every target page.
        For iGoalData = 0 To 17
            shpThisData = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & (742 + iGoalData))
            ' A row with an empty player number gets no boxes shown, but it still consumes its
            ' offset below.
            If Database.FormulaToString(shpThisData.Cells("User.PlayerNo").Formula) <> "" Then
                ' ResultIU is a Double and this assignment rounds it to an Integer, so the cell is
                ' expected to hold a whole count.
                iFoulCount = shpThisData.Cells("User.Fouls").ResultIU
                ' Each row has five foul boxes, indexed 0 to 4. The loop starts at the recorded
                ' count, so boxes already used are left untouched. Example: row 2 (offset 10) with
                ' 3 fouls shows boxes 3 and 4, which are shapes 1048 and 1049 on page 4, 502 and
                ' 503 on page 2, and 1161 and 1162 on page 1. A count of 5 or more makes the range
                ' empty.
                For iGoalTable = iFoulCount To 4
                    shpThisGoalTable = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & (1035 + iAstShapeID + iGoalTable))
                    ' Writing 0 to NoShow shows the first geometry section. This method never
                    ' writes 1, so nothing already visible is hidden here, and boxes below the
                    ' count keep whatever state they had.
                    shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0  'Show This Table
                    shpThisGoalTable = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & (489 + iAstShapeID + iGoalTable))
                    shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
                    shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & (1148 + iAstShapeID + iGoalTable))
                    shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
                Next
            End If
            ' The offset advances for every row, filled or not, so row N always owns shapes base +
            ' 5N to base + 5N + 4 on each page. Moving this inside the If would shift every later
            ' row onto the wrong boxes.
            iAstShapeID = iAstShapeID + 5
        Next

        'if there are less than 4 technical fouls on the table, then you can blank out any table after the one that isn't blank

        iTechnicalFouls = shpTechnicalFoul1stHalfTable.Cells("User.Technicals").ResultIU
        ' There are three technical-foul boxes, indexed 0 to 2, and the loop starts at the
        ' recorded count. Example: 1 technical shows boxes 1 and 2, which are shapes 1126 and 1127
        ' on page 4, 580 and 581 on page 2, and 1239 and 1240 on page 1. A count of 3 or more
        ' shows none.
        For iGoalTable = iTechnicalFouls To 2
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & (1125 + iGoalTable))
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & (579 + iGoalTable))
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & (1238 + iGoalTable))
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
        Next

        ' These boxes sit three shape numbers past the previous loop's on every page (1128, 582,
        ' 1241), so the two loops cover adjacent ranges. The count comes from shape 721 rather
        ' than 720.
        iTechnicalFouls = shpTechnicalFoul2ndHalfTable.Cells("User.Technicals").ResultIU
        For iGoalTable = iTechnicalFouls To 2
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & (1128 + iGoalTable))
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & (582 + iGoalTable))
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & (1241 + iGoalTable))
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
        Next

        '''If there's no time out, then blank out the tables from 2nd to up to 7th Time-Outs
        If Database.FormulaToString(shpTimeOut.Cells("User.Timeout1").Formula) = "" Then
            ' Each User.TimeoutK field is tested on its own, not in sequence, so an empty Timeout2
            ' shows the 3rd boxes even when Timeout1 is filled. Field K maps to page 4 shapes
            ' 1130+K and 1136+K, page 2 shapes 584+K and 590+K, and page 1 shapes 1367+K and
            ' 1374+K, the unselected and selected boxes.
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1131) '2nd Time-Outs (unselected)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1137) '2nd Time-Outs (selected)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 585)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 591)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1368) '2nd Time-Outs (unselected)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1375) '2nd Time-Outs (selected)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
        End If

        If Database.FormulaToString(shpTimeOut.Cells("User.Timeout2").Formula) = "" Then
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1132) '3rd Time-Outs (unselected)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1138) '3rd Time-Outs (selected)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 586)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 592)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1369) '3rd Time-Outs (unselected)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1376) '3rd Time-Outs (selected)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
        End If

        If Database.FormulaToString(shpTimeOut.Cells("User.Timeout3").Formula) = "" Then
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1133) '4th Time-Outs (unselected)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1139) '4th Time-Outs (selected)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 587)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 593)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1370) '4th Time-Outs (unselected)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1377) '4th Time-Outs (selected)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
        End If

        If Database.FormulaToString(shpTimeOut.Cells("User.Timeout4").Formula) = "" Then
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1134) '5th Time-Outs (unselected)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1140) '5th Time-Outs (selected)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 588)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 594)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1371) '5th Time-Outs (unselected)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1378) '5th Time-Outs (selected)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
        End If

        If Database.FormulaToString(shpTimeOut.Cells("User.Timeout5").Formula) = "" Then
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1135) '6th Time-Outs (unselected)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1141) '6th Time-Outs (selected)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 589)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 595)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1372) '6th Time-Outs (unselected)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1379) '6th Time-Outs (selected)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
        End If

        If Database.FormulaToString(shpTimeOut.Cells("User.Timeout6").Formula) = "" Then
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1136) '7th Time-Outs (unselected)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1142) '7th Time-Outs (selected)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 590)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & 596)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1373) '7th Time-Outs (unselected)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1380) '7th Time-Outs (selected)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
        End If

        ' Timeout7 has boxes only on page 1 (1374 and 1381); pages 2 and 4 are not touched for it.
        If Database.FormulaToString(shpTimeOut.Cells("User.Timeout7").Formula) = "" Then
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1374) '8th Time-Outs (unselected)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1381) '8th Time-Outs (selected)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
        End If

        'If there's no sub for 2nd half, then blank out the tables
        iAstShapeID = 0

        ' This follows the same scheme as the first row loop, with player rows at shapes 934 to
        ' 951 and boxes on page 3 instead of page 2. The offset is reset just above, so row 0
        ' starts at shapes 1155, 489 and 1244.
        For iGoalData = 0 To 17
            shpThisTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & (934 + iGoalData))
            If Database.FormulaToString(shpThisTable.Cells("User.PlayerNo").Formula) <> "" Then
                iFoulCount = shpThisTable.Cells("User.Fouls").ResultIU
                For iGoalTable = iFoulCount To 4
                    shpThis = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & (1155 + iAstShapeID + iGoalTable))
                    shpThis.Cells("Geometry1.NoShow").Formula = 0 '0=show; 1=blank
                    ' Page 3 reuses the same shape numbers (489 onward) as page 2 in the first
                    ' loop. Shape names are only unique within a page, so the page index is what
                    ' keeps the two sets apart.
                    shpThis = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & (489 + iAstShapeID + iGoalTable))
                    shpThis.Cells("Geometry1.NoShow").Formula = 0 ' 0=Show; 1 = Blank
                    shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & (1244 + iAstShapeID + iGoalTable))
                    shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
                Next
            End If
            iAstShapeID = iAstShapeID + 5
        Next

        'if there are less than 4 technical fouls on the table, then you can blank out any table after the one that isn't blank

        iTechnicalFouls = shp1stHalfTable.Cells("User.Technicals").ResultIU
        ' Counts for this set come from shapes 912 and 913, not 720 and 721. Box i maps to page 4
        ' shape 1245+i, page 3 shape 579+i and page 1 shape 1334+i; the next loop uses the three
        ' numbers after these.
        For iGoalTable = iTechnicalFouls To 2
            shpThis = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & (1245 + iGoalTable))
            shpThis.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThis = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & (579 + iGoalTable))
            shpThis.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & (1334 + iGoalTable))
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
        Next

        iTechnicalFouls = shp2ndHalfTable.Cells("User.Technicals").ResultIU
        For iGoalTable = iTechnicalFouls To 2
            shpThis = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & (1248 + iGoalTable))
            shpThis.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThis = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & (582 + iGoalTable))
            shpThis.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & (1337 + iGoalTable))
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
        Next

        'If there's no their timeout, then blank out the their tables to up to the 7th timeout
        If Database.FormulaToString(shpTheirTimeOut.Cells("User.Timeout1").Formula) = "" Then
            ' Same layout as the shpTimeOut block, but the fields are read from shpTheirTimeOut.
            ' Field K maps to page 4 shapes 1142+K and 1148+K, page 3 shapes 584+K and 590+K, and
            ' page 1 shapes 1381+K and 1388+K.
            shpThis = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1143) 'blank out their 1st timeout
            shpThis.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThis = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1149)
            shpThis.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 585)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 591)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1382) 'blank out their 1st timeout
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1389) ' blank out their 1st tables
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
        End If

        If Database.FormulaToString(shpTheirTimeOut.Cells("User.Timeout2").Formula) = "" Then
            shpThis = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1144)
            shpThis.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThis = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1150)
            shpThis.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 586)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 592)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1383)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1390)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
        End If

        If Database.FormulaToString(shpTheirTimeOut.Cells("User.Timeout3").Formula) = "" Then
            shpThis = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1145)
            shpThis.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThis = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1151)
            shpThis.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 587)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 593)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1384)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1391)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
        End If

        If Database.FormulaToString(shpTheirTimeOut.Cells("User.Timeout4").Formula) = "" Then
            shpThis = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1146)
            shpThis.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThis = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1152)
            shpThis.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 588)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 594)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1385)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1392)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
        End If

        If Database.FormulaToString(shpTheirTimeOut.Cells("User.Timeout5").Formula) = "" Then
            shpThis = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1147)
            shpThis.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThis = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1153)
            shpThis.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 589)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 595)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1386)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1393)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
        End If

        If Database.FormulaToString(shpTheirTimeOut.Cells("User.Timeout6").Formula) = "" Then
            shpThis = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1148)
            shpThis.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThis = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & 1154)
            shpThis.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 590)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & 596)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1387)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1394)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
        End If

        ' Only page 1 has a box pair for this seventh field.
        If Database.FormulaToString(shpTheirTimeOut.Cells("User.Timeout7").Formula) = "" Then
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1388)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
            shpThisGoalTable = visioApplication.ActiveDocument.Pages(1).Shapes("Sheet." & 1395)
            shpThisGoalTable.Cells("Geometry1.NoShow").Formula = 0 'Show This Table
        End If
    End Sub


End Class
