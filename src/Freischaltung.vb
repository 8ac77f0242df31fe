''' <summary>Licence.</summary>
Public Class Freischaltung
    Inherits Form

End Class
