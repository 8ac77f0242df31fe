<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Auskunft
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Auskunft))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PW = New System.Windows.Forms.TextBox()
        Me.Ok = New System.Windows.Forms.Button()
        Me.Code = New System.Windows.Forms.TextBox()
        Me.L1 = New System.Windows.Forms.TextBox()
        Me.L2 = New System.Windows.Forms.TextBox()
        Me.L3 = New System.Windows.Forms.TextBox()
        Me.L4 = New System.Windows.Forms.TextBox()
        Me.Verwenden_B = New System.Windows.Forms.Button()
        Me.Beenden = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(34, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Passwort"
        '
        'PW
        '
        Me.PW.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PW.Location = New System.Drawing.Point(108, 31)
        Me.PW.Name = "PW"
        Me.PW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PW.Size = New System.Drawing.Size(187, 22)
        Me.PW.TabIndex = 1
        '
        'Ok
        '
        Me.Ok.Image = CType(resources.GetObject("Ok.Image"), System.Drawing.Image)
        Me.Ok.Location = New System.Drawing.Point(322, 28)
        Me.Ok.Name = "Ok"
        Me.Ok.Size = New System.Drawing.Size(37, 25)
        Me.Ok.TabIndex = 9
        Me.Ok.Text = "Ok"
        Me.Ok.UseVisualStyleBackColor = True
        '
        'Code
        '
        Me.Code.BackColor = System.Drawing.SystemColors.Control
        Me.Code.Enabled = False
        Me.Code.Location = New System.Drawing.Point(108, 80)
        Me.Code.Name = "Code"
        Me.Code.Size = New System.Drawing.Size(76, 20)
        Me.Code.TabIndex = 10
        '
        'L1
        '
        Me.L1.BackColor = System.Drawing.SystemColors.Control
        Me.L1.Enabled = False
        Me.L1.Location = New System.Drawing.Point(108, 115)
        Me.L1.Name = "L1"
        Me.L1.Size = New System.Drawing.Size(233, 20)
        Me.L1.TabIndex = 11
        '
        'L2
        '
        Me.L2.BackColor = System.Drawing.SystemColors.Control
        Me.L2.Enabled = False
        Me.L2.Location = New System.Drawing.Point(108, 141)
        Me.L2.Name = "L2"
        Me.L2.Size = New System.Drawing.Size(233, 20)
        Me.L2.TabIndex = 12
        '
        'L3
        '
        Me.L3.BackColor = System.Drawing.SystemColors.Control
        Me.L3.Enabled = False
        Me.L3.Location = New System.Drawing.Point(108, 167)
        Me.L3.Name = "L3"
        Me.L3.Size = New System.Drawing.Size(233, 20)
        Me.L3.TabIndex = 13
        '
        'L4
        '
        Me.L4.BackColor = System.Drawing.SystemColors.Control
        Me.L4.Enabled = False
        Me.L4.Location = New System.Drawing.Point(108, 193)
        Me.L4.Name = "L4"
        Me.L4.Size = New System.Drawing.Size(233, 20)
        Me.L4.TabIndex = 14
        '
        'Verwenden_B
        '
        Me.Verwenden_B.Image = CType(resources.GetObject("Verwenden_B.Image"), System.Drawing.Image)
        Me.Verwenden_B.Location = New System.Drawing.Point(239, 77)
        Me.Verwenden_B.Name = "Verwenden_B"
        Me.Verwenden_B.Size = New System.Drawing.Size(120, 25)
        Me.Verwenden_B.TabIndex = 15
        Me.Verwenden_B.Text = "Verwenden"
        Me.Verwenden_B.UseVisualStyleBackColor = True
        '
        'Beenden
        '
        Me.Beenden.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Beenden.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Beenden.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Beenden.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Beenden.Image = CType(resources.GetObject("Beenden.Image"), System.Drawing.Image)
        Me.Beenden.Location = New System.Drawing.Point(239, 244)
        Me.Beenden.Name = "Beenden"
        Me.Beenden.Size = New System.Drawing.Size(120, 24)
        Me.Beenden.TabIndex = 27
        Me.Beenden.Text = "Beenden"
        Me.Beenden.UseVisualStyleBackColor = False
        '
        'Auskunft
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(404, 300)
        Me.ControlBox = False
        Me.Controls.Add(Me.Beenden)
        Me.Controls.Add(Me.Verwenden_B)
        Me.Controls.Add(Me.L4)
        Me.Controls.Add(Me.L3)
        Me.Controls.Add(Me.L2)
        Me.Controls.Add(Me.L1)
        Me.Controls.Add(Me.Code)
        Me.Controls.Add(Me.Ok)
        Me.Controls.Add(Me.PW)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Auskunft"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Auskunft"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PW As System.Windows.Forms.TextBox
    Friend WithEvents Ok As System.Windows.Forms.Button
    Friend WithEvents Code As System.Windows.Forms.TextBox
    Friend WithEvents L1 As System.Windows.Forms.TextBox
    Friend WithEvents L2 As System.Windows.Forms.TextBox
    Friend WithEvents L3 As System.Windows.Forms.TextBox
    Friend WithEvents L4 As System.Windows.Forms.TextBox
    Friend WithEvents Verwenden_B As System.Windows.Forms.Button
    Friend WithEvents Beenden As System.Windows.Forms.Button
End Class
