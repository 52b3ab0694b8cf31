Namespace DiscordCacheViewer.Tests
''' <summary>
''' Runs one job that ends the process, as a process of its own: ProcessJobTests start this
''' assembly with the job's name and read what it prints.
''' </summary>
Public Module Jobs
    Public Sub Main(args As String())
        ' With no arguments Main does nothing, so a job runs only when ProcessJobTests pass its
        ' name.
        If args.Length = 0 Then Return
        Sample()
        ' This is set before Form1 shows so that Form1's load opens the drive letter setup, which
        ' the job then closes.
        If args(0) = "drive-setup-closed" Then My.Settings.didiveletter = 0
        Answer(Sub() Form1.Show())
        ' "shown" marks that Form1 has loaded. "still running" is printed only if a job returns
        ' without ending the process, and the tests check that it never appears.
        Console.WriteLine("shown")
        Select Case args(0)
            Case "exit"
                Answer(Sub() Form1.ToolStripButton5.PerformClick())
            Case "drive-setup-closed"
                Answer(Sub() DriveLetterSetup.Close())
            Case "tray-exit"
                clearhandler.Show()
                clearhandler.ToolStripMenuItem4.PerformClick()
            Case "start-with-windows", "stop-starting-with-windows"
                ' The startup and download jobs set the letter Q first, because without a drive
                ' letter these actions take another path.
                My.Settings.Letter = "Q"
                Settings.Show()
                Settings.Button4.PerformClick()
                Answer(Sub() If args(0) = "start-with-windows" Then StartupToggleForm.Button1.PerformClick() Else StartupToggleForm.Button2.PerformClick())
            Case "update-download"
                My.Settings.Letter = "Q"
                Answer(Sub() Form1.ToolStripButton6.PerformClick())
                updater.Button3.PerformClick()
                Answer(Sub() updater.Button2.PerformClick())
            Case "popup-download"
                My.Settings.Letter = "Q"
                updatepopupcheck.Show()
                Answer(Sub() updatepopupcheck.Button1.PerformClick())
        End Select
        Console.WriteLine("still running")
    End Sub
End Module
End Namespace
