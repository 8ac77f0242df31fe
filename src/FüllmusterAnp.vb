''' <summary>Pattern adjustment.</summary>
Public Class FüllmusterAnp
    Inherits Form

End Class
