''' <summary>
''' End-to-end tests of writing a photo out. Each test makes a photo with Foto and selects it with
''' FotoWählen. It then drives the main window through its controls and buttons, and answers the
''' output dialog in the handler given to Meldungen. Afterwards it checks the written JPEG's size,
''' resolution and caption pixels, the correction file's lines, and the design that comes back when
''' the photo is opened again and the stored design reopened. The steps read and set shared program
''' state (TPa, ITe, D2a and the like) directly, so they must run in the order written. The
''' "Programm" collection keeps xUnit from running these tests in parallel with the other classes
''' that share that state.
''' </summary>
<Collection("Programm")>
Public Class AusgabeTests

    ''' <summary>Pixels in r whose green differs from the photo's green (128) by more than 60.</summary>
    Private Shared Function Beschriftet(ByVal b As Bitmap, ByVal r As Rectangle) As Integer
        Dim n As Integer = 0
        ' Rectangle's Bottom and Right lie one past the last pixel, hence the "- 1" in both loops.
        For y As Integer = r.Top To r.Bottom - 1
            For x As Integer = r.Left To r.Right - 1
                ' The difference is taken on Integer, so a green of 0 gives 128 and a green of 255
                ' gives 127, and both count. Any green from 68 to 188 is taken as photo and left
                ' out of the count.
                If Math.Abs(CInt(b.GetPixel(x, y).G) - 128) > 60 Then n += 1
            Next
        Next
        Return n
    End Function

    ' J7, J8, J9, J10
    <Fact>
    Public Sub Ausgabe_schreibt_JPEG_mit_neuer_Groesse_DPI_beiden_Texten_und_Korrekturdatei()
        Dim f As Rahmen = Hauptfenster
        ' A 600 by 400 photo. With its long side set to 900 pixels below, the output must keep the
        ' 3:2 aspect and come out 900 by 600, as asserted after writing.
        Foto("Ausgabe", "foto.jpg", 600, 400)
        FotoWählen("Ausgabe", "foto.jpg")
        f.LANG.Value = 15
        f.KURZ.Value = 10
        ' Choosing to change the pixels lets PxLangNeu set the output's long side and DPI its
        ' resolution; the size and HorizontalResolution checks depend on both.
        f.OptionPixelÄndern.Checked = True
        f.DPI.Value = 150
        f.PxLangNeu.Text = "900"
        ' The first action builds two elements and opens the output dialog. The second handler
        ' answers that dialog, and m receives the messages Meldungen gathered meanwhile.
        Dim m As List(Of String) = Meldungen(Sub()
                                                  f.VarBesch.SelectedIndex = 0
                                                  ' vbLf alone is typed here, the bare line feed a
                                                  ' text box gives under Mono.
                                                  f.BildText.Text = "Erster" & vbLf & "Zeile"
                                                  f.PosX.Value = 0
                                                  f.PosY.Value = 0
                                                  f.Vorschau_B.PerformClick()
                                                  ' Starts a second element, so the following settings
                                                  ' belong to element 2 while element 1 keeps its text
                                                  ' and position.
                                                  f.WeitererText_B.PerformClick()
                                                  f.VarBesch.SelectedIndex = 5
                                                  f.BildText.Text = "Zweiter"
                                                  f.PosX.Value = 100
                                                  f.PosY.Value = 100
                                                  f.Vorschau_B.PerformClick()
                                                  f.Ausgeben_B.PerformClick()
                                              End Sub,
                                              Sub(d)
                                                  Dim a As BildAusgeben = CType(d, BildAusgeben)
                                                  a.Option1.Checked = True
                                                  a.Option2.Checked = True
                                                  ' The name differs from the photo's, so the photo
                                                  ' itself is not overwritten and the result can be
                                                  ' opened separately below.
                                                  a.Dateiname.Text = "neu.jpg"
                                                  ' Asks for the correction file "foto_fob.txt" beside
                                                  ' the photo, which the reopening at the end of the
                                                  ' test needs.
                                                  a.KorrDatWrite.Checked = True
                                                  a.Ok.PerformClick()
                                              End Sub)
        Assert.Empty(m)
        ' Both elements must still be counted after output.
        Assert.Equal(2, ITe)
        ' The line break typed (a bare line feed under Mono) keeps the caption on one line of the file.
        Assert.Contains("TP.Bildtext=Erster|Zeile", File.ReadAllLines(Path.Combine(Heim, "Ausgabe", "foto_fob.txt")))
        Using aus As New Bitmap(Path.Combine(Heim, "Ausgabe", "neu.jpg"))
            Assert.Equal(New Size(900, 600), aus.Size)
            Assert.Equal(150.0F, aus.HorizontalResolution)
            ' The first caption, placed at 0,0, must mark at least 300 pixels in the upper-left
            ' quarter of the 900 by 600 result.
            Assert.InRange(Beschriftet(aus, New Rectangle(0, 0, 450, 300)), 300, Integer.MaxValue)
            Assert.InRange(Beschriftet(aus, New Rectangle(450, 300, 450, 300)), 300, Integer.MaxValue)
            ' The upper-right corner must stay almost plain photo (at most 10 marked pixels), so
            ' neither caption spreads across the whole picture.
            Assert.InRange(Beschriftet(aus, New Rectangle(650, 0, 250, 80)), 0, 10)
        End Using
        ' Reopened, the design has both lines and the later element.
        FotoWählen("Ausgabe", "foto.jpg", DialogResult.Yes)
        Assert.Equal(2, ITe)
        ' The line stored as "Erster|Zeile" comes back with vbCrLf, not with the vbLf that was
        ' typed.
        Assert.Equal("Erster" & vbCrLf & "Zeile", TPa(1).Bildtext)
        Assert.Equal("Zweiter", TPa(2).Bildtext)
    End Sub

    ' J10
    <Fact>
    Public Sub Korrekturdatei_bringt_zwei_Elemente_jeder_Rahmenart_zurueck()
        Dim f As Rahmen = Hauptfenster
        ' Two rounds, each with its own folder. Element 1 gets variant 4 or 6 and element 2 gets
        ' variant 5 or 7, so each of the four frame kinds checked below is covered once.
        For Each paar As Integer() In {New Integer() {4, 5}, New Integer() {6, 7}}
            Dim ordner As String = "Korrektur" & paar(0)
            Foto(ordner, "f.jpg", 800, 400)
            FotoWählen(ordner, "f.jpg")
            f.LANG.Value = 20
            f.KURZ.Value = 10
            f.SchnittPos.Value = 30
            ' Sets the element count and arrays directly, bypassing the controls, so every field
            ' can hold a non-default value whose round trip is then checked.
            ITe = 2
            For i As Integer = 1 To 2
                ' Fractional sizes, a negative angle and a colour that differs per element (blue
                ' 31 and 32) make a lost fraction or swapped elements show up in the comparison.
                TPa(i) = New TextParameter With {.Variante = paar(i - 1), .Bildtext = "Text " & i & vbCrLf & "Zeile zwei", .Fontname = ERSATZFONT,
                    .Ausrichtung = 2, .Textpos = New Point(10 * i, 20 * i), .Fontstil = FontStyle.Bold, .Textgröße = 45.5F, .Textfarbe = Color.FromArgb(10, 20, 30 + i),
                    .Effektbreite = 12.5F, .Effektfarbe = Color.FromArgb(40, 50, 60), .Transparenz = 77, .Winkel = -15, .DeltaY = 7, .Tuning = "5/-5/20"}
                ' All four frame kinds are filled for both elements, although only the kind
                ' matching the element's variant is expected to survive the round trip.
                D2a(i) = New Rahmen2D With {.Variante = 9, .Muster = 33, .Randfarbe = Color.FromArgb(1, 2, 3), .Randbreite = 6, .HFarbe = True, .Füllfarbe = Color.FromArgb(4, 5, 6), .Transparenz = 99}
                D3a(i) = New Rahmen3D With {.Variante = 7, .Muster = 40, .Farbton = 200, .KFarbe = True, .HFarbe = True, .Füllfarbe = Color.FromArgb(7, 8, 9), .Transparenz = 98}
                SBa(i) = New RahmenBand With {.Variante = 3, .Muster = 30, .Randfarbe = Color.FromArgb(11, 12, 13), .Randbreite = 11, .HFarbe = True, .Arrange = 8, .Füllfarbe = Color.FromArgb(14, 15, 16), .Transparenz = 97}
                UTa(i) = New RahmenBand With {.Variante = 2, .Muster = 31, .Randfarbe = Color.FromArgb(17, 18, 19), .Randbreite = 9, .HFarbe = True, .Arrange = 1, .Füllfarbe = Color.FromArgb(20, 21, 22), .Transparenz = 96}
            Next
            ' The expected values are held in zero-based arrays, hence the i - 1 in the comparison
            ' loop.
            Dim tp As TextParameter() = {TPa(1), TPa(2)}
            Dim d2 As Rahmen2D() = {D2a(1), D2a(2)}, d3 As Rahmen3D() = {D3a(1), D3a(2)}
            Dim sb As RahmenBand() = {SBa(1), SBa(2)}, ut As RahmenBand() = {UTa(1), UTa(2)}
            ' Writes the correction file directly, without the output dialog; no message may
            ' appear.
            Assert.Empty(Meldungen(Sub() f.FOBAusgeben()))

            ' The user changes the paper and element 1, then opens the photo again and reopens the design.
            f.LANG.Value = 15
            ' Element 1 is changed through the correction path before reopening, so the comparison
            ' proves the stored file, not the live state, is what comes back.
            f.ElementKorrigieren(1)
            f.m_ParameterZurücksetzen.PerformClick()
            f.BildText.Text = "geändert"
            Dim m As List(Of String) = FotoWählen(ordner, "f.jpg", DialogResult.Yes)
            ' Exactly one message may appear: the question about the correction file, in German
            ' with vbCrLf between its sentences.
            Assert.Equal({"Zu f.jpg gibt es eine Korrekturdatei." & vbCrLf & "Soll der gespeicherte Entwurf wieder geöffnet werden?"}, m)
            Assert.Equal("Reproduzieren", Modus)
            Assert.Equal(2, ITe)
            ' The paper was changed to 15 above, so 20 here shows the stored paper size was
            ' restored along with the cut position.
            Assert.Equal({20D, 10D, 30D}, {f.LANG.Value, f.KURZ.Value, f.SchnittPos.Value})
            For i As Integer = 1 To 2
                Assert.Equal(tp(i - 1), TPa(i))
                ' The frame kinds the element's block lacks are the defaults, as for a new element.
                Assert.Equal(If(paar(i - 1) = 4, d2(i - 1), Haupt.D2), D2a(i))
                ' In the first round, element 1 (variant 4) gets back only its 2D frame and
                ' element 2 (variant 5) only its 3D frame; every other kind equals the Haupt
                ' default.
                Assert.Equal(If(paar(i - 1) = 5, d3(i - 1), Haupt.D3), D3a(i))
                Assert.Equal(If(paar(i - 1) = 6, sb(i - 1), Haupt.SB), SBa(i))
                Assert.Equal(If(paar(i - 1) = 7, ut(i - 1), Haupt.UT), UTa(i))
            Next
            ' After reproducing the design, output must be possible at once.
            Assert.True(f.Ausgeben_B.Enabled)
        Next
    End Sub

    ' J9
    <Fact>
    Public Sub Ausgabedialog_prueft_Name_Dateityp_und_Schreibrecht()
        Dim f As Rahmen = Hauptfenster
        Foto("Dialog", "f.jpg", 600, 400)
        FotoWählen("Dialog", "f.jpg")
        ' A folder that can be listed but not written.
        Dim gesperrt As String = Path.Combine(Heim, "Gesperrt")
        ' ln makes a symbolic link to a system folder that can be listed but not written. It is
        ' made only when missing, so later runs reuse it; the test therefore needs a Unix-like
        ' system.
        If Not Directory.Exists(gesperrt) Then Process.Start("ln", "-s /proc/self/fdinfo " & gesperrt).WaitForExit()
        ' Both values are set inside the dialog handler and checked after Meldungen returns.
        Dim vervollständigt As String = "", anfang As Boolean
        Dim m As List(Of String) = Meldungen(Sub()
                                                  f.Vorschau_B.PerformClick()
                                                  f.Ausgeben_B.PerformClick()
                                              End Sub,
                                              Sub(d)
                                                  Dim a As BildAusgeben = CType(d, BildAusgeben)
                                                  a.Option1.Checked = True
                                                  a.VB.treepath = Heim & "\Dialog\Fehlt"
                                                  a.VB.Splitten()
                                                  ' A folder that does not exist must leave the
                                                  ' selection on the tree's first node.
                                                  anfang = a.VB.TV.SelectedNode Is a.VB.TV.Nodes(0)
                                                  a.Dateiname.Text = ""
                                                  ' An empty name gives the first expected message,
                                                  ' and the dialog stays open.
                                                  a.Ok.PerformClick()
                                                  a.Dateiname.Text = "Urlaub.."
                                                  a.Ok.PerformClick()
                                                  ' "Urlaub.." is completed to "Urlaub.jpg" without a
                                                  ' message, since only three messages are expected in
                                                  ' all.
                                                  vervollständigt = a.Dateiname.Text
                                                  a.Dateiname.Text = "Urlaub.png"
                                                  ' A ".png" name gives the second message, as only
                                                  ' ".jpg" is allowed.
                                                  a.Ok.PerformClick()
                                                  a.VB.treepath = Heim & "\Gesperrt\"
                                                  ' Marks the path as chosen by the user before
                                                  ' splitting it, so the locked folder is used as the
                                                  ' target.
                                                  a.VB.treeuser = True
                                                  a.VB.Splitten()
                                                  a.Dateiname.Text = "Urlaub.jpg"
                                                  ' The locked folder gives the third message, which
                                                  ' must start with that folder's path.
                                                  a.Ok.PerformClick()
                                                  ' Cancels only if the refusals left the dialog open.
                                                  If a.Visible Then a.Abbruch.PerformClick()
                                              End Sub)
        Assert.True(anfang)
        Assert.Equal("Urlaub.jpg", vervollständigt)
        Assert.Equal(3, m.Count)
        Assert.Equal("Geben Sie den Name der Ausgabedatei ein oder brechen Sie ab!", m(0))
        Assert.Equal("Es ist nur der Dateityp '.jpg' erlaubt!", m(1))
        Assert.StartsWith("Sie haben kein Schreibrecht für die Ausgabedatei auf " & Heim & "\Gesperrt\", m(2))
        Assert.False(exitok)
        ' None of the attempts may have written a file anywhere under Heim.
        Assert.Empty(Directory.GetFiles(Heim, "Urlaub*", SearchOption.AllDirectories))

        ' A photo at the root of the drive, as the folder tree names it, is saved (Mono cannot write "/\", so the
        ' correction file is refused there).
        BP.TreePath_Ein = Path.GetPathRoot(Heim) & "\"
        ' Messages are not checked here, because the correction file is refused at the drive root;
        ' only the written picture counts.
        Meldungen(Sub() f.Ausgeben_B.PerformClick(), Sub(d)
                                                         Dim a As BildAusgeben = CType(d, BildAusgeben)
                                                         a.VB.treepath = Heim & "\Dialog\"
                                                         a.VB.Splitten()
                                                         a.Dateiname.Text = "Wurzel.jpg"
                                                         a.KorrDatWrite.Checked = True
                                                         a.Ok.PerformClick()
                                                     End Sub)
        Assert.True(File.Exists(Path.Combine(Heim, "Dialog", "Wurzel.jpg")))
    End Sub

    ' J8
    <Fact>
    Public Sub Korrektur_des_ersten_von_zwei_Elementen_aendert_nur_dieses()
        Dim f As Rahmen = Hauptfenster
        Foto("Korrigieren", "f.jpg", 600, 400)
        FotoWählen("Korrigieren", "f.jpg")
        Assert.Empty(Meldungen(Sub()
                                   f.BildText.Text = "Eins"
                                   f.Vorschau_B.PerformClick()
                                   f.WeitererText_B.PerformClick()
                                   f.BildText.Text = "Zwei"
                                   f.Vorschau_B.PerformClick()
                               End Sub))
        ' With two elements, correcting an earlier one must be possible.
        Assert.True(f.Korrigieren_B.Enabled)
        Dim zwei As TextParameter = TPa(2)
        f.ElementKorrigieren(1)
        Assert.True(f.Korrektur.Visible)
        ' Selecting element 1 loads its text into the controls.
        Assert.Equal("Eins", f.BildText.Text)
        ' Writing the correction file on output leaves element 1 the current one.
        Assert.Empty(Meldungen(Sub() f.FOBAusgeben()))
        f.Textgröße.Value = 90
        f.BildText.Text = "Eins neu"
        ' Changes in the controls go straight into element 1's parameters.
        Assert.Equal(90.0F, TPa(1).Textgröße)
        Assert.Equal("Eins neu", TPa(1).Bildtext)
        ' Element 2 must equal its value from before the correction, and the count stays 2.
        Assert.Equal(zwei, TPa(2))
        Assert.Equal(2, ITe)
    End Sub

End Class
