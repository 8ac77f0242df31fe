<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Zelle
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LB = New System.Windows.Forms.Label
        Me.PB = New System.Windows.Forms.PictureBox
        CType(Me.PB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LB
        '
        Me.LB.Location = New System.Drawing.Point(6, 87)
        Me.LB.Name = "LB"
        Me.LB.Size = New System.Drawing.Size(100, 16)
        Me.LB.TabIndex = 3
        Me.LB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PB
        '
        Me.PB.Location = New System.Drawing.Point(6, 10)
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(100, 75)
        Me.PB.TabIndex = 2
        Me.PB.TabStop = False
        '
        'Zelle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Ivory
        Me.Controls.Add(Me.LB)
        Me.Controls.Add(Me.PB)
        Me.Name = "Zelle"
        Me.Size = New System.Drawing.Size(112, 113)
        CType(Me.PB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LB As System.Windows.Forms.Label
    Friend WithEvents PB As System.Windows.Forms.PictureBox

End Class
