' Writes scores and substitution marks into shapes of the active Visio document by setting user
' cells on shapes found by their "Sheet.N" names. CreateTeamTotalB copies one total into matching
' shapes on pages 3 and 4, and for "TotalPoints" also on page 5. The four PlayerIn methods scan 17
' consecutive shapes for a User.PlayerNo equal to the given number. They then use that row index
' to mark or clear the period-1 or period-2 shape in a parallel run. The team variants compute IDs
' as offsets from GetMainShapeID of the page's "Team Sheet", while the official variants use fixed
' IDs on page 4, so the runs must stay aligned row for row.
Imports Microsoft.VisualStudio.Tools.Applications.Runtime
Imports Visio = Microsoft.Office.Interop.Visio
Imports System.Drawing.Text
Imports System.Windows.Forms

Partial Public NotInheritable Class BasketballAddIn
    Inherits Microsoft.Office.Tools.AddIn


    ''' <summary>
    ''' Chooses targets from TypeTotal and writes Total to each one. Page-3 names are an offset plus
    ''' the Team Sheet ID. For example, if GetMainShapeID returns 500, "1st2P" targets Sheet.527 on
    ''' page 3 and Sheet.1021 on page 4.
    ''' </summary>
    Public Sub CreateTeamTotalB(ByVal TypeTotal As String, ByVal Total As Integer)
        Dim shape2, shape3, shape1 As Visio.Shape
        Dim MasterShape As Visio.Shape
        ' Every page-3 lookup below depends on this shape's ID, so renaming "Team Sheet" breaks
        ' all of them.
        MasterShape = visioApplication.ActiveDocument.Pages(3).Shapes("Team Sheet")
        shape1 = Nothing
        shape2 = Nothing
        shape3 = Nothing

        ' First-half, second-half and full-game totals use offsets 27–30, 23–26 and 19–22, and
        ' fouls use 18. Page-4 IDs run 1021–1033 in case order.
        Select Case TypeTotal
            Case "1st2P"
                shape1 = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & CStr(27 + GetMainShapeID(MasterShape)))
                shape2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(1021))
            Case "1st3P"
                shape1 = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & CStr(28 + GetMainShapeID(MasterShape)))
                shape2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(1022))
            Case "1stFT"
                shape1 = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & CStr(29 + GetMainShapeID(MasterShape)))
                shape2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(1023))
            Case "1stTotalPoints"
                shape1 = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & CStr(30 + GetMainShapeID(MasterShape)))
                shape2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(1024))

            Case "2nd2P"
                shape1 = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & CStr(23 + GetMainShapeID(MasterShape)))
                shape2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(1025))
            Case "2nd3P"
                shape1 = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & CStr(24 + GetMainShapeID(MasterShape)))
                shape2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(1026))
            Case "2ndFT"
                shape1 = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & CStr(25 + GetMainShapeID(MasterShape)))
                shape2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(1027))
            Case "2ndTotalPoints"
                shape1 = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & CStr(26 + GetMainShapeID(MasterShape)))
                shape2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(1028))

            Case "Total2P"
                shape1 = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & CStr(19 + GetMainShapeID(MasterShape)))
                shape2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(1029))
            Case "Total3P"
                shape1 = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & CStr(20 + GetMainShapeID(MasterShape)))
                shape2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(1030))
            Case "TotalFT"
                shape1 = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & CStr(21 + GetMainShapeID(MasterShape)))
                shape2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(1031))
            Case "TotalPoints"
                shape1 = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & CStr(22 + GetMainShapeID(MasterShape)))
                shape2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(1032))
                shape3 = visioApplication.ActiveDocument.Pages(5).Shapes("Sheet." & CStr(13))

            Case "TotalFoul"
                shape1 = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & CStr(18 + GetMainShapeID(MasterShape)))
                shape2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(1033))
        End Select

        ' A TypeTotal not listed above leaves shape1 as Nothing, so this write raises an
        ' exception. CStr stores the number as a literal formula, e.g. 42 becomes "42".
        shape1.Cells("User.Total").Formula = CStr(Total)
        shape2.Cells("User.Total").Formula = CStr(Total)
        ' Only the "TotalPoints" case assigns shape3, so every other type skips the page-5 text.
        If shape3 IsNot Nothing Then
            shape3.Cells("User.VisText").Formula = CStr(Total)
        End If
    End Sub
    ''' <summary>
    ''' Marks or clears a player's period entry on page 2. The index i found in the player-number
    ''' run addresses pc+i for period 1 or pf+i for period 2.
    ''' </summary>
    Public Sub PlayerInA(ByVal PlayerNo As Integer, ByVal Formula As Integer, ByVal Period As Integer)
        Dim VStr As String
        Dim i As Integer
        Dim shape1, shape2, MasterShape As Visio.Shape
        MasterShape = visioApplication.ActiveDocument.Pages(2).Shapes("Team Sheet")
        shape1 = Nothing
        shape2 = Nothing
        ' For example, with GetMainShapeID returning 1000, numbers are read from Sheet.1385–1401,
        ' period-1 marks go to Sheet.1351–1367, and period-2 marks go to Sheet.1368–1384.
        Dim pl As Integer = 385 + GetMainShapeID(MasterShape)
        Dim pc As Integer = 351 + GetMainShapeID(MasterShape)
        Dim pf As Integer = 368 + GetMainShapeID(MasterShape)

        ' Any nonzero Formula marks the entry and zero clears it.
        If Formula = 0 Then
            VStr = ""
        Else
            VStr = "X"
        End If
        For i = 0 To 16
            shape1 = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & CStr(pl + i))
            ' The cell result is converted with CInt before comparing, so a non-integer value
            ' rounds to the nearest whole number.
            If CInt(shape1.Cells("User.PlayerNo").ResultIU) = PlayerNo Then
                If Period = 1 Then
                    shape2 = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & CStr(pc + i))
                ElseIf Period = 2 Then
                    shape2 = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & CStr(pf + i))

                End If
                ' A Period other than 1 or 2 leaves shape2 as Nothing, so this line raises an
                ' exception.
                shape2.Cells("User.VisIN").Formula = StringToFormula(VStr)
                ' Only the first matching row changes. A duplicate number further down is left
                ' alone, and if no row matches, nothing is written.
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Uses the same search as PlayerInA, but on page 4 with fixed IDs. Numbers come from
    ''' Sheet.104–120, period-1 marks go to Sheet.68–84, and period-2 marks go to Sheet.86–102.
    ''' </summary>
    Public Sub OfficialPlayerInA(ByVal PlayerNo As Integer, ByVal Formula As Integer, ByVal Period As Integer)
        Dim VStr As String
        Dim i As Integer
        Dim shape1, shape2, MasterShape As Visio.Shape
        MasterShape = visioApplication.ActiveDocument.Pages(4).Shapes("Official Score Sheet")
        shape2 = Nothing
        shape1 = Nothing
        'X,Y A per la posizione iniziale della ricerca di ShapeX,ShapeY sul Visio per PlayerNo
        'Y sale con incremento di 1 per 16 Giocatori

        Dim Period1FirstId As Integer = 68
        Dim Period2FirstId As Integer = 86
        If Formula = 0 Then
            VStr = ""
        Else
            VStr = "X"
        End If
        For i = 0 To 16
            shape2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(104 + i))
            If CInt(shape2.Cells("User.PlayerNo").ResultIU) = PlayerNo Then
                If Period = 1 Then
                    shape1 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(Period1FirstId + i))
                ElseIf Period = 2 Then
                    shape1 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(Period2FirstId + i))

                End If
                ' As in the team variants, Period must be 1 or 2, or shape1 stays Nothing here.
                shape1.Cells("User.VisIN").Formula = StringToFormula(VStr)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Mirrors PlayerInA on page 3, using the same offsets relative to page 3's own Team Sheet ID.
    ''' </summary>
    Public Sub PlayerInB(ByVal PlayerNo As Integer, ByVal Formula As Integer, ByVal Period As Integer)
        Dim VStr As String
        Dim i As Integer
        Dim shape1, shape2, MasterShape As Visio.Shape

        MasterShape = visioApplication.ActiveDocument.Pages(3).Shapes("Team Sheet")
        shape1 = Nothing
        shape2 = Nothing

        ' Because the offsets match PlayerInA, both team pages need the same shape layout around
        ' their master shape.
        Dim pl As Integer = 385 + GetMainShapeID(MasterShape)
        Dim pc As Integer = 351 + GetMainShapeID(MasterShape)
        Dim pf As Integer = 368 + GetMainShapeID(MasterShape)

        If Formula = 0 Then
            VStr = ""
        Else
            VStr = "X"
        End If
        For i = 0 To 16
            shape1 = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & CStr(pl + i))
            If CInt(shape1.Cells("User.PlayerNo").ResultIU) = PlayerNo Then
                If Period = 1 Then
                    shape2 = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & CStr(pc + i))
                ElseIf Period = 2 Then
                    shape2 = visioApplication.ActiveDocument.Pages(3).Shapes("Sheet." & CStr(pf + i))
                End If
                shape2.Cells("User.VisIN").Formula = StringToFormula(VStr)
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Official counterpart of PlayerInB on page 4. Numbers come from Sheet.653–669, period-1 marks
    ''' go to Sheet.617–633, and period-2 marks go to Sheet.635–651.
    ''' </summary>
    Public Sub OfficialPlayerInB(ByVal PlayerNo As Integer, ByVal Formula As Integer, ByVal Period As Integer)
        Dim VStr As String
        Dim i As Integer
        Dim shape1, shape2, MasterShape As Visio.Shape

        MasterShape = visioApplication.ActiveDocument.Pages(4).Shapes("Official Score Sheet")
        shape1 = Nothing
        shape2 = Nothing

        Dim Period1FirstId As Integer = 617
        Dim Period2FirstId As Integer = 635


        If Formula = 0 Then
            VStr = ""
        Else
            VStr = "X"
        End If
        For i = 0 To 16
            shape1 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(653 + i))
            If CInt(shape1.Cells("User.PlayerNo").ResultIU) = PlayerNo Then
                If Period = 1 Then
                    shape2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(Period1FirstId + i))
                ElseIf Period = 2 Then
                    shape2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(Period2FirstId + i))
                End If
                ' Again, only the first match is changed, and a Period outside 1–2 leaves shape2
                ' as Nothing.
                shape2.Cells("User.VisIN").Formula = StringToFormula(VStr)
                Exit For
            End If
        Next
    End Sub

End Class
