Imports System.Reflection

Namespace DiscordCacheViewer.Tests
''' <summary>Settings, the drive letter setup and Focus Change Image.</summary>
Public Class SettingsTests
    <Fact>
    Public Sub SettingsShowsAndStoresTheFourOptions()
        Sample()
        Answer(Sub() Form1.Show())
        My.Settings.SkipParimiter = 0
        My.Settings.exper = 1
        Settings.Show()
        ' The four boxes stand for SkipParimiter, autocheckupdates, exper and lossdiscard, in that
        ' order. exper at 1 is why only the third box starts ticked.
        Assert.Equal({False, False, True, False}, {Settings.CheckBox1.Checked, Settings.CheckBox2.Checked, Settings.CheckBox3.Checked, Settings.CheckBox4.Checked})
        Settings.CheckBox1.Checked = True
        Settings.CheckBox2.Checked = True
        Settings.CheckBox3.Checked = False
        Settings.Button1.PerformClick()
        ' Saving stores each box as 1 or 0, hides ToolStripButton11 because exper is now 0, and
        ' closes Settings.
        Assert.Equal({"1", "1", "0", "0"}, {My.Settings.SkipParimiter, My.Settings.autocheckupdates, My.Settings.exper, My.Settings.lossdiscard})
        Assert.False(Form1.ToolStripButton11.Visible)
        Assert.False(Settings.Visible)
    End Sub

    <Fact>
    Public Sub ResetSettingsRestoresTheDefaultsAndTheToolbar()
        Sample()
        Answer(Sub() Form1.Show())
        My.Settings.exper = 1
        My.Settings.showcopy = 0
        My.Settings.Letter = "Q"
        Form1.ToolStripButton8.Visible = False
        Settings.Show()
        ' Reset sets exper to 0 and showcopy to 1 and empties Letter. It also shows the hidden
        ' copy button again while keeping delete-current hidden.
        Assert.Equal({"Done!"}, Answer(Sub() Settings.Button2.PerformClick()))
        Assert.Equal({"0", "1", ""}, {My.Settings.exper, My.Settings.showcopy, My.Settings.Letter})
        Assert.True(Form1.ToolStripButton8.Visible)
        Assert.False(Form1.ToolStripButton11.Visible)
    End Sub

    <Fact>
    Public Sub EachLinkExplainsItsOption()
        Sample()
        Settings.Show()
        ' OnLinkClicked is not public, so it is invoked by reflection with each label's first link
        ' to raise the click the way a user would.
        Dim click = GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim texts = Answer(
            Sub()
                For Each link In {Settings.LinkLabel1, Settings.LinkLabel2, Settings.LinkLabel3, Settings.LinkLabel4, Settings.LinkLabel5}
                    click.Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
                Next
            End Sub)
        ' Five links give six messages, so one link shows two. The fifth and sixth messages are
        ' the last ones.
        Assert.Equal(6, texts.Count)
        Assert.StartsWith("Prevents the constant nagging", texts(0))
        Assert.StartsWith("This is mostly for people", texts(4))
        Assert.StartsWith("Will keep you up to date", texts(5))
    End Sub

    <Fact>
    Public Sub AutoClearAndStartWithWindowsAskForADriveLetterFirst()
        Sample()
        Answer(Sub() Form1.Show())
        For Each button In {"Button3", "Button4"}
            Settings.Show()
            ' With no drive letter, both Button3 and Button4 show the same request, open
            ' DriveLetterSetup and hide Settings. Each button is looked up by name in
            ' Settings.Controls.
            Assert.Equal({"Inorder to do this, please setup your Drive location."}, Answer(Sub() CType(Settings.Controls(button), Button).PerformClick()))
            Assert.True(DriveLetterSetup.Visible)
            Assert.False(Settings.Visible)
            Answer(Sub() DriveLetterSetup.Button1.PerformClick())
        Next
        ' After the setup window closes, neither auto clear settings nor the startup form has
        ' opened.
        Assert.False(accsettings.Visible)
        Assert.False(StartupToggleForm.Visible)
    End Sub

    <Fact>
    Public Sub DriveLetterSetupRefusesADriveWithoutWindowsAndStoresOneWithIt()
        Sample()
        My.Settings.didiveletter = 0
        Answer(Sub() Form1.Show())
        Assert.True(DriveLetterSetup.Visible)
        ' With didiveletter at 0, Form1's load shows the setup and disables the list until setup
        ' is done.
        Assert.False(Form1.ListBox1.Enabled)
        DriveQ(windows:=False)
        DriveLetterSetup.TextBox1.Text = "Q"
        ' A drive without a Windows install is refused, and the setup stays open.
        Assert.Equal({"That directory has no windows installation!"}, Answer(Sub() DriveLetterSetup.Button1.PerformClick()))
        Assert.True(DriveLetterSetup.Visible)
        DriveQ(windows:=True)
        Assert.Equal({"Setup Done!"}, Answer(Sub() DriveLetterSetup.Button1.PerformClick()))
        ' An accepted drive stores its letter and sets didiveletter to 1, which enables the list
        ' and the toolbar.
        Assert.Equal({"Q", "1"}, {My.Settings.Letter, My.Settings.didiveletter})
        Assert.True(Form1.ListBox1.Enabled)
        Assert.True(Form1.ToolStrip1.Visible)
        Form1.refreshlist()
        ' Once the letter is Q, the list comes from drive Q's cache.
        Assert.Equal({"data_0"}, Listed())
    End Sub

    <Fact>
    Public Sub DriveLetterSetupWithAnEmptyBoxStoresNoLetter()
        Sample()
        My.Settings.didiveletter = 0
        My.Settings.Letter = "Q"
        Answer(Sub() Form1.Show())
        DriveLetterSetup.TextBox1.Text = ""
        Dim texts = Answer(Sub() DriveLetterSetup.Button1.PerformClick())
        ' An empty box clears the stored letter yet still marks setup as done and closes it.
        Assert.StartsWith("No drive letter set", texts.Single())
        Assert.Equal({"", "1"}, {My.Settings.Letter, My.Settings.didiveletter})
        Assert.True(Form1.ListBox1.Enabled)
        Assert.False(DriveLetterSetup.Visible)
    End Sub

    <Fact>
    Public Sub FocusChangeImageRunsItsTimerWhichKeepsThePreviewWithoutUser32()
        Sample()
        Answer(Sub() Form1.Show())
        Form1.ListBox1.SelectedItem = "img1"
        Settings.Show()
        ' CheckBox4 is lossdiscard, and saving with it ticked starts Timer1.
        Settings.CheckBox4.Checked = True
        Settings.Button1.PerformClick()
        Assert.Equal("1", My.Settings.lossdiscard)
        Assert.True(Form1.Timer1.Enabled)
        ' Messages are pumped for 500 ms so that Timer1 gets to tick.
        Dim until = Date.Now.AddMilliseconds(500)
        While Date.Now < until
            Application.DoEvents()
        End While
        ' GetActiveWindow is missing here, so each tick fails before it can drop the preview.
        Assert.NotNull(Form1.image.Image)
        ' Timer2 stays off after those ticks.
        Assert.False(Form1.Timer2.Enabled)
        Form1.image.Image = Nothing
        Settings.Show()
        Settings.CheckBox4.Checked = False
        Settings.Button1.PerformClick()
        ' Turning the option off stops Timer1 and brings back the preview that was cleared just
        ' before.
        Assert.False(Form1.Timer1.Enabled)
        Assert.NotNull(Form1.image.Image)
    End Sub
End Class
End Namespace
