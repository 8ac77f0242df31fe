''' <summary>Preview window.</summary>
Public Class Vorschau
    Inherits Form
    Public Sub IniVorschau()
    End Sub
    Public Sub Schrumpfen()
    End Sub
End Class
