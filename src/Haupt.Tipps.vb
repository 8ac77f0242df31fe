Imports System.Drawing.Drawing2D

Partial Public Module Haupt

    ''' <summary>Radius of the outline line of each control that TipKontur has joined.</summary>
    Private Konturen As New Dictionary(Of Control, Integer)

    ''' <summary>Gives the control rounded corners of radius r.</summary>
    Public Sub Abrunden(ByVal ctrl As Control, ByVal r As Integer)
        ctrl.Region = New Region(RundPfad(New Rectangle(0, 0, ctrl.Width, ctrl.Height), r))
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
        Using stift As New Pen(Color.CadetBlue, 3)
            e.Graphics.DrawPath(stift, RundPfad(New Rectangle(1, 1, ctrl.Width - 3, ctrl.Height - 3), Konturen(ctrl)))
        End Using
    End Sub

    ''' <summary>Rectangle with corners rounded by radius r.</summary>
    Private Function RundPfad(ByVal rf As Rectangle, ByVal r As Integer) As GraphicsPath
        Dim d As Integer = 2 * r
        Dim pfad As New GraphicsPath()
        pfad.AddArc(rf.Left, rf.Top, d, d, 180, 90)
        pfad.AddArc(rf.Right - d, rf.Top, d, d, 270, 90)
        pfad.AddArc(rf.Right - d, rf.Bottom - d, d, d, 0, 90)
        pfad.AddArc(rf.Left, rf.Bottom - d, d, d, 90, 90)
        pfad.CloseFigure()
        Return pfad
    End Function

End Module
