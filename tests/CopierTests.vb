Namespace DiscordCacheViewer.Tests
''' <summary>The console cache copier, run as a process with HOME at a sample home.</summary>
Public Class CopierTests
    ''' <summary>
    ''' Each test gets its own home, named by a fresh GUID under the temp folder, so copies from one
    ''' test never show up in another.
    ''' </summary>
    Private ReadOnly home As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
    Private ReadOnly cache As String = home & "/.config/discord/Cache/"
    Private ReadOnly copies As String = home & "/Desktop/DiscordCache/"

    Private Function RunCopier() As String
        ' The copier's path comes from the tests' own path by swapping the bin folder and the file
        ' name, so both projects must be built side by side.
        Dim copier = TestsExe.Replace("/tests/bin/", "/CacheCopier/bin/").Replace("Tests.exe", "CacheCopier.exe")
        Dim start As New ProcessStartInfo("mono", """" & copier & """") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardInput = True}
        start.EnvironmentVariables("HOME") = home
        Using running = Process.Start(start)
            ' Standard input is closed so any console read in the copier gets end of input instead
            ' of waiting. Output is read to the end before WaitForExit so a full pipe cannot stall
            ' the child.
            running.StandardInput.Close()
            Dim output = running.StandardOutput.ReadToEnd()
            running.WaitForExit()
            Return output
        End Using
    End Function

    <Fact>
    Public Sub CopiesEachCachedFileToTheDesktopAsPng()
        Directory.CreateDirectory(cache)
        ' The cached names have no extension. Each copy gets ".png" added to its name, and its
        ' content stays the same.
        File.WriteAllText(cache & "f_000001", "one")
        File.WriteAllText(cache & "data_0", "two")
        Dim output = RunCopier()
        Assert.Contains("Reading: 'f_000001'" & vbLf, output)
        Assert.Contains("Reading: 'data_0'" & vbLf, output)
        Assert.Contains("========================================" & vbLf & "Finished! You can close this window now." & vbLf, output)
        Assert.Equal("one", File.ReadAllText(copies & "f_000001.png"))
        Assert.Equal("two", File.ReadAllText(copies & "data_0.png"))
    End Sub

    <Fact>
    Public Sub ASecondRunKeepsTheFirstCopies()
        Directory.CreateDirectory(cache)
        File.WriteAllText(cache & "f_000001", "one")
        RunCopier()
        File.WriteAllText(cache & "f_000001", "changed")
        File.WriteAllText(cache & "f_000002", "two")
        RunCopier()
        ' On the second run the existing f_000001.png still holds "one" even though its source
        ' changed, while the new f_000002 is copied.
        Assert.Equal("one", File.ReadAllText(copies & "f_000001.png"))
        Assert.Equal("two", File.ReadAllText(copies & "f_000002.png"))
    End Sub
End Class
End Namespace
