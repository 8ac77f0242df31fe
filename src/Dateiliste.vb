' A user control for browsing files: a directory tree on the left and a list of file names on the
' right, with the name of the selected file exposed to the host form. Splitten rebuilds the tree
' from a user-profile root and one root per ready drive, then walks treepath segment by segment
' through FindPos to expand and select the matching node. Each folder node loads its children
' lazily on first expand. Selecting a node fills the file list using muster and writes the
' normalized path back to treepath. List clicks and selection changes update filename, and the
' control raises events so the host can react.
Imports System.IO
Imports System.Math
Public Class Dateiliste
    'Bei Änderungen diese Ereignisse aufnehmen:
    Public Event DateienSelIndChanged()
    Public Event TVAfterSel()
    Public Event DateienClick()
    Public Event TVMouseClick()
    Public Event TVMouseEnter()
    Public Event DateienMouseEnter()

    ''' <summary>
    ''' Always ends with a backslash once set through treepath. Splitten relies on this so that
    ''' splitting yields an empty last segment, which stops FindPos.
    ''' </summary>
    Dim trpath As String = "C:\"
    Public Property treepath() As String
        Get
            Return trpath
        End Get
        Set(ByVal value As String)
            trpath = Me.BSlash(value)
        End Set
    End Property

    ''' <summary>
    ''' Tells Splitten whether trpath lies under the user-profile root node. TV_AfterSelect also
    ''' recomputes it on every selection.
    ''' </summary>
    Dim truser As Boolean = False
    Public Property treeuser() As Boolean
        Get
            Return truser
        End Get
        Set(ByVal value As Boolean)
            truser = value
        End Set
    End Property

    Dim musteri As String = "*.*"
    Public Property muster() As String
        Get
            Return musteri
        End Get
        Set(ByVal Value As String)
            musteri = Value
        End Set
    End Property

    Dim deu As Boolean = True
    Public Property deutsch() As Boolean
        Get
            Return deu
        End Get
        Set(ByVal value As Boolean)
            deu = value
        End Set
    End Property

    ''' <summary>
    ''' Holds the result of the last FindPos walk. Splitten falls back to the first root node when
    ''' it is False.
    ''' </summary>
    Dim found As Boolean = True
    Public Property gefunden() As Boolean
        Get
            Return found
        End Get
        Set(ByVal value As Boolean)
            found = value
        End Set
    End Property

    Dim fname As String = ""
    Public Property filename() As String
        Get
            Return fname
        End Get
        Set(ByVal value As String)
            fname = value
        End Set
    End Property

    Dim parray() As String
    Dim MyPath As String 'user path

    Private Sub Dateiliste_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Color.FromArgb(0, 224, 224, 224)
    End Sub
    ''' <summary>
    ''' Must run before the tree shows anything, since it clears and re-adds all roots. Selecting
    ''' the node found at the end fires TV_AfterSelect, which fills the file list.
    ''' </summary>
    Sub Splitten()
        Try
            Dim i As Integer = 0
            Dim tnode As TreeNode
            Dim rest As String

            Me.TV.ImageList = ImageList1 'Bilder des Treeviews zuweisen
            Me.TV.Nodes.Clear()
            MyPath = MyUserPath()
            LoadUserPathInTreeView() 'userpath anfügen
            LoadDrivesInTreeView() 'Laufwerke einsetzen
            found = True
            If truser Then 'UserPath!
                ' The backslash at the end of MyPath is kept, so the first split segment is empty
                ' and then replaced by the profile root. Example: MyPath "C:\Users\x\" (11 chars),
                ' trpath "C:\Users\x\Docs\" gives rest "\Docs\" and parray {MyPath, "Docs", ""}.
                rest = trpath.Substring(MyPath.Length - 1)
                parray = rest.Split("\"c)
                parray(0) = MyPath
                tnode = TV.Nodes(parray(0))
            Else
                ' Example: "D:\Data\" splits to {"D:", "Data", ""}. The first segment then gets
                ' its backslash back, so it equals the drive node's text "D:\".
                parray = trpath.Split("\"c)
                parray(0) = Me.BSlash(parray(0))
                tnode = TV.Nodes(parray(0))
            End If
            Me.FindPos(TV, tnode, parray, i, found)
            If found Then
                TV.SelectedNode = tnode
            Else 'Fallback
                ' The first root is always the user-profile node, because LoadUserPathInTreeView
                ' runs before LoadDrivesInTreeView.
                tnode = TV.Nodes(0) 'weitergehen
                tnode.Expand()
                TV.SelectedNode = tnode
                trpath = tnode.FullPath
            End If
            If trpath = "C:\" Then TV.Nodes(0).EnsureVisible()
        Catch ex As Exception
            If deu Then
                Haupt.Kom = "Fehler beim Aufbau der Verzeichnis-Baumstruktur"
            Else
                Haupt.Kom = "Error by contruction of the directory treeviw"
            End If
            Haupt.WriteProt(Haupt.Kom, 0, "R")
            Console.Beep(1000, 100)
        End Try
    End Sub
    Private Function MyUserPath() As String
        Dim userp As String
        userp = Environment.GetEnvironmentVariable("USERPROFILE").ToString()
        If Not userp.EndsWith("\") Then
            userp = Me.BSlash(userp)
        End If
        Return userp
    End Function
    Private Sub LoadUserPathInTreeView()
        Dim usname As String = MyPath
        Dim node As TreeNode
        node = TV.Nodes.Add(usname)
        ' The "*" child is a placeholder that makes the expand glyph appear. TV_BeforeExpand swaps
        ' it for real subfolders.
        node.Nodes.Add("*")
        node.Name = usname
        node.ImageIndex = 5
        node.SelectedImageIndex = 5
        node.Tag = "User"
        node = Nothing
    End Sub
    Private Sub LoadDrivesInTreeView()
        For Each di As DriveInfo In My.Computer.FileSystem.Drives
            ' CD drives are skipped only when Haupt.NoCDRom is "J". Drives that are not ready are
            ' skipped in all cases.
            If Haupt.NoCDRom = "J" AndAlso di.DriveType = DriveType.CDRom Then Continue For
            If di.IsReady Then
                Dim strdrive As String = di.Name
                Dim node As TreeNode
                node = TV.Nodes.Add(strdrive)
                node.Nodes.Add("*")
                node.Name = strdrive
                node.ImageIndex = 4
                node.SelectedImageIndex = 4
                node = Nothing
            End If
        Next
    End Sub
    Private Sub AddChildNodes(ByVal dirNode As TreeNode)
        ' FullPath joins node texts with the tree's separator. Under a root whose text already
        ' ends in a backslash, this gives paths such as "C:\\Windows", which DirectoryInfo
        ' accepts.
        Dim dirInfo As DirectoryInfo = New DirectoryInfo(dirNode.FullPath)
        Try
            Dim noAccess As Boolean
            For Each subDir As DirectoryInfo In dirInfo.GetDirectories
                Try
                    noAccess = False
                    ' Probe call: a subfolder whose files cannot be listed throws here and is left
                    ' out of the tree.
                    subDir.GetFiles("*.*")
                Catch
                    noAccess = True
                End Try
                If noAccess = False Then
                    Dim chnode As New TreeNode(subDir.Name)
                    chnode.ImageIndex = 0
                    chnode.SelectedImageIndex = 1
                    dirNode.Nodes.Add(chnode)
                    chnode.Nodes.Add("*")
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub
    Private Sub SplMoving(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterCancelEventArgs) Handles SplitContainer1.SplitterMoving
        Pfeile.Left = e.SplitX - 11
    End Sub
    Private Sub TV_BeforeExpand(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TV.BeforeExpand
        Try
            ' Only nodes still holding the placeholder are filled, so each folder is read once. A
            ' node with no children throws on Item(0), and the empty Catch absorbs this.
            If e.Node.Nodes.Item(0).Text = "*" Then
                Me.TV.BeginUpdate()
                e.Node.Nodes.Clear()
                Call AddChildNodes(e.Node)
                Me.TV.EndUpdate()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TV_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV.AfterSelect
        '#############################################################
        Dim start As String
        Dim nodepath As String
        nodepath = Me.BSlash(e.Node.FullPath)
        Dim ind As Integer
        ' InStr is 1-based, so Substring(0, ind) keeps the root text up to its own trailing
        ' backslash. Example: "C:\Users\x\\Docs\" gives ind 11 and start "C:\Users\x\", which
        ' equals MyPath. For a root node no "\\" exists, so ind is 0, which is why the second test
        ' compares the whole path.
        ind = InStr(nodepath, "\\")
        start = nodepath.Substring(0, ind)
        truser = IIf(start = MyPath Or nodepath = MyPath, True, False)
        '#############################################################
        Try
            Me.Dateien.Items.Clear()
            ' Mono raises no SelectedIndexChanged when the list is cleared: the file picked in the
            ' folder left goes all the same.
            Dateien_SelectedIndexChanged()
            Dim dirinfo As New DirectoryInfo(nodepath)
            ' Only names matching muster are listed, without their folder. If the folder cannot be
            ' read, the list stays empty and trpath is not updated.
            For Each fi As FileInfo In dirinfo.GetFiles(musteri)
                Me.Dateien.Items.Add(fi.Name)
            Next
            ' Collapses the double backslash that FullPath produces under a root, so treepath
            ' reads as a normal path.
            trpath = nodepath.Replace("\\", "\")
            RaiseEvent TVAfterSel()
        Catch ex As Exception
        End Try
    End Sub
    Private Function BSlash(ByVal name As String) As String
        If Not name.EndsWith("\") Then
            name += "\"
        End If
        Return name
    End Function
    ''' <summary>
    ''' Recursive: ebene is the index of the segment to match at this depth, and tvnode is passed
    ''' ByRef so Splitten receives the deepest matched node. Matching is case-insensitive, and each
    ''' matched node is expanded, which loads its children through TV_BeforeExpand before the next
    ''' level searches them.
    ''' </summary>
    Private Sub FindPos(ByRef TV As TreeView, ByRef tvnode As TreeNode, ByVal parray() As String, ByRef ebene As Integer, ByRef gefunden As Boolean)
        If found = False Or parray(ebene) = "" Then Exit Sub
        Try
            Dim node As TreeNode
            found = False
            If ebene = 0 Then
                For Each node In TV.Nodes
                    If node.Text.ToLower = parray(ebene).ToLower Then
                        node.Expand()
                        tvnode = node
                        found = True
                        Exit For
                    End If
                Next
            Else
                For Each node In tvnode.Nodes
                    If node.Text.ToLower = parray(ebene).ToLower Then
                        node.Expand()
                        tvnode = node
                        found = True
                        Exit For
                    End If
                Next
            End If
            If ebene < parray.Length - 1 Then
                ebene = ebene + 1
                FindPos(TV, tvnode, parray, ebene, found)
            Else
                found = True
            End If
        Catch ex As Exception
            If deu Then
                Haupt.Kom = "Fehler beim Positionieren: Zugriffsrechte fehlen im Ordner '" + tvnode.Text + "'"
            Else
                Haupt.Kom = "Error by positioning: Access rights are missing in the folder '" + tvnode.Text + "'"
            End If
            Haupt.WriteProt(Haupt.Kom, 0, "R")
            Console.Beep(1000, 100)
        End Try
    End Sub
    Private Sub Dateien_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Dateien.MouseEnter
        RaiseEvent DateienMouseEnter()
    End Sub
    Private Sub TV_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TV.MouseEnter
        RaiseEvent TVMouseEnter()
    End Sub
    Private Sub Dateien_SelectedIndexChanged() Handles Dateien.SelectedIndexChanged
        If Dateien.SelectedItems.Count > 0 Then
            fname = Dateien.SelectedItem.ToString
        Else
            fname = ""
        End If
        RaiseEvent DateienSelIndChanged()
    End Sub
    ''' <summary>
    ''' Mirrors Dateien_SelectedIndexChanged, so a click on an already selected item still refreshes
    ''' filename and notifies the host.
    ''' </summary>
    Private Sub Dateien_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Dateien.Click
        If Dateien.SelectedItems.Count > 0 Then
            fname = Dateien.SelectedItem.ToString
        Else
            fname = ""
        End If
        RaiseEvent DateienClick()
    End Sub
End Class
