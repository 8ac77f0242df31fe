Public Class Zelle

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' All cell sizes come from shared values, so every cell gets the same layout.
        Width = WZelle
        Height = HZelle
        PB.Width = WPic
        PB.Height = HPic
        PB.Left = PADPAN
        PB.Top = PADPAN
        LB.Left = PADPAN
        LB.Top = HPic + 8                       'fixer Wert für Höhe der picturebox
        LB.Height = HLab
        ' The label takes the picture width, so the centred caption sits under the thumbnail.
        LB.Width = PB.Width
        LB.Font = New System.Drawing.Font(LB.Font.Name, FSize)

    End Sub

End Class
