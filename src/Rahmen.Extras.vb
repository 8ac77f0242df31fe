Partial Public Class Rahmen

    ''' <summary>
    ''' Handles both the StileVerwalten_B button and the m_StileVerwalten menu item, so both open
    ''' the same modal dialog.
    ''' </summary>
    Private Sub StileVerwalten_B_Click(ByVal sender As Object, ByVal e As EventArgs) Handles StileVerwalten_B.Click, m_StileVerwalten.Click
        StileVerwalten.ShowDialog()
    End Sub

    ''' <summary>The font overview picture full screen, in the current language.</summary>
    Private Sub Fonts_B_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Fonts_B.Click, m_Fonts.Click
        If deutsch Then Demo.Bild.Image = My.Resources.Fontbild Else Demo.Bild.Image = My.Resources.FontbildE
        Demo.ShowDialog()
    End Sub

    Private Sub Demo_B_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Demo_B.Click, m_Demo.Click
        ' Demo is shared with the font overview handler, so each handler sets its image before
        ' ShowDialog; otherwise the last image shown would remain.
        Demo.Bild.Image = My.Resources.Demobild
        Demo.ShowDialog()
    End Sub

End Class
