Partial Public Module Haupt

    Public Function ImageToBild(ByVal pb As PictureBox, ByVal datei As String, ByVal HI As Integer, ByVal WI As Integer, ByVal TI As Integer, ByVal LI As Integer) As Boolean
        Throw New NotImplementedException()
    End Function

    Public Sub GrafikBeschneiden()
        Throw New NotImplementedException()
    End Sub

    Public Function GetPicturePart(ByVal bmp As Bitmap, ByVal rect As Rectangle) As Bitmap
        Throw New NotImplementedException()
    End Function

    Public Sub LängenUmrechnen(ByVal art As String)
        Throw New NotImplementedException()
    End Sub

End Module
