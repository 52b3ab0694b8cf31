Imports System.ComponentModel

Namespace DiscordCacheViewer
Public Class clearhandler
    Sub doclear()
        If My.Settings.dcstable = 1 Then
            Try
                Dim procs = Process.GetProcessesByName("Discord")
                If procs.Count > 0 Then
                    If My.Settings.acskipopennot = 1 Then
                        NotifyIcon1.BalloonTipTitle = "Discord Cache Viewer"
                        NotifyIcon1.BalloonTipText = "Clearing was skipped because Discord is open."
                        NotifyIcon1.ShowBalloonTip(90000)
                    End If
                Else


                    If My.Settings.Letter = String.Empty Then
                        Form1.image.Image = Nothing
                        Dim usernamecurrent As String
                        usernamecurrent = SystemInformation.UserName
                        Dim discordpath As String
                        discordpath = My.Settings.Letter & "/Users/" & usernamecurrent & "/AppData/Roaming/Discord/"
                        IO.Directory.Delete(discordpath & "Cache", True)
                        My.Computer.FileSystem.CreateDirectory(discordpath & "Cache")
                        Form1.refreshlist()
                    Else
                        Dim usernamecurrent As String
                        usernamecurrent = SystemInformation.UserName
                        Dim discordpath As String
                        discordpath = My.Settings.Letter & ":/Users/" & usernamecurrent & "/AppData/Roaming/Discord/"
                        IO.Directory.Delete(discordpath & "Cache", True)
                        My.Computer.FileSystem.CreateDirectory(discordpath & "Cache")
                        Form1.refreshlist()
                        If My.Settings.notifclearsuc = 1 Then
                            NotifyIcon1.BalloonTipTitle = "Discord Cache Viewer"
                            NotifyIcon1.BalloonTipText = "Discord Cache has been cleared."
                            Form1.refreshlist()
                            NotifyIcon1.ShowBalloonTip(90000)
                        End If
                    End If
                End If

            Catch ex As Exception
                If My.Settings.acskiperror = 1 Then
                    NotifyIcon1.BalloonTipTitle = "Discord Cache Viewer"
                    NotifyIcon1.BalloonTipText = "An Error Occured when clearing:  " + ex.Message
                    NotifyIcon1.ShowBalloonTip(90000)
                End If
            End Try
        End If

        If My.Settings.dcptb = 1 Then
            Try
                Dim procs = Process.GetProcessesByName("DiscordPTB")
                If procs.Count > 0 Then
                    If My.Settings.acskipopennot = 1 Then
                        NotifyIcon1.BalloonTipTitle = "Discord Cache Viewer"
                        NotifyIcon1.BalloonTipText = "Clearing was skipped because Discord PTB is open."
                        NotifyIcon1.ShowBalloonTip(90000)
                    End If
                Else
                    If My.Settings.Letter = String.Empty Then
                        Form1.image.Image = Nothing
                        Dim usernamecurrent As String
                        usernamecurrent = SystemInformation.UserName
                        Dim discordpath As String
                        discordpath = My.Settings.Letter & "/Users/" & usernamecurrent & "/AppData/Roaming/discordptb/"
                        IO.Directory.Delete(discordpath & "Cache", True)
                        My.Computer.FileSystem.CreateDirectory(discordpath & "Cache")
                        Form1.refreshlist()
                    Else
                        Dim usernamecurrent As String
                        usernamecurrent = SystemInformation.UserName
                        Dim discordpath As String
                        discordpath = My.Settings.Letter & ":/Users/" & usernamecurrent & "/AppData/Roaming/discordptb/"
                        IO.Directory.Delete(discordpath & "Cache", True)
                        My.Computer.FileSystem.CreateDirectory(discordpath & "Cache")
                        Form1.refreshlist()
                        If My.Settings.notifclearsuc = 1 Then
                            NotifyIcon1.BalloonTipTitle = "Discord Cache Viewer"
                            NotifyIcon1.BalloonTipText = "Discord PTB Cache has been cleared."
                            Form1.refreshlist()
                            NotifyIcon1.ShowBalloonTip(90000)
                        End If
                    End If

                End If
            Catch ex As Exception
                If My.Settings.acskiperror = 1 Then
                    NotifyIcon1.BalloonTipTitle = "Discord Cache Viewer"
                    NotifyIcon1.BalloonTipText = "An Error Occured when clearing:  " + ex.Message
                    Form1.refreshlist()
                    NotifyIcon1.ShowBalloonTip(90000)
                End If
            End Try
        End If

        If My.Settings.dcanary = 1 Then
            Try
                Dim procs = Process.GetProcessesByName("DiscordCanary")

                If procs.Count > 0 Then
                    If My.Settings.acskipopennot = 1 Then
                        NotifyIcon1.BalloonTipTitle = "Discord Cache Viewer"
                        NotifyIcon1.BalloonTipText = "Clearing was skipped because Discord Canary is open."
                        NotifyIcon1.ShowBalloonTip(90000)
                    End If
                Else
                    If My.Settings.Letter = String.Empty Then
                        Form1.image.Image = Nothing
                        Dim usernamecurrent As String
                        usernamecurrent = SystemInformation.UserName
                        Dim discordpath As String
                        discordpath = My.Settings.Letter & "/Users/" & usernamecurrent & "/AppData/Roaming/discordcanary/"
                        IO.Directory.Delete(discordpath & "Cache", True)
                        My.Computer.FileSystem.CreateDirectory(discordpath & "Cache")
                        Form1.refreshlist()
                    Else
                        Dim usernamecurrent As String
                        usernamecurrent = SystemInformation.UserName
                        Dim discordpath As String
                        discordpath = My.Settings.Letter & ":/Users/" & usernamecurrent & "/AppData/Roaming/discordcanary/"
                        IO.Directory.Delete(discordpath & "Cache", True)
                        My.Computer.FileSystem.CreateDirectory(discordpath & "Cache")
                        Form1.refreshlist()
                        If My.Settings.notifclearsuc = 1 Then
                            NotifyIcon1.BalloonTipTitle = "Discord Cache Viewer"
                            NotifyIcon1.BalloonTipText = "Discord Canary Cache has been cleared."
                            Form1.refreshlist()
                            NotifyIcon1.ShowBalloonTip(90000)
                        End If
                    End If

                End If
            Catch ex As Exception
                If My.Settings.acskiperror = 1 Then
                    NotifyIcon1.BalloonTipTitle = "Discord Cache Viewer"
                    NotifyIcon1.BalloonTipText = "An Error Occured when clearing:  " + ex.Message
                    Form1.refreshlist()
                    NotifyIcon1.ShowBalloonTip(90000)
                End If
            End Try
        End If

    End Sub

    Private Sub Clearhandler_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Timer1.Start()
        NotifyIcon1.Visible = True
        NotifyIcon1.Text = "Discord Cache Viewer"
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        doclear()
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Form1.Show()
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        Form1.Show()
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Settings.Show()
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        doclear()
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        Process.GetCurrentProcess.Kill()
    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub
End Class
End Namespace
