''' <summary>Log window.</summary>
Public Class Protokoll
    Inherits Form
    Friend WithEvents RTF As New RichTextBox()

    Public Sub New()
        RTF.Dock = DockStyle.Fill
        RTF.ReadOnly = True
        RTF.BackColor = SystemColors.Window
        Controls.Add(RTF)
        StartPosition = FormStartPosition.Manual
        ShowInTaskbar = False
    End Sub

    Public Sub SpracheAnpassen()
        If deutsch Then Text = "Protokoll" Else Text = "Log"
    End Sub

    ''' <summary>Default place and size: right of Rahmen, as high as Rahmen; also into RectProt.</summary>
    Public Sub IniProtokoll()
        Dim breite As Integer = Math.Max(300, SCREENWIDTH - Rahmen.Right - 2 * RANDABSTAND)
        Dim links As Integer = Math.Min(Rahmen.Right + RANDABSTAND, SCREENWIDTH - breite - RANDABSTAND)
        SetBounds(links, Rahmen.Top, breite, Rahmen.Height)
        RectProt = Rechteck(Me)
    End Sub

    ''' <summary>Takes the place stored in RectProt ("left;top;width;height"), else the default one.</summary>
    Private Sub Protokoll_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ScaleFont(Me)
        SpracheAnpassen()
        If RectProt = "" Then IniProtokoll() Else Platzieren(Me, RectProt)
    End Sub

    ''' <summary>Set when Rahmen closes the program: the log goes with it and ProtShow stays.</summary>
    Friend Ende As Boolean

    ''' <summary>
    ''' Keeps RectProt (and its registry value) current. The log must survive, since
    ''' m_AnzeigeProtokoll only toggles Visible: the close box hides the window as the menu does.
    ''' </summary>
    Private Sub Protokoll_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        RectProt = RechteckMerken(Me, "RectProt")
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            If Ende Or Not Visible Then Hide() Else Rahmen.m_AnzeigeProtokoll.PerformClick()
        End If
    End Sub

End Class
