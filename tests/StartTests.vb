Imports Microsoft.Win32

<Collection("Programm")>
Public Class StartTests

    <Fact>
    Public Sub Token_liefert_den_n_ten_Teil_und_leer_ausserhalb()
        Assert.Equal("10,00", Haupt.Token("15,00;10,00", 2, ";"))
        Assert.Equal("255", Haupt.Token("0, 125, 255", 3, ","))
        Assert.Equal("", Haupt.Token("15,00", 2, ";"))
    End Sub

    <Fact>
    Public Sub Start_auf_leerer_Registry_legt_Schluessel_an_und_zeigt_Demo()
        Dim f As Rahmen = Hauptfenster
        Assert.True(f.ladenok)
        Assert.NotNull(Registry.CurrentUser.OpenSubKey("Software\FotoBeschriften"))
        Assert.Equal("1 Kontur", f.VarBesch.Text)
        Assert.NotNull(f.PB.Image)
        Assert.Contains("Ende Einstellungen", Global.FotoBeschriften.My.MyProject.Forms.Protokoll.RTF.Text)
    End Sub

    <Fact>
    Public Sub Einstellungen_werden_beim_Start_gezeigt_und_mit_der_Sprache_beim_Schliessen_geschrieben()
        Dim f As Rahmen = Hauptfenster
        Dim schließen As Action = Sub() Privat("Rahmen_FormClosing", f, New FormClosingEventArgs(CloseReason.UserClosing, False))
        Try
            Using k As RegistryKey = Schlüssel()
                k.SetValue("Sprache", "1")
                k.SetValue("TPVariante", "6")
            End Using
            Assert.Empty(Meldungen(Sub() Privat("Mybase_Load")))
            Assert.False(deutsch)
            Assert.True(f.m_Sprache_1.Checked)
            Assert.Equal("Caption", f.Gruppe1.Text)
            Assert.Equal("6 Speech bubble", f.VarBesch.Text)
            Assert.Equal(6, TPa(IT).Variante)
            Assert.True(f.BoxSB_.Visible)

            schließen()
            Assert.Equal("1", Schlüssel().GetValue("Sprache"))
            Assert.Equal("6", CStr(Schlüssel().GetValue("TPVariante")))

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
            Registry.CurrentUser.DeleteSubKeyTree("Software\FotoBeschriften")
            Meldungen(Sub() Privat("Mybase_Load"))
        End Try
        Assert.True(deutsch)
        Assert.Equal("1 Kontur", f.VarBesch.Text)
    End Sub

    <Fact>
    Public Sub Stildatei_wird_angelegt_wenn_sie_fehlt()
        Hauptfenster.ToString()
        Dim exe As String = ExeDataStile
        Try
            ' Nothing beside the program: the default styles of the resource.
            File.Delete(UserAppDataStile)
            ExeDataStile = Path.Combine(Heim, "keine.txt")
            StileEinlesen()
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
            File.Delete(UserAppDataStile)
            StileEinlesen()
        End Try
    End Sub

End Class
