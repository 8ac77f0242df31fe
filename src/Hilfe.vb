''' <summary>Help.</summary>
Public Class Hilfe
    Inherits Form

End Class
