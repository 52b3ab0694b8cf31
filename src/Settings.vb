' Lets the user view and change application options kept in My.Settings as 1/0 flags, and applies
' their effects to the main form, Form1. On load, four flags are copied into checkboxes. The save
' button writes them back, starts or stops Form1's timers, persists the settings and shows or
' hides an extra toolbar button. The reset button rewrites many settings to defaults and restores
' Form1's toolbar. resimagefm1 reloads the selected cache file into Form1's image, using a path
' built from the stored drive letter, the Windows user name and the Discord build flags.
Namespace DiscordCacheViewer
Public Class Settings
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    'reset image change functions
    Public Sub resimagefm1()
        Try
            Dim user As String = SystemInformation.UserName
            Dim FName As String = Form1.ListBox1.SelectedItem.ToString()
            Try
                ' With no drive letter stored, the path starts at "/Users/" on the current drive.
                ' With letter "D" and user name "u", the stable path becomes
                ' "D:/Users/u/AppData/Roaming/Discord/Cache/" followed by the file name.
                If My.Settings.Letter = String.Empty Then
                    If My.Settings.dcstable = 1 Then
                        Form1.image.Load(My.Settings.Letter & "/Users/" & user & "/AppData/Roaming/Discord/Cache/" & FName)
                    End If
                    If My.Settings.dcptb = 1 Then
                        Form1.image.Load(My.Settings.Letter & "/Users/" & user & "/AppData/Roaming/discordptb/Cache/" & FName)
                    End If
                    If My.Settings.dcanary = 1 Then
                        Form1.image.Load(My.Settings.Letter & "/Users/" & user & "/AppData/Roaming/discordcanary/Cache/" & FName)
                    End If
                Else
                    If My.Settings.dcstable = 1 Then
                        Form1.image.Load(My.Settings.Letter & ":/Users/" & user & "/AppData/Roaming/Discord/Cache/" & FName)
                    End If
                    If My.Settings.dcptb = 1 Then
                        Form1.image.Load(My.Settings.Letter & ":/Users/" & user & "/AppData/Roaming/discordptb/Cache/" & FName)
                    End If
                    If My.Settings.dcanary = 1 Then
                        Form1.image.Load(My.Settings.Letter & ":/Users/" & user & "/AppData/Roaming/discordcanary/Cache/" & FName)
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only a stored value of exactly 1 checks a box. Any other value, including 0, leaves it
    ''' unchecked.
    ''' </summary>
    Private Sub Settings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If My.Settings.SkipParimiter = 1 Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If
        If My.Settings.autocheckupdates = 1 Then
            CheckBox2.Checked = True
        Else
            CheckBox2.Checked = False
        End If
        If My.Settings.exper = 1 Then
            CheckBox3.Checked = True
        Else
            CheckBox3.Checked = False
        End If
        If My.Settings.lossdiscard = 1 Then
            CheckBox4.Checked = True
        Else
            CheckBox4.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Each checkbox is written back as 1 or 0, the same values Settings_Load tests for, so the
    ''' form shows the same state when reopened.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If CheckBox1.Checked = True Then
            My.Settings.SkipParimiter = 1
        Else
            My.Settings.SkipParimiter = 0
        End If
        If CheckBox2.Checked = True Then
            My.Settings.autocheckupdates = 1
        Else
            My.Settings.autocheckupdates = 0
        End If
        If CheckBox3.Checked = True Then
            My.Settings.exper = 1
        Else
            My.Settings.exper = 0
        End If
        If CheckBox4.Checked = True Then
            My.Settings.lossdiscard = 1
            ' Turning this option on starts Form1.Timer1. Turning it off stops both timers and
            ' reloads the selected file through resimagefm1.
            Try
                Form1.Timer1.Start()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            My.Settings.lossdiscard = 0
            Form1.Timer1.Stop()
            Form1.Timer2.Stop()
            Try
                resimagefm1()
            Catch ex As Exception
                'ERROR
            End Try
        End If

        ' Settings are saved before Form1 is updated and this form closes, so the new flags
        ' persist even if a later step throws.
        My.Settings.Save()

        ' The integer flag is used as a condition, so any nonzero value shows the button.
        If My.Settings.exper Then
            Form1.ToolStripButton11.Visible = True
        Else
            Form1.ToolStripButton11.Visible = False
        End If
        Me.Close()
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        MsgBox("Automatically checks for update when launched.")
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        MsgBox("Prevents the constant nagging of Paramiter Check message boxes when opening a non-image files.")
    End Sub

    ''' <summary>
    ''' Restores defaults. VB converts the quoted values to each setting's type. Clearing Letter
    ''' means later paths are built with no drive prefix, and setting lossdiscard to 0 matches the
    ''' timers being stopped below.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        My.Settings.isdeveloper = "0"
        My.Settings.wintype = "64"
        My.Settings.autocheckupdates = "1"
        My.Settings.Letter = ""
        My.Settings.SkipParimiter = "1"
        My.Settings.nohiddenmessage1 = "9"
        My.Settings.autoclear = 0
        My.Settings.acskip = 1
        My.Settings.acskipnofile = 1
        My.Settings.acskipopennot = 0
        My.Settings.acskipfilenot = 0
        My.Settings.acskiperror = 1
        My.Settings.exper = 0
        My.Settings.lossdiscard = 0
        My.Settings.showsave = 1
        My.Settings.showcopy = 1
        My.Settings.showupdate = 1
        My.Settings.showchangelog = 1
        My.Settings.showchangelog = 1
        My.Settings.showreload = 1
        My.Settings.showclearcache = 1
        My.Settings.showabout = 1
        My.Settings.showexit = 1
        ' Form1 is updated to match the new defaults: the experimental button is hidden because
        ' exper is 0, and seven toolbar buttons are shown again.
        Form1.ToolStripButton11.Visible = False
        Form1.Timer1.Stop()
        Form1.Timer2.Stop()
        My.Settings.Save()
        ' resimagefm1 runs after Letter has been cleared, so it loads from the "/Users/..." path.
        ' Its own Try blocks stop a failed load from ending the reset before the toolbar is
        ' restored.
        resimagefm1()
        Form1.ToolStripButton7.Visible = True
        Form1.ToolStripButton8.Visible = True
        Form1.ToolStripButton6.Visible = True
        Form1.ToolStripButton9.Visible = True
        Form1.ToolStripButton3.Visible = True
        Form1.ToolStripButton4.Visible = True
        Form1.ToolStripButton5.Visible = True
        MsgBox("Done!")
        Me.Close()
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        MsgBox("Shows some functions that are still in development or being bug-fixed.")
    End Sub

    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        MsgBox("Every hours the program will clear Discord's cache, if closed. ")
    End Sub

    ''' <summary>
    ''' This button and Button4 both need a stored drive letter. Without one, they open
    ''' DriveLetterSetup and close this form instead of opening the target form.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If My.Settings.Letter = String.Empty Then
            MsgBox("Inorder to do this, please setup your Drive location.")
            DriveLetterSetup.Show()
            Me.Close()
        Else
            accsettings.Show()
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        If My.Settings.Letter = String.Empty Then
            MsgBox("Inorder to do this, please setup your Drive location.")
            DriveLetterSetup.Show()
            Me.Close()
        Else
            StartupToggleForm.Show()
        End If
    End Sub

    ''' <summary>
    ''' Buttons 5 to 7 open their forms directly, with no check on the settings.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        DriveLetterSetup.Show()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        dcbuildchs.Show()
    End Sub

    ''' <summary>
    ''' Two message boxes appear one after the other, each waiting for the user to dismiss it.
    ''' </summary>
    Private Sub LinkLabel4_LinkClicked_1(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        MsgBox("When you click inside another program, the current image will change to a blank image. When you click back inside, the image will reshow.")
        MsgBox("This is mostly for people who don't want people others to see the current image in the ALT-TAB slection preview.")
    End Sub

    Private Sub LinkLabel5_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        MsgBox("Will keep you up to date when you launch the program, in some cases can cause long load times when checking on start. Disable if you are getting long load times.")
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        htbb.Show()
    End Sub
End Class
End Namespace
