Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Namespace DiscordCacheViewer.Tests
''' <summary>
''' What the tests share: a sample cache of each build where the viewer looks for it, settings back
''' at their defaults, and an answer to each message box that a job opens.
''' </summary>
Public Module Ui
    Public ReadOnly Roaming As String = "/Users/" & Environment.UserName & "/AppData/Roaming/"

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
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "blank.png"), Roaming & "Discord/Cache/img1")
        File.WriteAllText(Roaming & "Discord/Cache/data_0", "text")
        File.WriteAllText(Roaming & "discordptb/Cache/ptb_0", "text")
        File.WriteAllText(Roaming & "discordcanary/Cache/canary_0", "text")
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            If f IsNot My.Forms.Form1 Then f.Dispose()
        Next
        My.Forms.Form1 = Nothing
    End Sub

    ''' <summary>Runs action and answers each message box it opens with the next of replies ("OK"
    ''' once they run out); returns the texts of the boxes.</summary>
    Public Function Answer(action As Action, ParamArray replies As String()) As List(Of String)
        Dim seen As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                    Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
                    seen.Add(CStr(box.GetType().GetField("msgbox_text", flags).GetValue(box)))
                    Dim reply = If(seen.Count <= replies.Length, replies(seen.Count - 1), "OK")
                    Dim buttons = CType(box.GetType().GetField("buttons", flags).GetValue(box), Button())
                    buttons.First(Function(b) b IsNot Nothing AndAlso b.Text.Replace("&", "") = reply).PerformClick()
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

    ''' <summary>The names Form1's list shows.</summary>
    Public Function Listed() As String()
        Return My.Forms.Form1.ListBox1.Items.Cast(Of String).ToArray()
    End Function
End Module
End Namespace
