' Handles the free-throw button on the action window. It finds the first selected player in the
' active team's list and shows a free-throw dialog for that player. If the dialog isn't cancelled,
' it passes the player number and the attempt count to that team's drop routine, all inside one
' Visio undo scope. Two helper functions drop a master from the BasketBall.vss stencil onto a
' page, opening the stencil docked when it isn't already open.
Imports Visio = Microsoft.Office.Interop.Visio

Partial Public Class frmActionWindow
    Inherits System.Windows.Forms.Form

    Private Sub btnFreeThrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFreeThrow.Click
        Dim num As Integer
        Dim frmFT As New frmFreeThrow
        Dim isSelected As Boolean
        Dim i As Integer
        Dim shpMomentumScoreSheet As Visio.Shape
        shpMomentumScoreSheet = visioApplication.ActiveDocument.Pages.Item(1).Shapes.Item("Score Sheet")
        Dim strPlayerName As String = ""

        isSelected = False

        ' From here on, any runtime error jumps to Error_Handler, which closes the undo scope and
        ' shows an alert.
        On Error GoTo Error_Handler
        If Common.GameEnded = True Then Exit Sub

        Dim vCurUndoScope As Integer
        vCurUndoScope = visioApplication.BeginUndoScope("FreeThrow")
        If TabSelected() = 0 Then
            ' The loop runs up to Count inclusive, so with nothing selected it reaches an index
            ' past the end and raises an error; the handler then shows the select-a-player message
            ' because isSelected is still False.
            For i = 0 To LViewPlayersA.Items.Count
                If LViewPlayersA.Items.Item(i).Selected = True Then
                    num = CInt(LViewPlayersA.Items.Item(i).Text)
                    strPlayerName = LViewPlayersA.Items(i).SubItems(1).Text
                    isSelected = True
                    Exit For
                End If
            Next
            ' isCanceled is set True before the dialog opens, so DropFreeThrowA runs only if the
            ' flag is False once ShowDialog returns.
            isCanceled = True
            frmFT.lblNo.Text = CStr(num)
            frmFT.lblName.Text = strPlayerName
            frmFT.ShowDialog()
            frmFT.Dispose()
            If isCanceled = False Then
                DropFreeThrowA(num, FreeThrowInfo.TotalAttempts)
            End If
            LViewPlayersA.Focus()
        Else
            ' Mirrors the team A branch, using list B and DropFreeThrowB.
            For i = 0 To LViewPlayersB.Items.Count
                If LViewPlayersB.Items.Item(i).Selected = True Then
                    num = CInt(LViewPlayersB.Items.Item(i).Text)
                    strPlayerName = LViewPlayersB.Items(i).SubItems(1).Text
                    isSelected = True
                    Exit For
                End If
            Next
            isCanceled = True
            frmFT.lblNo.Text = CStr(num)
            frmFT.lblName.Text = strPlayerName
            frmFT.ShowDialog()
            frmFT.Dispose()
            If isCanceled = False Then
                DropFreeThrowB(num, FreeThrowInfo.TotalAttempts)
            End If
            LViewPlayersB.Focus()
        End If
        ' Passing True keeps every shape change made above as one undoable "FreeThrow" step.
        visioApplication.EndUndoScope(vCurUndoScope, True)
        Exit Sub

Error_Handler:
        ' vCurUndoScope stays 0 when the error occurs before BeginUndoScope; otherwise passing
        ' False discards the changes made in the scope.
        If vCurUndoScope <> 0 Then visioApplication.EndUndoScope(vCurUndoScope, False)
        ' isSelected separates a missing selection from any other failure, which is reported with
        ' its own error text.
        If isSelected = False Then
            MsgBox("Please select player in the list first before clicking this button!", MsgBoxStyle.Critical, "Alert")
        Else
            MsgBox(Err.Description, MsgBoxStyle.Critical, "Alert")
        End If
    End Sub

    ''' <summary>
    ''' Drops the named master onto the active page at the given pin position and returns the new
    ''' shape.
    ''' </summary>
    Public Function DropShape(ByVal pinX As Double, ByVal pinY As Double, ByVal MasterName As String) As Visio.Shape
        Dim createdShape As Visio.Shape
        createdShape = Nothing
        Dim oMaster As Visio.Master
        Dim oPage As Visio.Page
        oPage = visioApplication.ActivePage
        Dim oDoc As Visio.Document
        Dim oDocs As Visio.Documents
        oDocs = visioApplication.Documents

        Try
            'Use the document, if it is already open.
            oDoc = oDocs.Item("BasketBall.vss")
        Catch ex As System.Runtime.InteropServices.COMException
            'Open the document, if it is not already open.
            oDoc = oDocs.OpenEx("BasketBall.vss", Visio.VisOpenSaveArgs.visOpenDocked)
        End Try

        ' ItemU looks the master up by its universal name; an unknown name raises an error to the
        ' caller.
        oMaster = oDoc.Masters.ItemU(MasterName)

        createdShape = oPage.Drop(oMaster, pinX, pinY)
        Return createdShape
    End Function

    ''' <summary>
    ''' Same as DropShape, but it drops onto the page at the given index in the active document
    ''' instead of the active page.
    ''' </summary>
    Public Function DropShapeFT(ByVal pinX As Double, ByVal pinY As Double, ByVal MasterName As String, ByVal Page As Integer) As Visio.Shape
        Dim createdShape As Visio.Shape
        createdShape = Nothing
        Dim oMaster As Visio.Master
        Dim oPage As Visio.Page
        oPage = visioApplication.ActiveDocument.Pages.Item(Page)
        Dim oDoc As Visio.Document
        Dim oDocs As Visio.Documents
        oDocs = visioApplication.Documents

        Try
            'Use the document, if it is already open.
            oDoc = oDocs.Item("BasketBall.vss")
        Catch ex As System.Runtime.InteropServices.COMException
            'Open the document, if it is not already open.
            oDoc = oDocs.OpenEx("BasketBall.vss", Visio.VisOpenSaveArgs.visOpenDocked)
        End Try

        oMaster = oDoc.Masters.ItemU(MasterName)

        createdShape = oPage.Drop(oMaster, pinX, pinY)
        Return createdShape
    End Function
End Class
