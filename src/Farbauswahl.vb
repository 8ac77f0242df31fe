''' <summary>
''' Colour dialog of every colour button. It starts with commoncolor; OK writes the chosen colour
''' back to commoncolor, Abbrechen leaves commoncolor as it was.
''' </summary>
Public Class Farbauswahl
    Inherits Form

    ''' <summary>The 48 basic colours, 8 in a row, as RGB.</summary>
    Private Shared ReadOnly Grundfarben As Integer() = {
        &HFF8080, &HFFFF80, &H80FF80, &HFF80, &H80FFFF, &H80FF, &HFF80C0, &HFF80FF,
        &HFF0000, &HFFFF00, &H80FF00, &HFF40, &HFFFF, &H80C0, &H8080C0, &HFF00FF,
        &H804040, &HFF8040, &HFF00, &H8080, &H4080, &H8080FF, &H800040, &HFF0080,
        &H800000, &HFF8000, &H8000, &H8040, &HFF, &HA0, &H800080, &H8000FF,
        &H400000, &H804000, &H4000, &H4040, &H80, &H40, &H400040, &H400080,
        &H0, &H808000, &H808040, &H808080, &H408080, &HC0C0C0, &H404040, &HFFFFFF}
    ''' <summary>
    ''' The three spin boxes hold the red, green and blue parts; Maximum is set to 255 below and
    ''' Minimum keeps its default 0, so every value fits the 0..255 range that Color.FromArgb needs.
    ''' </summary>
    Private Rot, Grün, Blau As New NumericUpDown
    Private LRot, LGrün, LBlau As New Label
    ''' <summary>
    ''' Sample field: its BackColor is the colour that Ok_Click hands back, so it must always follow
    ''' the spin boxes.
    ''' </summary>
    Private Muster As New Label
    Private Ok, Abbruch As New Button

    ''' <summary>
    ''' Only layout happens here; the texts and the start colour are set in Load, so they follow
    ''' deutsch and commoncolor as they are each time the dialog is shown.
    ''' </summary>
    Public Sub New()
        Dialogfenster(Me, 390, 190)
        StartPosition = FormStartPosition.CenterParent
        For i As Integer = 0 To Grundfarben.Length - 1
            Dim feld As New Label
            ' Color.FromArgb(Integer) reads the top byte as alpha, and the table values leave it
            ' at 0, so alpha is forced to 255 or the fields would be transparent.
            feld.BackColor = Color.FromArgb(255, Color.FromArgb(Grundfarben(i)))
            feld.BorderStyle = BorderStyle.FixedSingle
            ' Eight fields per row: for i = 13, column 13 Mod 8 = 5 and row 13 \ 8 = 1 give x = 10
            ' + 5 * 28 = 150 and y = 10 + 24 = 34; the 48 fields fill six rows.
            feld.Bounds = New Rectangle(10 + (i Mod 8) * 28, 10 + (i \ 8) * 24, 24, 20)
            AddHandler feld.Click, AddressOf Grundfarbe_Click
            Controls.Add(feld)
        Next
        Dim zeile As Integer = 0
        ' zeile steps the boxes down 28 pixels (y = 10, 38, 66), level with the labels at 12, 40
        ' and 68.
        For Each nud As NumericUpDown In {Rot, Grün, Blau}
            nud.Maximum = 255
            nud.Bounds = New Rectangle(320, 10 + zeile * 28, 60, 20)
            AddHandler nud.ValueChanged, AddressOf Farbwert_ValueChanged
            zeile += 1
        Next
        LRot.Bounds = New Rectangle(250, 12, 65, 20) : LGrün.Bounds = New Rectangle(250, 40, 65, 20) : LBlau.Bounds = New Rectangle(250, 68, 65, 20)
        Muster.Bounds = New Rectangle(250, 98, 130, 44) : Muster.BorderStyle = BorderStyle.Fixed3D
        Ok.Bounds = New Rectangle(214, 155, 80, 25) : Ok.DialogResult = DialogResult.OK
        Abbruch.Bounds = New Rectangle(300, 155, 80, 25) : Abbruch.DialogResult = DialogResult.Cancel
        AddHandler Ok.Click, AddressOf Ok_Click
        ' Enter clicks OK, so Ok_Click writes the colour, and Escape clicks Abbrechen.
        AcceptButton = Ok : CancelButton = Abbruch
        Controls.AddRange(New Control() {Rot, Grün, Blau, LRot, LGrün, LBlau, Muster, Ok, Abbruch})
    End Sub

    Private Sub Farbauswahl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If deutsch Then
            Text = "Farbauswahl" : LRot.Text = "Rot" : LGrün.Text = "Grün" : LBlau.Text = "Blau" : Abbruch.Text = "Abbrechen"
        Else
            Text = "Colour selection" : LRot.Text = "Red" : LGrün.Text = "Green" : LBlau.Text = "Blue" : Abbruch.Text = "Cancel"
        End If
        Ok.Text = "OK"
        ' Each Value change repaints Muster through Farbwert_ValueChanged; alpha of commoncolor is
        ' dropped.
        Rot.Value = commoncolor.R : Grün.Value = commoncolor.G : Blau.Value = commoncolor.B
        ' Set directly as well, because when commoncolor is black the values stay 0, no
        ' ValueChanged fires, and Muster would keep its default colour.
        Muster.BackColor = Color.FromArgb(commoncolor.R, commoncolor.G, commoncolor.B)
    End Sub

    Private Sub Grundfarbe_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim farbe As Color = CType(sender, Label).BackColor
        ' Three separate assignments, so Muster is repainted after each and ends on the field's
        ' colour.
        Rot.Value = farbe.R : Grün.Value = farbe.G : Blau.Value = farbe.B
    End Sub

    Private Sub Farbwert_ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        Muster.BackColor = Color.FromArgb(CInt(Rot.Value), CInt(Grün.Value), CInt(Blau.Value))
    End Sub

    Private Sub Ok_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Only this path writes commoncolor; Abbrechen, Escape or closing the window leave it
        ' unchanged.
        commoncolor = Muster.BackColor
    End Sub

End Class
