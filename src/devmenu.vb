Namespace DiscordCacheViewer
''' <summary>
''' Developer tools, opened by Form1's Developer Menu button after it sets isdeveloper to 1.
''' </summary>
Public Class devmenu
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        conlogs.Show()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        conlogcuslist.Show()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        conlogcuslistlogs.Show()
    End Sub
End Class
End Namespace
