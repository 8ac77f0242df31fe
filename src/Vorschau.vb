''' <summary>Preview window.</summary>
Public Class Vorschau
    Inherits Form
    Friend WithEvents Bild As New PictureBox()

    Public Sub New()
        Bild.Dock = DockStyle.Fill
        Bild.SizeMode = PictureBoxSizeMode.Zoom
        Controls.Add(Bild)
        StartPosition = FormStartPosition.Manual
    End Sub

    Public Sub SpracheAnpassen()
        If deutsch Then Text = "Vorschau" Else Text = "Preview"
    End Sub

    ''' <summary>Default place and size: centred, two thirds of the screen; also into RectPrev.</summary>
    Public Sub IniVorschau()
        Dim breite As Integer = SCREENWIDTH * 2 \ 3
        Dim höhe As Integer = SCREENHEIGHT * 2 \ 3
        SetBounds((SCREENWIDTH - breite) \ 2, (SCREENHEIGHT - höhe) \ 2, breite, höhe)
        RectPrev = Rechteck(Me)
    End Sub

    ''' <summary>Fits the window to the picture's aspect within its current size.</summary>
    Public Sub Schrumpfen()
        If Bild.Image Is Nothing Then Exit Sub
        Dim cs As Size = ClientSize
        Dim bs As Size = Bild.Image.Size
        If cs.Width * bs.Height > cs.Height * bs.Width Then
            cs.Width = CInt(cs.Height * bs.Width / bs.Height)
        Else
            cs.Height = CInt(cs.Width * bs.Height / bs.Width)
        End If
        ClientSize = cs
    End Sub

    ''' <summary>Takes the place stored in RectPrev ("left;top;width;height"), else the default one.</summary>
    Private Sub Vorschau_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        SpracheAnpassen()
        If RectPrev = "" Then IniVorschau() Else Platzieren(Me, RectPrev)
    End Sub

    ''' <summary>Keeps RectPrev (and its registry value) current; the window itself may go.</summary>
    Private Sub Vorschau_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        RectPrev = RechteckMerken(Me, "RectPrev")
    End Sub

End Class
