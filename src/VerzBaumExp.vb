Imports System.IO

''' <summary>
''' Folder tree of the user profile and all ready drives. Folders with more JPEG files than
''' SubNodeSize get numbered photo block nodes. Node tags are "User" for the profile root, "N" for a
''' plain folder, "U" for a folder split into blocks and "F" for a photo block.
''' </summary>
Public Class VerzBaumExp

    Inherits System.Windows.Forms.UserControl


    Dim sntext As String = ""
    Dim snstart As Integer = 0
    Dim snsize As Integer = 0
    Dim ntag As String = ""
    Dim trpath As String = "C:\"
    Dim truser As Boolean = False

    'nach aussen deklarierte Events
    Public Event TVMouseEnter()
    Public Event AfterSelect()

    'property für Nodetext
    Public Property SubNodeStart() As Integer
        Set(ByVal value As Integer)
            snstart = value
        End Set
        Get
            Return snstart
        End Get
    End Property

    'property für Nodetext
    Public Property SubNodeSize() As Integer
        Set(ByVal value As Integer)
            snsize = value
        End Set
        Get
            Return snsize
        End Get
    End Property

    'property für Nodetext
    Public Property SubNodeText() As String
        Set(ByVal value As String)
            sntext = value
        End Set
        Get
            Return sntext
        End Get
    End Property

    'property für Nodetag
    Public Property NodeTag() As String
        Set(ByVal value As String)
            ntag = value
        End Set
        Get
            Return ntag
        End Get
    End Property

    'property für Pfad
    Public Property treepath() As String
        Set(ByVal value As String)
            trpath = value
        End Set
        Get
            Return trpath
        End Get
    End Property

    'property für Nodetags
    Public Property treeuser() As Boolean
        Set(ByVal value As Boolean)
            truser = value
        End Set
        Get
            Return truser
        End Get
    End Property

    'property für Sprache
    Public Property deutsch() As Boolean
        Set(ByVal value As Boolean)
            deu = value
        End Set
        Get
            Return deu
        End Get
    End Property

    'property für "gefunden"
    Public Property gefunden() As Boolean
        Set(ByVal value As Boolean)
            found = value
        End Set
        Get
            Return found
        End Get
    End Property

    'property für Positionierung des Verzeichnisbaums
    Public Property pathOk() As Boolean
        Set(ByVal value As Boolean)
            ok = value
        End Set
        Get
            Return ok
        End Get
    End Property
    Dim deu As Boolean = True
    Dim found As Boolean = True
    Dim ok As Boolean = True
    Dim kom As String = ""

    'property für Kommentar
    Public Property treefehler() As String
        Set(ByVal value As String)
            kom = value
        End Set
        Get
            Return kom
        End Get
    End Property

    Private Sub VerzBaumExp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BackColor = Color.FromArgb(0, 224, 224, 224)
    End Sub

    ''' <summary>
    ''' Rebuilds the tree and tries to reopen the folder in treepath. The profile node must be added
    ''' before the drives, because the fallback below takes Nodes(0).
    ''' </summary>
    Public Sub Splitten()
        Try
            Dim cnt As Integer = 0
            ok = True
            TV.ImageList = Me.ImageList1
            TV.Nodes.Clear()
            MyPath = MyUserPath()                           'Ermitteln Userpath und eintragen in Datei
            LoadUserPathInTreeView()
            LoadDrivesInTreeView()

            Dim NewNode As TreeNode
            If truser Then
                ' The cut starts at the last backslash of the profile path. For "C:\Users\A\" and
                ' "C:\Users\A\Bilder\" the rest is "\Bilder\", which splits to "", "Bilder", "",
                ' and the empty first element is replaced by the profile path.
                Dim rest As String = trpath.Substring(MyPath.Length - 1)
                parray = rest.Split("\"c)
                parray(0) = MyPath
                ' Nodes(key) looks a node up by its Name, which holds the full profile path or the
                ' drive name.
                NewNode = TV.Nodes(parray(0))               'erster Ordner auf User-Ebene
            Else
                'mit der Start-C:\ starten
                parray = trpath.Split("\"c)                 'aktueller Ordner in Panel
                ' "C:\Bilder\" splits to "C:", "Bilder", "". The first part becomes "C:\" to match
                ' the drive key, and the trailing empty element ends the search in FindPos.
                parray(0) = BSlash(parray(0))               'backslash links entfernen
                NewNode = TV.Nodes(parray(0))               'erster Ordner auf C-Ebene
            End If


            'Positionieren
            found = True
            ' NewNode and cnt are passed ByRef, so afterwards NewNode is the deepest matched node
            ' and cnt is the level reached.
            FindPos(TV, NewNode, parray, cnt, found)        'mit parray(1) beginnen

            If found Then
                'gefunden, selektieren aktuellen Knoten
                TV.SelectedNode = NewNode
            Else
                'entspricht nicht eingetragenem Pfad -> Startposition (erster Node, i.d.R. C:\)
                NewNode = TV.Nodes(0)                       'Knoten C:\
                ' Nodes(0) is the profile node, because it is added before the drives.
                NewNode.Expand()                            'ausklappen, Sub zur Ermittlung der Ordner aufrufen
                TV.SelectedNode = NewNode                   'selektieren
                trpath = NewNode.FullPath                   'merken als trpath
            End If

            If trpath = "C:\" Then
                TV.Nodes(0).EnsureVisible()                 'Sichtbar machen der Kopfzeile
            End If

        Catch
            Pfadfehler()
            If deu Then
                kom = "Fehler beim Aufbau der Verzeichnis-Baumstruktur"
            Else
                kom = "Error by construction of the directory treeviw"
            End If
            WriteProt(kom, 0, "R")
            ' 1000 Hz for 100 ms as an audible error cue.
            Console.Beep(1000, 100)
        End Try
    End Sub

    ''' <summary>
    ''' Clears pathOk. The callers then replace the message in treefehler with their own text.
    ''' </summary>
    Private Sub Pfadfehler()
        ok = False
        If deutsch Then
            kom = "Unzulässiger Pfad"
        Else
            kom = "Forbidden path"
        End If
    End Sub

    Private Function MyUserPath() As String
        Dim mpfad As String = System.Environment.GetEnvironmentVariable("USERPROFILE").ToString
        ' A trailing backslash is required, because the path serves as node key, as the prefix cut
        ' in Splitten and as the comparison value in TV_AfterSelect.
        If mpfad.EndsWith("\") = False Then mpfad = BSlash(mpfad)
        Return mpfad
    End Function

    Private Sub LoadUserPathInTreeView()

        'create new node for this drive and add it to the treeview
        Dim newMyUserPath As TreeNode = TV.Nodes.Add(MyPath)
        'first add a place holder dummy node so the user
        'can click the plus sign
        newMyUserPath.Nodes.Add("*")
        'tag the drive so we can test for NeedsExpand on before expand event
        newMyUserPath.Name = MyPath  'tag with drive name
        ' Image index 5 is the profile icon, 4 the drive icon, 0/1 a closed/open folder and 6/7 a
        ' photo block.
        newMyUserPath.ImageIndex = 5
        newMyUserPath.SelectedImageIndex = 5
        newMyUserPath.Tag = "User"
        newMyUserPath = Nothing

    End Sub

    Private Sub LoadDrivesInTreeView()

        Dim MyDrive As String
        For Each drive As DriveInfo In My.Computer.FileSystem.Drives
            ' NoCDRom = "J" hides CD drives. Drives that are not ready are always skipped.
            If NoCDRom = "J" AndAlso drive.DriveType = DriveType.CDRom Then
                'do not load CDRom
            Else
                'avoid "not ready" drives
                If drive.IsReady Then
                    'this drive seems valid
                    'MyDrive contains the qualified path, eg "c:\" or "\\rdr\myshare\"
                    MyDrive = drive.Name
                    'create new node for this drive and add it to the treeview
                    Dim newNode As TreeNode = TV.Nodes.Add(MyDrive)
                    'first add a place holder dummy node so the user
                    'can click the plus sign
                    newNode.Nodes.Add("*")
                    'tag the drive so we can test for NeedsExpand on before expand event
                    newNode.Name = MyDrive  'tag with drive name
                    newNode.Tag = "N"
                    newNode.ImageIndex = 4
                    newNode.SelectedImageIndex = 4
                    newNode = Nothing
                End If
            End If

        Next drive
    End Sub


    ''' <summary>
    ''' Adds one node per readable subfolder, each with a "*" placeholder so it shows an expand sign
    ''' before it is filled.
    ''' </summary>
    Private Sub AddChildNodes(ByVal dirNode As TreeNode)
        'get then directory info object
        Dim dirInfo As New DirectoryInfo(dirNode.FullPath)
        Dim SubDirs() As DirectoryInfo
        Dim SubDir As DirectoryInfo
        Dim tstBool As Boolean
        Dim tstNode As TreeNode
        'next get any subdirectories and create new treenode
        'objects for any that we find
        Try
            'get all subdirectories in the current node's directory
            SubDirs = dirInfo.GetDirectories
            'look for any folders in the current directory
            For Each SubDir In SubDirs
                'through error detection
                'will see which directories the user has no
                'rights to and will skip them
                Try
                    tstBool = False
                    ' The file list only serves as a read test: a folder whose files cannot be
                    ' listed is left out of the tree.
                    SubDir.GetFiles("*.*")
                Catch
                    'user has no rights so skip this one
                    tstBool = True
                End Try   'try for rights
                If Not tstBool Then
                    'ok so create a node such that it does not have
                    'the plus sign drawn by the placeholder method
                    tstNode = New TreeNode(SubDir.Name)
                    tstNode.Tag = "N"
                    tstNode.ImageIndex = 0
                    tstNode.SelectedImageIndex = 1
                    'add it to the node we are currently processing
                    dirNode.Nodes.Add(tstNode)
                    'Add Nodes as PlaceHolder in order to show the ExpandIcon
                    tstNode.Nodes.Add("*")
                End If
            Next     'look for any folders in the current directory
        Catch Ex As Exception
        End Try    'try for child nodes
    End Sub

    ''' <summary>
    ''' Splits the JPEG files into blocks of SubNodeSize. SubNodeSize must be greater than zero,
    ''' otherwise the division throws and the empty Catch leaves the folder without block nodes.
    ''' </summary>
    Private Sub AddBlockNodes(ByVal dirNode As TreeNode)
        'get then directory info object
        Dim dirInfo As New DirectoryInfo(dirNode.FullPath)
        Dim jpgFiles As System.IO.FileInfo()
        Dim actAnz, InS, InB, InBlock As Integer
        Dim tstNode As TreeNode

        Try
            jpgFiles = dirInfo.GetFiles("*.jpg")            'alle jpg-Dateien
            actAnz = jpgFiles.Length                        'gesamte Anzahl

            If actAnz > snsize Then                         'Anzahl grösser blocksize

                dirNode.Tag = "U"                           'setzen Tag
                ' With 250 files and a block size of 100: 250 \ 100 = 2, and the rest of 50 adds a
                ' third block.
                InBlock = actAnz \ snsize                   'Integer-Division
                If actAnz Mod snsize > 0 Then InBlock = InBlock + 1     'Rest für kleinen letzen Block

                ' The loop bound is evaluated once, so reusing InBlock as the end number below
                ' does not change the block count. The example gives 0001-0100, 0101-0200 and
                ' 0201-0250.
                For InS = 0 To (InBlock - 1)                'über alle Blöcke
                    InB = snsize * InS + 1                  'Startzahl
                    InBlock = snsize * (InS + 1)            'Endzahl
                    If InBlock > actAnz Then InBlock = actAnz   'letzter Block < snsize
                    ' TV_AfterSelect reads characters 5 to 8 of this text as the start number, so
                    ' the "Foto " prefix and the four-digit format must stay.
                    tstNode = New TreeNode("Foto " & Format(InB, "0000") & "-" & Format(InBlock, "0000"))
                    tstNode.ImageIndex = 6
                    tstNode.SelectedImageIndex = 7
                    tstNode.Tag = "F"
                    'add it to the node we are currently processing
                    dirNode.Nodes.Add(tstNode)
                    'Add Nodes as PlaceHolder in order to show the ExpandIcon
                    tstNode.Nodes.Add("*")
                Next

            Else
                ' A folder with no more files than one block gets no block nodes.
                dirNode.Tag = "N"
            End If

        Catch Ex As Exception
        End Try    'try for child nodes
    End Sub

    'before a treenode expands, load the nodes of that node
    Private Sub TV_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TV.BeforeExpand
        Try
            ok = True
            ' A single "*" child marks a node that is not filled yet. After filling the check
            ' fails, so each node is read from disk only once.
            If e.Node.Nodes(0).Text = "*" Then
                'this node requires populating
                TV.BeginUpdate()
                ' The placeholder is removed first. Subfolders are added before blocks, so the
                ' blocks list below the folders.
                e.Node.Nodes.Clear()
                'first get all subdirectories and add them to the node
                AddChildNodes(e.Node)
                'next get the blocks in the directory
                AddBlockNodes(e.Node)
                TV.EndUpdate()
            End If
        Catch
            Pfadfehler()
            If deu Then
                kom = "Fehler beim Aufbau der Verzeichnis-Baumstruktur"
            Else
                kom = "Error by construction of the directory treeview"
            End If
            WriteProt(kom, 0, "R")
            Console.Beep(1000, 100)
        End Try
    End Sub

    'Handle the TreeViews AfterSelect event
    Private Sub TV_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV.AfterSelect
        Dim vglpath As String
        Dim zpath As String = BSlash(e.Node.FullPath)   'Ermittlung Ordner
        ' Root texts end in "\" and the separator adds another, so "C:\" with child "Bilder" gives
        ' "C:\\Bilder\". InStr returns 3, and the cut yields the root "C:\". A root node itself
        ' has no "\\", so the cut is empty, and the second comparison catches the profile node.
        Dim zw1 As Integer = InStr(zpath, "\\")         'Backslash Ende des zweiten C:\
        vglpath = zpath.Substring(0, zw1)               'rechts abschneiden
        'unterscheiden C:\ im User-Verzeichnisbaum und User-Directory
        truser = IIf(vglpath = MyPath Or zpath = MyPath, True, False)

        Try
            ntag = e.Node.Tag.ToString
            ' Collapsing the doubled separator turns "C:\\Bilder\" into "C:\Bilder\".
            Dim restpath As String = zpath.Replace("\\", "\")
            If ntag = "N" Then                          'normaler Ordner
                trpath = restpath                       'Pfad als Ordner
                sntext = ""                             'kein Untertext
            End If

            If ntag = "U" Then
                trpath = restpath                       'Pfad als Ordner
                sntext = ""                             'kein Untertext
            End If

            If ntag = "F" Then                          'Unterverzeichnis Grp-xxxx-yyyy
                Dim f As New DirectoryInfo(restpath)
                ' For a block node the folder is its parent: treepath gets the folder and
                ' SubNodeText gets the block.
                trpath = BSlash(f.Parent.FullName)      'Pfad als Ordner
                Dim pfadarray() As String = restpath.Split("\"c)   'aktueller Ordner in Panel
                ' restpath ends with "\", so the last split element is empty and Length - 2 is the
                ' block text.
                Dim rechts As String = pfadarray(pfadarray.Length - 2)      'Array
                sntext = rechts                         'Untertext z.B. Picture-0101
                ' "Foto 0101-0200" gives 101.
                snstart = CInt(rechts.Substring(5, 4))  'unmittelbarer Zugriff Startwert
            End If

            ' Raised after treepath, NodeTag and SubNodeStart are set, so handlers read the new
            ' values.
            RaiseEvent AfterSelect()

        Catch
            Pfadfehler()
            If deutsch Then
                kom = "Sie haben keine Zugriffsberechtigung auf den Ordner '" & trpath & "'"
            Else
                kom = "You don't have access rights to the folder '" & trpath & "'"
            End If
            WriteProt(kom, 0, "R")
            Console.Beep(1000, 100)
        End Try

    End Sub

    ''' <summary>
    ''' Appends a backslash only when it is missing, so a second call changes nothing.
    ''' </summary>
    Private Function BSlash(ByVal name As String) As String
        If name.EndsWith("\") = False Then name = name & "\"
        BSlash = name
    End Function

    Private parray() As String
    Private MyPath As String


    ''' <summary>
    ''' Matches one path element per level, ignoring case, and recurses with the next level. It
    ''' stops at the first unmatched level or at an empty element. It reads and writes the field
    ''' found, not the gefunden parameter.
    ''' </summary>
    Private Sub FindPos(ByRef TV As TreeView, ByRef tvnode As TreeNode, ByVal parray As String(), ByRef ebene As Integer, ByRef gefunden As Boolean)
        'rekursiv Prüfroutine VerzBaum.xxx.Text
        If found = False Or parray(ebene) = "" Then Exit Sub
        Try
            found = False
            Dim Node As TreeNode
            If ebene = 0 Then
                For Each Node In TV.Nodes
                    If Node.Text.ToLower = parray(ebene).ToLower Then
                        ' Expand fills the children through BeforeExpand, so the next level has
                        ' nodes to search.
                        Node.Expand()
                        tvnode = Node
                        found = True
                        Exit For
                    End If
                Next Node
            Else
                'parray(1)
                For Each Node In tvnode.Nodes
                    If Node.Text.ToLower = parray(ebene).ToLower Then
                        Node.Expand()
                        tvnode = Node
                        found = True
                        Exit For
                    End If
                Next Node
            End If
            'recursiver Aufruf für nächste Ebene, z.B. Nodes.Item("driv-1").nodes.item("dir-1").nodes.Item("dir-2")
            If ebene < parray.Length - 1 Then
                ebene = ebene + 1
                FindPos(TV, tvnode, parray, ebene, found)
            End If
        Catch
            Pfadfehler()
            If deutsch Then
                kom = "Fehler beim Positionieren: Zugriffsrechte fehlen im Ordner '" & tvnode.Text & "'"
            Else
                kom = "Error by positioning: Access rights are missing in the folder '" & tvnode.Text & "'"
            End If
            WriteProt(kom, 0, "R")
            Console.Beep(1000, 100)
        End Try
    End Sub

    Private Sub TV_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TV.MouseEnter
        RaiseEvent TVMouseEnter()
    End Sub

End Class
