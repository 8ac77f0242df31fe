Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Partial Public Module Haupt

    ''' <summary>Display-size copy of BArr(0) (made from BKleinQuelle) and the picture last shown in Bild.</summary>
    Private BKlein, BKleinQuelle, BAnzeige As Bitmap

    ''' <summary>Colour of the 3D frames 1..8 when KFarbe is set (the same table as ZeigeDemo_3D).</summary>
    Private ReadOnly KFarben() As Color = {Color.FromArgb(125, 63, 43), Color.FromArgb(31, 106, 95), Color.FromArgb(65, 132, 155), Color.FromArgb(128, 123, 58),
                                           Color.FromArgb(96, 144, 26), Color.FromArgb(82, 149, 137), Color.FromArgb(146, 39, 95), Color.FromArgb(136, 19, 138)}

#Region "Rahmen und Muster"

    ''' <summary>
    ''' 2D frame of element IT around RF: the fill (pattern or HFarbe colour with alpha Transparenz)
    ''' goes to GR1, the contour line (Randbreite * faktor) and the frame art "key" (variants 1..6)
    ''' to GR2. The pattern is scaled to the width of RF0. Rand holds the contour afterwards.
    ''' </summary>
    Public Sub Kontur2D(ByVal BM1 As Bitmap, ByVal GR1 As Graphics, ByVal BM2 As Bitmap, ByVal GR2 As Graphics, ByVal RF As Rectangle, ByVal RF0 As Rectangle, ByVal faktor As Single, ByVal key As String, ByVal modus As String)
        Rand = KonturPfad(D2a(IT).Variante, RF)
        Dim br As Brush
        If D2a(IT).HFarbe Then br = New SolidBrush(Color.FromArgb(D2a(IT).Transparenz, D2a(IT).Füllfarbe)) Else br = Musterpinsel(D2a(IT).Muster, RF0.Width)
        GR1.FillPath(br, Rand)
        br.Dispose()
        ' A pen of width 0 would still draw one pixel.
        If D2a(IT).Randbreite > 0 Then
            Dim pen As New Pen(D2a(IT).Randfarbe, D2a(IT).Randbreite * faktor)
            pen.LineJoin = LineJoin.Round
            GR2.DrawPath(pen, Rand)
            pen.Dispose()
        End If
        ' Frame art exists only for the variants 1..6; GetObject gives Nothing for the others.
        Dim art As Bitmap = CType(My.Resources.ResourceManager.GetObject(key, My.Resources.Culture), Bitmap)
        If art IsNot Nothing Then
            GR2.DrawImage(art, RF)
            art.Dispose()
        End If
    End Sub

    ''' <summary>Contour shape 1..16 of the 2D frames (also the bodies of the speech bubbles) inside RF.</summary>
    Private Function KonturPfad(ByVal v As Integer, ByVal RF As Rectangle) As GraphicsPath
        Dim p As New GraphicsPath
        Dim m As Single = Math.Min(RF.Width, RF.Height)
        Dim cx As Single = RF.X + RF.Width / 2.0F, cy As Single = RF.Y + RF.Height / 2.0F
        Select Case v
            Case 1 : p.AddRectangle(RF)                                                            ' Rechteck
            Case 2 : Ecken(p, RF, 0.2F * m, False)                                                 ' abgerundet
            Case 3 : p.AddEllipse(RF)                                                              ' Ellipse
            Case 4 : p.AddPolygon(Punkte(RF, 0.1, 0, 0.9, 0, 1, 0.25, 1, 0.75, 0.9, 1, 0.1, 1, 0, 0.75, 0, 0.25)) ' Achteck
            Case 5 : Ecken(p, RF, 0.2F * m, True)                                                  ' Ecken nach innen
            Case 6 : p.AddPolygon(Punkte(RF, 0.15, 0, 0.85, 0, 1, 0.5, 0.85, 1, 0.15, 1, 0, 0.5))  ' Sechseck
            Case 7 : p.AddPolygon(Punkte(RF, 0.5, 0, 1, 0.5, 0.5, 1, 0, 0.5))                      ' Raute
            Case 8 : Ecken(p, RF, 0.5F * m, False)                                                 ' Kapsel
            Case 9, 10                                                                             ' Siegel, Wolke
                Dim n As Integer = CInt(IIf(v = 9, 48, 240))
                Dim pts(n - 1) As PointF
                For k As Integer = 0 To n - 1
                    Dim t As Double = 2 * Math.PI * k / n
                    Dim r As Double = CDbl(IIf(v = 9, IIf(k Mod 2 = 0, 1, 0.86), 0.86 + 0.14 * Math.Abs(Math.Sin(7 * t))))
                    pts(k) = New PointF(CSng(cx + RF.Width / 2 * r * Math.Cos(t)), CSng(cy + RF.Height / 2 * r * Math.Sin(t)))
                Next
                p.AddPolygon(pts)
            Case 11                                                                                ' Welle
                Dim pts As New List(Of PointF)
                For k As Integer = 0 To 40
                    pts.Add(New PointF(RF.X + RF.Width * k / 40.0F, CSng(RF.Y + 0.06 * RF.Height * (1 - Math.Cos(k * Math.PI / 10)))))
                Next
                For k As Integer = 40 To 0 Step -1
                    pts.Add(New PointF(RF.X + RF.Width * k / 40.0F, CSng(RF.Bottom - 0.06 * RF.Height * (1 - Math.Cos(k * Math.PI / 10)))))
                Next
                p.AddPolygon(pts.ToArray())
            Case 12 : p.AddPolygon(Punkte(RF, 0.1, 0, 1, 0, 0.9, 1, 0, 1))                         ' Parallelogramm
            Case 13 : p.AddPolygon(Punkte(RF, 0, 0, 0.9, 0, 1, 0.5, 0.9, 1, 0, 1, 0.1, 0.5))       ' Band mit Spitze
            Case 14 : p.AddClosedCurve(Punkte(RF, 0, 0, 0.5, 0.1, 1, 0, 0.9, 0.5, 1, 1, 0.5, 0.9, 0, 1, 0.1, 0.5), 0.3F) ' Kissen
            Case 15 : p.AddPolygon(Punkte(RF, 0, 0, 1, 0, 0.85, 1, 0.15, 1))                        ' Trapez
            Case Else : p.AddBeziers(Punkte(RF, 0, 0.5, 0.3, -0.15, 0.7, -0.15, 1, 0.5, 0.7, 1.15, 0.3, 1.15, 0, 0.5)) ' Linse
        End Select
        p.CloseFigure()
        Return p
    End Function

    ''' <summary>Points given as x, y fractions of RF.</summary>
    Private Function Punkte(ByVal RF As Rectangle, ByVal ParamArray xy() As Single) As PointF()
        Dim pts(xy.Length \ 2 - 1) As PointF
        For i As Integer = 0 To pts.Length - 1
            pts(i) = New PointF(RF.X + xy(2 * i) * RF.Width, RF.Y + xy(2 * i + 1) * RF.Height)
        Next
        Return pts
    End Function

    ''' <summary>Rectangle RF with corners of radius r, rounded outwards or cut inwards (konkav).</summary>
    Private Sub Ecken(ByVal p As GraphicsPath, ByVal RF As Rectangle, ByVal r As Single, ByVal konkav As Boolean)
        Dim d As Single = 2 * r
        If konkav Then
            ' Quarter circles round each corner point, swept the other way.
            p.AddArc(RF.X - r, RF.Y - r, d, d, 90, -90)
            p.AddArc(RF.Right - r, RF.Y - r, d, d, 180, -90)
            p.AddArc(RF.Right - r, RF.Bottom - r, d, d, 270, -90)
            p.AddArc(RF.X - r, RF.Bottom - r, d, d, 0, -90)
        Else
            p.AddArc(RF.X, RF.Y, d, d, 180, 90)
            p.AddArc(RF.Right - d, RF.Y, d, d, 270, 90)
            p.AddArc(RF.Right - d, RF.Bottom - d, d, d, 0, 90)
            p.AddArc(RF.X, RF.Bottom - d, d, d, 90, 90)
        End If
    End Sub

    ''' <summary>
    ''' Inner area of a 3D frame bitmap, offset by x, y: the transparent pixels reached from the
    ''' centre without crossing the frame (alpha from 128). A bitmap without opaque pixels gives its
    ''' whole rectangle.
    ''' </summary>
    Public Function ErzeugePfad3D(ByVal bmp As Bitmap, ByVal x As Integer, ByVal y As Integer) As GraphicsPath
        Dim w As Integer = bmp.Width, h As Integer = bmp.Height
        Dim px() As Integer = Pixel(bmp)
        Dim innen(w * h - 1) As Boolean
        Dim stapel As New Stack(Of Integer)
        stapel.Push((h \ 2) * w + w \ 2)
        While stapel.Count > 0
            Dim i As Integer = stapel.Pop()
            If innen(i) Or ((px(i) >> 24) And &HFF) >= 128 Then Continue While
            innen(i) = True
            If i Mod w > 0 Then stapel.Push(i - 1)
            If i Mod w < w - 1 Then stapel.Push(i + 1)
            If i >= w Then stapel.Push(i - w)
            If i < w * (h - 1) Then stapel.Push(i + w)
        End While
        ' Runs of inner pixels per row; rows with the same runs are joined to one rectangle.
        Dim pfad As New GraphicsPath
        Dim offen As New List(Of Rectangle)
        For zeile As Integer = 0 To h
            Dim runs As New List(Of Rectangle)
            Dim sp As Integer = 0
            While zeile < h AndAlso sp < w
                If innen(zeile * w + sp) Then
                    Dim a As Integer = sp
                    While sp < w AndAlso innen(zeile * w + sp) : sp += 1 : End While
                    runs.Add(New Rectangle(a + x, zeile + y, sp - a, 1))
                Else
                    sp += 1
                End If
            End While
            Dim gleich As Boolean = False
            If runs.Count = offen.Count AndAlso runs.Count > 0 Then
                gleich = True
                For k As Integer = 0 To runs.Count - 1
                    If runs(k).X <> offen(k).X Or runs(k).Width <> offen(k).Width Then gleich = False
                Next
            End If
            If gleich Then
                For k As Integer = 0 To offen.Count - 1
                    offen(k) = New Rectangle(offen(k).X, offen(k).Y, offen(k).Width, offen(k).Height + 1)
                Next
            Else
                For Each r As Rectangle In offen : pfad.AddRectangle(r) : Next
                offen = runs
            End If
        Next
        Return pfad
    End Function

    ''' <summary>The pixels of bmp as 32-bit ARGB values, row by row.</summary>
    Private Function Pixel(ByVal bmp As Bitmap) As Integer()
        Dim bd As BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
        Dim px(bmp.Width * bmp.Height - 1) As Integer
        For zeile As Integer = 0 To bmp.Height - 1
            Marshal.Copy(bd.Scan0 + zeile * bd.Stride, px, zeile * bmp.Width, bmp.Width)
        Next
        bmp.UnlockBits(bd)
        Return px
    End Function

    ''' <summary>A copy of bmp with the hue of every pixel turned by hue degrees; alpha, saturation and lightness stay.</summary>
    Public Function SetHue(ByVal bmp As Bitmap, ByVal hue As Single) As Bitmap
        Dim px() As Integer = Pixel(bmp)
        For i As Integer = 0 To px.Length - 1
            Dim c As Color = Color.FromArgb(px(i))
            If c.A > 0 Then px(i) = HslFarbe(c.A, c.GetHue() + hue, c.GetSaturation(), c.GetBrightness()).ToArgb()
        Next
        Dim neu As New Bitmap(bmp.Width, bmp.Height, PixelFormat.Format32bppArgb)
        Dim bd As BitmapData = neu.LockBits(New Rectangle(0, 0, neu.Width, neu.Height), ImageLockMode.WriteOnly, PixelFormat.Format32bppArgb)
        For zeile As Integer = 0 To neu.Height - 1
            Marshal.Copy(px, zeile * neu.Width, bd.Scan0 + zeile * bd.Stride, neu.Width)
        Next
        neu.UnlockBits(bd)
        Return neu
    End Function

    ''' <summary>Colour from hue (degrees), saturation and lightness (0..1).</summary>
    Private Function HslFarbe(ByVal a As Integer, ByVal h As Double, ByVal s As Double, ByVal l As Double) As Color
        h = ((h Mod 360) + 360) Mod 360
        Dim c As Double = (1 - Math.Abs(2 * l - 1)) * s
        Dim x As Double = c * (1 - Math.Abs((h / 60) Mod 2 - 1))
        Dim m As Double = l - c / 2
        Dim rgb() As Double
        Select Case Math.Floor(h / 60)
            Case 0 : rgb = {c, x, 0}
            Case 1 : rgb = {x, c, 0}
            Case 2 : rgb = {0, c, x}
            Case 3 : rgb = {0, x, c}
            Case 4 : rgb = {x, 0, c}
            Case Else : rgb = {c, 0, x}
        End Select
        Return Color.FromArgb(a, CInt((rgb(0) + m) * 255), CInt((rgb(1) + m) * 255), CInt((rgb(2) + m) * 255))
    End Function

    ''' <summary>
    ''' Speech bubble in rect: body of SBa(IT).Variante (1..8) with a tail pointing to the clock
    ''' hour SBa(IT).Arrange (1..12); the variants 5 and 6 are thought bubbles with small circles.
    ''' </summary>
    Public Function BubblesPath(ByVal rect As Rectangle) As GraphicsPath
        Dim körper() As Integer = {3, 2, 1, 8, 10, 3, 9, 4}     ' contour shape of each bubble variant
        Dim v As Integer = SBa(IT).Variante
        Dim form As GraphicsPath = KonturPfad(körper(v - 1), rect)
        Dim a As Single = rect.Width / 2.0F, b As Single = rect.Height / 2.0F
        Dim cx As Single = rect.X + a, cy As Single = rect.Y + b
        Dim L As Single = b                               ' length of the tail beyond the body
        Dim dx As Double = Math.Sin(SBa(IT).Arrange * Math.PI / 6), dy As Double = -Math.Cos(SBa(IT).Arrange * Math.PI / 6)
        Dim pfad As New GraphicsPath
        If v = 5 Or v = 6 Then
            pfad.AddPath(form, False)
            For i As Integer = 1 To 3
                Dim r As Single = b * (0.24F - 0.06F * i), d As Single = L * (0.35F * i - 0.1F)
                pfad.AddEllipse(CSng(cx + dx * (a + d)) - r, CSng(cy + dy * (b + d)) - r, 2 * r, 2 * r)
            Next
            Return pfad
        End If
        ' The outline in steps of at most 3 pixels. Round the point in the tail's direction the
        ' points closer than the tail's half width give way to its tip.
        form.Flatten()
        Dim ecken() As PointF = form.PathPoints
        Dim pts As New List(Of PointF)
        For i As Integer = 0 To ecken.Length - 1
            Dim p0 As PointF = ecken(i), p1 As PointF = ecken((i + 1) Mod ecken.Length)
            Dim n As Integer = Math.Max(1, CInt(Math.Sqrt((p1.X - p0.X) ^ 2 + (p1.Y - p0.Y) ^ 2) / 3))
            For j As Integer = 0 To n - 1
                pts.Add(New PointF(p0.X + (p1.X - p0.X) * j / n, p0.Y + (p1.Y - p0.Y) * j / n))
            Next
        Next
        Dim ziel As Double = Math.Atan2(dy, dx)
        Dim mitte As Integer = 0
        Dim kleinst As Double = Winkelabstand(pts(0), cx, cy, a, b, ziel)
        For k As Integer = 1 To pts.Count - 1
            Dim abstand As Double = Winkelabstand(pts(k), cx, cy, a, b, ziel)
            If abstand < kleinst Then
                mitte = k
                kleinst = abstand
            End If
        Next
        Dim vor As Integer = mitte, nach As Integer = mitte
        While Nah(pts, vor - 1, mitte, 0.35 * b) : vor -= 1 : End While
        While Nah(pts, nach + 1, mitte, 0.35 * b) : nach += 1 : End While
        Dim umriss As New List(Of PointF)
        For k As Integer = nach + 1 To vor - 1 + pts.Count
            umriss.Add(pts(k Mod pts.Count))
        Next
        umriss.Add(New PointF(CSng(pts(mitte).X + L * dx), CSng(pts(mitte).Y + L * dy)))
        pfad.AddPolygon(umriss.ToArray())
        Return pfad
    End Function

    ''' <summary>How far the direction of p, seen from cx, cy on the ellipse of half axes a, b, lies from the angle ziel.</summary>
    Private Function Winkelabstand(ByVal p As PointF, ByVal cx As Single, ByVal cy As Single, ByVal a As Single, ByVal b As Single, ByVal ziel As Double) As Double
        Return Math.Abs(Math.IEEERemainder(Math.Atan2((p.Y - cy) / b, (p.X - cx) / a) - ziel, 2 * Math.PI))
    End Function

    ''' <summary>Whether point k of pts (counted round the outline) is closer to point mitte than grenze.</summary>
    Private Function Nah(ByVal pts As List(Of PointF), ByVal k As Integer, ByVal mitte As Integer, ByVal grenze As Double) As Boolean
        Dim p As PointF = pts((k + pts.Count) Mod pts.Count)
        Return Math.Sqrt((p.X - pts(mitte).X) ^ 2 + (p.Y - pts(mitte).Y) ^ 2) < grenze
    End Function

    ''' <summary>
    ''' Fill pattern nr (1..24 = P01..P24, 25..48 the same turned by 90 degrees) as a tile of width
    ''' size, with TPa(IT).Tuning "a/b/c" applied: a brightness, b contrast (-100..100), c size in %.
    ''' </summary>
    Public Function ReadPattern(ByVal nr As Integer, ByVal size As Single) As Image
        Dim quelle As Bitmap = CType(My.Resources.ResourceManager.GetObject("P" & Format((nr - 1) Mod 24 + 1, "00"), My.Resources.Culture), Bitmap)
        If nr > 24 Then quelle.RotateFlip(RotateFlipType.Rotate90FlipNone)
        Dim tuning As String = TPa(IT).Tuning & ""
        Dim hell As Single = CSng(Val(Token(tuning, 1, "/"))), kontrast As Single = CSng(Val(Token(tuning, 2, "/"))), größe As Single = CSng(Val(Token(tuning, 3, "/")))
        Dim w As Integer = Math.Max(1, CInt(size * (100 + größe) / 100))
        Dim h As Integer = Math.Max(1, CInt(w * quelle.Height / quelle.Width))
        Dim k As Single = (100 + kontrast) / 100, t As Single = hell / 100 + 0.5F * (1 - k)
        Dim cm As New ColorMatrix(New Single()() {New Single() {k, 0, 0, 0, 0}, New Single() {0, k, 0, 0, 0}, New Single() {0, 0, k, 0, 0}, New Single() {0, 0, 0, 1, 0}, New Single() {t, t, t, 0, 1}})
        Dim muster As New Bitmap(w, h, PixelFormat.Format32bppArgb)
        Dim ia As New ImageAttributes
        Dim g As Graphics = Graphics.FromImage(muster)
        ia.SetColorMatrix(cm)
        ia.SetWrapMode(WrapMode.TileFlipXY)     ' no faded tile edges
        g.InterpolationMode = InterpolationMode.HighQualityBicubic
        g.DrawImage(quelle, New Rectangle(0, 0, w, h), 0, 0, quelle.Width, quelle.Height, GraphicsUnit.Pixel, ia)
        g.Dispose()
        ia.Dispose()
        quelle.Dispose()
        Return muster
    End Function

    ''' <summary>Brush of pattern nr, scaled like ReadPattern(nr, breite) from a tile of demo width.</summary>
    Private Function Musterpinsel(ByVal nr As Integer, ByVal breite As Single) As TextureBrush
        Dim bild As Image = ReadPattern(nr, DWi)
        Dim pinsel As New TextureBrush(bild)
        bild.Dispose()
        pinsel.ScaleTransform(breite / DWi, breite / DWi)
        Return pinsel
    End Function

#End Region

#Region "Text im Bild und Vorschau"

    ''' <summary>Shows in Bild a display-size copy of BArr(0) with the elements 1..ITe (at least up to nr).</summary>
    Public Sub TextImBild(ByVal nr As Integer, ByVal art As String)
        If BArr(0) Is Nothing Then Exit Sub
        Try
            Dim w As Integer = Math.Max(1, Rahmen.Bild.ClientSize.Width), h As Integer = Math.Max(1, Rahmen.Bild.ClientSize.Height)
            ' BKlein is looked at only when it was made from BArr(0).
            Dim skalieren As Boolean = True
            If BKleinQuelle Is BArr(0) Then skalieren = BKlein.Width <> w Or BKlein.Height <> h
            If skalieren Then
                If BKlein IsNot Nothing Then BKlein.Dispose()
                BKlein = Skaliert(BArr(0), w, h)
                BKleinQuelle = BArr(0)
            End If
            Dim neu As New Bitmap(BKlein)
            Dim g As Graphics = Graphics.FromImage(neu)
            AlleElemente(g, w, h, Math.Max(ITe, nr))
            g.Dispose()
            Rahmen.Bild.Image = neu
            If BAnzeige IsNot Nothing Then BAnzeige.Dispose()
            BAnzeige = neu
        Catch ex As Exception
            If deutsch Then Kom = "Fehler bei TextImBild" & vbCrLf & ex.Message Else Kom = "Error by TextImBild" & vbCrLf & ex.Message
            MessageBox.Show(Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>BOut = BArr(0) resized by PixelAnpassung() with all elements, shown in Vorschau.</summary>
    Public Sub ZeigeVorschau()
        Try
            Dim f As Single = Rahmen.PixelAnpassung()
            Dim w As Integer = Math.Max(1, CInt(BArr(0).Width * f)), h As Integer = Math.Max(1, CInt(BArr(0).Height * f))
            If deutsch Then WriteProt("Vorschau " & w & " x " & h & " Pixel, " & ITe & " Element(e)", 1, "B") Else WriteProt("Preview " & w & " x " & h & " pixels, " & ITe & " element(s)", 1, "B")
            Dim alt As Bitmap = BOut
            BOut = Skaliert(BArr(0), w, h)
            Dim g As Graphics = Graphics.FromImage(BOut)
            AlleElemente(g, w, h, ITe)
            g.Dispose()
            Vorschau.Bild.Image = BOut
            If alt IsNot Nothing Then alt.Dispose()
            Vorschau.Show()
            Rahmen.EnableButtons(True)
        Catch ex As Exception
            If deutsch Then Kom = "Fehler bei der Vorschau" & vbCrLf & ex.Message Else Kom = "Error by preview" & vbCrLf & ex.Message
            MessageBox.Show(Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>A 32-bit copy of bmp in w x h pixels.</summary>
    Private Function Skaliert(ByVal bmp As Bitmap, ByVal w As Integer, ByVal h As Integer) As Bitmap
        Dim neu As New Bitmap(w, h, PixelFormat.Format32bppArgb)
        Dim g As Graphics = Graphics.FromImage(neu)
        g.InterpolationMode = InterpolationMode.HighQualityBicubic
        g.PixelOffsetMode = PixelOffsetMode.HighQuality
        g.DrawImage(bmp, New Rectangle(0, 0, w, h))
        g.Dispose()
        Return neu
    End Function

    ''' <summary>Draws the elements 1..bis onto a picture of w x h pixels; IT is restored afterwards.</summary>
    Private Sub AlleElemente(ByVal g As Graphics, ByVal w As Integer, ByVal h As Integer, ByVal bis As Integer)
        Dim merk As Integer = IT
        g.SmoothingMode = SmoothingMode.AntiAlias
        g.InterpolationMode = InterpolationMode.HighQualityBicubic
        g.PixelOffsetMode = PixelOffsetMode.HighQuality
        For i As Integer = 1 To bis
            IT = i
            ZeichneElement(g, w, h, False)
        Next
        IT = merk
    End Sub

    ''' <summary>
    ''' Draws element IT (TPa with its effect or frame) onto a picture of W x H pixels. Sizes count
    ''' on a diagonal of DIANORM, the effect width in fifths. Textpos moves the element's centre over
    ''' the picture so that 0 and 100 % put it flush with the edges; Winkel turns it about its
    ''' centre; DeltaY shifts the text by 1/200 of its height. As demo it stands unturned in the
    ''' middle, shrunk to fit.
    ''' </summary>
    Friend Sub ZeichneElement(ByVal g As Graphics, ByVal W As Integer, ByVal H As Integer, ByVal demo As Boolean)
        Dim tp As TextParameter = TPa(IT)
        Dim s As Single = CSng(Math.Sqrt(W ^ 2 + H ^ 2) / DIANORM)
        Dim gr As Single = tp.Textgröße * s
        Dim e As Single = 0.2F * tp.Effektbreite * s
        Dim ff As New FontFamily(tp.Fontname)
        ' Each line as a path of its own, aligned by its ink width; the lines follow at the font's line spacing.
        Dim zh As Single = gr * ff.GetLineSpacing(tp.Fontstil) / ff.GetEmHeight(tp.Fontstil)
        Dim zeilen As New List(Of GraphicsPath)
        Dim lw As Single = 0
        For Each zeile As String In tp.Bildtext.Replace(vbCrLf, vbLf).Split(CChar(vbLf))
            Dim zp As New GraphicsPath
            zp.AddString(zeile, ff, CInt(tp.Fontstil), gr, New PointF(0, 0), StringFormat.GenericTypographic)
            zeilen.Add(zp)
            lw = Math.Max(lw, zp.GetBounds().Width)
        Next
        Dim lh As Single = zh * zeilen.Count
        ' The text's box is centred on (0, 0).
        Dim box As New RectangleF(-lw / 2, -lh / 2, lw, lh)
        Dim text As New GraphicsPath
        For i As Integer = 0 To zeilen.Count - 1
            Dim zb As RectangleF = zeilen(i).GetBounds()
            Dim m As New Matrix()
            m.Translate(box.X + tp.Ausrichtung * (lw - zb.Width) / 2 - zb.X, box.Y + i * zh - tp.DeltaY * lh / 200)
            zeilen(i).Transform(m)
            m.Dispose()
            ' An empty line has no points, and libgdiplus crashes when such a path is added to an empty one.
            If zeilen(i).PointCount > 0 Then text.AddPath(zeilen(i), False)
        Next
        Dim pad As Single = 0.3F * gr
        Dim RF As Rectangle = Rectangle.Round(RectangleF.Inflate(box, 0.15F * lw + pad, 0.25F * lh + pad))
        Dim RFg As Rectangle = Rectangle.Round(RectangleF.Inflate(box, 0.2F * lw + pad, 0.4F * lh + pad))
        Dim blase As GraphicsPath = Nothing
        Dim umfang As RectangleF
        Select Case tp.Variante
            Case 4 : umfang = RectangleF.Inflate(RF, D2a(IT).Randbreite * s, D2a(IT).Randbreite * s)
            Case 5 : umfang = RFg
            Case 6
                blase = BubblesPath(RFg)
                umfang = blase.GetBounds()
            Case 7 : umfang = RectangleF.Inflate(box, 0, pad)
            Case Else : umfang = RectangleF.Inflate(box, 2 * e, 2 * e)
        End Select

        ' Place of the centre, from the extent of the turned element.
        Dim wk As Double = CInt(IIf(demo, 0, tp.Winkel)) * Math.PI / 180
        Dim ew As Single = CSng(Math.Abs(umfang.Width * Math.Cos(wk)) + Math.Abs(umfang.Height * Math.Sin(wk)))
        Dim eh As Single = CSng(Math.Abs(umfang.Width * Math.Sin(wk)) + Math.Abs(umfang.Height * Math.Cos(wk)))
        Dim cx As Single = ew / 2 + tp.Textpos.X / 100.0F * (W - ew), cy As Single = eh / 2 + tp.Textpos.Y / 100.0F * (H - eh)
        If demo Then cx = W / 2.0F : cy = H / 2.0F

        Dim zustand As GraphicsState = g.Save()
        If tp.Variante = 7 Then
            ' Subtitle band over the whole width, not turned; its line on the side towards the picture.
            Dim band As New RectangleF(0, cy - eh / 2, W, eh)
            Dim br As Brush
            If UTa(IT).HFarbe Then br = New SolidBrush(Color.FromArgb(UTa(IT).Transparenz, UTa(IT).Füllfarbe)) Else br = Musterpinsel(UTa(IT).Muster, W)
            g.FillRectangle(br, band)
            br.Dispose()
            If UTa(IT).Randbreite > 0 Then
                Dim pen As New Pen(UTa(IT).Randfarbe, UTa(IT).Randbreite * s)
                Dim ly As Single = CSng(IIf(UTa(IT).Variante = 1, band.Top - pen.Width / 2, band.Bottom + pen.Width / 2))
                g.DrawLine(pen, 0, ly, W, ly)
                pen.Dispose()
            End If
        End If
        g.TranslateTransform(cx, cy)
        If demo Then
            Dim k As Single = Math.Min(1, 0.95F * Math.Min(W / umfang.Width, H / umfang.Height))
            g.ScaleTransform(k, k)
        Else
            g.RotateTransform(tp.Winkel)
        End If
        ' The outline's centre stands there; a bubble's tail moves it off the text's centre.
        g.TranslateTransform(-(umfang.X + umfang.Width / 2), -(umfang.Y + umfang.Height / 2))

        Select Case tp.Variante
            Case 1, 3
                ' Kontur: one ring of width 2e in the effect's alpha; Leuchten: 8 rings up to 2e whose alphas add up to it.
                Dim n As Integer = CInt(IIf(tp.Variante = 1, 1, 8))
                Dim a1 As Integer = CInt(255 * (1 - (1 - tp.Transparenz / 255.0) ^ (1.0 / n)))
                ' Width 0 would still draw one pixel.
                For i As Integer = CInt(IIf(e > 0, n, 0)) To 1 Step -1
                    Dim pen As New Pen(Color.FromArgb(a1, tp.Effektfarbe), 2 * e * i / n)
                    pen.LineJoin = LineJoin.Round
                    g.DrawPath(pen, text)
                    pen.Dispose()
                Next
            Case 2                                                  ' Schatten
                Dim schatten As GraphicsPath = CType(text.Clone(), GraphicsPath)
                Dim m As New Matrix()
                Dim br As New SolidBrush(Color.FromArgb(tp.Transparenz, tp.Effektfarbe))
                m.Translate(e, e)
                schatten.Transform(m)
                g.FillPath(br, schatten)
                br.Dispose()
                m.Dispose()
                schatten.Dispose()
            Case 4
                Kontur2D(Nothing, g, Nothing, g, RF, New Rectangle(0, 0, W, H), s, "R" & Format(D2a(IT).Variante, "00") & 3, "V")
            Case 5
                ' Frame art scaled to RFg (in its KFarbe colour), the fill in its inner area, the hue-turned art over it.
                Dim art As Bitmap = CType(My.Resources.ResourceManager.GetObject("T" & Format(D3a(IT).Variante, "00") & 3, My.Resources.Culture), Bitmap)
                Dim rahmen3 As New Bitmap(RFg.Width, RFg.Height, PixelFormat.Format32bppArgb)
                Dim ia As New ImageAttributes
                Dim g3 As Graphics = Graphics.FromImage(rahmen3)
                If D3a(IT).KFarbe Then
                    Dim c As Color = KFarben(D3a(IT).Variante - 1)
                    ia.SetColorMatrix(New ColorMatrix(New Single()() {New Single() {0, 0, 0, 0, 0}, New Single() {0, 0, 0, 0, 0}, New Single() {0, 0, 0, 0, 0}, New Single() {0, 0, 0, 1, 0}, New Single() {c.R / 255.0F, c.G / 255.0F, c.B / 255.0F, 0, 1}}))
                End If
                g3.InterpolationMode = InterpolationMode.HighQualityBicubic
                g3.DrawImage(art, New Rectangle(0, 0, RFg.Width, RFg.Height), 0, 0, art.Width, art.Height, GraphicsUnit.Pixel, ia)
                g3.Dispose()
                ia.Dispose()
                art.Dispose()
                Dim br As Brush
                If D3a(IT).HFarbe Then br = New SolidBrush(Color.FromArgb(D3a(IT).Transparenz, D3a(IT).Füllfarbe)) Else br = Musterpinsel(D3a(IT).Muster, W)
                g.FillPath(br, ErzeugePfad3D(rahmen3, RFg.X, RFg.Y))
                br.Dispose()
                Dim farbig As Bitmap = SetHue(rahmen3, D3a(IT).Farbton)
                g.DrawImage(farbig, RFg)
                farbig.Dispose()
                rahmen3.Dispose()
            Case 6
                Dim br As Brush
                If SBa(IT).HFarbe Then br = New SolidBrush(Color.FromArgb(SBa(IT).Transparenz, SBa(IT).Füllfarbe)) Else br = Musterpinsel(SBa(IT).Muster, W)
                g.FillPath(br, blase)
                br.Dispose()
                ' Border width in thousandths of the bubble's width, as in ZeigeDemo_SB.
                If SBa(IT).Randbreite > 0 Then
                    Dim pen As New Pen(SBa(IT).Randfarbe, 0.001F * RFg.Width * SBa(IT).Randbreite)
                    g.DrawPath(pen, blase)
                    pen.Dispose()
                End If
        End Select
        Dim textpinsel As New SolidBrush(tp.Textfarbe)
        g.FillPath(textpinsel, text)
        textpinsel.Dispose()
        g.Restore(zustand)
    End Sub

#End Region

End Module
