Imports System.IO

Partial Public Module Haupt

    ''' <summary>The saved styles, one FBStile.txt line each (the name is the first field).</summary>
    Public Stile As New List(Of String)

    ''' <summary>
    ''' Reads the styles from UserAppDataStile. A missing user file is first created from the
    ''' file beside the program (ExeDataStile) or, when that is missing too, from the resource.
    ''' </summary>
    Public Sub StileEinlesen()
        ' Any failure in copying, writing or reading shows a message; before Clear it leaves Stile
        ' as it was, while a failure inside ReadAllLines leaves it empty.
        Try
            ' An existing user file is never overwritten; the seed copy happens only once.
            If Not File.Exists(UserAppDataStile) Then
                If File.Exists(ExeDataStile) Then
                    File.Copy(ExeDataStile, UserAppDataStile)
                Else
                    File.WriteAllText(UserAppDataStile, My.Resources.FBStile)
                End If
            End If
            Stile.Clear()
            For Each zeile As String In File.ReadAllLines(UserAppDataStile)
                ' Blank lines are dropped, so Stile.Count counts only style lines; duplicate names
                ' are kept.
                If zeile.Trim() <> "" Then Stile.Add(zeile)
            Next
            If deutsch Then Kom = "Stile eingelesen: " Else Kom = "Styles read: "
            WriteProt(Kom & Stile.Count & " (" & UserAppDataStile & ")")
        Catch ex As Exception
            If deutsch Then Kom = "Fehler beim Lesen der Stile" & vbCrLf & ex.Message Else Kom = "Error reading the styles" & vbCrLf & ex.Message
            MessageBox.Show(Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>Writes the style list back to UserAppDataStile.</summary>
    Public Sub StileAusgeben()
        Try
            ' The whole file is replaced by Stile in its current order; blank lines dropped on
            ' reading do not come back.
            File.WriteAllLines(UserAppDataStile, Stile)
        Catch ex As Exception
            If deutsch Then Kom = "Fehler beim Schreiben der Stile" & vbCrLf & ex.Message Else Kom = "Error writing the styles" & vbCrLf & ex.Message
            MessageBox.Show(Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Sets element nr from a style line (fields as in FBStile.txt); Bildtext and Textpos of the
    ''' element are kept.
    ''' </summary>
    Public Sub StilAnwenden(ByVal zeile As String, ByVal nr As Integer)
        ' Field 1 is the name and is skipped; fields 2..13 go to TPa, 14..20 to D2a, 21..27 to
        ' D3a, 28..35 to SBa and 36..42 to UTa, the same order StilZeile writes. There is no Try
        ' here: a field that CInt, CSng or CBool cannot convert raises an exception to the caller,
        ' with the earlier fields already set.
        With TPa(nr)
            .Variante = CInt(Token(zeile, 2, ";"))
            .Fontname = Token(zeile, 3, ";")
            ' A font that is not installed is replaced by ERSATZFONT.
            If Not FontExists(.Fontname) Then .Fontname = ERSATZFONT
            .Ausrichtung = CInt(Token(zeile, 4, ";"))
            .Textgröße = CSng(Token(zeile, 5, ";"))
            ' Only "0" gives Regular; any other value gives Bold.
            .Fontstil = CType(IIf(Token(zeile, 6, ";") = "0", FontStyle.Regular, FontStyle.Bold), FontStyle)
            .Textfarbe = StilFarbe(Token(zeile, 7, ";"))
            .Effektbreite = CSng(Token(zeile, 8, ";"))
            .Effektfarbe = StilFarbe(Token(zeile, 9, ";"))
            .Transparenz = CInt(Token(zeile, 10, ";"))
            .Winkel = CInt(Token(zeile, 11, ";"))
            .DeltaY = CInt(Token(zeile, 12, ";"))
            .Tuning = Token(zeile, 13, ";")
        End With
        With D2a(nr)
            ' CBool accepts the True/False text that CStr writes for these fields in StilZeile.
            .Variante = CInt(Token(zeile, 14, ";")) : .Muster = CInt(Token(zeile, 15, ";")) : .Randfarbe = StilFarbe(Token(zeile, 16, ";"))
            .Randbreite = CInt(Token(zeile, 17, ";")) : .HFarbe = CBool(Token(zeile, 18, ";")) : .Füllfarbe = StilFarbe(Token(zeile, 19, ";"))
            .Transparenz = CInt(Token(zeile, 20, ";"))
        End With
        With D3a(nr)
            .Variante = CInt(Token(zeile, 21, ";")) : .Muster = CInt(Token(zeile, 22, ";")) : .Farbton = CInt(Token(zeile, 23, ";"))
            .KFarbe = CBool(Token(zeile, 24, ";")) : .HFarbe = CBool(Token(zeile, 25, ";")) : .Füllfarbe = StilFarbe(Token(zeile, 26, ";"))
            .Transparenz = CInt(Token(zeile, 27, ";"))
        End With
        With SBa(nr)
            .Variante = CInt(Token(zeile, 28, ";")) : .Muster = CInt(Token(zeile, 29, ";")) : .Randfarbe = StilFarbe(Token(zeile, 30, ";"))
            .Randbreite = CInt(Token(zeile, 31, ";")) : .HFarbe = CBool(Token(zeile, 32, ";")) : .Arrange = CInt(Token(zeile, 33, ";"))
            .Füllfarbe = StilFarbe(Token(zeile, 34, ";")) : .Transparenz = CInt(Token(zeile, 35, ";"))
        End With
        With UTa(nr)
            .Variante = CInt(Token(zeile, 36, ";")) : .Muster = CInt(Token(zeile, 37, ";")) : .Randfarbe = StilFarbe(Token(zeile, 38, ";"))
            .Randbreite = CInt(Token(zeile, 39, ";")) : .HFarbe = CBool(Token(zeile, 40, ";")) : .Füllfarbe = StilFarbe(Token(zeile, 41, ";"))
            .Transparenz = CInt(Token(zeile, 42, ";"))
        End With
    End Sub

    ''' <summary>The style line (FBStile.txt fields) of element nr under the given name.</summary>
    Public Function StilZeile(ByVal name As String, ByVal nr As Integer) As String
        Dim t = TPa(nr), d2 = D2a(nr), d3 = D3a(nr), s = SBa(nr), u = UTa(nr)
        ' StilAnwenden splits on ";", so name and Fontname come back intact only without a ";" in
        ' them; any style other than Regular is written as "1" and so comes back as Bold.
        Return String.Join(";", New String() {name,
            CStr(t.Variante), t.Fontname, CStr(t.Ausrichtung), CStr(t.Textgröße), IIf(t.Fontstil = FontStyle.Regular, "0", "1"),
            FarbText(t.Textfarbe), CStr(t.Effektbreite), FarbText(t.Effektfarbe), CStr(t.Transparenz), CStr(t.Winkel),
            CStr(t.DeltaY), t.Tuning,
            CStr(d2.Variante), CStr(d2.Muster), FarbText(d2.Randfarbe), CStr(d2.Randbreite), CStr(d2.HFarbe), FarbText(d2.Füllfarbe), CStr(d2.Transparenz),
            CStr(d3.Variante), CStr(d3.Muster), CStr(d3.Farbton), CStr(d3.KFarbe), CStr(d3.HFarbe), FarbText(d3.Füllfarbe), CStr(d3.Transparenz),
            CStr(s.Variante), CStr(s.Muster), FarbText(s.Randfarbe), CStr(s.Randbreite), CStr(s.HFarbe), CStr(s.Arrange), FarbText(s.Füllfarbe), CStr(s.Transparenz),
            CStr(u.Variante), CStr(u.Muster), FarbText(u.Randfarbe), CStr(u.Randbreite), CStr(u.HFarbe), FarbText(u.Füllfarbe), CStr(u.Transparenz)})
    End Function

    ''' <summary>"R, G, B" to a colour.</summary>
    Private Function StilFarbe(ByVal s As String) As Color
        ' "255, 0, 128" gives R 255, G 0, B 128 with alpha 255; CInt accepts the blanks after the
        ' commas.
        Return Color.FromArgb(CInt(Token(s, 1, ",")), CInt(Token(s, 2, ",")), CInt(Token(s, 3, ",")))
    End Function

    ''' <summary>A colour as "R, G, B".</summary>
    Private Function FarbText(ByVal c As Color) As String
        ' Alpha is not written, so a round trip through StilFarbe gives the same colour fully
        ' opaque.
        Return c.R & ", " & c.G & ", " & c.B
    End Function

    ''' <summary>The whole screen as a bitmap.</summary>
    Public Function ScreenshotAll() As Bitmap
        ' VirtualScreen spans all monitors, and its Location can be negative when a monitor lies
        ' left of or above the primary one.
        Dim r As Rectangle = SystemInformation.VirtualScreen
        Dim bmp As New Bitmap(r.Width, r.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        ' Copying from that location to (0, 0) puts the top left of the whole desktop into the
        ' bitmap's corner.
        g.CopyFromScreen(r.Location, Point.Empty, r.Size)
        g.Dispose()
        Return bmp
    End Function

    ''' <summary>Fills the list with what this program runs on (System.Management is not used: Mono lacks it).</summary>
    Public Sub SysInfo(ByVal liste As ListBox)
        ' The type Mono.Runtime exists only under Mono, so GetType gives Nothing on the .NET
        ' Framework.
        Dim laufzeit As String = CStr(IIf(Type.GetType("Mono.Runtime") Is Nothing, ".NET Framework", "Mono"))
        Dim bs As Screen = Screen.PrimaryScreen
        liste.Items.Clear()
        With liste.Items
            .Add(PROGNAME & " " & PROGVERSION)
            .Add(IIf(deutsch, "Betriebssystem: ", "Operating system: ") & Environment.OSVersion.VersionString & IIf(Environment.Is64BitOperatingSystem, " (64 Bit)", " (32 Bit)"))
            .Add(IIf(deutsch, "Laufzeit: ", "Runtime: ") & laufzeit & ", CLR " & Environment.Version.ToString())
            .Add(IIf(deutsch, "Prozessoren: ", "Processors: ") & Environment.ProcessorCount)
            ' Integer division by 1048576 rounds down: 8589934592 bytes give 8192 MB.
            .Add(IIf(deutsch, "Arbeitsspeicher: ", "Memory: ") & (My.Computer.Info.TotalPhysicalMemory \ (1024 * 1024)) & " MB, " & IIf(deutsch, "frei ", "free ") & (My.Computer.Info.AvailablePhysicalMemory \ (1024 * 1024)) & " MB")
            .Add(IIf(deutsch, "Arbeitsspeicher des Programms: ", "Memory used by the program: ") & (Process.GetCurrentProcess().WorkingSet64 \ (1024 * 1024)) & " MB")
            ' Size and colour depth are those of the primary screen only; the count covers all
            ' screens.
            .Add(IIf(deutsch, "Bildschirm: ", "Screen: ") & bs.Bounds.Width & " x " & bs.Bounds.Height & ", " & bs.BitsPerPixel & " Bit, " & Screen.AllScreens.Length & IIf(deutsch, " Bildschirm(e)", " screen(s)"))
        End With
    End Sub

    ''' <summary>
    ''' Issues no licence number: it asks the stand-in for the maker's licence server
    ''' (stubs/Lizenzpruefung.vb), which refuses, and reports that. L1..L4 stay as they are.
    ''' </summary>
    Public Sub GenLizNr(ByVal code As String, ByRef L1 As String, ByRef L2 As String, ByRef L3 As String, ByRef L4 As String)
        ' This Sub never assigns L1..L4, so the caller's values stay whatever LizenzAusstellen
        ' returns.
        If Not LizenzAusstellen(code) Then
            If deutsch Then
                Kom = "Es wurde keine Lizenznummer ausgestellt: der Lizenzserver (Platzhalter) lehnt ab."
            Else
                Kom = "No licence number was issued: the licence server (stand-in) refuses."
            End If
            ' Logged first, then shown, as in Freischaltung.
            WriteProt(Kom, 0, "R")
            MessageBox.Show(Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

End Module
