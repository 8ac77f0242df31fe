Imports System.IO

Partial Public Class Rahmen

    ''' <summary>New pixels over old pixels of the long side; 1 when not set.</summary>
    Public Function PixelAnpassung() As Single
        Dim alt As Single = Val(PxLangAlt.Text)
        Dim neu As Single = Val(PxLangNeu.Text)
        If alt = 0 Or neu = 0 Then Return 1
        Return neu / alt
    End Function

    Private Sub m_BildWählenLst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_BildWählenLst.Click 'Bild aus Liste wählen
        Vorschau.Close()                                                'Vorschau schliessen
        ImportBildLst.Show()                                            'Bild importieren
        ImportBildLst.Focus()                                           'Focus setzen
        ImportBildLst.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>
    ''' Takes the photo chosen in ImportBildExp or ImportBildLst. With a correction file
    ''' "&lt;name&gt;_fob.txt" beside it the user may reopen the saved design ("Reproduzieren").
    ''' </summary>
    Friend Sub FotoÜbernehmen(ByVal pfad As String, ByVal user As Boolean, ByVal name As String)
        BP.TreePath_Ein = pfad
        BP.TreeUser_Ein = user
        BP.Name_Ein = name
        Modus = "NeuesFoto"
        If File.Exists(pfad & Path.GetFileNameWithoutExtension(name) & "_fob.txt") Then
            If deutsch Then
                Kom = "Zu " & name & " gibt es eine Korrekturdatei." & vbCrLf & "Soll der gespeicherte Entwurf wieder geöffnet werden?"
            Else
                Kom = "There is a correction file for " & name & "." & vbCrLf & "Shall the saved design be reopened?"
            End If
            If MessageBox.Show(Kom, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then Modus = "Reproduzieren"
        End If
        WriteProt(pfad & name & " (" & Modus & ")", 1, "B")
        BildGewählt()
    End Sub

    ''' <summary>Paper format and cut position: crop again; the new values start from the crop. The last preview no longer holds.</summary>
    Private Sub Zuschnitt_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LANG.ValueChanged, KURZ.ValueChanged, SchnittPos.ValueChanged
        If Not ladenok Or Not BildOk Then Exit Sub
        GrafikBeschneiden()
        LängenUmrechnen("P")
        TextImBild(IT, "N")
        EnableButtons(False)
    End Sub

    ''' <summary>DPI, the typed new length or pixels, and the arrow: recompute Gruppe3.</summary>
    Private Sub Längen_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles DPI.ValueChanged, LgLangNeu.TextChanged, PxLangNeu.TextChanged, Pfeil.Click, Pfeil.Enter
        If Not ladenok Or Not BildOk Then Exit Sub
        LängenUmrechnen("N")
        EnableButtons(False)
    End Sub

    ''' <summary>
    ''' "Größe ändern": the user types the new length (cm -> pixels, PfeilLR); "Pixel ändern": the
    ''' new pixels (pixels -> cm, PfeilRL).
    ''' </summary>
    Private Sub Option_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionLängeÄndern.CheckedChanged, OptionPixelÄndern.CheckedChanged
        LgLangNeu.ReadOnly = Not OptionLängeÄndern.Checked
        PxLangNeu.ReadOnly = OptionLängeÄndern.Checked
        LgLangNeu.BackColor = IIf(LgLangNeu.ReadOnly, SystemColors.ButtonFace, SystemColors.ButtonHighlight)
        PxLangNeu.BackColor = IIf(PxLangNeu.ReadOnly, SystemColors.ButtonFace, SystemColors.ButtonHighlight)
        Pfeil.BackgroundImage = IIf(OptionLängeÄndern.Checked, My.Resources.PfeilLR, My.Resources.PfeilRL)
    End Sub

End Class
