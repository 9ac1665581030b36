''' <summary>
''' Declares the class SplashScreensds with no members of its own.
''' </summary>
Public Class SplashScreensds

End Class
