''' <summary>
''' Declares an empty class with no members or behaviour of its own.
''' </summary>
Friend Class SplashScreen1

End Class
