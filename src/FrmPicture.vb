''' <summary>
''' Declares the FrmPicture class; the code here adds no members or behavior.
''' </summary>
Public Class FrmPicture

End Class
