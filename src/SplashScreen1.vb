''' <summary>
''' Splash form that keeps itself visible for at least four seconds.
''' </summary>
Public NotInheritable Class SplashScreen1

    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        My.Application.MinimumSplashScreenDisplayTime = 4000
    End Sub

End Class
