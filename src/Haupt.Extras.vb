Partial Public Module Haupt

    Public Sub StileEinlesen()
        Throw New NotImplementedException()
    End Sub

    Public Sub StileAusgeben()
        Throw New NotImplementedException()
    End Sub

    Public Function ScreenshotAll() As Bitmap
        Throw New NotImplementedException()
    End Function

    Public Sub SysInfo(ByVal liste As ListBox)
        Throw New NotImplementedException()
    End Sub

    Public Sub GenLizNr(ByVal code As String, ByRef L1 As String, ByRef L2 As String, ByRef L3 As String, ByRef L4 As String)
        Throw New NotImplementedException()
    End Sub

End Module
