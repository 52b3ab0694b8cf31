Imports System.IO
Imports System.Text

Namespace DiscordCacheViewer
Public Class StartupToggleForm
    ''' <summary>
    ''' Copies the running executable into the all-users Startup folder under the fixed name
    ''' discordcacheviewer.exe. It then starts that copy, saves the setting and ends this process,
    ''' so the app carries on from the Startup copy.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' The trailing backslash lets the file name be appended directly below.
        Dim startupstring = Environment.GetFolderPath(Environment.SpecialFolder.CommonStartup) & "\"
        Dim currentpath As String = My.Application.Info.DirectoryPath
        Dim exfilename As String = Path.GetFileNameWithoutExtension(Application.ExecutablePath)
        ' The path is rebuilt from the application folder and the executable's base name, always
        ' with a .exe extension.
        Dim exlocation = currentpath & "\" & exfilename & ".exe"

        ' The startup state is judged only by whether the fixed-name file exists in the Startup
        ' folder; Button2 uses the same test.
        If My.Computer.FileSystem.FileExists(startupstring & "discordcacheviewer.exe") Then
            MsgBox("Already a startup program.")
            Exit Sub
        End If

        Try
            My.Computer.FileSystem.CopyFile(exlocation, startupstring & "discordcacheviewer.exe")
            MsgBox("Discord Cache Viewer will now start with Windows.")
            MsgBox("Discord Cache Viewer will now restart to complete this operation.")
            Process.Start(startupstring & "discordcacheviewer.exe")
            ' The setting is saved only after the copy and the launch succeed; an exception in
            ' either skips it and shows its message instead.
            My.Settings.dostartiwithwin = 1
            My.Settings.Save()
            ' Kill ends the process at once without normal shutdown, so Save has to come before
            ' it.
            Process.GetCurrentProcess().Kill()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Undoes Button1: copies the Startup file to the Desktop, starts that copy, clears the setting
    ''' and writes a marker file to the temp folder before ending this process.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Dim startupstring = Environment.GetFolderPath(Environment.SpecialFolder.CommonStartup) & "\"

        Dim sb As New StringBuilder

        Try
            ' Leftovers from an earlier run are removed first, and every failure, such as a
            ' missing file, is ignored. CopyFile without overwrite throws if the Desktop file
            ' already exists.
            Try
                My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.Desktop & "\discordcacheviewer.exe")
            Catch ex As Exception
            End Try
            Try
                My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.Temp & "\dcvdoremstart")
            Catch ex As Exception
            End Try
        Catch ex As Exception
        End Try

        If My.Computer.FileSystem.FileExists(startupstring & "discordcacheviewer.exe") Then
            Try
                My.Computer.FileSystem.CopyFile(startupstring & "discordcacheviewer.exe", My.Computer.FileSystem.SpecialDirectories.Desktop & "\discordcacheviewer.exe")
                MsgBox("Saved program to your desktop")
                MsgBox("Discord Cache Viewer will restart to finish.")
                Process.Start(My.Computer.FileSystem.SpecialDirectories.Desktop & "\discordcacheviewer.exe")
                ' The setting and marker are written only after the Desktop copy has been started;
                ' a failure before this point leaves both unchanged.
                My.Settings.dostartiwithwin = 0
                My.Settings.Save()
                sb.AppendLine("Do Remove Startup Item")
                ' The marker holds the single line "Do Remove Startup Item"; the Startup copy
                ' itself is not deleted in this method.
                File.WriteAllText(My.Computer.FileSystem.SpecialDirectories.Temp & "\dcvdoremstart", sb.ToString)
                Process.GetCurrentProcess().Kill()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            MsgBox("No action taken, Discord Cache Viewer is not a startup program")
        End If

    End Sub

    Private Sub StartupToggleForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
End Namespace
