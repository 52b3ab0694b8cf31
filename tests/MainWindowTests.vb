Namespace DiscordCacheViewer.Tests
''' <summary>Form1's jobs on the sample cache. Each feature switch runs its action, whether the
''' stand-in server answers "1" or no server answers.</summary>
Public Class MainWindowTests
    ''' <summary>Form1 on the sample cache with img1 previewed; returns the messages shown.</summary>
    Private Function Shown() As List(Of String)
        Sample()
        Answer(Sub() Form1.Show())
        Return Answer(Sub() Form1.ListBox1.SelectedItem = "img1")
    End Function

    <Fact>
    Public Sub PreviewShowsAnImageAndReportsAnEntryThatIsNone()
        Assert.Empty(Shown())
        Assert.NotNull(Form1.image.Image)
        Dim texts = Answer(Sub() Form1.ListBox1.SelectedItem = "data_0")
        ' Mono's loader gives no "Parameter is not valid." for such data, so its message is shown.
        Assert.Equal({"Not enough memory to complete operation [GDI+ status: OutOfMemory]"}, texts)
    End Sub

    <Fact>
    Public Sub SaveCopiesTheEntryToTheChosenNameAsPng()
        Shown()
        Dim target = Path.Combine(Path.GetTempPath(), "saved" & Guid.NewGuid().ToString("N"))
        SaveAs(target)
        Dim texts = Answer(Sub() Form1.ToolStripButton7.PerformClick())
        Assert.Equal({"Saved!"}, texts)
        ' Mono's dialog adds the filter's ".png" to the typed name before the handler adds its own.
        Dim saved = Directory.GetFiles(Path.GetTempPath(), Path.GetFileName(target) & "*").Single()
        Assert.Equal(target & ".png.png", saved)
        Assert.Equal(File.ReadAllBytes(Roaming & "Discord/Cache/img1"), File.ReadAllBytes(saved))
    End Sub

    <Fact>
    Public Sub CopyPutsTheTempCopyOnTheClipboardAndReportsAnEarlierCopy()
        Shown()
        Dim copy = Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "img1.png")
        File.Delete(copy)
        Assert.Equal({"Copied!"}, Answer(Sub() Form1.ToolStripButton8.PerformClick()))
        Assert.Equal({copy.Replace("/img1", "\img1")}, CType(Clipboard.GetData(DataFormats.FileDrop), String()))
        ' Mono words "already exists" otherwise than the text copy matches to replace the copy, so
        ' here the second copy reports the error and keeps the earlier copy.
        File.WriteAllText(copy, "old")
        Assert.Equal({"Could not create file """ & copy & """. File already exists."}, Answer(Sub() Form1.ToolStripButton8.PerformClick()))
        Assert.Equal("old", File.ReadAllText(copy))
    End Sub

    <Fact>
    Public Sub DeleteCurrentRemovesTheEntryAndItsFile()
        Shown()
        My.Settings.exper = 1
        Assert.Empty(Answer(Sub() Form1.ToolStripButton11.PerformClick()))
        Assert.Equal({"data_0"}, Listed())
        Assert.False(File.Exists(Roaming & "Discord/Cache/img1"))
        ' With no preview shown, and from the drive that the letter names.
        Dim cache = DriveQ(windows:=False)
        My.Settings.Letter = "Q"
        Form1.refreshlist()
        Answer(Sub() Form1.ListBox1.SelectedItem = "data_0")
        Assert.Empty(Answer(Sub() Form1.ToolStripButton11.PerformClick()))
        Assert.Empty(Directory.GetFiles(cache))
    End Sub

    <Fact>
    Public Sub ClearCacheEmptiesEachEnabledBuildAndReloads()
        Shown()
        My.Settings.dcptb = 1
        Dim texts = Answer(Sub() Form1.ToolStripButton3.PerformClick())
        Assert.Equal("Cleared the cache of Discord Stable.", texts(0))
        Assert.Empty(Directory.GetFiles(Roaming & "Discord/Cache"))
        Assert.Empty(Directory.GetFiles(Roaming & "discordptb/Cache"))
        Assert.Empty(Listed())
    End Sub

    <Fact>
    Public Sub ClearCacheIsRefusedWhileTheBuildRuns()
        Shown()
        Using running = RunningDiscord()
            Try
                Assert.Equal({"Please close Discord to clear the cache."}, Answer(Sub() Form1.ToolStripButton3.PerformClick()))
            Finally
                running.Kill()
            End Try
        End Using
        Assert.Equal(2, Directory.GetFiles(Roaming & "Discord/Cache").Length)
    End Sub

    <Fact>
    Public Sub ReloadListsNewFilesAndExitWithAutoClearOnlyHides()
        Shown()
        File.WriteAllText(Roaming & "Discord/Cache/data_1", "text")
        Form1.ToolStripButton2.PerformClick()
        Assert.Contains("data_1", Listed())
        My.Settings.autoclear = 1
        Form1.ToolStripButton5.PerformClick()
        Assert.False(Form1.Visible)
        Assert.False(Form1.IsDisposed)
    End Sub
End Class
End Namespace
