''' <summary>
''' Style manager: applies a saved style (Haupt.Stile) to the current element IT, saves the
''' current element under a name, deletes a style.
''' </summary>
Public Class StileVerwalten
    Inherits Form
    ''' <summary>
    ''' A dialog over the list Stile, in which each line is a style with its name as the first
    ''' ";"-separated token. ListeFüllen rebuilds the list box from Stile, so a list index is also a
    ''' Stile index. Anwenden, Löschen and Speichern rely on that match. Applying a style hands the
    ''' chosen line to StilAnwenden for element IT and then has Rahmen refresh its controls, demo
    ''' and picture. Saving builds a line with StilZeile.
    ''' </summary>
    Friend WithEvents Liste As New ListBox()
    Friend WithEvents Anwenden_B As New Button()
    Friend WithEvents Löschen_B As New Button()
    Friend WithEvents NameLabel As New Label()
    Friend WithEvents StilName As New TextBox()
    Friend WithEvents Speichern_B As New Button()
    Friend WithEvents Schließen_B As New Button()

    Public Sub New()
        Liste.SetBounds(12, 12, 220, 250)
        Anwenden_B.SetBounds(244, 12, 104, 26)
        Löschen_B.SetBounds(244, 44, 104, 26)
        NameLabel.SetBounds(12, 270, 220, 18)
        StilName.SetBounds(12, 290, 220, 20)
        Speichern_B.SetBounds(244, 288, 104, 26)
        Schließen_B.SetBounds(244, 326, 104, 26)
        Controls.AddRange(New Control() {Liste, Anwenden_B, Löschen_B, NameLabel, StilName, Speichern_B, Schließen_B})
        ' Esc closes the dialog. There is no AcceptButton, so Enter in StilName does not save.
        CancelButton = Schließen_B
        Dialogfenster(Me, 360, 364)
    End Sub

    Private Sub StileVerwalten_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ScaleFont(Me)
        Top = CInt(Rahmen.Top + 0.5 * (Rahmen.Height - Height))
        Left = CInt(Rahmen.Left + 0.5 * (Rahmen.Width - Width))
        SpracheAnpassen()
        ListeFüllen()
    End Sub

    Public Sub SpracheAnpassen()
        If deutsch Then
            Text = "Stile verwalten"
            Anwenden_B.Text = "Anwenden"
            Löschen_B.Text = "Löschen"
            NameLabel.Text = "Aktuellen Text speichern als:"
            Speichern_B.Text = "Speichern"
            Schließen_B.Text = "Schließen"
        Else
            Text = "Manage styles"
            Anwenden_B.Text = "Apply"
            Löschen_B.Text = "Delete"
            NameLabel.Text = "Save the current text as:"
            Speichern_B.Text = "Save"
            Schließen_B.Text = "Close"
        End If
    End Sub

    ''' <summary>The style names, in the order of Haupt.Stile.</summary>
    Private Sub ListeFüllen()
        Liste.Items.Clear()
        For Each zeile As String In Stile
            Liste.Items.Add(Token(zeile, 1, ";"))
        Next
    End Sub

    Private Sub Liste_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Liste.SelectedIndexChanged
        ' Copies the picked name into StilName, so a save overwrites that style unless the name is
        ' edited.
        If Liste.SelectedIndex >= 0 Then StilName.Text = Liste.SelectedItem.ToString()
    End Sub

    ''' <summary>The chosen style into element IT (its Bildtext and Textpos stay), then controls, demo and picture.</summary>
    Private Sub Anwenden_B_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Anwenden_B.Click
        ' With nothing selected, nothing is applied.
        If Liste.SelectedIndex < 0 Then Exit Sub
        Try
            ' If a later step throws, anything StilAnwenden already changed in element IT stays
            ' changed. The error is only shown.
            StilAnwenden(Stile(Liste.SelectedIndex), IT)
            Rahmen.ParArrToControls(IT)
            Rahmen.ZeigeBoxUndDemo()
            TextImBild(IT, "N")
            If deutsch Then Kom = "Stil angewendet: " Else Kom = "Style applied: "
            WriteProt(Kom & Liste.SelectedItem.ToString() & " (Nr. " & IT & ")")
        Catch ex As Exception
            If deutsch Then Kom = "Fehler beim Anwenden des Stils" & vbCrLf & ex.Message Else Kom = "Error applying the style" & vbCrLf & ex.Message
            MessageBox.Show(Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>The current element's values under the name: replaces a style of that name, else a new line.</summary>
    Private Sub Speichern_B_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Speichern_B.Click
        ' ";" separates the fields of a line, so it is replaced in the name. For example, " A;B "
        ' becomes "A,B", and Token(…, 1, ";") reads it back whole. A name that is empty after
        ' trimming saves nothing.
        Dim name As String = StilName.Text.Trim().Replace(";", ",")
        If name = "" Then Exit Sub
        Dim zeile As String = StilZeile(name, IT)
        Dim i As Integer = -1
        ' Only the first line with the same name is replaced.
        For k As Integer = 0 To Stile.Count - 1
            If Token(Stile(k), 1, ";") = name Then
                i = k
                Exit For
            End If
        Next
        If i >= 0 Then
            Stile(i) = zeile
        Else
            Stile.Add(zeile)
            i = Stile.Count - 1
        End If
        ListeFüllen()
        ' Reselects the saved style. This raises SelectedIndexChanged, which writes the same name
        ' back into StilName.
        Liste.SelectedIndex = i
        If deutsch Then Kom = "Stil gespeichert: " Else Kom = "Style saved: "
        WriteProt(Kom & name)
    End Sub

    Private Sub Löschen_B_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Löschen_B.Click
        If Liste.SelectedIndex < 0 Then Exit Sub
        If deutsch Then Kom = "Stil gelöscht: " Else Kom = "Style deleted: "
        ' The log is written before the removal, while SelectedItem still holds the name.
        WriteProt(Kom & Liste.SelectedItem.ToString())
        ' SelectedIndex points into Stile because the list mirrors it one to one. After
        ' ListeFüllen nothing is selected.
        Stile.RemoveAt(Liste.SelectedIndex)
        ListeFüllen()
    End Sub

    Private Sub Schließen_B_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Schließen_B.Click
        Close()
    End Sub

End Class
