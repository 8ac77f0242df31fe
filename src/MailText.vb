''' <summary>
''' Shown when automatic mail creation failed: on load it sets the label to a German or English
''' notice according to the deutsch flag and titles the window with the application title; Ok closes
''' it.
''' </summary>
Public Class MailText

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'wird beim Laden der Form ausgeführt
        If deutsch = True Then
            Label1.Text = "Die automatische Erzeugung der Mail ist fehlgeschlagen!" & vbNewLine & _
                "Senden Sie bitte folgenden Mailtext extern an autor@beispiel.example"
        Else
            Label1.Text = "The automatic generation of the mail failed!" & vbNewLine & _
                "Send please the following mail externally to autor@beispiel.example"
        End If
        ' The window caption comes from the assembly's title, so it stays the same whichever
        ' language is chosen.
        Me.Text = My.Application.Info.Title
    End Sub

    Private Sub Ok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ok.Click
        Me.Close()
    End Sub
End Class
