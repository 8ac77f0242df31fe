Imports System.IO

Public Class Verzeichnisbaum

    Private trpath As String = "C:\"        'Pfad Verzeichnisbaum
    Private truser As Boolean = False       'Wahr wenn Ausgangspfad Eigene Dateien
    Private deu As Boolean = True           'Wahr wenn deutsch
    Private found As Boolean = True         'Wahr wenn im Treeview Startdir. aufgefunden 
    Private ok As Boolean = True            'Wahr wenn Splitten ohne Fehler
    Private kom As String = ""
    Private parray() As String              'Array der Pfad-Parameter wird in sub FindPos gesetzt
    Private MyPath As String                'Pfad = EigeneDateien

    Private Sub Verzeichnisbaum_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If deu Then
            Label1.Text = "Pfad"
        Else
            Label1.Text = "Path"
        End If
        Me.BackColor = Color.FromArgb(0, 224, 224, 224)
    End Sub

    Public Property treepath() As String
        Get
            Return trpath
        End Get
        Set(ByVal pf As String)
            trpath = pf
        End Set
    End Property

    Public Property treeuser() As Boolean
        Get
            Return truser
        End Get
        Set(ByVal pf As Boolean)
            truser = pf
        End Set
    End Property

    Public Property deutsch() As Boolean
        Get
            Return deu
        End Get
        Set(ByVal sp As Boolean)       'Sprache Deutsch/Englisch
            deu = sp
            If deu Then
                Label1.Text = "Pfad"
            Else
                Label1.Text = "Path"
            End If
        End Set
    End Property

    Public Property gefunden() As Boolean      'Return/Set gefunden
        Get
            Return found
        End Get
        Set(ByVal tf As Boolean)
            found = tf
        End Set
    End Property

    Public Property pathOk() As Boolean        'Return/Set TreeSplit ohne Fehler
        Get
            Return ok
        End Get
        Set(ByVal tf As Boolean)
            ok = tf
        End Set
    End Property

    Public Property treefehler() As String   'Return/Set Kommentar
        Get
            Return kom
        End Get
        Set(ByVal tf As String)
            kom = tf
        End Set
    End Property

    ''' <summary>
    ''' Rebuilds the whole tree from treepath, treeuser and deutsch, which must be set first;
    ''' results come back in pathOk, gefunden, treefehler and treepath.
    ''' </summary>
    Public Sub Splitten()                      'Aufruf von Aussen, Aufbau Treeview
        Dim Node1 As TreeNode
        Dim ebene As Integer = 0

        Try
            ok = True
            TV.ImageList = ImageList1          'Zuweisung Imagelist
            ' Mono selects each following node while it clears a selected tree, and AfterSelect
            ' would overwrite treepath and treeuser before they are read below.
            TV.SelectedNode = Nothing
            TV.Nodes.Clear()                   'Löschen Treeview 
            MyPath = MyUserPath()              'Pfad zu dem Verzeichnis EigeneDateien
            LoadUserPathInTreeView()           'Eigene Dateien in Treeview laden
            LoadDrivesInTreeView()             'Laufwerke in Treeview laden

            If truser Then
                'Der Startordner kann kein Unterordner von "eigene Dateien" sein,
                'denn als Start wird immer die Wurzel von "Eigene Dateien" gewählt
                parray = trpath.Substring(MyPath.Length - 1).Split(New Char() {"\"c})     'Array Startpfad nach "Eigene Dateien"
                parray(0) = MyPath
                Node1 = TV.Nodes(parray(0))    'Start = Wurzel "Eigene Dateien"
            Else
                ' "C:\Temp\" splits into "C:", "Temp" and a trailing empty element that ends
                ' FindPos; "C:" gets its backslash back to match the drive node's Name.
                parray = trpath.Split(New Char() {"\"c})    'Array Startpfad
                parray(0) = BSlash(parray(0))
                Node1 = TV.Nodes(parray(0))                 'Startordner Laufwerke
            End If

            found = True       'Initialwert für rekursive Suche nach Startordner (Node1)
            FindPos(TV, Node1, parray, ebene, found)       'Start Suchfunktion nach Startordner (Node1)

            If found Then
                ' Setting SelectedNode raises AfterSelect when the selection changes, which
                ' rewrites trpath and truser from the node and probes access.
                TV.SelectedNode = Node1              'Pfad gefunden, setzen
            Else
                ' Nodes(0) is the profile root, because it is added before the drives.
                Node1 = TV.Nodes(0)                  'Wurzel der Laufwerke
                Node1.Expand()                       'Wurzel expandieren
                TV.SelectedNode = Node1              'Wurzel (erstes Laufwerk) selektieren
                trpath = Node1.FullPath              'Startpfad ist Wurzel
            End If

            ' trpath is normally the value AfterSelect built from the node text, so the drive
            ' letter's case comes from the drive node.
            If trpath = "C:\" Then                   'wenn C-Laufwerk,
                TV.Nodes(0).EnsureVisible()          'Sichtbar setzen
            End If

        Catch
            PfadFehler()
            If deu Then
                kom = "Fehler beim Aufbau der Verzeichnis-Baumstruktur"
            Else
                kom = "Error by construction of the directory treeviw"
            End If
            WriteProt(kom, 0, "R")
            Console.Beep(1000, 200)
        End Try

    End Sub

    'Fehlermeldung setzen, wenn Verzeichnispfad nicht gefunden
    Private Sub PfadFehler()
        ' Pfad shows this short text; callers then overwrite kom with a more detailed message for
        ' the log.
        ok = False
        If deutsch Then
            kom = "Unzulässiger Pfad"
        Else
            kom = "Forbidden path"
        End If
        Pfad.Text = kom
    End Sub

    'Der Ordner-Pfad zum Eigenen Dateien
    Private Function MyUserPath() As String
        ' A missing USERPROFILE variable gives Nothing and ToString throws; Splitten's Catch turns
        ' that into the path error.
        Dim pfad As String = Environment.GetEnvironmentVariable("USERPROFILE").ToString()
        ' The trailing backslash is required: Splitten cuts trpath at MyPath.Length - 1 and
        ' AfterSelect compares prefixes ending in a backslash with MyPath.
        If Not pfad.EndsWith("\") Then        'Backslash anfügen
            pfad = BSlash(pfad)
        End If
        Return pfad
    End Function

    'Die Wurzel "Eigene Dateien" in Treeview anzeigen
    Private Sub LoadUserPathInTreeView()
        Dim UserRootpath As String = MyPath
        Dim Node1 As TreeNode = TV.Nodes.Add(UserRootpath)         'Hinzufügen der Wurzel zur Treeview
        ' The "*" child gives the node an expand button; TV_BeforeExpand replaces it on first
        ' expansion.
        Node1.Nodes.Add("*")                 'Untergeordnete Knoten hinzufügen: Ersten Unter-Knoten
        ' Name is the key Splitten looks up with TV.Nodes(parray(0)).
        Node1.Name = UserRootpath            'Wurzelordner 
        Node1.ImageIndex = 5
        Node1.SelectedImageIndex = 5
        Node1.Tag = "User"
        Node1 = Nothing
    End Sub

    'Alle Laufwerke in Treeview 
    Private Sub LoadDrivesInTreeView()

        For Each cDriveInfo As DriveInfo In My.Computer.FileSystem.Drives       'für jedes Laufwerk auf dem Computer 
            ' Drives that are not ready, such as an empty optical drive, are left out.
            If cDriveInfo.IsReady Then                     'Determine whether drive is ready.
                Dim root As String = cDriveInfo.Name
                Dim Node1 As TreeNode = TV.Nodes.Add(root) 'Neue Wurzel
                Node1.Nodes.Add("*")                       'Untergeordnete Knoten hinzufügen: Ersten Unter-Knoten
                Node1.Name = root                          'Name der Wurzel 
                Node1.ImageIndex = 4
                Node1.SelectedImageIndex = 4
                Node1 = Nothing
            End If
        Next cDriveInfo
    End Sub

    'Aufbau Treeview aus Ordner-Unterstruktur
    Private Sub AddChildNodes(ByVal dirNode As TreeNode)
        Dim dirInfo As DirectoryInfo = New DirectoryInfo(dirNode.FullPath)
        Dim error0 As Boolean
        Try
            Dim subDirInfo As DirectoryInfo
            For Each subDirInfo In dirInfo.GetDirectories()      'Für jedes Unter-Directory

                Try
                    error0 = False
                    ' GetFiles only probes access; a folder whose files cannot be listed is left
                    ' out of the tree.
                    subDirInfo.GetFiles("*.*")                  'bei Laufwerk sind keine Sicherheitsprobleme durch SystemDir möglich
                Catch
                    error0 = True
                End Try
                If Not error0 Then
                    ' These nodes get Text but no Name; FindPos matches on Text.
                    Dim node1 As TreeNode = New TreeNode(subDirInfo.Name)       'Unter-Knoten 1 
                    node1.ImageIndex = 0
                    node1.SelectedImageIndex = 1
                    dirNode.Nodes.Add(node1)                    'Untergeordneten Knoten hinzufügen
                    node1.Nodes.Add("*")                        'und Ersten Unter-Knoten
                End If
            Next subDirInfo
        Catch ex As Exception
            ' do nothing
        End Try
    End Sub

    'Expandieren des Verzeichnisbaumes
    Private Sub TV_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TV.BeforeExpand
        Try
            ok = True      'Initialwert 
            ' "*" cannot be a folder name on Windows, so it marks only unloaded nodes; a loaded
            ' node is not reread until Splitten rebuilds the tree.
            If e.Node.Nodes(0).Text = "*" Then        'Falls erster Unterordner = "*", 
                TV.BeginUpdate()                      'Aufbauen der Ordner-Unterstruktur
                e.Node.Nodes.Clear()
                AddChildNodes(e.Node)                 'Aufbau der Unter-Ordner
                TV.EndUpdate()
            End If

        Catch      'z.B. keine Zugriffsrechte
            PfadFehler()
            If deu Then
                kom = "Fehler beim Aufbau der Verzeichnis-Baumstruktur"
            Else
                kom = "Error by construction of the directory treeviw"
            End If
            WriteProt(kom, 0, "R")
            Console.Beep(1000, 200)
        End Try
    End Sub

    'Behandlung der Selektion eines Baum-Knotens
    Private Sub TV_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV.AfterSelect

        Dim tmppath As String
        Dim tmpuser As String
        Dim k As Integer
        tmppath = BSlash(e.Node.FullPath)     'Backslash ergänzen
        ' TreeView joins a root text that already ends in a backslash with its own separator,
        ' giving a doubled backslash. Example: "C:\Users\x\\Bilder\" has the pair at position 11,
        ' so the prefix is "C:\Users\x\", equal to MyPath; "C:\\Temp\" gives "C:\".
        k = InStr(tmppath, "\\")
        tmpuser = tmppath.Substring(0, k)     'Pfad bis zu '\\' <==> Benutzer

        ' The first test covers folders below the profile root, the second the profile root
        ' itself, whose prefix is empty.
        truser = IIf(tmpuser = MyPath Or tmppath = MyPath, True, False)      'Ursprungs-Pfad = Eigene Dateien?

        Try
            ok = True
            ' trpath is set before the probe, so after a failure it still holds the unreachable
            ' folder.
            trpath = tmppath.Replace("\\", "\")   'Doppelten Backslash ersetzen
            Dim dirInfo As DirectoryInfo = New DirectoryInfo(trpath)
            dirInfo.GetFiles("*.*")            '(bei Laufwerk sind keine Sicherheitsprobleme durch SystemDir möglich)
            Pfad.Text = trpath

        Catch                                  'Exception bei Verwendung von GetFiles im Fehlerfall
            PfadFehler()
            If deutsch Then
                kom = "Sie haben keine Zugriffsberechtigung auf den Ordner '" & trpath & "'"
            Else
                kom = "You don't have access rights to the folder '" & trpath & "'"
            End If
            WriteProt(kom, 0, "R")
            Console.Beep(1000, 200)
        End Try

    End Sub

    'Backslash ergänzen, falls nicht vorhanden (aus: FileTransfer)
    Private Function BSlash(ByVal name As String) As String
        If Not name.EndsWith("\") Then
            name += "\"
        End If
        Return name
    End Function

    'Suche den Pfad in der Pfadstruktur durch rekursives Aufrufen der Funktion
    Private Sub FindPos(ByRef TV As TreeView, ByRef tvnode As TreeNode, ByVal parray() As String, ByRef ebene As Integer, ByRef gefunden As Boolean)
        ' A miss at a previous level or an empty element from a trailing or doubled backslash ends
        ' the descent.
        If Not found Or parray(ebene) = "" Then Exit Sub
        Try
            found = False

            If ebene = 0 Then                  'Bei der ersten Iteration die treeview-Nodes durchsuchen
                For Each Node1 As TreeNode In TV.Nodes        'In den Knoten der Treeview suchen
                    ' Case-insensitive, so "c:\" matches the node "C:\".
                    If Node1.Text.ToLower = parray(ebene).ToLower Then   'Getestetes ohne ToLower
                        ' Expanding raises BeforeExpand, which replaces the "*" placeholder with
                        ' the real subfolders; without it the next level would only find "*".
                        Node1.Expand()
                        tvnode = Node1
                        found = True
                        Exit For
                    End If
                Next
            Else
                For Each Node2 As TreeNode In tvnode.Nodes        'In den sub Knoten der Treeview suchen
                    If Node2.Text.ToLower = parray(ebene).ToLower Then
                        Node2.Expand()
                        tvnode = Node2
                        found = True
                        Exit For
                    End If
                Next
            End If

            ' ebene is ByRef, so it keeps counting across the recursion.
            If ebene < parray.Length - 1 Then               'Rekursiv bis alle Pfadelemente abgearbeitet sind
                ebene += 1
                FindPos(TV, tvnode, parray, ebene, found)
            End If
        Catch
            PfadFehler()
            If deutsch Then
                kom = "Fehler beim Positionieren: Zugriffsrechte fehlen im Ordner '" & tvnode.Text & "'"
            Else
                kom = "Error by positioning: Access rights are missing in the folder '" & tvnode.Text & "'"
            End If
            WriteProt(kom, 0, "R")
            Console.Beep(1000, 200)
        End Try
    End Sub


End Class
