' Declares the state and the designer-created controls of a Windows Forms window. Its fields
' include flags, drawing objects, paired German and English texts, a text font and item, and
' WithEvents fields for each control built in InitializeComponent. The constructor calls only
' InitializeComponent, so every control field is set once New returns. Dispose releases the
' designer's component container before the base form disposes the window itself.
#Region "Imports"
Imports System.Management
Imports System.ComponentModel
Imports System.Runtime.InteropServices
#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Rahmen
    Inherits System.Windows.Forms.Form

#Region "Deklarationen"
    ''' <summary>
    ''' formload starts True and aktiviert starts False, so every new instance begins with these two
    ''' flags in opposite states.
    ''' </summary>
    Private formload As Boolean = True
    Private treepfad As String
    Private aktiviert As Boolean = False
    Private BorderD As String
    Private BM0 As Bitmap
    Private GR0 As Graphics
    Private sFont As Font
    Private sItem As String
    ''' <summary>
    ''' These seven German strings and the seven English ones below share the numbering 1 to 7 in
    ''' their names. Having no initializer, each stays Nothing until code assigns it.
    ''' </summary>
    Private TB1TextDE As String
    Private TB2textDE As String
    Private TB3textDE As String
    Private TB4textDE As String
    Private TB5textDE As String
    Private TB6textDE As String
    Private TB7textDE As String

    Private TB1TextEN As String
    Private TB2TextEN As String
    Private TB3TextEN As String
    Private TB4TextEN As String
    Private TB5textEN As String
    Private TB6textEN As String
    Private TB7textEN As String
    ''' <summary>
    ''' Field initializers like this one run before the body of New. So SysDir already holds the
    ''' system directory when InitializeComponent executes.
    ''' </summary>
    Private SysDir As String = Environment.SystemDirectory

    Private MeText As String
    Private Maustaste As Integer
    ''' <summary>
    ''' ladenok is one of two Public fields (the other is the Number constant below), so code
    ''' outside the assembly can read and set it. It starts False for each instance.
    ''' </summary>
    Public ladenok As Boolean = False
    ''' <summary>
    ''' As a Const, the value 48 is copied into each use at compile time, so changing it takes
    ''' effect only after recompiling the code that uses it.
    ''' </summary>
    Private Const MMAX As Integer = 48
    ''' <summary>
    ''' Friend limits this constant to code in the same assembly.
    ''' </summary>
    Friend Const Number As String = "063660-465632-512712"
#End Region

    ''' <summary>
    ''' InitializeComponent must run here before anything else touches the form. Until it does,
    ''' every WithEvents control field below is Nothing and any access would throw a
    ''' NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally guarantees MyBase.Dispose runs even when disposing the component container
        ' throws, so the window handle is still released.
        Try
            ' When disposing is False the call comes from finalization, where other managed
            ' objects must not be touched. The Nothing check covers a form whose designer never
            ' created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new control to one moves its Handles-clause
    ''' handlers to that control, and assigning Nothing detaches them. Friend lets other code in the
    ''' assembly reach the controls.
    ''' </summary>
    Friend WithEvents HS1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label06 As System.Windows.Forms.Label
    Friend WithEvents Label04 As System.Windows.Forms.Label
    Friend WithEvents Label07 As System.Windows.Forms.Label
    Friend WithEvents Textgröße As System.Windows.Forms.NumericUpDown
    Friend WithEvents Effektbreite As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label08 As System.Windows.Forms.Label
    Friend WithEvents FarbeT As System.Windows.Forms.Label
    Friend WithEvents FarbeE As System.Windows.Forms.Label
    Friend WithEvents Vorschau_B As System.Windows.Forms.Button
    Friend WithEvents TextfarbeTP_B As System.Windows.Forms.Button
    Friend WithEvents Effektfarbe_B As System.Windows.Forms.Button
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Gruppe3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents PxLangAlt As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    ''' <summary>
    ''' Unlike the other controls, Bild uses the MyPictureBoxVb type from the
    ''' FotoBeschriften.PictureBoxPlus namespace rather than a standard Windows Forms control.
    ''' </summary>
    Friend WithEvents Bild As FotoBeschriften.PictureBoxPlus.MyPictureBoxVb
    Friend WithEvents PosY As System.Windows.Forms.NumericUpDown
    Friend WithEvents PosX As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ausgeben_B As System.Windows.Forms.Button
    Friend WithEvents Gruppe1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label01 As System.Windows.Forms.Label
    Friend WithEvents Transparenz As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label09 As System.Windows.Forms.Label
    Friend WithEvents Winkel As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents SchnittPos As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' LANG and KURZ are two NumericUpDown fields; keep their names unchanged, since designer code
    ''' refers to them by name.
    ''' </summary>
    Friend WithEvents LANG As System.Windows.Forms.NumericUpDown
    Friend WithEvents KURZ As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label05 As System.Windows.Forms.Label
    Friend WithEvents Demo_B As System.Windows.Forms.Button
    Friend WithEvents WeitererText_B As System.Windows.Forms.Button
    Friend WithEvents Glühlampe1 As System.Windows.Forms.PictureBox
    Friend WithEvents Tip As System.Windows.Forms.Panel
    Friend WithEvents TB As System.Windows.Forms.TextBox
    Friend WithEvents Label03 As System.Windows.Forms.Label
    Friend WithEvents Hinweis As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents m_Datei As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_Bearbeiten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_Extras As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_Fragen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_BildWählenLst As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_Ausgeben As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_Beenden As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_Sprache_0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents m_Sprache_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Gruppe2 As System.Windows.Forms.GroupBox
    Friend WithEvents Box3D_ As System.Windows.Forms.GroupBox
    Friend WithEvents Transparenz3D As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Füllfarbe3D As System.Windows.Forms.Label
    Friend WithEvents Füllfarbe3D_B As System.Windows.Forms.Button
    Friend WithEvents HFarbe3D As System.Windows.Forms.CheckBox
    Friend WithEvents KFarbe3D As System.Windows.Forms.CheckBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Var3D As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Farbton3D As System.Windows.Forms.NumericUpDown
    Friend WithEvents Muster3D As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' PB and Bildleiste are plain PictureBox fields, set up in InitializeComponent like every
    ''' other control here.
    ''' </summary>
    Friend WithEvents PB As System.Windows.Forms.PictureBox
    Friend WithEvents Bildleiste As System.Windows.Forms.PictureBox
    Friend WithEvents BoxSB_ As System.Windows.Forms.GroupBox
    Friend WithEvents TransparenzSB As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents FüllfarbeSB As System.Windows.Forms.Label
    ''' <summary>
    ''' FüllfarbeSB_B is the last control field; the BoxSB_ group's fields follow the same pattern
    ''' of transparency input, colour label and button as the Box3D_ group above.
    ''' </summary>
    Friend WithEvents FüllfarbeSB_B As System.Windows.Forms.Button

End Class
