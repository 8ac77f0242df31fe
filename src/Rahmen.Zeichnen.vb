Partial Public Class Rahmen

    ''' <summary>Shows the box and the demo of TPa(IT).Variante.</summary>
    Public Sub ZeigeBoxUndDemo()
        Throw New NotImplementedException()
    End Sub

End Class
