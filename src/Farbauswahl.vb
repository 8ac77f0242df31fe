''' <summary>Colour dialog.</summary>
Public Class Farbauswahl
    Inherits Form

End Class
