''' <summary>
''' Photo choice from a list: the folder tree and JPEG files of a Dateiliste, and Ok to take the
''' selected file.
''' </summary>
Public Class ImportBildLst
    Inherits Form
    Friend WithEvents DL As New Dateiliste()
    Private WithEvents Ok As New Button()

    Public Sub New()
        StartPosition = FormStartPosition.Manual
        DL.Dock = DockStyle.Fill
        Ok.Dock = DockStyle.Bottom
        Ok.Text = "Ok"
        Ok.Enabled = False
        Controls.AddRange(New Control() {DL, Ok})
        AcceptButton = Ok
    End Sub

    Public Sub SpracheAnpassen()
        If deutsch Then Text = "Bild wählen (Liste)" Else Text = "Choose picture (list)"
    End Sub

    ''' <summary>Default place and size, also as RectWahlLst ("left;top;width;height").</summary>
    Public Sub IniImportBildLst()
        Location = New Point(3 * RANDABSTAND, 3 * RANDABSTAND)
        ' As large as the folder tree and file list of the Dateiliste, with Ok below.
        ClientSize = New Size(DL.SplitContainer1.Right, DL.SplitContainer1.Bottom + Ok.Height)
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

    ''' <summary>Ok takes the selected file; with none (also after a folder change) it is disabled.</summary>
    Private Sub DL_DateienSelIndChanged() Handles DL.DateienSelIndChanged
        Ok.Enabled = DL.filename <> ""
    End Sub

    Private Sub Ok_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Ok.Click
        Hide()
        Rahmen.FotoÜbernehmen(DL.treepath, DL.treeuser, DL.filename)
    End Sub

End Class
