' Event handlers of the main form that reset the stored window layouts, the parameters and the
' style file, and that edit the 2D frame, 3D frame and speech-bubble settings of the entry
' selected by IT. The settings handlers wrap NumericUpDown values into their range, store the
' value in D2a, D3a, SBa or UTa at index IT and call the matching ZeigeDemo routine, most of them
' only once ladenok is set. The ZeigeDemo routines shown here clear GR0, draw the preview from the
' stored settings and assign BM0 to PB. The colour buttons share the commoncolor field with the
' Farbauswahl dialog: it is loaded before ShowDialog and read back afterwards.
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Partial Public Class Rahmen
    Inherits System.Windows.Forms.Form

#Region "Eigene Funktionen"
#Region "Füllmuster"

#Region "Fensterposition und Einstellungen"
    ''' <summary>
    ''' Resets the main form and the four child windows to their default layout. The saved
    ''' rectangles in the registry are blanked, each child's init routine runs, and the child is
    ''' then placed from its rectangle string, read in the order Left;Top;Width;Height.
    ''' </summary>
    Private Sub m_FensterRücksetzen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles m_FensterRücksetzen.Click
        Dim slr, slv, sli, sla As String()
        ' The key is opened writable because SetValue follows, and it stays open until the Close
        ' at the end of the method.
        subkey = rkey.OpenSubKey("Software\FotoBeschriften", True)
        Top = RANDABSTAND
        Left = RANDABSTAND
        ' Empty strings overwrite the saved rectangles of all four child windows.
        subkey.SetValue("RectWahlExp", "")
        subkey.SetValue("RectWahlLst", "")
        subkey.SetValue("RectProt", "")
        subkey.SetValue("RectPrev", "")
        With Protokoll
            .IniProtokoll()
            ' After IniProtokoll, RectProt must hold four semicolon-separated integers: fewer
            ' parts raise IndexOutOfRangeException, and non-numeric parts make CInt throw. The
            ' same rule holds for RectPrev, RectWahlLst and RectWahlExp below.
            slr = RectProt.Split(";"c)
            .Left = CInt(slr(0))
            .Top = CInt(slr(1))
            .Width = CInt(slr(2))
            .Height = CInt(slr(3))
        End With
        With Vorschau
            .IniVorschau()
            slv = RectPrev.Split(";"c)
            .Left = CInt(slv(0))
            .Top = CInt(slv(1))
            .Width = CInt(slv(2))
            .Height = CInt(slv(3))
            ' Schrumpfen runs after the bounds are applied, so it works on the restored size.
            Vorschau.Schrumpfen()
        End With
        With ImportBildLst
            .IniImportBildLst()
            sli = RectWahlLst.Split(";"c)
            .Left = CInt(sli(0))
            .Top = CInt(sli(1))
            .Width = CInt(sli(2))
            .Height = CInt(sli(3))
        End With
        With ImportBildExp
            .IniImportBildExp()
            sla = RectWahlExp.Split(";"c)
            .Left = CInt(sla(0))
            .Top = CInt(sla(1))
            .Width = CInt(sla(2))
            .Height = CInt(sla(3))
        End With
        subkey.Close()
    End Sub
#End Region

#Region "Parameter Voreinstellung"
    Private Sub m_Zurücksetzen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles m_ParameterZurücksetzen.Click
        ParZurücksetzen()
    End Sub

#End Region

#Region "Musterdatei Voreinstellung"
    ''' <summary>
    ''' Replaces the user's style file with the default copy kept beside the executable, after a
    ''' confirmation prompt and a backup of the current file; the styles are then reread.
    ''' </summary>
    Private Sub m_StileZurücksetzen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles m_StileZurücksetzen.Click
        If deutsch Then
            Kom = "Die Datei FBStile.txt wird mit Standardinhalt neu bereitgestellt." & vbCrLf & _
            "Ihre vorhandene Datei wird als FBstile.txt.old gesichert." & vbCrLf & vbCrLf & _
            "Wollen Sie das?"
        Else
            Kom = "The file FBStile.txt is reloaded with standard content." & vbCrLf & _
             "Your existing file is saved as FBstile.txt.old. " & vbCrLf & vbCrLf & _
             "Do you want that?"
        End If

        ' Button2 (No) is the default, so pressing Enter leaves the file untouched.
        If MessageBox.Show(Kom, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub

        ' The backup overwrites any earlier .old file; if there is no user file yet, no backup is
        ' made.
        If File.Exists(UserAppDataStile) Then
            My.Computer.FileSystem.CopyFile(UserAppDataStile, UserAppDataStile & ".old", True)
        End If
        ' If the default file is missing, the user file is replaced by an empty one instead, and
        ' the log records that case.
        If File.Exists(ExeDataStile) Then
            My.Computer.FileSystem.CopyFile(ExeDataStile, UserAppDataStile, True)
            If deutsch Then
                Kom = "Die Datei FBStile.txt wird mit Standardinhalt neu bereitgestellt."
            Else
                Kom = "The file FBStile.txt is reloaded with standard content."
            End If
            WriteProt(Kom, 1, "B")
            WriteProt(ExeDataStile & " => " & vbCrLf & UserAppDataStile, 0, "")
        Else
            File.WriteAllText(UserAppDataStile, "")
            If deutsch Then
                Kom = "Die Datei FBStile.txt wird ohne Inhalt bereitgestellt."
            Else
                Kom = "The file FBStile.txt is created without content."
            End If
            WriteProt(Kom, 1, "B")
        End If
        ' StileEinlesen runs after both branches, so the styles in memory match the file just
        ' written.
        StileEinlesen()
    End Sub
#End Region

#End Region

#Region "2D-Rahmen"
    ''' <summary>
    ''' Wraps the 2D variant within 1..16: stepping above 16 lands on 1, and below 1 lands on 16.
    ''' Setting Value here raises ValueChanged again, so the nested call stores and draws the
    ''' wrapped value before this call continues with it.
    ''' </summary>
    Private Sub Var2D_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Var2D.ValueChanged
        Dim v2d As NumericUpDown = CType(sender, NumericUpDown)
        If v2d.Value > 16 Then v2d.Value = 1
        If v2d.Value < 1 Then v2d.Value = 16
        If ladenok Then
            ' ladenok keeps the settings array and the preview untouched while the controls are
            ' being filled, and D2a must have an element at the current IT.
            D2a(IT).Variante = CInt(v2d.Value)
            ZeigeDemo_2D()
        End If
    End Sub

    ''' <summary>
    ''' Pattern numbers wrap within 1..48, the same range used for the 3D and bubble patterns.
    ''' </summary>
    Private Sub Muster2D_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Muster2D.ValueChanged
        Dim m2d As NumericUpDown = CType(sender, NumericUpDown)
        If m2d.Value > 48 Then m2d.Value = 1
        If m2d.Value < 1 Then m2d.Value = 48
        If ladenok Then
            D2a(IT).Muster = CInt(m2d.Value)
            ' Choosing another pattern resets the entry's tuning string to "0/0/0" and closes
            ' FüllmusterAnp before the redraw.
            TPa(IT).Tuning = "0/0/0"
            FüllmusterAnp.Close()
            ZeigeDemo_2D()
        End If
    End Sub

    ''' <summary>
    ''' commoncolor carries the current colour into Farbauswahl and the chosen one back, and the
    ''' button's BackColor mirrors the stored colour. Of the colour buttons, only this handler
    ''' checks ladenok.
    ''' </summary>
    Private Sub Randfarbe2D_B_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Randfarbe2D_B.Click
        If ladenok Then
            commoncolor = Randfarbe2D.BackColor
            Farbauswahl.ShowDialog()
            Randfarbe2D.BackColor = commoncolor
            D2a(IT).Randfarbe = commoncolor
            ZeigeDemo_2D()
        End If
    End Sub

    ''' <summary>
    ''' Border width wraps within 0..8, and 0 is a valid width.
    ''' </summary>
    Private Sub Randbreite2D_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Randbreite2D.ValueChanged
        Dim rb2d As NumericUpDown = CType(sender, NumericUpDown)
        If rb2d.Value > 8 Then rb2d.Value = 0
        If rb2d.Value < 0 Then rb2d.Value = 8
        If ladenok Then
            D2a(IT).Randbreite = CInt(rb2d.Value)
            ZeigeDemo_2D()
        End If
    End Sub

    Private Sub HFarbe2D_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles HFarbe2D.CheckedChanged
        If ladenok Then
            Dim hf As CheckBox = CType(sender, CheckBox)
            D2a(IT).HFarbe = hf.Checked
            ZeigeDemo_2D()
        End If
    End Sub

    Private Sub Füllfarbe2D_B_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Füllfarbe2D_B.Click
        commoncolor = Füllfarbe2D.BackColor
        Farbauswahl.ShowDialog()
        Füllfarbe2D.BackColor = commoncolor
        D2a(IT).Füllfarbe = commoncolor
        ZeigeDemo_2D()
    End Sub

    Private Sub Transparenz2D_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Transparenz2D.ValueChanged
        Dim tr2d As NumericUpDown = CType(sender, NumericUpDown)
        If tr2d.Value > 100 Then tr2d.Value = 0
        If tr2d.Value < 0 Then tr2d.Value = 100
        If ladenok Then
            ' Transparency is entered as a percentage and stored as an alpha byte: 0 % gives
            ' CInt(2.55 * 100) = 255 (opaque), 40 % gives 2.55 * 60 = 153, and 100 % gives 0.
            ' ZeigeDemo_3D and ZeigeDemo_SB pass the stored value to Color.FromArgb as alpha.
            D2a(IT).Transparenz = CInt(2.55 * (100 - CInt(tr2d.Value)))
            ZeigeDemo_2D()
        End If
    End Sub

    ''' <summary>
    ''' Draws the 2D frame preview. It clears the area to the control colour and lets Kontur2D draw
    ''' into two transparent layers of preview size. It then composites both layers onto GR0 and
    ''' shows BM0 in PB.
    ''' </summary>
    Private Sub ZeigeDemo_2D()
        Try

            Dim BM1, BM2 As Bitmap
            Dim GR1, GR2 As Graphics
            Dim pfad As String
            Dim brush As Brush
            Dim RF0 As New Rectangle(0, 0, DWi, DHi)
            Dim RF As Rectangle
            ' Variants 1 to 6 use a 5-pixel inset and variants 7 to 16 a 50-pixel inset. With DWi
            ' = 600 and DHi = 400, variant 3 gives (5, 5, 590, 390) and variant 8 gives (50, 50,
            ' 500, 300).
            If D2a(IT).Variante < 7 Then
                RF = New Rectangle(5, 5, DWi - 10, DHi - 10)
            Else
                RF = New Rectangle(50, 50, DWi - 100, DHi - 100)
            End If
            ' KgV is the width plus the height of RF, for example 590 + 390 = 980 for the 5-pixel
            ' inset above. It is a shared field and is set here before Kontur2D is called.
            KgV = RF.Width + RF.Height

            ' The whole preview is cleared first, so nothing of an earlier frame shows through the
            ' transparent parts of the layers.
            brush = New SolidBrush(SystemColors.Control)
            GR0.FillRectangle(brush, RF0)
            brush.Dispose()

            ' Both layers use 32 bpp ARGB so that transparent pixels show the cleared background
            ' when composited; the rendering settings are the same on both.
            BM1 = New Bitmap(DWi, DHi, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            GR1 = Graphics.FromImage(BM1)
            GR1.PageUnit = GraphicsUnit.Pixel
            GR1.InterpolationMode = InterpolationMode.HighQualityBicubic
            GR1.PixelOffsetMode = PixelOffsetMode.HighQuality
            GR1.CompositingQuality = CompositingQuality.HighQuality
            GR1.TextRenderingHint = TextRenderingHint.AntiAlias
            GR1.SmoothingMode = SmoothingMode.AntiAlias

            BM2 = New Bitmap(DWi, DHi, System.Drawing.Imaging.PixelFormat.Format32bppArgb)
            GR2 = Graphics.FromImage(BM2)
            GR2.PageUnit = GraphicsUnit.Pixel
            GR2.InterpolationMode = InterpolationMode.HighQualityBicubic
            GR2.PixelOffsetMode = PixelOffsetMode.HighQuality
            GR2.CompositingQuality = CompositingQuality.HighQuality
            GR2.TextRenderingHint = TextRenderingHint.AntiAlias
            GR2.SmoothingMode = SmoothingMode.AntiAlias
            ' The resource name is built from the variant; for example, variant 5 gives "R" & "05"
            ' & "3" = "R053".
            pfad = "R" & Format(D2a(IT).Variante, "00") & 3
            Kontur2D(BM1, GR1, BM2, GR2, RF, RF0, 1, pfad, "V")
            ' BM1 is drawn first and BM2 over it, so where the layers overlap, BM2's content lies
            ' on top.
            GR0.DrawImage(BM1, RF0, RF0, GraphicsUnit.Pixel)
            GR0.DrawImage(BM2, RF0, RF0, GraphicsUnit.Pixel)
            ' The layers can be released once their pixels have been copied onto GR0.
            GR1.Dispose()
            BM1.Dispose()
            GR2.Dispose()
            BM2.Dispose()
            PB.Image = BM0
            EnableButtons(False)
        Catch ex As Exception
            ' Failures anywhere in the drawing are shown in a message box rather than passed on to
            ' the calling event handler.
            If deutsch Then
                Kom = "Fehler bei PBFüllen " & ex.Message
            Else
                Kom = "Error by PBFüllen " & ex.Message
            End If
            MessageBox.Show(Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' 3D variants wrap within 1..8, matching the eight colour cases in ZeigeDemo_3D.
    ''' </summary>
    Private Sub Var3D_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Var3D.ValueChanged
        Dim v3d As NumericUpDown = CType(sender, NumericUpDown)
        If v3d.Value > 8 Then v3d.Value = 1
        If v3d.Value < 1 Then v3d.Value = 8
        If ladenok Then
            D3a(IT).Variante = CInt(v3d.Value)
            ZeigeDemo_3D()
        End If
    End Sub

    Private Sub Muster3D_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Muster3D.ValueChanged
        Dim m3d As NumericUpDown = CType(sender, NumericUpDown)
        If m3d.Value > 48 Then m3d.Value = 1
        If m3d.Value < 1 Then m3d.Value = 48
        If ladenok Then
            D3a(IT).Muster = CInt(m3d.Value)
            TPa(IT).Tuning = "0/0/0"
            FüllmusterAnp.Close()
            ZeigeDemo_3D()
        End If
    End Sub

    Private Sub Farbton3D_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Farbton3D.ValueChanged
        Dim f3d As NumericUpDown = CType(sender, NumericUpDown)
        ' Hue wraps unevenly: stepping above 360 gives 10, and stepping below 0 gives 350.
        If f3d.Value > 360 Then f3d.Value = 10
        If f3d.Value < 0 Then f3d.Value = 350
        If ladenok Then
            D3a(IT).Farbton = CInt(f3d.Value)
            ZeigeDemo_3D()
        End If
    End Sub

    ''' <summary>
    ''' KFarbe turns on the fixed per-variant recolouring of the frame bitmap in ZeigeDemo_3D.
    ''' </summary>
    Private Sub KFarbe3D_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles KFarbe3D.CheckedChanged
        If ladenok Then
            Dim kf As CheckBox = CType(sender, CheckBox)
            D3a(IT).KFarbe = kf.Checked
            ZeigeDemo_3D()
        End If
    End Sub

    ''' <summary>
    ''' HFarbe selects a solid fill colour instead of a texture pattern in ZeigeDemo_3D.
    ''' </summary>
    Private Sub HFarbe3D_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles HFarbe3D.CheckedChanged
        If ladenok Then
            Dim hf As CheckBox = CType(sender, CheckBox)
            D3a(IT).HFarbe = hf.Checked
            ZeigeDemo_3D()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the 2D border colour, the fill colour handlers run without the ladenok check.
    ''' </summary>
    Private Sub Füllfarbe3D_B_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Füllfarbe3D_B.Click
        commoncolor = Füllfarbe3D.BackColor
        Farbauswahl.ShowDialog()
        Füllfarbe3D.BackColor = commoncolor
        D3a(IT).Füllfarbe = commoncolor
        ZeigeDemo_3D()
    End Sub

    ''' <summary>
    ''' Uses the same percent-to-alpha conversion as Transparenz2D: 25 % becomes CInt(2.55 * 75) =
    ''' 191.
    ''' </summary>
    Private Sub Transparenz3D_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Transparenz3D.ValueChanged
        Dim tr3d As NumericUpDown = CType(sender, NumericUpDown)
        If tr3d.Value > 100 Then tr3d.Value = 0
        If tr3d.Value < 0 Then tr3d.Value = 100
        If ladenok Then
            D3a(IT).Transparenz = CInt(2.55 * (100 - CInt(tr3d.Value)))
            ZeigeDemo_3D()
        End If
    End Sub

    ''' <summary>
    ''' Draws the 3D frame preview. It loads the frame bitmap for the variant from the resources and
    ''' may recolour it. It then builds the outline path Rand from that bitmap, fills the path with
    ''' a colour or a pattern, and draws the hue-shifted frame over the fill.
    ''' </summary>
    Private Sub ZeigeDemo_3D()
        Try
            Dim BM1 As Bitmap
            Dim brush As Brush
            Dim pfade1 As String
            Dim RF As Rectangle
            Dim x, y As Integer
            Dim newColor As Color = Nothing
            Dim pixAlpha As Integer

            Dim br As Brush
            Dim hfc As Color
            Dim RFi As Image
            ' For example, variant 4 gives the resource name "T043".
            pfade1 = "T" & Format(D3a(IT).Variante, "00") & 3

            RF = New Rectangle(New Point(0, 0), New Size(DWi, DHi))

            ' The background here is Me.BackColor, whereas the 2D preview uses
            ' SystemColors.Control.
            brush = New SolidBrush(Me.BackColor)
            GR0.FillRectangle(brush, RF)
            brush.Dispose()

            Dim BM2 As Bitmap
            ' The loops below read DWi × DHi pixels of this bitmap, so it must be at least that
            ' large; otherwise GetPixel throws and the Catch reports it.
            BM2 = CType(My.Resources.ResourceManager.GetObject(pfade1, My.Resources.Culture), Bitmap)
            If D3a(IT).KFarbe Then
                For y = 0 To DHi - 1
                    For x = 0 To DWi - 1
                        pixAlpha = BM2.GetPixel(x, y).A
                        ' Only pixels with alpha above 0 are recoloured. Their RGB is replaced by
                        ' the variant's fixed colour while the alpha is kept, so soft edges stay
                        ' soft.
                        If pixAlpha > 0 Then
                            Select Case D3a(IT).Variante
                                Case 1 : newColor = Color.FromArgb(pixAlpha, 125, 63, 43)
                                Case 2 : newColor = Color.FromArgb(pixAlpha, 31, 106, 95)
                                Case 3 : newColor = Color.FromArgb(pixAlpha, 65, 132, 155)
                                Case 4 : newColor = Color.FromArgb(pixAlpha, 128, 123, 58)
                                Case 5 : newColor = Color.FromArgb(pixAlpha, 96, 144, 26)
                                Case 6 : newColor = Color.FromArgb(pixAlpha, 82, 149, 137)
                                Case 7 : newColor = Color.FromArgb(pixAlpha, 146, 39, 95)
                                Case 8 : newColor = Color.FromArgb(pixAlpha, 136, 19, 138)
                            End Select
                            BM2.SetPixel(x, y, newColor)
                        End If
                    Next
                Next
            End If

            ' The outline path is built from BM2 after any recolouring and is stored in the shared
            ' field Rand.
            Rand = ErzeugePfad3D(BM2, 0, 0)

            ' The fill is drawn before the frame image, so the frame covers the edges of the path.
            If D3a(IT).HFarbe Then
                hfc = Color.FromArgb(D3a(IT).Transparenz, D3a(IT).Füllfarbe)
                br = New SolidBrush(hfc)
                GR0.FillPath(br, Rand)
                br.Dispose()
            Else
                ' The pattern image is requested for width DWi and used as a tiled TextureBrush;
                ' both the brush and the image are disposed right after filling.
                RFi = ReadPattern(D3a(IT).Muster, DWi)
                br = New TextureBrush(RFi)
                GR0.FillPath(br, Rand)
                br.Dispose()
                RFi.Dispose()
            End If

            ' The hue is read from the Farbton3D control rather than from D3a(IT).
            BM1 = SetHue(BM2, CSng(Farbton3D.Value))
            GR0.DrawImage(BM1, RF, RF, GraphicsUnit.Pixel)
            PB.Image = BM0
            ' Both bitmaps are released after drawing; the composited result stays in BM0.
            BM2.Dispose()
            BM1.Dispose()
            EnableButtons(False)
        Catch ex As Exception
            If deutsch Then
                Kom = "Fehler bei PBFüllen" & ex.Message
            Else
                Kom = "Error by PBFüllen" & ex.Message
            End If
            MessageBox.Show(Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Bubble variants wrap within 1..8.
    ''' </summary>
    Private Sub VarSB_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles VarSB.ValueChanged
        Dim vsb As NumericUpDown = CType(sender, NumericUpDown)
        If vsb.Value > 8 Then vsb.Value = 1
        If vsb.Value < 1 Then vsb.Value = 8
        If ladenok Then
            SBa(IT).Variante = CInt(vsb.Value)
            ZeigeDemo_SB()
        End If
    End Sub

    Private Sub MusterSB_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MusterSB.ValueChanged
        Dim msb As NumericUpDown = CType(sender, NumericUpDown)
        If msb.Value > 48 Then msb.Value = 1
        If msb.Value < 1 Then msb.Value = 48
        If ladenok Then
            SBa(IT).Muster = CInt(msb.Value)
            TPa(IT).Tuning = "0/0/0"
            FüllmusterAnp.Close()
            ZeigeDemo_SB()
        End If
    End Sub

    Private Sub RandfarbeSB_B_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RandfarbeSB_B.Click
        commoncolor = RandfarbeSB.BackColor
        Farbauswahl.ShowDialog()
        RandfarbeSB.BackColor = commoncolor
        SBa(IT).Randfarbe = commoncolor
        ZeigeDemo_SB()
    End Sub

    ''' <summary>
    ''' Bubble border width wraps within 0..24, and 0 suppresses the outline in ZeigeDemo_SB.
    ''' </summary>
    Private Sub RandbreiteSB_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RandbreiteSB.ValueChanged
        Dim rbsb As NumericUpDown = CType(sender, NumericUpDown)
        If rbsb.Value > 24 Then rbsb.Value = 0
        If rbsb.Value < 0 Then rbsb.Value = 24
        If ladenok Then
            SBa(IT).Randbreite = CInt(rbsb.Value)
            ZeigeDemo_SB()
        End If
    End Sub

    Private Sub HFarbeSB_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles HFarbeSB.CheckedChanged
        If ladenok Then
            Dim hf As CheckBox = CType(sender, CheckBox)
            SBa(IT).HFarbe = hf.Checked
            ZeigeDemo_SB()
        End If
    End Sub

    ''' <summary>
    ''' The arrangement number wraps within 1..12 and triggers a redraw like the other bubble
    ''' settings.
    ''' </summary>
    Private Sub ArrangeSB_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ArrangeSB.ValueChanged
        Dim arsb As NumericUpDown = CType(sender, NumericUpDown)
        If arsb.Value > 12 Then arsb.Value = 1
        If arsb.Value < 1 Then arsb.Value = 12
        If ladenok Then
            SBa(IT).Arrange = CInt(arsb.Value)
            ZeigeDemo_SB()
        End If
    End Sub

    Private Sub FüllfarbeSB_B_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FüllfarbeSB_B.Click
        commoncolor = FüllfarbeSB.BackColor
        Farbauswahl.ShowDialog()
        FüllfarbeSB.BackColor = commoncolor
        SBa(IT).Füllfarbe = commoncolor
        ZeigeDemo_SB()
    End Sub

    ''' <summary>
    ''' Uses the same alpha mapping: 10 % gives 2.55 * 90 = 229.5, which CInt rounds to 230.
    ''' </summary>
    Private Sub TransparenzSB_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TransparenzSB.ValueChanged
        Dim trsb As NumericUpDown = CType(sender, NumericUpDown)
        If trsb.Value > 100 Then trsb.Value = 0
        If trsb.Value < 0 Then trsb.Value = 100
        If ladenok Then
            SBa(IT).Transparenz = CInt(2.55 * (100 - CInt(trsb.Value)))
            ZeigeDemo_SB()
        End If
    End Sub

    ''' <summary>
    ''' Draws the speech-bubble preview. It clears to the form colour and derives a centred bubble
    ''' rectangle from the preview size and the border width. It then gets the outline from
    ''' BubblesPath, fills it with a colour or a pattern, and strokes the border over the fill.
    ''' </summary>
    Private Sub ZeigeDemo_SB()
        Try
            'Rahmen SprechBlasen
            Dim brush As Brush
            Dim RFpfad As Drawing2D.GraphicsPath
            Dim RF As Rectangle
            Dim Rft, Rfl As Single
            Dim Brandt As Single
            Dim RFi As Image
            Dim B, H As Single
            Dim pen As Pen
            Dim hfc As Color
            Dim br As Brush

            Dim RFL2 As New RectangleF(New PointF(0, 0), New SizeF(DWi, DHi))

            brush = New SolidBrush(Me.BackColor)

            GR0.FillRectangle(brush, RFL2)
            brush.Dispose()
            ' Bubble geometry, for example with DWi = 600, DHi = 300 and Randbreite 10: H = 99, B
            ' = 402, Brandt = 0.001 * 402 * 10 = 4.02, Rfl = 0.5 * (600 - 402 - 4.02) = 96.99, Rft
            ' = 0.5 * (300 - 99 - 4.02) = 98.49. The bubble including its border is centred.
            H = CSng(0.33 * DHi) 'Höhe im Bild proportional zur Höhe
            B = DWi - 2 * H 'Restliche Breite im Bild
            'Linienbreite proportional zur Breite der Blase
            Brandt = CSng((0.001 * B * SBa(IT).Randbreite))
            'Left Start
            Rfl = CSng((0.5 * (DWi - B - Brandt)))
            'Top start auf Blasengröße
            Rft = CSng((0.5 * (DHi - H - Brandt)))
            ' In test mode, red lines mark the horizontal and vertical centre of the preview, to
            ' check the centring.
            If Testen Then
                GR0.DrawLine(Pens.Red, 0, CInt(0.5 * DHi), DWi, CInt(0.5 * DHi))
                GR0.DrawLine(Pens.Red, CInt(0.5 * DWi), 0, CInt(0.5 * DWi), DHi)
            End If
            'Blase aus Voreinstellung
            RF = New Rectangle(CInt(Rfl), CInt(Rft), CInt(B), CInt(H))
            'Pfad für Beschriftung
            RFpfad = BubblesPath(RF)
            If SBa(IT).HFarbe Then
                hfc = Color.FromArgb(SBa(IT).Transparenz, SBa(IT).Füllfarbe)
                br = New SolidBrush(hfc)
                GR0.FillPath(br, RFpfad)
                br.Dispose()
            Else
                RFi = ReadPattern(SBa(IT).Muster, DWi)
                br = New TextureBrush(RFi)
                GR0.FillPath(br, RFpfad)
                br.Dispose()
                RFi.Dispose()
            End If
            ' The border is drawn only when the width is above 0, and after the fill, so it lies
            ' on top. The pen is centred on the path, so about half of Brandt lies outside the
            ' filled area.
            If SBa(IT).Randbreite > 0 Then
                pen = New Pen(SBa(IT).Randfarbe, Brandt)
                GR0.DrawPath(pen, RFpfad)
                pen.Dispose()
            End If
            ' The path belongs to this call only and is released before the preview is shown.
            RFpfad.Dispose()
            PB.Image = BM0
            EnableButtons(False)
        Catch ex As Exception
            If deutsch Then
                Kom = "Fehler bei PBFüllen" & vbCrLf & ex.Message
            Else
                Kom = "Error by PBFüllen" & vbCrLf & ex.Message
            End If
            MessageBox.Show(Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' The UT variant has only the values 1 and 2, and stepping past either end wraps to the other.
    ''' </summary>
    Private Sub VarUT_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles VarUT.ValueChanged
        Dim vut As NumericUpDown = CType(sender, NumericUpDown)
        If vut.Value > 2 Then vut.Value = 1
        If vut.Value < 1 Then vut.Value = 2
        If ladenok Then
            UTa(IT).Variante = CInt(vut.Value)
            ' UTvarToXY runs after the variant is stored and before the redraw, so ZeigeDemo_UT
            ' sees whatever it derives from the new variant.
            UTvarToXY()
            ZeigeDemo_UT()
        End If
    End Sub

#End Region

#End Region

End Class
