Imports System.Reflection
Imports System.Runtime.InteropServices
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's main window once, as My.Application does, on an empty registry key (the
''' test command points HOME, where Mono keeps the registry, and the user folders at a fresh
''' temporary folder).
''' </summary>
Public Module TestUmgebung

    Private gestartet As Boolean
    Private WithEvents Wächter As Timer
    Private ReadOnly texte As New List(Of String), gesehen As New List(Of Form)
    Private dialogAktion As Action(Of Form)
    Private antwortMB As DialogResult = DialogResult.OK

    Public ReadOnly Property Hauptfenster As Rahmen
        Get
            If Not gestartet Then
                gestartet = True
                Wächter = New Timer() With {.Interval = 50}
                Wächter.Start()
                Global.FotoBeschriften.My.MyProject.Forms.Rahmen.Show()
                Application.DoEvents()
            End If
            Return Global.FotoBeschriften.My.MyProject.Forms.Rahmen
        End Get
    End Property

    ''' <summary>The user folder (USERPROFILE) the test command sets.</summary>
    Public ReadOnly Property Heim As String = Environment.GetEnvironmentVariable("USERPROFILE")

    ''' <summary>The program's own registry key.</summary>
    Public Function Schlüssel() As RegistryKey
        Return Registry.CurrentUser.CreateSubKey("Software\FotoBeschriften")
    End Function

    ''' <summary>Runs a private member of the main window (only where the program has no public route).</summary>
    Public Function Privat(ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return GetType(Rahmen).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Hauptfenster, args)
    End Function

    ''' <summary>Raises an event of a control as the user's click, mouse button or key does (its On... method).</summary>
    Public Sub Auslösen(ByVal ctrl As Control, ByVal methode As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(methode, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctrl, {e})
    End Sub

    ''' <summary>
    ''' Runs all the time, so that no message box can block the run: it answers every message box
    ''' (recording its text) and hands a modal window that opens to the current dialog action, run
    ''' from the window's message queue (message boxes raised there are answered as well).
    ''' </summary>
    Private Sub Wächter_Tick() Handles Wächter.Tick
        gesehen.RemoveAll(Function(g) Not g.Visible)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If Not f.Visible OrElse gesehen.Contains(f) Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                gesehen.Add(f)
                texte.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.DialogResult = antwortMB
            ElseIf dialogAktion IsNot Nothing AndAlso f.Modal Then
                gesehen.Add(f)
                Dim aktion As Action(Of Form) = dialogAktion
                f.BeginInvoke(Sub()
                                  Try
                                      aktion(f)
                                  Catch ex As Exception
                                      texte.Add("Ausnahme im Dialog: " & ex.Message)
                                      f.Close()
                                  End Try
                              End Sub)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs aktion and returns the texts of the message boxes it raised (answered with antwort);
    ''' a modal window it opens is handed to dialog.
    ''' </summary>
    Public Function Meldungen(ByVal aktion As Action, Optional ByVal dialog As Action(Of Form) = Nothing, Optional ByVal antwort As DialogResult = DialogResult.OK) As List(Of String)
        Hauptfenster.ToString()
        texte.Clear()
        gesehen.Clear()
        dialogAktion = dialog
        antwortMB = antwort
        Try
            aktion()
        Finally
            dialogAktion = Nothing
            antwortMB = DialogResult.OK
        End Try
        Return New List(Of String)(texte)
    End Function

    ''' <summary>
    ''' A JPEG of w x h pixels in the folder ordner below USERPROFILE: a colour ramp (red grows to
    ''' the right, blue downwards, green 128 everywhere).
    ''' </summary>
    Public Sub Foto(ByVal ordner As String, ByVal name As String, ByVal w As Integer, ByVal h As Integer)
        Dim pfad As String = Path.Combine(Heim, ordner)
        Directory.CreateDirectory(pfad)
        Dim px(w * h - 1) As Integer
        For y As Integer = 0 To h - 1
            For x As Integer = 0 To w - 1
                px(y * w + x) = Color.FromArgb(255 * x \ w, 128, 255 * y \ h).ToArgb()
            Next
        Next
        Using bmp As New Bitmap(w, h, Imaging.PixelFormat.Format32bppArgb)
            Dim bd = bmp.LockBits(New Rectangle(0, 0, w, h), Imaging.ImageLockMode.WriteOnly, bmp.PixelFormat)
            Marshal.Copy(px, 0, bd.Scan0, px.Length)
            bmp.UnlockBits(bd)
            bmp.Save(Path.Combine(pfad, name), Imaging.ImageFormat.Jpeg)
        End Using
    End Sub

    ''' <summary>
    ''' Chooses the photo through the list window (menu, folder tree, file list, Ok); returns the
    ''' texts of the message boxes, answered with antwort.
    ''' </summary>
    Public Function FotoWählen(ByVal ordner As String, ByVal name As String, Optional ByVal antwort As DialogResult = DialogResult.OK) As List(Of String)
        Hauptfenster.m_BildWählenLst.PerformClick()
        Dim f = Global.FotoBeschriften.My.MyProject.Forms.ImportBildLst
        f.DL.treepath = Heim & "\" & ordner & "\"
        f.DL.treeuser = True
        f.DL.Splitten()
        f.DL.Dateien.SelectedItem = name
        Return Meldungen(Sub() CType(f.AcceptButton, Button).PerformClick(), antwort:=antwort)
    End Function

    ''' <summary>The pixels of an image as 32-bit ARGB values.</summary>
    Public Function Punkte(ByVal img As Image) As Integer()
        Using b As New Bitmap(img)
            Dim bd = b.LockBits(New Rectangle(0, 0, b.Width, b.Height), Imaging.ImageLockMode.ReadOnly, Imaging.PixelFormat.Format32bppArgb)
            Dim px(b.Width * b.Height - 1) As Integer
            Marshal.Copy(bd.Scan0, px, 0, px.Length)
            b.UnlockBits(bd)
            Return px
        End Using
    End Function

End Module

''' <summary>
''' All tests share the program's windows; after the last one they are disposed, so that no window
''' is left for Mono's finalizer, which would lay out its owner after the owner's fonts are gone.
''' </summary>
<CollectionDefinition("Programm")>
Public Class Programm
    Implements ICollectionFixture(Of ProgrammEnde)
End Class

Public Class ProgrammEnde
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Dim formen As Object = Global.FotoBeschriften.My.MyProject.Forms
        For Each feld In formen.GetType().GetFields().Where(Function(f) GetType(Form).IsAssignableFrom(f.FieldType)).OrderBy(Function(f) f.FieldType Is GetType(Rahmen))
            Dim f As Form = CType(feld.GetValue(formen), Form)
            If f IsNot Nothing Then f.Dispose()
        Next
    End Sub

End Class
