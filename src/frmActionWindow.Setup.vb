' Partial form class whose constructor runs the designer's InitializeComponent, exposes a stored
' Visio window through a read-only property, and keeps seven Long counters.
Partial Public Class frmActionWindow

    Inherits System.Windows.Forms.Form

    
   
    <System.CLSCompliant(False)> _
    Public ReadOnly Property AnchorWindow() As Microsoft.Office.Interop.Visio.Window
        Get
            Return theAnchorWindow
        End Get
    End Property
    Public Sub New()
        MyBase.New()

        'Required For Windows Form Designer Support
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Each of the seven counters starts at zero.
    ''' </summary>
    Dim Change1 As Long = 0
    Dim Change2 As Long = 0
    Dim Change3 As Long = 0
    Dim Change4 As Long = 0
    Dim Change5 As Long = 0
    Dim Change6 As Long = 0
    Dim Change7 As Long = 0
End Class
