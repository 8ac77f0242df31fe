' Shows a picture of a recommended window layout that matches the screen size. On load the form
' moves near the bottom-right corner of Rahmen, picks one of three pictures from SCREENWIDTH and
' SCREENHEIGHT, sizes itself so its client area fits the picture, then sets captions in German or
' English.
Option Explicit On
Option Strict On

Public Class Fensteranordnung
    Private Sub Fensteranordnung_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Top = Rahmen.Bottom - Me.Height - RANDABSTAND
        Me.Left = Rahmen.Right - Me.Width - RANDABSTAND

        Dim diffX, diffY As Integer
        ' This is the frame thickness, kept so the client area can later match the picture. For
        ' example, Width 300 with ClientSize.Width 284 gives diffX 16, so a 640-wide picture makes
        ' the form 656 wide.
        diffX = Me.Width - Me.ClientSize.Width
        diffY = Me.Height - Me.ClientSize.Height

        ' Both limits must hold, so a 768-high but 1280-wide screen falls through to the next
        ' branch.
        If (SCREENHEIGHT < 800) And (SCREENWIDTH < 1048) Then
            Bild.Image = My.Resources.Fenster1024

            Label1.Location = New Point(70, 73)
            Label2.Location = New Point(286, 19)
            Label3.Location = New Point(292, 108)
            Label4.Location = New Point(321, 197)

        ElseIf SCREENWIDTH <= 1800 Then
            Label1.Location = New Point(70, 73)
            Label2.Location = New Point(286, 19)
            Label3.Location = New Point(292, 108)
            Label4.Location = New Point(321, 197)

            Bild.Image = My.Resources.Fenster1280
        Else
            Label1.Location = New Point(70, 73)
            Label2.Location = New Point(286, 19)
            Label3.Location = New Point(292, 108)
            Label4.Location = New Point(321, 197)

            Bild.Image = My.Resources.Fenster1920
        End If


        Me.Width = Bild.Image.Width + diffX
        Me.Height = Bild.Image.Height + diffY

        Me.SpracheAnpassen()
    End Sub

    ''' <summary>
    ''' Label2 and Label3 also get a different Left value for each language, not just new text.
    ''' </summary>
    Private Sub SpracheAnpassen()
        If deutsch Then
            Me.Text = "Empfohlene Fenstergeometrie"
            Label1.Text = "Hauptfenster"
            Label2.Text = "Bildauswahl"
            Label2.Left = 285
            Label3.Text = "Vorschau"
            Label3.Left = 295
            Label4.Text = "Protokoll"


        Else
            Me.Text = "Recommended geometry for windows"
            Label1.Text = "Main window"
            Label2.Text = "Selection of picture"
            Label2.Left = 265
            Label3.Text = "Preview"
            Label3.Left = 301
            Label4.Text = "Protocol"

        End If
    End Sub
End Class
