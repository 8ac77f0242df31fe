Partial Public Module Haupt

    Public Sub Abrunden(ByVal ctrl As Control, ByVal r As Integer)
        Throw New NotImplementedException()
    End Sub

    Public Sub TipKontur(ByVal ctrl As Control, ByVal r As Integer)
        Throw New NotImplementedException()
    End Sub

End Module
