''' <summary>
''' Licence: shows the product and takes a licence number, which the licence check
''' (stubs/Lizenzpruefung.vb, a stand-in that always refuses) decides on. LIZLEVEL stays.
''' </summary>
Public Class Freischaltung
    Inherits Form
    ''' <summary>
    ''' WithEvents lets the Handles clauses of Ok_Click and Abbruch_Click bind to these controls.
    ''' </summary>
    Friend WithEvents Produkt As New Label()
    Friend WithEvents LabelNr As New Label()
    Friend WithEvents Lizenz As New TextBox()
    Friend WithEvents Ok As New Button()
    Friend WithEvents Abbruch As New Button()

    Public Sub New()
        Produkt.SetBounds(12, 12, 396, 72)
        LabelNr.SetBounds(12, 96, 120, 20)
        Lizenz.SetBounds(136, 94, 272, 20)
        Ok.SetBounds(208, 134, 96, 26)
        Abbruch.SetBounds(312, 134, 96, 26)
        Controls.AddRange(New Control() {Produkt, LabelNr, Lizenz, Ok, Abbruch})
        ' Ok has no DialogResult, so a refused number leaves the dialog open for another try.
        AcceptButton = Ok
        CancelButton = Abbruch
        Dialogfenster(Me, 420, 172)
    End Sub

    Private Sub Freischaltung_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ScaleFont(Me)
        ' Centred over Rahmen: with Rahmen.Top 100, Rahmen.Height 600 and a dialog height of 200,
        ' Top = 100 + 0.5 * 400 = 300.
        Top = CInt(Rahmen.Top + 0.5 * (Rahmen.Height - Height))
        Left = CInt(Rahmen.Left + 0.5 * (Rahmen.Width - Width))
        ' Cleared on each load, so an earlier entry does not show again.
        Lizenz.Text = ""
        SpracheAnpassen()
    End Sub

    ''' <summary>
    ''' Public so the texts can be redone while the dialog is open; it also rebuilds the product
    ''' lines with the current LIZLEVEL.
    ''' </summary>
    Public Sub SpracheAnpassen()
        If deutsch Then
            Text = "Freischaltung"
            Produkt.Text = "Produkt: " & PROGNAME & " " & PROGVERSION & vbCrLf & "Produktnummer: " & Rahmen.Number & vbCrLf & "Erster Tag: " & FirstDay & vbCrLf & "Lizenzstufe: " & LIZLEVEL
            LabelNr.Text = "Lizenznummer:"
            Ok.Text = "Freischalten"
            Abbruch.Text = "Abbrechen"
        Else
            Text = "Activation"
            Produkt.Text = "Product: " & PROGNAME & " " & PROGVERSION & vbCrLf & "Product number: " & Rahmen.Number & vbCrLf & "First day: " & FirstDay & vbCrLf & "Licence level: " & LIZLEVEL
            LabelNr.Text = "Licence number:"
            Ok.Text = "Activate"
            Abbruch.Text = "Cancel"
        End If
    End Sub

    Private Sub Ok_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Ok.Click
        ' A blank or whitespace-only entry does nothing and shows no message.
        If Lizenz.Text.Trim() = "" Then Exit Sub
        ' Only the refused case is handled here; on acceptance nothing in this Sub changes
        ' LIZLEVEL or closes the dialog.
        If Not LizenzPrüfen(PROGNAME & " " & PROGVERSION, Lizenz.Text.Trim()) Then
            If deutsch Then
                Kom = "Die Lizenznummer wurde nicht angenommen: der Lizenzserver (Platzhalter) lehnt ab. Die Lizenzstufe bleibt " & LIZLEVEL & "."
            Else
                Kom = "The licence number was not accepted: the licence server (stand-in) refuses. The licence level stays " & LIZLEVEL & "."
            End If
            ' The message is written to the log before it is shown.
            WriteProt(Kom, 0, "R")
            MessageBox.Show(Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub Abbruch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Abbruch.Click
        ' Needed because Abbruch carries no DialogResult of its own.
        Close()
    End Sub

End Class
