Imports Microsoft.Win32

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
        RectProt = Left & ";" & Top & ";" & Width & ";" & Height
    End Sub

    ''' <summary>Takes the place stored in RectProt ("left;top;width;height"), else the default one.</summary>
    Private Sub Protokoll_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ScaleFont(Me)
        SpracheAnpassen()
        If RectProt = "" Then
            IniProtokoll()
        Else
            Dim r As String() = RectProt.Split(";"c)
            SetBounds(CInt(r(0)), CInt(r(1)), CInt(r(2)), CInt(r(3)))
        End If
    End Sub

    ''' <summary>
    ''' Keeps RectProt (and its registry value) current. The log must survive, since
    ''' m_AnzeigeProtokoll only toggles Visible: a close by the user hides the window.
    ''' </summary>
    Private Sub Protokoll_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Dim r As Rectangle = If(WindowState = FormWindowState.Normal, Bounds, RestoreBounds)
        RectProt = r.Left & ";" & r.Top & ";" & r.Width & ";" & r.Height
        Using key As RegistryKey = rkey.CreateSubKey("Software\FotoBeschriften")
            key.SetValue("RectProt", RectProt)
        End Using
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub

End Class
