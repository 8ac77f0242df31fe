''' <summary>Log window.</summary>
Public Class Protokoll
    Inherits Form
    Friend WithEvents RTF As New RichTextBox()
    Public Sub IniProtokoll()
    End Sub
End Class
