' Asks for the drive letter of the Windows installation and saves it in application settings.
' While open, it disables Form1's list and image and hides its toolbar. An accepted answer
' re-enables them, sets a completion flag and closes the form. The answer is accepted if the
' letter holds a Windows\System32 folder, or if the box is left empty. Closing any other way ends
' the whole process.
Namespace DiscordCacheViewer
Public Class DriveLetterSetup
    ''' <summary>
    ''' Set just before Me.Close so the Closing handler can tell a finished setup from a dismissed
    ''' form.
    ''' </summary>
    Private setupDone As Boolean

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        MsgBox("Please enter your drive letter Windows is currently installed too. (Example:  C)")
    End Sub

    Private Sub DriveLetterSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.TopMost = True
        Form1.ListBox1.Enabled = False
        Form1.ToolStrip1.Visible = False
        Form1.image.Enabled = False

        TextBox1.Text = My.Settings.Letter

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The text is joined with ":\Windows\System32\", so "C" checks C:\Windows\System32\, while
        ' "C:" becomes "C::\..." and falls to the error branch.
        If My.Computer.FileSystem.DirectoryExists(TextBox1.Text & ":\" & "Windows\System32\") = True Then
            My.Settings.Letter = TextBox1.Text
            My.Settings.didiveletter = 1
            My.Settings.Save()

            Me.TopMost = False

            Form1.ListBox1.Enabled = True
            Form1.ToolStrip1.Visible = True
            Form1.image.Enabled = True
            Form1.ListBox1.BringToFront()
            Form1.image.BringToFront()

            setupDone = True
            Me.Close()

            MsgBox("Setup Done!")

        ElseIf TextBox1.Text = String.Empty Then
            My.Settings.didiveletter = 1
            My.Settings.Letter = String.Empty
            My.Settings.Save()
            MsgBox("No drive letter set, the ability to have this program start with windows has been disabled until a letter has been assigned.")

            Form1.ListBox1.Enabled = True
            Form1.ToolStrip1.Visible = True
            Form1.image.Enabled = True
            Form1.ListBox1.BringToFront()
            Form1.image.BringToFront()

            setupDone = True
            Me.Close()
        Else
            MsgBox("That directory has no windows installation!")

        End If
    End Sub

    Private Sub DriveLetterSetup_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Not setupDone Then
            MsgBox("This step of setup is required. Exiting. To setup later, just launch DiscordCacheViewer.")
            ' Kill ends the process at once instead of letting the close finish normally.
            System.Diagnostics.Process.GetCurrentProcess.Kill()
        End If
    End Sub

End Class
End Namespace
