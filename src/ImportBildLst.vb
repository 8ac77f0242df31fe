''' <summary>Photo choice from a list.</summary>
Public Class ImportBildLst
    Inherits Form
    Public Sub IniImportBildLst()
    End Sub
End Class
