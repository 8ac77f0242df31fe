''' <summary>Preview window.</summary>
Public Class Vorschau
    Inherits Form
    Friend WithEvents Bild As New PictureBox()
    Public Sub IniVorschau()
    End Sub
    Public Sub Schrumpfen()
    End Sub
End Class
