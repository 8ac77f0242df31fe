' Runs the dialog that chooses where a processed picture is saved and under which name. Load sets
' up the path state on VB on the first load only, then AusgabeVariante applies the checked option.
' Each option change calls AusgabeVariante again and rewrites the file name and the VB path
' fields. Ok_Click validates the name, extension, path and write access before it copies the
' choice into BP, sets KorrDatSchreiben and sets exitok. Abbruch_Click sets exitok to False.
Imports System.IO


Friend Class BildAusgeben
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Guards the one-time setup in Me_Load and is cleared only at the end of a load without
    ''' errors, so a failed load repeats the setup next time.
    ''' </summary>
    Private formload As Boolean = True ' wenn die Form geladen wurde

    Dim neuverzeichnis As String
    Private TBtextDE, TBtextEN, vbpfad As String


    Private Sub Me_Load() Handles Me.Load
        Try
            ScaleFont(Me)

            ' Places the dialog in the lower right corner of Rahmen, RANDABSTAND pixels in from
            ' its bottom and right edges.
            Me.Top = Rahmen.Bottom - Me.Height - RANDABSTAND
            Me.Left = Rahmen.Right - Me.Width - RANDABSTAND

            If formload Then
                'aktueller Ausgabepfad
                VB.treepath = BP.TreePath_Aus
                VB.treeuser = BP.TreeUser_Aus
                VB.deutsch = deutsch
                VB.Splitten()

                ' Starting name with a "B_" prefix, e.g. "urlaub.jpg" becomes "B_urlaub.jpg";
                ' AusgabeVariante replaces it when any of the three options is checked.
                Dateiname.Text = "B_" & BP.Name_Ein
                KorrDatWrite.Checked = KorrDatSchreiben
            End If

            ' Mono lays the folder tree out taller than the dialog scales; the file name stays in front.
            Dateiname.BringToFront() : Label3.BringToFront()

            Tip.Width = 318
            Tip.Height = 196

            ' AusgabeVariante runs before SpracheAnpassen, so the path and name fit the checked
            ' option before the texts are filled in.
            AusgabeVariante()

            SpracheAnpassen()

            Tip.Visible = False
            TB.BorderStyle = BorderStyle.None
            formload = False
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

    ''' <summary>
    ''' Sets every caption for the current language and fills Label2 with the picture figures. Only
    ''' one of TBtextDE and TBtextEN is filled on each call, and the MouseDown handler picks between
    ''' them by the same deutsch flag.
    ''' </summary>
    Private Sub SpracheAnpassen()
        VB.deutsch = deutsch

        Dim PicOutWidth, PicOutHeight As Integer


        With Rahmen
            ' Output pixel size is the original BBBneu size times Rahmen.PixelAnpassung(),
            ' truncated to Integer on assignment.
            PicOutWidth = .PixelAnpassung() * BBBneu.Width
            PicOutHeight = .PixelAnpassung() * BBBneu.Height

            If deutsch Then
                Me.Text = "Bild ausgeben"
                Option1.Text = "Ausgabepfad und Dateiname festlegen"
                Option2.Text = "Ausgabepfad = Eingabepfad"
                Option3.Text = "Originaldatei überschreiben"
                KorrDatWrite.Text = "Korrekturdatei erzeugen"
                Abbruch.Text = "Abbruch"
                Label1.Text = "Angaben zum Bild" & vbCrLf & vbCrLf & _
                        "Pixelgröße Original" & vbCrLf & _
                        "Pixelgröße Ausgabe" & vbCrLf & _
                        "Seitenverhältnis Ausgabe" & vbCrLf & _
                        "Papierformat (cm)"
                ' Label2 starts with two empty lines so that its values line up with the captions
                ' in Label1, which has a heading and a blank line.
                Label2.Text = vbCrLf & vbCrLf &
                        BBBneu.Width & " / " & BBBneu.Height & vbCrLf &
                        PicOutWidth & " / " & PicOutHeight & vbCrLf &
                        .LANG.Value & " / " & .KURZ.Value & vbCrLf &
                        .LgLangNeu.Text & " / " & .LgKurzNeu.Text

                Label3.Text = "Dateiname"

                TBtextDE = "In der Korrekturdatei werden die Parameter des Textentwurfs zum Bild aufgezeichnet. " & _
                            "Falls nachträglich Korrekturen oder Ergänzungen am Entwurf vorgenommen werden sollen, wird die Korrekturdatei benötigt. " & _
                            "Sie wird im Eingabeverzeichnis gespeichert mit der Bezeichnung <Bildname>_fob.txt"

            Else
                Me.Text = "Save picture"
                Option1.Text = "Determine outpath and filename"
                Option2.Text = "Output path = Input path"
                Option3.Text = "Overwrite original file"
                KorrDatWrite.Text = "Create correction file"
                Abbruch.Text = "Cancel"
                Label1.Text = "Details to the image" & vbCrLf & vbCrLf & _
                        "Pixel size original        " & vbCrLf & _
                        "Pixel size output         " & vbCrLf & _
                        "Aspect ratio output    " & vbCrLf & _
                        "Paper size (in)"
                Label2.Text = vbCrLf & vbCrLf &
                        BBBneu.Width & " / " & BBBneu.Height & vbCrLf &
                        PicOutWidth & " / " & PicOutHeight & vbCrLf &
                        .LANG.Value & " / " & .KURZ.Value & vbCrLf &
                        .LgLangNeu.Text & " / " & .LgKurzNeu.Text

                Label3.Text = "File name"

                TBtextEN = "In the correction file is noted the parameterizing of the text design to the picture. " & _
                           "For the case that later are necessary corrections or additions at the design, the correction file is needed. " & _
                           "It is stored in the input path and possesses the file name <Bildname>_fob.txt"

            End If
        End With

    End Sub

    ''' <summary>
    ''' Shows the help bubble only while the mouse button is held on Glühlampe1; Glühlampe_MouseUp
    ''' hides it again.
    ''' </summary>
    Private Sub Glühlampe_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Glühlampe1.MouseDown
        Dim pictureBox As PictureBox = CType(sender, PictureBox)

        If pictureBox.Name = "Glühlampe1" Then
            Tip.Left = 182 : Tip.Top = 88
            If deutsch Then
                TB.Text = TBtextDE
            Else
                TB.Text = TBtextEN
            End If

            Abrunden(Tip, 40)
            Tip.Visible = True
            TipKontur(Tip, 40)
        End If
    End Sub
    Private Sub Glühlampe_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Glühlampe1.MouseUp
        Tip.Visible = False
    End Sub

    Private Sub Option_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option1.CheckedChanged, Option2.CheckedChanged, Option3.CheckedChanged
        AusgabeVariante()
    End Sub

    ''' <summary>
    ''' Applies the checked option to the name field, the folder tree and the correction file box.
    ''' If no option is checked, nothing changes.
    ''' </summary>
    Private Sub AusgabeVariante()
        Dim vdatei, vname, vextension As String

        vextension = Path.GetExtension(BP.Name_Ein)                 'Bildextension
        vname = Path.GetFileNameWithoutExtension(BP.Name_Ein)           'Dateiname ohne  Extension
        ' Suggested name for options 1 and 2 keeps the input extension, e.g. "urlaub.png" gives
        ' "urlaub_B.png".
        vdatei = vname & "_B" & vextension

        If Option1.Checked = True Then                                  'Option auswerten
            VB.TV.Enabled = True
            Dateiname.Text = vdatei
            Dateiname.ReadOnly = False
            Dateiname.BackColor = SystemColors.Window
            KorrDatWrite.Enabled = True

        End If
        If Option2.Checked = True Then
            VB.TV.Enabled = False
            Dateiname.Text = vdatei
            Dateiname.ReadOnly = False
            Dateiname.BackColor = SystemColors.Window
            KorrDatWrite.Enabled = True

            ' Options 2 and 3 point VB at the input folder and disable VB.TV, so no other folder
            ' can be picked.
            VB.treepath = BP.TreePath_Ein
            VB.treeuser = BP.TreeUser_Ein
            VB.Splitten()

        End If
        If Option3.Checked = True Then
            VB.TV.Enabled = False
            ' Overwriting keeps the input name unchanged and read-only, and the correction file is
            ' unchecked and disabled.
            Dateiname.Text = BP.Name_Ein
            Dateiname.ReadOnly = True
            Dateiname.BackColor = SystemColors.Control
            KorrDatWrite.Checked = False
            KorrDatWrite.Enabled = False
            VB.treepath = BP.TreePath_Ein
            VB.treeuser = BP.TreeUser_Ein
            VB.Splitten()

        End If
    End Sub

    Private Sub Abbruch_Click() Handles Abbruch.Click
        Hilfe.Close()
        exitok = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' The checks run in a fixed order and the first one that fails ends the handler, so the dialog
    ''' stays open. The first check is a non-empty name, then VB.pathOk, then the extension, then
    ''' write access.
    ''' </summary>
    Private Sub Ok_Click() Handles Ok.Click

        If Dateiname.Text = "" Then
            If deutsch Then
                Kom = "Geben Sie den Name der Ausgabedatei ein oder brechen Sie ab!"
            Else
                Kom = "Edit the name of the output file or cancel!"
            End If
            MessageBox.Show(Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If VB.pathOk = False Then
            If deutsch Then
                Kom = "Wählen Sie einen geeigneten Pfad aus oder brechen Sie ab!"
            Else
                Kom = "Select a usable path or cancel!"
            End If
            MessageBox.Show(Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        Dim eingabe As String
        eingabe = Dateiname.Text

        ' A name without an extension is completed and the handler exits, so the user sees the
        ' corrected name and must press Ok again. For example, "foto.." has no extension, because
        ' it ends with a period; the loop trims it to "foto" and the field becomes "foto.jpg".
        If Path.GetExtension(eingabe) = "" Then


            Do While eingabe.EndsWith(".")
                eingabe = eingabe.Substring(0, Len(eingabe) - 1)
            Loop
            Dateiname.Text = eingabe & ".jpg"
            Exit Sub
        End If

        ' The comparison ignores case, so ".JPG" and ".Jpg" pass while ".jpeg" or ".png" are
        ' refused.
        If Path.GetExtension(Dateiname.Text).ToUpper <> ".JPG" Then
            If deutsch Then
                Kom = "Es ist nur der Dateityp '.jpg' erlaubt!"
            Else
                Kom = "Only the file type '.jpg' is permitted!"
            End If
            MessageBox.Show(Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub

        End If

        ' The chosen path is copied into BP before the write check, so BP.TreePath_Aus and
        ' BP.TreeUser_Aus hold the new folder even when the check fails.
        BP.TreePath_Aus = VB.treepath
        BP.TreeUser_Aus = VB.treeuser

        If Not CanWrite(BP.TreePath_Aus) Then
            If deutsch Then
                Kom = "Sie haben kein Schreibrecht für die Ausgabedatei auf " & BP.TreePath_Aus & vbCrLf & _
                       "Brechen Sie ab oder wählen Sie einen anderen Pfad"
            Else
                Kom = "You have no write access for the output file to the directory " & BP.TreePath_Aus & vbCrLf & _
                       "Cancel or choose a different path!"
            End If
            MessageBox.Show(Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            exitok = False
            Exit Sub

        End If

        ' Name and correction file choice are stored only after every check has passed, and exitok
        ' becomes True only here.
        BP.Name_Aus = Dateiname.Text

        KorrDatSchreiben = KorrDatWrite.Checked
        exitok = True
        Hilfe.Close()
        Me.Close()


    End Sub

    ''' <summary>
    ''' F1 shows the Hilfe form. This handler and Me_KeyDown below are both attached to the form's
    ''' KeyDown event and make the same call.
    ''' </summary>
    Private Sub BildAusgeben_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Then
            Hilfe.Show()
        End If
    End Sub

    Private Sub Me_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            Hilfe.Show()
        End If

    End Sub
End Class
