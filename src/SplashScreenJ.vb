''' <summary>
''' Splash screen form; its load handler and its layout-panel paint handler are both empty.
''' </summary>
Public NotInheritable Class SplashScreenJ


    Private Sub SplashScreenJ_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
    End Sub


    Private Sub MainLayoutPanel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MainLayoutPanel.Paint

    End Sub
End Class
