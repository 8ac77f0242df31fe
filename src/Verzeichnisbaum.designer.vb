<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Verzeichnisbaum
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Verzeichnisbaum))
        Me.TV = New System.Windows.Forms.TreeView()
        Me.Pfad = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'TV
        '
        Me.TV.Location = New System.Drawing.Point(3, 0)
        Me.TV.Name = "TV"
        Me.TV.Size = New System.Drawing.Size(207, 164)
        Me.TV.TabIndex = 216
        '
        'Pfad
        '
        Me.Pfad.AcceptsReturn = True
        Me.Pfad.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Pfad.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pfad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pfad.Location = New System.Drawing.Point(50, 180)
        Me.Pfad.MaxLength = 48
        Me.Pfad.Name = "Pfad"
        Me.Pfad.ReadOnly = True
        Me.Pfad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pfad.Size = New System.Drawing.Size(225, 20)
        Me.Pfad.TabIndex = 214
        Me.Pfad.TabStop = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(0, 182)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(104, 25)
        Me.Label1.TabIndex = 215
        Me.Label1.Text = "Pfad"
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
        'Verzeichnisbaum
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Info
        Me.Controls.Add(Me.TV)
        Me.Controls.Add(Me.Pfad)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Verzeichnisbaum"
        Me.Size = New System.Drawing.Size(277, 201)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TV As System.Windows.Forms.TreeView
    Public WithEvents Pfad As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
