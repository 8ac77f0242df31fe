' Saves the edited picture as a JPEG and, on request, first writes a plain-text key=value file
' beside the input picture holding its cut values and every caption block. The click handler logs
' the command and shows the output dialog. Before writing the settings file it can warn about a
' slideshow folder, and it then calls FOBAusgeben. FOBAusgeben steps the shared index IT through
' the blocks and restores it afterwards. Both methods report errors in a message box, in German or
' English depending on deutsch.
Imports System.Drawing.Imaging
Imports System.IO
Imports FotoBeschriften.PictureBoxPlus
Imports System.Drawing.Text

Partial Public Class Rahmen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs for both the button and the menu entry, so both take the same path.
    ''' </summary>
    Private Sub Ausgeben_B_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles Ausgeben_B.Click, m_Ausgeben.Click

        ' Kom is a shared message buffer that is overwritten before each log entry or message box.
        If deutsch Then Kom = "Ausgeben" Else Kom = "Output"
        WriteProt(Kom, 1, "B")

        Try
            Cursor = Cursors.WaitCursor
            BildAusgeben.ShowDialog()
            Cursor = Cursors.Default

            ' Nothing is written unless exitok is set once the modal dialog and Arbeitsspeicher
            ' have returned.
            Arbeitsspeicher()
            If Not exitok Then Exit Sub

            If KorrDatSchreiben Then
                ' On the C: root the slideshow check is skipped; every other input folder is
                ' checked, and another root has no parent, so it is no show folder.
                If BP.TreePath_Ein <> "C:\" Then
                    ' Trimming the trailing backslash makes GetParent return the folder above. For
                    ' example, "D:\Show\pictures\" becomes "D:\Show\pictures" with parent
                    ' "D:\Show". For a root, ?. yields Nothing, so bpfad becomes "\pictures" and
                    ' cannot match.
                    Dim d As String = Directory.GetParent(BP.TreePath_Ein.Trim("\"c))?.ToString
                    Dim bpfad As String = d & "\pictures"
                    ' Matches only when the input folder itself is the "pictures" subfolder of d.
                    If bpfad = BP.TreePath_Ein.Trim("\"c) Then
                        Dim s As String = d & "\Start.exe"
                        Dim p As String = d & "\param.txt"
                        ' All three must exist: Start.exe and param.txt beside the pictures
                        ' folder, and the folder itself.
                        If File.Exists(s) And File.Exists(p) And Directory.Exists(bpfad) Then
                            If deutsch Then
                                Kom = BP.Name_Ein & " ist ein Bild aus einer DIGISTUDIO-Show. Wenn Sie " & vbNewLine &
                                  "dafür eine Korrekturdatei erzeugen, würde das DIGISTUDIO stören." & vbNewLine & vbNewLine &
                                  "Bei 'Nein' verzichten Sie auf die Ausgabe der Korrekturdatei." & vbNewLine &
                                  "Bei 'Ja' müssen Sie anschließend das Originalbild und die Korrekturdatei" & vbNewLine &
                                  "zur Weiterverwendung in ein neutrales Verzeichnis kopieren." & vbNewLine & vbNewLine &
                                  "Anschließend sollten Sie die folgende Korrekturdatei löschen:" & vbNewLine &
                                  BP.TreePath_Ein & Path.GetFileNameWithoutExtension(BP.Name_Ein) & ".fob"
                            Else
                                Kom = BP.Name_Ein & " is a picture from a DIGISTUDIO show. If you " & vbNewLine &
                                  "produce for it a correction file, this would disturb DIGISTUDIO." & vbNewLine & vbNewLine &
                                  "With 'No' you abdicate the output of the correction file." & vbNewLine &
                                  "With 'Yes' you must subsequently copy the original picture and" & vbNewLine &
                                  "the correction file to the further use into a neutral directory." & vbNewLine & vbNewLine &
                                  "Subsequently, you should delete the following correction file:" & vbNewLine &
                                  BP.TreePath_Ein & Path.GetFileNameWithoutExtension(BP.Name_Ein) & ".fob"
                            End If
                            ' No is the default button. Choosing it leaves the whole handler, so
                            ' neither the settings file nor the JPEG is written. Yes falls through
                            ' to both.
                            If MessageBox.Show(Kom, My.Application.Info.Title, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub
                        End If
                    End If
                End If
                ' FOBAusgeben shows its own errors and returns normally, so the JPEG is still
                ' saved when the settings file fails.
                FOBAusgeben()
            End If

            Cursor = Cursors.WaitCursor
            ' The folder path is joined directly to the file name, so it must already end with a
            ' separator.
            Dim fn As String = BP.TreePath_Aus & BP.Name_Aus
            ' The diagonal of BArr(0) is scaled against DIANORM and multiplied by PixelAnpassung.
            ' For example, a 3000 by 4000 image has a diagonal of sqrt(9,000,000 + 16,000,000) =
            ' 5000.
            BP.SKALD = PixelAnpassung() * (Math.Sqrt((BArr(0).Width ^ 2) + (BArr(0).Height ^ 2)) / DIANORM)
            ' Only the stored resolution changes; the pixel size of BOut stays the same.
            BOut.SetResolution(DPI.Value, DPI.Value)
            SaveCompJPEG(fn, BOut, 95)

            If deutsch Then
                WriteProt("Bild " & fn & " wurde ausgegeben", 1, "G")
            Else
                WriteProt("Picture " & fn & " saved", 1, "G")
            End If

            ' The timestamp is set after saving, because the save itself would otherwise replace
            ' AltDate with the current time.
            If BildAusgeben.Option3.Checked Then
                File.SetLastWriteTime(fn, AltDate)
            End If
        Catch ex As Exception
            ' Catches failures from the dialog through to the save. The early exits above happen
            ' after the cursor was already reset.
            If deutsch Then Kom = "Fehler beim Speichern" & vbNewLine & ex.Message Else Kom = "Error by saving" & vbNewLine & ex.Message
            MessageBox.Show(Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Cursor = Cursors.Default
    End Sub

    Public Sub FOBAusgeben()
        Try
            ' The check is on the input folder, because the settings file is written next to the
            ' input picture, not into the output folder.
            If Not CanWrite(BP.TreePath_Ein) Then
                If deutsch Then
                    Kom = "Sie haben kein Schreibrecht für die Korrekturdatei auf " & BP.TreePath_Ein
                Else
                    Kom = "You have no write access for the correction file to the directory " & BP.TreePath_Ein
                End If
                MessageBox.Show(Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Returns before the wait cursor is set, so no reset is needed here.
                Exit Sub
            End If

            If deutsch Then Kom = "Korrekturdatei wird ausgegeben" Else Kom = "Correction file is written"
            WriteProt(Kom, 1, "B")

            Cursor = Cursors.WaitCursor

            ' For example, "C:\Fotos\" with "Urlaub.jpg" gives "C:\Fotos\Urlaub_fob.txt". An
            ' existing file of that name is overwritten.
            Dim fn As String = BP.TreePath_Ein & Path.GetFileNameWithoutExtension(BP.Name_Ein) & "_fob.txt"
            Dim streamwriter As New StreamWriter(fn)

            streamwriter.WriteLine("Programm=" & PROGNAME & " " & PROGVERSION)
            ' Now is formatted with the current culture's date and time format.
            streamwriter.WriteLine("Zeitstempel=" & Now)
            streamwriter.WriteLine("")

            streamwriter.WriteLine("BP.TreePath_Ein=" & BP.TreePath_Ein)
            streamwriter.WriteLine("BP.Name_Ein=" & BP.Name_Ein)
            ' The angle key is always written as 0; the stored position goes under the key
            ' AltDpos.
            streamwriter.WriteLine("BP.Winkel=" & 0)
            streamwriter.WriteLine("BP.AltDpos=" & BP.DPos_Ein.ToString)
            streamwriter.WriteLine("BP.Lang=" & BP.Lang)
            streamwriter.WriteLine("BP.Kurz=" & BP.Kurz)
            streamwriter.WriteLine("BP.SchnittPos=" & BP.SchnittPos)
            streamwriter.WriteLine("BP.DX1=" & BP.DX1)
            streamwriter.WriteLine("BP.DX2=" & BP.DX2)
            streamwriter.WriteLine("BP.DY1=" & BP.DY1)
            streamwriter.WriteLine("BP.DY2=" & BP.DY2)
            streamwriter.WriteLine("")

            ' Text blocks run from 1 to ITe; none are written when ITe is below 1. The shared IT
            ' is the current element again afterwards.
            Dim ITalt As Integer = IT
            For i = 1 To ITe
                IT = i
                streamwriter.WriteLine("Nr=" & IT)
                streamwriter.WriteLine("TP.Variante=" & TPa(IT).Variante)
                ' Line breaks become "|" so each caption stays on one line. A reader has to turn
                ' "|" back into line breaks, and a "|" typed into the caption cannot be told apart
                ' from one.
                Dim b = TPa(IT).Bildtext.Replace(vbNewLine, "|")
                WriteProt("Ausgabe TP.Bildtext=" & b, 0, "")

                streamwriter.WriteLine("TP.Bildtext=" & b)
                streamwriter.WriteLine("TP.Fontname=" & TPa(IT).Fontname)
                streamwriter.WriteLine("TP.Ausrichtung=" & TPa(IT).Ausrichtung)
                streamwriter.WriteLine("TP.PosX=" & TPa(IT).Textpos.X)
                streamwriter.WriteLine("TP.PosY=" & TPa(IT).Textpos.Y)
                ' Any style other than Regular, such as Italic, is written as "Bold".
                streamwriter.WriteLine("TP.Fontstil=" & IIf(TPa(IT).Fontstil = FontStyle.Regular, "Regular", "Bold").ToString)
                streamwriter.WriteLine("TP.Textgroesse=" & TPa(IT).Textgröße)
                Dim c = TPa(IT).Textfarbe
                ' Colors are written as "R, G, B" without alpha, for example "255, 0, 0".
                streamwriter.WriteLine("TP.Textfarbe=" & c.R.ToString & ", " & c.G.ToString & ", " & c.B.ToString)
                streamwriter.WriteLine("TP.Effektbreite=" & TPa(IT).Effektbreite)
                c = TPa(IT).Effektfarbe
                streamwriter.WriteLine("TP.Effektfarbe=" & c.R.ToString & ", " & c.G.ToString & ", " & c.B.ToString)
                streamwriter.WriteLine("TP.Transparenz=" & TPa(IT).Transparenz)
                streamwriter.WriteLine("TP.Winkel=" & TPa(IT).Winkel)
                streamwriter.WriteLine("TP.DeltaY=" & TPa(IT).DeltaY)
                streamwriter.WriteLine("TP.Tuning=" & TPa(IT).Tuning)
                streamwriter.WriteLine("")

                ' Variants 4 to 7 each add one extra block, read with the same index from D2a,
                ' D3a, SBa or UTa. Any other variant writes only the caption block.
                If TPa(IT).Variante = 4 Then
                    streamwriter.WriteLine("D2.Variante=" & D2a(IT).Variante)
                    streamwriter.WriteLine("D2.Muster=" & D2a(IT).Muster)
                    c = D2a(IT).Randfarbe
                    streamwriter.WriteLine("D2.Randfarbe=" & c.R.ToString & ", " & c.G.ToString & ", " & c.B.ToString)
                    streamwriter.WriteLine("D2.Randbreite=" & D2a(IT).Randbreite)
                    ' HFarbe is written as it stands and is not split into components like the
                    ' color fields.
                    streamwriter.WriteLine("D2.Hfarbe=" & D2a(IT).HFarbe)
                    c = D2a(IT).Füllfarbe
                    streamwriter.WriteLine("D2.Fuellfarbe=" & c.R.ToString & ", " & c.G.ToString & ", " & c.B.ToString)
                    streamwriter.WriteLine("D2.Transparenz=" & D2a(IT).Transparenz)
                    streamwriter.WriteLine("")
                End If

                If TPa(IT).Variante = 5 Then
                    streamwriter.WriteLine("D3.Variante=" & D3a(IT).Variante)
                    streamwriter.WriteLine("D3.Muster=" & D3a(IT).Muster)
                    streamwriter.WriteLine("D3.Farbton=" & D3a(IT).Farbton)
                    streamwriter.WriteLine("D3.KFarbe=" & D3a(IT).KFarbe)
                    streamwriter.WriteLine("D3.HFarbe=" & D3a(IT).HFarbe)
                    c = D3a(IT).Füllfarbe
                    streamwriter.WriteLine("D3.Fuellfarbe=" & c.R.ToString & ", " & c.G.ToString & ", " & c.B.ToString)
                    streamwriter.WriteLine("D3.Transparenz=" & D3a(IT).Transparenz)
                    streamwriter.WriteLine("")
                End If

                If TPa(IT).Variante = 6 Then
                    streamwriter.WriteLine("SB.Variante=" & SBa(IT).Variante)
                    streamwriter.WriteLine("SB.Muster=" & SBa(IT).Muster)
                    c = SBa(IT).Randfarbe
                    streamwriter.WriteLine("SB.Randfarbe=" & c.R.ToString & ", " & c.G.ToString & ", " & c.B.ToString)
                    streamwriter.WriteLine("SB.Randbreite=" & SBa(IT).Randbreite)
                    streamwriter.WriteLine("SB.HFarbe=" & SBa(IT).HFarbe)
                    ' The value comes from Arrange but is stored under the German key Anordnung.
                    streamwriter.WriteLine("SB.Anordnung=" & SBa(IT).Arrange)
                    c = SBa(IT).Füllfarbe
                    streamwriter.WriteLine("SB.Fuellfarbe=" & c.R.ToString & ", " & c.G.ToString & ", " & c.B.ToString)
                    streamwriter.WriteLine("SB.Transparenz=" & SBa(IT).Transparenz)
                    streamwriter.WriteLine("")
                End If

                If TPa(IT).Variante = 7 Then
                    streamwriter.WriteLine("UT.Variante=" & UTa(IT).Variante)
                    streamwriter.WriteLine("UT.Muster=" & UTa(IT).Muster)
                    c = UTa(IT).Randfarbe
                    streamwriter.WriteLine("UT.Randfarbe=" & c.R.ToString & ", " & c.G.ToString & ", " & c.B.ToString)
                    streamwriter.WriteLine("UT.Randbreite=" & UTa(IT).Randbreite)
                    streamwriter.WriteLine("UT.HFarbe=" & UTa(IT).HFarbe)
                    ' As in the SB block, Arrange is stored under the key Anordnung.
                    streamwriter.WriteLine("UT.Anordnung=" & UTa(IT).Arrange)
                    c = UTa(IT).Füllfarbe
                    streamwriter.WriteLine("UT.Fuellfarbe=" & c.R.ToString & ", " & c.G.ToString & ", " & c.B.ToString)
                    streamwriter.WriteLine("UT.Transparenz=" & UTa(IT).Transparenz)
                    streamwriter.WriteLine("")
                End If
            Next
            ' Restores the caption that was current before the loop, so later code keeps working
            ' on the same element.
            IT = ITalt

            ' Close flushes the buffered lines to disk; until then the file may be incomplete.
            streamwriter.Close()

        Catch ex As Exception
            ' Exceptions from both opening and writing the file end up here.
            If deutsch Then Kom = "Fehler bei ParameterToFile" & vbNewLine & ex.Message Else Kom = "Error by ParameterToFile" & vbNewLine & ex.Message
            MessageBox.Show(Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Also resets the wait cursor when an exception skipped the normal end of the method.
        Cursor = Cursors.Default
    End Sub
End Class
