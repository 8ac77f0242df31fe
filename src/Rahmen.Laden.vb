' Handles loading of the main form. It initialises the application and starts the log. It then
' reads every saved setting from the registry key Software\FotoBeschriften into shared fields and
' into the settings objects TP, D2, D3, SB and UT, logging each value as it goes. After closing
' the key, it prepares the controls and the off-screen drawing surface, and loads styles and
' parameters into the controls. NormalerStart runs last. With Option Strict Off, the Object values
' that GetValue returns are converted implicitly to each target's type. Any exception jumps to one
' handler that shows a message, and every later step is skipped.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Drawing.Imaging

Partial Public Class Rahmen

    Inherits System.Windows.Forms.Form

#Region "Autostarteigenschaften"

    ''' <summary>
    ''' Handles Me.Load without sender and e parameters, which VB accepts through relaxed delegate
    ''' conversion.
    ''' </summary>
    Private Sub Mybase_Load() Handles Me.Load

        Try

            ' Setzt die Eigenschaften der Anwendung und der Elemente.
            Haupt.Init()

            ' deutsch still holds whatever value it had before this method runs. The stored
            ' Sprache value is applied only further down, so the log header and the "last
            ' settings" line use the earlier language.
            If deutsch Then
                Kom = "Logprotokoll "
            Else
                Kom = "Log protocol "
            End If
            WriteProt(Kom & PROGNAME & " " & PROGVERSION)
            WriteProt(Now)

            ScaleFont(Me)

            Me.Top = RANDABSTAND
            Me.Left = RANDABSTAND

            ' While FormLoad is still True, the picture box's starting size and position are kept
            ' in HI, WI, TI and LI. FormLoad is cleared after the controls are arranged below.
            If FormLoad Then
                HI = Bild.Height
                WI = Bild.Width
                TI = Bild.Top
                LI = Bild.Left
            End If

            FontExists("") ' Liste der vorhandenen Schriften erstellen.

            If deutsch Then
                Kom = "Letzte Einstellungen "
            Else
                Kom = "Last Settings "
            End If

            WriteProt(Kom, 1, "G")

            ' The key is opened writable. Every read below comes from this one key, which is
            ' closed once after the last setting.
            SubKey = rkey.OpenSubKey("Software\FotoBeschriften", True)
            ' The default for FirstDay is today's date as two-digit day, month and year separated
            ' by dots. It applies only when the value is not stored yet.
            Dim datum As String = Date.Now.Date.ToString("dd.MM.yy")
            FirstDay = SubKey.GetValue("FirstDay", datum)
            WriteProt("FirstDay=" & FirstDay)

            ' Empfangene Liz.-Stufe
            LIZLEVEL = SubKey.GetValue("StudioFB", "N")
            WriteProt("LizLevel=" & LIZLEVEL)

            ' Only level "H" disables the licence menu item. The default "N" leaves it enabled.
            If LIZLEVEL = "H" Then m_Lizenz.Enabled = False

            ' Orientierung des Programmfensters
            Orientierung = SubKey.GetValue("Orientierung", "")
            WriteProt("Orientierung=" & Orientierung)

            ProtShow = SubKey.GetValue("ProtShow", "J")
            WriteProt("ProtShow=" & ProtShow)

            RectProt = SubKey.GetValue("RectProt", "")
            WriteProt("RectProt=" & RectProt)

            RectPrev = SubKey.GetValue("RectPrev", "")
            WriteProt("RectPrev=" & RectPrev)

            RectWahlExp = SubKey.GetValue("RectWahlExp", "")
            WriteProt("RectWahlExp=" & RectWahlExp)

            RectWahlLst = SubKey.GetValue("RectWahlLst", "")
            WriteProt("RectWahlLst=" & RectWahlLst)

            'Lade und speichere alle Einstellungen bis "End of Settings"

            BP.TreePath_Ein = SubKey.GetValue("WorkDir", "C:\")
            WriteProt("WorkDir=" & BP.TreePath_Ein)

            ' TestPage-Variante
            varwert = SubKey.GetValue("TPVariante", "1")
            ' TPVariante is a 1-based index into VarBesch.Items, so "1" selects the first entry. A
            ' stored value outside the list's range throws, and the Catch below handles it.
            VarBesch.Text = VarBesch.Items(CInt(varwert) - 1)
            TP.Variante = CInt(varwert)
            WriteProt("TPVariante=" & VarBesch.Text)

            SubNodeSize = SubKey.GetValue("SubNodeSize", "100")
            WriteProt("SubNodeSize=" & SubNodeSize)
            ' The size is also handed to ImportBildExp.VB, so both places start with the same
            ' SubNodeSize.
            ImportBildExp.VB.SubNodeSize = SubNodeSize

            ThumbSize = SubKey.GetValue("ThumbSize", "2")
            WriteProt("ThumbSize=" & ThumbSize)
            SpeedVar = SubKey.GetValue("Speedvar", "S")
            WriteProt("SpeedVar=" & SpeedVar)

            NoCDRom = SubKey.GetValue("NoCDRom", "J")
            WriteProt("NoCDRom=" & NoCDRom)

            Zeilensprung = SubKey.GetValue("Zeilensprung", "1")
            WriteProt("Zeilensprung=" & Zeilensprung)

            BP.TreeUser_Ein = False
            ' A stored path that starts with "*" is flagged as user-chosen. For example,
            ' "*D:\Fotos" becomes "D:\Fotos" with TreeUser_Ein True. An empty stored string makes
            ' Substring(0, 1) throw, which ends up in the Catch.
            If BP.TreePath_Ein.Substring(0, 1) = "*" Then
                BP.TreePath_Ein = BP.TreePath_Ein.Substring(1)
                BP.TreeUser_Ein = True
            End If

            ' A folder that no longer exists falls back to C:\ and loses the user flag.
            If Not Directory.Exists(BP.TreePath_Ein) Then
                BP.TreePath_Ein = "C:\"
                BP.TreeUser_Ein = False
            End If

            ' The output folder defaults to TempPath and follows the same "*" rule. If its folder
            ' is missing, it falls back to C:\, not to TempPath.
            BP.TreePath_Aus = SubKey.GetValue("OutDir", TempPath)
            WriteProt("OutDir=" & BP.TreePath_Aus)

            BP.TreeUser_Aus = False
            If BP.TreePath_Aus.Substring(0, 1) = "*" Then
                BP.TreePath_Aus = BP.TreePath_Aus.Substring(1)
                BP.TreeUser_Aus = True
            End If

            If Not Directory.Exists(BP.TreePath_Aus) Then
                BP.TreePath_Aus = "C:\"
                BP.TreeUser_Aus = False
            End If


            varwert = SubKey.GetValue("Korrekturdatei", "J")
            ' Only exactly "J" turns writing the correction file on. Any other stored text turns
            ' it off.
            KorrDatSchreiben = CBool(IIf(varwert = "J", True, False))
            WriteProt("Korrekturdatei=" & varwert)

            ' Anzeigesprache
            sprache = SubKey.GetValue("Sprache", "0")
            ' From here on, deutsch follows the stored language: "0" means German, anything else
            ' English. The two menu items are kept mutually exclusive.
            deutsch = CBool(IIf(sprache = "0", True, False))

            If sprache = "0" Then
                m_Sprache_0.Checked = True : m_Sprache_1.Checked = False
                deutsch = True
            Else
                m_Sprache_0.Checked = False : m_Sprache_1.Checked = True
                deutsch = False
            End If
            WriteProt("Sprache=" & sprache)


            ' The paper format is stored as two comma-decimal numbers joined by ";". For example,
            ' "15,00;10,00" puts 15,00 into LANG and 10,00 into KURZ. A value with no second part
            ' leaves KURZ empty, and the next line then sets it to 10,00.
            varwert = SubKey.GetValue("Papierformat", "15,00;10,00")
            LANG.Text = Haupt.Token(varwert, 1, ";")
            KURZ.Text = Haupt.Token(varwert, 2, ";")
            If KURZ.Text = "" Then KURZ.Text = "10,00"
            WriteProt("Papierformat=" & varwert)

            ' Translation-Positionierung
            BP.DPos_Ein = SubKey.GetValue("DPos_Ein", 0)
            WriteProt("DPos_Ein=" & BP.DPos_Ein)


            varwert = SubKey.GetValue("UseMyFonts", "N")
            ' Here the test is reversed compared with Korrekturdatei: only "N" means False, and
            ' any other stored text switches own fonts on.
            UseMyFonts = CBool(IIf(varwert = "N", False, True))
            WriteProt("UseMyFonts=" & varwert)


            MyFonts = SubKey.GetValue("MyFonts", "")
            WriteProt("MyFonts=" & MyFonts)

            RectProt = SubKey.GetValue("RectProt", "")
            WriteProt("RectProt=" & RectProt)


            '  TESTPAGE EINZELN
            varwert = SubKey.GetValue("TPVariante", "1")
            VarBesch.Text = VarBesch.Items(CInt(varwert) - 1)
            TP.Variante = CInt(varwert)

            WriteProt("TP_Variante=" & VarBesch.Text, 1)

            ' The default caption is built in the language now in effect and is used only when
            ' TPBildtext is not stored. Its lines are separated by CRLF.
            Dim std_tbt As String
            If deutsch Then
                std_tbt = "Bildtext mit Effekt." & vbCrLf & "Ein bis drei Zeilen" & vbCrLf & "sollten genügen."
            Else
                std_tbt = "Image text with effect." & vbCrLf & "One to three lines" & vbCrLf & "should be enough."
            End If

            varwert = SubKey.GetValue("TPBildtext", std_tbt)
            TP.Bildtext = varwert
            ' For the log, line breaks are shown as " | ". For example, the three default lines
            ' become one line with two separators, while TP.Bildtext keeps its CRLFs.
            varwert = TP.Bildtext.Replace(vbCrLf, " | ")

            WriteProt("TP_Bildtext=" & varwert)

            TP.Ausrichtung = SubKey.GetValue("TPAusrichtung", "1")
            WriteProt("TP_Ausrichtung=" & TP.Ausrichtung)

            TP.Textgröße = SubKey.GetValue("TPTextgröße", "60")
            WriteProt("TP_Textgröße=" & TP.Textgröße)

            varwert = SubKey.GetValue("TPFontstil", "Regular")
            ' Only "Regular" gives FontStyle.Regular. Any other stored text, not just "Bold",
            ' gives FontStyle.Bold.
            TP.Fontstil = CInt(IIf(varwert = "Regular", FontStyle.Regular, FontStyle.Bold))
            WriteProt("TP_FontStil=" & varwert)

            TP.Fontname = SubKey.GetValue("TPFontname", ERSATZFONT)

            ' FontExists checks the name against the font list built earlier by FontExists(""). An
            ' unknown font is replaced by ERSATZFONT, and the style is reset to Regular as well.
            If Not FontExists(TP.Fontname) Then
                TP.Fontname = ERSATZFONT
                TP.Fontstil = FontStyle.Regular
            End If

            Fontnamen.Text = TP.Fontname
            ' The font name box shows its own font in the caption's style, at the box's size.
            Fontnamen.Font = New Font(TP.Fontname, Fontnamen.Font.Size, TP.Fontstil)
            WriteProt("TP_Fontname=" & TP.Fontname)

            TP.Textpos.X = SubKey.GetValue("TPPosX", "5")
            WriteProt("TP_PosX=" & TP.Textpos.X)

            TP.Textpos.Y = SubKey.GetValue("TPPosY", "5")
            WriteProt("TP_PosY=" & TP.Textpos.Y)

            Dim Farbe As Color = Color.Blue
            ' Colours are stored as "R, G, B". With the default Color.Blue the text is "0, 0,
            ' 255". CShort accepts the spaces after the commas. Color.FromArgb gives full opacity
            ' and throws for any part outside 0 to 255.
            varwert = SubKey.GetValue("TPTextfarbe", Farbe.R.ToString & ", " & Farbe.G.ToString & ", " & Farbe.B.ToString)
            Dim ra As Short = CShort(Haupt.Token(varwert, 1, ","))
            Dim rg As Short = CShort(Haupt.Token(varwert, 2, ","))
            Dim rb As Short = CShort(Haupt.Token(varwert, 3, ","))
            TP.Textfarbe = Color.FromArgb(ra, rg, rb)
            WriteProt("TP_Textfarbe=" & varwert)

            TP.Effektbreite = SubKey.GetValue("TPEffektbreite", "30")
            WriteProt("TP_Effektbreite=" & TP.Effektbreite)

            varwert = SubKey.GetValue("TPEffektfarbe", "255,255,255")
            ra = CShort(Haupt.Token(varwert, 1, ","))
            rg = CShort(Haupt.Token(varwert, 2, ","))
            rb = CShort(Haupt.Token(varwert, 3, ","))
            TP.Effektfarbe = Color.FromArgb(ra, rg, rb)
            WriteProt("TP_Effektfarbe=" & varwert)

            TP.Transparenz = SubKey.GetValue("TPTransparenz", 128)
            WriteProt("TP_Transparenz=" & TP.Transparenz)

            TP.Winkel = SubKey.GetValue("TPWinkel", "-10")
            WriteProt("TP_Winkel=" & TP.Winkel)

            TP.DeltaY = SubKey.GetValue("TPDeltaY", "0")
            WriteProt("TP_DeltaY=" & TP.DeltaY)

            ' Tuning is kept as the slash-separated text exactly as stored. It is not split here.
            TP.Tuning = SubKey.GetValue("TPTuning", "0/0/0")
            WriteProt("TP_Tuning=" & TP.Tuning)

            '  RAHMEN 2D

            D2.Variante = SubKey.GetValue("D2Variante", "4")
            WriteProt("D2_Variante=" & D2.Variante, 1)

            D2.Muster = SubKey.GetValue("D2Muster", "2")
            WriteProt("D2_Muster=" & D2.Muster)
            varwert = SubKey.GetValue("D2Randfarbe", "0, 125, 0")
            ra = CShort(Haupt.Token(varwert, 1, ","))
            rg = CShort(Haupt.Token(varwert, 2, ","))

            rb = CShort(Haupt.Token(varwert, 3, ","))
            D2.Randfarbe = Color.FromArgb(ra, rg, rb)
            WriteProt("D2_Randfarbe=" & varwert)

            D2.Randbreite = SubKey.GetValue("D2Randbreite", "4")
            WriteProt("D2_Randbreite=" & D2.Randbreite)

            ' The Boolean fields default to False. A stored value is converted by late binding, so
            ' it must be text that converts to Boolean.
            D2.HFarbe = SubKey.GetValue("D2Hfarbe", False)
            WriteProt("D2_Hfarbe=" & D2.HFarbe)
            varwert = SubKey.GetValue("D2Füllfarbe", "255,170,0")
            ra = CShort(Haupt.Token(varwert, 1, ","))
            rg = CShort(Haupt.Token(varwert, 2, ","))
            rb = CShort(Haupt.Token(varwert, 3, ","))
            D2.Füllfarbe = Color.FromArgb(ra, rg, rb)
            WriteProt("D2_Füllfarbe=" & varwert)

            D2.Transparenz = SubKey.GetValue("D2Transparenz", 128)
            WriteProt("D2_Transparenz=" & D2.Transparenz)

            ' RAHMEN 3D

            D3.Variante = SubKey.GetValue("D3Variante", "4")
            WriteProt("D3_Variante=" & D3.Variante, 1)

            D3.Muster = SubKey.GetValue("D3Muster", "2")
            WriteProt("D3_Muster=" & D3.Muster)
            D3.Farbton = SubKey.GetValue("D3Rahmenfarbton", "0")
            WriteProt("D3_Rahmenfarbton=" & D3.Farbton)

            D3.KFarbe = SubKey.GetValue("D3KFarbe", False)
            WriteProt("D3_KFarbe=" & D3.KFarbe)
            D3.HFarbe = SubKey.GetValue("D3HFarbe", False)
            WriteProt("D3_HFarbe=" & D3.HFarbe)
            varwert = SubKey.GetValue("D3Füllfarbe", "255,170,0")
            ra = CShort(Haupt.Token(varwert, 1, ","))
            rg = CShort(Haupt.Token(varwert, 2, ","))
            rb = CShort(Haupt.Token(varwert, 3, ","))
            D3.Füllfarbe = Color.FromArgb(ra, rg, rb)
            WriteProt("D3_Füllfarbe=" & varwert)

            D3.Transparenz = SubKey.GetValue("D3Transparenz", 128)
            WriteProt("D3_Transparenz=" & D3.Transparenz)

            ' RAHMEN SCHALTFLÄCHE

            SB.Variante = SubKey.GetValue("SBVariante", "1")
            WriteProt("SB_Variante=" & SB.Variante, 1)

            SB.Muster = SubKey.GetValue("SBMuster", "1")
            WriteProt("SB_Muster=" & SB.Muster)

            varwert = SubKey.GetValue("SBRandfarbe", "0, 125, 0")
            ra = CShort(Haupt.Token(varwert, 1, ","))
            rg = CShort(Haupt.Token(varwert, 2, ","))
            rb = CShort(Haupt.Token(varwert, 3, ","))
            SB.Randfarbe = Color.FromArgb(ra, rg, rb)
            WriteProt("SB_Randfarbe=" & varwert)

            SB.Randbreite = SubKey.GetValue("SBRandbreite", 6)
            WriteProt("SB_Randbreite=" & SB.Randbreite)

            SB.HFarbe = SubKey.GetValue("SBHFarbe", False)
            WriteProt("SB_HFarbe=" & SB.HFarbe)

            ' The field is named Arrange, but the registry name is SBAnordnung. A change to either
            ' side must keep the pair matched.
            SB.Arrange = SubKey.GetValue("SBAnordnung", "1")
            WriteProt("SB_Anordnung=" & SB.Arrange)

            varwert = SubKey.GetValue("SBFüllfarbe", "255,170,0")

            ra = CShort(Haupt.Token(varwert, 1, ","))
            rg = CShort(Haupt.Token(varwert, 2, ","))
            rb = CShort(Haupt.Token(varwert, 3, ","))
            SB.Füllfarbe = Color.FromArgb(ra, rg, rb)
            WriteProt("SB_Füllfarbe=" & varwert)

            SB.Transparenz = SubKey.GetValue("SBTransparenz", 128)
            WriteProt("SB_Transparenz=" & SB.Transparenz)

            ' Unterton

            UT.Variante = SubKey.GetValue("UTVariante", "1")
            WriteProt("UT_Variante=" & UT.Variante, 1)

            UT.Muster = SubKey.GetValue("UTMuster", "2")
            WriteProt("UT_Muster=" & UT.Muster)

            varwert = SubKey.GetValue("UTRandfarbe", "0, 125, 0")
            ra = CShort(Haupt.Token(varwert, 1, ","))
            rg = CShort(Haupt.Token(varwert, 2, ","))
            rb = CShort(Haupt.Token(varwert, 3, ","))
            UT.Randfarbe = Color.FromArgb(ra, rg, rb)
            WriteProt("UT_Randfarbe=" & varwert)

            UT.Randbreite = SubKey.GetValue("UTRandbreite", "4")
            WriteProt("UT_Randbreite=" & UT.Randbreite)

            UT.HFarbe = SubKey.GetValue("UTHfarbe", False)
            WriteProt("UT_Hfarbe=" & UT.HFarbe)

            varwert = SubKey.GetValue("UTFüllfarbe", "255,170,0")
            ra = CShort(Haupt.Token(varwert, 1, ","))
            rg = CShort(Haupt.Token(varwert, 2, ","))
            rb = CShort(Haupt.Token(varwert, 3, ","))
            UT.Füllfarbe = Color.FromArgb(ra, rg, rb)
            WriteProt("UT_Füllfarbe=" & varwert)

            UT.Transparenz = SubKey.GetValue("UTTransparenz", 128)
            WriteProt("UT_Transparenz=" & UT.Transparenz)


            If deutsch Then
                Kom = "Ende Einstellungen "
            Else
                Kom = "End of settings "
            End If

            WriteProt(Kom, 0, "G")

            ' The key is closed before any control setup. Nothing after this point reads the
            ' registry.
            SubKey.Close()

            If deutsch Then
                WriteProt("Auswahllisten füllen", 1, "B")
            Else
                WriteProt("Fill selection lists", 1, "B")
            End If

            ComboFüllen()

            ' The form starts with the three groups disabled, the six lamp images hidden, the font
            ' list hidden and the hint shown.
            Gruppe1.Enabled = False
            Gruppe2.Enabled = False
            Gruppe3.Enabled = False

            Glühlampe1.Visible = False
            Glühlampe2.Visible = False
            Glühlampe3.Visible = False
            Glühlampe4.Visible = False
            Glühlampe5.Visible = False
            Glühlampe6.Visible = False

            LBox.Visible = False
            Hinweis.Visible = True

            ' With no border and the hover and press colours equal to ButtonFace, LButton gives no
            ' visual feedback.
            LButton.FlatAppearance.BorderSize = 0
            LButton.FlatAppearance.MouseOverBackColor = SystemColors.ButtonFace
            LButton.FlatAppearance.MouseDownBackColor = SystemColors.ButtonFace

            LButton.Top = Fontnamen.Top
            ' LButton sits against the right edge of the font name box, overlapping it by one
            ' pixel. For example, a box with Left 100 and Width 150 has Right 250, which puts
            ' LButton at Left 249, with the same top and height as the box.
            LButton.Left = Fontnamen.Right - 1
            LButton.Height = Fontnamen.Height
            FormLoad = False

            xchanged = False : ychanged = False
            LBox.Height = 210
            ' All four settings boxes share Bildleiste's position. The 3D, button and undertone
            ' boxes also take the 2D box's width, so each fills the same area.
            Box2D_.Top = Bildleiste.Top : Box2D_.Left = Bildleiste.Left
            Box3D_.Top = Bildleiste.Top : Box3D_.Left = Bildleiste.Left : Box3D_.Width = Box2D_.Width
            BoxSB_.Top = Bildleiste.Top : BoxSB_.Left = Bildleiste.Left : BoxSB_.Width = Box2D_.Width
            BoxUT_.Top = Bildleiste.Top : BoxUT_.Left = Bildleiste.Left : BoxUT_.Width = Box2D_.Width
            Bild.Image = Nothing

            Vorschau_B.Enabled = False : m_Vorschau.Enabled = False : EnableButtons(False)
            WeitererText_B.Enabled = False : m_StileVerwalten.Enabled = False : StileVerwalten_B.Enabled = False

            ' BM0 is a DWi by DHi 32-bit ARGB bitmap. GR0 draws into it with pixel units,
            ' high-quality bicubic scaling and anti-aliased shapes and text.
            BM0 = New Bitmap(DWi, DHi, PixelFormat.Format32bppArgb)
            GR0 = Graphics.FromImage(BM0)

            GR0.PageUnit = GraphicsUnit.Pixel
            GR0.InterpolationMode = InterpolationMode.HighQualityBicubic
            GR0.PixelOffsetMode = PixelOffsetMode.HighQuality
            GR0.CompositingQuality = CompositingQuality.HighQuality
            GR0.TextRenderingHint = TextRenderingHint.AntiAlias
            GR0.SmoothingMode = SmoothingMode.AntiAlias

            FontsAuflisten(LBox)
            ' The tip panel holds its text box with equal margins, also where the form's font
            ' scaling has enlarged the box (Mono's substitute font is wider).
            StileEinlesen() : Tip.Width = TB.Left + TB.Right : Tip.Height = TB.Top + TB.Bottom

            ' These fixed pixel coordinates override the adjustment button's designer position.
            Anpassung_B.Top = 480
            Anpassung_B.Left = 317

            Korrektur.Visible = False

            Bild.Image = Nothing

            ' IT and ITe are set to 1 before the parameter calls below, and ParArrToControls
            ' receives IT.
            IT = 1 : ITe = 1

            ParDefToArr("TP")
            ParArrToControls(IT)

            OberflächeAnpassen()

            ZeigeBoxUndDemo()

            SpracheAnpassen()

            Bild.ZeigeText = False
            Pfeil.Visible = False
            AllObjectsMouseDown(Me)
            hilfecode = curhelp

            ' ladenok becomes True only after every step above has succeeded. The Catch path never
            ' sets it.
            ladenok = True

            If deutsch Then
                Kom = "Programm geladen. "
            Else
                Kom = "Program loaded. "
            End If
            WriteProt(Kom, 0, "G")
            ' NormalerStart runs last, after the "program loaded" line has been logged.
            NormalerStart()

        Catch ex As System.Exception
            ' The Catch closes the key, which may already be closed if the failure came after the
            ' settings were read. The message's language follows deutsch as far as it had been set
            ' when the error occurred. After the message box, the form goes on opening with
            ' whatever had been set before the failure.
            SubKey.Close()

            If deutsch Then
                Kom = "Fehler beim Laden der Form" & vbCrLf & ex.Message
            Else
                Kom = "Error by loading of the form" & vbCrLf & ex.Message
            End If

            MessageBox.Show(Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


#End Region

End Class
