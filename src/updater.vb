Imports System.Net
Imports System.IO
Imports System.Timers

Namespace DiscordCacheViewer
Public Class updater
    Public Sub checkforupdates()
        Try

            Dim oHttpWebRequest As HttpWebRequest = WebRequest.Create("https://raw.githubusercontent.com/PeldaVia/discordcacheviewer/master/version.txt")
            Dim oHttpWebResponse As HttpWebResponse = oHttpWebRequest.GetResponse
            Dim sr As New StreamReader(oHttpWebResponse.GetResponseStream)
            Dim ver As String = sr.ReadToEnd
            Dim currentver As String = Application.ProductVersion()
            Label3.Text = currentver
            Label5.Text = ver
            If New Version(ver) = New Version(currentver) Then
                Label6.Text = "No updates ready."
                Button2.Enabled = False
            Else
                Label6.Text = "Update ready!"
                Button2.Enabled = True
            End If
            ' This runs after the equality test, so a higher running version disables Button2 even
            ' though the branch above had just enabled it.
            If New Version(currentver) > New Version(ver) Then
                Button2.Enabled = False
                MsgBox("Oh no, your version of this software is higher than reported by Github. Try re-downloading this software.")
                Label6.Text = "Error: Higher Version Number"
            End If
        Catch ex As Exception
            Button2.Enabled = False
            Label6.Text = "Error"
            Label5.Text = "Error"
            MsgBox("Error connecting to Github. Try again later.")
            Me.Close()
        End Try
    End Sub
    Private Sub updater_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Button2 starts disabled so no download can begin before the check has set its state.
        Button2.Enabled = False
        checkforupdates()
        Label3.Text = Application.ProductVersion()
        ' The setting is stored as 1 or 0, not as a Boolean, and any value other than 1 leaves the
        ' box unchecked. Setting Checked here fires CheckBox1_CheckedChanged, which saves the
        ' value again.
        If My.Settings.autocheckupdates = 1 Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        checkforupdates()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim tempdir As String = My.Computer.FileSystem.SpecialDirectories.Temp
        Dim updatelink As String = "https://raw.githubusercontent.com/PeldaVia/discordcacheviewer/master/DiscordCacheViewer.exe"
        Dim startuploc As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonStartup)
        Dim startupstring As String = startuploc + "\"

        ' Each deletion has its own empty handler, so a missing or locked leftover file does not
        ' stop the others from being tried.
        Try
            Try
                My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.Temp + "\dcvtemp.exe")
            Catch ex As Exception
            End Try
            Try
                ' This relative path resolves against the process's current working directory, not
                ' the temp folder.
                My.Computer.FileSystem.DeleteFile("dcvupdater.exe")
            Catch ex As Exception
            End Try
            Try
                My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.Temp + "\dcvupdater.exe")
            Catch ex As Exception
            End Try
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' When Letter is empty, or when no copy sits in the all-users startup folder, the new
        ' executable is opened through the embedded browser instead of being downloaded and run
        ' here.
        If My.Settings.Letter = String.Empty Then
            Me.WebBrowser1.Navigate("https://github.com/PeldaVia/discordcacheviewer/blob/master/DiscordCacheViewer.exe?raw=true")
        Else
            If My.Computer.FileSystem.FileExists(startupstring + "discordcacheviewer.exe") = True Then
                Try
                    Dim updaterurl As String = "https://raw.githubusercontent.com/PeldaVia/discordcacheviewer/master/DiscordCacheViewerUpdater.exe"
                    ' Both the new program and a separate updater go to the temp folder. The
                    ' updater is started, and then this process is killed at once, which skips
                    ' normal form shutdown. A failed download raises an error before anything is
                    ' started.
                    My.Computer.Network.DownloadFile(updatelink, tempdir + "\dcvtemp.exe")
                    My.Computer.Network.DownloadFile(updaterurl, tempdir + "\dcvupdater.exe")
                    System.Diagnostics.Process.Start(tempdir + "\dcvupdater.exe")
                    System.Diagnostics.Process.GetCurrentProcess.Kill()
                Catch ex As Exception
                    MsgBox("Error:  " + ex.Message)
                End Try

            Else

                Me.WebBrowser1.Navigate("https://github.com/PeldaVia/discordcacheviewer/blob/master/DiscordCacheViewer.exe?raw=true")
            End If
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        MsgBox("Forces the software to say a update is avalable.")
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Enables the download whatever the version check found.
        Button2.Enabled = True
        Label6.Text = "Overided - Download Ready!"
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        ' The value is saved on every change, so a toggle persists even if the form later closes
        ' abnormally.
        If CheckBox1.Checked = True Then
            My.Settings.autocheckupdates = 1
            My.Settings.Save()
        Else
            My.Settings.autocheckupdates = 0
            My.Settings.Save()
        End If
    End Sub
End Class
End Namespace
