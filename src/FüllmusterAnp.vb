''' <summary>
''' Adjusts the fill pattern of the current element: brightness a (-100..100), contrast b
''' (-100..100) and size change c in % (-50..100), kept in TPa(IT).Tuning as "a/b/c". Each change
''' redraws the demo and the caption in the photo.
''' </summary>
Public Class FüllmusterAnp
    Inherits Form

    Private Helligkeit, Kontrast, Größe As New TrackBar
    Private LHelligkeit, LKontrast, LGröße As New Label

    Public Sub New()
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(300, 200)
        Helligkeit.SetRange(-100, 100) : Kontrast.SetRange(-100, 100) : Größe.SetRange(-50, 100)
        Dim zeile As Integer = 0
        For Each tb As TrackBar In {Helligkeit, Kontrast, Größe}
            tb.TickFrequency = 10 : tb.LargeChange = 10
            tb.Bounds = New Rectangle(10, 28 + zeile * 62, 280, 40)
            zeile += 1
        Next
        LHelligkeit.Bounds = New Rectangle(14, 8, 270, 18) : LKontrast.Bounds = New Rectangle(14, 70, 270, 18) : LGröße.Bounds = New Rectangle(14, 132, 270, 18)
        Controls.AddRange(New Control() {Helligkeit, Kontrast, Größe, LHelligkeit, LKontrast, LGröße})
    End Sub

    Private Sub FüllmusterAnp_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Dim tuning As String = TPa(IT).Tuning
        If String.IsNullOrEmpty(tuning) Then tuning = "0/0/0"
        Helligkeit.Value = CInt(Token(tuning, 1, "/"))
        Kontrast.Value = CInt(Token(tuning, 2, "/"))
        Größe.Value = CInt(Token(tuning, 3, "/"))
        SpracheAnpassen()
        ' Joined only now, so seeding the sliders does not count as a change.
        For Each tb As TrackBar In {Helligkeit, Kontrast, Größe}
            AddHandler tb.ValueChanged, AddressOf Regler_ValueChanged
        Next
    End Sub

    Public Sub SpracheAnpassen()
        If deutsch Then
            Text = "Füllmuster anpassen"
            LHelligkeit.Text = "Helligkeit: " & Helligkeit.Value
            LKontrast.Text = "Kontrast: " & Kontrast.Value
            LGröße.Text = "Größe in %: " & Größe.Value
        Else
            Text = "Adjust fill pattern"
            LHelligkeit.Text = "Brightness: " & Helligkeit.Value
            LKontrast.Text = "Contrast: " & Kontrast.Value
            LGröße.Text = "Size in %: " & Größe.Value
        End If
    End Sub

    Private Sub Regler_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        TPa(IT).Tuning = Helligkeit.Value & "/" & Kontrast.Value & "/" & Größe.Value
        SpracheAnpassen()
        Rahmen.ZeigeBoxUndDemo()
        ' Without a photo there is no caption to redraw.
        If BildOk Then TextImBild(IT, "N")
    End Sub

End Class
