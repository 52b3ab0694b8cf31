Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Namespace DiscordCacheViewer.Tests
''' <summary>
''' What the tests share: a sample cache of each build where the viewer looks for it, settings back
''' at their defaults, and an answer to each message box that a job opens.
''' </summary>
Public Module Ui
    Public ReadOnly Roaming As String = "/Users/" & Environment.UserName & "/AppData/Roaming/"
    ''' <summary>This assembly where it was built (the test host runs a shadow copy).</summary>
    Public ReadOnly TestsExe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Tests.exe")

    ''' <summary>Settings at their defaults, the drive set up with no letter, and a sample cache:
    ''' stable holds img1 (an image) and data_0 (text), PTB ptb_0, Canary canary_0.</summary>
    Public Sub Sample()
        My.Settings.Reset()
        My.Settings.didiveletter = 1
        My.Settings.autocheckupdates = 0
        If Not Directory.Exists("/users") Then Process.Start("ln", "-s /Users /users").WaitForExit()
        For Each build In {"Discord", "discordptb", "discordcanary"}
            If Directory.Exists(Roaming & build) Then Directory.Delete(Roaming & build, True)
            Directory.CreateDirectory(Roaming & build & "/Cache")
        Next
        File.Copy(Path.Combine(Path.GetDirectoryName(TestsExe), "blank.png"), Roaming & "Discord/Cache/img1")
        File.WriteAllText(Roaming & "Discord/Cache/data_0", "text")
        File.WriteAllText(Roaming & "discordptb/Cache/ptb_0", "text")
        File.WriteAllText(Roaming & "discordcanary/Cache/canary_0", "text")
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            If f IsNot My.Forms.Form1 Then f.Dispose()
        Next
        My.Forms.Form1 = Nothing
    End Sub

    ''' <summary>Runs action and answers each message box it opens with the next of replies ("OK"
    ''' once they run out; a box with no such button is closed); returns the texts of the boxes.</summary>
    Public Function Answer(action As Action, ParamArray replies As String()) As List(Of String)
        Dim seen As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                    Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
                    seen.Add(CStr(box.GetType().GetField("msgbox_text", flags).GetValue(box)))
                    Console.WriteLine(seen.Last())
                    Dim reply = If(seen.Count <= replies.Length, replies(seen.Count - 1), "OK")
                    Dim buttons = CType(box.GetType().GetField("buttons", flags).GetValue(box), Button())
                    Dim button = buttons.FirstOrDefault(Function(b) b IsNot Nothing AndAlso b.Text.Replace("&", "") = reply)
                    If button Is Nothing Then box.Close() Else button.PerformClick()
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>Makes folder the working directory with a drive Q in it, as Mono reads "Q:\..."
    ''' and "Q:/...": Q:/Users/(user)/AppData/Roaming/Discord/Cache holds data_0, and Q:/users
    ''' links to Q:/Users. With windows, a folder named "Q:\Windows\System32\" is there too.
    ''' Returns that Cache folder.</summary>
    Public Function DriveQ(windows As Boolean) As String
        Dim folder = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Dim cache = folder & "/Q:/Users/" & Environment.UserName & "/AppData/Roaming/Discord/Cache"
        Directory.CreateDirectory(cache)
        File.WriteAllText(cache & "/data_0", "text")
        Process.Start("ln", "-s Users """ & folder & "/Q:/users""").WaitForExit()
        Environment.CurrentDirectory = folder
        If windows Then Process.Start("mkdir", "-p 'Q:\Windows\System32\'").WaitForExit()
        Return cache
    End Function

    ''' <summary>Runs job of Jobs as a process of its own, with HOME at Home(job), new, and
    ''' returns what it printed.</summary>
    Public Function RunJob(job As String) As String
        If Directory.Exists(Home(job)) Then Directory.Delete(Home(job), True)
        Directory.CreateDirectory(Home(job) & "/Desktop")
        ' Mono's trust of the stand-in server's CA lives in the user's ~/.config/.mono.
        Directory.CreateDirectory(Home(job) & "/.config")
        Process.Start("ln", "-s """ & Environment.GetEnvironmentVariable("HOME") & "/.config/.mono"" """ & Home(job) & "/.config/.mono""").WaitForExit()
        ' The output goes to a file, since a program that the job starts may hold it open.
        Dim output = Home(job) & "/output"
        Dim start As New ProcessStartInfo("sh", "-c 'exec mono """ & TestsExe & """ " & job & " > """ & output & """'") With {.UseShellExecute = False}
        start.EnvironmentVariables("HOME") = Home(job)
        Using running = Process.Start(start)
            running.WaitForExit()
        End Using
        Return File.ReadAllText(output)
    End Function

    Public Function Home(job As String) As String
        Return Path.Combine(Path.GetTempPath(), "home-" & job)
    End Function

    ''' <summary>Starts a process named Discord, as the stable build's.</summary>
    Public Function RunningDiscord() As Process
        Dim discord = Path.Combine(Path.GetTempPath(), "Discord")
        File.Copy("/bin/sleep", discord, True)
        RunningDiscord = Process.Start(discord, "30")
        Threading.Thread.Sleep(300)
    End Function

    ''' <summary>Answers Form1's save dialog when it opens: saves as name, or cancels when name is
    ''' Nothing. The timer stops once it has answered.</summary>
    Public Function SaveAs(name As String) As Timer
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance, dialog = My.Forms.Form1.SaveFileDialog1
        Dim box = CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(dialog), ComboBox)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                If Not box.Visible Then Return
                timer.Stop()
                If name IsNot Nothing Then box.Text = name
                CType(GetType(FileDialog).GetField(If(name Is Nothing, "cancelButton", "openSaveButton"), flags).GetValue(dialog), Button).PerformClick()
            End Sub
        timer.Start()
        Return timer
    End Function

    ''' <summary>The names Form1's list shows.</summary>
    Public Function Listed() As String()
        Return My.Forms.Form1.ListBox1.Items.Cast(Of String).ToArray()
    End Function
End Module
End Namespace
