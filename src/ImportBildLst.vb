Imports System.IO

''' <summary>
''' Photo choice from a list: the folder tree and JPEG files of a Dateiliste, a preview of the
''' selected file, and Ok to take it.
''' </summary>
Public Class ImportBildLst
    Inherits Form
    Friend WithEvents DL As New Dateiliste()
    Private Ansicht As New PictureBox()         'Vorschau der gewählten Datei
    Private WithEvents Ok As New Button()

    Public Sub New()
        StartPosition = FormStartPosition.Manual
        DL.Dock = DockStyle.Left
        Ansicht.Dock = DockStyle.Fill
        Ansicht.SizeMode = PictureBoxSizeMode.Zoom
        Ansicht.BorderStyle = BorderStyle.FixedSingle
        Ok.Dock = DockStyle.Bottom
        Ok.Text = "Ok"
        Ok.Enabled = False
        Controls.AddRange(New Control() {Ansicht, DL, Ok})
        AcceptButton = Ok
    End Sub

    ''' <summary>Default place and size, also as RectWahlLst ("left;top;width;height").</summary>
    Public Sub SpracheAnpassen()
        If deutsch Then Text = "Bild wählen (Liste)" Else Text = "Choose picture (list)"
    End Sub

    Public Sub IniImportBildLst()
        SetBounds(3 * RANDABSTAND, 3 * RANDABSTAND, 640, 330)
        RectWahlLst = Rechteck(Me)
    End Sub

    Private Sub ImportBildLst_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If RectWahlLst = "" Then IniImportBildLst() Else Platzieren(Me, RectWahlLst)
        SpracheAnpassen()

        DL.deutsch = deutsch
        DL.muster = "*.jpg"
        DL.treepath = BP.TreePath_Ein
        DL.treeuser = BP.TreeUser_Ein
        DL.Splitten()
    End Sub

    Private Sub ImportBildLst_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        RectWahlLst = RechteckMerken(Me, "RectWahlLst")
    End Sub

    ''' <summary>Preview of the selected file (ThumbErr when it cannot be read).</summary>
    Private Sub DL_DateienSelIndChanged() Handles DL.DateienSelIndChanged
        Ok.Enabled = DL.filename <> ""
        Ansicht.Image = Nothing
        If DL.filename = "" Then Exit Sub
        Try
            Using fs As New FileStream(DL.treepath & DL.filename, FileMode.Open, FileAccess.Read), img As Image = Image.FromStream(fs)
                Dim f As Single = Math.Min(Ansicht.Width / img.Width, Ansicht.Height / img.Height)
                Ansicht.Image = New Bitmap(img, CInt(img.Width * f), CInt(img.Height * f))
            End Using
        Catch
            Ansicht.Image = My.Resources.ThumbErr
        End Try
    End Sub

    Private Sub Ok_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Ok.Click
        Hide()
        Rahmen.FotoÜbernehmen(DL.treepath, DL.treeuser, DL.filename)
    End Sub

End Class
