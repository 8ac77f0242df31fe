<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Zwischenablage
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Zwischenablage))
        Me.VB = New FotoBeschriften.Verzeichnisbaum()
        Me.Abbruch = New System.Windows.Forms.Button()
        Me.Ok = New System.Windows.Forms.Button()
        Me.Dateiname = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Hinweis = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'VB
        '
        Me.VB.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.VB.deutsch = True
        Me.VB.gefunden = False
        Me.VB.Location = New System.Drawing.Point(34, 98)
        Me.VB.Name = "VB"
        Me.VB.pathOk = True
        Me.VB.Size = New System.Drawing.Size(280, 206)
        Me.VB.TabIndex = 9
        Me.VB.treefehler = ""
        Me.VB.treepath = Nothing
        Me.VB.treeuser = False
        '
        'Abbruch
        '
        Me.Abbruch.Image = CType(resources.GetObject("Abbruch.Image"), System.Drawing.Image)
        Me.Abbruch.Location = New System.Drawing.Point(343, 275)
        Me.Abbruch.Name = "Abbruch"
        Me.Abbruch.Size = New System.Drawing.Size(120, 25)
        Me.Abbruch.TabIndex = 11
        Me.Abbruch.Text = "Abbruch"
        Me.Abbruch.UseVisualStyleBackColor = True
        '
        'Ok
        '
        Me.Ok.Image = CType(resources.GetObject("Ok.Image"), System.Drawing.Image)
        Me.Ok.Location = New System.Drawing.Point(343, 309)
        Me.Ok.Name = "Ok"
        Me.Ok.Size = New System.Drawing.Size(120, 25)
        Me.Ok.TabIndex = 12
        Me.Ok.Text = "Ok"
        Me.Ok.UseVisualStyleBackColor = True
        '
        'Dateiname
        '
        Me.Dateiname.AcceptsReturn = True
        Me.Dateiname.BackColor = System.Drawing.SystemColors.Window
        Me.Dateiname.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Dateiname.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Dateiname.Location = New System.Drawing.Point(137, 312)
        Me.Dateiname.MaxLength = 48
        Me.Dateiname.Name = "Dateiname"
        Me.Dateiname.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Dateiname.Size = New System.Drawing.Size(173, 20)
        Me.Dateiname.TabIndex = 10
        Me.Dateiname.Text = "fname"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(31, 307)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(104, 28)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Dateiname"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Hinweis
        '
        Me.Hinweis.AutoSize = True
        Me.Hinweis.Location = New System.Drawing.Point(53, 41)
        Me.Hinweis.Name = "Hinweis"
        Me.Hinweis.Size = New System.Drawing.Size(44, 13)
        Me.Hinweis.TabIndex = 13
        Me.Hinweis.Text = "Hinweis"
        '
        'Zwischenablage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(502, 361)
        Me.Controls.Add(Me.Hinweis)
        Me.Controls.Add(Me.VB)
        Me.Controls.Add(Me.Abbruch)
        Me.Controls.Add(Me.Ok)
        Me.Controls.Add(Me.Dateiname)
        Me.Controls.Add(Me.Label3)
        Me.Name = "Zwischenablage"
        Me.ShowInTaskbar = False
        Me.Text = "Zwischenablage"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents VB As FotoBeschriften.Verzeichnisbaum
    Friend WithEvents Abbruch As System.Windows.Forms.Button
    Friend WithEvents Ok As System.Windows.Forms.Button
    Public WithEvents Dateiname As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Hinweis As System.Windows.Forms.Label
End Class
