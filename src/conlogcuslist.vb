Namespace DiscordCacheViewer
Public Class conlogcuslist
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Try

            changelog.ListBox1.Items.Clear()
            Dim versions As String() = IO.File.ReadAllLines(TextBox1.Text)
            changelog.ListBox1.Items.AddRange(versions)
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
