''' <summary>My fonts.</summary>
Public Class Schriftarten
    Inherits Form

End Class
