Namespace DiscordCacheViewer.Tests
''' <summary>Jobs that end the program, each run as a process of its own (Jobs).</summary>
Public Class ProcessJobTests
    ''' <summary>The Startup copy (the all-users Startup folder is "" here) and the marker that
    ''' asks the next start to remove it.</summary>
    Private ReadOnly startup As String = "/discordcacheviewer.exe", marker As String = Path.Combine(Path.GetTempPath(), "dcvdoremstart")

    <Theory>
    <InlineData("exit", "")>
    <InlineData("drive-setup-closed", "This step of setup is required. Exiting. To setup later, just launch DiscordCacheViewer.")>
    <InlineData("tray-exit", "")>
    Public Sub TheJobEndsTheProgram(job As String, said As String)
        Dim output = RunJob(job)
        ' Output must match exactly, with the message text (if any) on its own line. Any extra
        ' line, such as "still running", fails the test, which proves the job ended the process.
        Assert.Equal("shown" & vbLf & If(said = "", "", said & vbLf), output)
    End Sub

    <Fact>
    Public Sub StartWithWindowsCopiesTheProgramToStartupAndBackOnTheNextStart()
        ' Any Startup copy left over is removed so the byte comparison below sees only the file
        ' this job wrote.
        File.Delete(startup)
        ' The copy that each job starts prints to the same output, and "still running" is never said.
        Dim output = RunJob("start-with-windows")
        Assert.StartsWith("shown" & vbLf & "Discord Cache Viewer will now start with Windows." & vbLf & "Discord Cache Viewer will now restart to complete this operation." & vbLf, output)
        Assert.DoesNotContain("still running", output)
        ' The Startup copy is byte for byte the running test executable.
        Assert.Equal(File.ReadAllBytes(TestsExe), File.ReadAllBytes(startup))
        Sample()
        StartupToggleForm.Show()
        ' Back in this process, the Startup copy already exists, so a second start request is
        ' refused.
        Assert.Equal({"Already a startup program."}, Answer(Sub() StartupToggleForm.Button1.PerformClick()))
        output = RunJob("stop-starting-with-windows")
        Assert.StartsWith("shown" & vbLf & "Saved program to your desktop" & vbLf & "Discord Cache Viewer will restart to finish." & vbLf, output)
        Assert.DoesNotContain("still running", output)
        ' Stopping copies the program to the job's own home desktop. It leaves the marker behind
        ' instead of deleting the Startup copy itself.
        Assert.True(File.Exists(Home("stop-starting-with-windows") & "/Desktop/discordcacheviewer.exe"))
        Assert.True(File.Exists(marker))
        ' Showing Form1 here reads the marker, then deletes both the Startup copy and the marker.
        Answer(Sub() Form1.Show())
        Assert.False(File.Exists(startup))
        Assert.False(File.Exists(marker))
        Assert.Equal({"No action taken, Discord Cache Viewer is not a startup program"}, Answer(Sub() StartupToggleForm.Button2.PerformClick()))
    End Sub

    <Fact>
    Public Sub TheExeAloneInAnEmptyFolderStartsAndRemovesTheStartupCopy()
        Dim folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        ' The built program is copied alone into an empty folder, with no test assemblies beside
        ' it, to show it starts on its own.
        File.Copy(Path.GetDirectoryName(TestsExe).Replace("/tests/bin/", "/src/bin/") & "/DiscordCacheViewer.exe", folder & "/DiscordCacheViewer.exe")
        File.WriteAllText(startup, "copy")
        File.WriteAllText(marker, "Do Remove Startup Item")
        Dim start As New ProcessStartInfo("mono", """" & folder & "/DiscordCacheViewer.exe""") With {.UseShellExecute = False}
        start.EnvironmentVariables("HOME") = Home("alone")
        Using running = Process.Start(start)
            Dim waited = Stopwatch.StartNew()
            ' The loop polls every 100 ms and stops when both files are gone, the process exits,
            ' or 20 seconds pass, whichever comes first.
            While (File.Exists(startup) OrElse File.Exists(marker)) AndAlso Not running.HasExited AndAlso waited.ElapsedMilliseconds < 20000
                Threading.Thread.Sleep(100)
            End While
            ' The process must still be alive when the loop ends, so the files were removed by a
            ' running start and not by an exit. It is killed because it would not end by itself.
            Dim started = Not running.HasExited
            If started Then running.Kill()
            Assert.True(started)
        End Using
        Assert.False(File.Exists(startup))
        Assert.False(File.Exists(marker))
    End Sub
End Class
End Namespace
