' Fills ListBox1 with system data while the form loads, centred over Rahmen, and titles the form
' in German or English according to deutsch.
Imports System.Management
Imports System.Windows.Forms
Imports Microsoft.VisualBasic

Friend Class SystemInfo
    Inherits System.Windows.Forms.Form

    Private formload As Boolean = True


    Private Sub Info_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
            Try
                ' Centres the form over Rahmen by adding half of the size difference to Rahmen's
                ' position.
                Top = Rahmen.Top + 0.5 * (Rahmen.Height - Height)
                Left = Rahmen.Left + 0.5 * (Rahmen.Width - Width)
                Cursor = Cursors.WaitCursor
                SysInfo(ListBox1)
                SpracheAnpassen()
                ' formload stays True if any earlier step throws.
                formload = False
            Catch ex As Exception
            If deutsch Then
                Kom = "Fehler beim Laden der Form" & vbCrLf & ex.Message
            Else
                Kom = "Error by load form" & vbCrLf & ex.Message
            End If
            MessageBox.Show(Kom, My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
            ' Runs on both the success and the error path, so the wait cursor is cleared either
            ' way.
            Cursor = Cursors.Default
        End Sub

    Private Sub SpracheAnpassen()
            If deutsch Then
                Text = "System-Information"
            Else
                Text = "System information"
            End If
        End Sub

End Class
