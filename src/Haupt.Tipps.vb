Imports System.Drawing.Drawing2D

Partial Public Module Haupt

    ''' <summary>Radius of the outline line of each control that TipKontur has joined.</summary>
    Private Konturen As New Dictionary(Of Control, Integer)

    ''' <summary>Gives the control rounded corners of radius r.</summary>
    Public Sub Abrunden(ByVal ctrl As Control, ByVal r As Integer)
        Dim pfad As New GraphicsPath()
        Ecken(pfad, New Rectangle(0, 0, ctrl.Width, ctrl.Height), r, False)
        pfad.CloseFigure()
        ctrl.Region = New Region(pfad)
    End Sub

    ''' <summary>Draws the rounded outline line on the control, now and whenever it is painted again.</summary>
    Public Sub TipKontur(ByVal ctrl As Control, ByVal r As Integer)
        If Not Konturen.ContainsKey(ctrl) Then AddHandler ctrl.Paint, AddressOf Kontur_Paint
        Konturen(ctrl) = r
        ctrl.Invalidate()
    End Sub

    Private Sub Kontur_Paint(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim ctrl As Control = CType(sender, Control)
        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
        Dim pfad As New GraphicsPath()
        Ecken(pfad, New Rectangle(1, 1, ctrl.Width - 3, ctrl.Height - 3), Konturen(ctrl), False)
        pfad.CloseFigure()
        Dim stift As New Pen(Color.CadetBlue, 3)
        e.Graphics.DrawPath(stift, pfad)
        stift.Dispose()
    End Sub

End Module
