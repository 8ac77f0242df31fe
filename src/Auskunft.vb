''' <summary>
''' Displays a set of license fields that stay locked until a password is entered, then builds
''' license numbers from a code. Loading scales the fonts, places the form at the lower right of
''' Rahmen and greys out Code and L1 to L4. Ok_Click compares the password and unlocks the fields.
''' Verwenden_B_Click loads the Haupt.LIZNR values into L1 to L4 and hands them with the code to
''' Haupt.GenLizNr.
''' </summary>
Public Class Auskunft

#Region "Auf neu wechseln"
    Private Sub ShowNew_Load() Handles MyBase.Load
        Try

            ' Aufrufen der skalierten Forms
            Haupt.ScaleFont(Me)

            ' Positionieren des Formulars
            Top = Rahmen.Bottom - Height - 2 * Haupt.RANDABSTAND
            ' The form's bottom and right edges end 2 * RANDABSTAND inside Rahmen, e.g.
            ' Rahmen.Bottom 800, Height 300 and RANDABSTAND 5 give Top 490.
            Left = Rahmen.Right - Width - 2 * Haupt.RANDABSTAND

            ' TextBoxen ausschalten
            Code.Enabled = False : L1.Enabled = False : L2.Enabled = False
            L3.Enabled = False : L4.Enabled = False

            ' Hintergrundfarbe ausschalten
            Code.BackColor = SystemColors.Control : L1.BackColor = SystemColors.Control
            L2.BackColor = SystemColors.Control : L3.BackColor = SystemColors.Control
            L4.BackColor = SystemColors.Control

            ' Verwendenbutton unsichtbar
            Verwenden_B.Visible = False

        Catch ex As Exception
            ' Haupt.Kom holds the message text in German or English, depending on Haupt.deutsch.
            If Haupt.deutsch = True Then
                Haupt.Kom = "Fehler beim Laden der Form" & vbNewLine & _
                ex.Message
            Else
                Haupt.Kom = "Error by load form" & vbNewLine & _
                ex.Message
            End If
            MessageBox.Show(Haupt.Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

    Private Sub Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ok.Click

        ' Only text exactly equal to "Lizenz@" followed by Haupt.PROGNAME unlocks the fields; any
        ' other input leaves them locked.
        If PW.Text = "Lizenz@" & Haupt.PROGNAME Then

            ' TextBoxen einschalten
            Code.Enabled = True : L1.Enabled = True : L2.Enabled = True
            L3.Enabled = True : L4.Enabled = True

            ' Hintergrundfarbe einschalten
            Code.BackColor = SystemColors.Window : L1.BackColor = SystemColors.Window
            L2.BackColor = SystemColors.Window : L3.BackColor = SystemColors.Window
            L4.BackColor = SystemColors.Window

            ' Verwendenbutton sichtbar
            Verwenden_B.Visible = True

        Else

            If Haupt.deutsch = True Then MsgBox("Das war leider nichts!") Else MsgBox("This was unfortunately nothing!")

        End If

    End Sub

    Private Sub Verwenden_B_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verwenden_B.Click

        ' With an empty code nothing happens, and L1 to L4 keep their current text.
        If Code.Text = "" Then Exit Sub

        ' The fields are reset to the stored Haupt values, so GenLizNr always starts from them and
        ' not from earlier edits.
        L1.Text = Haupt.LIZNR1 : L2.Text = Haupt.LIZNR2 : L3.Text = Haupt.LIZNR3 : L4.Text = Haupt.LIZNR4

        Haupt.GenLizNr(Code.Text, L1.Text, L2.Text, L3.Text, L4.Text)

    End Sub

    Private Sub Beenden_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Beenden.Click
        Close()
    End Sub

End Class
