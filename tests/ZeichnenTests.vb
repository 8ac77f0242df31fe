Imports System.Globalization
Imports System.Reflection

<Collection("Programm")>
Public Class ZeichnenTests

    ''' <summary>A new photo, and element IT of variant v in the middle (so its extent does not move it).</summary>
    Private Shared Sub Variante(ByVal v As Integer)
        Foto("Variante" & v, "f.jpg", 600, 400)
        FotoWählen("Variante" & v, "f.jpg")
        Assert.Empty(Meldungen(Sub()
                                   Hauptfenster.VarBesch.SelectedIndex = v - 1
                                   Hauptfenster.PosX.Value = 50
                                   Hauptfenster.PosY.Value = 50
                               End Sub))
    End Sub

    ''' <summary>Whether the change (which must raise no message) alters the pixels shown in the box.</summary>
    Private Shared Function Ändert(ByVal box As PictureBox, ByVal änderung As Action) As Boolean
        Dim vorher As Integer() = Punkte(box.Image)
        Assert.Empty(Meldungen(änderung))
        Return Not vorher.SequenceEqual(Punkte(box.Image))
    End Function

    ' J5
    <Fact>
    Public Sub Texteffekte_1_bis_3_zeichnen_verschieden_und_folgen_der_Effektbreite()
        Dim f As Rahmen = Hauptfenster
        Variante(3)
        Assert.True(Ändert(f.PB, Sub() f.VarBesch.SelectedIndex = 1))
        Assert.True(Ändert(f.PB, Sub() f.VarBesch.SelectedIndex = 0))
        Assert.True(Ändert(f.PB, Sub() f.Effektbreite.Value += 20))
        Assert.True(Ändert(f.Bild, Sub() f.Effektbreite.Value += 20))
        ' An empty caption, or an empty first line (Enter at the start), draws nothing for that line.
        Assert.True(Ändert(f.Bild, Sub() f.BildText.Text = ""))
        Assert.True(Ändert(f.Bild, Sub() f.BildText.Text = vbLf & "Zwei"))
        ' A caption wider and taller than the alignment window is measured within the window.
        f.BildText.Text = "Eine Beschriftung, die weit über das kleine Fenster hinausreicht"
        f.Textgröße.Value = 300
        Using t As New TextAusrichtung()
            t.Show()
            Assert.NotNull(t.Bild.Image)
        End Using
    End Sub

    ' J6
    <Fact>
    Public Sub Rahmenarten_folgen_ihrer_Box_in_Demo_und_Bild()
        Dim f As Rahmen = Hauptfenster
        Dim änderungen As Action() = {Sub() f.Randbreite2D.Value = 8, Sub() f.HFarbe3D.Checked = True, Sub() f.ArrangeSB.Value = 7, Sub() f.RandbreiteUT.Value = 12}
        Dim gespeichert As Func(Of Boolean)() = {Function() D2a(IT).Randbreite = 8, Function() D3a(IT).HFarbe, Function() SBa(IT).Arrange = 7, Function() UTa(IT).Randbreite = 12}
        For v As Integer = 4 To 7
            Variante(v)
            Assert.True(Ändert(f.PB, änderungen(v - 4)))
            Assert.True(gespeichert(v - 4)())
            ' The box redraws only the demo; the picture takes the new value at its next redraw.
            Assert.True(Ändert(f.Bild, Sub() TextImBild(IT, "N")))
        Next
        ' At 0 and 100 % a bubble with its tail up lies inside the picture, tail included, and touches the edge.
        Variante(6)
        f.Winkel.Value = 0
        f.BildText.Text = "Blase"
        f.VarSB.Value = 2
        f.ArrangeSB.Value = 2
        For Each y As Integer In {0, 100}
            f.PosY.Value = y
            ' Drawn 100 pixels down on a taller sheet, so that what lies off the picture shows.
            Dim b As New Bitmap(600, 600)
            Using g As Graphics = Graphics.FromImage(b)
                g.TranslateTransform(0, 100)
                ZeichneElement(g, 600, 400, False)
            End Using
            Dim zeilen As Integer() = Punkte(b).Select(Function(p, i) If(p = 0, -1, i \ 600)).Where(Function(z) z >= 0).ToArray()
            Assert.InRange(If(y = 0, zeilen.Min() - 100, 499 - zeilen.Max()), -1, 1)
        Next
    End Sub

    ' J5, J6
    <Fact>
    Public Sub Transparenz_in_Prozent_wird_Alpha_und_Drehfelder_laufen_um()
        Dim f As Rahmen = Hauptfenster
        Variante(1)
        Dim felder As NumericUpDown() = {f.Transparenz, f.Transparenz2D, f.Transparenz3D, f.TransparenzSB, f.TransparenzUT}
        Dim alpha As Func(Of Integer)() = {Function() TPa(IT).Transparenz, Function() D2a(IT).Transparenz, Function() D3a(IT).Transparenz, Function() SBa(IT).Transparenz, Function() UTa(IT).Transparenz}
        Assert.Empty(Meldungen(Sub()
                                   For i As Integer = 0 To 4
                                       felder(i).Value = 25
                                       Assert.Equal(191, alpha(i)())
                                   Next
                                   ' Back from the stored alpha into the spinners.
                                   f.ParArrToControls(IT)
                                   Assert.All(felder, Sub(n) Assert.Equal(25D, n.Value))

                                   f.Transparenz.Value = 101
                                   Assert.Equal(0D, f.Transparenz.Value)
                                   Assert.Equal(255, TPa(IT).Transparenz)
                                   f.Transparenz.Value = -1
                                   Assert.Equal(100D, f.Transparenz.Value)
                                   Assert.Equal(0, TPa(IT).Transparenz)
                                   f.Var2D.Value = 17
                                   Assert.Equal(1, D2a(IT).Variante)
                                   f.Var2D.Value = 0
                                   Assert.Equal(16, D2a(IT).Variante)
                                   f.Farbton3D.Value = 361
                                   Assert.Equal(10, D3a(IT).Farbton)
                                   f.ArrangeSB.Value = 13
                                   Assert.Equal(1, SBa(IT).Arrange)
                                   f.RandbreiteUT.Value = 17
                                   Assert.Equal(0, UTa(IT).Randbreite)
                               End Sub))
    End Sub

    ''' <summary>Art for P01 (black | white) and P24 (red | white) that shows how it is turned; the program's art is blank.</summary>
    Private Class Musterkunst
        Inherits Resources.ResourceManager
        Private ReadOnly echt As Resources.ResourceManager

        Public Sub New(ByVal echt As Resources.ResourceManager)
            Me.echt = echt
        End Sub

        Public Overrides Function GetObject(ByVal name As String, ByVal culture As CultureInfo) As Object
            If name <> "P01" AndAlso name <> "P24" Then Return echt.GetObject(name, culture)
            Dim b As New Bitmap(40, 20)
            Using g As Graphics = Graphics.FromImage(b)
                g.Clear(Color.White)
                g.FillRectangle(If(name = "P01", Brushes.Black, Brushes.Red), 0, 0, 20, 20)
            End Using
            Return b
        End Function
    End Class

    ' J13
    <Fact>
    Public Sub Muster_25_bis_48_sind_1_bis_24_gedreht_in_der_verlangten_Breite()
        Hauptfenster.ToString()
        Dim feld As FieldInfo = GetType(Rahmen).Assembly.GetType("FotoBeschriften.My.Resources.Resources").GetField("resourceMan", BindingFlags.NonPublic Or BindingFlags.Static)
        Dim echt As Resources.ResourceManager = Global.FotoBeschriften.My.Resources.ResourceManager
        Dim tuning As String = TPa(IT).Tuning
        Try
            feld.SetValue(Nothing, New Musterkunst(echt))
            TPa(IT).Tuning = "0/0/0"
            For Each nr As Integer In {1, 48}
                Dim m As Bitmap = CType(ReadPattern(nr, 100), Bitmap)
                Dim gedreht As Boolean = nr > 24
                ' Turned clockwise, the left half comes on top.
                Assert.Equal(If(gedreht, New Size(100, 200), New Size(100, 50)), m.Size)
                Dim farbig As Color = m.GetPixel(10, 10)
                Dim weiß As Color = If(gedreht, m.GetPixel(10, 190), m.GetPixel(90, 10))
                Dim soll As Color = If(nr Mod 24 = 1, Color.Black, Color.Red)
                Assert.InRange(Math.Abs(CInt(farbig.R) - soll.R) + Math.Abs(CInt(farbig.G) - soll.G) + Math.Abs(CInt(farbig.B) - soll.B), 0, 12)
                Assert.InRange(CInt(weiß.R) + weiß.G + weiß.B, 753, 765)
            Next
        Finally
            feld.SetValue(Nothing, echt)
            TPa(IT).Tuning = tuning
        End Try
    End Sub

End Class
