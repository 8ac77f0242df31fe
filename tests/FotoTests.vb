Imports System.Reflection

<Collection("Programm")>
Public Class FotoTests

    ' J2, J3
    <Fact>
    Public Sub Foto_aus_Liste_und_Explorer_zeigt_Zuschnitt_und_Groesse()
        Dim f As Rahmen = Hauptfenster
        Foto("WahlListe", "quer.jpg", 600, 400)
        Assert.Empty(FotoWählen("WahlListe", "quer.jpg"))
        Assert.True(f.Gruppe1.Enabled)
        Assert.Equal("600 x 400 Pixel", f.Auflösung.Text)
        Assert.Equal(1.5, f.Bild.Image.Width / f.Bild.Image.Height, 2)

        ' A file picked in the list, then another folder: no file is picked and Ok is disabled.
        Foto("WahlListe2", "anders.jpg", 600, 400)
        f.m_BildWählenLst.PerformClick()
        Dim l As ImportBildLst = Global.FotoBeschriften.My.MyProject.Forms.ImportBildLst
        l.DL.Dateien.SelectedItem = "quer.jpg"
        Dim ok As Button = CType(l.AcceptButton, Button)
        Assert.True(ok.Enabled)
        l.DL.treepath = Heim & "\WahlListe2\"
        l.DL.Splitten()
        Assert.Equal("", l.DL.filename)
        Assert.False(ok.Enabled)
        l.Hide()

        ' The explorer window: folder tree, then a click on the thumbnail. The long side comes first.
        Foto("WahlExplorer", "hoch.jpg", 400, 600)
        f.m_BildWählenExp.PerformClick()
        Dim w As ImportBildExp = Global.FotoBeschriften.My.MyProject.Forms.ImportBildExp
        w.VB.treepath = Heim & "\WahlExplorer\"
        w.VB.treeuser = True
        w.VB.Splitten()
        Dim z As Zelle = w.Controls.OfType(Of FlowLayoutPanel)().Single().Controls.OfType(Of Zelle)().Single()
        Assert.Empty(Meldungen(Sub() Auslösen(z.PB, "OnClick", EventArgs.Empty)))
        Assert.Equal("hoch.jpg", BP.Name_Ein)
        Assert.Equal("600 x 400 Pixel", f.Auflösung.Text)
        Assert.Equal(10 / 15, f.Bild.Image.Width / f.Bild.Image.Height, 2)
        ' A folder that is gone (given without the closing backslash) is not found: the tree starts at its first node.
        w.VB.treepath = Heim & "\WahlExplorer\Fehlt"
        w.VB.Splitten()
        Assert.Same(w.VB.TV.Nodes(0), w.VB.TV.SelectedNode)
        ' A drive that was never opened is taken as the folder (Mono cannot list its root "/\").
        Dim laufwerk As TreeNode = w.VB.TV.Nodes(1)
        w.VB.TV.SelectedNode = laufwerk
        Assert.Equal(laufwerk.Text & "\", w.VB.treepath)
    End Sub

    ' J4
    <Fact>
    Public Sub Zuschnitt_15_zu_10_quer_und_hoch_nach_Schnittposition()
        Dim f As Rahmen = Hauptfenster
        For Each größe As Size In {New Size(800, 400), New Size(400, 800)}
            Dim ordner As String = "Schnitt" & größe.Width
            Foto(ordner, "f.jpg", größe.Width, größe.Height)
            FotoWählen(ordner, "f.jpg")
            f.LANG.Value = 15
            f.KURZ.Value = 10
            Dim quer As Boolean = größe.Width > größe.Height
            Assert.Empty(Meldungen(Sub() f.SchnittPos.Value = 100))
            ' The excess of 200 pixels lies before the crop at 100.
            Assert.Equal(If(quer, New Rectangle(200, 0, 600, 400), New Rectangle(0, 200, 400, 600)), ZUSCHNITT)
            Assert.Equal(ZUSCHNITT.Size, BArr(0).Size)
            ' The crop's corner shows the photo's colour ramp at that place.
            Dim ecke As Color = BArr(0).GetPixel(5, 5)
            Assert.InRange(CInt(If(quer, ecke.R, ecke.B)), 255 * 205 \ 800 - 8, 255 * 205 \ 800 + 8)
            Assert.Equal(ZUSCHNITT.Width / ZUSCHNITT.Height, f.Bild.Image.Width / f.Bild.Image.Height, 2)
            ' A number typed and left with Tab is taken as with Enter, also when the box has just rewritten
            ' its own text unchanged (Mono's box then reads no typed text itself).
            GetType(UpDownBase).GetProperty("ChangingText", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(f.SchnittPos, True)
            f.SchnittPos.Text = "0"
            Assert.Empty(Meldungen(Sub() Auslösen(f.SchnittPos, "OnLeave", EventArgs.Empty)))
            Assert.Equal(Point.Empty, ZUSCHNITT.Location)
        Next
    End Sub

    ' J4
    <Fact>
    Public Sub Laenge_und_Pixel_werden_umgerechnet_und_jede_Aenderung_verlangt_eine_neue_Vorschau()
        Dim f As Rahmen = Hauptfenster
        Foto("Laenge", "f.jpg", 600, 400)
        FotoWählen("Laenge", "f.jpg")
        f.LANG.Value = 15
        f.KURZ.Value = 10
        f.DPI.Value = 300
        Assert.Equal("600", f.PxLangAlt.Text)
        Assert.Equal(1.0F, f.PixelAnpassung())

        f.OptionLängeÄndern.Checked = True
        f.LgLangNeu.Text = "10,16"
        Assert.Equal("1200", f.PxLangNeu.Text)
        Assert.Equal("800", f.PxKurzNeu.Text)
        Assert.Equal(2.0F, f.PixelAnpassung())

        f.OptionPixelÄndern.Checked = True
        f.PxLangNeu.Text = "300"
        Assert.Equal(Format(2.54, "0.00"), f.LgLangNeu.Text)
        Assert.Equal(0.5F, f.PixelAnpassung())
        f.DPI.Value = 150
        Assert.Equal(Format(5.08, "0.00"), f.LgLangNeu.Text)
        Assert.Equal("300", f.PxLangNeu.Text)

        ' A new crop or size needs a new preview before the output.
        Dim änderungen As Action() = {Sub() f.LANG.Value = 18, Sub() f.DPI.Value = 300}
        For Each änderung As Action In änderungen
            Assert.Empty(Meldungen(Sub() f.Vorschau_B.PerformClick()))
            Assert.True(f.Ausgeben_B.Enabled)
            Assert.Empty(Meldungen(änderung))
            Assert.False(f.Ausgeben_B.Enabled)
            Assert.False(f.m_Ausgeben.Enabled)
            Assert.False(f.WeitererText_B.Enabled)
        Next
        ' The new values start from the new crop (18 x 13 of 600 x 400 is 554 x 400).
        f.KURZ.Value = 13
        Assert.Equal(New Size(554, 400), ZUSCHNITT.Size)
        Assert.Equal({"554", "554", "400"}, {f.PxLangAlt.Text, f.PxLangNeu.Text, f.PxKurzNeu.Text})
        Assert.Equal(1.0F, f.PixelAnpassung())
    End Sub

    ' J2
    <Fact>
    Public Sub Unlesbare_Datei_wird_gemeldet()
        Dim f As Rahmen = Hauptfenster
        Directory.CreateDirectory(Path.Combine(Heim, "Kaputt"))
        File.WriteAllText(Path.Combine(Heim, "Kaputt", "kaputt.jpg"), "kein Bild")
        Assert.Equal({"Lesefehler bei Datei kaputt.jpg"}, FotoWählen("Kaputt", "kaputt.jpg"))
        Assert.Equal(Global.FotoBeschriften.My.Resources.Lesefehler.Size, BOri.Size)
    End Sub

End Class
