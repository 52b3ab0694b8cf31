Namespace DiscordCacheViewer.Tests
''' <summary>Auto clear: its settings, the hidden tray handler and its clearing.</summary>
Public Class AutoClearTests
    <Fact>
    Public Sub SaveLoadsTheTrayHandlerWhenOnAndClosesItWhenOff()
        Sample()
        accsettings.Show()
        accsettings.CheckBox1.Checked = True
        accsettings.CheckBox7.Checked = True
        ' The settings are compared as text ("1", "0"), so the numbers the forms assign are read
        ' back as strings.
        Assert.Equal({"Saved"}, Answer(Sub() accsettings.Button1.PerformClick()))
        Assert.Equal({"1", "0", "1", "1"}, {My.Settings.autoclear, My.Settings.acskipopennot, My.Settings.acskiperror, My.Settings.notifclearsuc})
        ' The instance is kept in a variable because touching clearhandler after it is disposed
        ' would give a fresh default instance, and the IsDisposed check below would then test the
        ' wrong form.
        Dim handler = clearhandler
        Assert.True(handler.NotifyIcon1.Visible)
        Assert.True(handler.Timer1.Enabled)
        ' The timer interval is in milliseconds, so 3,600,000 makes it fire once an hour.
        Assert.Equal(3600000, handler.Timer1.Interval)
        ' The handler works only from the tray: its icon is visible while its own window stays
        ' hidden.
        Assert.False(handler.Visible)
        accsettings.Show()
        Assert.True(accsettings.CheckBox1.Checked)
        accsettings.CheckBox1.Checked = False
        Answer(Sub() accsettings.Button1.PerformClick())
        ' Saving with auto clear unticked disposes the handler rather than just hiding it.
        Assert.True(handler.IsDisposed)
    End Sub

    <Fact>
    Public Sub ResetRestoresTheDefaults()
        Sample()
        My.Settings.autoclear = 1
        My.Settings.acskiperror = 0
        accsettings.Show()
        Assert.Equal({"Settings Reset"}, Answer(Sub() accsettings.Button2.PerformClick()))
        ' Reset sets autoclear back to 0 and acskiperror back to 1, even though acskiperror was 0
        ' beforehand. It also reloads the boxes of the window that is already open.
        Assert.Equal({"0", "1", "0"}, {My.Settings.autoclear, My.Settings.acskiperror, My.Settings.notifclearsuc})
        Assert.False(accsettings.CheckBox1.Checked)
        Assert.True(accsettings.CheckBox6.Checked)
    End Sub

    <Fact>
    Public Sub LoadStartsTheHandlerWhoseTrayMenuOpensTheWindows()
        Sample()
        My.Settings.autoclear = 1
        ' With autoclear at 1, loading Form1 alone starts the tray handler; no settings window is
        ' involved.
        Answer(Sub() Form1.Show())
        Assert.True(clearhandler.NotifyIcon1.Visible)
        Assert.False(clearhandler.Visible)
        ' Form1 is hidden first so that the first tray item visibly reopens it.
        Form1.Hide()
        clearhandler.ToolStripMenuItem1.PerformClick()
        Assert.True(Form1.Visible)
        clearhandler.ToolStripMenuItem2.PerformClick()
        Assert.True(Settings.Visible)
    End Sub

    <Fact>
    Public Sub ClearNowEmptiesTheCacheUnlessDiscordRuns()
        Sample()
        Dim cache = DriveQ(windows:=False)
        ' The letter Q points the clear at the drive's cache, which holds one file and no Windows
        ' install.
        My.Settings.Letter = "Q"
        My.Settings.notifclearsuc = 1
        My.Settings.acskipopennot = 1
        Answer(Sub() Form1.Show())
        clearhandler.Show()
        clearhandler.Hide()
        Using running = RunningDiscord()
            ' A Discord process is running and acskipopennot is 1, so the clear is skipped and a
            ' balloon explains why. The process is killed inside the Using so it cannot outlive
            ' the test.
            clearhandler.ToolStripMenuItem3.PerformClick()
            running.Kill()
        End Using
        Assert.Equal("Clearing was skipped because Discord is open.", clearhandler.NotifyIcon1.BalloonTipText)
        Assert.Single(Directory.GetFiles(cache))
        ' Once the process has ended, the same item empties the cache and shows the success
        ' balloon because notifclearsuc is 1. Form1's list is then empty as well.
        clearhandler.ToolStripMenuItem3.PerformClick()
        Assert.Equal("Discord Cache has been cleared.", clearhandler.NotifyIcon1.BalloonTipText)
        Assert.Empty(Directory.GetFiles(cache))
        Assert.Empty(Listed())
    End Sub
End Class
End Namespace
