Imports System.IO
Imports System.Globalization
Imports System.Reflection

Partial Public Module Haupt

    ''' <summary>The saved styles, one FBStile.txt line each (the name is the first field).</summary>
    Public Stile As New List(Of String)

    ''' <summary>
    ''' Reads the styles from UserAppDataStile. A missing user file is first created from the
    ''' file beside the program (ExeDataStile) or, when that is missing too, from the resource.
    ''' </summary>
    Public Sub StileEinlesen()
        Try
            If Not File.Exists(UserAppDataStile) Then
                If File.Exists(ExeDataStile) Then
                    File.Copy(ExeDataStile, UserAppDataStile)
                Else
                    File.WriteAllText(UserAppDataStile, My.Resources.FBStile)
                End If
            End If
            Stile.Clear()
            For Each zeile As String In File.ReadAllLines(UserAppDataStile)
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
        Dim f = Function(n As Integer) Token(zeile, n, ";")
        With TPa(nr)
            .Variante = CInt(f(2))
            .Fontname = f(3)
            If Not FontExists(.Fontname) Then .Fontname = ERSATZFONT
            .Ausrichtung = CInt(f(4))
            .Textgröße = CSng(f(5))
            .Fontstil = CType(IIf(f(6) = "0", FontStyle.Regular, FontStyle.Bold), FontStyle)
            .Textfarbe = StilFarbe(f(7))
            .Effektbreite = CSng(f(8))
            .Effektfarbe = StilFarbe(f(9))
            .Transparenz = CInt(f(10))
            .Winkel = CInt(f(11))
            .DeltaY = CInt(f(12))
            .Tuning = f(13)
        End With
        With D2a(nr)
            .Variante = CInt(f(14)) : .Muster = CInt(f(15)) : .Randfarbe = StilFarbe(f(16))
            .Randbreite = CInt(f(17)) : .HFarbe = CBool(f(18)) : .Füllfarbe = StilFarbe(f(19))
            .Transparenz = CInt(f(20))
        End With
        With D3a(nr)
            .Variante = CInt(f(21)) : .Muster = CInt(f(22)) : .Farbton = CInt(f(23))
            .KFarbe = CBool(f(24)) : .HFarbe = CBool(f(25)) : .Füllfarbe = StilFarbe(f(26))
            .Transparenz = CInt(f(27))
        End With
        With SBa(nr)
            .Variante = CInt(f(28)) : .Muster = CInt(f(29)) : .Randfarbe = StilFarbe(f(30))
            .Randbreite = CInt(f(31)) : .HFarbe = CBool(f(32)) : .Arrange = CInt(f(33))
            .Füllfarbe = StilFarbe(f(34)) : .Transparenz = CInt(f(35))
        End With
        With UTa(nr)
            .Variante = CInt(f(36)) : .Muster = CInt(f(37)) : .Randfarbe = StilFarbe(f(38))
            .Randbreite = CInt(f(39)) : .HFarbe = CBool(f(40)) : .Füllfarbe = StilFarbe(f(41))
            .Transparenz = CInt(f(42))
        End With
    End Sub

    ''' <summary>The style line (FBStile.txt fields) of element nr under the given name.</summary>
    Public Function StilZeile(ByVal name As String, ByVal nr As Integer) As String
        Dim t = TPa(nr), d2 = D2a(nr), d3 = D3a(nr), s = SBa(nr), u = UTa(nr)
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
        Return Color.FromArgb(CInt(Token(s, 1, ",")), CInt(Token(s, 2, ",")), CInt(Token(s, 3, ",")))
    End Function

    ''' <summary>A colour as "R, G, B".</summary>
    Private Function FarbText(ByVal c As Color) As String
        Return c.R & ", " & c.G & ", " & c.B
    End Function

    ''' <summary>The whole screen as a bitmap.</summary>
    Public Function ScreenshotAll() As Bitmap
        Dim r As Rectangle = SystemInformation.VirtualScreen
        Dim bmp As New Bitmap(r.Width, r.Height)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.CopyFromScreen(r.Location, Point.Empty, r.Size)
        End Using
        Return bmp
    End Function

    ''' <summary>Fills the list with what this program runs on (System.Management is not used: Mono lacks it).</summary>
    Public Sub SysInfo(ByVal liste As ListBox)
        Dim T = Function(de As String, en As String) If(deutsch, de, en)
        Dim laufzeit As String = ".NET Framework"
        Dim mono As Type = Type.GetType("Mono.Runtime")
        If mono IsNot Nothing Then laufzeit = "Mono " & mono.GetMethod("GetDisplayName", BindingFlags.NonPublic Or BindingFlags.Static).Invoke(Nothing, Nothing)
        Dim bs As Screen = Screen.PrimaryScreen
        liste.Items.Clear()
        With liste.Items
            .Add(PROGNAME & " " & PROGVERSION)
            .Add(T("Betriebssystem: ", "Operating system: ") & Environment.OSVersion.VersionString & If(Environment.Is64BitOperatingSystem, " (64 Bit)", " (32 Bit)"))
            .Add(T("Laufzeit: ", "Runtime: ") & laufzeit & ", CLR " & Environment.Version.ToString())
            .Add(T("Prozessoren: ", "Processors: ") & Environment.ProcessorCount)
            .Add(T("Arbeitsspeicher: ", "Memory: ") & (My.Computer.Info.TotalPhysicalMemory \ (1024 * 1024)) & " MB, " & T("frei ", "free ") & (My.Computer.Info.AvailablePhysicalMemory \ (1024 * 1024)) & " MB")
            .Add(T("Arbeitsspeicher des Programms: ", "Memory used by the program: ") & (Process.GetCurrentProcess().WorkingSet64 \ (1024 * 1024)) & " MB")
            .Add(T("Bildschirm: ", "Screen: ") & bs.Bounds.Width & " x " & bs.Bounds.Height & ", " & bs.BitsPerPixel & " Bit, " & Screen.AllScreens.Length & T(" Bildschirm(e)", " screen(s)"))
            .Add(T("Kultur: ", "Culture: ") & CultureInfo.CurrentCulture.DisplayName & " / " & CultureInfo.CurrentUICulture.DisplayName)
            .Add(T("Benutzer: ", "User: ") & Environment.UserName & " @ " & Environment.MachineName)
            .Add(T("Programm: ", "Program: ") & Application.ExecutablePath)
            .Add(T("Benutzerdaten: ", "User data: ") & Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData))
            .Add(T("Stile: ", "Styles: ") & UserAppDataStile)
            .Add(T("Temporärer Ordner: ", "Temporary folder: ") & TempPath)
        End With
    End Sub

    ''' <summary>
    ''' Issues no licence number: it asks the stand-in for the maker's licence server
    ''' (stubs/Lizenzpruefung.vb), which refuses, and reports that. L1..L4 stay as they are.
    ''' </summary>
    Public Sub GenLizNr(ByVal code As String, ByRef L1 As String, ByRef L2 As String, ByRef L3 As String, ByRef L4 As String)
        If Not LizenzAusstellen(code) Then
            If deutsch Then
                Kom = "Es wurde keine Lizenznummer ausgestellt: der Lizenzserver (Platzhalter) lehnt ab."
            Else
                Kom = "No licence number was issued: the licence server (stand-in) refuses."
            End If
            WriteProt(Kom, 0, "R")
            MessageBox.Show(Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

End Module
