''' <summary>
''' Shows the picture Bild in a borderless, maximised window with a close button at the lower right.
''' The window closes on that button, on a mouse press on the picture, or on the Escape, Page Down
''' or Enter key. If loading fails, the picture is cleared and a message is shown.
''' </summary>
Public Class Demo

#Region "Vollbild laden"
    Private Sub Vollbild_Load() Handles MyBase.Load
        Try

            ' Vollbild
            FormBorderStyle = Windows.Forms.FormBorderStyle.None
            WindowState = FormWindowState.Maximized

            ' Bildpositionieren
            Schließen.Top = Haupt.SCREENHEIGHT - (2 * Schließen.Height)
            Schließen.Left = Haupt.SCREENWIDTH - (2 * Schließen.Width)

            ' Bild proportional vergrößern
            Bild.SizeMode = PictureBoxSizeMode.Zoom

        Catch ex As Exception
            ' Clears the image, so a failed load shows an empty window instead of a half-set-up
            ' picture.
            Bild.Image = Nothing
            If Haupt.deutsch = True Then
                Haupt.Kom = "Fehler bei der Demodarstellung" & vbNewLine & _
                ex.Message
            Else
                Haupt.Kom = "Error by view of demo" & vbNewLine & _
                ex.Message
            End If
            MessageBox.Show(Haupt.Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

    Private Sub Schließen_Click() Handles Schließen.Click
        Close()
    End Sub

    Private Sub Vollbild_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then Close()

        ' Keys.Next is the Page Down key.
        If e.KeyCode = Keys.Next Then Close()

        If e.KeyCode = Keys.Return Then Close()

    End Sub

    Private Sub Bild_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Bild.MouseDown
        Close()
    End Sub

End Class
