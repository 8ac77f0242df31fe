Imports System.Reflection

''' <summary>The windows beside the design: pictures, log, help and information, tips.</summary>
<Collection("Programm")>
Public Class FensterTests

    ''' <summary>Opens the full-screen picture by the button or menu entry, checks it and closes it as the user does.</summary>
    Private Shared Sub Vollbild(ByVal öffnen As Action, ByVal schließen As Action(Of Demo))
        Dim gezeigt As Boolean
        Assert.Empty(Meldungen(öffnen, Sub(d)
                                           Dim w As Demo = CType(d, Demo)
                                           ' The full-screen window counts as shown only if it has
                                           ' a picture and no border. And evaluates both sides.
                                           gezeigt = w.Bild.Image IsNot Nothing And w.FormBorderStyle = FormBorderStyle.None
                                           schließen(w)
                                       End Sub))
        Assert.True(gezeigt)
        ' After the closing action the window must be hidden, however it was closed.
        Assert.False(Global.FotoBeschriften.My.MyProject.Forms.Demo.Visible)
    End Sub

    ' J12
    <Fact>
    Public Sub Schriftenbild_in_beiden_Sprachen_schliesst_mit_einer_Taste()
        Dim f As Rahmen = Hauptfenster
        Vollbild(Sub() f.Fonts_B.PerformClick(), Sub(w) Auslösen(w, "OnKeyDown", New KeyEventArgs(Keys.Escape)))
        ' Switches the language and opens the same picture by the menu entry, this time closed
        ' with Return; the Finally block switches back even on failure.
        f.m_Sprache_1.PerformClick()
        Try
            Vollbild(Sub() f.m_Fonts.PerformClick(), Sub(w) Auslösen(w, "OnKeyDown", New KeyEventArgs(Keys.Return)))
        Finally
            f.m_Sprache_0.PerformClick()
        End Try
    End Sub

    ' J14
    <Fact>
    Public Sub Demo_schliesst_mit_einem_Klick()
        Dim f As Rahmen = Hauptfenster
        ' A left click on the picture closes the demo; Keys.Next, the Page Down key, closes it
        ' when it is opened from the menu.
        Vollbild(Sub() f.Demo_B.PerformClick(), Sub(w) Auslösen(w.Bild, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0)))
        Vollbild(Sub() f.m_Demo.PerformClick(), Sub(w) Auslösen(w, "OnKeyDown", New KeyEventArgs(Keys.Next)))
    End Sub

    ' J16
    <Fact>
    Public Sub Protokoll_folgt_dem_Menue_und_seinem_Schliessfeld()
        Dim f As Rahmen = Hauptfenster
        Dim p As Protokoll = Global.FotoBeschriften.My.MyProject.Forms.Protokoll
        ' Brings the log into view first, whatever state an earlier test left, so the toggling
        ' below starts from a known state.
        If Not f.m_AnzeigeProtokoll.Checked Then f.m_AnzeigeProtokoll.PerformClick()
        Assert.True(p.Visible)
        ' ProtShow follows the menu: "J" while the log is shown and "N" while it is hidden.
        Assert.Equal("J", ProtShow)
        f.m_AnzeigeProtokoll.PerformClick()
        Assert.False(p.Visible)
        Assert.Equal("N", ProtShow)
        f.m_AnzeigeProtokoll.PerformClick()
        Assert.True(p.Visible)
        ' The close box hides the log as the menu does.
        p.Close()
        Assert.False(p.Visible)
        ' Closing only hides the log, so the same window can be shown again from the menu.
        Assert.False(p.IsDisposed)
        Assert.False(f.m_AnzeigeProtokoll.Checked)
        Assert.Equal("N", ProtShow)
        f.m_AnzeigeProtokoll.PerformClick()
        Assert.True(p.Visible)
        Assert.Equal("J", ProtShow)
    End Sub

    ' J18
    <Fact>
    Public Sub Hilfe_Info_Systeminfo_und_die_Adresse()
        Dim f As Rahmen = Hauptfenster
        Dim formen = Global.FotoBeschriften.My.MyProject.Forms
        ' F1 is the menu entry's own shortcut.
        Dim wege As Action() = {Sub() f.m_Hilfe.PerformClick(), Sub() Auslösen(f.HS1, "OnClick", EventArgs.Empty)}
        For Each weg As Action In wege
            weg()
            Assert.True(formen.Hilfe.Visible)
            Assert.StartsWith("FotoBeschriften: Fotos beschriften", formen.Hilfe.HilfeText.Text)
            ' Closed each time so the second way must show the help again from a hidden state.
            formen.Hilfe.Close()
        Next

        Dim liste As New List(Of String)
        Assert.Empty(Meldungen(Sub() f.m_SystemInfo.PerformClick(), Sub(d)
                                                                         ' The list entries are taken inside the handler,
                                                                         ' before the window closes.
                                                                         liste.AddRange(formen.SystemInfo.ListBox1.Items.Cast(Of String)())
                                                                         d.Close()
                                                                     End Sub))
        Assert.Contains("Prozessoren: " & Environment.ProcessorCount, liste)

        ' The address goes to the system's opener (xdg-open, which follows BROWSER); a failure is
        ' logged and the program goes on.
        Dim browser As String = Environment.GetEnvironmentVariable("BROWSER")
        Try
            ' The true command succeeds, so opening the address only logs an "Open" line; the
            ' false command fails, and the program logs the failure and goes on.
            Environment.SetEnvironmentVariable("BROWSER", "true")
            Assert.Empty(Meldungen(Sub() Auslösen(f.URL, "OnClick", EventArgs.Empty)))
            Assert.EndsWith("Open http://www.fotosoft.example" & vbLf, formen.Protokoll.RTF.Text)
            Environment.SetEnvironmentVariable("BROWSER", "false")
            Assert.Empty(Meldungen(Sub() f.m_Info.PerformClick(), Sub(d)
                                                                       Auslösen(formen.ProgrammInfo.URL, "OnClick", EventArgs.Empty)
                                                                       d.Close()
                                                                   End Sub))
            Assert.Matches("Konnte nicht geöffnet werden: http://\S+\n$", formen.Protokoll.RTF.Text)
        Finally
            ' Restores the caller's BROWSER even if an assertion fails.
            Environment.SetEnvironmentVariable("BROWSER", browser)
        End Try
        ' Neither the failed opening nor the closed windows may hide the main window.
        Assert.True(f.Visible)
    End Sub

    ' J20
    <Fact>
    Public Sub Gluehlampen_zeigen_ihren_ganzen_Tipp_und_Tasten_schalten_die_Schritte()
        Dim f As Rahmen = Hauptfenster
        Try
            For Each sprache As ToolStripMenuItem In {f.m_Sprache_0, f.m_Sprache_1}
                sprache.PerformClick()
                For n As Integer = 1 To 6
                    ' Each bulb is searched through all nested controls, and the first match is
                    ' taken.
                    Dim lampe As Control = f.Controls.Find("Glühlampe" & n, True)(0)
                    Auslösen(lampe, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                    ' Reads the private tip text for bulb n in the current language, matching the
                    ' field name without regard to case.
                    Dim soll As String = GetType(Rahmen).GetField("TB" & n & "Text" & If(deutsch, "DE", "EN"), BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.IgnoreCase).GetValue(f)
                    Assert.True(f.Tip.Visible)
                    Assert.Equal(soll, f.TB.Text)
                    ' The whole text box lies in the panel, and the text in the box.
                    Assert.InRange(f.TB.Right, 0, f.Tip.Width)
                    Assert.InRange(f.TB.Bottom, 0, f.Tip.Height)
                    ' Measured with word wrap at the box's client width, the tip must fit the
                    ' box's height, so no part of the tip is cut off.
                    Assert.InRange(TextRenderer.MeasureText(soll, f.TB.Font, New Size(f.TB.ClientSize.Width, 0), TextFormatFlags.WordBreak Or TextFormatFlags.TextBoxControl).Height, 0, f.TB.ClientSize.Height)
                    Auslösen(lampe, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                    Assert.False(f.Tip.Visible)
                Next
            Next
        Finally
            f.m_Sprache_0.PerformClick()
        End Try

        ' Holding Shift switches the spinners to fine steps (1, 1 and 0.1), and releasing it
        ' restores the coarse steps of 10, 5 and 1.
        Auslösen(f, "OnKeyDown", New KeyEventArgs(Keys.ShiftKey Or Keys.Shift))
        Assert.Equal({1D, 1D, 0.1D}, {f.Textgröße.Increment, f.Winkel.Increment, f.LANG.Increment})
        Auslösen(f, "OnKeyUp", New KeyEventArgs(Keys.ShiftKey))
        Assert.Equal({10D, 5D, 1D}, {f.Textgröße.Increment, f.Winkel.Increment, f.LANG.Increment})
    End Sub

End Class
