Imports System.IO
Imports System.Drawing.Drawing2D

Partial Public Module Haupt

    ''' <summary>
    ''' Reads the photo into BOri (BWidth, BHeight) and shows it in pb within the box HI/WI/TI/LI.
    ''' A file that cannot be read gives the Lesefehler placeholder as BOri and False.
    ''' </summary>
    Public Function ImageToBild(ByVal pb As PictureBox, ByVal datei As String, ByVal HI As Integer, ByVal WI As Integer, ByVal TI As Integer, ByVal LI As Integer) As Boolean
        ImageToBild = True
        Dim fs As FileStream = Nothing
        Dim img As Image = Nothing
        Try
            ' Über einen Stream gelesen, damit MONO_IOMAP den Pfad umsetzt und die Datei frei bleibt
            fs = New FileStream(datei, FileMode.Open, FileAccess.Read)
            img = Image.FromStream(fs)
            BOri = New Bitmap(img)
        Catch
            BOri = New Bitmap(My.Resources.Lesefehler)          'Platzhalter
            ImageToBild = False
        End Try
        If img IsNot Nothing Then img.Dispose()
        If fs IsNot Nothing Then fs.Dispose()
        BWidth = BOri.Width
        BHeight = BOri.Height
        BildZeigen(pb, BOri, HI, WI, TI, LI)
    End Function

    ''' <summary>
    ''' Cuts the crop ZUSCHNITT of ratio LANG:KURZ out of BOri, in the photo's own orientation
    ''' (landscape photo: landscape crop), placed by SchnittPos (0 = left/top, 100 = right/bottom).
    ''' BArr(0) gets the crop, Bild shows it.
    ''' </summary>
    Public Sub GrafikBeschneiden()
        BP.Lang = Rahmen.LANG.Value
        BP.Kurz = Rahmen.KURZ.Value
        BP.SchnittPos = Rahmen.SchnittPos.Value

        Dim q As Single = BP.Lang / BP.Kurz                     'Breite:Höhe quer
        If BWidth < BHeight Then q = BP.Kurz / BP.Lang          'Breite:Höhe hoch
        Dim w As Integer = BWidth
        Dim h As Integer = BHeight
        If BWidth / BHeight > q Then w = CInt(BHeight * q) Else h = CInt(BWidth / q)

        ' Der Überschuss wird nach SchnittPos links/oben und rechts/unten verteilt.
        ZUSCHNITT = New Rectangle(CInt((BWidth - w) * BP.SchnittPos / 100), CInt((BHeight - h) * BP.SchnittPos / 100), w, h)
        BBBneu = ZUSCHNITT.Size
        BP.DX1 = ZUSCHNITT.Left                                 'Schnitt links
        BP.DX2 = BWidth - ZUSCHNITT.Right                       'Schnitt rechts
        BP.DY1 = ZUSCHNITT.Top                                  'Schnitt oben
        BP.DY2 = BHeight - ZUSCHNITT.Bottom                     'Schnitt unten

        If BArr(0) IsNot Nothing Then BArr(0).Dispose()
        BArr(0) = GetPicturePart(BOri, ZUSCHNITT)
        BildZeigen(Rahmen.Bild, BArr(0), HI, WI, TI, LI)
    End Sub

    ''' <summary>A copy of the part rect of bmp.</summary>
    Public Function GetPicturePart(ByVal bmp As Bitmap, ByVal rect As Rectangle) As Bitmap
        Return bmp.Clone(rect, bmp.PixelFormat)
    End Function

    ''' <summary>
    ''' Fills Gruppe3: pixels and centimetres (at DPI) of the crop's long and short side, and the
    ''' new values. art "P" (new photo or crop) sets the new values to the old ones; otherwise the value
    ''' the user types (LgLangNeu with "Größe ändern", PxLangNeu with "Pixel ändern") stays and
    ''' the other new values follow from it.
    ''' </summary>
    Public Sub LängenUmrechnen(ByVal art As String)
        With Rahmen
            Dim dpi As Single = .DPI.Value
            Dim pxLang As Integer = Math.Max(BBBneu.Width, BBBneu.Height)
            Dim pxKurz As Integer = Math.Min(BBBneu.Width, BBBneu.Height)
            Dim pxNeu As Single                                 'neue Pixel der langen Seite

            If art = "P" Then
                pxNeu = pxLang
            ElseIf .OptionLängeÄndern.Checked Then
                pxNeu = Val(.LgLangNeu.Text.Replace(",", ".")) / 2.54 * dpi
            Else
                pxNeu = Val(.PxLangNeu.Text)
            End If

            ' Die Textfelder lösen ihre Handler nicht aus, solange ladenok aus ist.
            Dim geladen As Boolean = .ladenok
            .ladenok = False
            .PxLangAlt.Text = pxLang
            .PxKurzAlt.Text = pxKurz
            .LgLangAlt.Text = Format(pxLang / dpi * 2.54, "0.00")
            .LgKurzAlt.Text = Format(pxKurz / dpi * 2.54, "0.00")
            ' Das Eingabefeld bleibt beim Tippen unverändert.
            If art = "P" Or .OptionPixelÄndern.Checked Then .LgLangNeu.Text = Format(pxNeu / dpi * 2.54, "0.00")
            If art = "P" Or .OptionLängeÄndern.Checked Then .PxLangNeu.Text = CInt(pxNeu)
            .PxKurzNeu.Text = CInt(pxNeu * pxKurz / pxLang)
            .LgKurzNeu.Text = Format(pxNeu * pxKurz / pxLang / dpi * 2.54, "0.00")
            .ladenok = geladen
        End With
    End Sub

    ''' <summary>
    ''' Sizes pb to the aspect of bmp inside the box HI/WI/TI/LI, centred, and shows a copy of bmp
    ''' at that size.
    ''' </summary>
    Private Sub BildZeigen(ByVal pb As PictureBox, ByVal bmp As Bitmap, ByVal HI As Integer, ByVal WI As Integer, ByVal TI As Integer, ByVal LI As Integer)
        Dim rand As Integer = pb.Width - pb.ClientSize.Width    'Rahmen der PictureBox
        Dim f As Single = Math.Min((WI - rand) / bmp.Width, (HI - rand) / bmp.Height)
        pb.ClientSize = New Size(CInt(bmp.Width * f), CInt(bmp.Height * f))
        pb.Left = LI + (WI - pb.Width) \ 2
        pb.Top = TI + (HI - pb.Height) \ 2
        Dim anzeige As New Bitmap(pb.ClientSize.Width, pb.ClientSize.Height)
        Dim g As Graphics = Graphics.FromImage(anzeige)
        g.InterpolationMode = InterpolationMode.HighQualityBicubic
        g.DrawImage(bmp, 0, 0, anzeige.Width, anzeige.Height)
        g.Dispose()
        pb.Image = anzeige
    End Sub

End Module
