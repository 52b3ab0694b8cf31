' Shows the images of the version selected in the changelog form. Load disables that form's
' version list, and Closing re-enables it, so the version stays the same while this form is open.
' Choosing a name downloads that version's imgs/<name> to a temp file of the same name and shows
' it in the image control.
Namespace DiscordCacheViewer
Public Class changelogimages

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        Try
            ' The URL joins the changelog form's selected version with the name selected in this
            ' list.
            Dim targeti As String = "https://raw.githubusercontent.com/PeldaVia/discordcacheviewer/master/changelog/" + changelog.ListBox1.SelectedItem.ToString() + "/imgs/" + ListBox1.SelectedItem.ToString
            Dim savedi As String = My.Computer.FileSystem.SpecialDirectories.Temp + "\" + ListBox1.SelectedItem.ToString
            Try
                ' An existing copy is removed first because DownloadFile with no overwrite
                ' argument throws when the target already exists. Failures show a message only
                ' when isdeveloper is 1.
                My.Computer.FileSystem.DeleteFile(savedi)

            Catch ex As Exception
                If My.Settings.isdeveloper = 1 Then
                    MsgBox(ex.Message)
                End If


            End Try
            My.Computer.Network.DownloadFile(targeti, savedi)
            ' Any download error is swallowed by the outer catch, which leaves the previous image
            ' shown.
            image.ImageLocation = savedi
        Catch ex As Exception

        End Try

    End Sub

    Private Sub changelogimages_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Only the file for the current selection is deleted. With no selection, ToString
            ' throws, nothing is deleted, and the re-enable below still runs because it sits
            ' outside the Try.
            Dim savedi As String = My.Computer.FileSystem.SpecialDirectories.Temp + "\" + ListBox1.SelectedItem.ToString
            My.Computer.FileSystem.DeleteFile(savedi)
        Catch ex As Exception
            If My.Settings.isdeveloper = 1 Then
                MsgBox(ex.Message)
            End If
        End Try
        changelog.ListBox1.Enabled = True
    End Sub

    Private Sub Changelogimages_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DiscordCacheViewer.changelog.ListBox1.Enabled = False
    End Sub
End Class
End Namespace
