''' <summary>
''' Splash form class whose Load handler has an empty body.
''' </summary>
Public NotInheritable Class SplashScreen

    Private Sub SplashScreen2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
   Handles MyBase.Load

    End Sub


End Class
