''' <summary>
''' Startup splash form that Main shows until Mainfrm appears; its Load handler does nothing.
''' </summary>
Public NotInheritable Class SplashScreen

    Private Sub SplashScreen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
