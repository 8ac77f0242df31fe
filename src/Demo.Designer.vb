<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Demo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Demo))
        Me.Schließen = New System.Windows.Forms.Button()
        Me.Bild = New System.Windows.Forms.PictureBox()
        CType(Me.Bild, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Schließen
        '
        Me.Schließen.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Schließen.Cursor = System.Windows.Forms.Cursors.Default
        Me.Schließen.Font = New System.Drawing.Font("Marlett", 15.6!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Schließen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Schließen.Location = New System.Drawing.Point(517, 466)
        Me.Schließen.Name = "Schließen"
        Me.Schließen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Schließen.Size = New System.Drawing.Size(25, 25)
        Me.Schließen.TabIndex = 2
        Me.Schließen.Text = "6"
        Me.Schließen.UseVisualStyleBackColor = False
        '
        'Bild
        '
        Me.Bild.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Bild.Image = Global.FotoBeschriften.My.Resources.Resources.Demobild
        Me.Bild.Location = New System.Drawing.Point(0, 0)
        Me.Bild.Name = "Bild"
        Me.Bild.Size = New System.Drawing.Size(774, 554)
        Me.Bild.TabIndex = 1
        Me.Bild.TabStop = False
        '
        'Demo
        '
        Me.AcceptButton = Me.Schließen
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(774, 554)
        Me.Controls.Add(Me.Schließen)
        Me.Controls.Add(Me.Bild)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "Demo"
        Me.ShowInTaskbar = False
        Me.Text = "Demo"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.Bild, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Bild As System.Windows.Forms.PictureBox
    Public WithEvents Schließen As System.Windows.Forms.Button
End Class
