''' <summary>My fonts: which installed fonts are "my fonts" (MyFonts) and whether only those are listed (UseMyFonts).</summary>
Public Class Schriftarten
    Inherits Form
    ''' <summary>
    ''' A dialog that lets the user tick which installed fonts count as MyFonts and choose whether
    ''' only those are listed (UseMyFonts). Load fills the checklist from Schriften in sorted order
    ''' and pre-ticks every name found in the semicolon-separated MyFonts. Ok joins the ticked names
    ''' back with ";", stores both settings and logs them. Abbruch closes without touching either.
    ''' </summary>
    Friend WithEvents Liste As New CheckedListBox()
    Friend WithEvents NurMeine As New CheckBox()
    Friend WithEvents Ok As New Button()
    Friend WithEvents Abbruch As New Button()

    Public Sub New()
        Liste.SetBounds(12, 12, 336, 380)
        ' A single click toggles the tick, so no separate selection click is needed.
        Liste.CheckOnClick = True
        NurMeine.SetBounds(12, 400, 336, 22)
        Ok.SetBounds(148, 430, 96, 26)
        Abbruch.SetBounds(252, 430, 96, 26)
        Controls.AddRange(New Control() {Liste, NurMeine, Ok, Abbruch})
        AcceptButton = Ok
        CancelButton = Abbruch
        Dialogfenster(Me, 360, 468)
    End Sub

    ''' <summary>Lists the installed fonts (each name once, sorted), the ones in MyFonts checked.</summary>
    Private Sub Schriftarten_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ScaleFont(Me)
        ' Centres the dialog over Rahmen. For example, Rahmen.Top 100 with height 600 and a dialog
        ' height of 468 gives Top = 100 + 0.5 * 132 = 166.
        Top = CInt(Rahmen.Top + 0.5 * (Rahmen.Height - Height))
        Left = CInt(Rahmen.Left + 0.5 * (Rahmen.Width - Width))
        SpracheAnpassen()
        Dim meine As String() = MyFonts.Split(";"c)
        Liste.Items.Clear()
        Dim namen As New List(Of String)(Schriften)
        namen.Sort()
        For Each name As String In namen
            ' Array.IndexOf needs an exact match with a part of MyFonts.
            Liste.Items.Add(name, Array.IndexOf(meine, name) >= 0)
        Next
        NurMeine.Checked = UseMyFonts
    End Sub

    Public Sub SpracheAnpassen()
        If deutsch Then
            Text = "Meine Schriftarten"
            NurMeine.Text = "Nur meine Schriftarten auflisten"
            Ok.Text = "Ok"
            Abbruch.Text = "Abbrechen"
        Else
            Text = "My fonts"
            NurMeine.Text = "List my fonts only"
            Ok.Text = "Ok"
            Abbruch.Text = "Cancel"
        End If
    End Sub

    Private Sub Ok_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Ok.Click
        Dim meine As New List(Of String)
        For Each name As String In Liste.CheckedItems
            meine.Add(name)
        Next
        ' Only listed fonts can be ticked, so a name in MyFonts that is not in Schriften is lost
        ' here. The ticked names come out in the list's sorted order.
        MyFonts = String.Join(";", meine.ToArray())
        UseMyFonts = NurMeine.Checked
        WriteProt("MyFonts=" & MyFonts)
        WriteProt("UseMyFonts=" & IIf(UseMyFonts, "J", "N"))
        Close()
    End Sub

    Private Sub Abbruch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Abbruch.Click
        Close()
    End Sub

End Class
