Namespace DiscordCacheViewer.Tests
''' <summary>The update, feature-switch and changelog jobs against the stand-in web server
''' (stubs/server), which must be running.</summary>
Public Class ServerTests
    Implements IDisposable

    ''' <summary>
    ''' The served files sit four folders above the test bin folder, under stubs/server/files. Tests
    ''' change them only through Serve.
    ''' </summary>
    Private ReadOnly served As String = Path.GetFullPath(Path.GetDirectoryName(TestsExe) & "/../../../../stubs/server/files/")
    ''' <summary>
    ''' This holds the original bytes of each file a test touched, with Nothing meaning the file did
    ''' not exist. Dispose puts them back.
    ''' </summary>
    Private ReadOnly originals As New Dictionary(Of String, Byte())

    ''' <summary>Serves text as name until the test ends; Nothing serves no such file.</summary>
    Private Sub Serve(name As String, text As String)
        ' Only the first Serve for a name records its original, so serving the same name twice
        ' still restores the state from before the test.
        If Not originals.ContainsKey(name) Then originals(name) = If(File.Exists(served & name), File.ReadAllBytes(served & name), Nothing)
        If text Is Nothing Then File.Delete(served & name) Else File.WriteAllText(served & name, text)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each original In originals
            ' xUnit calls Dispose after each test. Files that were absent are deleted again, and
            ' the rest get their old bytes back.
            If original.Value Is Nothing Then File.Delete(served & original.Key) Else File.WriteAllBytes(served & original.Key, original.Value)
        Next
    End Sub

    <Fact>
    Public Sub LaunchCheckOffersANewerVersionAndCanBeTurnedOff()
        ' A newer build that holds the running version in its number.
        Serve("version.txt", "1.0.0.1")
        Sample()
        My.Settings.autocheckupdates = 1
        ' Answering Yes opens updatepopupcheck, which shows the running version in Label3 and the
        ' served one in Label5.
        Assert.Equal({"A New version Is ready to be downloaded, ready to download?"}, Answer(Sub() Form1.Show(), "Yes"))
        Assert.True(updatepopupcheck.Visible)
        Assert.Equal({"1.0.0", "1.0.0.1"}, {updatepopupcheck.Label3.Text, updatepopupcheck.Label5.Text})
        Sample()
        My.Settings.autocheckupdates = 1
        ' Answering No to the offer brings a question about turning the launch check off.
        ' Answering Yes to that stores autocheckupdates as 0.
        Dim texts = Answer(Sub() Form1.Show(), "No", "Yes")
        Assert.Equal({"A New version Is ready to be downloaded, ready to download?", "Want to disable this program from checking for updates on launch?", "Disabled! It can be re-enabled in settings."}, texts)
        Assert.Equal("0", My.Settings.autocheckupdates)
    End Sub

    <Fact>
    Public Sub LaunchCheckIsSilentOnTheRunningVersionAndGivesTheReasonWhenOff()
        Sample()
        My.Settings.autocheckupdates = 1
        ' When the served version equals the running one, the launch check shows nothing.
        Assert.Empty(Answer(Sub() Form1.Show()))
        Serve("remsettings/update/allowed", "0")
        Sample()
        My.Settings.autocheckupdates = 1
        ' A served switch of "0" replaces the check with a message giving the reason.
        Assert.Equal({"The update feature is turned off for now."}, Answer(Sub() Form1.Show()))
    End Sub

    <Fact>
    Public Sub EachToolbarSwitchOtherThanOneGivesItsReasonInstead()
        ' The feature names are listed in the same order as the buttons clicked below (2 reload, 3
        ' clear cache, 4 about, 6 update, 7 save, 8 copy, 9 changelog, 11 delete current). That
        ' way the nth message names the nth button's feature.
        Dim features = {"reloadcache", "clearcache", "about", "update", "save", "copy", "changelog", "delcurrent"}
        For Each feature In features
            Serve("remsettings/" & feature & "/allowed", "0")
        Next
        Sample()
        ' exper is set to 1 so the delete-current button takes part; with exper at 0 Form1 hides
        ' that button.
        My.Settings.exper = 1
        Answer(Sub() Form1.Show())
        Form1.ListBox1.SelectedItem = "img1"
        File.WriteAllText(Roaming & "Discord/Cache/data_1", "text")
        Dim dialog = SaveAs(Nothing)
        Dim texts = Answer(
            Sub()
                For Each button In {Form1.ToolStripButton2, Form1.ToolStripButton3, Form1.ToolStripButton4, Form1.ToolStripButton6, Form1.ToolStripButton7, Form1.ToolStripButton8, Form1.ToolStripButton9, Form1.ToolStripButton11}
                    button.PerformClick()
                Next
            End Sub)
        Assert.Equal(features.Select(Function(f) "The " & f & " feature is turned off for now."), texts)
        ' Nothing was reloaded or deleted: data_1 is not listed and img1 is still there.
        Assert.Equal({"data_0", "img1"}, Listed().OrderBy(Function(n) n))
        Assert.False(about.Visible OrElse updater.Visible OrElse changelog.Visible)
        ' The save dialog still opened even though the save switch is off.
        Assert.True(dialog.Enabled, "the save dialog opened")
        dialog.Dispose()
    End Sub

    <Fact>
    Public Sub ASwitchThatCannotBeReadStillRunsTheAction()
        Serve("remsettings/reloadcache/allowed", Nothing)
        Sample()
        Answer(Sub() Form1.Show())
        File.WriteAllText(Roaming & "Discord/Cache/data_1", "text")
        ' With the switch file removed, the switch cannot be read, so reload runs with no message
        ' and lists the new file.
        Assert.Empty(Answer(Sub() Form1.ToolStripButton2.PerformClick()))
        Assert.Contains("data_1", Listed())
    End Sub

    <Fact>
    Public Sub UpdateWindowComparesTheVersionsAndKeepsTheLaunchCheckSetting()
        Sample()
        Answer(Sub() Form1.Show())
        Assert.Empty(Answer(Sub() Form1.ToolStripButton6.PerformClick()))
        ' Label3 shows the running version, Label5 the served version and Label6 the status. Equal
        ' versions leave the download button off.
        Assert.Equal({"1.0.0", "1.0.0", "No updates ready."}, {updater.Label3.Text, updater.Label5.Text, updater.Label6.Text})
        Assert.False(updater.Button2.Enabled)
        Serve("version.txt", "1.0.0.1")
        updater.Button1.PerformClick()
        Assert.Equal({"1.0.0.1", "Update ready!"}, {updater.Label5.Text, updater.Label6.Text})
        Assert.True(updater.Button2.Enabled)
        Serve("version.txt", "0.1.0")
        ' A served version lower than the running one shows an error, sets the status label and
        ' turns the download off.
        Assert.Equal({"Oh no, your version of this software is higher than reported by Github. Try re-downloading this software."}, Answer(Sub() updater.Button1.PerformClick()))
        Assert.Equal("Error: Higher Version Number", updater.Label6.Text)
        Assert.False(updater.Button2.Enabled)
        ' Button3 turns the download button back on, even after that error.
        updater.Button3.PerformClick()
        Assert.True(updater.Button2.Enabled)
        ' Ticking CheckBox1 stores autocheckupdates at once; no save button is needed.
        updater.CheckBox1.Checked = True
        Assert.Equal("1", My.Settings.autocheckupdates)
        ' With no drive letter the download goes to the hidden browser, which does nothing here.
        Dim download = Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "dcvtemp.exe")
        File.Delete(download)
        Assert.Empty(Answer(Sub() updater.Button2.PerformClick()))
        Assert.False(File.Exists(download))
    End Sub

    <Theory>
    <InlineData("update-download")>
    <InlineData("popup-download")>
    Public Sub DownloadFetchesTheProgramAndTheUpdaterIntoTemp(job As String)
        Dim temp = My.Computer.FileSystem.SpecialDirectories.Temp
        ' A file is placed at the root path that ProcessJobTests use for the Startup copy, and the
        ' Finally block deletes it again.
        File.Copy(TestsExe, "/discordcacheviewer.exe", True)
        File.Delete(temp & "/dcvtemp.exe")
        File.Delete(temp & "/dcvupdater.exe")
        Try
            Dim output = RunJob(job)
            Assert.Equal(File.ReadAllBytes(served & "DiscordCacheViewer.exe"), File.ReadAllBytes(temp & "/dcvtemp.exe"))
            Assert.Equal(File.ReadAllBytes(served & "DiscordCacheViewerUpdater.exe"), File.ReadAllBytes(temp & "/dcvupdater.exe"))
            ' The output is only "shown", so the download ends the process before "still running"
            ' is printed.
            Assert.Equal("shown" & vbLf, output)
        Finally
            File.Delete("/discordcacheviewer.exe")
            ' pkill ends the updater the job left running, matched by name in its command line.
            Process.Start("pkill", "-f dcvupdater.exe").WaitForExit()
        End Try
    End Sub

    <Fact>
    Public Sub UpdatePopupRemovesLeftoverDownloadsAndNoCloses()
        Sample()
        Dim temp = My.Computer.FileSystem.SpecialDirectories.Temp
        File.WriteAllText(temp & "/dcvtemp.exe", "old")
        File.WriteAllText(temp & "/dcvupdater.exe", "old")
        updatepopupcheck.Show()
        ' Simply showing the popup deletes both leftover downloads.
        Assert.False(File.Exists(temp & "/dcvtemp.exe") OrElse File.Exists(temp & "/dcvupdater.exe"))
        updatepopupcheck.Button2.PerformClick()
        Assert.False(updatepopupcheck.Visible)
    End Sub

    <Fact>
    Public Sub ChangelogListsTheVersionsAndShowsTheSelectedLog()
        Sample()
        Answer(Sub() Form1.Show())
        Assert.Empty(Answer(Sub() Form1.ToolStripButton9.PerformClick()))
        Assert.Equal({"1.0.0", "0.9.0"}, changelog.ListBox1.Items.Cast(Of String))
        changelog.ListBox1.SelectedItem = "1.0.0"
        Assert.Equal(File.ReadAllText(served & "changelog/1.0.0/log"), changelog.RichTextBox1.Text)
        ' Selecting a version downloads its log, and the progress lines appear in the conlogs
        ' window.
        Assert.Contains("Downloading log..." & Environment.NewLine & "Done", conlogs.TextBox1.Text)
        ' The toolbar and the view images button show for 1.0.0. Selecting 0.9.0 hides that
        ' button.
        Assert.True(changelog.ToolStrip1.Visible AndAlso changelog.ToolStripButton1.Visible)
        changelog.ListBox1.SelectedItem = "0.9.0"
        Assert.False(changelog.ToolStripButton1.Visible)
    End Sub

    <Fact>
    Public Sub ViewImagesShowsTheSelectedImageUntilItsWindowCloses()
        Sample()
        Assert.Empty(Answer(Sub() changelog.Show()))
        changelog.ListBox1.SelectedItem = "1.0.0"
        changelog.ToolStripButton1.PerformClick()
        Assert.Equal({"screenshot.png"}, changelogimages.ListBox1.Items.Cast(Of String))
        ' While the images window is open, the version list is disabled.
        Assert.False(changelog.ListBox1.Enabled)
        Dim saved = Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "screenshot.png")
        changelogimages.ListBox1.SelectedItem = "screenshot.png"
        Assert.Equal(File.ReadAllBytes(served & "changelog/1.0.0/imgs/screenshot.png"), File.ReadAllBytes(saved))
        ' ImageLocation uses a backslash before the file name, unlike the temp path built here.
        Assert.Equal(saved.Replace("/screenshot", "\screenshot"), changelogimages.image.ImageLocation)
        changelogimages.Close()
        ' Closing the images window deletes the temporary image and enables the version list
        ' again.
        Assert.False(File.Exists(saved))
        Assert.True(changelog.ListBox1.Enabled)
    End Sub

    <Fact>
    Public Sub AVersionWithNoLogSaysSoAndHidesTheToolbar()
        Sample()
        Assert.Empty(Answer(Sub() changelog.Show()))
        changelog.ListBox1.SelectedItem = "1.0.0"
        ' The added 0.1.0 has no log on the server.
        changelog.ListBox1.Items.Add("0.1.0")
        Dim texts = Answer(Sub() changelog.ListBox1.SelectedItem = "0.1.0")
        Assert.StartsWith("Hmm, there does not seem to be any log file for this entry.", texts.Single())
        Assert.False(changelog.ToolStrip1.Visible)
    End Sub
End Class
End Namespace
