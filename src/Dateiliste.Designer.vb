<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dateiliste
    Inherits System.Windows.Forms.UserControl

    'UserControl1 überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dateiliste))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.TV = New System.Windows.Forms.TreeView
        Me.Dateien = New System.Windows.Forms.ListBox
        Me.Pfeile = New System.Windows.Forms.PictureBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.Pfeile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 15)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TV)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Dateien)
        Me.SplitContainer1.Size = New System.Drawing.Size(327, 215)
        Me.SplitContainer1.SplitterDistance = 178
        Me.SplitContainer1.TabIndex = 0
        Me.SplitContainer1.TabStop = False
        '
        'TV
        '
        Me.TV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TV.Location = New System.Drawing.Point(0, 0)
        Me.TV.Name = "TV"
        Me.TV.Size = New System.Drawing.Size(178, 215)
        Me.TV.TabIndex = 1
        '
        'Dateien
        '
        Me.Dateien.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Dateien.FormattingEnabled = True
        Me.Dateien.Location = New System.Drawing.Point(0, 0)
        Me.Dateien.Name = "Dateien"
        Me.Dateien.Size = New System.Drawing.Size(145, 215)
        Me.Dateien.Sorted = True
        Me.Dateien.TabIndex = 0
        '
        'Pfeile
        '
        Me.Pfeile.Image = My.Resources.Resources.Doppelpfeil
        Me.Pfeile.Location = New System.Drawing.Point(167, 0)
        Me.Pfeile.Name = "Pfeile"
        Me.Pfeile.Size = New System.Drawing.Size(25, 15)
        Me.Pfeile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Pfeile.TabIndex = 286
        Me.Pfeile.TabStop = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Ordner1.bmp")
        Me.ImageList1.Images.SetKeyName(1, "Open.bmp")
        Me.ImageList1.Images.SetKeyName(2, "OrangeBall.GIF")
        Me.ImageList1.Images.SetKeyName(3, "Music.GIF")
        Me.ImageList1.Images.SetKeyName(4, "Save.bmp")
        Me.ImageList1.Images.SetKeyName(5, "Boss.bmp")
        '
        'Dateiliste
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Info
        Me.Controls.Add(Me.Pfeile)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Location = New System.Drawing.Point(0, 50)
        Me.Name = "Dateiliste"
        Me.Size = New System.Drawing.Size(327, 230)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.Pfeile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TV As System.Windows.Forms.TreeView
    Friend WithEvents Dateien As System.Windows.Forms.ListBox
    Friend WithEvents Pfeile As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

End Class
