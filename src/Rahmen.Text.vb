Partial Public Class Rahmen

#Region "Beschriftung (Gruppe1)"

    ''' <summary>
    ''' The caption of element IT changed: redraw it over the photo (and the demo, which shows the
    ''' text itself for the effects 1..3); the last preview no longer holds.
    ''' </summary>
    Private Sub TextNeu()
        If TPa(IT).Variante < 4 Then ZeigeBoxUndDemo()
        TextImBild(IT, "N")
        EnableButtons(False)
    End Sub

    Private Sub VarBesch_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles VarBesch.SelectedIndexChanged
        ' ComboFüllen refills the list in the other language and selects the same entry again;
        ' that is no change.
        If Not ladenok Or VarBesch.SelectedIndex < 0 Or VarBesch.SelectedIndex + 1 = TPa(IT).Variante Then Exit Sub
        TPa(IT).Variante = VarBesch.SelectedIndex + 1
        ZeigeBoxUndDemo()
        TextImBild(IT, "N")
        EnableButtons(False)
    End Sub

    Private Sub BildText_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BildText.TextChanged
        If ladenok Then
            ' Enter gives a bare line feed under Mono; the program keeps line breaks as CR LF.
            TPa(IT).Bildtext = BildText.Text.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
            TextNeu()
        End If
    End Sub

    ''' <summary>Opens the font list under Fontnamen at the current font; a second press closes it.</summary>
    Private Sub LButton_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles LButton.MouseDown
        LBox.Left = Fontnamen.Left
        LBox.Top = Fontnamen.Bottom
        LBox.Visible = Not LBox.Visible
        If LBox.Visible Then
            LBox.BringToFront()
            LBox.TopIndex = Math.Max(0, LBox.FindStringExact(Fontnamen.Text))
        End If
    End Sub

    Private Sub LBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles LBox.SelectedIndexChanged
        If LBox.SelectedIndex < 0 Then Exit Sub
        LBox.Visible = False
        If ladenok Then
            Dim name As String = LBox.SelectedItem.ToString()
            Fontnamen.Text = name
            TPa(IT).Fontname = name
            Fontnamen.Font = New Font(name, Fontnamen.Font.Size, TPa(IT).Fontstil)
            TextNeu()
        End If
    End Sub

    Private Sub Fontstil_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Fontstil.CheckedChanged
        If ladenok Then
            TPa(IT).Fontstil = IIf(Fontstil.Checked, FontStyle.Bold, FontStyle.Regular)
            Fontnamen.Font = New Font(TPa(IT).Fontname, Fontnamen.Font.Size, TPa(IT).Fontstil)
            TextNeu()
        End If
    End Sub

    Private Sub Ausrichtung_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Ausrichtung.SelectedIndexChanged
        ' As with VarBesch, the refill in the other language is no change.
        If Not ladenok Or Ausrichtung.SelectedIndex < 0 Or Ausrichtung.SelectedIndex = TPa(IT).Ausrichtung Then Exit Sub
        TPa(IT).Ausrichtung = Ausrichtung.SelectedIndex
        TextNeu()
    End Sub

    Private Sub Textgröße_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Textgröße.ValueChanged
        If ladenok Then
            TPa(IT).Textgröße = CSng(Textgröße.Value)
            TextNeu()
        End If
    End Sub

    Private Sub TextfarbeTP_B_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TextfarbeTP_B.Click
        If ladenok Then
            commoncolor = FarbeT.BackColor
            Farbauswahl.ShowDialog()
            FarbeT.BackColor = commoncolor
            TPa(IT).Textfarbe = commoncolor
            TextNeu()
        End If
    End Sub

    Private Sub Effektbreite_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Effektbreite.ValueChanged
        If ladenok Then
            TPa(IT).Effektbreite = CSng(Effektbreite.Value)
            TextNeu()
        End If
    End Sub

    Private Sub Effektfarbe_B_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Effektfarbe_B.Click
        If ladenok Then
            commoncolor = FarbeE.BackColor
            Farbauswahl.ShowDialog()
            FarbeE.BackColor = commoncolor
            TPa(IT).Effektfarbe = commoncolor
            TextNeu()
        End If
    End Sub

    Private Sub Transparenz_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Transparenz.ValueChanged
        Dim tr As NumericUpDown = CType(sender, NumericUpDown)
        ' The range reaches one step past 0 and 100, so the value wraps round as in the frame boxes.
        If tr.Value > 100 Then tr.Value = 0
        If tr.Value < 0 Then tr.Value = 100
        If ladenok Then
            ' Percent shown, alpha of the effect stored: 0 % gives 255, 100 % gives 0.
            TPa(IT).Transparenz = CInt(2.55 * (100 - CInt(tr.Value)))
            TextNeu()
        End If
    End Sub

    Private Sub Winkel_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Winkel.ValueChanged
        If ladenok Then
            TPa(IT).Winkel = CInt(Winkel.Value)
            TextNeu()
        End If
    End Sub

    Private Sub PosX_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles PosX.ValueChanged
        If ladenok Then
            TPa(IT).Textpos.X = CInt(PosX.Value)
            TextNeu()
        End If
    End Sub

    Private Sub PosY_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles PosY.ValueChanged
        If ladenok Then
            TPa(IT).Textpos.Y = CInt(PosY.Value)
            TextNeu()
        End If
    End Sub

    Private Sub DeltaY_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DeltaY.ValueChanged
        If ladenok Then
            TPa(IT).DeltaY = CInt(DeltaY.Value)
            TextNeu()
        End If
    End Sub

#End Region

#Region "Rahmenboxen, Füllmuster, Tasten"

    ''' <summary>A click on a border colour label does what its button does.</summary>
    Private Sub Randfarbe_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Randfarbe2D.MouseDown, RandfarbeSB.MouseDown, RandfarbeUT.MouseDown
        If sender Is Randfarbe2D Then Randfarbe2D_B_Click(sender, e)
        If sender Is RandfarbeSB Then RandfarbeSB_B_Click(sender, e)
        If sender Is RandfarbeUT Then RandfarbeUT_B_Click(sender, e)
    End Sub

    ''' <summary>The font list closes when the mouse leaves the caption group for the form or a frame box.</summary>
    Private Sub Rahmen_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseEnter, Box2D_.MouseEnter, BoxUT_.MouseEnter
        LBox.Visible = False
    End Sub

    ''' <summary>Opens the pattern adjustment of the current element.</summary>
    Private Sub Anpassung_B_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Anpassung_B.Click, m_FüllmusterVerwalten.Click
        FüllmusterAnp.Show()
        FüllmusterAnp.Activate()
    End Sub

    ''' <summary>
    ''' Shift or Ctrl held: fine steps, which Rahmen_KeyUp turns back into coarse ones.
    ''' </summary>
    Private Sub Rahmen_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.Shift Or e.Control Then
            Textgröße.Increment = 1
            Effektbreite.Increment = 1
            Transparenz.Increment = 1
            Winkel.Increment = 1
            PosX.Increment = 1
            PosY.Increment = 1
            SchnittPos.Increment = 1
            LANG.Increment = 0.1D
            KURZ.Increment = 0.1D
            DeltaY.Increment = 1
        End If
    End Sub

#End Region

End Class
