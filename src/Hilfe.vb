''' <summary>Help: the text of topic hilfecode in the current language.</summary>
Public Class Hilfe
    Inherits Form
    ''' <summary>
    ''' Read-only multiline box that fills the whole client area and shows the help text of the
    ''' current topic, with a vertical scroll bar for long topics.
    ''' </summary>
    Friend WithEvents HilfeText As New TextBox()

    Public Sub New()
        HilfeText.Multiline = True
        HilfeText.ReadOnly = True
        HilfeText.BackColor = SystemColors.Window
        HilfeText.ScrollBars = ScrollBars.Vertical
        HilfeText.Dock = DockStyle.Fill
        Controls.Add(HilfeText)
        ClientSize = New Size(520, 460)
        ' A manual start position keeps the Top and Left values set in Hilfe_Load; otherwise
        ' Windows would place the window itself.
        StartPosition = FormStartPosition.Manual
        ShowInTaskbar = False
    End Sub

    Private Sub Hilfe_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ScaleFont(Me)
        ' Centres the window over Rahmen from both forms' outer sizes, e.g. Rahmen.Top 100,
        ' Rahmen.Height 800 and Height 460 give Top = 100 + 0.5 * 340 = 270.
        Top = CInt(Rahmen.Top + 0.5 * (Rahmen.Height - Height))
        Left = CInt(Rahmen.Left + 0.5 * (Rahmen.Width - Width))
        SpracheAnpassen()
    End Sub

    ''' <summary>
    ''' Reads deutsch and hilfecode afresh on each call, so calling it again updates both the title
    ''' and the text.
    ''' </summary>
    Public Sub SpracheAnpassen()
        If deutsch Then Text = "Hilfe" Else Text = "Help"
        ' The topic strings break lines with vbLf alone, which a multiline TextBox does not show
        ' as a new line, so each one becomes vbCrLf before display.
        HilfeText.Text = HilfeZuThema(hilfecode).Replace(vbLf, vbCrLf)
        ' Clears any selection and puts the caret at the start, so the text is not shown
        ' highlighted.
        HilfeText.Select(0, 0)
    End Sub

    ''' <summary>
    ''' Maps a topic code to its text in the language chosen by deutsch. Only "0." has text; any
    ''' other code yields a short notice that names it.
    ''' </summary>
    Private Function HilfeZuThema(ByVal code As String) As String
        Select Case code
            Case "0."
                If deutsch Then
                    ' Blank lines (vbLf vbLf) separate the numbered steps, and the steps follow
                    ' the order of work: choose, crop, caption, preview, output.
                    Return PROGNAME & ": Fotos beschriften" & vbLf & vbLf &
                    "1. Foto wählen" & vbLf &
                    "Datei > Bild wählen aus Explorer (Ordnerbaum mit Vorschaubildern) oder aus Liste (Ordnerbaum und Dateiliste). " &
                    "Liegt neben dem Foto eine Korrekturdatei <Foto>_fob.txt, wird der frühere Entwurf wieder geöffnet." & vbLf & vbLf &
                    "2. Zuschneiden" & vbLf &
                    "Lange und kurze Seite des Papiers bestimmen das Seitenverhältnis, die Schnittposition den Ausschnitt. " &
                    "Mit DPI, 'Größe ändern' oder 'Pixel ändern' wird die Ausgabegröße festgelegt." & vbLf & vbLf &
                    "3. Beschriften" & vbLf &
                    "Variante wählen (Kontur, Schatten, Leuchten, 2D-Rahmen, 3D-Rahmen, Sprechblase, Untertitel), Bildtext eingeben " &
                    "(ein bis drei Zeilen), dann Schrift, Fett, Ausrichtung, Textgröße, Text- und Effektfarbe, Effektbreite, " &
                    "Transparenz, Winkel und Position (X und Y in % des Bildes) einstellen. Für die Varianten 4 bis 7 gestalten " &
                    "die Felder unten Rahmen, Blase oder Band. 'Weiterer Text' fügt ein weiteres Textelement hinzu, " &
                    "'Text auswählen' holt ein vorhandenes zum Korrigieren. Unter 'Stile verwalten' lassen sich Einstellungen " &
                    "als Stil speichern und wieder anwenden." & vbLf & vbLf &
                    "4. Vorschau" & vbLf &
                    "'Vorschau' zeigt das fertige Bild in voller Auflösung mit allen Texten." & vbLf & vbLf &
                    "5. Ausgeben" & vbLf &
                    "'Ausgeben' speichert das Bild als JPEG mit der gewählten DPI-Zahl und auf Wunsch die Korrekturdatei, " &
                    "mit der sich der Entwurf später weiter bearbeiten lässt." & vbLf & vbLf &
                    "Tipps: Die Glühlampen zeigen Hinweise, solange die Maustaste gedrückt ist. Mit gedrückter Umschalt- oder " &
                    "Strg-Taste ändern die Drehfelder in feinen Schritten. F1 Hilfe, F2 Lizenz, F7 Protokoll."
                Else
                    ' The English text has the same steps as the German one, so changes to either
                    ' should be made to both.
                    Return PROGNAME & ": captions on photos" & vbLf & vbLf &
                    "1. Choose a photo" & vbLf &
                    "File > choose picture from explorer (folder tree with thumbnails) or from list (folder tree and file list). " &
                    "When a correction file <photo>_fob.txt lies beside the photo, the earlier design is opened again." & vbLf & vbLf &
                    "2. Crop" & vbLf &
                    "The long and short side of the paper set the aspect ratio, the cut position sets the part of the photo. " &
                    "DPI, 'Change size' or 'Change pixels' set the output size." & vbLf & vbLf &
                    "3. Caption" & vbLf &
                    "Choose a variant (contour, shadow, glow, 2D frame, 3D frame, speech bubble, subtitle), type the image text " &
                    "(one to three lines), then set font, bold, alignment, text size, text and effect colour, effect width, " &
                    "transparency, angle and position (X and Y in % of the picture). For variants 4 to 7 the fields below design " &
                    "the frame, bubble or band. 'Further text' adds another text element, 'Choose text' takes an existing one " &
                    "to correct it. 'Manage styles' saves settings as a style and applies them again." & vbLf & vbLf &
                    "4. Preview" & vbLf &
                    "'Preview' shows the finished picture at full resolution with all texts." & vbLf & vbLf &
                    "5. Output" & vbLf &
                    "'Output' saves the picture as JPEG with the chosen DPI and, if wanted, the correction file that lets you " &
                    "go on with the design later." & vbLf & vbLf &
                    "Tips: the bulbs show hints while the mouse button is held. With Shift or Ctrl held the spin boxes change in " &
                    "fine steps. F1 help, F2 licence, F7 log."
                End If
            Case Else
                ' An unknown code, e.g. "3.", gives "There is no help on topic 3." rather than an
                ' empty box.
                If deutsch Then Return "Zum Thema " & code & " gibt es keine Hilfe." Else Return "There is no help on topic " & code & "."
        End Select
    End Function

End Class
