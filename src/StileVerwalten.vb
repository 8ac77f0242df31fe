''' <summary>Style manager.</summary>
Public Class StileVerwalten
    Inherits Form

End Class
