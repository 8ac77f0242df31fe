''' <summary>
''' An information dialog that, on load, scales its font, centres itself over the Rahmen form and
''' fills its labels and exit button in German or English according to the global deutsch flag.
''' Clicking the URL label hands its text to ShellExecute so the system's default handler opens it,
''' and the exit button closes the dialog. Load errors are reported in a message box instead of
''' propagating.
''' </summary>
Friend Class ProgrammInfo

    Dim formload As Boolean = True

    Private Sub Info_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Try
            Call ScaleFont(Me)
            ' Centres over Rahmen, e.g. Rahmen.Top 100 and Height 600 with a dialog height of 200
            ' gives 100 + 0.5 * 400 = 300.
            Me.Top = CInt(Rahmen.Top + 0.5 * (Rahmen.Height - Me.Height))
            Me.Left = CInt(Rahmen.Left + 0.5 * (Rahmen.Width - Me.Width))

            Call SpracheAnpassen()
            ' Cleared only when loading finished without an exception.
            formload = False

        Catch ex As Exception
            ' Builds the message in the shared Kom variable in the current language.
            If deutsch Then Kom = "Fehler beim Laden der Form" & vbNewLine & ex.Message Else Kom = "Error by load form" & vbNewLine & ex.Message
            MessageBox.Show(Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub

    ' Form-Sprache umschalten
    Private Sub SpracheAnpassen()
        If deutsch Then
            Me.Text = "Programm-Information"
            Label1.Text = PROGNAME & vbNewLine & PROGDESC_DE & vbNewLine & "Version: " & PROGVERSION
            Label2.Text = "BEISPIEL-FIRMA" & vbNewLine & "Optimierung - Grafik - Datenbanken - Heuristik" & vbNewLine & "info@beispiel.example"
            Beenden.Text = "Beenden"
        Else
            Me.Text = "Program information"
            Label1.Text = PROGNAME & vbNewLine & PROGDESC_EN & vbNewLine & "Version: " & PROGVERSION
            Label2.Text = "BEISPIEL-FIRMA" & vbNewLine & "Optimisation - Graphic - Databases - Heuristics" & vbNewLine & "info@beispiel.example"
            Beenden.Text = "Exit"
        End If
    End Sub

    Private Sub Info_Paint(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Runs on every repaint, so the dialog is raised above other windows each time it redraws.
        Me.BringToFront()
    End Sub

    Private Sub URL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles URL.Click
        URLGoTo(Me.Handle.ToInt32, URL.Text)
    End Sub

    ' http://www.microsoft.com/germany/ms/msdnbiblio/winguide/comapi/page8.htm
    ' In meinem Browser die URL aufrufen
    Private Sub URLGoTo(ByVal hWnd As Integer, ByVal URL As String)
        ' The wait cursor shows while ShellExecute starts the handler and is reset afterwards.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        If URL.Substring(0, 7) <> "http://" Then URL = "http://" & URL
        ShellExecute(hWnd, "Open", URL, "", "", 3)
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
    Private Sub Beenden_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Beenden.Click
        Me.Close()
    End Sub
End Class
