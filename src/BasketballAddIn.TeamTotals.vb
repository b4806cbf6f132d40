' Writes one team's scores and totals into the add-in's display and Visio drawing. The two
' PutScoreInWindow methods read per-period user cells from a scoreboard shape and put a half or
' overtime total into labels on ActionWindowJ. CreateTeamTotalA maps a total key to target shapes
' on pages 2, 4 and sometimes 5 of the active document, then writes the same number into each
' target's "User.Total" or "User.VisText" cell. Page 2 targets are found relative to the Team
' Sheet's ID, while the other pages use fixed sheet numbers.
Imports Microsoft.Office.Interop
Imports ADODB
Partial Public Class BasketballAddIn
    Inherits Microsoft.Office.Tools.AddIn

    ''' <summary>
    ''' Periods 1 and 2 both show the first-half sum, and periods 3 and 4 both show the second-half
    ''' sum, so a call after either period of a half refreshes the same label. Any period outside 1
    ''' to 5 changes nothing.
    ''' </summary>
    Public Sub PutScoreInWindowA(ByVal Period As Integer, ByVal Shape As Visio.Shape)
        Dim ScoreA As Integer
        If Period = 1 Or Period = 2 Then
            ' ResultIU returns a Double, and CInt rounds the sum to the nearest integer, with ties
            ' going to even. For example, cells of 10 and 12 show 22 in lblFirstHalfA.
            ScoreA = CInt((Shape.Cells("User.1ScoreA").ResultIU + Shape.Cells("User.2ScoreA").ResultIU))
            ActionWindowJ.lblFirstHalfA.Text = ScoreA
        ElseIf Period = 3 Or Period = 4 Then
            ScoreA = CInt((Shape.Cells("User.3ScoreA").ResultIU + Shape.Cells("User.4ScoreA").ResultIU))
            ActionWindowJ.lblsecondHalfA.Text = ScoreA
        ElseIf Period = 5 Then
            ' Period 5 is overtime, which has a single cell and no second period to add.
            ScoreA = CInt((Shape.Cells("User.OTScoreA").ResultIU))
            ActionWindowJ.lblOTA.Text = ScoreA
        End If
    End Sub

    ''' <summary>
    ''' Mirrors PutScoreInWindowA but reads the B cells and fills the B labels, with the same period
    ''' grouping.
    ''' </summary>
    Public Sub PutScoreInWindowB(ByVal Period As Integer, ByVal Shape As Visio.Shape)
        Dim ScoreB As Integer

        If Period = 1 Or Period = 2 Then
            ScoreB = CInt((Shape.Cells("User.1ScoreB").ResultIU + Shape.Cells("User.2ScoreB").ResultIU))
            ActionWindowJ.lblFirstHalfB.Text = ScoreB
        ElseIf Period = 3 Or Period = 4 Then
            ScoreB = CInt((Shape.Cells("User.3ScoreB").ResultIU + _
            Shape.Cells("User.4ScoreB").ResultIU))
            ActionWindowJ.lblsecondHalfB.Text = ScoreB

        ElseIf Period = 5 Then
            ScoreB = CInt((Shape.Cells("User.OTScoreB").ResultIU))
            ActionWindowJ.lblOTB.Text = ScoreB
        End If

    End Sub

    ''' <summary>
    ''' Each TypeTotal key selects one page 2 shape and one page 4 shape, and "TotalPoints" also
    ''' selects a page 5 shape. The write below expects TypeTotal to be one of the listed keys.
    ''' </summary>
    Public Sub CreateTeamTotalA(ByVal TypeTotal As String, ByVal Total As Integer)
        Dim TeamSheet As Visio.Shape
        ' The page 2 target is located by adding a fixed offset to the ID that GetMainShapeID
        ' returns for this shape.
        TeamSheet = visioApplication.ActiveDocument.Pages(2).Shapes("Team Sheet")
        Dim boxscoreshape As Visio.Shape = Nothing
        Dim boxscoreshape2 As Visio.Shape = Nothing
        Dim VisText As Visio.Shape = Nothing

        Select Case TypeTotal
            Case "1st2P"
                ' For example, if GetMainShapeID returns 100, "1st2P" targets "Sheet.127" on page
                ' 2 and the fixed "Sheet.472" on page 4.
                boxscoreshape = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & CStr(27 + GetMainShapeID(TeamSheet)))
                boxscoreshape2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(472))
            Case "1st3P"
                boxscoreshape = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & CStr(28 + GetMainShapeID(TeamSheet)))
                boxscoreshape2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(473))
            Case "1stFT"
                boxscoreshape = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & CStr(29 + GetMainShapeID(TeamSheet)))
                boxscoreshape2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(474))
            Case "1stTotalPoints"
                boxscoreshape = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & CStr(30 + GetMainShapeID(TeamSheet)))
                boxscoreshape2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(475))
            Case "2nd2P"
                boxscoreshape = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & CStr(23 + GetMainShapeID(TeamSheet)))
                boxscoreshape2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(476))
            Case "2nd3P"
                boxscoreshape = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & CStr(24 + GetMainShapeID(TeamSheet)))
                boxscoreshape2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(477))
            Case "2ndFT"
                boxscoreshape = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & CStr(25 + GetMainShapeID(TeamSheet)))
                boxscoreshape2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(478))
            Case "2ndTotalPoints"
                boxscoreshape = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & CStr(26 + GetMainShapeID(TeamSheet)))
                boxscoreshape2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(479))
            Case "Total2P"
                boxscoreshape = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & CStr(19 + GetMainShapeID(TeamSheet)))
                boxscoreshape2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(480))
            Case "Total3P"
                boxscoreshape = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & CStr(20 + GetMainShapeID(TeamSheet)))
                boxscoreshape2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(481))
            Case "TotalFT"
                boxscoreshape = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & CStr(21 + GetMainShapeID(TeamSheet)))
                boxscoreshape2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(482))
            Case "TotalPoints"
                boxscoreshape = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & CStr(22 + GetMainShapeID(TeamSheet)))
                boxscoreshape2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(483))
                ' Only the grand points total also feeds the page 5 shape.
                VisText = visioApplication.ActiveDocument.Pages(5).Shapes("Sheet." & CStr(11))
            Case "TotalFoul"
                boxscoreshape = visioApplication.ActiveDocument.Pages(2).Shapes("Sheet." & CStr(18 + GetMainShapeID(TeamSheet)))
                boxscoreshape2 = visioApplication.ActiveDocument.Pages(4).Shapes("Sheet." & CStr(484))
        End Select

        ' Assigning Formula replaces any existing formula in the cell with the constant value of
        ' Total.
        boxscoreshape.Cells("User.Total").Formula = Total
        boxscoreshape2.Cells("User.Total").Formula = Total
        ' VisText stays Nothing for every key except "TotalPoints", so the page 5 shape is skipped
        ' for all other keys.
        If VisText IsNot Nothing Then
            VisText.Cells("User.VisText").Formula = Total
        End If
    End Sub

End Class
