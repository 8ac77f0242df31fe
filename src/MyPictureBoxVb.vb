Imports System.Drawing.Drawing2D

Namespace PictureBoxPlus

    ''' <summary>
    ''' A PictureBox that draws the current caption (Text, cfont, tcolor, contour kcolor) over its
    ''' image while ZeigeText is set. xtext/ytext place the caption's box in the control, xtextw
    ''' and ytextw give its width and height.
    ''' </summary>
    Public Class MyPictureBoxVb
        Inherits PictureBox

        Public Property cfont As Font
        Public Property kcolor As Color = Color.White
        Public Property tcolor As Color = Color.Black
        Public Property xtext As Single
        Public Property ytext As Single
        Public Property xtextw As Single
        Public Property ytextw As Single
        Public Property ZeigeText As Boolean

        Protected Overrides Sub OnPaint(ByVal pe As PaintEventArgs)
            MyBase.OnPaint(pe)
            If Not ZeigeText Or cfont Is Nothing Or String.IsNullOrEmpty(Text) Then Exit Sub
            Dim g As Graphics = pe.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim fmt As New StringFormat
            fmt.Alignment = StringAlignment.Center
            fmt.LineAlignment = StringAlignment.Center
            Dim box As New RectangleF(xtext, ytext, Math.Max(xtextw, 1), Math.Max(ytextw, 1))
            Dim pfad As New GraphicsPath()
            pfad.AddString(Text, cfont.FontFamily, CInt(cfont.Style), g.DpiY * cfont.SizeInPoints / 72, box, fmt)
            Dim stift As New Pen(kcolor, 3)
            stift.LineJoin = LineJoin.Round
            g.DrawPath(stift, pfad)
            stift.Dispose()
            Dim pinsel As New SolidBrush(tcolor)
            g.FillPath(pinsel, pfad)
            pinsel.Dispose()
            pfad.Dispose()
        End Sub

    End Class

End Namespace
