Partial Public Class Rahmen

    Public Sub ComboFüllen()
    End Sub
    Public Sub ParDefToArr(ByVal art As String)
    End Sub
    Public Sub ParArrToControls(ByVal nr As Integer)
    End Sub
    Public Sub ParZurücksetzen()
    End Sub
    Public Sub OberflächeAnpassen()
    End Sub
    Public Sub SpracheAnpassen()
    End Sub
    Public Sub AllObjectsMouseDown(ByVal ctrl As Control)
    End Sub
    Public Sub NormalerStart()
    End Sub
    Public Sub EnableButtons(ByVal an As Boolean)
    End Sub

End Class
