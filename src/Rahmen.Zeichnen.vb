Partial Public Class Rahmen

    ''' <summary>Shows the box and the demo of TPa(IT).Variante.</summary>
    Public Sub ZeigeBoxUndDemo()
        Dim v As Integer = TPa(IT).Variante
        Box2D_.Visible = (v = 4)
        Box3D_.Visible = (v = 5)
        BoxSB_.Visible = (v = 6)
        BoxUT_.Visible = (v = 7)
        ' The boxes can be used once a photo is there, like the caption group (whose Enabled
        ' reads False under Mono while a dialog is open).
        For Each box As GroupBox In {Box2D_, Box3D_, BoxSB_, BoxUT_}
            box.Enabled = BildOk
        Next
        ' The "+" beside the pattern spinners belongs to the frame boxes.
        Anpassung_B.Visible = (v >= 4)
        Anpassung_B.BringToFront()
        Select Case v
            Case 4 : ZeigeDemo_2D()
            Case 5 : ZeigeDemo_3D()
            Case 6 : ZeigeDemo_SB()
            Case 7 : ZeigeDemo_UT()
            Case Else
                ' Text effects 1..3: a sample of the element's text in the middle of the demo.
                Try
                    Dim brush As New SolidBrush(SystemColors.Control)
                    GR0.FillRectangle(brush, 0, 0, DWi, DHi)
                    brush.Dispose()
                    ZeichneElement(GR0, DWi, DHi, True)
                    PB.Image = BM0
                    EnableButtons(False)
                Catch ex As Exception
                    If deutsch Then Kom = "Fehler bei PBFüllen " & ex.Message Else Kom = "Error by PBFüllen " & ex.Message
                    MessageBox.Show(Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
        End Select
    End Sub

End Class
