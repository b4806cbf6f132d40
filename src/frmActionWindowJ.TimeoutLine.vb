' Positions an existing Visio line shape by writing its begin and end coordinates and its line
' color into the shape's ShapeSheet cells.
Imports Microsoft.Office.Interop
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop.Visio


Partial Public Class frmActionWindowJ
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing is drawn or created here; the caller supplies the shape, and each call replaces
    ''' whatever formulas those cells held before.
    ''' </summary>
    Public Sub CreateLineTimeOut(ByVal LineTimeOut As Visio.Shape, ByVal Beginx As Double, ByVal Endx As Double, ByVal Beginy As Double, ByVal Endy As Double, ByVal Color As String)
        LineTimeOut.Cells("BeginX").Formula = CStr(Beginx)
        LineTimeOut.Cells("EndX").Formula = CStr(Endx)
        LineTimeOut.Cells("BeginY").Formula = CStr(Beginy)
        LineTimeOut.Cells("EndY").Formula = CStr(Endy)
        ' The color string is passed through Database.StringToFormula before it is written, unlike
        ' the coordinates, which are only converted with CStr.
        LineTimeOut.Cells("LineColor").Formula = Database.StringToFormula(Color)
    End Sub

End Class
