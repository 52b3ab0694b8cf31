Namespace DiscordCacheViewer
Public Class updatepopupcheck
    ''' <summary>
    ''' Closes the dialog without changing any files.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears leftover update files, then either opens the download page in the embedded browser
    ''' or, when the fixed-name Startup copy exists, downloads the new executable and updater to the
    ''' temp folder, starts the updater and exits.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim temppath As String = My.Computer.FileSystem.SpecialDirectories.Temp
        Dim updateurl As String = "https://raw.downloads.example/discordcacheviewer/master/DiscordCacheViewer.exe"
        Dim startuploc As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonStartup)
        Dim startupstring = startuploc & "\"
        Try
            ' Each delete has its own Try so one missing file does not stop the others. The bare
            ' dcvupdater.exe is resolved against the current working directory.
            Try
                My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.Temp & "\dcvtemp.exe")
            Catch ex As Exception
            End Try
            Try
                My.Computer.FileSystem.DeleteFile("dcvupdater.exe")
            Catch ex As Exception
            End Try
            Try
                My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.Temp & "\dcvupdater.exe")
            Catch ex As Exception
            End Try
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' An empty Letter setting sends the user to the browser download and skips the Startup
        ' check altogether.
        If My.Settings.Letter = String.Empty Then
            WebBrowser1.Navigate("https://code.example/discordcacheviewer/blob/master/DiscordCacheViewer.exe?raw=true")
            Exit Sub
        End If

        If My.Computer.FileSystem.FileExists(startupstring & "discordcacheviewer.exe") Then
            Try
                Dim updaterurl As String = "https://raw.downloads.example/discordcacheviewer/master/DiscordCacheViewerUpdater.exe"
                ' Both downloads finish before the updater starts. DownloadFile without overwrite
                ' throws if the target exists, which the deletes above prevent; any failure is
                ' shown and this process keeps running.
                My.Computer.Network.DownloadFile(updateurl, temppath & "\dcvtemp.exe")
                My.Computer.Network.DownloadFile(updaterurl, temppath & "\dcvupdater.exe")
                Process.Start(temppath & "\dcvupdater.exe")
                Process.GetCurrentProcess().Kill()
            Catch ex As Exception
                MsgBox("Error:  " & ex.Message)
            End Try
        Else
            WebBrowser1.Navigate("https://code.example/discordcacheviewer/blob/master/DiscordCacheViewer.exe?raw=true")
        End If

    End Sub

    ''' <summary>
    ''' Removes the same three leftovers on load. Each delete is guarded by an existence check, but
    ''' they share one Try, so an error stops the later deletes and shows its message.
    ''' </summary>
    Private Sub updatepopupcheck_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.SpecialDirectories.Temp & "\dcvtemp.exe") Then
                My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.Temp & "\dcvtemp.exe")
            End If
            If My.Computer.FileSystem.FileExists("dcvupdater.exe") Then
                My.Computer.FileSystem.DeleteFile("dcvupdater.exe")
            End If
            If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.SpecialDirectories.Temp & "\dcvupdater.exe") Then
                My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.Temp & "\dcvupdater.exe")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
End Namespace
