Partial Class Rahmen
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Rahmen))
        Me.Gruppe2 = New System.Windows.Forms.GroupBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.SchnittPos = New System.Windows.Forms.NumericUpDown()
        Me.LANG = New System.Windows.Forms.NumericUpDown()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.KURZ = New System.Windows.Forms.NumericUpDown()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.FarbeE = New System.Windows.Forms.Label()
        Me.FarbeT = New System.Windows.Forms.Label()
        Me.Effektbreite = New System.Windows.Forms.NumericUpDown()
        Me.Label08 = New System.Windows.Forms.Label()
        Me.Textgröße = New System.Windows.Forms.NumericUpDown()
        Me.Label07 = New System.Windows.Forms.Label()
        Me.BildText = New System.Windows.Forms.TextBox()
        Me.PosX = New System.Windows.Forms.NumericUpDown()
        Me.Label03 = New System.Windows.Forms.Label()
        Me.Label06 = New System.Windows.Forms.Label()
        Me.Label04 = New System.Windows.Forms.Label()
        Me.PosY = New System.Windows.Forms.NumericUpDown()
        Me.Gruppe3 = New System.Windows.Forms.GroupBox()
        Me.Pfeil = New System.Windows.Forms.PictureBox()
        Me.DPI = New System.Windows.Forms.NumericUpDown()
        Me.PxLangNeu = New System.Windows.Forms.TextBox()
        Me.LgLangNeu = New System.Windows.Forms.TextBox()
        Me.OptionPixelÄndern = New System.Windows.Forms.RadioButton()
        Me.OptionLängeÄndern = New System.Windows.Forms.RadioButton()
        Me.LgKurzNeu = New System.Windows.Forms.TextBox()
        Me.LgKurzAlt = New System.Windows.Forms.TextBox()
        Me.PxKurzNeu = New System.Windows.Forms.TextBox()
        Me.PxKurzAlt = New System.Windows.Forms.TextBox()
        Me.LgLangAlt = New System.Windows.Forms.TextBox()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.PxLangAlt = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Gruppe1 = New System.Windows.Forms.GroupBox()
        Me.LBox = New System.Windows.Forms.ListBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LButton = New System.Windows.Forms.Button()
        Me.Glühlampe4 = New System.Windows.Forms.PictureBox()
        Me.Fontnamen = New System.Windows.Forms.TextBox()
        Me.Glühlampe2 = New System.Windows.Forms.PictureBox()
        Me.Ausrichtung = New System.Windows.Forms.ComboBox()
        Me.VarBesch = New System.Windows.Forms.ComboBox()
        Me.Label05 = New System.Windows.Forms.Label()
        Me.Fontstil = New System.Windows.Forms.CheckBox()
        Me.Winkel = New System.Windows.Forms.NumericUpDown()
        Me.Label09 = New System.Windows.Forms.Label()
        Me.Transparenz = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label01 = New System.Windows.Forms.Label()
        Me.Glühlampe1 = New System.Windows.Forms.PictureBox()
        Me.TextfarbeTP_B = New System.Windows.Forms.Button()
        Me.Effektfarbe_B = New System.Windows.Forms.Button()
        Me.Glühlampe6 = New System.Windows.Forms.PictureBox()
        Me.DeltaY = New System.Windows.Forms.NumericUpDown()
        Me.Demo_B = New System.Windows.Forms.Button()
        Me.Ausgeben_B = New System.Windows.Forms.Button()
        Me.Vorschau_B = New System.Windows.Forms.Button()
        Me.HS1 = New System.Windows.Forms.PictureBox()
        Me.WeitererText_B = New System.Windows.Forms.Button()
        Me.Tip = New System.Windows.Forms.Panel()
        Me.TB = New System.Windows.Forms.TextBox()
        Me.Hinweis = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.m_Datei = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_BildWählenLst = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_BildWählenExp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.m_Demo = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_Fonts = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_Ausgeben = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_Beenden = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_Bearbeiten = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_Vorschau = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_WeitererText = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_Korrigieren = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_Extras = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_SchriftartenVerwalten = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_FüllmusterVerwalten = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_StileVerwalten = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.m_Sprache_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_Sprache_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.m_AnzeigeProtokoll = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_FensterRücksetzen = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_ParameterZurücksetzen = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_StileZurücksetzen = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_Fragen = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_Lizenz = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_Hilfe = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_SystemInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.m_Info = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.Box3D_ = New System.Windows.Forms.GroupBox()
        Me.Transparenz3D = New System.Windows.Forms.NumericUpDown()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Füllfarbe3D = New System.Windows.Forms.Label()
        Me.Füllfarbe3D_B = New System.Windows.Forms.Button()
        Me.HFarbe3D = New System.Windows.Forms.CheckBox()
        Me.KFarbe3D = New System.Windows.Forms.CheckBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Var3D = New System.Windows.Forms.NumericUpDown()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Farbton3D = New System.Windows.Forms.NumericUpDown()
        Me.Muster3D = New System.Windows.Forms.NumericUpDown()
        Me.Bildleiste = New System.Windows.Forms.PictureBox()
        Me.PB = New System.Windows.Forms.PictureBox()
        Me.BoxSB_ = New System.Windows.Forms.GroupBox()
        Me.ArrangeSB = New System.Windows.Forms.NumericUpDown()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.RandfarbeSB = New System.Windows.Forms.Label()
        Me.RandfarbeSB_B = New System.Windows.Forms.Button()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.RandbreiteSB = New System.Windows.Forms.NumericUpDown()
        Me.TransparenzSB = New System.Windows.Forms.NumericUpDown()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.FüllfarbeSB = New System.Windows.Forms.Label()
        Me.FüllfarbeSB_B = New System.Windows.Forms.Button()
        Me.HFarbeSB = New System.Windows.Forms.CheckBox()
        Me.VarSB = New System.Windows.Forms.NumericUpDown()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.MusterSB = New System.Windows.Forms.NumericUpDown()
        Me.Muster2D = New System.Windows.Forms.NumericUpDown()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Var2D = New System.Windows.Forms.NumericUpDown()
        Me.HFarbe2D = New System.Windows.Forms.CheckBox()
        Me.Füllfarbe2D_B = New System.Windows.Forms.Button()
        Me.Füllfarbe2D = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Transparenz2D = New System.Windows.Forms.NumericUpDown()
        Me.Box2D_ = New System.Windows.Forms.GroupBox()
        Me.Randfarbe2D = New System.Windows.Forms.Label()
        Me.Randfarbe2D_B = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Randbreite2D = New System.Windows.Forms.NumericUpDown()
        Me.Anpassung_B = New System.Windows.Forms.Button()
        Me.Korrektur = New System.Windows.Forms.Label()
        Me.Glühlampe3 = New System.Windows.Forms.PictureBox()
        Me.BoxUT_ = New System.Windows.Forms.GroupBox()
        Me.RandfarbeUT = New System.Windows.Forms.Label()
        Me.RandfarbeUT_B = New System.Windows.Forms.Button()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.RandbreiteUT = New System.Windows.Forms.NumericUpDown()
        Me.TransparenzUT = New System.Windows.Forms.NumericUpDown()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.FüllfarbeUT = New System.Windows.Forms.Label()
        Me.FüllfarbeUT_B = New System.Windows.Forms.Button()
        Me.HFarbeUT = New System.Windows.Forms.CheckBox()
        Me.VarUT = New System.Windows.Forms.NumericUpDown()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.MusterUT = New System.Windows.Forms.NumericUpDown()
        Me.SysInfoListe = New System.Windows.Forms.ListBox()
        Me.Fonts_B = New System.Windows.Forms.Button()
        Me.StileVerwalten_B = New System.Windows.Forms.Button()
        Me.Glühlampe5 = New System.Windows.Forms.PictureBox()
        Me.Auflösung = New System.Windows.Forms.Label()
        Me.URL = New System.Windows.Forms.Label()
        Me.Link = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LFM = New System.Windows.Forms.Label()
        Me.BildWählenExp_B = New System.Windows.Forms.Button()
        Me.Korrigieren_B = New System.Windows.Forms.Button()
        Me.Bild = New FotoBeschriften.PictureBoxPlus.MyPictureBoxVb()
        Me.Gruppe2.SuspendLayout()
        CType(Me.SchnittPos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LANG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KURZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Effektbreite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Textgröße, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PosX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PosY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gruppe3.SuspendLayout()
        CType(Me.Pfeil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DPI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Gruppe1.SuspendLayout()
        CType(Me.Glühlampe4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Glühlampe2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Winkel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Transparenz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Glühlampe1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Glühlampe6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DeltaY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HS1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tip.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.Box3D_.SuspendLayout()
        CType(Me.Transparenz3D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Var3D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Farbton3D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Muster3D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bildleiste, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BoxSB_.SuspendLayout()
        CType(Me.ArrangeSB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RandbreiteSB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TransparenzSB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VarSB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MusterSB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Muster2D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Var2D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Transparenz2D, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Box2D_.SuspendLayout()
        CType(Me.Randbreite2D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Glühlampe3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BoxUT_.SuspendLayout()
        CType(Me.RandbreiteUT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TransparenzUT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VarUT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MusterUT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Glühlampe5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bild, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Gruppe2
        '
        Me.Gruppe2.Controls.Add(Me.Label63)
        Me.Gruppe2.Controls.Add(Me.SchnittPos)
        Me.Gruppe2.Controls.Add(Me.LANG)
        Me.Gruppe2.Controls.Add(Me.Label62)
        Me.Gruppe2.Controls.Add(Me.KURZ)
        Me.Gruppe2.Controls.Add(Me.Label61)
        Me.Gruppe2.Location = New System.Drawing.Point(392, 300)
        Me.Gruppe2.Name = "Gruppe2"
        Me.Gruppe2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Gruppe2.Size = New System.Drawing.Size(190, 132)
        Me.Gruppe2.TabIndex = 9
        Me.Gruppe2.TabStop = False
        Me.Gruppe2.Text = "Anpassung des Seitenverhältnisses"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(20, 93)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(76, 13)
        Me.Label63.TabIndex = 244
        Me.Label63.Text = "Schnittposition"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SchnittPos
        '
        Me.SchnittPos.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.SchnittPos.Location = New System.Drawing.Point(118, 91)
        Me.SchnittPos.Name = "SchnittPos"
        Me.SchnittPos.Size = New System.Drawing.Size(50, 20)
        Me.SchnittPos.TabIndex = 2
        Me.SchnittPos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.SchnittPos.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'LANG
        '
        Me.LANG.DecimalPlaces = 2
        Me.LANG.Location = New System.Drawing.Point(106, 31)
        Me.LANG.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.LANG.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.LANG.Name = "LANG"
        Me.LANG.Size = New System.Drawing.Size(62, 20)
        Me.LANG.TabIndex = 0
        Me.LANG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LANG.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(20, 62)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(61, 13)
        Me.Label62.TabIndex = 242
        Me.Label62.Text = "Kurze Seite"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'KURZ
        '
        Me.KURZ.DecimalPlaces = 2
        Me.KURZ.Location = New System.Drawing.Point(106, 60)
        Me.KURZ.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.KURZ.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.KURZ.Name = "KURZ"
        Me.KURZ.Size = New System.Drawing.Size(62, 20)
        Me.KURZ.TabIndex = 1
        Me.KURZ.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.KURZ.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(20, 33)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(64, 13)
        Me.Label61.TabIndex = 241
        Me.Label61.Text = "Lange Seite"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FarbeE
        '
        Me.FarbeE.BackColor = System.Drawing.Color.White
        Me.FarbeE.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FarbeE.Location = New System.Drawing.Point(278, 321)
        Me.FarbeE.Name = "FarbeE"
        Me.FarbeE.Size = New System.Drawing.Size(50, 20)
        Me.FarbeE.TabIndex = 237
        '
        'FarbeT
        '
        Me.FarbeT.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.FarbeT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FarbeT.Location = New System.Drawing.Point(278, 250)
        Me.FarbeT.Name = "FarbeT"
        Me.FarbeT.Size = New System.Drawing.Size(50, 20)
        Me.FarbeT.TabIndex = 234
        '
        'Effektbreite
        '
        Me.Effektbreite.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Effektbreite.Location = New System.Drawing.Point(112, 285)
        Me.Effektbreite.Name = "Effektbreite"
        Me.Effektbreite.Size = New System.Drawing.Size(50, 20)
        Me.Effektbreite.TabIndex = 11
        Me.Effektbreite.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Effektbreite.Value = New Decimal(New Integer() {40, 0, 0, 0})
        '
        'Label08
        '
        Me.Label08.AutoSize = True
        Me.Label08.Location = New System.Drawing.Point(19, 287)
        Me.Label08.Name = "Label08"
        Me.Label08.Size = New System.Drawing.Size(61, 13)
        Me.Label08.TabIndex = 44
        Me.Label08.Text = "Effektbreite"
        Me.Label08.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Textgröße
        '
        Me.Textgröße.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Textgröße.Location = New System.Drawing.Point(112, 249)
        Me.Textgröße.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.Textgröße.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Textgröße.Name = "Textgröße"
        Me.Textgröße.Size = New System.Drawing.Size(50, 20)
        Me.Textgröße.TabIndex = 9
        Me.Textgröße.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Textgröße.Value = New Decimal(New Integer() {70, 0, 0, 0})
        '
        'Label07
        '
        Me.Label07.AutoSize = True
        Me.Label07.Location = New System.Drawing.Point(20, 251)
        Me.Label07.Name = "Label07"
        Me.Label07.Size = New System.Drawing.Size(55, 13)
        Me.Label07.TabIndex = 38
        Me.Label07.Text = "Textgröße"
        Me.Label07.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BildText
        '
        Me.BildText.Location = New System.Drawing.Point(73, 65)
        Me.BildText.Multiline = True
        Me.BildText.Name = "BildText"
        Me.BildText.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.BildText.Size = New System.Drawing.Size(263, 50)
        Me.BildText.TabIndex = 2
        Me.BildText.Text = "Bildtext"
        '
        'PosX
        '
        Me.PosX.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.PosX.Location = New System.Drawing.Point(112, 213)
        Me.PosX.Name = "PosX"
        Me.PosX.Size = New System.Drawing.Size(50, 20)
        Me.PosX.TabIndex = 7
        Me.PosX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.PosX.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label03
        '
        Me.Label03.AutoSize = True
        Me.Label03.Location = New System.Drawing.Point(20, 68)
        Me.Label03.Name = "Label03"
        Me.Label03.Size = New System.Drawing.Size(28, 13)
        Me.Label03.TabIndex = 33
        Me.Label03.Text = "Text"
        Me.Label03.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label06
        '
        Me.Label06.AutoSize = True
        Me.Label06.Location = New System.Drawing.Point(20, 217)
        Me.Label06.Name = "Label06"
        Me.Label06.Size = New System.Drawing.Size(88, 13)
        Me.Label06.TabIndex = 29
        Me.Label06.Text = "Position X/Y in %"
        Me.Label06.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label04
        '
        Me.Label04.AutoSize = True
        Me.Label04.Location = New System.Drawing.Point(19, 135)
        Me.Label04.Name = "Label04"
        Me.Label04.Size = New System.Drawing.Size(28, 13)
        Me.Label04.TabIndex = 28
        Me.Label04.Text = "Font"
        Me.Label04.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PosY
        '
        Me.PosY.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.PosY.Location = New System.Drawing.Point(189, 213)
        Me.PosY.Name = "PosY"
        Me.PosY.Size = New System.Drawing.Size(50, 20)
        Me.PosY.TabIndex = 8
        Me.PosY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.PosY.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Gruppe3
        '
        Me.Gruppe3.Controls.Add(Me.Pfeil)
        Me.Gruppe3.Controls.Add(Me.DPI)
        Me.Gruppe3.Controls.Add(Me.PxLangNeu)
        Me.Gruppe3.Controls.Add(Me.LgLangNeu)
        Me.Gruppe3.Controls.Add(Me.OptionPixelÄndern)
        Me.Gruppe3.Controls.Add(Me.OptionLängeÄndern)
        Me.Gruppe3.Controls.Add(Me.LgKurzNeu)
        Me.Gruppe3.Controls.Add(Me.LgKurzAlt)
        Me.Gruppe3.Controls.Add(Me.PxKurzNeu)
        Me.Gruppe3.Controls.Add(Me.PxKurzAlt)
        Me.Gruppe3.Controls.Add(Me.LgLangAlt)
        Me.Gruppe3.Controls.Add(Me.Label73)
        Me.Gruppe3.Controls.Add(Me.Label75)
        Me.Gruppe3.Controls.Add(Me.Label74)
        Me.Gruppe3.Controls.Add(Me.PxLangAlt)
        Me.Gruppe3.Controls.Add(Me.Label71)
        Me.Gruppe3.Controls.Add(Me.Label72)
        Me.Gruppe3.Location = New System.Drawing.Point(607, 300)
        Me.Gruppe3.Name = "Gruppe3"
        Me.Gruppe3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Gruppe3.Size = New System.Drawing.Size(325, 132)
        Me.Gruppe3.TabIndex = 10
        Me.Gruppe3.TabStop = False
        Me.Gruppe3.Text = "Anpassung  der Papiergröße"
        '
        'Pfeil
        '
        Me.Pfeil.BackgroundImage = Global.FotoBeschriften.My.Resources.Resources.PfeilLRNeu
        Me.Pfeil.Location = New System.Drawing.Point(144, 93)
        Me.Pfeil.Name = "Pfeil"
        Me.Pfeil.Size = New System.Drawing.Size(33, 20)
        Me.Pfeil.TabIndex = 111
        Me.Pfeil.TabStop = False
        '
        'DPI
        '
        Me.DPI.Location = New System.Drawing.Point(259, 29)
        Me.DPI.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.DPI.Minimum = New Decimal(New Integer() {72, 0, 0, 0})
        Me.DPI.Name = "DPI"
        Me.DPI.Size = New System.Drawing.Size(45, 20)
        Me.DPI.TabIndex = 2
        Me.DPI.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.DPI.Value = New Decimal(New Integer() {300, 0, 0, 0})
        '
        'PxLangNeu
        '
        Me.PxLangNeu.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.PxLangNeu.Location = New System.Drawing.Point(217, 93)
        Me.PxLangNeu.Name = "PxLangNeu"
        Me.PxLangNeu.Size = New System.Drawing.Size(40, 20)
        Me.PxLangNeu.TabIndex = 4
        Me.PxLangNeu.TabStop = False
        Me.PxLangNeu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LgLangNeu
        '
        Me.LgLangNeu.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.LgLangNeu.Location = New System.Drawing.Point(50, 93)
        Me.LgLangNeu.Name = "LgLangNeu"
        Me.LgLangNeu.Size = New System.Drawing.Size(40, 20)
        Me.LgLangNeu.TabIndex = 3
        Me.LgLangNeu.TabStop = False
        Me.LgLangNeu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OptionPixelÄndern
        '
        Me.OptionPixelÄndern.AutoSize = True
        Me.OptionPixelÄndern.Location = New System.Drawing.Point(112, 29)
        Me.OptionPixelÄndern.Name = "OptionPixelÄndern"
        Me.OptionPixelÄndern.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.OptionPixelÄndern.Size = New System.Drawing.Size(83, 17)
        Me.OptionPixelÄndern.TabIndex = 1
        Me.OptionPixelÄndern.Text = "Pixel ändern"
        Me.OptionPixelÄndern.UseVisualStyleBackColor = True
        '
        'OptionLängeÄndern
        '
        Me.OptionLängeÄndern.AutoSize = True
        Me.OptionLängeÄndern.Checked = True
        Me.OptionLängeÄndern.Location = New System.Drawing.Point(13, 29)
        Me.OptionLängeÄndern.Name = "OptionLängeÄndern"
        Me.OptionLängeÄndern.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.OptionLängeÄndern.Size = New System.Drawing.Size(90, 17)
        Me.OptionLängeÄndern.TabIndex = 0
        Me.OptionLängeÄndern.TabStop = True
        Me.OptionLängeÄndern.Text = "Größe ändern"
        Me.OptionLängeÄndern.UseVisualStyleBackColor = True
        '
        'LgKurzNeu
        '
        Me.LgKurzNeu.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.LgKurzNeu.Location = New System.Drawing.Point(97, 93)
        Me.LgKurzNeu.Name = "LgKurzNeu"
        Me.LgKurzNeu.ReadOnly = True
        Me.LgKurzNeu.Size = New System.Drawing.Size(40, 20)
        Me.LgKurzNeu.TabIndex = 109
        Me.LgKurzNeu.TabStop = False
        Me.LgKurzNeu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LgKurzAlt
        '
        Me.LgKurzAlt.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.LgKurzAlt.Location = New System.Drawing.Point(97, 64)
        Me.LgKurzAlt.Name = "LgKurzAlt"
        Me.LgKurzAlt.ReadOnly = True
        Me.LgKurzAlt.Size = New System.Drawing.Size(40, 20)
        Me.LgKurzAlt.TabIndex = 108
        Me.LgKurzAlt.TabStop = False
        Me.LgKurzAlt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PxKurzNeu
        '
        Me.PxKurzNeu.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.PxKurzNeu.Location = New System.Drawing.Point(264, 93)
        Me.PxKurzNeu.Name = "PxKurzNeu"
        Me.PxKurzNeu.ReadOnly = True
        Me.PxKurzNeu.Size = New System.Drawing.Size(40, 20)
        Me.PxKurzNeu.TabIndex = 107
        Me.PxKurzNeu.TabStop = False
        Me.PxKurzNeu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PxKurzAlt
        '
        Me.PxKurzAlt.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.PxKurzAlt.Location = New System.Drawing.Point(264, 64)
        Me.PxKurzAlt.Name = "PxKurzAlt"
        Me.PxKurzAlt.ReadOnly = True
        Me.PxKurzAlt.Size = New System.Drawing.Size(40, 20)
        Me.PxKurzAlt.TabIndex = 106
        Me.PxKurzAlt.TabStop = False
        Me.PxKurzAlt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LgLangAlt
        '
        Me.LgLangAlt.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.LgLangAlt.Location = New System.Drawing.Point(50, 64)
        Me.LgLangAlt.Name = "LgLangAlt"
        Me.LgLangAlt.ReadOnly = True
        Me.LgLangAlt.Size = New System.Drawing.Size(40, 20)
        Me.LgLangAlt.TabIndex = 104
        Me.LgLangAlt.TabStop = False
        Me.LgLangAlt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(224, 31)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(25, 13)
        Me.Label73.TabIndex = 102
        Me.Label73.Text = "DPI"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(16, 96)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(27, 13)
        Me.Label75.TabIndex = 101
        Me.Label75.Text = "Neu"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(16, 67)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(21, 13)
        Me.Label74.TabIndex = 100
        Me.Label74.Text = "cm"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PxLangAlt
        '
        Me.PxLangAlt.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.PxLangAlt.Location = New System.Drawing.Point(217, 64)
        Me.PxLangAlt.Name = "PxLangAlt"
        Me.PxLangAlt.ReadOnly = True
        Me.PxLangAlt.Size = New System.Drawing.Size(40, 20)
        Me.PxLangAlt.TabIndex = 21
        Me.PxLangAlt.TabStop = False
        Me.PxLangAlt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(181, 67)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(29, 13)
        Me.Label71.TabIndex = 99
        Me.Label71.Text = "Pixel"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(181, 96)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(27, 13)
        Me.Label72.TabIndex = 28
        Me.Label72.Text = "Neu"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Gruppe1
        '
        Me.Gruppe1.Controls.Add(Me.LBox)
        Me.Gruppe1.Controls.Add(Me.Label11)
        Me.Gruppe1.Controls.Add(Me.LButton)
        Me.Gruppe1.Controls.Add(Me.Glühlampe4)
        Me.Gruppe1.Controls.Add(Me.Fontnamen)
        Me.Gruppe1.Controls.Add(Me.Glühlampe2)
        Me.Gruppe1.Controls.Add(Me.Ausrichtung)
        Me.Gruppe1.Controls.Add(Me.VarBesch)
        Me.Gruppe1.Controls.Add(Me.Label05)
        Me.Gruppe1.Controls.Add(Me.Fontstil)
        Me.Gruppe1.Controls.Add(Me.Winkel)
        Me.Gruppe1.Controls.Add(Me.Label09)
        Me.Gruppe1.Controls.Add(Me.Transparenz)
        Me.Gruppe1.Controls.Add(Me.Label10)
        Me.Gruppe1.Controls.Add(Me.Label01)
        Me.Gruppe1.Controls.Add(Me.Glühlampe1)
        Me.Gruppe1.Controls.Add(Me.Label08)
        Me.Gruppe1.Controls.Add(Me.BildText)
        Me.Gruppe1.Controls.Add(Me.Label03)
        Me.Gruppe1.Controls.Add(Me.FarbeE)
        Me.Gruppe1.Controls.Add(Me.FarbeT)
        Me.Gruppe1.Controls.Add(Me.Textgröße)
        Me.Gruppe1.Controls.Add(Me.Label06)
        Me.Gruppe1.Controls.Add(Me.PosY)
        Me.Gruppe1.Controls.Add(Me.PosX)
        Me.Gruppe1.Controls.Add(Me.Label07)
        Me.Gruppe1.Controls.Add(Me.TextfarbeTP_B)
        Me.Gruppe1.Controls.Add(Me.Effektfarbe_B)
        Me.Gruppe1.Controls.Add(Me.Effektbreite)
        Me.Gruppe1.Controls.Add(Me.Label04)
        Me.Gruppe1.Controls.Add(Me.Glühlampe6)
        Me.Gruppe1.Controls.Add(Me.DeltaY)
        Me.Gruppe1.Location = New System.Drawing.Point(19, 38)
        Me.Gruppe1.Name = "Gruppe1"
        Me.Gruppe1.Size = New System.Drawing.Size(354, 394)
        Me.Gruppe1.TabIndex = 4
        Me.Gruppe1.TabStop = False
        Me.Gruppe1.Text = "Beschriftung"
        '
        'LBox
        '
        Me.LBox.AllowDrop = True
        Me.LBox.BackColor = System.Drawing.SystemColors.Window
        Me.LBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LBox.FormattingEnabled = True
        Me.LBox.Location = New System.Drawing.Point(93, 155)
        Me.LBox.Name = "LBox"
        Me.LBox.Size = New System.Drawing.Size(169, 15)
        Me.LBox.Sorted = True
        Me.LBox.TabIndex = 4
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(20, 362)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 13)
        Me.Label11.TabIndex = 287
        Me.Label11.Text = "Feinjustage Y"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LButton
        '
        Me.LButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LButton.Font = New System.Drawing.Font("Marlett", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LButton.Location = New System.Drawing.Point(243, 130)
        Me.LButton.Name = "LButton"
        Me.LButton.Size = New System.Drawing.Size(18, 22)
        Me.LButton.TabIndex = 3
        Me.LButton.Text = "6"
        Me.LButton.UseVisualStyleBackColor = True
        '
        'Glühlampe4
        '
        Me.Glühlampe4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Glühlampe4.Image = Global.FotoBeschriften.My.Resources.Resources.Tipp1
        Me.Glühlampe4.Location = New System.Drawing.Point(186, 280)
        Me.Glühlampe4.Name = "Glühlampe4"
        Me.Glühlampe4.Size = New System.Drawing.Size(32, 31)
        Me.Glühlampe4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Glühlampe4.TabIndex = 280
        Me.Glühlampe4.TabStop = False
        '
        'Fontnamen
        '
        Me.Fontnamen.Cursor = System.Windows.Forms.Cursors.Default
        Me.Fontnamen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Fontnamen.Location = New System.Drawing.Point(93, 130)
        Me.Fontnamen.Name = "Fontnamen"
        Me.Fontnamen.ReadOnly = True
        Me.Fontnamen.Size = New System.Drawing.Size(152, 22)
        Me.Fontnamen.TabIndex = 3
        Me.Fontnamen.TabStop = False
        '
        'Glühlampe2
        '
        Me.Glühlampe2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Glühlampe2.Image = Global.FotoBeschriften.My.Resources.Resources.Tipp1
        Me.Glühlampe2.Location = New System.Drawing.Point(296, 127)
        Me.Glühlampe2.Name = "Glühlampe2"
        Me.Glühlampe2.Size = New System.Drawing.Size(32, 31)
        Me.Glühlampe2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Glühlampe2.TabIndex = 262
        Me.Glühlampe2.TabStop = False
        '
        'Ausrichtung
        '
        Me.Ausrichtung.FormattingEnabled = True
        Me.Ausrichtung.Location = New System.Drawing.Point(93, 175)
        Me.Ausrichtung.Name = "Ausrichtung"
        Me.Ausrichtung.Size = New System.Drawing.Size(168, 21)
        Me.Ausrichtung.TabIndex = 5
        '
        'VarBesch
        '
        Me.VarBesch.FormattingEnabled = True
        Me.VarBesch.Location = New System.Drawing.Point(75, 27)
        Me.VarBesch.Name = "VarBesch"
        Me.VarBesch.Size = New System.Drawing.Size(147, 21)
        Me.VarBesch.TabIndex = 0
        '
        'Label05
        '
        Me.Label05.AutoSize = True
        Me.Label05.Location = New System.Drawing.Point(20, 178)
        Me.Label05.Name = "Label05"
        Me.Label05.Size = New System.Drawing.Size(63, 13)
        Me.Label05.TabIndex = 261
        Me.Label05.Text = "Ausrichtung"
        Me.Label05.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Fontstil
        '
        Me.Fontstil.AutoSize = True
        Me.Fontstil.Checked = True
        Me.Fontstil.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Fontstil.Location = New System.Drawing.Point(290, 177)
        Me.Fontstil.Name = "Fontstil"
        Me.Fontstil.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Fontstil.Size = New System.Drawing.Size(44, 17)
        Me.Fontstil.TabIndex = 6
        Me.Fontstil.Text = "Fett"
        Me.Fontstil.UseVisualStyleBackColor = True
        '
        'Winkel
        '
        Me.Winkel.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.Winkel.Location = New System.Drawing.Point(278, 285)
        Me.Winkel.Maximum = New Decimal(New Integer() {90, 0, 0, 0})
        Me.Winkel.Minimum = New Decimal(New Integer() {90, 0, 0, -2147483648})
        Me.Winkel.Name = "Winkel"
        Me.Winkel.Size = New System.Drawing.Size(50, 20)
        Me.Winkel.TabIndex = 12
        Me.Winkel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Winkel.Value = New Decimal(New Integer() {10, 0, 0, -2147483648})
        '
        'Label09
        '
        Me.Label09.AutoSize = True
        Me.Label09.Location = New System.Drawing.Point(221, 287)
        Me.Label09.Name = "Label09"
        Me.Label09.Size = New System.Drawing.Size(43, 13)
        Me.Label09.TabIndex = 255
        Me.Label09.Text = "Winkel "
        Me.Label09.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Transparenz
        '
        Me.Transparenz.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Transparenz.Location = New System.Drawing.Point(113, 321)
        Me.Transparenz.Maximum = New Decimal(New Integer() {101, 0, 0, 0})
        Me.Transparenz.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.Transparenz.Name = "Transparenz"
        Me.Transparenz.Size = New System.Drawing.Size(50, 20)
        Me.Transparenz.TabIndex = 13
        Me.Transparenz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Transparenz.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(20, 323)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(79, 13)
        Me.Label10.TabIndex = 253
        Me.Label10.Text = "E. Transparenz"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label01
        '
        Me.Label01.AutoSize = True
        Me.Label01.Location = New System.Drawing.Point(19, 30)
        Me.Label01.Name = "Label01"
        Me.Label01.Size = New System.Drawing.Size(46, 13)
        Me.Label01.TabIndex = 20
        Me.Label01.Text = "Variante"
        Me.Label01.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Glühlampe1
        '
        Me.Glühlampe1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Glühlampe1.Image = Global.FotoBeschriften.My.Resources.Resources.Tipp1
        Me.Glühlampe1.Location = New System.Drawing.Point(296, 204)
        Me.Glühlampe1.Name = "Glühlampe1"
        Me.Glühlampe1.Size = New System.Drawing.Size(32, 31)
        Me.Glühlampe1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Glühlampe1.TabIndex = 260
        Me.Glühlampe1.TabStop = False
        '
        'TextfarbeTP_B
        '
        Me.TextfarbeTP_B.Image = CType(resources.GetObject("TextfarbeTP_B.Image"), System.Drawing.Image)
        Me.TextfarbeTP_B.Location = New System.Drawing.Point(187, 249)
        Me.TextfarbeTP_B.Name = "TextfarbeTP_B"
        Me.TextfarbeTP_B.Size = New System.Drawing.Size(75, 25)
        Me.TextfarbeTP_B.TabIndex = 10
        Me.TextfarbeTP_B.Text = "Textfarbe"
        Me.TextfarbeTP_B.UseVisualStyleBackColor = True
        '
        'Effektfarbe_B
        '
        Me.Effektfarbe_B.Image = CType(resources.GetObject("Effektfarbe_B.Image"), System.Drawing.Image)
        Me.Effektfarbe_B.Location = New System.Drawing.Point(186, 318)
        Me.Effektfarbe_B.Name = "Effektfarbe_B"
        Me.Effektfarbe_B.Size = New System.Drawing.Size(75, 25)
        Me.Effektfarbe_B.TabIndex = 14
        Me.Effektfarbe_B.Text = "Effektfarbe"
        Me.Effektfarbe_B.UseVisualStyleBackColor = True
        '
        'Glühlampe6
        '
        Me.Glühlampe6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Glühlampe6.Image = Global.FotoBeschriften.My.Resources.Resources.Tipp1
        Me.Glühlampe6.Location = New System.Drawing.Point(187, 353)
        Me.Glühlampe6.Name = "Glühlampe6"
        Me.Glühlampe6.Size = New System.Drawing.Size(32, 31)
        Me.Glühlampe6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Glühlampe6.TabIndex = 289
        Me.Glühlampe6.TabStop = False
        '
        'DeltaY
        '
        Me.DeltaY.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.DeltaY.Location = New System.Drawing.Point(112, 360)
        Me.DeltaY.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.DeltaY.Minimum = New Decimal(New Integer() {50, 0, 0, -2147483648})
        Me.DeltaY.Name = "DeltaY"
        Me.DeltaY.Size = New System.Drawing.Size(50, 20)
        Me.DeltaY.TabIndex = 15
        Me.DeltaY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.DeltaY.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Demo_B
        '
        Me.Demo_B.Image = Global.FotoBeschriften.My.Resources.Resources.ButtonMagenta
        Me.Demo_B.Location = New System.Drawing.Point(736, 44)
        Me.Demo_B.Name = "Demo_B"
        Me.Demo_B.Size = New System.Drawing.Size(93, 25)
        Me.Demo_B.TabIndex = 0
        Me.Demo_B.Text = "Demo"
        Me.Demo_B.UseVisualStyleBackColor = True
        '
        'Ausgeben_B
        '
        Me.Ausgeben_B.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Ausgeben_B.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Ausgeben_B.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Ausgeben_B.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Ausgeben_B.Image = Global.FotoBeschriften.My.Resources.Resources.ButtonCyan
        Me.Ausgeben_B.Location = New System.Drawing.Point(773, 261)
        Me.Ausgeben_B.Name = "Ausgeben_B"
        Me.Ausgeben_B.Size = New System.Drawing.Size(120, 24)
        Me.Ausgeben_B.TabIndex = 13
        Me.Ausgeben_B.Text = "Ausgeben"
        Me.Ausgeben_B.UseVisualStyleBackColor = False
        '
        'Vorschau_B
        '
        Me.Vorschau_B.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Vorschau_B.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Vorschau_B.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Vorschau_B.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Vorschau_B.Image = Global.FotoBeschriften.My.Resources.Resources.ButtonCyan
        Me.Vorschau_B.Location = New System.Drawing.Point(773, 177)
        Me.Vorschau_B.Name = "Vorschau_B"
        Me.Vorschau_B.Size = New System.Drawing.Size(120, 24)
        Me.Vorschau_B.TabIndex = 11
        Me.Vorschau_B.Text = "Vorschau"
        Me.Vorschau_B.UseVisualStyleBackColor = False
        '
        'HS1
        '
        Me.HS1.Cursor = System.Windows.Forms.Cursors.Default
        Me.HS1.Image = CType(resources.GetObject("HS1.Image"), System.Drawing.Image)
        Me.HS1.Location = New System.Drawing.Point(791, 459)
        Me.HS1.Name = "HS1"
        Me.HS1.Size = New System.Drawing.Size(78, 44)
        Me.HS1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.HS1.TabIndex = 220
        Me.HS1.TabStop = False
        '
        'WeitererText_B
        '
        Me.WeitererText_B.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.WeitererText_B.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.WeitererText_B.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.WeitererText_B.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.WeitererText_B.Image = Global.FotoBeschriften.My.Resources.Resources.ButtonCyan
        Me.WeitererText_B.Location = New System.Drawing.Point(773, 205)
        Me.WeitererText_B.Name = "WeitererText_B"
        Me.WeitererText_B.Size = New System.Drawing.Size(120, 24)
        Me.WeitererText_B.TabIndex = 12
        Me.WeitererText_B.Text = "Weiterer Text"
        Me.WeitererText_B.UseVisualStyleBackColor = False
        '
        'Tip
        '
        Me.Tip.BackColor = System.Drawing.Color.Ivory
        Me.Tip.Controls.Add(Me.TB)
        Me.Tip.Location = New System.Drawing.Point(560, 103)
        Me.Tip.Name = "Tip"
        Me.Tip.Size = New System.Drawing.Size(125, 110)
        Me.Tip.TabIndex = 261
        Me.Tip.Visible = False
        '
        'TB
        '
        Me.TB.AllowDrop = True
        Me.TB.BackColor = System.Drawing.Color.Ivory
        Me.TB.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB.ForeColor = System.Drawing.Color.CadetBlue
        Me.TB.Location = New System.Drawing.Point(30, 16)
        Me.TB.Multiline = True
        Me.TB.Name = "TB"
        Me.TB.Size = New System.Drawing.Size(260, 173)
        Me.TB.TabIndex = 1
        Me.TB.TabStop = False
        '
        'Hinweis
        '
        Me.Hinweis.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Hinweis.ForeColor = System.Drawing.Color.DarkGreen
        Me.Hinweis.Location = New System.Drawing.Point(423, 76)
        Me.Hinweis.Name = "Hinweis"
        Me.Hinweis.Size = New System.Drawing.Size(262, 170)
        Me.Hinweis.TabIndex = 236
        Me.Hinweis.Text = "Hinweis"
        Me.Hinweis.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_Datei, Me.m_Bearbeiten, Me.m_Extras, Me.m_Fragen})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(949, 24)
        Me.MenuStrip1.TabIndex = 270
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'm_Datei
        '
        Me.m_Datei.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_BildWählenLst, Me.m_BildWählenExp, Me.ToolStripSeparator2, Me.m_Demo, Me.m_Fonts, Me.m_Ausgeben, Me.m_Beenden})
        Me.m_Datei.Name = "m_Datei"
        Me.m_Datei.Size = New System.Drawing.Size(46, 20)
        Me.m_Datei.Text = "&Datei"
        '
        'm_BildWählenLst
        '
        Me.m_BildWählenLst.Name = "m_BildWählenLst"
        Me.m_BildWählenLst.Size = New System.Drawing.Size(201, 22)
        Me.m_BildWählenLst.Text = "Bild wählen aus &Liste"
        '
        'm_BildWählenExp
        '
        Me.m_BildWählenExp.Name = "m_BildWählenExp"
        Me.m_BildWählenExp.Size = New System.Drawing.Size(201, 22)
        Me.m_BildWählenExp.Text = "Bild wählen aus &Explorer"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(198, 6)
        '
        'm_Demo
        '
        Me.m_Demo.Name = "m_Demo"
        Me.m_Demo.Size = New System.Drawing.Size(201, 22)
        Me.m_Demo.Text = "&Demo"
        '
        'm_Fonts
        '
        Me.m_Fonts.Name = "m_Fonts"
        Me.m_Fonts.Size = New System.Drawing.Size(201, 22)
        Me.m_Fonts.Text = "&Schriften"
        '
        'm_Ausgeben
        '
        Me.m_Ausgeben.Name = "m_Ausgeben"
        Me.m_Ausgeben.Size = New System.Drawing.Size(201, 22)
        Me.m_Ausgeben.Text = "Bild &ausgeben"
        '
        'm_Beenden
        '
        Me.m_Beenden.Name = "m_Beenden"
        Me.m_Beenden.Size = New System.Drawing.Size(201, 22)
        Me.m_Beenden.Text = "&Beenden"
        '
        'm_Bearbeiten
        '
        Me.m_Bearbeiten.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_Vorschau, Me.m_WeitererText, Me.m_Korrigieren})
        Me.m_Bearbeiten.Name = "m_Bearbeiten"
        Me.m_Bearbeiten.Size = New System.Drawing.Size(75, 20)
        Me.m_Bearbeiten.Text = "&Bearbeiten"
        '
        'm_Vorschau
        '
        Me.m_Vorschau.Name = "m_Vorschau"
        Me.m_Vorschau.Size = New System.Drawing.Size(156, 22)
        Me.m_Vorschau.Text = "&Vorschau"
        '
        'm_WeitererText
        '
        Me.m_WeitererText.Name = "m_WeitererText"
        Me.m_WeitererText.Size = New System.Drawing.Size(156, 22)
        Me.m_WeitererText.Text = "&Weiterer Text"
        '
        'm_Korrigieren
        '
        Me.m_Korrigieren.Name = "m_Korrigieren"
        Me.m_Korrigieren.Size = New System.Drawing.Size(156, 22)
        Me.m_Korrigieren.Text = "Text &Korrigieren"
        '
        'm_Extras
        '
        Me.m_Extras.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_SchriftartenVerwalten, Me.m_FüllmusterVerwalten, Me.m_StileVerwalten, Me.ToolStripSeparator1, Me.m_Sprache_0, Me.m_Sprache_1, Me.ToolStripSeparator3, Me.m_AnzeigeProtokoll, Me.m_FensterRücksetzen, Me.m_ParameterZurücksetzen, Me.m_StileZurücksetzen})
        Me.m_Extras.Name = "m_Extras"
        Me.m_Extras.Size = New System.Drawing.Size(49, 20)
        Me.m_Extras.Text = "&Extras"
        '
        'm_SchriftartenVerwalten
        '
        Me.m_SchriftartenVerwalten.Name = "m_SchriftartenVerwalten"
        Me.m_SchriftartenVerwalten.Size = New System.Drawing.Size(230, 22)
        Me.m_SchriftartenVerwalten.Text = "Schrift&arten verwalten"
        '
        'm_FüllmusterVerwalten
        '
        Me.m_FüllmusterVerwalten.Name = "m_FüllmusterVerwalten"
        Me.m_FüllmusterVerwalten.Size = New System.Drawing.Size(230, 22)
        Me.m_FüllmusterVerwalten.Text = "Füllmuster &verwalten"
        '
        'm_StileVerwalten
        '
        Me.m_StileVerwalten.Name = "m_StileVerwalten"
        Me.m_StileVerwalten.Size = New System.Drawing.Size(230, 22)
        Me.m_StileVerwalten.Text = "&Stile verwalten"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(227, 6)
        '
        'm_Sprache_0
        '
        Me.m_Sprache_0.Checked = True
        Me.m_Sprache_0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.m_Sprache_0.Name = "m_Sprache_0"
        Me.m_Sprache_0.Size = New System.Drawing.Size(230, 22)
        Me.m_Sprache_0.Text = "&Deutsch"
        '
        'm_Sprache_1
        '
        Me.m_Sprache_1.CheckOnClick = True
        Me.m_Sprache_1.Name = "m_Sprache_1"
        Me.m_Sprache_1.Size = New System.Drawing.Size(230, 22)
        Me.m_Sprache_1.Text = "&Englisch"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(227, 6)
        '
        'm_AnzeigeProtokoll
        '
        Me.m_AnzeigeProtokoll.Checked = True
        Me.m_AnzeigeProtokoll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.m_AnzeigeProtokoll.Name = "m_AnzeigeProtokoll"
        Me.m_AnzeigeProtokoll.ShortcutKeys = System.Windows.Forms.Keys.F7
        Me.m_AnzeigeProtokoll.Size = New System.Drawing.Size(230, 22)
        Me.m_AnzeigeProtokoll.Text = "Anzeige &Protokoll"
        '
        'm_FensterRücksetzen
        '
        Me.m_FensterRücksetzen.Name = "m_FensterRücksetzen"
        Me.m_FensterRücksetzen.Size = New System.Drawing.Size(230, 22)
        Me.m_FensterRücksetzen.Text = "&Fensterlayout zurücksetzen"
        '
        'm_ParameterZurücksetzen
        '
        Me.m_ParameterZurücksetzen.Name = "m_ParameterZurücksetzen"
        Me.m_ParameterZurücksetzen.Size = New System.Drawing.Size(230, 22)
        Me.m_ParameterZurücksetzen.Text = "Grafikparameter &zurücksetzen"
        '
        'm_StileZurücksetzen
        '
        Me.m_StileZurücksetzen.Name = "m_StileZurücksetzen"
        Me.m_StileZurücksetzen.Size = New System.Drawing.Size(230, 22)
        Me.m_StileZurücksetzen.Text = "Stile zurüciksetzen"
        '
        'm_Fragen
        '
        Me.m_Fragen.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.m_Lizenz, Me.m_Hilfe, Me.m_SystemInfo, Me.m_Info})
        Me.m_Fragen.Name = "m_Fragen"
        Me.m_Fragen.Size = New System.Drawing.Size(24, 20)
        Me.m_Fragen.Text = "&?"
        '
        'm_Lizenz
        '
        Me.m_Lizenz.Name = "m_Lizenz"
        Me.m_Lizenz.ShortcutKeys = System.Windows.Forms.Keys.F2
        Me.m_Lizenz.Size = New System.Drawing.Size(152, 22)
        Me.m_Lizenz.Text = "&Lizenz"
        '
        'm_Hilfe
        '
        Me.m_Hilfe.Name = "m_Hilfe"
        Me.m_Hilfe.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.m_Hilfe.Size = New System.Drawing.Size(152, 22)
        Me.m_Hilfe.Text = "&Hilfe"
        '
        'm_SystemInfo
        '
        Me.m_SystemInfo.Name = "m_SystemInfo"
        Me.m_SystemInfo.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.m_SystemInfo.Size = New System.Drawing.Size(152, 22)
        Me.m_SystemInfo.Text = "&SystemInfo"
        '
        'm_Info
        '
        Me.m_Info.Name = "m_Info"
        Me.m_Info.Size = New System.Drawing.Size(152, 22)
        Me.m_Info.Text = "&Info"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(227, 6)
        '
        'Box3D_
        '
        Me.Box3D_.Controls.Add(Me.Transparenz3D)
        Me.Box3D_.Controls.Add(Me.Label34)
        Me.Box3D_.Controls.Add(Me.Füllfarbe3D)
        Me.Box3D_.Controls.Add(Me.Füllfarbe3D_B)
        Me.Box3D_.Controls.Add(Me.HFarbe3D)
        Me.Box3D_.Controls.Add(Me.KFarbe3D)
        Me.Box3D_.Controls.Add(Me.Label33)
        Me.Box3D_.Controls.Add(Me.Var3D)
        Me.Box3D_.Controls.Add(Me.Label32)
        Me.Box3D_.Controls.Add(Me.Label31)
        Me.Box3D_.Controls.Add(Me.Farbton3D)
        Me.Box3D_.Controls.Add(Me.Muster3D)
        Me.Box3D_.Enabled = False
        Me.Box3D_.Location = New System.Drawing.Point(367, 449)
        Me.Box3D_.Name = "Box3D_"
        Me.Box3D_.Size = New System.Drawing.Size(309, 191)
        Me.Box3D_.TabIndex = 6
        Me.Box3D_.TabStop = False
        Me.Box3D_.Text = "Design graphische 3D-Kontur"
        Me.Box3D_.Visible = False
        '
        'Transparenz3D
        '
        Me.Transparenz3D.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Transparenz3D.Location = New System.Drawing.Point(268, 149)
        Me.Transparenz3D.Maximum = New Decimal(New Integer() {101, 0, 0, 0})
        Me.Transparenz3D.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.Transparenz3D.Name = "Transparenz3D"
        Me.Transparenz3D.Size = New System.Drawing.Size(48, 20)
        Me.Transparenz3D.TabIndex = 6
        Me.Transparenz3D.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Transparenz3D.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(181, 153)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(66, 13)
        Me.Label34.TabIndex = 267
        Me.Label34.Text = "Transparenz"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Füllfarbe3D
        '
        Me.Füllfarbe3D.BackColor = System.Drawing.Color.White
        Me.Füllfarbe3D.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Füllfarbe3D.Location = New System.Drawing.Point(113, 150)
        Me.Füllfarbe3D.Name = "Füllfarbe3D"
        Me.Füllfarbe3D.Size = New System.Drawing.Size(50, 20)
        Me.Füllfarbe3D.TabIndex = 266
        '
        'Füllfarbe3D_B
        '
        Me.Füllfarbe3D_B.Image = CType(resources.GetObject("Füllfarbe3D_B.Image"), System.Drawing.Image)
        Me.Füllfarbe3D_B.Location = New System.Drawing.Point(18, 147)
        Me.Füllfarbe3D_B.Name = "Füllfarbe3D_B"
        Me.Füllfarbe3D_B.Size = New System.Drawing.Size(75, 25)
        Me.Füllfarbe3D_B.TabIndex = 4
        Me.Füllfarbe3D_B.Text = "Füllfarbe"
        Me.Füllfarbe3D_B.UseVisualStyleBackColor = True
        '
        'HFarbe3D
        '
        Me.HFarbe3D.BackColor = System.Drawing.SystemColors.Control
        Me.HFarbe3D.Location = New System.Drawing.Point(18, 112)
        Me.HFarbe3D.Name = "HFarbe3D"
        Me.HFarbe3D.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.HFarbe3D.Size = New System.Drawing.Size(204, 17)
        Me.HFarbe3D.TabIndex = 3
        Me.HFarbe3D.Text = "Transparente Farbe statt Muster"
        Me.HFarbe3D.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.HFarbe3D.UseVisualStyleBackColor = False
        '
        'KFarbe3D
        '
        Me.KFarbe3D.BackColor = System.Drawing.SystemColors.Control
        Me.KFarbe3D.Location = New System.Drawing.Point(181, 73)
        Me.KFarbe3D.Name = "KFarbe3D"
        Me.KFarbe3D.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.KFarbe3D.Size = New System.Drawing.Size(102, 17)
        Me.KFarbe3D.TabIndex = 3
        Me.KFarbe3D.Text = "Rahmen 2D"
        Me.KFarbe3D.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.KFarbe3D.UseVisualStyleBackColor = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(20, 73)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(80, 13)
        Me.Label33.TabIndex = 17
        Me.Label33.Text = "Rahmenfarbton"
        '
        'Var3D
        '
        Me.Var3D.Location = New System.Drawing.Point(77, 32)
        Me.Var3D.Maximum = New Decimal(New Integer() {17, 0, 0, 0})
        Me.Var3D.Name = "Var3D"
        Me.Var3D.Size = New System.Drawing.Size(50, 20)
        Me.Var3D.TabIndex = 0
        Me.Var3D.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Location = New System.Drawing.Point(169, 36)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(54, 13)
        Me.Label32.TabIndex = 12
        Me.Label32.Text = "Füllmuster"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(20, 34)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(46, 13)
        Me.Label31.TabIndex = 11
        Me.Label31.Text = "Variante"
        '
        'Farbton3D
        '
        Me.Farbton3D.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Farbton3D.Location = New System.Drawing.Point(112, 72)
        Me.Farbton3D.Maximum = New Decimal(New Integer() {370, 0, 0, 0})
        Me.Farbton3D.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.Farbton3D.Name = "Farbton3D"
        Me.Farbton3D.Size = New System.Drawing.Size(50, 20)
        Me.Farbton3D.TabIndex = 2
        Me.Farbton3D.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Muster3D
        '
        Me.Muster3D.Location = New System.Drawing.Point(234, 32)
        Me.Muster3D.Maximum = New Decimal(New Integer() {49, 0, 0, 0})
        Me.Muster3D.Name = "Muster3D"
        Me.Muster3D.Size = New System.Drawing.Size(48, 20)
        Me.Muster3D.TabIndex = 1
        Me.Muster3D.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Bildleiste
        '
        Me.Bildleiste.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Bildleiste.Image = Global.FotoBeschriften.My.Resources.Resources.Bildleiste
        Me.Bildleiste.Location = New System.Drawing.Point(19, 449)
        Me.Bildleiste.Name = "Bildleiste"
        Me.Bildleiste.Size = New System.Drawing.Size(714, 191)
        Me.Bildleiste.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Bildleiste.TabIndex = 274
        Me.Bildleiste.TabStop = False
        '
        'PB
        '
        Me.PB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PB.Image = CType(resources.GetObject("PB.Image"), System.Drawing.Image)
        Me.PB.Location = New System.Drawing.Point(391, 461)
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(334, 167)
        Me.PB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PB.TabIndex = 0
        Me.PB.TabStop = False
        '
        'BoxSB_
        '
        Me.BoxSB_.Controls.Add(Me.ArrangeSB)
        Me.BoxSB_.Controls.Add(Me.Label44)
        Me.BoxSB_.Controls.Add(Me.RandfarbeSB)
        Me.BoxSB_.Controls.Add(Me.RandfarbeSB_B)
        Me.BoxSB_.Controls.Add(Me.Label43)
        Me.BoxSB_.Controls.Add(Me.RandbreiteSB)
        Me.BoxSB_.Controls.Add(Me.TransparenzSB)
        Me.BoxSB_.Controls.Add(Me.Label45)
        Me.BoxSB_.Controls.Add(Me.FüllfarbeSB)
        Me.BoxSB_.Controls.Add(Me.FüllfarbeSB_B)
        Me.BoxSB_.Controls.Add(Me.HFarbeSB)
        Me.BoxSB_.Controls.Add(Me.VarSB)
        Me.BoxSB_.Controls.Add(Me.Label42)
        Me.BoxSB_.Controls.Add(Me.Label41)
        Me.BoxSB_.Controls.Add(Me.MusterSB)
        Me.BoxSB_.Enabled = False
        Me.BoxSB_.Location = New System.Drawing.Point(610, 449)
        Me.BoxSB_.Name = "BoxSB_"
        Me.BoxSB_.Size = New System.Drawing.Size(132, 191)
        Me.BoxSB_.TabIndex = 8
        Me.BoxSB_.TabStop = False
        Me.BoxSB_.Text = "Design Sprechblasen"
        Me.BoxSB_.Visible = False
        '
        'ArrangeSB
        '
        Me.ArrangeSB.Location = New System.Drawing.Point(266, 110)
        Me.ArrangeSB.Maximum = New Decimal(New Integer() {13, 0, 0, 0})
        Me.ArrangeSB.Name = "ArrangeSB"
        Me.ArrangeSB.Size = New System.Drawing.Size(53, 20)
        Me.ArrangeSB.TabIndex = 5
        Me.ArrangeSB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ArrangeSB.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Location = New System.Drawing.Point(201, 113)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(59, 13)
        Me.Label44.TabIndex = 277
        Me.Label44.Text = "Anordnung"
        '
        'RandfarbeSB
        '
        Me.RandfarbeSB.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.RandfarbeSB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.RandfarbeSB.Location = New System.Drawing.Point(112, 71)
        Me.RandfarbeSB.Name = "RandfarbeSB"
        Me.RandfarbeSB.Size = New System.Drawing.Size(51, 20)
        Me.RandfarbeSB.TabIndex = 275
        '
        'RandfarbeSB_B
        '
        Me.RandfarbeSB_B.Image = CType(resources.GetObject("RandfarbeSB_B.Image"), System.Drawing.Image)
        Me.RandfarbeSB_B.Location = New System.Drawing.Point(18, 68)
        Me.RandfarbeSB_B.Name = "RandfarbeSB_B"
        Me.RandfarbeSB_B.Size = New System.Drawing.Size(75, 25)
        Me.RandfarbeSB_B.TabIndex = 2
        Me.RandfarbeSB_B.Text = "Randfarbe"
        Me.RandfarbeSB_B.UseVisualStyleBackColor = True
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Location = New System.Drawing.Point(181, 74)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(59, 13)
        Me.Label43.TabIndex = 274
        Me.Label43.Text = "Randbreite"
        '
        'RandbreiteSB
        '
        Me.RandbreiteSB.Location = New System.Drawing.Point(268, 69)
        Me.RandbreiteSB.Maximum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.RandbreiteSB.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.RandbreiteSB.Name = "RandbreiteSB"
        Me.RandbreiteSB.Size = New System.Drawing.Size(48, 20)
        Me.RandbreiteSB.TabIndex = 3
        Me.RandbreiteSB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TransparenzSB
        '
        Me.TransparenzSB.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.TransparenzSB.Location = New System.Drawing.Point(268, 149)
        Me.TransparenzSB.Maximum = New Decimal(New Integer() {101, 0, 0, 0})
        Me.TransparenzSB.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.TransparenzSB.Name = "TransparenzSB"
        Me.TransparenzSB.Size = New System.Drawing.Size(48, 20)
        Me.TransparenzSB.TabIndex = 7
        Me.TransparenzSB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TransparenzSB.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(181, 151)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(66, 13)
        Me.Label45.TabIndex = 267
        Me.Label45.Text = "Transparenz"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FüllfarbeSB
        '
        Me.FüllfarbeSB.BackColor = System.Drawing.Color.White
        Me.FüllfarbeSB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FüllfarbeSB.Location = New System.Drawing.Point(113, 150)
        Me.FüllfarbeSB.Name = "FüllfarbeSB"
        Me.FüllfarbeSB.Size = New System.Drawing.Size(50, 20)
        Me.FüllfarbeSB.TabIndex = 266
        '
        'FüllfarbeSB_B
        '
        Me.FüllfarbeSB_B.Image = CType(resources.GetObject("FüllfarbeSB_B.Image"), System.Drawing.Image)
        Me.FüllfarbeSB_B.Location = New System.Drawing.Point(18, 147)
        Me.FüllfarbeSB_B.Name = "FüllfarbeSB_B"
        Me.FüllfarbeSB_B.Size = New System.Drawing.Size(75, 25)
        Me.FüllfarbeSB_B.TabIndex = 6
        Me.FüllfarbeSB_B.Text = "Füllfarbe"
        Me.FüllfarbeSB_B.UseVisualStyleBackColor = True
        '
        'HFarbeSB
        '
        Me.HFarbeSB.BackColor = System.Drawing.SystemColors.Control
        Me.HFarbeSB.Location = New System.Drawing.Point(15, 112)
        Me.HFarbeSB.Name = "HFarbeSB"
        Me.HFarbeSB.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.HFarbeSB.Size = New System.Drawing.Size(171, 17)
        Me.HFarbeSB.TabIndex = 5
        Me.HFarbeSB.Text = "Transp. Farbe statt Muster"
        Me.HFarbeSB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.HFarbeSB.UseVisualStyleBackColor = False
        '
        'VarSB
        '
        Me.VarSB.Location = New System.Drawing.Point(77, 32)
        Me.VarSB.Maximum = New Decimal(New Integer() {17, 0, 0, 0})
        Me.VarSB.Name = "VarSB"
        Me.VarSB.Size = New System.Drawing.Size(50, 20)
        Me.VarSB.TabIndex = 0
        Me.VarSB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Location = New System.Drawing.Point(169, 36)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(54, 13)
        Me.Label42.TabIndex = 12
        Me.Label42.Text = "Füllmuster"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Location = New System.Drawing.Point(20, 34)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(46, 13)
        Me.Label41.TabIndex = 11
        Me.Label41.Text = "Variante"
        '
        'MusterSB
        '
        Me.MusterSB.Location = New System.Drawing.Point(234, 32)
        Me.MusterSB.Maximum = New Decimal(New Integer() {49, 0, 0, 0})
        Me.MusterSB.Name = "MusterSB"
        Me.MusterSB.Size = New System.Drawing.Size(48, 20)
        Me.MusterSB.TabIndex = 1
        Me.MusterSB.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Muster2D
        '
        Me.Muster2D.Location = New System.Drawing.Point(234, 32)
        Me.Muster2D.Maximum = New Decimal(New Integer() {49, 0, 0, 0})
        Me.Muster2D.Name = "Muster2D"
        Me.Muster2D.Size = New System.Drawing.Size(48, 20)
        Me.Muster2D.TabIndex = 1
        Me.Muster2D.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(20, 34)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(46, 13)
        Me.Label21.TabIndex = 11
        Me.Label21.Text = "Variante"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(169, 34)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(54, 13)
        Me.Label22.TabIndex = 12
        Me.Label22.Text = "Füllmuster"
        '
        'Var2D
        '
        Me.Var2D.Location = New System.Drawing.Point(77, 32)
        Me.Var2D.Maximum = New Decimal(New Integer() {17, 0, 0, 0})
        Me.Var2D.Name = "Var2D"
        Me.Var2D.Size = New System.Drawing.Size(50, 20)
        Me.Var2D.TabIndex = 0
        Me.Var2D.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'HFarbe2D
        '
        Me.HFarbe2D.BackColor = System.Drawing.SystemColors.Control
        Me.HFarbe2D.Location = New System.Drawing.Point(18, 112)
        Me.HFarbe2D.Name = "HFarbe2D"
        Me.HFarbe2D.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.HFarbe2D.Size = New System.Drawing.Size(204, 17)
        Me.HFarbe2D.TabIndex = 4
        Me.HFarbe2D.Text = "Transparente Farbe statt Muster"
        Me.HFarbe2D.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.HFarbe2D.UseVisualStyleBackColor = False
        '
        'Füllfarbe2D_B
        '
        Me.Füllfarbe2D_B.Image = CType(resources.GetObject("Füllfarbe2D_B.Image"), System.Drawing.Image)
        Me.Füllfarbe2D_B.Location = New System.Drawing.Point(18, 147)
        Me.Füllfarbe2D_B.Name = "Füllfarbe2D_B"
        Me.Füllfarbe2D_B.Size = New System.Drawing.Size(75, 25)
        Me.Füllfarbe2D_B.TabIndex = 5
        Me.Füllfarbe2D_B.Text = "Füllfarbe"
        Me.Füllfarbe2D_B.UseVisualStyleBackColor = True
        '
        'Füllfarbe2D
        '
        Me.Füllfarbe2D.BackColor = System.Drawing.Color.White
        Me.Füllfarbe2D.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Füllfarbe2D.Location = New System.Drawing.Point(113, 150)
        Me.Füllfarbe2D.Name = "Füllfarbe2D"
        Me.Füllfarbe2D.Size = New System.Drawing.Size(50, 20)
        Me.Füllfarbe2D.TabIndex = 266
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(181, 153)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(66, 13)
        Me.Label24.TabIndex = 267
        Me.Label24.Text = "Transparenz"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Transparenz2D
        '
        Me.Transparenz2D.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Transparenz2D.Location = New System.Drawing.Point(268, 149)
        Me.Transparenz2D.Maximum = New Decimal(New Integer() {101, 0, 0, 0})
        Me.Transparenz2D.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.Transparenz2D.Name = "Transparenz2D"
        Me.Transparenz2D.Size = New System.Drawing.Size(48, 20)
        Me.Transparenz2D.TabIndex = 6
        Me.Transparenz2D.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Transparenz2D.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Box2D_
        '
        Me.Box2D_.Controls.Add(Me.Randfarbe2D)
        Me.Box2D_.Controls.Add(Me.Randfarbe2D_B)
        Me.Box2D_.Controls.Add(Me.Label23)
        Me.Box2D_.Controls.Add(Me.Randbreite2D)
        Me.Box2D_.Controls.Add(Me.Transparenz2D)
        Me.Box2D_.Controls.Add(Me.Label24)
        Me.Box2D_.Controls.Add(Me.Füllfarbe2D)
        Me.Box2D_.Controls.Add(Me.Füllfarbe2D_B)
        Me.Box2D_.Controls.Add(Me.HFarbe2D)
        Me.Box2D_.Controls.Add(Me.Var2D)
        Me.Box2D_.Controls.Add(Me.Label22)
        Me.Box2D_.Controls.Add(Me.Label21)
        Me.Box2D_.Controls.Add(Me.Muster2D)
        Me.Box2D_.Enabled = False
        Me.Box2D_.Location = New System.Drawing.Point(23, 449)
        Me.Box2D_.Name = "Box2D_"
        Me.Box2D_.Size = New System.Drawing.Size(338, 191)
        Me.Box2D_.TabIndex = 5
        Me.Box2D_.TabStop = False
        Me.Box2D_.Text = "Design graphische 2D-Kontur"
        Me.Box2D_.Visible = False
        '
        'Randfarbe2D
        '
        Me.Randfarbe2D.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Randfarbe2D.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Randfarbe2D.Location = New System.Drawing.Point(112, 73)
        Me.Randfarbe2D.Name = "Randfarbe2D"
        Me.Randfarbe2D.Size = New System.Drawing.Size(51, 20)
        Me.Randfarbe2D.TabIndex = 271
        '
        'Randfarbe2D_B
        '
        Me.Randfarbe2D_B.Image = CType(resources.GetObject("Randfarbe2D_B.Image"), System.Drawing.Image)
        Me.Randfarbe2D_B.Location = New System.Drawing.Point(18, 70)
        Me.Randfarbe2D_B.Name = "Randfarbe2D_B"
        Me.Randfarbe2D_B.Size = New System.Drawing.Size(75, 25)
        Me.Randfarbe2D_B.TabIndex = 2
        Me.Randfarbe2D_B.Text = "Randfarbe"
        Me.Randfarbe2D_B.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(181, 76)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(59, 13)
        Me.Label23.TabIndex = 270
        Me.Label23.Text = "Randbreite"
        '
        'Randbreite2D
        '
        Me.Randbreite2D.Location = New System.Drawing.Point(268, 71)
        Me.Randbreite2D.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.Randbreite2D.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.Randbreite2D.Name = "Randbreite2D"
        Me.Randbreite2D.Size = New System.Drawing.Size(48, 20)
        Me.Randbreite2D.TabIndex = 3
        Me.Randbreite2D.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Anpassung_B
        '
        Me.Anpassung_B.Image = CType(resources.GetObject("Anpassung_B.Image"), System.Drawing.Image)
        Me.Anpassung_B.Location = New System.Drawing.Point(750, 478)
        Me.Anpassung_B.Name = "Anpassung_B"
        Me.Anpassung_B.Size = New System.Drawing.Size(22, 22)
        Me.Anpassung_B.TabIndex = 292
        Me.Anpassung_B.Text = "+"
        Me.Anpassung_B.UseVisualStyleBackColor = True
        '
        'Korrektur
        '
        Me.Korrektur.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Korrektur.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Korrektur.ForeColor = System.Drawing.Color.Red
        Me.Korrektur.Location = New System.Drawing.Point(764, 150)
        Me.Korrektur.Name = "Korrektur"
        Me.Korrektur.Size = New System.Drawing.Size(136, 24)
        Me.Korrektur.TabIndex = 10
        Me.Korrektur.Text = "Korrigieren Text"
        Me.Korrektur.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Glühlampe3
        '
        Me.Glühlampe3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Glühlampe3.Image = Global.FotoBeschriften.My.Resources.Resources.Tipp1
        Me.Glühlampe3.Location = New System.Drawing.Point(730, 176)
        Me.Glühlampe3.Name = "Glühlampe3"
        Me.Glühlampe3.Size = New System.Drawing.Size(32, 31)
        Me.Glühlampe3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Glühlampe3.TabIndex = 279
        Me.Glühlampe3.TabStop = False
        '
        'BoxUT_
        '
        Me.BoxUT_.Controls.Add(Me.RandfarbeUT)
        Me.BoxUT_.Controls.Add(Me.RandfarbeUT_B)
        Me.BoxUT_.Controls.Add(Me.Label53)
        Me.BoxUT_.Controls.Add(Me.RandbreiteUT)
        Me.BoxUT_.Controls.Add(Me.TransparenzUT)
        Me.BoxUT_.Controls.Add(Me.Label54)
        Me.BoxUT_.Controls.Add(Me.FüllfarbeUT)
        Me.BoxUT_.Controls.Add(Me.FüllfarbeUT_B)
        Me.BoxUT_.Controls.Add(Me.HFarbeUT)
        Me.BoxUT_.Controls.Add(Me.VarUT)
        Me.BoxUT_.Controls.Add(Me.Label52)
        Me.BoxUT_.Controls.Add(Me.Label51)
        Me.BoxUT_.Controls.Add(Me.MusterUT)
        Me.BoxUT_.Enabled = False
        Me.BoxUT_.Location = New System.Drawing.Point(480, 449)
        Me.BoxUT_.Name = "BoxUT_"
        Me.BoxUT_.Size = New System.Drawing.Size(124, 191)
        Me.BoxUT_.TabIndex = 7
        Me.BoxUT_.TabStop = False
        Me.BoxUT_.Text = "Design Untertitel"
        Me.BoxUT_.Visible = False
        '
        'RandfarbeUT
        '
        Me.RandfarbeUT.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.RandfarbeUT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.RandfarbeUT.Location = New System.Drawing.Point(112, 73)
        Me.RandfarbeUT.Name = "RandfarbeUT"
        Me.RandfarbeUT.Size = New System.Drawing.Size(51, 20)
        Me.RandfarbeUT.TabIndex = 271
        '
        'RandfarbeUT_B
        '
        Me.RandfarbeUT_B.Image = CType(resources.GetObject("RandfarbeUT_B.Image"), System.Drawing.Image)
        Me.RandfarbeUT_B.Location = New System.Drawing.Point(18, 70)
        Me.RandfarbeUT_B.Name = "RandfarbeUT_B"
        Me.RandfarbeUT_B.Size = New System.Drawing.Size(75, 25)
        Me.RandfarbeUT_B.TabIndex = 2
        Me.RandfarbeUT_B.Text = "Randfarbe"
        Me.RandfarbeUT_B.UseVisualStyleBackColor = True
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Location = New System.Drawing.Point(181, 76)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(59, 13)
        Me.Label53.TabIndex = 270
        Me.Label53.Text = "Randbreite"
        '
        'RandbreiteUT
        '
        Me.RandbreiteUT.Location = New System.Drawing.Point(268, 71)
        Me.RandbreiteUT.Maximum = New Decimal(New Integer() {25, 0, 0, 0})
        Me.RandbreiteUT.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.RandbreiteUT.Name = "RandbreiteUT"
        Me.RandbreiteUT.Size = New System.Drawing.Size(48, 20)
        Me.RandbreiteUT.TabIndex = 3
        Me.RandbreiteUT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TransparenzUT
        '
        Me.TransparenzUT.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.TransparenzUT.Location = New System.Drawing.Point(268, 149)
        Me.TransparenzUT.Maximum = New Decimal(New Integer() {101, 0, 0, 0})
        Me.TransparenzUT.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.TransparenzUT.Name = "TransparenzUT"
        Me.TransparenzUT.Size = New System.Drawing.Size(48, 20)
        Me.TransparenzUT.TabIndex = 6
        Me.TransparenzUT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TransparenzUT.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(181, 153)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(66, 13)
        Me.Label54.TabIndex = 267
        Me.Label54.Text = "Transparenz"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FüllfarbeUT
        '
        Me.FüllfarbeUT.BackColor = System.Drawing.Color.White
        Me.FüllfarbeUT.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FüllfarbeUT.Location = New System.Drawing.Point(113, 150)
        Me.FüllfarbeUT.Name = "FüllfarbeUT"
        Me.FüllfarbeUT.Size = New System.Drawing.Size(50, 20)
        Me.FüllfarbeUT.TabIndex = 266
        '
        'FüllfarbeUT_B
        '
        Me.FüllfarbeUT_B.Image = CType(resources.GetObject("FüllfarbeUT_B.Image"), System.Drawing.Image)
        Me.FüllfarbeUT_B.Location = New System.Drawing.Point(18, 147)
        Me.FüllfarbeUT_B.Name = "FüllfarbeUT_B"
        Me.FüllfarbeUT_B.Size = New System.Drawing.Size(75, 25)
        Me.FüllfarbeUT_B.TabIndex = 5
        Me.FüllfarbeUT_B.Text = "Füllfarbe"
        Me.FüllfarbeUT_B.UseVisualStyleBackColor = True
        '
        'HFarbeUT
        '
        Me.HFarbeUT.BackColor = System.Drawing.SystemColors.Control
        Me.HFarbeUT.Location = New System.Drawing.Point(18, 112)
        Me.HFarbeUT.Name = "HFarbeUT"
        Me.HFarbeUT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.HFarbeUT.Size = New System.Drawing.Size(204, 17)
        Me.HFarbeUT.TabIndex = 4
        Me.HFarbeUT.Text = "Transparente Farbe statt Muster"
        Me.HFarbeUT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.HFarbeUT.UseVisualStyleBackColor = False
        '
        'VarUT
        '
        Me.VarUT.Location = New System.Drawing.Point(77, 32)
        Me.VarUT.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.VarUT.Name = "VarUT"
        Me.VarUT.Size = New System.Drawing.Size(50, 20)
        Me.VarUT.TabIndex = 0
        Me.VarUT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Location = New System.Drawing.Point(169, 36)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(54, 13)
        Me.Label52.TabIndex = 12
        Me.Label52.Text = "Füllmuster"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Location = New System.Drawing.Point(20, 34)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(46, 13)
        Me.Label51.TabIndex = 11
        Me.Label51.Text = "Variante"
        '
        'MusterUT
        '
        Me.MusterUT.Location = New System.Drawing.Point(234, 32)
        Me.MusterUT.Maximum = New Decimal(New Integer() {49, 0, 0, 0})
        Me.MusterUT.Name = "MusterUT"
        Me.MusterUT.Size = New System.Drawing.Size(48, 20)
        Me.MusterUT.TabIndex = 1
        Me.MusterUT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SysInfoListe
        '
        Me.SysInfoListe.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SysInfoListe.FormattingEnabled = True
        Me.SysInfoListe.Location = New System.Drawing.Point(788, 436)
        Me.SysInfoListe.Name = "SysInfoListe"
        Me.SysInfoListe.Size = New System.Drawing.Size(78, 17)
        Me.SysInfoListe.TabIndex = 280
        Me.SysInfoListe.Visible = False
        '
        'Fonts_B
        '
        Me.Fonts_B.Image = Global.FotoBeschriften.My.Resources.Resources.ButtonMagenta
        Me.Fonts_B.Location = New System.Drawing.Point(837, 44)
        Me.Fonts_B.Name = "Fonts_B"
        Me.Fonts_B.Size = New System.Drawing.Size(95, 25)
        Me.Fonts_B.TabIndex = 1
        Me.Fonts_B.Text = "Schriften"
        Me.Fonts_B.UseVisualStyleBackColor = True
        '
        'StileVerwalten_B
        '
        Me.StileVerwalten_B.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.StileVerwalten_B.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.StileVerwalten_B.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.StileVerwalten_B.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.StileVerwalten_B.Image = CType(resources.GetObject("StileVerwalten_B.Image"), System.Drawing.Image)
        Me.StileVerwalten_B.Location = New System.Drawing.Point(773, 596)
        Me.StileVerwalten_B.Name = "StileVerwalten_B"
        Me.StileVerwalten_B.Size = New System.Drawing.Size(120, 24)
        Me.StileVerwalten_B.TabIndex = 14
        Me.StileVerwalten_B.Text = "Stile verwalten"
        Me.StileVerwalten_B.UseVisualStyleBackColor = False
        '
        'Glühlampe5
        '
        Me.Glühlampe5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Glühlampe5.Image = Global.FotoBeschriften.My.Resources.Resources.Tipp1
        Me.Glühlampe5.Location = New System.Drawing.Point(579, 349)
        Me.Glühlampe5.Name = "Glühlampe5"
        Me.Glühlampe5.Size = New System.Drawing.Size(32, 31)
        Me.Glühlampe5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Glühlampe5.TabIndex = 281
        Me.Glühlampe5.TabStop = False
        '
        'Auflösung
        '
        Me.Auflösung.Location = New System.Drawing.Point(755, 131)
        Me.Auflösung.Name = "Auflösung"
        Me.Auflösung.Size = New System.Drawing.Size(164, 15)
        Me.Auflösung.TabIndex = 283
        Me.Auflösung.Text = "        "
        Me.Auflösung.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'URL
        '
        Me.URL.AutoSize = True
        Me.URL.BackColor = System.Drawing.SystemColors.Control
        Me.URL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.URL.ForeColor = System.Drawing.Color.Blue
        Me.URL.Location = New System.Drawing.Point(764, 548)
        Me.URL.Name = "URL"
        Me.URL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.URL.Size = New System.Drawing.Size(133, 16)
        Me.URL.TabIndex = 15
        Me.URL.Text = "http://www.fotosoft.example"
        '
        'Link
        '
        Me.Link.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Link.ForeColor = System.Drawing.Color.DarkGreen
        Me.Link.Location = New System.Drawing.Point(761, 516)
        Me.Link.Name = "Link"
        Me.Link.Size = New System.Drawing.Size(138, 33)
        Me.Link.TabIndex = 291
        Me.Link.Text = "Komponente der"
        Me.Link.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 200
        Me.ToolTip1.IsBalloon = True
        '
        'LFM
        '
        Me.LFM.AutoSize = True
        Me.LFM.Location = New System.Drawing.Point(906, 476)
        Me.LFM.Name = "LFM"
        Me.LFM.Size = New System.Drawing.Size(13, 13)
        Me.LFM.TabIndex = 292
        Me.LFM.Text = "0"
        Me.LFM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LFM.Visible = False
        '
        'BildWählenExp_B
        '
        Me.BildWählenExp_B.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.BildWählenExp_B.BackgroundImage = Global.FotoBeschriften.My.Resources.Resources.Brush14
        Me.BildWählenExp_B.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BildWählenExp_B.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.BildWählenExp_B.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BildWählenExp_B.Image = Global.FotoBeschriften.My.Resources.Resources.ButtonCyan
        Me.BildWählenExp_B.Location = New System.Drawing.Point(763, 76)
        Me.BildWählenExp_B.Name = "BildWählenExp_B"
        Me.BildWählenExp_B.Size = New System.Drawing.Size(140, 45)
        Me.BildWählenExp_B.TabIndex = 3
        Me.BildWählenExp_B.Text = "Bild wählen "
        Me.BildWählenExp_B.UseVisualStyleBackColor = False
        '
        'Korrigieren_B
        '
        Me.Korrigieren_B.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Korrigieren_B.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Korrigieren_B.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Korrigieren_B.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Korrigieren_B.Image = Global.FotoBeschriften.My.Resources.Resources.ButtonCyan
        Me.Korrigieren_B.Location = New System.Drawing.Point(773, 233)
        Me.Korrigieren_B.Name = "Korrigieren_B"
        Me.Korrigieren_B.Size = New System.Drawing.Size(119, 24)
        Me.Korrigieren_B.TabIndex = 293
        Me.Korrigieren_B.Text = "Text auswählen"
        Me.Korrigieren_B.UseVisualStyleBackColor = False
        '
        'Bild
        '
        Me.Bild.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Bild.cfont = Nothing
        Me.Bild.Cursor = System.Windows.Forms.Cursors.Cross
        Me.Bild.kcolor = System.Drawing.Color.White
        Me.Bild.Location = New System.Drawing.Point(390, 44)
        Me.Bild.Name = "Bild"
        Me.Bild.Size = New System.Drawing.Size(327, 234)
        Me.Bild.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Bild.TabIndex = 244
        Me.Bild.TabStop = False
        Me.Bild.tcolor = System.Drawing.Color.Black
        Me.Bild.xtext = 0
        Me.Bild.xtextw = 0
        Me.Bild.ytext = 0
        Me.Bild.ytextw = 0
        Me.Bild.ZeigeText = False
        '
        'Rahmen
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(949, 656)
        Me.Controls.Add(Me.Box3D_)
        Me.Controls.Add(Me.BoxUT_)
        Me.Controls.Add(Me.BoxSB_)
        Me.Controls.Add(Me.Korrigieren_B)
        Me.Controls.Add(Me.Anpassung_B)
        Me.Controls.Add(Me.LFM)
        Me.Controls.Add(Me.URL)
        Me.Controls.Add(Me.Link)
        Me.Controls.Add(Me.Auflösung)
        Me.Controls.Add(Me.StileVerwalten_B)
        Me.Controls.Add(Me.Fonts_B)
        Me.Controls.Add(Me.SysInfoListe)
        Me.Controls.Add(Me.Tip)
        Me.Controls.Add(Me.Glühlampe3)
        Me.Controls.Add(Me.Korrektur)
        Me.Controls.Add(Me.Box2D_)
        Me.Controls.Add(Me.Gruppe2)
        Me.Controls.Add(Me.PB)
        Me.Controls.Add(Me.WeitererText_B)
        Me.Controls.Add(Me.Demo_B)
        Me.Controls.Add(Me.Gruppe1)
        Me.Controls.Add(Me.Ausgeben_B)
        Me.Controls.Add(Me.Hinweis)
        Me.Controls.Add(Me.Bild)
        Me.Controls.Add(Me.Gruppe3)
        Me.Controls.Add(Me.Vorschau_B)
        Me.Controls.Add(Me.HS1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.Bildleiste)
        Me.Controls.Add(Me.Glühlampe5)
        Me.Controls.Add(Me.BildWählenExp_B)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Rahmen"
        Me.Gruppe2.ResumeLayout(False)
        Me.Gruppe2.PerformLayout()
        CType(Me.SchnittPos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LANG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KURZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Effektbreite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Textgröße, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PosX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PosY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gruppe3.ResumeLayout(False)
        Me.Gruppe3.PerformLayout()
        CType(Me.Pfeil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DPI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Gruppe1.ResumeLayout(False)
        Me.Gruppe1.PerformLayout()
        CType(Me.Glühlampe4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Glühlampe2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Winkel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Transparenz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Glühlampe1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Glühlampe6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DeltaY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HS1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tip.ResumeLayout(False)
        Me.Tip.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Box3D_.ResumeLayout(False)
        Me.Box3D_.PerformLayout()
        CType(Me.Transparenz3D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Var3D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Farbton3D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Muster3D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bildleiste, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxSB_.ResumeLayout(False)
        Me.BoxSB_.PerformLayout()
        CType(Me.ArrangeSB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RandbreiteSB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TransparenzSB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VarSB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MusterSB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Muster2D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Var2D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Transparenz2D, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Box2D_.ResumeLayout(False)
        Me.Box2D_.PerformLayout()
        CType(Me.Randbreite2D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Glühlampe3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxUT_.ResumeLayout(False)
        Me.BoxUT_.PerformLayout()
        CType(Me.RandbreiteUT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TransparenzUT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VarUT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MusterUT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Glühlampe5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bild, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
