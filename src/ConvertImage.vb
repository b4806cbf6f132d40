''' <summary>
''' Hands a picture to a command bar button. The button keeps the image itself.
''' </summary>
Public Class ConvertImage
    Implements stdole.IPictureDisp

    Public ReadOnly Image As Image

    Private Sub New(ByVal img As Image)
        Image = img
    End Sub

    Public Shared Function ImageToIPicture(ByVal img As Image) As stdole.IPictureDisp
        Return New ConvertImage(img)
    End Function
End Class
