' Measures how far the visible ink of TPa(IT).Bildtext sits from the vertical centre of its
' measured box. The form opens beside Rahmen and draws the text in red, centred on half its
' measured height. It then scans for the topmost and bottommost fully opaque rows and stores the
' scaled offset in Rahmen.DeltaY. Finally it redraws the text in blue shifted by that offset,
' frames the measured box, logs through WriteProt and shows the bitmap in Bild.
Imports System.Drawing
Imports System.Windows.Forms

Public Class TextAusrichtung

    Private Sub TestAusrichtung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Top = Rahmen.Top
        Left = Rahmen.Right + RANDABSTAND

        ' A new bitmap starts fully transparent, so only pixels the text covers can reach alpha
        ' 255.
        Dim Test As New Bitmap(Bild.ClientSize.Width, Bild.ClientSize.Height)
        Dim gr As Graphics = Graphics.FromImage(Test)
        gr.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        gr.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
        gr.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        gr.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
        gr.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        Dim fmt As New StringFormat()
        fmt.LineAlignment = StringAlignment.Center
        fmt.Alignment = StringAlignment.Near

        'die passende Textgröße errechnen
        Dim scale As Single = Rahmen.Bild.ClientSize.Width / Rahmen.Bild.Image.Width
        ' Converts Textgröße to pixels at Bild's display scale: with Bild shown 400 wide for an
        ' 800-wide image and Textgröße 40, the font is 20 pixels.
        Dim size As Single = scale * System.Convert.ToInt32(Rahmen.Textgröße.Value)
        Dim fst As FontStyle = CInt(IIf(Rahmen.Fontstil.Checked, FontStyle.Bold, FontStyle.Regular))
        Dim drawFont As New System.Drawing.Font(TPa(IT).Fontname, size, fst, GraphicsUnit.Pixel)
        Dim drawSize As System.Drawing.SizeF = gr.MeasureString(TPa(IT).Bildtext, drawFont)
        Dim yps As Single = 0
        Dim dy As Single = 0

        ' With LineAlignment Center, drawing at half the height places the measured box from row 0
        ' to its full height.
        yps = 0.5 * drawSize.Height
        Dim b As System.Drawing.Brush = New SolidBrush(Color.Red)
        'diesen Text als Maß benutzen
        gr.DrawString(TPa(IT).Bildtext, drawFont, b, New PointF(0, yps), fmt)
        WriteProt("yps=" & yps, 0, "R")
        '
        Dim last As Single = -1
        Dim first As Single = -1

        'oberstes Pixel mit Sichtbarkeit =255 finden
        For ypos As Integer = 0 To Math.Min(drawSize.Height, Test.Height) - 1

            For xpos As Integer = 0 To Math.Min(drawSize.Width, Test.Width) - 1
                Dim col As Color = Test.GetPixel(xpos, ypos)
                ' Only the first opaque pixel in scan order is kept, so first ends as the smallest
                ' opaque row; if no pixel is opaque, first and last stay -1.
                If col.A = 255 And first < 0 Then
                    ' das erste oberste Pixel gefunden
                    first = ypos
                End If
            Next
        Next

        'unterstes Pixel mit Sichtbarkeit =255 finden
        For ypos As Integer = Math.Min(drawSize.Height, Test.Height) - 1 To 0 Step -1

            For xpos As Integer = 0 To Math.Min(drawSize.Width, Test.Width) - 1
                Dim col As Color = Test.GetPixel(xpos, ypos)
                If col.A = 255 And last < 0 Then
                    ' erste unterste Pixel gefunden
                    last = ypos
                End If
            Next
        Next

        ' Half the gap between the box centre and the ink centre: height 40, first 12 and last 32
        ' give -2, which moves the text up two pixels.
        dy = 0.5 * (drawSize.Height - last - first)
        ' Scaled to 1/200 of the height with the sign reversed and kept within DeltaY's range;
        ' dy -2 at height 40 gives 10.
        Rahmen.DeltaY.Value = Math.Max(Rahmen.DeltaY.Minimum, Math.Min(Rahmen.DeltaY.Maximum, CInt(-200 * dy / drawSize.Height)))
        yps = 0.5 * drawSize.Height + dy
        '
        b.Dispose()
        b = New SolidBrush(Color.Blue)
        gr.DrawString(TPa(IT).Bildtext, drawFont, b, New PointF(0, yps), fmt)

        WriteProt("yps=" & yps, 0, "B")
        WriteProt("dd / first / last / max=" & dy & " / " & first & " / " & last & " / " & drawSize.Height, 0, "")

        Dim p As Pen = New Pen(Color.Red, 1.0F)
        gr.DrawRectangle(p, 0, 0, drawSize.Width, drawSize.Height)
        p.Dispose() : b.Dispose() : drawFont.Dispose() : fmt.Dispose() : gr.Dispose()
        Bild.Image = Test
        Bild.Invalidate()

    End Sub
End Class
