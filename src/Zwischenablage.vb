''' <summary>
''' Prepares this form when it loads: it scales the fonts, places the form in the lower right corner
''' of Rahmen, inset by RANDABSTAND, sets treepath to "c:\" and the language on VB before calling
''' Splitten, and proposes a file name starting with "B_". The hint text is set only when German is
''' active, and any load error is shown in a message box.
''' </summary>
Public Class Zwischenablage


    Private Sub Me_Load() Handles MyBase.Load
        Try
            ScaleFont(Me)
            Me.Top = Rahmen.Bottom - Me.Height - RANDABSTAND
            Me.Left = Rahmen.Right - Me.Width - RANDABSTAND
            VB.treepath = "c:\"
            VB.deutsch = deutsch
            VB.Splitten()
            Dateiname.Text = "B_" & BP.Name_Ein

            SpracheAnpassen()

            Rahmen.Cursor = Cursors.Default
        Catch ex As Exception
            If deutsch Then
                Kom = "Fehler beim Laden der Form" & vbCrLf & ex.Message
            Else
                Kom = "Error by load form" & vbCrLf & ex.Message
            End If
            MessageBox.Show(Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'Form-Controls : Sprache anpassen
    Private Sub SpracheAnpassen()
        If deutsch Then
            Hinweis.Text = "Bitte wählen Sie das zu kopierende Fensteroberfläche aus!" & vbCrLf & _
                            "und spezifizieren Sie die Ausgabe. Mit Ok wird die Ober-" & vbCrLf & _
                            "in die bezeichnete Datei mit dem Typ '.BMP' kopiert"
        End If
    End Sub

End Class
