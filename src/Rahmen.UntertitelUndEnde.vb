' Handles the user-text band settings on the Rahmen form, plus the form's closing, tooltip, link,
' dialog and diagnostic-mail actions. Each band control writes its value into Haupt.UTa(Haupt.IT)
' only while ladenok is set, so filling the controls during loading does not write back, and then
' calls ZeigeDemo_UT to redraw a preview with a 50-pixel band at the bottom. On closing, Haupt.IT
' is reset from Haupt.ITe, the matching entries of the parameter arrays are copied into Haupt.TP,
' D2, D3, SB and UT, and those entries are written to the registry. Once the user agrees,
' StummeMail mails the protocol lines, system information and a screenshot.
Imports Microsoft.Win32
Imports System.Management
Imports System.Net
Imports System.Net.Mail
'********************************************************************************
Partial Public Class Rahmen
    Inherits System.Windows.Forms.Form

    '******************************************************************************************
    '* Private Variables

    '*****************************************************************
    Const curhelp As String = "0."
    '*****************************************************************
    Private Sub UTvarToXY()
        ' Variante 1 places the position at (50, 100); every other value places it at (50, 0), so
        ' X is the same in both cases and only Y depends on the variant.
        If Haupt.UTa(Haupt.IT).Variante = 1 Then
            PosX.Value = 50
            PosY.Value = 100
        Else
            PosX.Value = 50
            PosY.Value = 0
        End If
    End Sub
    '*****************************************************************
    '******** Begin Füllmuster  *********************
    '*****************************************************************
    Private Sub MusterUT_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MusterUT.ValueChanged
        Dim NUP As NumericUpDown
        NUP = sender
        ' Values wrap around rather than stop: 49 becomes 1 and 0 becomes 48, so stepping past
        ' either end cycles through the 48 patterns. Setting Value here raises ValueChanged again,
        ' so the handler runs a second time with the wrapped value.
        If NUP.Value > 48 Then NUP.Value = 1
        If NUP.Value < 1 Then NUP.Value = 48
        If ladenok Then
            Haupt.UTa(Haupt.IT).Muster = NUP.Value
            ' A new pattern clears the tuning string of the matching text-parameter entry, and the
            ' pattern adjustment window is closed before the preview is redrawn.
            Haupt.TPa(Haupt.IT).Tuning = "0/0/0"
            FüllmusterAnp.Close()
            ZeigeDemo_UT()
        End If
    End Sub
    Private Sub RandfarbeUT_B_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RandfarbeUT_B.Click
        ' Haupt.commoncolor carries the color both ways: it seeds the modal Farbauswahl dialog
        ' with the current swatch, and whatever the dialog leaves in it after ShowDialog returns
        ' is copied to the swatch and the band entry.
        Haupt.commoncolor = RandfarbeUT.BackColor
        Farbauswahl.ShowDialog()
        RandfarbeUT.BackColor = Haupt.commoncolor
        Haupt.UTa(Haupt.IT).Randfarbe = Haupt.commoncolor
        ZeigeDemo_UT()
    End Sub
    Private Sub RandbreiteUT_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RandbreiteUT.ValueChanged
        Dim NUP As NumericUpDown
        NUP = sender
        ' Border width wraps within 0 to 16: 17 becomes 0 and -1 becomes 16. Zero means no border
        ' line, because ZeigeDemo_UT only draws the line when Randbreite is above zero.
        If NUP.Value > 16 Then NUP.Value = 0
        If NUP.Value < 0 Then NUP.Value = 16
        If ladenok Then
            Haupt.UTa(Haupt.IT).Randbreite = NUP.Value
            ZeigeDemo_UT()
        End If
    End Sub
    Private Sub HFarbeUT_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles HFarbeUT.CheckedChanged
        If ladenok Then
            Dim CB As CheckBox
            CB = sender
            ' HFarbe chooses between the two fills in ZeigeDemo_UT: checked means a solid color
            ' with alpha, unchecked means the texture pattern selected by Muster.
            Haupt.UTa(Haupt.IT).HFarbe = CB.Checked
            ZeigeDemo_UT()
        End If
    End Sub
    Private Sub FüllfarbeUT_B_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FüllfarbeUT_B.Click
        ' Uses the same commoncolor round trip as the border color, but stores the result as the
        ' fill color. The fill color is used only when HFarbe is set.
        Haupt.commoncolor = FüllfarbeUT.BackColor
        Farbauswahl.ShowDialog()
        FüllfarbeUT.BackColor = Haupt.commoncolor
        Haupt.UTa(Haupt.IT).Füllfarbe = Haupt.commoncolor
        ZeigeDemo_UT()
    End Sub
    Private Sub TransparenzUT_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TransparenzUT.ValueChanged
        Dim NUP As NumericUpDown
        NUP = sender
        If NUP.Value > 100 Then NUP.Value = 0
        If NUP.Value < 0 Then NUP.Value = 100
        If ladenok Then
            ' The control shows transparency in percent, and this line turns it into an alpha
            ' value for Color.FromArgb: 0 gives 255 (opaque), 100 gives 0 (invisible), and 40
            ' gives 2.55 * 60 = 153.
            Haupt.UTa(Haupt.IT).Transparenz = 2.55 * (100 - CInt(NUP.Value))
            ZeigeDemo_UT()
        End If
    End Sub


    '*****************************************************************
    Private Sub ZeigeDemo_UT()
        Dim HRAM As System.Drawing.Image
        Dim PEN As Pen
        Dim Breite As Single
        Try
            ' The whole DWi by DHi preview area is first cleared to ivory, so the previous band
            ' and border line do not show through the new drawing.
            Dim B As System.Drawing.Brush = New System.Drawing.SolidBrush(Color.Ivory)
            GR0.FillRectangle(B, New Rectangle(0, 0, Haupt.DWi, Haupt.DHi)) : B.Dispose()
            Dim w As Integer = 50
            ' The band is a strip of w = 50 pixels across the full width at the bottom edge,
            ' running from DHi - 50 to DHi.
            Dim R As Rectangle = New Rectangle(0, Haupt.DHi - w, Haupt.DWi, w)
            If Haupt.UTa(Haupt.IT).HFarbe Then
                ' Transparenz becomes the alpha channel of the fill color, so the ivory background
                ' shows through it in proportion.
                Dim C As Color = Color.FromArgb(Haupt.UTa(Haupt.IT).Transparenz, Haupt.UTa(Haupt.IT).Füllfarbe)
                Dim B1 As Brush = New System.Drawing.SolidBrush(C)
                GR0.FillRectangle(B1, R) : B1.Dispose()
            Else
                ' ReadPattern receives the pattern number and DWi, and its image is tiled over the
                ' band by the TextureBrush. Both the brush and the image are disposed once the
                ' fill is done.
                HRAM = ReadPattern(Haupt.UTa(Haupt.IT).Muster, Haupt.DWi) ' auf Druckergröße normiert
                B = New TextureBrush(HRAM)
                GR0.FillRectangle(B, R) : B.Dispose() : HRAM.Dispose()
            End If
                PEN = New Pen(Haupt.UTa(Haupt.IT).Randfarbe) ' Kontur
                ' The pen width grows with Randbreite at one pixel per step, because 0.02 * 50 =
                ' 1. A Randbreite of 16 gives a 16-pixel line.
                PEN.Width = 0.02 * Haupt.UTa(Haupt.IT).Randbreite * w
                Breite = 0.5 * PEN.Width
                ' A line is stroked centered on its Y coordinate, so moving it up by half its
                ' width makes it sit directly on top of the band. With width 4, Y = DHi - 52 and
                ' the stroke covers DHi - 54 to DHi - 50.
                If Haupt.UTa(Haupt.IT).Randbreite > 0 Then GR0.DrawLine(PEN, 0, Haupt.DHi - w - Breite, Haupt.DWi, Haupt.DHi - w - Breite)
                PEN.Dispose()

            ' BM0 is assigned to the picture box after the drawing through GR0 is finished. The
            ' buttons are then disabled while the preview is shown.
            PB.Image = BM0
            EnableButtons(False) ' Alle Buttons vorläufig aussperren
        Catch ex As Exception
            If Haupt.deutsch Then
                ' Any drawing error is reported in the selected language through Haupt.Kom, and
                ' the preview is not assigned.
                Haupt.Kom = "Fehler bei PBFüllen " + ex.Message
            Else
                Haupt.Kom = "Error by PBFüllen " + ex.Message
            End If
            MessageBox.Show(Haupt.Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

     '************************************
    Private Sub URL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles URL.Click
        URLGoTo(Me.Handle.ToInt32, URL.Text)
    End Sub
    Private Sub URLGoTo(ByVal hWnd As Integer, ByVal URL As String)
        Cursor.Current = Cursors.WaitCursor
        If URL.Substring(0, 7) <> "http://" Then URL = "http://" + URL
        ShellExecute(hWnd, "Open", URL, "", "", 3)
        Cursor.Current = Cursors.Default
    End Sub
    '*******************************************
    Private Sub Glühlampe_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Glühlampe1.MouseDown, Glühlampe2.MouseDown, Glühlampe3.MouseDown, Glühlampe4.MouseDown, _
    Glühlampe5.MouseDown, Glühlampe6.MouseDown
        Dim Lampe As PictureBox
        Lampe = sender
        ' Each lamp places the shared Tip panel at its own fixed position and fills TB with its
        ' German or English text. Glühlampe3 and Glühlampe7 position the panel relative to the
        ' lamp, placing it 10 pixels to the lamp's left.
        Select Case Lampe.Name
            Case "Glühlampe1"
                Tip.Left = 380 : Tip.Top = 170
                If Haupt.deutsch Then TB.Text = TB1TextDE Else TB.Text = TB1TextEN
            Case "Glühlampe2"
                Tip.Left = 380 : Tip.Top = 100
                If Haupt.deutsch Then TB.Text = TB2textDE Else TB.Text = TB2TextEN
            Case "Glühlampe3"
                Tip.Left = Lampe.Left - (Tip.Width + 10) : Tip.Top = 97
                If Haupt.deutsch Then TB.Text = TB3textDE Else TB.Text = TB3TextEN
            Case "Glühlampe4"
                Tip.Left = 260 : Tip.Top = 240
                If Haupt.deutsch Then TB.Text = TB4textDE Else TB.Text = TB4TextEN
            Case "Glühlampe5"
                Tip.Left = 380 : Tip.Top = 100
                If Haupt.deutsch Then TB.Text = TB5textDE Else TB.Text = TB5textEN
            Case "Glühlampe6"
                Tip.Left = 260 : Tip.Top = 240
                If Haupt.deutsch Then TB.Text = TB6textDE Else TB.Text = TB6textEN
            Case "Glühlampe7"
                Tip.Left = Lampe.Left - (Tip.Width + 10) : Tip.Top = 30
                If Haupt.deutsch Then TB.Text = TB7textDE Else TB.Text = TB7textEN
        End Select
        ' Rounding the corners with radius 40 happens before the panel is shown, and the outline
        ' with the same radius is drawn after it becomes visible.
        Abrunden(Tip, 40)
        Tip.Visible = True ' Join MouseDown mit MouseUP
        TipKontur(Tip, 40) ' abgerundete Konturlinie
    End Sub
    Private Sub Glühlampe_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Glühlampe1.MouseUp, Glühlampe2.MouseUp, Glühlampe3.MouseUp, Glühlampe4.MouseUp, Glühlampe5.MouseUp, Glühlampe6.MouseUp
        ' Hiding the panel on release means the tip stays visible only while the mouse button is
        ' held down on a lamp.
        Tip.Visible = False
    End Sub
    Private Sub Rahmen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Hilfe.Close()
        Protokoll.Ende = True
        Protokoll.Close()
        Vorschau.Close()
        ImportBildLst.Close()
        ImportBildExp.Close()
        ' Resets the working index from ITe before saving, so the entries written below come from
        ' that slot of each parameter array. Haupt.TP, D2, D3, SB and UT are then updated to point
        ' to those entries.
        Haupt.IT = Haupt.ITe
        Haupt.TP = Haupt.TPa(Haupt.IT) : Haupt.D2 = Haupt.D2a(Haupt.IT) : Haupt.D3 = Haupt.D3a(Haupt.IT) : Haupt.SB = Haupt.SBa(Haupt.IT) : Haupt.UT = Haupt.UTa(Haupt.IT)
        ' The subkey is opened writable, and every value below is written through it before it is
        ' closed and StileAusgeben runs.
        subkey = rkey.OpenSubKey("Software\FotoBeschriften", True)
        subkey.SetValue("Skalierung", CStr(Haupt.formfontindex))
        subkey.SetValue("SkalierenJ", Haupt.formskalieren)
        subkey.SetValue("FirstDay", Haupt.FirstDay)
        subkey.SetValue("StudioFB", Haupt.LIZLEVEL)
        subkey.SetValue("Orientierung", Haupt.Orientierung)
        ' A leading "*" in the saved folder path records that TreeUser_Ein is set, and the same
        ' applies to OutDir and TreeUser_Aus.
        subkey.SetValue("WorkDir", IIf(Haupt.BP.TreeUser_Ein, "*" + Haupt.BP.TreePath_Ein, Haupt.BP.TreePath_Ein))
        subkey.SetValue("OutDir", IIf(Haupt.BP.TreeUser_Aus, "*" + Haupt.BP.TreePath_Aus, Haupt.BP.TreePath_Aus))
        ' Some flags are saved as "J" or "N" strings rather than as Boolean values.
        subkey.SetValue("Korrekturdatei", IIf(Haupt.KorrDatSchreiben, "J", "N"))
        subkey.SetValue("Sprache", Haupt.sprache)
        ' The paper format is stored as a single string of the two dimensions joined by ";".
        subkey.SetValue("Papierformat", LANG.Text + ";" + KURZ.Text)
        subkey.SetValue("DPos_Ein", Haupt.BP.DPos_Ein)
        subkey.SetValue("UseMyFonts", IIf(Haupt.UseMyFonts, "J", "N"))
        subkey.SetValue("MyFonts", Haupt.MyFonts)
        subkey.SetValue("ProtShow", Haupt.ProtShow)
        subkey.SetValue("SubNodeSize", CStr(Haupt.SubNodeSize))
        subkey.SetValue("ThumbSize", Haupt.ThumbSize)
        subkey.SetValue("Speedvar", Haupt.SpeedVar)
        subkey.SetValue("NoCDRom", Haupt.NoCDRom)
        subkey.SetValue("Zeilensprung", Haupt.Zeilensprung)
        '(Teil 1) **************************Textparameter*****************************************
        subkey.SetValue("TPVariante", Haupt.TP.Variante)
        subkey.SetValue("TPBildtext", Haupt.TP.Bildtext)
        subkey.SetValue("TPFontname", Haupt.TP.Fontname)
        subkey.SetValue("TPAusrichtung", Haupt.TP.Ausrichtung)
        subkey.SetValue("TPPosX", Haupt.TP.Textpos.X)
        subkey.SetValue("TPPosY", Haupt.TP.Textpos.Y)
        ' Only two styles are distinguished: any style other than Regular is saved as "Bold".
        subkey.SetValue("TPFontstil", IIf(Haupt.TP.Fontstil = FontStyle.Regular, "Regular", "Bold"))
        subkey.SetValue("TPTextgröße", Haupt.TP.Textgröße)
        Dim Color1 As Color = Haupt.TP.Textfarbe
        ' Colors are stored as "R, G, B" text, so the alpha channel of a color is not saved. Every
        ' color value below uses this same format.
        subkey.SetValue("TPTextfarbe", Color1.R.ToString + ", " + Color1.G.ToString + ", " + Color1.B.ToString)
        subkey.SetValue("TPEffektbreite", Haupt.TP.Effektbreite)
        Dim Color2 As Color = Haupt.TP.Effektfarbe
        subkey.SetValue("TPEffektfarbe", Color2.R.ToString + ", " + Color2.G.ToString + ", " + Color2.B.ToString)
        subkey.SetValue("TPTransparenz", Haupt.TP.Transparenz)
        subkey.SetValue("TPWinkel", Haupt.TP.Winkel)
        subkey.SetValue("TPDeltaY", Haupt.TP.DeltaY)
        subkey.SetValue("TPTuning", Haupt.TP.Tuning)
        ''(Teil 2) **********************************Beschriftungsoption Nr. 2******************
        subkey.SetValue("D2Variante", Haupt.D2.Variante)
        subkey.SetValue("D2Muster", Haupt.D2.Muster)
        Dim Color6 As Color = Haupt.D2.Randfarbe
        subkey.SetValue("D2Randfarbe", Color6.R.ToString + ", " + Color6.G.ToString + ", " + Color6.B.ToString)
        subkey.SetValue("D2Randbreite", Haupt.D2.Randbreite)
        subkey.SetValue("D2Hfarbe", Haupt.D2.HFarbe)
        Dim Color7 As Color = Haupt.D2.Füllfarbe
        subkey.SetValue("D2Füllfarbe", Color7.R.ToString + ", " + Color7.G.ToString + ", " + Color7.B.ToString)
        subkey.SetValue("D2Transparenz", Haupt.D2.Transparenz)
        ''(Teil 3) **********************************Beschriftungsoption Nr. 3*******************
        subkey.SetValue("D3Variante", Haupt.D3.Variante)
        subkey.SetValue("D3Muster", Haupt.D3.Muster)
        subkey.SetValue("D3Rahmenfarbton", Haupt.D3.Farbton)
        subkey.SetValue("D3KFarbe", Haupt.D3.KFarbe)
        subkey.SetValue("D3HFarbe", Haupt.D3.HFarbe)
        Dim Color8 As Color = Haupt.D3.Füllfarbe
        subkey.SetValue("D3Füllfarbe", Color8.R.ToString + ", " + Color8.G.ToString + ", " + Color8.B.ToString)
        subkey.SetValue("D3Transparenz", Haupt.D3.Transparenz)
        ''(Teil 4) ********************Beschriftungsoption Nr. 4 Standardliste********************
        subkey.SetValue("SBVariante", Haupt.SB.Variante)
        subkey.SetValue("SBMuster", Haupt.SB.Muster)
        Dim Color10 As Color = Haupt.SB.Randfarbe
        subkey.SetValue("SBRandfarbe", Color10.R.ToString + ", " + Color10.G.ToString + ", " + Color10.B.ToString)
        subkey.SetValue("SBRandbreite", Haupt.SB.Randbreite)
        subkey.SetValue("SBHFarbe", Haupt.SB.HFarbe)
        subkey.SetValue("SBAnordnung", Haupt.SB.Arrange)
        Dim Color11 As Color = Haupt.SB.Füllfarbe
        subkey.SetValue("SBFüllfarbe", Color11.R.ToString + ", " + Color11.G.ToString + ", " + Color11.B.ToString)
        subkey.SetValue("SBTransparenz", Haupt.SB.Transparenz)
        ''(Teil 5) ********************Beschriftungsoption Nr. 5 User-Text***********************
        subkey.SetValue("UTVariante", Haupt.UT.Variante)
        subkey.SetValue("UTMuster", Haupt.UT.Muster)
        Dim Color16 As Color = Haupt.UT.Randfarbe
        subkey.SetValue("UTRandfarbe", Color16.R.ToString + ", " + Color16.G.ToString + ", " + Color16.B.ToString)
        subkey.SetValue("UTRandbreite", Haupt.UT.Randbreite)
        subkey.SetValue("UTHfarbe", Haupt.UT.HFarbe)
        Dim Color17 As Color = Haupt.UT.Füllfarbe
        subkey.SetValue("UTFüllfarbe", Color17.R.ToString + ", " + Color17.G.ToString + ", " + Color17.B.ToString)
        subkey.SetValue("UTTransparenz", Haupt.UT.Transparenz)


        subkey.Close()
        StileAusgeben()
    End Sub
    Private Sub Rahmen_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Releasing any key sets the step sizes of these spin controls back to these values.
        Textgröße.Increment = 10
        Effektbreite.Increment = 10
        Transparenz.Increment = 10
        Winkel.Increment = 5
        PosX.Increment = 5
        PosY.Increment = 5
        SchnittPos.Increment = 10
        LANG.Increment = 1
        KURZ.Increment = 1
        DeltaY.Increment = 5
    End Sub

    '***********************************************************
    Private Sub StummeMail() ' Systeminfo und Protokoll rückmelden
        Dim Gesendet As Boolean = True
        If Haupt.deutsch Then
            Haupt.Kom = "Laufprotokoll und Programmoberfläche " + Haupt.PROGNAME + vbCrLf + _
            "werden automatisch an den Autor übermittelt." + vbCrLf + vbCrLf + _
            "Sind Sie einverstanden?"
        Else
            Haupt.Kom = "Logprotocol and screenview " + Haupt.PROGNAME + vbCrLf + _
            "conveyed automatically to the author." + vbCrLf + vbCrLf + _
            "Do you agree?"
        End If
        ' The confirmation defaults to No (Button2), and answering No leaves the method before
        ' anything is captured or sent.
        If MessageBox.Show(Haupt.Kom, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub
        ' The one-second pause comes before the whole-screen capture, giving the closed message
        ' box time to leave the screen.
        Threading.Thread.Sleep(1000)

        Dim Scriptmaker, Scriptpass, RWFile As String

        Dim FS As Bitmap
        Try
            Me.Cursor = Cursors.WaitCursor
            ' Increasing ScNr before building the file name gives each capture a new three-digit
            ' name, such as #FB_Screen001.bmp and then #FB_Screen002.bmp, in Haupt.TempPath.
            Haupt.ScNr += 1
            RWFile = Haupt.TempPath + "#FB_Screen" + Haupt.ScNr.ToString("000") + ".bmp"
            FS = Haupt.ScreenshotAll() : FS.Save(RWFile)
            Haupt.WriteProt(Now, 1)
            If Haupt.deutsch Then
                Haupt.Kom = "Screenshot " + RWFile + " wurde erzeugt "
            Else
                Haupt.Kom = "Screenshot " + RWFile + " is created "
            End If
            Haupt.WriteProt(Kom, 0)
            ' SysInfo fills the SysInfoListe list, which is then read back item by item for the
            ' mail body.
            Haupt.SysInfo(SysInfoListe)
            Dim MBODY As String = ""
            ' The body is built from every line of the protocol, then a row of asterisks, then one
            ' line per system-info item. Each of these parts starts with a line break.
            For Each Zeile As String In Protokoll.RTF.Lines
                MBODY += vbCrLf + Zeile
            Next
            MBODY += vbCrLf + "**********************************************************"
            For i As Integer = 0 To SysInfoListe.Items.Count - 1
                MBODY += vbCrLf + SysInfoListe.Items(i).ToString
            Next
            Scriptmaker = "absender@mail.example"
            Scriptpass = "YOUR_SMTP_PASSWORD"
            Dim host As String = "smtp.mail.yahoo.de"
            Me.Cursor = Cursors.WaitCursor
            Dim MMail As New MailMessage
            With MMail
                .IsBodyHtml = False
                Dim NC As New NetworkCredential
                NC.UserName = Scriptmaker
                NC.Password = Scriptpass
                ' The SMTP client logs on with explicit credentials instead of default ones, and
                ' the screenshot file is sent as the only attachment.
                Dim SMC = New SmtpClient
                SMC.Host = host
                SMC.Port = 25
                SMC.EnableSsl = True
                SMC.UseDefaultCredentials = False
                SMC.Credentials = NC
                .From = New MailAddress(Scriptmaker)
                .To.Add("empfaenger@mail.example")
                .Subject = "Datenübermittlung " + Haupt.PROGNAME
                .Body = MBODY
                .Attachments.Add(New Attachment(RWFile))
                SMC.Send(MMail)
            End With
        Catch ex As Exception
            ' Any failure, from the screen capture through the send itself, is written to the
            ' protocol and marks the mail as not sent. The cursor is reset after the Try block on
            ' both paths.
            Haupt.WriteProt(ex.Message)
            Gesendet = False
        End Try
        Me.Cursor = Cursors.Default

        ' The result is both logged with the "R" argument and shown to the user, in German or
        ' English. On failure, the message tells the user the transmission can be repeated.
        If Gesendet Then
            If Haupt.deutsch Then
                Haupt.WriteProt("Die Informationen zur Diagnose wurden automatisch an den Autor übermittelt", 0, "R")
                Haupt.Kom = "Die Informationen wurden an den Autor übermittelt"
                MessageBox.Show(Haupt.Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Haupt.WriteProt("Information to the diagnosis was conveyed automatically to the author", 0, "R")
                Haupt.Kom = "The information sended automatically to the author"
                MessageBox.Show(Haupt.Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            If Haupt.deutsch Then
                Haupt.WriteProt("Fehler bei der Übertragung der Diagnose.", 0, "R")
                Haupt.Kom = "Fehler bei der Übertragung. Sie können die Übertragung wiederholen."
                MessageBox.Show(Haupt.Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Haupt.WriteProt("Error during transmission of the diagnosis", 0, "R")
                Haupt.Kom = "Error during transmission. You can repeat the transmission."
                MessageBox.Show(Haupt.Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub
    '******************************************************************************************
    Private Sub m_Lizenz_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_Lizenz.Click
        ' The form is disabled while the licence dialog is open and enabled again after ShowDialog
        ' returns.
        Me.Enabled = False
        Freischaltung.ShowDialog()
        Me.Enabled = True
    End Sub
    Private Sub m_SystemInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_SystemInfo.Click
        SystemInfo.ShowDialog()
    End Sub
    Private Sub HS1_Click() Handles HS1.Click, m_Hilfe.Click
        ' The help topic code is passed to the help form through the shared Haupt.hilfecode before
        ' the form is shown. The help button and the help menu item share this handler.
        Haupt.hilfecode = curhelp
        Hilfe.Show()
    End Sub
    
End Class
'**************************************************************************************
