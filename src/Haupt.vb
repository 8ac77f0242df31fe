Imports System.IO
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32

''' <summary>
''' Program-wide values, parameter records and routines shared by all windows.
''' </summary>
Public Module Haupt

#Region "Records"
    ''' <summary>Parameters of one text element (Textpos in % of the picture, Transparenz as alpha).</summary>
    Public Structure TextParameter
        Public Variante As Integer
        Public Bildtext As String
        Public Fontname As String
        Public Ausrichtung As Integer
        Public Textpos As Point
        Public Fontstil As FontStyle
        Public Textgröße As Single
        Public Textfarbe As Color
        Public Effektbreite As Single
        Public Effektfarbe As Color
        Public Transparenz As Integer
        Public Winkel As Integer
        Public DeltaY As Integer
        Public Tuning As String
    End Structure

    Public Structure Rahmen2D
        Public Variante As Integer
        Public Muster As Integer
        Public Randfarbe As Color
        Public Randbreite As Integer
        Public HFarbe As Boolean
        Public Füllfarbe As Color
        Public Transparenz As Integer
    End Structure

    Public Structure Rahmen3D
        Public Variante As Integer
        Public Muster As Integer
        Public Farbton As Integer
        Public KFarbe As Boolean
        Public HFarbe As Boolean
        Public Füllfarbe As Color
        Public Transparenz As Integer
    End Structure

    ''' <summary>Speech bubble (SB) and subtitle band (UT).</summary>
    Public Structure RahmenBand
        Public Variante As Integer
        Public Muster As Integer
        Public Randfarbe As Color
        Public Randbreite As Integer
        Public HFarbe As Boolean
        Public Arrange As Integer
        Public Füllfarbe As Color
        Public Transparenz As Integer
    End Structure

    ''' <summary>The photo: folders, names, crop and output scaling.</summary>
    Public Structure BildParameter
        Public TreePath_Ein As String
        Public TreePath_Aus As String
        Public TreeUser_Ein As Boolean
        Public TreeUser_Aus As Boolean
        Public Name_Ein As String
        Public Name_Aus As String
        Public DPos_Ein As Integer
        Public Winkel As Integer
        Public Lang As Single
        Public Kurz As Single
        Public SchnittPos As Integer
        Public DX1 As Single
        Public DX2 As Single
        Public DY1 As Single
        Public DY2 As Single
        Public SKALD As Single
        Public PixelNeu As Integer
    End Structure
#End Region

#Region "Werte"
    Public Const PROGNAME As String = "FotoBeschriften"
    Public Const PROGVERSION As String = "1.0"
    Public Const PROGDESC_DE As String = "Fotos beschriften mit Effekten und Rahmen"
    Public Const PROGDESC_EN As String = "Captions with effects and frames on photos"
    Public Const RANDABSTAND As Integer = 10
    Public Const DWi As Integer = 668, DHi As Integer = 334
    ''' <summary>Picture diagonal at which a text size counts in pixels.</summary>
    Public Const DIANORM As Single = 1000

    Public deutsch As Boolean = True
    Public sprache As String = "0"
    Public Kom, varwert As String
    Public IT, ITe As Integer
    Public TP, TPa(99) As TextParameter
    Public D2, D2a(99) As Rahmen2D
    Public D3, D3a(99) As Rahmen3D
    Public SB, SBa(99), UT, UTa(99) As RahmenBand
    Public BP As BildParameter
    Public commoncolor As Color
    Public rkey As RegistryKey = Registry.CurrentUser
    Public SubKey As RegistryKey
    Public SCREENWIDTH, SCREENHEIGHT As Integer
    Public KgV As Integer
    Public Rand As GraphicsPath
    Public BArr(99) As Bitmap
    Public BOri, BOut, BOut_A As Bitmap
    Public BBBneu As Size
    Public BWidth, BHeight As Integer
    Public ZUSCHNITT As Rectangle
    Public HI, WI, TI, LI As Integer
    Public BildOk, exitok, KorrDatSchreiben As Boolean
    Public AltDate As Date
    Public Modus As String = "NeuesFoto"
    Public FirstDay, LIZLEVEL As String
    Public LIZNR1, LIZNR2, LIZNR3, LIZNR4 As String
    Public Orientierung, ProtShow As String
    Public RectProt, RectPrev, RectWahlExp, RectWahlLst As String
    Public SubNodeSize As Integer = 100
    Public ThumbSize As Integer = 2
    Public SpeedVar, NoCDRom, Zeilensprung As String
    Public UseMyFonts As Boolean
    Public MyFonts As String = ""
    Public TempPath, UserAppDataStile, ExeDataStile, ERSATZFONT As String
    Public hilfecode As String = "0."
    Public formfontindex As Integer
    Public formskalieren As String = "N"
    Public ScNr As Integer
    Public Testen As Boolean
    Public xchanged, ychanged As Boolean
    Public WZelle, HZelle, WPic, HPic, PADPAN, HLab As Integer
    Public FSize As Single
    ''' <summary>Names of the installed font families, built by FontExists("").</summary>
    Public ReadOnly Schriften As New List(Of String)
