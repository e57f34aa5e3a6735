''' <summary>
''' Splash window with no code; MDIPrincipal shows it during login.
''' </summary>
Public Class Splash1

End Class
