Imports Microsoft.Win32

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

End Class