#End Region

    ''' <summary>
    ''' Application values, paths, the registry key (created when missing), screen size and the
    ''' variant list that Mybase_Load reads before the settings.
    ''' </summary>
    Public Sub Init()
        TempPath = Path.GetTempPath()
        Dim appdata As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), PROGNAME)
        Directory.CreateDirectory(appdata)
        UserAppDataStile = Path.Combine(appdata, "FBStile.txt")
        ExeDataStile = Path.Combine(Application.StartupPath, "FBStile.txt")
        ERSATZFONT = FontFamily.GenericSansSerif.Name
        SubKey = rkey.CreateSubKey("Software\FotoBeschriften")
        formfontindex = CInt(SubKey.GetValue("Skalierung", "0"))
        formskalieren = SubKey.GetValue("SkalierenJ", "N")
        SubKey.Close()
        SCREENWIDTH = Screen.PrimaryScreen.Bounds.Width
        SCREENHEIGHT = Screen.PrimaryScreen.Bounds.Height
        Rahmen.ComboFüllen()
    End Sub

    ''' <summary>
    ''' Appends a line to the log window. Stufe 1 opens a new section (blank line, bold); TH
    ''' colours the line: "G" green, "B" blue, "R" red.
    ''' </summary>
    Public Sub WriteProt(ByVal text As String, Optional ByVal Stufe As Integer = 0, Optional ByVal TH As String = "")
        With Protokoll.RTF
            If Stufe = 1 AndAlso .TextLength > 0 Then .AppendText(vbLf)
            .SelectionStart = .TextLength
            .SelectionLength = 0
            Select Case TH
                Case "G" : .SelectionColor = Color.Green
                Case "B" : .SelectionColor = Color.Blue
                Case "R" : .SelectionColor = Color.Red
                Case Else : .SelectionColor = Color.Black
            End Select
            .SelectionFont = New Font(.Font, CType(IIf(Stufe = 1, FontStyle.Bold, FontStyle.Regular), FontStyle))
            .AppendText(text & vbLf)
            .ScrollToCaret()
        End With
    End Sub

    ''' <summary>The n-th part (1-based) of s split at sep, trimmed; "" when there is none.</summary>
    Public Function Token(ByVal s As String, ByVal n As Integer, ByVal sep As String) As String
        Dim teile As String() = s.Split(sep.ToCharArray())
        If n < 1 Or n > teile.Length Then Return ""
        Return teile(n - 1).Trim()
    End Function

    ''' <summary>Enlarges the form's font by a tenth per step of formfontindex when scaling is on.</summary>
    Public Sub ScaleFont(ByVal form As Form)
        If formskalieren <> "J" Or formfontindex = 0 Then Exit Sub
        form.Font = New Font(form.Font.FontFamily, form.Font.Size * (1 + 0.1F * formfontindex), form.Font.Style)
    End Sub

    ''' <summary>True when the font family is installed; FontExists("") (re)builds the list.</summary>
    Public Function FontExists(ByVal name As String) As Boolean
        If name = "" Or Schriften.Count = 0 Then
            Schriften.Clear()
            Dim ifc As New Text.InstalledFontCollection()
            For Each ff As FontFamily In ifc.Families
                If Not Schriften.Contains(ff.Name) Then Schriften.Add(ff.Name)
            Next
            ifc.Dispose()
        End If
        Return name <> "" AndAlso Schriften.Contains(name)
    End Function

    ''' <summary>Fills the list with the installed fonts, or only with MyFonts when UseMyFonts is set.</summary>
    Public Sub FontsAuflisten(ByVal liste As ListBox)
        Dim meine As String() = MyFonts.Split(";"c)
        liste.Items.Clear()
        For Each name As String In Schriften
            If Not UseMyFonts Or Array.IndexOf(meine, name) >= 0 Then liste.Items.Add(name)
        Next
    End Sub

    ''' <summary>True when a file can be created in the folder.</summary>
    Public Function CanWrite(ByVal ordner As String) As Boolean
        Try
            Dim probe As String = Path.Combine(ordner, "~fb" & Guid.NewGuid().ToString("N") & ".tmp")
            File.WriteAllText(probe, "")
            File.Delete(probe)
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>Releases the pictures of the previous photo.</summary>
    Public Sub FlushMemory()
        If BOut IsNot Nothing Then BOut.Dispose() : BOut = Nothing
        If BOri IsNot Nothing Then BOri.Dispose() : BOri = Nothing
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

    ''' <summary>The window's place and size as "left;top;width;height".</summary>
    Public Function Rechteck(ByVal f As Form) As String
        Dim r As Rectangle = IIf(f.WindowState = FormWindowState.Normal, f.Bounds, f.RestoreBounds)
        Return r.Left & ";" & r.Top & ";" & r.Width & ";" & r.Height
    End Function

    ''' <summary>Places the window at rect ("left;top;width;height").</summary>
    Public Sub Platzieren(ByVal f As Form, ByVal rect As String)
        Dim r As String() = rect.Split(";"c)
        f.SetBounds(CInt(r(0)), CInt(r(1)), CInt(r(2)), CInt(r(3)))
    End Sub

    ''' <summary>Stores the window's place under name in the program's registry key and returns it.</summary>
    Public Function RechteckMerken(ByVal f As Form, ByVal name As String) As String
        Dim r As String = Rechteck(f)
        Dim key As RegistryKey = rkey.CreateSubKey("Software\FotoBeschriften")
        key.SetValue(name, r)
        key.Close()
        Return r
    End Function

    ''' <summary>A fixed dialog with the client size w x h, not in the task bar, placed by its Load.</summary>
    Public Sub Dialogfenster(ByVal f As Form, ByVal w As Integer, ByVal h As Integer)
        f.ClientSize = New Size(w, h)
        f.FormBorderStyle = FormBorderStyle.FixedDialog
        f.MaximizeBox = False : f.MinimizeBox = False : f.ShowInTaskbar = False
        f.StartPosition = FormStartPosition.Manual
    End Sub

    ''' <summary>Logs the memory the program uses.</summary>
    Public Sub Arbeitsspeicher()
        Dim mb As Long = Process.GetCurrentProcess().WorkingSet64 \ (1024 * 1024)
        If deutsch Then WriteProt("Arbeitsspeicher: " & mb & " MB") Else WriteProt("Working memory: " & mb & " MB")
    End Sub

    ''' <summary>
    ''' Saves bmp as a JPEG of the given quality (0..100) with the resolution set on bmp, written
    ''' into the JFIF header (dots per inch), which GDI+ under Mono leaves unset.
    ''' </summary>
    Public Sub SaveCompJPEG(ByVal datei As String, ByVal bmp As Bitmap, ByVal qualität As Long)
        Dim codec As Imaging.ImageCodecInfo = Nothing
        For Each c As Imaging.ImageCodecInfo In Imaging.ImageCodecInfo.GetImageEncoders()
            If c.FormatID = Imaging.ImageFormat.Jpeg.Guid Then codec = c
        Next
        Dim parameter As New Imaging.EncoderParameters(1)
        Dim datenstrom As New MemoryStream()
        parameter.Param(0) = New Imaging.EncoderParameter(Imaging.Encoder.Quality, qualität)
        bmp.Save(datenstrom, codec, parameter)
        Dim daten As Byte() = datenstrom.ToArray()
        datenstrom.Dispose()
        parameter.Dispose()
        If Text.Encoding.ASCII.GetString(daten, 6, 4) = "JFIF" Then
            daten(13) = 1
            daten(14) = CByte(CInt(bmp.HorizontalResolution) \ 256) : daten(15) = CByte(CInt(bmp.HorizontalResolution) Mod 256)
            daten(16) = CByte(CInt(bmp.VerticalResolution) \ 256) : daten(17) = CByte(CInt(bmp.VerticalResolution) Mod 256)
        End If
        File.WriteAllBytes(datei, daten)
    End Sub

    ''' <summary>
    ''' Opens a file or an address with the program the system has for it (on Linux through
    ''' xdg-open, whose error code tells that it found none). A failure is written to the log.
    ''' </summary>
    Public Sub ShellExecute(ByVal hwnd As Integer, ByVal verb As String, ByVal datei As String, ByVal params As String, ByVal dir As String, ByVal show As Integer)
        Dim ok As Boolean = True
        Try
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                Dim psi As New ProcessStartInfo("xdg-open", """" & datei & """")
                psi.UseShellExecute = False
                Dim p As Process = Process.Start(psi)
                ' A browser that starts keeps the opener running; one that finds nothing ends at once.
                If p.WaitForExit(2000) Then ok = (p.ExitCode = 0)
            Else
                Process.Start(datei)
            End If
        Catch
            ok = False
        End Try
        If ok Then
            WriteProt(verb & " " & datei)
        Else
            If deutsch Then Kom = "Konnte nicht geöffnet werden: " Else Kom = "Could not be opened: "
            WriteProt(Kom & datei, 0, "R")
        End If
    End Sub

End Module
