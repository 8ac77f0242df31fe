Partial Public Class Rahmen

    ''' <summary>New pixels over old pixels of the long side.</summary>
    Public Function PixelAnpassung() As Single
        Throw New NotImplementedException()
    End Function

End Class
