Imports System.Drawing.Text

''' <summary>
''' The "Programm" collection keeps these tests from running in parallel with the other classes that
''' use the same main window and global state.
''' </summary>
<Collection("Programm")>
Public Class ExtrasTests

    ''' <summary>Opens the style manager by its button, does aktion there and closes it.</summary>
    Private Shared Sub Stilfenster(ByVal aktion As Action(Of StileVerwalten))
        ' The style window opens from its button; the handler works in it and then closes it with
        ' its own button. No message may appear.
        Assert.Empty(Meldungen(Sub() Hauptfenster.StileVerwalten_B.PerformClick(),
                               Sub(d)
                                   aktion(CType(d, StileVerwalten))
                                   CType(d, StileVerwalten).Schließen_B.PerformClick()
                               End Sub))
    End Sub

    ''' <summary>The style lines in the styles file, after the program wrote and read it again.</summary>
    Private Shared Function Stildatei() As String()
        ' Writing and then reading back means the returned lines are what a later start of the
        ' program would find.
        StileAusgeben()
        StileEinlesen()
        Return File.ReadAllLines(UserAppDataStile)
    End Function

    ' J11
    <Fact>
    Public Sub Stil_speichern_auf_anderes_Element_anwenden_und_loeschen()
        Dim f As Rahmen = Hauptfenster
        Foto("Stile", "f.jpg", 600, 400)
        FotoWählen("Stile", "f.jpg")
        Assert.Empty(Meldungen(Sub()
                                   ' List index 5 is stored as variant 6, as the "Mein Stil;6;"
                                   ' check below shows; list index 0 likewise is variant 1.
                                   f.VarBesch.SelectedIndex = 5
                                   f.Textgröße.Value = 33
                                   f.ArrangeSB.Value = 5
                               End Sub))
        Stilfenster(Sub(s)
                        s.StilName.Text = "Mein Stil"
                        s.Speichern_B.PerformClick()
                    End Sub)
        ' The style must be in the file exactly once and also in the Stile list.
        Assert.Single(Stildatei(), Function(z) z.StartsWith("Mein Stil;6;"))
        Assert.Contains(Stile, Function(z) z.StartsWith("Mein Stil;"))

        ' A second element with other values: variant index 0, size 70 and arrange value 2.
        Assert.Empty(Meldungen(Sub()
                                   f.Vorschau_B.PerformClick()
                                   f.WeitererText_B.PerformClick()
                                   f.ArrangeSB.Value = 2
                                   f.VarBesch.SelectedIndex = 0
                                   f.Textgröße.Value = 70
                                   f.BildText.Text = "Anderer"
                               End Sub))
        Stilfenster(Sub(s)
                        ' Selecting the style by name in the list, then applying it, works on the
                        ' current element 2.
                        s.Liste.SelectedItem = "Mein Stil"
                        s.Anwenden_B.PerformClick()
                    End Sub)
        Assert.Equal(2, IT)
        ' After applying, both elements produce the same style line, yet element 2 keeps its own
        ' text. The style therefore carries the look and not the caption.
        Assert.Equal(StilZeile("", 1), StilZeile("", 2))
        Assert.Equal(33.0F, TPa(2).Textgröße)
        Assert.Equal("Anderer", TPa(2).Bildtext)
        ' The controls show the style's values at once, not only the stored parameters.
        Assert.Equal(5, f.VarBesch.SelectedIndex)
        Assert.Equal(5D, f.ArrangeSB.Value)
        ' The box of the style's variant is usable at once.
        Assert.True(f.BoxSB_.Visible)
        Assert.True(f.BoxSB_.Enabled)

        Stilfenster(Sub(s)
                        s.Liste.SelectedItem = "Mein Stil"
                        s.Löschen_B.PerformClick()
                    End Sub)
        ' Deleting removes the style from both the file and the in-memory list.
        Assert.DoesNotContain(Stildatei(), Function(z) z.StartsWith("Mein Stil;"))
        Assert.DoesNotContain(Stile, Function(z) z.StartsWith("Mein Stil;"))
    End Sub

    ' J12
    <Fact>
    Public Sub Nur_meine_Schriften_werden_aufgelistet()
        Dim f As Rahmen = Hauptfenster
        Dim meine As String()
        Using ifc As New InstalledFontCollection()
            ' The first two distinct installed family names in alphabetical order. With fewer
            ' fonts installed the array is shorter, and the test still holds.
            meine = ifc.Families.Select(Function(ff) ff.Name).Distinct().OrderBy(Function(n) n).Take(2).ToArray()
        End Using
        Try
            Assert.Empty(Meldungen(Sub() f.m_SchriftartenVerwalten.PerformClick(),
                                   Sub(d)
                                       Dim s As Schriftarten = CType(d, Schriftarten)
                                       For i As Integer = 0 To s.Liste.Items.Count - 1
                                           ' Checks exactly those names and unchecks all others in
                                           ' the font window's list.
                                           s.Liste.SetItemChecked(i, meine.Contains(CStr(s.Liste.Items(i))))
                                       Next
                                       s.NurMeine.Checked = True
                                       s.Ok.PerformClick()
                                   End Sub))
            Assert.True(UseMyFonts)
            ' Only the checked fonts may be offered, in any order, hence the sort before
            ' comparing.
            Assert.Equal(meine, f.LBox.Items.Cast(Of String)().OrderBy(Function(n) n))
        Finally
            ' Restores all fonts and relists them, so later tests in the collection see the full
            ' list even if an assertion failed.
            UseMyFonts = False
            MyFonts = ""
            FontsAuflisten(f.LBox)
        End Try
    End Sub

    ' J15
    <Fact>
    Public Sub Parameter_zuruecksetzen_stellt_Standard_her_und_behaelt_den_Text()
        Dim f As Rahmen = Hauptfenster
        Foto("Zuruecksetzen", "f.jpg", 600, 400)
        FotoWählen("Zuruecksetzen", "f.jpg")
        Assert.Empty(Meldungen(Sub()
                                   f.BildText.Text = "Bleibt"
                                   ' Non-default values for text, variant, size, UT border and
                                   ' transparency, all of which the reset must undo except the
                                   ' text.
                                   f.VarBesch.SelectedIndex = 6
                                   f.Textgröße.Value = 99
                                   f.RandbreiteUT.Value = 10
                                   f.Transparenz.Value = 20
                                   f.m_ParameterZurücksetzen.PerformClick()
                               End Sub))
        Assert.Equal("Bleibt", TPa(IT).Bildtext)
        Assert.Equal("Bleibt", f.BildText.Text)
        ' Variant 1 belongs to list index 0, the same offset of one used when styles are stored.
        Assert.Equal(1, TPa(IT).Variante)
        Assert.Equal(0, f.VarBesch.SelectedIndex)
        Assert.Equal(60.0F, TPa(IT).Textgröße)
        Assert.Equal(60D, f.Textgröße.Value)
        Assert.Equal(4, UTa(IT).Randbreite)
        ' The stored transparency and the control use different scales: 128 in the parameters
        ' shows as 50 in the control.
        Assert.Equal(128, TPa(IT).Transparenz)
        Assert.Equal(50D, f.Transparenz.Value)
    End Sub

    ' J19
    <Fact>
    Public Sub Lizenznummer_wird_abgelehnt_und_Stufe_bleibt()
        Dim f As Rahmen = Hauptfenster
        Dim stufe As String = LIZLEVEL
        Dim zeilen As New List(Of Boolean)
        Dim m As List(Of String) = Meldungen(Sub() f.m_Lizenz.PerformClick(),
                                             Sub(d)
                                                 Dim w As Freischaltung = CType(d, Freischaltung)
                                                 ' All four lines of the product show, in both languages.
                                                 For Each sprache As Boolean In {False, True}
                                                     deutsch = sprache
                                                     w.SpracheAnpassen()
                                                     zeilen.Add(TextRenderer.MeasureText(w.Produkt.Text, w.Produkt.Font).Height <= w.Produkt.Height)
                                                 Next
                                                 ' The licence check refuses this number, so OK must
                                                 ' bring one message and leave the licence level
                                                 ' unchanged.
                                                 w.Lizenz.Text = "1234-5678-9012"
                                                 w.Ok.PerformClick()
                                                 ' Closes the window after the refusal; the main
                                                 ' window and its licence menu entry must be usable
                                                 ' again.
                                                 w.Abbruch.PerformClick()
                                             End Sub)
        Assert.Equal({True, True}, zeilen)
        Assert.Single(m)
        Assert.StartsWith("Die Lizenznummer wurde nicht angenommen", m(0))
        Assert.Equal(stufe, LIZLEVEL)
        Assert.True(f.m_Lizenz.Enabled)
        Assert.True(f.Enabled)
    End Sub

    ' J13
    <Fact>
    Public Sub Fuellmuster_anpassen_und_neues_Muster_setzt_es_zurueck()
        Dim f As Rahmen = Hauptfenster
        Foto("Muster", "f.jpg", 600, 400)
        FotoWählen("Muster", "f.jpg")
        ' List index 3 is a variant whose fill pattern can be adjusted.
        Assert.Empty(Meldungen(Sub() f.VarBesch.SelectedIndex = 3))
        Dim fenster As FüllmusterAnp = Global.FotoBeschriften.My.MyProject.Forms.FüllmusterAnp
        ' The adjustment window is opened once by the button and once by the menu entry, and each
        ' way must behave the same.
        For Each öffnen As Action In {Sub() f.Anpassung_B.PerformClick(), Sub() f.m_FüllmusterVerwalten.PerformClick()}
            Assert.Empty(Meldungen(öffnen))
            ' Fetched again after opening, because My.Forms creates a new default instance once
            ' the old one has been disposed.
            fenster = Global.FotoBeschriften.My.MyProject.Forms.FüllmusterAnp
            Assert.True(fenster.Visible)
            Dim regler As TrackBar() = fenster.Controls.OfType(Of TrackBar)().ToArray()
            Assert.Empty(Meldungen(Sub()
                                       regler(0).Value = 20
                                       ' The first and third sliders are moved and the second is
                                       ' left alone. Tuning therefore reads "20/0/-30": the three
                                       ' slider values joined by slashes.
                                       regler(2).Value = -30
                                   End Sub))
            Assert.Equal("20/0/-30", TPa(IT).Tuning)
            ' A new pattern starts unadjusted and closes the window.
            Assert.Empty(Meldungen(Sub() f.Muster2D.Value += 1))
            Assert.Equal("0/0/0", TPa(IT).Tuning)
            Assert.False(fenster.Visible)
        Next
    End Sub

    ' J15
    <Fact>
    Public Sub Fensterlayout_und_Stile_zuruecksetzen()
        Dim f As Rahmen = Hauptfenster
        Dim p As Protokoll = Global.FotoBeschriften.My.MyProject.Forms.Protokoll
        p.SetBounds(5, 5, 200, 150)
        ' Places the log window off its default place and stores that place as the current one.
        RectProt = RechteckMerken(p, "RectProt")
        f.m_FensterRücksetzen.PerformClick()
        ' Resetting the window layout empties the registry value and moves the window, while
        ' RectProt again matches where the window now is.
        Assert.Equal("", Schlüssel().GetValue("RectProt"))
        Assert.NotEqual(New Rectangle(5, 5, 200, 150), p.Bounds)
        Assert.Equal(Rechteck(p), RectProt)

        ' Answered Yes: the old file is kept as .old and the default styles are read.
        Dim alt As String() = {"Alter Stil;1"}
        File.WriteAllLines(UserAppDataStile, alt)
        Dim exe As String = ExeDataStile
        ' Points the default styles at the copy beside the test assembly; the Finally block
        ' restores the old path even if an assertion fails.
        ExeDataStile = Path.Combine(Path.GetDirectoryName(GetType(Rahmen).Assembly.Location), "FBStile.txt")
        Try
            ' Yes answers the single question; the old styles file must then survive as ".old".
            Dim m As List(Of String) = Meldungen(Sub() f.m_StileZurücksetzen.PerformClick(), antwort:=DialogResult.Yes)
            Assert.Single(m)
            Assert.Equal(alt, File.ReadAllLines(UserAppDataStile & ".old"))
            Assert.Equal(3, Stile.Count)
            ' The loaded styles are the default file's lines without the blank ones.
            Assert.Equal(File.ReadAllLines(ExeDataStile).Where(Function(z) z.Trim() <> ""), Stile)
        Finally
            ExeDataStile = exe
        End Try
    End Sub

End Class
