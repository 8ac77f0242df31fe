' Restores a saved editing state for a chosen picture, sets up the main form once a picture is
' picked, and handles a few menu commands. FOBEinlesen reads a text file of Name=Value lines.
' Picture-wide values go to BP and the form's controls. Per-entry values go into TPa and,
' depending on the frame variant last read, into D2a, D3a, SBa or UTa at index IT. BildGewählt
' loads the image, enables the interface and frees the previous picture's entries, then, depending
' on Modus, either starts a fresh entry 1 or calls FOBEinlesen and shows the entries it rebuilt.
' Both methods share form-level state (IT, ITe, BP, the parameter arrays, BArr), so the order of
' calls in BildGewählt matters.
Imports System.IO
Imports System.Drawing.Drawing2D
Imports Microsoft
Imports System.Drawing.Text

Partial Public Class Rahmen
    Inherits System.Windows.Forms.Form

#Region "Einlesen, Foto, Menüs"

    ''' <summary>
    ''' The file name is BP.TreePath_Ein plus the image name without its extension plus "_fob.txt",
    ''' so "Urlaub.jpg" is read from "Urlaub_fob.txt" in the same folder. Lines before the first
    ''' "Nr" line write to whatever IT the caller set. Any exception (missing file, a bad number, a
    ''' line without "=") ends reading, but values already applied stay in place.
    ''' </summary>
    Private Sub FOBEinlesen() 'liest einen frühreren Bearbeitungsstand
        ' Declared outside the Try so the Catch block can close the reader when reading fails
        ' part-way.
        Dim StrReader As System.IO.StreamReader = Nothing

        Try
            Dim TextFile As String = BP.TreePath_Ein & System.IO.Path.GetFileNameWithoutExtension(BP.Name_Ein) & "_fob.txt" 'Dateinamen
            StrReader = New System.IO.StreamReader(TextFile) 'Bearbeitungsdatei

            Dim Line As String = ""     'gelesene Tetzeile 
            Dim Text() As String        'Kompo0nenten
            Dim VName As String         'Parametername 
            Dim PValue As String        'Parameterwert
            Dim Rahmen As Integer       'Rahmennummer

            If deutsch Then Kom = "Korrekturdatei wird eingelesen" Else Kom = "Correction file is read" 'Kommentar
            WriteProt(Kom, Stufe:=0, TH:="B")  'Kommentar loggen

            ' Resetting the angle first means a file without a BP.Winkel line yields 0 rather than
            ' the previous picture's angle.
            BP.Winkel = 0   'Winkel löschen

            Do
                Line = StrReader.ReadLine()                 'Fotodaten einlesen
                If Line Is Nothing Then Exit Do
                ' Blank lines are skipped; a non-blank line without "=" makes Text(1) throw, which
                ' ends the whole read through the Catch block.
                If Line = "" Then Continue Do
                ' The split is at every "=", and only the first two parts are used, so
                ' "TP.Bildtext=a=b" gives the value "a" and drops the rest.
                Text = Line.Split(CType("=", Char))         'in Komponenten zerlegen
                VName = Text(0)                             'Parametername 
                PValue = Text(1)                            'Parameterwert

                ' Each line is tested against every name below; names are compared exactly and
                ' case-sensitively, and a line whose name matches none is ignored without a
                ' message.
                If VName = "BP.Winkel" Then BP.Winkel = CType(PValue, Integer)
                If VName = "BP.Lang" Then LANG.Value = CType(PValue, Decimal)
                If VName = "BP.Kurz" Then KURZ.Value = CType(PValue, Decimal)
                If VName = "BP.SchnittPos" Then SchnittPos.Value = CType(PValue, Decimal)
                If VName = "BP.DX1" Then BP.DX1 = CType(PValue, Single)
                If VName = "BP.DX2" Then BP.DX2 = CType(PValue, Single)
                If VName = "BP.DY1" Then BP.PixelNeu = CType(PValue, Integer)
                If VName = "BP.DY2" Then BP.SKALD = CType(PValue, Integer)

                ' Each "Nr" line selects the entry that all following TP, D2, D3, SB and UT lines
                ' write to, so it must come before them. The entry starts from the defaults, as a
                ' new one does; Tuning is reset, so an entry without a TP.Tuning line gets "0/0/0".
                If VName = "Nr" Then
                    IT = CType(PValue, Integer)
                    ParDefToArr("TP")
                    TPa(IT).Tuning = "0/0/0"
                End If
                ' Besides the entry's variant, the local Rahmen decides which of the four frame
                ' blocks below accept lines. It starts at 0, so frame lines before any TP.Variante
                ' are ignored, and it keeps its value into later entries until another TP.Variante
                ' line appears.
                If VName = "TP.Variante" Then
                    TPa(IT).Variante = CType(PValue, Integer)
                    Rahmen = CType(PValue, Integer)
                End If
                ' A "|" in the file stands for a line break, so "Zeile1|Zeile2" becomes two text
                ' lines while the file keeps one line per value.
                If VName = "TP.Bildtext" Then TPa(IT).Bildtext = PValue.Replace("|", vbCrLf)
                If VName = "TP.Fontname" Then
                    ' An unavailable font is not an error: the entry gets ERSATZFONT, the
                    ' replacement is logged and a 1000 Hz beep sounds for 100 ms.
                    If FontExists(PValue) Then
                        TPa(IT).Fontname = PValue
                    Else
                        TPa(IT).Fontname = ERSATZFONT
                        If deutsch Then
                            Kom = "Schriftart '" & PValue & "' ist nicht verfügbar. Ersatzfont: '" & ERSATZFONT & "'"
                        Else
                            Kom = "Font '" & PValue & "' is not available. Replaced by: '" & ERSATZFONT & "'"
                        End If
                        WriteProt(Kom, Stufe:=0, TH:="R") 'Kommentar loggen
                        Console.Beep(1000, 100)
                    End If
                End If
                If VName = "TP.Ausrichtung" Then TPa(IT).Ausrichtung = CType(PValue, Integer)
                If VName = "TP.PosX" Then TPa(IT).Textpos.X = CType(PValue, Integer)
                If VName = "TP.PosY" Then TPa(IT).Textpos.Y = CType(PValue, Integer)
                If VName = "TP.Fontstil" Then
                    ' Only the exact text "Regular" gives a regular font; any other value,
                    ' including "Italic", yields Bold.
                    If PValue = "Regular" Then
                        TPa(IT).Fontstil = FontStyle.Regular
                    Else
                        TPa(IT).Fontstil = FontStyle.Bold
                    End If
                End If
                If VName = "TP.Textgroesse" Then TPa(IT).Textgröße = CType(PValue, Single)
                ' The three comma-separated parts are converted to Short and passed to
                ' Color.FromArgb as red, green and blue, which gives an opaque colour. A part
                ' outside 0 to 255 makes FromArgb throw, and that ends the read.
                If VName = "TP.Textfarbe" Then TPa(IT).Textfarbe = Color.FromArgb(CType(Token(PValue, 1, ","), Short), _
                                                                                  CType(Token(PValue, 2, ","), Short), _
                                                                                  CType(Token(PValue, 3, ","), Short))
                If VName = "TP.Effektbreite" Then TPa(IT).Effektbreite = CType(PValue, Single)
                If VName = "TP.Effektfarbe" Then TPa(IT).Effektfarbe = Color.FromArgb(CType(Token(PValue, 1, ","), Short), _
                                                                                      CType(Token(PValue, 2, ","), Short), _
                                                                                      CType(Token(PValue, 3, ","), Short))
                If VName = "TP.Transparenz" Then TPa(IT).Transparenz = CType(PValue, Integer)
                If VName = "TP.Winkel" Then TPa(IT).Winkel = CType(PValue, Integer)
                If VName = "TP.DeltaY" Then TPa(IT).DeltaY = CType(PValue, Integer)
                ' Tuning is kept as raw text and not checked here.
                If VName = "TP.Tuning" Then TPa(IT).Tuning = PValue       'Tuningeinstellungen
                'Rahmen=4 '------------------------------

                If Rahmen = 4 Then
                    ' Only entries whose TP.Variante is 4 take D2 lines; D2 lines that follow an
                    ' entry of another variant are silently ignored.
                    If VName = "D2.Variante" Then D2a(IT).Variante = CType(PValue, Integer)
                    If VName = "D2.Muster" Then D2a(IT).Muster = CType(PValue, Integer)
                    If VName = "D2.Randfarbe" Then D2a(IT).Randfarbe = Color.FromArgb(CType(Token(PValue, 1, ","), Short), _
                                                                                       CType(Token(PValue, 2, ","), Short), _
                                                                                       CType(Token(PValue, 3, ","), Short))
                    If VName = "D2.Randbreite" Then D2a(IT).Randbreite = CType(PValue, Integer)
                    ' Only the exact text "True" gives True; "true" or any other value gives
                    ' False.
                    If VName = "D2.Hfarbe" Then D2a(IT).HFarbe = CType(IIf(PValue = "True", True, False), Boolean)
                    If VName = "D2.Fuellfarbe" Then D2a(IT).Füllfarbe = Color.FromArgb(CType(Token(PValue, 1, ","), Short), _
                                                                                       CType(Token(PValue, 2, ","), Short), _
                                                                                       CType(Token(PValue, 3, ","), Short))
                    If VName = "D2.Transparenz" Then D2a(IT).Transparenz = CType(PValue, Integer)
                End If

                'Rahmen=5 '--------------------------

                If Rahmen = 5 Then
                    ' Variant 5 takes the D3 lines; the same exact-name and exact-"True" rules
                    ' apply.
                    If VName = "D3.Variante" Then D3a(IT).Variante = CType(PValue, Integer)
                    If VName = "D3.Muster" Then D3a(IT).Muster = CType(PValue, Integer)
                    If VName = "D3.Farbton" Then D3a(IT).Farbton = CType(PValue, Integer)
                    If VName = "D3.KFarbe" Then D3a(IT).KFarbe = CType(IIf(PValue = "True", True, False), Boolean)
                    If VName = "D3.HFarbe" Then D3a(IT).HFarbe = CType(IIf(PValue = "True", True, False), Boolean)
                    If VName = "D3.Fuellfarbe" Then D3a(IT).Füllfarbe = Color.FromArgb(CType(Token(PValue, 1, ","), Short), _
                                                                                       CType(Token(PValue, 2, ","), Short), _
                                                                                       CType(Token(PValue, 3, ","), Short))
                    If VName = "D3.Transparenz" Then D3a(IT).Transparenz = CType(PValue, Integer)
                End If

                'Rahmen=6 '--------------------------

                If Rahmen = 6 Then
                    ' Variant 6 takes the SB lines; the file key SB.Anordnung fills the Arrange
                    ' field.
                    If VName = "SB.Variante" Then SBa(IT).Variante = CType(PValue, Integer)
                    If VName = "SB.Muster" Then SBa(IT).Muster = CType(PValue, Integer)
                    If VName = "SB.Randfarbe" Then SBa(IT).Randfarbe = Color.FromArgb(CType(Token(PValue, 1, ","), Short), _
                                                                                      CType(Token(PValue, 2, ","), Short), _
                                                                                      CType(Token(PValue, 3, ","), Short))
                    If VName = "SB.Randbreite" Then SBa(IT).Randbreite = CType(PValue, Integer)
                    If VName = "SB.HFarbe" Then SBa(IT).HFarbe = CType(IIf(PValue = "True", True, False), Boolean)
                    If VName = "SB.Anordnung" Then SBa(IT).Arrange = CType(PValue, Integer)

                    If VName = "SB.Fuellfarbe" Then SBa(IT).Füllfarbe = Color.FromArgb(CType(Token(PValue, 1, ","), Short), _
                                                                                       CType(Token(PValue, 2, ","), Short), _
                                                                                       CType(Token(PValue, 3, ","), Short))

                    If VName = "SB.Transparenz" Then SBa(IT).Transparenz = CType(PValue, Integer)
                End If

                'Rahmen=7 '--------------------------

                If Rahmen = 7 Then
                    ' Variant 7 takes the UT lines, with the same key mapping as the SB block.
                    If VName = "UT.Variante" Then UTa(IT).Variante = CType(PValue, Integer)
                    If VName = "UT.Muster" Then UTa(IT).Muster = CType(PValue, Integer)
                    If VName = "UT.Randfarbe" Then UTa(IT).Randfarbe = Color.FromArgb(CType(Token(PValue, 1, ","), Short), _
                                                                                      CType(Token(PValue, 2, ","), Short), _
                                                                                      CType(Token(PValue, 3, ","), Short))
                    If VName = "UT.Randbreite" Then UTa(IT).Randbreite = CType(PValue, Integer)
                    If VName = "UT.HFarbe" Then UTa(IT).HFarbe = CType(IIf(PValue = "True", True, False), Boolean)
                    If VName = "UT.Anordnung" Then UTa(IT).Arrange = CType(PValue, Integer)

                    If VName = "UT.Fuellfarbe" Then UTa(IT).Füllfarbe = Color.FromArgb(CType(Token(PValue, 1, ","), Short), _
                                                                                       CType(Token(PValue, 2, ","), Short), _
                                                                                       CType(Token(PValue, 3, ","), Short))

                    If VName = "UT.Transparenz" Then UTa(IT).Transparenz = CType(PValue, Integer)

                End If

            Loop
            ' The reader is closed here only on a normal end; the error path closes it in the
            ' Catch block.
            StrReader.Close()       'alles ok: Datei schliessen
            ' ITe becomes the last Nr read, not the highest. Nr lines in the order 1, 3, 2 leave
            ' ITe at 2, and a file with no Nr line leaves the IT the caller passed in.
            ITe = IT                'Endindex für Textarray

        Catch E As Exception        'Datei nicht gefunden
            ' On failure ITe is not updated, so it keeps the caller's value even though some
            ' entries may already have been overwritten.
            If StrReader IsNot Nothing Then StrReader.Close()
            If deutsch Then Kom = "Fehler bei ParameterFromFile" & vbCrLf & E.Message Else Kom = "Error by ParameterFromFile" & vbCrLf & E.Message     'Kopfinfo
            MessageBox.Show(Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)                    'Meldung
        End Try
    End Sub

    ''' <summary>
    ''' Closes the preview before showing the import window and restores it from the minimized state
    ''' so it comes to the front.
    ''' </summary>
    Private Sub BildWählenE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BildWählenExp_B.Click, m_BildWählenExp.Click 'Bild wählen
        Vorschau.Close()                                                'Vorschau schliessen
        ImportBildExp.Show()                                             'Bild importieren
        ImportBildExp.Focus()                                            'Focus setzen
        ImportBildExp.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Expects BP.TreePath_Ein, BP.Name_Ein and Modus to be set beforehand. A failed image read
    ''' only shows a message; the rest of the setup still runs. The wait cursor is reset both in the
    ''' Catch block and after the Try.
    ''' </summary>
    Sub BildGewählt()

        Me.Cursor = Cursors.WaitCursor                          'Sanduhr einblnden
        Vorschau.Close()                                                'Vorschau schliessen

        Try

            Pfeil.Visible = True                                    'Pfeil aktivieren
            BildOk = True                                           'Bild geladen
            Korrektur.Visible = False                               'Maskierung (=Korrektur) aktivieren
            DeltaY.Value = 0                                        'Verschiebung Rahmen

            Dim Dateiname As String = BP.TreePath_Ein & BP.Name_Ein    'Bild mit Pfad
            ' The file's last write time is stored in AltDate as the picture is loaded.
            AltDate = File.GetLastWriteTime(Dateiname)                  'Datum merken
            FlushMemory()                                               'Bildarrays löschen
            Arbeitsspeicher()                                           'Arbeitsspeicher bekanntmachen
            If Not ImageToBild(Bild, Dateiname, HI, WI, TI, LI) Then    'Lese das Bild. Jedes Array löschen
                If deutsch Then Kom = "Lesefehler bei Datei " & BP.Name_Ein Else Kom = "Read error by file " & BP.Name_Ein
                MessageBox.Show(Kom, "Lesefehler", MessageBoxButtons.OK, MessageBoxIcon.Error)      'Lesefehler melden
            End If

            ' The larger side is always shown first, so a 2000 x 3000 portrait and a 3000 x 2000
            ' landscape both show "3000 x 2000 Pixel".
            If BWidth > BHeight Then                                                                'entzerrtes Bild anzeigen
                Auflösung.Text = BWidth & " x " & BHeight & " Pixel"
            Else
                Auflösung.Text = BHeight & " x " & BWidth & " Pixel"
            End If

            'Menüeinträge aktivieren
            Me.Text = MeText & " " & Dateiname                          'Dateinamen einsetzen
            GrafikBeschneiden()                                         'Bild beschneiden
            Gruppe1.Enabled = True                                      'Buttons aktivieren
            Gruppe2.Enabled = True
            Gruppe3.Enabled = True
            Glühlampe1.Visible = True                                   'Text aktivieren
            Glühlampe2.Visible = True                                   'Text aktivieren
            Glühlampe3.Visible = True                                   'Text aktivieren
            Glühlampe4.Visible = True                                   'Text aktivieren
            Glühlampe5.Visible = True                                   'Text aktivieren
            Glühlampe6.Visible = True                                   'Text aktivieren
            Vorschau_B.Enabled = True                                   'Vorschaueinträge aktivieren
            m_Vorschau.Enabled = True

            ' This runs after the groups are enabled, and StileVerwalten is re-enabled right after
            ' it, so that button and its menu entry stay usable while the others are off.
            EnableButtons(False)                                    'Alle Buttons disablen
            Korrektur.Visible = False                               'Maskierungs-Hinweis löschen
            StileVerwalten_B.Enabled = True                         'Button aktivieren
            m_StileVerwalten.Enabled = True                         'Button aktivieren
            Hinweis.Visible = False                                 'Hinweis löschen

            'Speicher freigeben
            For iy As Integer = 1 To ITe           'alle Bilder außer dem neuen Zuschnitt freimachen
                ' Disposes the bitmaps of entries 1 to ITe of the previous picture while BArr(0)
                ' is kept. It must run before ITe is reset to 1 below, or the old bitmaps would
                ' not be disposed.
                If Not BArr(iy) Is Nothing Then BArr(iy).Dispose()
            Next iy
            ' Clears elements 2 through 99 and keeps 0 and 1, so entry 1 can be reused. Each array
            ' must hold at least 100 elements, or Array.Clear throws.
            Array.Clear(TPa, 2, 98)     'Textarray löschen
            Array.Clear(D2a, 2, 98)     'Textarray löschen
            Array.Clear(D3a, 2, 98)     'Textarray löschen
            Array.Clear(SBa, 2, 98)     'Textarray löschen
            Array.Clear(UTa, 2, 98)     'Textarray löschen

            BOut_A = Nothing            'Ahnenarray löschen

            ' A new photo starts with one entry: IT and ITe are set to 1, entry 1 gets its
            ' defaults and those values are put into the controls before lengths are converted and
            ' the picture is shown.
            If Modus = "NeuesFoto" Then
                IT = 1
                ITe = 1
                ParDefToArr("TP")       'defaultwerte einsetzen
                ParArrToControls(IT)    'Parameter in Controls einsetzen

                LängenUmrechnen("P")    'Längenmaße pixeln

                ZeigeBoxUndDemo()       'neuestes Foto anzeigen
                TextImBild(IT, "N")    'Textpointer auf 1
            End If

            If Modus = "Reproduzieren" Then
                ' Setting both to 1 before reading means lines before the first Nr go to entry 1,
                ' and a file with no Nr line still ends with ITe = 1.
                IT = 1 : ITe = 1                                    'nur Element 1 ist nach dem Löschen noch da
                FOBEinlesen()                                       'Parameter einlesen

                ' This runs after FOBEinlesen, so the crop is taken once with the values just
                ' read.
                BArr(0) = GetPicturePart(BOri, ZUSCHNITT)           'nur 1x beschneiden
                LängenUmrechnen("P")                                'Längenmaße pixeln

                ' After FOBEinlesen, IT holds the last Nr in the file, so the controls show that
                ' entry, not necessarily entry 1.
                ParArrToControls(IT)                                'in Maske einsetzen
                ZeigeBoxUndDemo()                                   'neuestes anzeigen
                TextImBild(IT, "N")                                 'aktuelles Infoelement beschreiben

                ZeigeVorschau()

                ' Only the reproduce path enables all buttons; after a new photo they stay
                ' disabled by the earlier EnableButtons(False).
                EnableButtons(True)                                 'Alle Buttons enablen
            End If

        Catch E As Exception        'Datei nicht gefunden
            ' Errors after the picture is chosen are reported in one message box; the setup steps
            ' that already ran stay in effect.
            If deutsch Then Kom = "Fehler nach Bildauswahl" & vbCrLf & E.Message Else Kom = "Error after selection of image" & vbCrLf & E.Message     'Kopfinfo
            MessageBox.Show(Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)                    'Meldung
            Me.Cursor = Cursors.Default
        End Try

        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Closes the main window as its close box does, so FormClosing writes the settings back.
    ''' </summary>
    Private Sub Beenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_Beenden.Click
        Close()                 'Verlasse das Programm
    End Sub

    Private Sub m_SchriftartenVerwalten_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_SchriftartenVerwalten.Click 'Schriftarten verwalten

        ' ShowDialog blocks until the dialog closes, so the font list is refilled only afterwards
        ' and then reflects fonts added or removed there.
        Schriftarten.ShowDialog()                                       'aufrufen, verweilen
        FontsAuflisten(LBox)                                            'neu füllen

    End Sub

    Private Sub ProgInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_Info.Click
        ProgrammInfo.ShowDialog()                                       'Programminfo anzeigen
    End Sub

    Private Sub m_AnzeigeProtokoll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_AnzeigeProtokoll.Click

        ' Toggles the menu check mark, the log's visibility and ProtShow together, with "J" for
        ' shown and "N" for hidden, so the three always agree.
        If m_AnzeigeProtokoll.Checked = True Then
            m_AnzeigeProtokoll.Checked = False
            Protokoll.Visible = False
            ProtShow = "N"             'Protokoll nicht anzeigen
        Else
            m_AnzeigeProtokoll.Checked = True
            Protokoll.Visible = True
            ProtShow = "J"             'Protokoll  anzeigen
        End If

    End Sub

#End Region

End Class
