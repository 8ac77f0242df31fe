<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TextAusrichtung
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
        Me.Bild = New FotoBeschriften.PictureBoxPlus.MyPictureBoxVb()
        CType(Me.Bild, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Bild
        '
        Me.Bild.BackColor = System.Drawing.SystemColors.Window
        Me.Bild.cfont = Nothing
        Me.Bild.Cursor = System.Windows.Forms.Cursors.Cross
        Me.Bild.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Bild.kcolor = System.Drawing.Color.White
        Me.Bild.Location = New System.Drawing.Point(0, 0)
        Me.Bild.Name = "Bild"
        Me.Bild.Size = New System.Drawing.Size(268, 94)
        Me.Bild.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Bild.TabIndex = 245
        Me.Bild.TabStop = False
        Me.Bild.tcolor = System.Drawing.Color.Black
        Me.Bild.xtext = 0
        Me.Bild.xtextw = 0
        Me.Bild.ytext = 0
        Me.Bild.ytextw = 0
        Me.Bild.ZeigeText = False
        '
        'TextAusrichtung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(268, 94)
        Me.Controls.Add(Me.Bild)
        Me.Name = "TestAusrichtung"
        Me.Text = "TestAusrichtung"
        CType(Me.Bild, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Bild As PictureBoxPlus.MyPictureBoxVb
End Class
