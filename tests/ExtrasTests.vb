Imports System.Drawing.Text

<Collection("Programm")>
Public Class ExtrasTests

    ''' <summary>Opens the style manager by its button, does aktion there and closes it.</summary>
    Private Shared Sub Stilfenster(ByVal aktion As Action(Of StileVerwalten))
        Assert.Empty(Meldungen(Sub() Hauptfenster.StileVerwalten_B.PerformClick(),
                               Sub(d)
                                   aktion(CType(d, StileVerwalten))
                                   CType(d, StileVerwalten).Schließen_B.PerformClick()
                               End Sub))
    End Sub

    ''' <summary>The style lines in the styles file, after the program wrote and read it again.</summary>
    Private Shared Function Stildatei() As String()
        StileAusgeben()
        StileEinlesen()
        Return File.ReadAllLines(UserAppDataStile)
    End Function

    <Fact>
    Public Sub Stil_speichern_auf_anderes_Element_anwenden_und_loeschen()
        Dim f As Rahmen = Hauptfenster
        Foto("Stile", "f.jpg", 600, 400)
        FotoWählen("Stile", "f.jpg")
        Assert.Empty(Meldungen(Sub()
                                   f.VarBesch.SelectedIndex = 5
                                   f.Textgröße.Value = 33
                                   f.ArrangeSB.Value = 5
                               End Sub))
        Stilfenster(Sub(s)
                        s.StilName.Text = "Mein Stil"
                        s.Speichern_B.PerformClick()
                    End Sub)
        Assert.Single(Stildatei(), Function(z) z.StartsWith("Mein Stil;6;"))
        Assert.Contains(Stile, Function(z) z.StartsWith("Mein Stil;"))

        Assert.Empty(Meldungen(Sub()
                                   f.Vorschau_B.PerformClick()
                                   f.WeitererText_B.PerformClick()
                                   f.ArrangeSB.Value = 2
                                   f.VarBesch.SelectedIndex = 0
                                   f.Textgröße.Value = 70
                                   f.BildText.Text = "Anderer"
                               End Sub))
        Stilfenster(Sub(s)
                        s.Liste.SelectedItem = "Mein Stil"
                        s.Anwenden_B.PerformClick()
                    End Sub)
        Assert.Equal(2, IT)
        Assert.Equal(StilZeile("", 1), StilZeile("", 2))
        Assert.Equal(33.0F, TPa(2).Textgröße)
        Assert.Equal("Anderer", TPa(2).Bildtext)
        Assert.Equal(5, f.VarBesch.SelectedIndex)
        Assert.Equal(5D, f.ArrangeSB.Value)

        Stilfenster(Sub(s)
                        s.Liste.SelectedItem = "Mein Stil"
                        s.Löschen_B.PerformClick()
                    End Sub)
        Assert.DoesNotContain(Stildatei(), Function(z) z.StartsWith("Mein Stil;"))
        Assert.DoesNotContain(Stile, Function(z) z.StartsWith("Mein Stil;"))
    End Sub

    <Fact>
    Public Sub Nur_meine_Schriften_werden_aufgelistet()
        Dim f As Rahmen = Hauptfenster
        Dim meine As String()
        Using ifc As New InstalledFontCollection()
            meine = ifc.Families.Select(Function(ff) ff.Name).Distinct().OrderBy(Function(n) n).Take(2).ToArray()
        End Using
        Try
            Assert.Empty(Meldungen(Sub() f.m_SchriftartenVerwalten.PerformClick(),
                                   Sub(d)
                                       Dim s As Schriftarten = CType(d, Schriftarten)
                                       For i As Integer = 0 To s.Liste.Items.Count - 1
                                           s.Liste.SetItemChecked(i, meine.Contains(CStr(s.Liste.Items(i))))
                                       Next
                                       s.NurMeine.Checked = True
                                       s.Ok.PerformClick()
                                   End Sub))
            Assert.True(UseMyFonts)
            Assert.Equal(meine, f.LBox.Items.Cast(Of String)().OrderBy(Function(n) n))
        Finally
            UseMyFonts = False
            MyFonts = ""
            FontsAuflisten(f.LBox)
        End Try
    End Sub

    <Fact>
    Public Sub Parameter_zuruecksetzen_stellt_Standard_her_und_behaelt_den_Text()
        Dim f As Rahmen = Hauptfenster
        Foto("Zuruecksetzen", "f.jpg", 600, 400)
        FotoWählen("Zuruecksetzen", "f.jpg")
        Assert.Empty(Meldungen(Sub()
                                   f.BildText.Text = "Bleibt"
                                   f.VarBesch.SelectedIndex = 6
                                   f.Textgröße.Value = 99
                                   f.RandbreiteUT.Value = 10
                                   f.Transparenz.Value = 20
                                   f.m_ParameterZurücksetzen.PerformClick()
                               End Sub))
        Assert.Equal("Bleibt", TPa(IT).Bildtext)
        Assert.Equal("Bleibt", f.BildText.Text)
        Assert.Equal(1, TPa(IT).Variante)
        Assert.Equal(0, f.VarBesch.SelectedIndex)
        Assert.Equal(60.0F, TPa(IT).Textgröße)
        Assert.Equal(60D, f.Textgröße.Value)
        Assert.Equal(4, UTa(IT).Randbreite)
        Assert.Equal(128, TPa(IT).Transparenz)
        Assert.Equal(50D, f.Transparenz.Value)
    End Sub

    <Fact>
    Public Sub Lizenznummer_wird_abgelehnt_und_Stufe_bleibt()
        Dim f As Rahmen = Hauptfenster
        Dim stufe As String = LIZLEVEL
        Dim m As List(Of String) = Meldungen(Sub() f.m_Lizenz.PerformClick(),
                                             Sub(d)
                                                 Dim w As Freischaltung = CType(d, Freischaltung)
                                                 w.Lizenz.Text = "1234-5678-9012"
                                                 w.Ok.PerformClick()
                                                 w.Abbruch.PerformClick()
                                             End Sub)
        Assert.Single(m)
        Assert.StartsWith("Die Lizenznummer wurde nicht angenommen", m(0))
        Assert.Equal(stufe, LIZLEVEL)
        Assert.True(f.m_Lizenz.Enabled)
        Assert.True(f.Enabled)
    End Sub

End Class
