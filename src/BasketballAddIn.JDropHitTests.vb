' Handles a shape dropped onto the score sheet on the first page of the active Visio document by
' testing whether its pin falls inside the player rows of one team's column. Each function
' rebuilds the grid from the score sheet's own pin, width and height and from shapes found at
' fixed ID offsets from the sheet's main shape ID. Each function then opens a modal form for the
' hit row. A record is created only if the shared isCanceled flag is False after the form closes.
' The shared FoulString, FreeThrowInfo and TimeoutTime values are read at that point and passed to
' ActionWindowJ.
Imports System.Windows.Forms
Imports Visio = Microsoft.Office.Interop.Visio
Imports VB = Microsoft.VisualBasic

Partial Public NotInheritable Class BasketballAddIn
    Inherits Microsoft.Office.Tools.AddIn
    
    ''' <summary>
    ''' Returns True when the drop lands on a filled player row of the column based at ID offset
    ''' 934, whether or not the dialog was cancelled. Returns False when the drop misses the column
    ''' or all 18 rows, or lands on a row with no player number. Shots preselects and locks the
    ''' matching attempt-count button.
    ''' </summary>
    Public Function IsFreeThrowInCoordinatesJB(ByVal Shape As Visio.Shape, ByVal Period As Integer, ByVal Shots As Integer) As Boolean
        Dim BallX As Double
        Dim BallY As Double
        Dim vsoScoreSheetShape As Visio.Shape
        Dim frmFreeThrowS As frmFreeThrowJ
        Dim i As Integer
        Dim pn As Integer
        Dim pns As String
        Dim ul As Visio.Shape
        Dim pnScoreB As Visio.Shape
        Dim TeamBScore As Integer
        Dim p As Integer
        Dim pFirstScoreField As Integer
        Dim PositionY As Double
        IsFreeThrowInCoordinatesJB = False
        ' All grid geometry hangs off this shape; looking it up by ShapeScoreSheet assumes it sits
        ' on page 1.
        vsoScoreSheetShape = VisioApplication.ActiveDocument.Pages.Item(1).Shapes.Item(ShapeScoreSheet)
        frmFreeThrowS = New frmFreeThrowJ
        Dim pnFTScore As Visio.Shape
        ' Shapes are addressed by name as "Sheet." plus the main shape ID plus a fixed offset, so
        ' the grid only resolves while the sheet's sub-shapes keep their relative IDs.
        pnFTScore = VisioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & 28 + GetMainShapeID(vsoScoreSheetShape))
        Dim pnFTMissed As Visio.Shape
        pnFTMissed = VisioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & 1093 + GetMainShapeID(vsoScoreSheetShape))
        Dim pnShotTaken As Visio.Shape
        pnShotTaken = VisioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & 1106 + GetMainShapeID(vsoScoreSheetShape))
        Dim pnFoul As Visio.Shape
        pnFoul = VisioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & 1141 + GetMainShapeID(vsoScoreSheetShape))
        pFirstScoreField = 742 + GetMainShapeID(vsoScoreSheetShape)
        ' p is the ID of the first row's number cell; the row i cell is p + i.
        p = 934 + GetMainShapeID(vsoScoreSheetShape)
        pnScoreB = Nothing
        ul = Nothing
        pns = ""
        Dim PlayerColumnX As Double
        ' The left edge is the centre minus half the width, e.g. PinX 5 and Width 8 give 1; the
        ' hit column spans from there to that edge plus one cell width.
        PlayerColumnX = vsoScoreSheetShape.Cells("PinX").ResultIU - (vsoScoreSheetShape.Cells("Width").ResultIU / 2)
        BallX = PlayerColumnX + pnFTScore.Cells("Width").ResultIU
        ' BallY starts as the sheet's top edge, e.g. PinY 6 and Height 10 give 11, and is reused
        ' below as each row's bottom edge.
        BallY = vsoScoreSheetShape.Cells("PinY").ResultIU + (vsoScoreSheetShape.Cells("Height").ResultIU / 2)
        pnScoreB = VisioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & p)
        ' The four header heights are subtracted to get the top of the first player row, e.g. 11
        ' minus 0.5 + 0.25 + 0.25 + 0.25 gives 9.75.
        PositionY = BallY - pnFTScore.Cells("Height").ResultIU - pnFTMissed.Cells("Height").ResultIU - pnShotTaken.Cells("Height").ResultIU - pnFoul.Cells("Height").ResultIU
        Dim ShapeFound As Boolean
        ShapeFound = False
        ' Strict comparisons mean a pin exactly on either column edge counts as a miss.
        If Shape.Cells("Pinx").ResultIU > PlayerColumnX And
        Shape.Cells("Pinx").ResultIU < BallX Then
            For i = 0 To 17
                ' The band runs from PositionY down by one row height. On the first pass that
                ' height comes from the shape at p; after that it comes from the row fetched on
                ' the previous pass.
                BallY = PositionY - pnScoreB.Cells("Height").ResultIU
                pnScoreB = VisioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & p + i)
                ' The name cell for the same row sits 18 IDs before the number cell.
                ul = VisioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & p + i - 18)
                ' With PositionY 9.75 and row height 0.3, a pin at Y 9.6 hits row 0 (9.75 down to
                ' 9.45). A pin at 9.3 fails here, and the band moves down to row 1.
                If Shape.Cells("Piny").ResultIU < PositionY And
                Shape.Cells("Piny").ResultIU > BallY Then
                    ' An empty PlayerNo formula marks an unused row; the drop still ends the
                    ' search via Exit For, so the function returns False.
                    If Not FormulaToString(pnScoreB.Cells("User.PlayerNo").Formula) = "" Then
                        pn = pnScoreB.Cells("User.PlayerNo").ResultIU
                        pns = FormulaToString(ul.Cells("User.PlayerName").Formula)
                        ' Set before the modal dialog so that closing without the flag being
                        ' cleared records nothing.
                        isCanceled = True
                        ' Values other than 1 to 3 leave every radio button in the form's default
                        ' state.
                        Select Case Shots
                            Case 1
                                frmFreeThrowS.rb1.Checked = True
                                frmFreeThrowS.rb1.Enabled = True
                                frmFreeThrowS.rb2.Enabled = False
                                frmFreeThrowS.rb3.Enabled = False
                            Case 2
                                frmFreeThrowS.rb2.Checked = True
                                frmFreeThrowS.rb2.Enabled = True
                                frmFreeThrowS.rb1.Enabled = False
                                frmFreeThrowS.rb3.Enabled = False
                            Case 3
                                frmFreeThrowS.rb3.Checked = True
                                frmFreeThrowS.rb3.Enabled = True
                                frmFreeThrowS.rb2.Enabled = False
                                frmFreeThrowS.rb1.Enabled = False
                        End Select
                        frmFreeThrowS.lblNo.Text = pn
                        frmFreeThrowS.lblName.Text = pns
                        frmFreeThrowS.ShowDialog()

                        ' CndFreeThrowDrop and the record are only set on confirmation. The score
                        ' comes from the sheet's User.TeamBScore cell, and the attempt count from
                        ' the shared FreeThrowInfo.
                        If isCanceled = False Then
                            CndFreeThrowDrop = True
                            TeamBScore = vsoScoreSheetShape.Cells("User.TeamBScore").ResultIU
                            ActionWindowJ.CreateFreeThrowB(pn, TeamBScore, FreeThrowInfo.TotalAttempts, vsoScoreSheetShape)
                        End If
                        ' Set even when the dialog was cancelled, so callers learn the drop was
                        ' consumed rather than whether an entry was made.
                        ShapeFound = True
                    End If
                    ' Any row hit ends the scan; rows below are never tested.
                    Exit For
                End If
                ' The current bottom becomes the next row's top, so the bands stack downward
                ' without gaps.
                PositionY = BallY
            Next i
        End If
        ' Disposed on every path, including a miss where the form was never shown.
        frmFreeThrowS.Dispose()
        IsFreeThrowInCoordinatesJB = ShapeFound
        Exit Function
    End Function

    ''' <summary>
    ''' Runs the same row scan as the team B variant but uses the column whose first number cell is
    ''' at offset 742. Only two header heights are subtracted before the first row. On confirmation
    ''' it passes the shared FoulString to ActionWindowJ.PutFoulA.
    ''' </summary>
    Public Function IsFoulInCoordinatesJA(ByVal Shape As Visio.Shape, ByVal Period As Integer) As Boolean
        Dim BallX As Double
        Dim BallY As Double
        Dim vsoScoreSheetShape As Visio.Shape
        Dim frmFoulS As frmFoulJ
        Dim i As Integer
        Dim pn As Integer
        Dim pns As String
        Dim p As Integer
        Dim pFirstScoreField As Integer
        Dim PositionY As Double
        IsFoulInCoordinatesJA = False
        vsoScoreSheetShape = VisioApplication.ActiveDocument.Pages.Item(1).Shapes.Item(ShapeScoreSheet)
        frmFoulS = New frmFoulJ
        Dim pnShotTaken As Visio.Shape
        pnShotTaken = VisioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & 28 + GetMainShapeID(vsoScoreSheetShape))
        Dim pnFoul As Visio.Shape
        pnFoul = VisioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & 1141 + GetMainShapeID(vsoScoreSheetShape))
        pFirstScoreField = 742 + GetMainShapeID(vsoScoreSheetShape)
        p = 934 + GetMainShapeID(vsoScoreSheetShape)
        Dim Scoring As Visio.Shape
        Dim pnScoreA As Visio.Shape = Nothing
        Scoring = Nothing
        pns = ""
        Dim PlayerColumnX As Double
        PlayerColumnX = vsoScoreSheetShape.Cells("PinX").ResultIU - (vsoScoreSheetShape.Cells("Width").ResultIU / 2)
        BallX = PlayerColumnX + pnShotTaken.Cells("Width").ResultIU
        BallY = vsoScoreSheetShape.Cells("PinY").ResultIU + (vsoScoreSheetShape.Cells("Height").ResultIU / 2)
        pnScoreA = VisioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & pFirstScoreField)
        ' Only two header rows sit above this column, so row 0 starts higher than in the team B
        ' layouts.
        PositionY = BallY - pnShotTaken.Cells("Height").ResultIU - pnFoul.Cells("Height").ResultIU
        Dim ShapeFound As Boolean
        ShapeFound = False
        If Shape.Cells("Pinx").ResultIU > PlayerColumnX And
        Shape.Cells("Pinx").ResultIU < BallX Then
            For i = 0 To 17
                BallY = PositionY - pnScoreA.Cells("Height").ResultIU
                pnScoreA = VisioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & pFirstScoreField + i)
                ' As in the other scans, the name shape for row i lies 18 IDs below the number
                ' shape.
                Scoring = VisioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & pFirstScoreField + i - 18)
                If Shape.Cells("Piny").ResultIU < PositionY And
                Shape.Cells("Piny").ResultIU > BallY Then
                    If Not FormulaToString(pnScoreA.Cells("User.PlayerNo").Formula) = "" Then
                        pn = pnScoreA.Cells("User.PlayerNo").ResultIU
                        pns = FormulaToString(Scoring.Cells("User.PlayerName").Formula)
                        isCanceled = True
                        ' The penalty state for the given Period is handed to the form before it
                        ' opens, so the dialog can reflect it.
                        frmFoulS.isInPenalty = isInPenalty(Period)
                        frmFoulS.lblNo.Text = pn
                        frmFoulS.lblName.Text = pns
                        frmFoulS.ShowDialog()

                        ' FoulString is read after the dialog closes.
                        If isCanceled = False Then ActionWindowJ.PutFoulA(pn, FoulString)
                        ' True whether confirmed or cancelled; only an empty or missed row yields
                        ' False.
                        ShapeFound = True
                    End If
                    Exit For
                End If
                PositionY = BallY
            Next i
        End If
        frmFoulS.Dispose()
        IsFoulInCoordinatesJA = ShapeFound
        Exit Function
    End Function

    ''' <summary>
    ''' Runs the team B foul scan over the column at offset 934. Four header heights are removed
    ''' before row 0, matching the free-throw layout. A confirmed dialog passes the shared
    ''' FoulString to ActionWindowJ.PutFoulB.
    ''' </summary>
    Public Function IsFoulInCoordinatesJB(ByVal Shape As Visio.Shape, ByVal Period As Integer) As Boolean
        Dim BallX As Double
        Dim BallY As Double
        Dim vsoScoreSheetShape As Visio.Shape
        Dim frmFoulS As frmFoulJ
        Dim i As Integer
        Dim pn As Integer
        Dim pns As String
        Dim ul As Visio.Shape
        Dim pnScoreB As Visio.Shape
        Dim p As Integer
        Dim pFirstScoreField As Integer
        Dim PositionY As Double
        IsFoulInCoordinatesJB = False
        vsoScoreSheetShape = VisioApplication.ActiveDocument.Pages.Item(1).Shapes.Item(ShapeScoreSheet)
        frmFoulS = New frmFoulJ
        Dim pnShotTaken As Visio.Shape
        pnShotTaken = VisioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & 28 + GetMainShapeID(vsoScoreSheetShape))
        Dim pnFTScore As Visio.Shape
        pnFTScore = VisioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & 1093 + GetMainShapeID(vsoScoreSheetShape))
        Dim pnFTMissed As Visio.Shape
        pnFTMissed = VisioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & 1106 + GetMainShapeID(vsoScoreSheetShape))
        Dim FoulHeight As Visio.Shape
        FoulHeight = VisioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & 1141 + GetMainShapeID(vsoScoreSheetShape))
        pFirstScoreField = 742 + GetMainShapeID(vsoScoreSheetShape)
        p = 934 + GetMainShapeID(vsoScoreSheetShape)
        pnScoreB = Nothing
        ul = Nothing
        pns = ""
        Dim PlayerColumnX As Double
        PlayerColumnX = vsoScoreSheetShape.Cells("PinX").ResultIU - (vsoScoreSheetShape.Cells("Width").ResultIU / 2)
        BallX = PlayerColumnX + pnShotTaken.Cells("Width").ResultIU
        BallY = vsoScoreSheetShape.Cells("PinY").ResultIU + (vsoScoreSheetShape.Cells("Height").ResultIU / 2)
        pnScoreB = VisioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & p)
        ' The top of row 0 is the sheet's top edge minus four header shapes.
        PositionY = BallY - pnShotTaken.Cells("Height").ResultIU - pnFTScore.Cells("Height").ResultIU - pnFTMissed.Cells("Height").ResultIU - FoulHeight.Cells("Height").ResultIU
        Dim ShapeFound As Boolean
        ShapeFound = False
        If Shape.Cells("Pinx").ResultIU > PlayerColumnX And
        Shape.Cells("Pinx").ResultIU < BallX Then
            For i = 0 To 17
                BallY = PositionY - pnScoreB.Cells("Height").ResultIU
                pnScoreB = VisioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & p + i)
                ul = VisioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & p + i - 18)
                If Shape.Cells("Piny").ResultIU < PositionY And
                Shape.Cells("Piny").ResultIU > BallY Then
                    If Not FormulaToString(pnScoreB.Cells("User.PlayerNo").Formula) = "" Then
                        pn = pnScoreB.Cells("User.PlayerNo").ResultIU
                        pns = FormulaToString(ul.Cells("User.PlayerName").Formula)
                        isCanceled = True
                        frmFoulS.isInPenalty = isInPenalty(Period)
                        frmFoulS.lblNo.Text = pn
                        frmFoulS.lblName.Text = pns
                        frmFoulS.ShowDialog()

                        ' Only the team B record method is called here; the player number comes
                        ' from the row's User.PlayerNo cell.
                        If isCanceled = False Then ActionWindowJ.PutFoulB(pn, FoulString)
                        ShapeFound = True
                    End If
                    Exit For
                End If
                PositionY = BallY
            Next i
        End If
        frmFoulS.Dispose()
        IsFoulInCoordinatesJB = ShapeFound
        Exit Function
    End Function
    ''' <summary>
    ''' Performs no per-row lookup: the whole 18-row block under two headers is one target. The
    ''' return value is True for any hit, even when the timeout dialog is cancelled.
    ''' </summary>
    Public Function IsTimeoutInCoordinatesJA(ByVal Shape As Visio.Shape, ByVal Period As Integer) As Boolean
        'This function checks if the Shape is in the coordinates of the A Team Timeout. 
        Dim vsoScoreSheetShape As Visio.Shape
        Dim shapeTimeoutTaken As Visio.Shape
        Dim FirstScoreField As Integer
        Dim p As Integer
        Dim PositionY As Double
        Dim TimeoutMin As Visio.Shape
        Dim ShapeHit As Visio.Shape
        Dim shapeTimeoutTakenA As Visio.Shape
        Dim BallX As Double
        Dim TimeoutAX As Double
        Dim TimeoutAY As Double
        Dim frmTimeoutJS As frmTimeoutJ
        Dim a As Boolean

        vsoScoreSheetShape = VisioApplication.ActiveDocument.Pages.Item(1).Shapes.Item(ShapeScoreSheet)
        shapeTimeoutTaken = VisioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & 28 + GetMainShapeID(vsoScoreSheetShape))
        shapeTimeoutTakenA = VisioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & 1141 + GetMainShapeID(vsoScoreSheetShape))
        FirstScoreField = 742 + GetMainShapeID(vsoScoreSheetShape)
        p = 934 + GetMainShapeID(vsoScoreSheetShape)
        TimeoutMin = Nothing
        ShapeHit = Nothing
        frmTimeoutJS = New frmTimeoutJ
        TimeoutAX = vsoScoreSheetShape.Cells("PinX").ResultIU - (vsoScoreSheetShape.Cells("Width").ResultIU / 2)
        BallX = TimeoutAX + shapeTimeoutTaken.Cells("Width").ResultIU
        TimeoutAY = vsoScoreSheetShape.Cells("PinY").ResultIU + (vsoScoreSheetShape.Cells("Height").ResultIU / 2)
        ' Only this first row's height is read, and it is assumed to match all 18 rows.
        TimeoutMin = VisioApplication.ActiveDocument.Pages.Item(1).Shapes("Sheet." & FirstScoreField)
        PositionY = TimeoutAY - shapeTimeoutTaken.Cells("Height").ResultIU - shapeTimeoutTakenA.Cells("Height").ResultIU
        a = False
        If Shape.Cells("Pinx").ResultIU > TimeoutAX And
        Shape.Cells("Pinx").ResultIU < BallX Then
            ' The block bottom is the top of row 0 minus 18 row heights, e.g. 9.75 minus 18 × 0.3
            ' gives 4.35.
            TimeoutAY = PositionY - TimeoutMin.Cells("Height").ResultIU * 18
            If Shape.Cells("Piny").ResultIU < PositionY And
                Shape.Cells("Piny").ResultIU > TimeoutAY Then
                isCanceled = True
                ' No player data is put on the form; the timeout applies to the team as a whole.
                frmTimeoutJS.ShowDialog()

                ' The minutes and seconds come from the shared TimeoutTime after the dialog
                ' closes.
                If isCanceled = False Then ActionWindowJ.CreateTimeOutA(TimeoutTime.Min, TimeoutTime.Sec)
                a = True
            End If
        End If
        frmTimeoutJS.Dispose()
        ' The return value is True for any hit inside the block, including a cancelled dialog.
        IsTimeoutInCoordinatesJA = a
    End Function
     
End Class
