Namespace DiscordCacheViewer
Public Class conlogcuslistlogs
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try
            changelog.RichTextBox1.Clear()
            changelog.RichTextBox1.Text = IO.File.ReadAllText(TextBox1.Text)
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Conlogcuslistlogs_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If My.Settings.isdeveloper = 1 Then

        Else
            Me.Close()
        End If

    End Sub
End Class
End Namespace
