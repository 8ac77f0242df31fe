Imports System.Drawing.Drawing2D

Partial Public Module Haupt

    Public Sub Kontur2D(ByVal BM1 As Bitmap, ByVal GR1 As Graphics, ByVal BM2 As Bitmap, ByVal GR2 As Graphics, ByVal RF As Rectangle, ByVal RF0 As Rectangle, ByVal faktor As Single, ByVal key As String, ByVal modus As String)
        Throw New NotImplementedException()
    End Sub

    Public Function ErzeugePfad3D(ByVal bmp As Bitmap, ByVal x As Integer, ByVal y As Integer) As GraphicsPath
        Throw New NotImplementedException()
    End Function

    Public Function SetHue(ByVal bmp As Bitmap, ByVal hue As Single) As Bitmap
        Throw New NotImplementedException()
    End Function

    Public Function BubblesPath(ByVal rect As Rectangle) As GraphicsPath
        Throw New NotImplementedException()
    End Function

    Public Function ReadPattern(ByVal nr As Integer, ByVal size As Single) As Image
        Throw New NotImplementedException()
    End Function

    Public Sub TextImBild(ByVal nr As Integer, ByVal art As String)
        Throw New NotImplementedException()
    End Sub

    Public Sub ZeigeVorschau()
        Throw New NotImplementedException()
    End Sub

End Module
