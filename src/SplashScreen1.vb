''' <summary>
''' Sealed class with an empty body, so nothing can inherit from it.
''' </summary>
Public NotInheritable Class SplashScreen1

End Class
