Imports System.Drawing.Imaging

Partial Public Class Rahmen

#Region "Listen, Parameter und Oberfläche"

    ''' <summary>Fills the variant and alignment lists in the current language; the choice is kept.</summary>
    Public Sub ComboFüllen()
        ' Clearing the items resets SelectedIndex to -1, so both choices are saved first and set
        ' again afterwards; on the first fill they are -1 and stay unselected.
        Dim v As Integer = VarBesch.SelectedIndex
        Dim a As Integer = Ausrichtung.SelectedIndex
        VarBesch.Items.Clear()
        Ausrichtung.Items.Clear()
        ' The entries must keep the same order in both languages, since the list index is Variante
        ' - 1 and is exactly the stored Ausrichtung value.
        If deutsch Then
            VarBesch.Items.AddRange(New Object() {"1 Kontur", "2 Schatten", "3 Leuchten", "4 2D-Rahmen", "5 3D-Rahmen", "6 Sprechblase", "7 Untertitel"})
            Ausrichtung.Items.AddRange(New Object() {"Links", "Zentriert", "Rechts"})
        Else
            VarBesch.Items.AddRange(New Object() {"1 Contour", "2 Shadow", "3 Glow", "4 2D frame", "5 3D frame", "6 Speech bubble", "7 Subtitle"})
            Ausrichtung.Items.AddRange(New Object() {"Left", "Centered", "Right"})
        End If
        ' Restoring fires SelectedIndexChanged with the index the element already holds, and
        ' VarBesch_SelectedIndexChanged and Ausrichtung_SelectedIndexChanged treat that as no
        ' change; the -1 fired by Clear is skipped by their "< 0" test.
        VarBesch.SelectedIndex = v
        Ausrichtung.SelectedIndex = a
    End Sub

    ''' <summary>The default values of the group art ("TP": the text element with its frames) into element IT.</summary>
    Public Sub ParDefToArr(ByVal art As String)
        ' Only "TP" is handled; any other art leaves the arrays as they are. For "TP" all five
        ' default groups go into element IT together, so ParZurücksetzen sets TP, D2, D3, SB and
        ' UT before it calls this.
        Select Case art
            Case "TP"
                TPa(IT) = TP : D2a(IT) = D2 : D3a(IT) = D3 : SBa(IT) = SB : UTa(IT) = UT
        End Select
    End Sub

    ''' <summary>Element nr into every control; the handlers do not write back meanwhile.</summary>
    Public Sub ParArrToControls(ByVal nr As Integer)
        ' The handlers write into TPa(IT) only while ladenok is True, so it is switched off while
        ' the controls are filled. The old value is kept so that a call made while loading leaves
        ' ladenok off at the end.
        Dim geladen As Boolean = ladenok
        ladenok = False
        With TPa(nr)
            ' Variante counts from 1 (1 to 7), while the list index counts from 0.
            VarBesch.SelectedIndex = .Variante - 1
            BildText.Text = .Bildtext
            Fontnamen.Text = .Fontname
            ' The font box shows the name in its own font and style.
            Fontnamen.Font = New Font(.Fontname, Fontnamen.Font.Size, .Fontstil)
            ' Only exactly Bold checks the box; any other style shows it unchecked.
            Fontstil.Checked = (.Fontstil = FontStyle.Bold)
            Ausrichtung.SelectedIndex = .Ausrichtung
            Textgröße.Value = CDec(.Textgröße)
            FarbeT.BackColor = .Textfarbe
            Effektbreite.Value = CDec(.Effektbreite)
            FarbeE.BackColor = .Effektfarbe
            ' Transparency is stored as alpha (0 to 255) but shown in percent, so each of the five
            ' groups goes through Prozent.
            Transparenz.Value = Prozent(.Transparenz)
            Winkel.Value = .Winkel
            PosX.Value = .Textpos.X
            PosY.Value = .Textpos.Y
            DeltaY.Value = .DeltaY
        End With
        With D2a(nr)
            Var2D.Value = .Variante : Muster2D.Value = .Muster : Randfarbe2D.BackColor = .Randfarbe
            Randbreite2D.Value = .Randbreite : HFarbe2D.Checked = .HFarbe : Füllfarbe2D.BackColor = .Füllfarbe
            Transparenz2D.Value = Prozent(.Transparenz)
        End With
        With D3a(nr)
            Var3D.Value = .Variante : Muster3D.Value = .Muster : Farbton3D.Value = .Farbton
            KFarbe3D.Checked = .KFarbe : HFarbe3D.Checked = .HFarbe : Füllfarbe3D.BackColor = .Füllfarbe
            Transparenz3D.Value = Prozent(.Transparenz)
        End With
        With SBa(nr)
            VarSB.Value = .Variante : MusterSB.Value = .Muster : RandfarbeSB.BackColor = .Randfarbe
            RandbreiteSB.Value = .Randbreite : HFarbeSB.Checked = .HFarbe : ArrangeSB.Value = .Arrange
            FüllfarbeSB.BackColor = .Füllfarbe : TransparenzSB.Value = Prozent(.Transparenz)
        End With
        With UTa(nr)
            VarUT.Value = .Variante : MusterUT.Value = .Muster : RandfarbeUT.BackColor = .Randfarbe
            RandbreiteUT.Value = .Randbreite : HFarbeUT.Checked = .HFarbe : FüllfarbeUT.BackColor = .Füllfarbe
            TransparenzUT.Value = Prozent(.Transparenz)
        End With
        ' Restored only after every group is in its controls, so no handler ever sees a
        ' half-loaded element.
        ladenok = geladen
    End Sub

    ''' <summary>Transparency in percent as the spinners show it, from the stored alpha.</summary>
    Private Function Prozent(ByVal alpha As Integer) As Decimal
        ' Inverse of the handlers' 2.55 * (100 - percent): alpha 128 gives 100 - 50.196 = 49.80,
        ' rounded to 50; alpha 255 gives 0 and alpha 0 gives 100.
        Return CDec(Math.Round(100 - alpha / 2.55))
    End Function

    ''' <summary>The program's default graphic values into the current element and its controls; the text stays.</summary>
    Public Sub ParZurücksetzen()
        ' ParDefToArr overwrites all of TPa(IT), its text included, so the text is saved before
        ' and put back after. If the element had no text yet, the text in TP stays.
        Dim text As String = TPa(IT).Bildtext
        With TP
            .Variante = 1 : .Fontname = ERSATZFONT : .Ausrichtung = 1 : .Textgröße = 60 : .Fontstil = FontStyle.Regular
            .Textpos = New Point(5, 5) : .Textfarbe = Color.Blue : .Effektbreite = 30 : .Effektfarbe = Color.White
            .Transparenz = 128 : .Winkel = -10 : .DeltaY = 0 : .Tuning = "0/0/0"
        End With
        With D2
            .Variante = 4 : .Muster = 2 : .Randfarbe = Color.FromArgb(0, 125, 0) : .Randbreite = 4
            .HFarbe = False : .Füllfarbe = Color.FromArgb(255, 170, 0) : .Transparenz = 128
        End With
        With D3
            .Variante = 4 : .Muster = 2 : .Farbton = 0 : .KFarbe = False : .HFarbe = False
            .Füllfarbe = Color.FromArgb(255, 170, 0) : .Transparenz = 128
        End With
        With SB
            .Variante = 1 : .Muster = 1 : .Randfarbe = Color.FromArgb(0, 125, 0) : .Randbreite = 6 : .HFarbe = False
            .Arrange = 1 : .Füllfarbe = Color.FromArgb(255, 170, 0) : .Transparenz = 128
        End With
        ' The subtitle defaults start as a copy of the speech bubble values and differ only in
        ' pattern and border width.
        UT = SB
        UT.Muster = 2 : UT.Randbreite = 4
        ' Only element IT gets the defaults; the other elements keep their values.
        ParDefToArr("TP")
        If text IsNot Nothing Then TPa(IT).Bildtext = text
        ' Order matters: first the element into the controls (with the handlers held back), then
        ' the frame box and demo, then the text over the photo from the new values.
        ParArrToControls(IT)
        ZeigeBoxUndDemo()
        TextImBild(IT, "N")
        If deutsch Then WriteProt("Grafikparameter zurückgesetzt", 1, "B") Else WriteProt("Graphic parameters reset", 1, "B")
    End Sub

    ''' <summary>Title, and the main window kept inside the screen.</summary>
    Public Sub OberflächeAnpassen()
        ' MeText keeps the title for other code that sets Text.
        MeText = PROGNAME & " " & PROGVERSION
        Text = MeText
        ' The window only ever shrinks: it must fit within the screen less a margin of RANDABSTAND
        ' on each side, and a smaller window stays as it is.
        Width = Math.Min(Width, SCREENWIDTH - 2 * RANDABSTAND)
        Height = Math.Min(Height, SCREENHEIGHT - 2 * RANDABSTAND)
        ' Mono draws no number in a right-aligned spin box, so there they are left-aligned, and
        ' at times it ignores a typed one, which leaving the box then takes.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then LinksAusrichten(Me)
    End Sub

    ''' <summary>
    ''' Walks the whole control tree depth first, so spin boxes inside groups and frame boxes are
    ''' reached too. Each call adds another Leave handler to every spin box.
    ''' </summary>
    Private Sub LinksAusrichten(ByVal ctrl As Control)
        For Each c As Control In ctrl.Controls
            If TypeOf c Is NumericUpDown Then
                CType(c, NumericUpDown).TextAlign = HorizontalAlignment.Left
                AddHandler c.Leave, AddressOf Zahl_Leave
            End If
            LinksAusrichten(c)
        Next
    End Sub

    ''' <summary>Mono's spin box at times neither reads a typed number nor raises ValueChanged; leaving the box takes it.</summary>
    Private Sub Zahl_Leave(ByVal sender As Object, ByVal e As EventArgs)
        Dim nud As NumericUpDown = CType(sender, NumericUpDown)
        Dim d As Decimal
        ' The typed text is parsed in the current culture. It is set only if it differs, so no
        ' extra ValueChanged is raised. It is clamped to Minimum..Maximum because setting Value
        ' outside that range throws; with Maximum 100 a typed 150 becomes 100. Text that does not
        ' parse is ignored.
        If Decimal.TryParse(nud.Text, d) AndAlso d <> nud.Value Then nud.Value = Math.Max(nud.Minimum, Math.Min(nud.Maximum, d))
    End Sub

    ''' <summary>Every control below ctrl reports its mouse button; a click outside the font list closes it.</summary>
    Public Sub AllObjectsMouseDown(ByVal ctrl As Control)
        ' Every control below ctrl, however deeply nested, gets the handler, so any click anywhere
        ' is seen.
        For Each c As Control In ctrl.Controls
            AddHandler c.MouseDown, AddressOf AllObjects_MouseDown
            AllObjectsMouseDown(c)
        Next
    End Sub

    Private Sub AllObjects_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        ' Keeps the last pressed button in Maustaste for other handlers to read.
        Maustaste = e.Button
        ' Clicks on the list itself or on its button leave it open. LButton_MouseDown then toggles
        ' it.
        If sender IsNot LBox AndAlso sender IsNot LButton Then LBox.Visible = False
    End Sub

    ''' <summary>The start without a photo: a new photo is awaited, the log window as stored.</summary>
    Public Sub NormalerStart()
        Modus = "NeuesFoto"
        BildOk = False
        ' "J" in ProtShow means the log window is shown; the menu tick follows the stored setting.
        m_AnzeigeProtokoll.Checked = (ProtShow = "J")
    End Sub

    Private Sub Rahmen_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' Showing the log window takes the focus, so the main window is activated again after it.
        If ProtShow = "J" Then Protokoll.Show() : Activate()
    End Sub

    ''' <summary>Output, next text and correcting follow a preview; any change disables them again.</summary>
    Public Sub EnableButtons(ByVal an As Boolean)
        ' The menu entries always follow the buttons. Further text also needs a free slot (ITe <
        ' MMAX), and correcting needs more than one element (ITe > 1).
        Ausgeben_B.Enabled = an : m_Ausgeben.Enabled = an
        WeitererText_B.Enabled = an AndAlso ITe < MMAX : m_WeitererText.Enabled = WeitererText_B.Enabled
        Korrigieren_B.Enabled = an AndAlso ITe > 1 : m_Korrigieren.Enabled = Korrigieren_B.Enabled
    End Sub

