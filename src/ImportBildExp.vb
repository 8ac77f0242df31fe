''' <summary>Explorer-like photo choice.</summary>
Public Class ImportBildExp
    Inherits Form
    Friend WithEvents VB As New VerzBaumExp()
    Public Sub IniImportBildExp()
    End Sub
End Class
