<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BildAusgeben
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents Dateiname As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BildAusgeben))
        Me.Dateiname = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Abbruch = New System.Windows.Forms.Button()
        Me.Ok = New System.Windows.Forms.Button()
        Me.Option1 = New System.Windows.Forms.RadioButton()
        Me.Option3 = New System.Windows.Forms.RadioButton()
        Me.Option2 = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.KorrDatWrite = New System.Windows.Forms.CheckBox()
        Me.Glühlampe1 = New System.Windows.Forms.PictureBox()
        Me.Tip = New System.Windows.Forms.Panel()
        Me.TB = New System.Windows.Forms.TextBox()
        Me.VB = New FotoBeschriften.Verzeichnisbaum()
        CType(Me.Glühlampe1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tip.SuspendLayout()
        Me.SuspendLayout()
        '
        'Dateiname
        '
        Me.Dateiname.AcceptsReturn = True
        Me.Dateiname.BackColor = System.Drawing.SystemColors.Window
        Me.Dateiname.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Dateiname.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Dateiname.Location = New System.Drawing.Point(185, 399)
        Me.Dateiname.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Dateiname.MaxLength = 48
        Me.Dateiname.Name = "Dateiname"
        Me.Dateiname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Dateiname.Size = New System.Drawing.Size(229, 22)
        Me.Dateiname.TabIndex = 5
        Me.Dateiname.Text = "fname"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(44, 393)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(139, 34)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Dateiname"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(539, 182)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(141, 138)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Label2"
        '
        'Abbruch
        '
        Me.Abbruch.Image = CType(resources.GetObject("Abbruch.Image"), System.Drawing.Image)
        Me.Abbruch.Location = New System.Drawing.Point(460, 353)
        Me.Abbruch.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Abbruch.Name = "Abbruch"
        Me.Abbruch.Size = New System.Drawing.Size(160, 31)
        Me.Abbruch.TabIndex = 6
        Me.Abbruch.Text = "Abbruch"
        Me.Abbruch.UseVisualStyleBackColor = True
        '
        'Ok
        '
        Me.Ok.Image = CType(resources.GetObject("Ok.Image"), System.Drawing.Image)
        Me.Ok.Location = New System.Drawing.Point(460, 395)
        Me.Ok.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Ok.Name = "Ok"
        Me.Ok.Size = New System.Drawing.Size(160, 31)
        Me.Ok.TabIndex = 7
        Me.Ok.Text = "Ok"
        Me.Ok.UseVisualStyleBackColor = True
        '
        'Option1
        '
        Me.Option1.AutoSize = True
        Me.Option1.Checked = True
        Me.Option1.Location = New System.Drawing.Point(72, 25)
        Me.Option1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Option1.Name = "Option1"
        Me.Option1.Size = New System.Drawing.Size(275, 21)
        Me.Option1.TabIndex = 0
        Me.Option1.TabStop = True
        Me.Option1.Text = "Ausgabepfad und Dateiname festlegen"
        Me.Option1.UseVisualStyleBackColor = True
        '
        'Option3
        '
        Me.Option3.AutoSize = True
        Me.Option3.Location = New System.Drawing.Point(72, 82)
        Me.Option3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Option3.Name = "Option3"
        Me.Option3.Size = New System.Drawing.Size(204, 21)
        Me.Option3.TabIndex = 2
        Me.Option3.Text = "Originaldatei überschreiben"
        Me.Option3.UseVisualStyleBackColor = True
        '
        'Option2
        '
        Me.Option2.AutoSize = True
        Me.Option2.Location = New System.Drawing.Point(72, 53)
        Me.Option2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Option2.Name = "Option2"
        Me.Option2.Size = New System.Drawing.Size(209, 21)
        Me.Option2.TabIndex = 1
        Me.Option2.Text = "Ausgabepfad = Eingabepfad"
        Me.Option2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(359, 182)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(51, 17)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Label1"
        '
        'KorrDatWrite
        '
        Me.KorrDatWrite.AutoSize = True
        Me.KorrDatWrite.Location = New System.Drawing.Point(388, 26)
        Me.KorrDatWrite.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.KorrDatWrite.Name = "KorrDatWrite"
        Me.KorrDatWrite.Size = New System.Drawing.Size(184, 21)
        Me.KorrDatWrite.TabIndex = 3
        Me.KorrDatWrite.Text = "Korrekturdatei erzeugen"
        Me.KorrDatWrite.UseVisualStyleBackColor = True
        '
        'Glühlampe1
        '
        Me.Glühlampe1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Glühlampe1.Image = Global.FotoBeschriften.My.Resources.Resources.Tipp1
        Me.Glühlampe1.Location = New System.Drawing.Point(460, 54)
        Me.Glühlampe1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Glühlampe1.Name = "Glühlampe1"
        Me.Glühlampe1.Size = New System.Drawing.Size(57, 49)
        Me.Glühlampe1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Glühlampe1.TabIndex = 280
        Me.Glühlampe1.TabStop = False
        '
        'Tip
        '
        Me.Tip.BackColor = System.Drawing.Color.Ivory
        Me.Tip.Controls.Add(Me.TB)
        Me.Tip.Location = New System.Drawing.Point(429, 226)
        Me.Tip.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Tip.Name = "Tip"
        Me.Tip.Size = New System.Drawing.Size(124, 94)
        Me.Tip.TabIndex = 281
        Me.Tip.Visible = False
        '
        'TB
        '
        Me.TB.BackColor = System.Drawing.Color.Ivory
        Me.TB.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB.ForeColor = System.Drawing.Color.CadetBlue
        Me.TB.Location = New System.Drawing.Point(44, 21)
        Me.TB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TB.Multiline = True
        Me.TB.Name = "TB"
        Me.TB.Size = New System.Drawing.Size(347, 214)
        Me.TB.TabIndex = 1
        Me.TB.TabStop = False
        '
        'VB
        '
        Me.VB.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.VB.deutsch = True
        Me.VB.gefunden = False
        Me.VB.Location = New System.Drawing.Point(48, 135)
        Me.VB.Margin = New System.Windows.Forms.Padding(5, 5, 5, 5)
        Me.VB.Name = "VB"
        Me.VB.pathOk = True
        Me.VB.Size = New System.Drawing.Size(373, 254)
        Me.VB.TabIndex = 4
        Me.VB.treefehler = ""
        Me.VB.treepath = Nothing
        Me.VB.treeuser = False
        '
        'BildAusgeben
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(683, 457)
        Me.ControlBox = False
        Me.Controls.Add(Me.Tip)
        Me.Controls.Add(Me.Glühlampe1)
        Me.Controls.Add(Me.KorrDatWrite)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Option2)
        Me.Controls.Add(Me.Option3)
        Me.Controls.Add(Me.Option1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.VB)
        Me.Controls.Add(Me.Abbruch)
        Me.Controls.Add(Me.Ok)
        Me.Controls.Add(Me.Dateiname)
        Me.Controls.Add(Me.Label3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BildAusgeben"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Bild ausgeben"
        CType(Me.Glühlampe1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tip.ResumeLayout(False)
        Me.Tip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Abbruch As System.Windows.Forms.Button
    Friend WithEvents Ok As System.Windows.Forms.Button
    Friend WithEvents VB As FotoBeschriften.Verzeichnisbaum
    Friend WithEvents Option1 As System.Windows.Forms.RadioButton
    Friend WithEvents Option3 As System.Windows.Forms.RadioButton
    Friend WithEvents Option2 As System.Windows.Forms.RadioButton
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents KorrDatWrite As System.Windows.Forms.CheckBox
    Public WithEvents Glühlampe1 As System.Windows.Forms.PictureBox
    Friend WithEvents Tip As System.Windows.Forms.Panel
    Friend WithEvents TB As System.Windows.Forms.TextBox
End Class
