Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's main window once, as My.Application does, on an empty registry key (the
''' test command points MONO_REGISTRY_PATH and the user folders at a fresh temporary folder).
''' </summary>
Public Module TestUmgebung

    Private gestartet As Boolean

    Public ReadOnly Property Hauptfenster As Rahmen
        Get
            If Not gestartet Then
                gestartet = True
                Global.FotoBeschriften.My.MyProject.Forms.Rahmen.Show()
                Application.DoEvents()
            End If
            Return Global.FotoBeschriften.My.MyProject.Forms.Rahmen
        End Get
    End Property

    ''' <summary>The program's own registry key.</summary>
    Public Function Schlüssel() As RegistryKey
        Return Registry.CurrentUser.CreateSubKey("Software\FotoBeschriften")
    End Function

End Module
