Namespace DiscordCacheViewer
Public Class conlogcuslist
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try

            changelog.ListBox1.Items.Clear()
            Dim textbox1t = TextBox1.Text
            Dim descdesc As String() = IO.File.ReadAllLines(textbox1t)
            changelog.ListBox1.Items.AddRange(descdesc)
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub Conlogcuslist_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If My.Settings.isdeveloper = 1 Then

        Else
            Me.Close()
        End If

    End Sub
End Class
End Namespace
