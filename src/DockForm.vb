Imports Visio = Microsoft.Office.Interop.Visio

''' <summary>
''' Docks an action window in a Visio anchor bar.
''' </summary>
Public Class DockForm

    ''' <summary>
    ''' Adds an anchor bar of the given states and type to the active drawing window.
    ''' </summary>
    Public Shared Function AddAnchorWindow(ByVal app As Visio.Application, ByVal caption As String, ByVal windowStates As Object, ByVal winType As Visio.VisWinTypes) As Visio.Window
        Return app.ActiveWindow.Windows.Add(caption, windowStates, winType, 0, 0, 380, 700)
    End Function

    ''' <summary>
    ''' Puts the form inside the anchor bar, filling it, and shows it.
    ''' </summary>
    Public Shared Sub AddFormToAnchorWindow(ByVal window As Visio.Window, ByVal form As Form)
        form.TopLevel = False
        form.FormBorderStyle = FormBorderStyle.None
        form.Dock = DockStyle.Fill
        ' The bar gives the size; an auto-sizing form filling it lays itself out for ever under Mono.
        form.AutoSize = False
        Control.FromHandle(New IntPtr(window.WindowHandle32)).Controls.Add(form)
        form.Show()
    End Sub
End Class