#End Region

#Region "Vorschau, weiterer Text, Korrektur"

    Private Sub Vorschau_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Vorschau_B.Click, m_Vorschau.Click
        ' The preview can take a while, so the wait cursor is shown until it is done.
        Cursor = Cursors.WaitCursor
        ZeigeVorschau()
        Cursor = Cursors.Default
    End Sub

    ''' <summary>A new element after the last one, starting from the current one's values.</summary>
    Private Sub WeitererText_Click(ByVal sender As Object, ByVal e As EventArgs) Handles WeitererText_B.Click, m_WeitererText.Click
        ' Element numbers run from 1 to MMAX; with no free slot the click does nothing.
        If ITe >= MMAX Then Exit Sub
        ITe += 1
        ' The new element copies the current element IT, not necessarily the last one. With IT = 2
        ' and ITe = 3, element 4 starts from element 2's values.
        TPa(ITe) = TPa(IT) : D2a(ITe) = D2a(IT) : D3a(ITe) = D3a(IT) : SBa(ITe) = SBa(IT) : UTa(ITe) = UTa(IT)
        IT = ITe
        If deutsch Then WriteProt("Weiterer Text Nr. " & IT, 1, "B") Else WriteProt("Further text no. " & IT, 1, "B")
        ' The new element is not a correction, so the correction label is hidden.
        Korrektur.Visible = False
        ParArrToControls(IT)
        ZeigeBoxUndDemo()
        TextImBild(IT, "N")
        ' Output, next text and correcting stay off until the new element has been previewed.
        EnableButtons(False)
    End Sub

    ''' <summary>Lists the elements 1..ITe; the one picked is corrected.</summary>
    Private Sub Korrigieren_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Korrigieren_B.Click, m_Korrigieren.Click
        ' A fresh menu is built on each click, so it always lists the elements 1..ITe with their
        ' current texts.
        Dim menü As New ContextMenuStrip()
        For i As Integer = 1 To ITe
            ' Line breaks become spaces, so each entry stays on one line. Tag holds the element
            ' number for Eintrag_Click.
            Dim eintrag As ToolStripItem = menü.Items.Add(i & ": " & TPa(i).Bildtext.Replace(vbCrLf, " "))
            eintrag.Tag = i
            AddHandler eintrag.Click, AddressOf Eintrag_Click
        Next
        menü.Show(Korrigieren_B, New Point(0, Korrigieren_B.Height))
    End Sub

    Private Sub Eintrag_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Tag is an Object holding the Integer from Korrigieren_Click; it is converted to nr on
        ' the call.
        ElementKorrigieren(CType(sender, ToolStripItem).Tag)
    End Sub

    ''' <summary>Element nr becomes the current one, its values come back into the controls.</summary>
    Public Sub ElementKorrigieren(ByVal nr As Integer)
        ' The element number is not checked; the menu only offers 1..ITe.
        IT = nr
        If deutsch Then WriteProt("Korrektur Text Nr. " & IT, 1, "B") Else WriteProt("Correction of text no. " & IT, 1, "B")
        ParArrToControls(IT)
        ZeigeBoxUndDemo()
        TextImBild(IT, "N")
        ' The label shows that an existing element is being changed, unlike WeitererText_Click,
        ' which hides it.
        Korrektur.Visible = True
        EnableButtons(False)
    End Sub

#End Region

#Region "Sprache"

    Private Sub m_Sprache_Click(ByVal sender As Object, ByVal e As EventArgs) Handles m_Sprache_0.Click, m_Sprache_1.Click
        ' m_Sprache_0 is German; the other entry, m_Sprache_1, gives English.
        deutsch = (sender Is m_Sprache_0)
        ' "0" or "1" is the language code written to the log.
        sprache = IIf(deutsch, "0", "1")
        m_Sprache_0.Checked = deutsch : m_Sprache_1.Checked = Not deutsch
        WriteProt("Sprache=" & sprache, 1, "B")
        SpracheAnpassen()
        ' Each other window sets its own texts; Rahmen's own come first, from SpracheAnpassen.
        Protokoll.SpracheAnpassen() : Vorschau.SpracheAnpassen() : Hilfe.SpracheAnpassen()
        FüllmusterAnp.SpracheAnpassen() : ImportBildExp.SpracheAnpassen() : ImportBildLst.SpracheAnpassen()
    End Sub

    ''' <summary>Rahmen's texts, lists and tip texts in the current language.</summary>
    Public Sub SpracheAnpassen()
        ' Each row holds a target, its German text and its English text. Menu entries are not
        ' Controls, so the rows are typed Object and Text is reached late-bound.
        Dim texte As Object(,) = {
            {Gruppe1, "Beschriftung", "Caption"}, {Gruppe2, "Anpassung des Seitenverhältnisses", "Aspect ratio"},
            {Gruppe3, "Anpassung  der Papiergröße", "Paper size"}, {Label01, "Variante", "Variant"},
            {Label03, "Text", "Text"}, {Label04, "Font", "Font"}, {Label05, "Ausrichtung", "Alignment"},
            {Label06, "Position X/Y in %", "Position X/Y in %"}, {Label07, "Textgröße", "Text size"},
            {Label08, "Effektbreite", "Effect width"}, {Label09, "Winkel ", "Angle "},
            {Label10, "E. Transparenz", "E. transparency"}, {Label11, "Feinjustage Y", "Fine shift Y"},
            {Fontstil, "Fett", "Bold"}, {TextfarbeTP_B, "Textfarbe", "Text colour"}, {Effektfarbe_B, "Effektfarbe", "Effect colour"},
            {Label61, "Lange Seite", "Long side"}, {Label62, "Kurze Seite", "Short side"}, {Label63, "Schnittposition", "Cut position"},
            {Label71, "Pixel", "Pixel"}, {Label72, "Neu", "New"}, {Label73, "DPI", "DPI"}, {Label74, "cm", "cm"}, {Label75, "Neu", "New"},
            {OptionPixelÄndern, "Pixel ändern", "Change pixels"}, {OptionLängeÄndern, "Größe ändern", "Change size"},
            {Demo_B, "Demo", "Demo"}, {Ausgeben_B, "Ausgeben", "Output"}, {Vorschau_B, "Vorschau", "Preview"},
            {WeitererText_B, "Weiterer Text", "Further text"}, {BildWählenExp_B, "Bild wählen ", "Choose picture "},
            {Korrigieren_B, "Text auswählen", "Choose text"}, {Korrektur, "Korrigieren Text", "Correcting text"},
            {Fonts_B, "Schriften", "Fonts"}, {StileVerwalten_B, "Stile verwalten", "Manage styles"}, {Link, "Komponente der", "Component of"},
            {Box2D_, "Design graphische 2D-Kontur", "Design of the 2D contour"}, {Box3D_, "Design graphische 3D-Kontur", "Design of the 3D contour"},
            {BoxSB_, "Design Sprechblasen", "Design of speech bubbles"}, {BoxUT_, "Design Untertitel", "Design of subtitles"},
            {Label21, "Variante", "Variant"}, {Label22, "Füllmuster", "Fill pattern"}, {Label23, "Randbreite", "Border width"},
            {Label24, "Transparenz", "Transparency"}, {Randfarbe2D_B, "Randfarbe", "Border colour"}, {Füllfarbe2D_B, "Füllfarbe", "Fill colour"},
            {HFarbe2D, "Transparente Farbe statt Muster", "Transparent colour, no pattern"},
            {Label31, "Variante", "Variant"}, {Label32, "Füllmuster", "Fill pattern"}, {Label33, "Rahmenfarbton", "Frame hue"},
            {Label34, "Transparenz", "Transparency"}, {KFarbe3D, "Rahmen 2D", "Frame 2D"}, {Füllfarbe3D_B, "Füllfarbe", "Fill colour"},
            {HFarbe3D, "Transparente Farbe statt Muster", "Transparent colour, no pattern"},
            {Label41, "Variante", "Variant"}, {Label42, "Füllmuster", "Fill pattern"}, {Label43, "Randbreite", "Border width"},
            {Label44, "Anordnung", "Arrangement"}, {Label45, "Transparenz", "Transparency"}, {RandfarbeSB_B, "Randfarbe", "Border colour"},
            {FüllfarbeSB_B, "Füllfarbe", "Fill colour"}, {HFarbeSB, "Transp. Farbe statt Muster", "Transp. colour, no pattern"},
            {Label51, "Variante", "Variant"}, {Label52, "Füllmuster", "Fill pattern"}, {Label53, "Randbreite", "Border width"},
            {Label54, "Transparenz", "Transparency"}, {RandfarbeUT_B, "Randfarbe", "Border colour"}, {FüllfarbeUT_B, "Füllfarbe", "Fill colour"},
            {HFarbeUT, "Transparente Farbe statt Muster", "Transparent colour, no pattern"},
            {Hinweis, "Wählen Sie zuerst ein Bild aus (Menü Datei oder 'Bild wählen').", "First choose a picture (menu File or 'Choose picture')."},
            {m_Datei, "&Datei", "&File"}, {m_BildWählenLst, "Bild wählen aus &Liste", "Choose picture from &list"},
            {m_BildWählenExp, "Bild wählen aus &Explorer", "Choose picture from &explorer"}, {m_Demo, "&Demo", "&Demo"},
            {m_Fonts, "&Schriften", "&Fonts"}, {m_Ausgeben, "Bild &ausgeben", "&Output picture"}, {m_Beenden, "&Beenden", "E&xit"},
            {m_Bearbeiten, "&Bearbeiten", "&Edit"}, {m_Vorschau, "&Vorschau", "&Preview"}, {m_WeitererText, "&Weiterer Text", "&Further text"},
            {m_Korrigieren, "Text &Korrigieren", "&Correct text"}, {m_Extras, "&Extras", "&Extras"},
            {m_SchriftartenVerwalten, "Schrift&arten verwalten", "Manage &fonts"}, {m_FüllmusterVerwalten, "Füllmuster &verwalten", "Manage fill &patterns"},
            {m_StileVerwalten, "&Stile verwalten", "Manage &styles"}, {m_Sprache_0, "&Deutsch", "&German"}, {m_Sprache_1, "&Englisch", "&English"},
            {m_AnzeigeProtokoll, "Anzeige &Protokoll", "Show &log"}, {m_FensterRücksetzen, "&Fensterlayout zurücksetzen", "&Reset window layout"},
            {m_ParameterZurücksetzen, "Grafikparameter &zurücksetzen", "Reset &graphic parameters"},
            {m_StileZurücksetzen, "Stile zurücksetzen", "Reset st&yles"}, {m_Fragen, "&?", "&?"}, {m_Lizenz, "&Lizenz", "&Licence"},
            {m_Hilfe, "&Hilfe", "&Help"}, {m_SystemInfo, "&SystemInfo", "&System info"}, {m_Info, "&Info", "&About"}}
        ' Column 1 holds the German text and column 2 the English text.
        Dim spalte As Integer = IIf(deutsch, 1, 2)
        For i As Integer = 0 To texte.GetUpperBound(0)
            ' The late-bound Text works for controls and menu items alike. Every row's first cell
            ' must have a Text property.
            texte(i, 0).Text = texte(i, spalte)
        Next
        ' The lists are refilled in the new language with the same entries selected, which the
        ' list handlers treat as no change.
        ComboFüllen()

        ' The tip texts are set in both languages, whatever the current one.
        TB1TextDE = "Wählen Sie die Variante der Beschriftung: Kontur, Schatten und Leuchten zeichnen den Text mit einem Effekt, die Varianten 4 bis 7 mit einem Rahmen, einer Sprechblase oder einem Untertitelband."
        TB2textDE = "Der Text darf mehrere Zeilen haben. Schrift, Stil, Ausrichtung, Größe und Farben gelten für den ganzen Text. Die Position X/Y gibt die Mitte des Textes in Prozent der Bildbreite und -höhe an."
        TB3textDE = "Das Seitenverhältnis des Papiers bestimmt den Zuschnitt des Fotos. Die Schnittposition verschiebt den Zuschnitt von 0 (Anfang) bis 100 (Ende)."
        TB4textDE = "Der Rahmen um den Text wird mit den Werten dieser Box gezeichnet. Mit '+' passen Sie das Füllmuster an."
        TB5textDE = "Mit DPI und der neuen Länge oder Pixelzahl legen Sie die Größe des ausgegebenen Bildes fest. Der Pfeil übernimmt die neuen Werte."
        TB6textDE = "Mit gedrückter Umschalt- oder Strg-Taste ändern die Drehfelder ihre Werte in feinen Schritten."
        TB7textDE = "Vorschau zeigt das Ergebnis in voller Größe. Danach können Sie einen weiteren Text anlegen, einen Text korrigieren oder das Bild ausgeben."
        TB1TextEN = "Choose the variant of the caption: contour, shadow and glow draw the text with an effect, variants 4 to 7 with a frame, a speech bubble or a subtitle band."
        TB2TextEN = "The text may have several lines. Font, style, alignment, size and colours apply to the whole text. Position X/Y is the centre of the text in percent of the picture's width and height."
        TB3TextEN = "The aspect ratio of the paper decides the crop of the photo. The cut position moves the crop from 0 (start) to 100 (end)."
        TB4TextEN = "The frame around the text is drawn with the values of this box. '+' adjusts the fill pattern."
        TB5textEN = "DPI and the new length or pixel count set the size of the output picture. The arrow takes the new values."
        TB6textEN = "With Shift or Ctrl held down the spinners change their values in fine steps."
        TB7textEN = "Preview shows the result at full size. Then you can add a further text, correct a text or output the picture."
    End Sub

#End Region

End Class
