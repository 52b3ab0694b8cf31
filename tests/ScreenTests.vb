Namespace DiscordCacheViewer.Tests
''' <summary>The screens that Settings and the developer button open.</summary>
Public Class ScreenTests
    <Fact>
    Public Sub SelectDiscordBuildStoresTheBuildsAndListsTheirFiles()
        Sample()
        Answer(Sub() Form1.Show())
        Settings.Show()
        ' Button6 opens dcbuildchs, where Stable is ticked because dcstable starts at 1.
        Settings.Button6.PerformClick()
        Assert.True(dcbuildchs.CheckBox1.Checked)
        dcbuildchs.CheckBox1.Checked = False
        dcbuildchs.CheckBox2.Checked = True
        dcbuildchs.CheckBox3.Checked = True
        ' Saving calls Form1.refreshlist, so the list then holds only the ptb and canary cache
        ' files, in that order.
        dcbuildchs.Button1.PerformClick()
        Assert.Equal({"0", "1", "1"}, {My.Settings.dcstable, My.Settings.dcptb, My.Settings.dcanary})
        Assert.Equal({"ptb_0", "canary_0"}, Listed())
    End Sub

    <Fact>
    Public Sub HideToolbarOptionsStoresAndHidesTheUntickedButtons()
        Sample()
        Answer(Sub() Form1.Show())
        Settings.Show()
        ' Button7 opens htbb. The unticked copy and exit boxes are stored as 0, save stays 1, and
        ' the matching toolbar buttons hide straight away.
        Settings.Button7.PerformClick()
        htbb.CheckBox2.Checked = False
        htbb.CheckBox8.Checked = False
        htbb.Button1.PerformClick()
        Assert.Equal({"0", "0", "1"}, {My.Settings.showcopy, My.Settings.showexit, My.Settings.showsave})
        Assert.False(Form1.ToolStripButton8.Visible)
        Assert.False(Form1.ToolStripButton5.Visible)
        Assert.True(Form1.ToolStripButton7.Visible)
    End Sub

    <Fact>
    Public Sub DeveloperToolsLoadTheChangelogFromFilesOnlyForADeveloper()
        Sample()
        Dim list = Path.GetTempFileName(), log = Path.GetTempFileName()
        File.WriteAllLines(list, {"1.0.0", "0.9.0"})
        File.WriteAllText(log, "First release")
        conlogcuslist.Show()
        ' Before developer mode is on, showing conlogcuslist leaves it hidden.
        Assert.False(conlogcuslist.Visible)
        Answer(Sub() Form1.Show())
        Form1.ToolStripButton10.PerformClick()
        Assert.Equal("1", My.Settings.isdeveloper)
        devmenu.Button2.PerformClick()
        conlogcuslist.TextBox1.Text = list
        ' Loading a list file fills changelog's list with each line of the file, in order.
        conlogcuslist.Button1.PerformClick()
        Assert.Equal({"1.0.0", "0.9.0"}, changelog.ListBox1.Items.Cast(Of String))
        devmenu.Button3.PerformClick()
        conlogcuslistlogs.TextBox1.Text = log
        conlogcuslistlogs.Button1.PerformClick()
        Assert.Equal("First release", changelog.RichTextBox1.Text)
        ' With isdeveloper back at 0, opening conlogcuslistlogs again leaves it hidden, so the
        ' flag is checked on each open.
        My.Settings.isdeveloper = 0
        devmenu.Button3.PerformClick()
        Assert.False(conlogcuslistlogs.Visible)
    End Sub
End Class
End Namespace
