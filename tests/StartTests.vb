Imports Microsoft.Win32

<Collection("Programm")>
Public Class StartTests

    ' J1
    <Fact>
    Public Sub Start_auf_leerer_Registry_legt_Schluessel_an_und_zeigt_Demo()
        ' The first read of Hauptfenster shows the program's main window, and every later read
        ' returns that same shared window.
        Dim f As Rahmen = Hauptfenster
        Assert.True(f.ladenok)
        Assert.NotNull(Registry.CurrentUser.OpenSubKey("Software\FotoBeschriften"))
        Assert.Equal("1 Kontur", f.VarBesch.Text)
        Assert.NotNull(f.PB.Image)
        Dim log As String = Global.FotoBeschriften.My.MyProject.Forms.Protokoll.RTF.Text
        Assert.Contains("Ende Einstellungen", log)
        ' The 3D block is logged under its own names; each block's fill colour as name=value.
        Assert.Contains("D3_Variante=4", log)
        ' Assert.All checks that each of the four block prefixes logs its fill colour as its own
        ' name=value entry.
        Assert.All({"D2", "D3", "SB", "UT"}, Sub(b) Assert.Contains(b & "_Füllfarbe=255,170,0", log))
    End Sub

    ' J1, J17, J21
    <Fact>
    Public Sub Einstellungen_werden_beim_Start_gezeigt_und_mit_Datei_Beenden_geschrieben()
        Dim f As Rahmen = Hauptfenster
        ' Datei > Beenden closes the window as its close box does; the test keeps the window open.
        Dim offen As FormClosingEventHandler = Sub(s, e) e.Cancel = True
        Dim schließen As Action = Sub() f.m_Beenden.PerformClick()
        Dim stil As String = StilZeile("Beim Beenden", IT)
        AddHandler f.FormClosing, offen
        Try
            ' The key gets its values before Mybase_Load runs, so the load reads language 1 and
            ' variant 6 from it. Using closes the key again first.
            Using k As RegistryKey = Schlüssel()
                k.SetValue("Sprache", "1")
                k.SetValue("TPVariante", "6")
            End Using
            ' Mybase_Load is private, so Privat invokes it by reflection. Meldungen returns the
            ' texts of any message boxes it raised, and there must be none.
            Assert.Empty(Meldungen(Sub() Privat("Mybase_Load")))
            Assert.False(deutsch)
            Assert.True(f.m_Sprache_1.Checked)
            Assert.Equal("Caption", f.Gruppe1.Text)
            Assert.Equal("6 Speech bubble", f.VarBesch.Text)
            Assert.Equal(6, TPa(IT).Variante)
            Assert.True(f.BoxSB_.Visible)

            f.Textgröße.Value = 77
            Stile.Add(stil)
            ' Each close writes the settings. The checks read them back through a fresh key from
            ' Schlüssel().
            schließen()
            Assert.Equal("1", Schlüssel().GetValue("Sprache"))
            Assert.Equal("6", CStr(Schlüssel().GetValue("TPVariante")))
            Assert.Equal("77", CStr(Schlüssel().GetValue("TPTextgröße")))
            Assert.Contains(stil, File.ReadAllLines(UserAppDataStile))

            ' Switching the language relabels the menu, the group and the variant list at once.
            f.m_Sprache_0.PerformClick()
            Assert.Equal("Beschriftung", f.Gruppe1.Text)
            Assert.Equal("&Datei", f.m_Datei.Text)
            Assert.Equal("6 Sprechblase", f.VarBesch.Text)
            schließen()
            Assert.Equal("0", Schlüssel().GetValue("Sprache"))

            f.m_Sprache_1.PerformClick()
            Assert.Equal("Caption", f.Gruppe1.Text)
            schließen()
            Assert.Equal("1", Schlüssel().GetValue("Sprache"))
        Finally
            RemoveHandler f.FormClosing, offen
            Global.FotoBeschriften.My.MyProject.Forms.Protokoll.Ende = False
            Stile.Remove(stil)
            StileAusgeben()
            ' Deleting the key and loading again leaves German and variant 1 for later tests, as
            ' the asserts after the Try confirm.
            Registry.CurrentUser.DeleteSubKeyTree("Software\FotoBeschriften")
            Meldungen(Sub() Privat("Mybase_Load"))
        End Try
        Assert.True(deutsch)
        Assert.Equal("1 Kontur", f.VarBesch.Text)
    End Sub

    ' J11
    <Fact>
    Public Sub Stildatei_wird_angelegt_wenn_sie_fehlt()
        Hauptfenster.ToString()
        Dim exe As String = ExeDataStile
        Try
            ' Nothing beside the program: the default styles of the resource.
            File.Delete(UserAppDataStile)
            ' This file does not exist, so StileEinlesen falls back to the FBStile resource.
            ExeDataStile = Path.Combine(Heim, "keine.txt")
            StileEinlesen()
            ' Splitting on CR and LF with empty entries dropped treats a CRLF as a single break.
            ' The written file's blank lines are skipped to match.
            Dim standard As String() = Global.FotoBeschriften.My.Resources.FBStile.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Assert.Equal(standard, File.ReadAllLines(UserAppDataStile).Where(Function(z) z <> ""))
            Assert.Equal(standard, Stile)
            ' A file beside the program is copied.
            File.Delete(UserAppDataStile)
            ExeDataStile = Path.Combine(Heim, "FBStile.txt")
            File.WriteAllText(ExeDataStile, "Eigener;1" & vbCrLf)
            StileEinlesen()
            Assert.Equal({"Eigener;1"}, Stile)
        Finally
            ExeDataStile = exe
            ' Deleting the user file and reading again rebuilds the styles from the restored
            ' ExeDataStile.
            File.Delete(UserAppDataStile)
            StileEinlesen()
        End Try
    End Sub

End Class
