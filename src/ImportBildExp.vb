Imports System.IO

''' <summary>
''' Explorer-like photo choice: the folder tree VB and, for the selected folder or photo block,
''' thumbnails of its JPEG files in Zelle cells. A click on a thumbnail takes the photo.
''' </summary>
Public Class ImportBildExp
    Inherits Form
    Friend WithEvents VB As New VerzBaumExp()
    Private Bilder As New FlowLayoutPanel()     'Miniaturen

    Public Sub New()
        StartPosition = FormStartPosition.Manual
        VB.Dock = DockStyle.Left
        VB.Width = 260
        Bilder.Dock = DockStyle.Fill
        Bilder.AutoScroll = True
        Bilder.BackColor = Color.Ivory
        Controls.Add(Bilder)
        Controls.Add(VB)
    End Sub

    Public Sub SpracheAnpassen()
        If deutsch Then Text = "Bild wählen (Explorer)" Else Text = "Choose picture (explorer)"
    End Sub

    ''' <summary>Default place and size, also as RectWahlExp ("left;top;width;height").</summary>
    Public Sub IniImportBildExp()
        SetBounds(3 * RANDABSTAND, 3 * RANDABSTAND, 900, 600)
        RectWahlExp = Rechteck(Me)
    End Sub

    Private Sub ImportBildExp_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If RectWahlExp = "" Then IniImportBildExp() Else Platzieren(Me, RectWahlExp)
        SpracheAnpassen()

        ' Zellenmaße nach ThumbSize (2 = Bild 100 x 75)
        WPic = 50 * ThumbSize
        HPic = WPic * 3 \ 4
        PADPAN = 6
        HLab = 16
        FSize = 6 + ThumbSize
        WZelle = WPic + 2 * PADPAN
        HZelle = HPic + 8 + HLab + 2 * PADPAN

        VB.deutsch = deutsch
        VB.SubNodeSize = SubNodeSize
        VB.treepath = BP.TreePath_Ein
        VB.treeuser = BP.TreeUser_Ein
        VB.Splitten()
    End Sub

    Private Sub ImportBildExp_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        RectWahlExp = RechteckMerken(Me, "RectWahlExp")
    End Sub

    ''' <summary>
    ''' Thumbnails of the folder's JPEG files, sorted by name: a photo block ("F") shows its
    ''' SubNodeSize files from SubNodeStart, a folder its first SubNodeSize.
    ''' </summary>
    Private Sub VB_AfterSelect() Handles VB.AfterSelect
        Cursor = Cursors.WaitCursor
        Do While Bilder.Controls.Count > 0
            Bilder.Controls(0).Dispose()
        Loop
        Dim dateien As FileInfo() = New DirectoryInfo(VB.treepath).GetFiles("*.jpg")
        Dim namen(dateien.Length - 1) As String
        For i As Integer = 0 To dateien.Length - 1
            namen(i) = dateien(i).Name
        Next
        Array.Sort(namen, dateien)
        Dim start As Integer = 1
        If VB.NodeTag = "F" Then start = VB.SubNodeStart

        For i As Integer = start - 1 To Math.Min(start - 1 + VB.SubNodeSize, dateien.Length) - 1
            Dim fi As FileInfo = dateien(i)
            Dim z As New Zelle()
            z.LB.Text = fi.Name
            z.PB.SizeMode = PictureBoxSizeMode.Zoom
            Dim fs As FileStream = Nothing
            Dim img As Image = Nothing
            Try
                fs = New FileStream(fi.FullName, FileMode.Open, FileAccess.Read)
                img = Image.FromStream(fs)
                Dim f As Single = Math.Min(WPic / img.Width, HPic / img.Height)
                z.PB.Image = New Bitmap(img, CInt(img.Width * f), CInt(img.Height * f))
            Catch
                z.PB.Image = My.Resources.ThumbErr
            End Try
            If img IsNot Nothing Then img.Dispose()
            If fs IsNot Nothing Then fs.Dispose()
            AddHandler z.PB.Click, AddressOf Zelle_Click
            AddHandler z.LB.Click, AddressOf Zelle_Click
            Bilder.Controls.Add(z)
        Next
        Cursor = Cursors.Default
    End Sub

    Private Sub Zelle_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim z As Zelle = CType(sender, Control).Parent
        Hide()
        Rahmen.FotoÜbernehmen(VB.treepath, VB.treeuser, z.LB.Text)
    End Sub

End Class
