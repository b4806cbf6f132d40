''' <summary>
''' Takes the close box [X] off a form, so it closes only through its own buttons.
''' </summary>
Public Class CloseButton
    Public Shared Sub Disable(ByVal form As Form)
        form.ControlBox = False
    End Sub
End Class
