' Fetches a list of version names from a remote repository into ListBox1, and shows the change log
' for whichever version the user picks. Picking a version downloads its log to a temp file, copies
' the text into RichTextBox1, deletes the file, and then checks the version's image list. The
' toolstrip button is shown only when that list has content. The button opens changelogimages and
' fills its list from the same image list. Progress lines go to conlogs.TextBox1, and errors are
' told apart by comparing exception message text.
Imports System.IO

Namespace DiscordCacheViewer
Public Class changelog

    ''' <summary>
    ''' The toolstrip and both buttons start hidden, so the image button can only appear after a
    ''' selected version is found to have images.
    ''' </summary>
    Private Sub Changelog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.ToolStrip1.Visible = False
        Me.ToolStripButton1.Visible = False
        Me.ToolStripButton2.Visible = False
        Try
            ' Both deletes share one Try, so if the first file is absent the exception skips the
            ' second delete and is ignored.
            My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.Temp + "/dcvallvers")
            My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.Temp + "/dclog")
        Catch ex As Exception

        End Try


        Try
            Dim targetallversions As String = "https://raw.githubusercontent.com/PeldaVia/discordcacheviewer/master/changelog/allversions"
            Dim savedallversions As String = My.Computer.FileSystem.SpecialDirectories.Temp + "/dcvallvers"

            conlogs.TextBox1.AppendText("Preparing to fetch all versions list" + Environment.NewLine)
            My.Computer.Network.DownloadFile(targetallversions, savedallversions)
            conlogs.TextBox1.AppendText("Downloading versions list..." + Environment.NewLine)

            ' Each line of the downloaded file becomes one list entry, and that entry's text is
            ' later used as-is as a path segment in the download URLs.
            Dim versions = File.ReadAllLines(savedallversions)
            conlogs.TextBox1.AppendText("Preparing the versions list for importing into the listbox..." + Environment.NewLine)
            ListBox1.Items.AddRange(versions)
            conlogs.TextBox1.AppendText("Done" + Environment.NewLine)
            conlogs.TextBox1.AppendText("Waiting for user input" + Environment.NewLine)

        Catch ex As Exception
            ' Only these two connection-failure messages close the form; any other error is shown
            ' and logged, and the form stays open.
            If ex.Message = "Unable to connect to the remote server" Then
                MsgBox("Unable to connect to Github, do you have a internet connection?")
                Me.Close()

            ElseIf ex.Message = "The remote name could not be resolved: 'raw.githubusercontent.com'" Then
                MsgBox("Unable to connect to Github, do you have a internet connection?")
                Me.Close()

            Else
                MsgBox(ex.Message)
                conlogs.TextBox1.AppendText(ex.Message + Environment.NewLine)
            End If

        End Try

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        Try
            ' Clearing first keeps an earlier version's log from remaining on screen if the
            ' download below fails.
            RichTextBox1.Clear()

        Catch ex As Exception

        End Try
        Try


            conlogs.TextBox1.AppendText("Preparing to fetch log for version " + ListBox1.SelectedItem.ToString + Environment.NewLine)

            Dim targetchangelog As String = "https://raw.githubusercontent.com/PeldaVia/discordcacheviewer/master/changelog/"
            ' For example, selecting an entry "1.2" requests the base folder plus "1.2/log".
            Dim targetlog As String = targetchangelog + ListBox1.SelectedItem.ToString + "/log"
            Dim savedlog As String = My.Computer.FileSystem.SpecialDirectories.Temp + "\dclog"
            conlogs.TextBox1.AppendText("Done" + Environment.NewLine)
            conlogs.TextBox1.AppendText("Downloading log..." + Environment.NewLine)
            My.Computer.Network.DownloadFile(targetlog, savedlog)
            conlogs.TextBox1.AppendText("Done" + Environment.NewLine)
            RichTextBox1.Clear()
            conlogs.TextBox1.AppendText("Cleared current list for a new list" + Environment.NewLine)
            ' The text is read into the box before the temp file is deleted below, so the display
            ' does not depend on the file afterwards.
            RichTextBox1.Text = File.ReadAllText(savedlog)
            conlogs.TextBox1.AppendText("Done" + Environment.NewLine)

            Try
                conlogs.TextBox1.AppendText("Attemping to clear log download cache" + Environment.NewLine)
                ' If this delete fails, a message is shown, but the log has already been
                ' displayed.
                My.Computer.FileSystem.DeleteFile(savedlog)
                conlogs.TextBox1.AppendText("Done" + Environment.NewLine)
            Catch ex As Exception
                MsgBox(ex.Message)
                conlogs.TextBox1.AppendText("Error: " + ex.Message + Environment.NewLine)
            End Try

        Catch ex As Exception
            ' SelectedItem is Nothing when no entry is selected. ToString then throws, and that
            ' case only writes a log line. Messages not matched here are shown as they are.
            If ex.Message = "Object reference not set to an instance of an object." Then
                conlogs.TextBox1.AppendText("User clicked on inside the listbox, but not on anything listed. (Object returned nothing!)" + Environment.NewLine)
            ElseIf ex.Message = "The remote server returned an error: (404) Not Found." Then
                MsgBox("Hmm, there does not seem to be any log file for this entry.  Please try again in a few minutes. After a few minute and this still is happening, please contact (Fentatra#2569) on Discord")
            ElseIf ex.Message = "The remote name could not be resolved: 'raw.githubusercontent.com'" Then
                MsgBox("Unable to connect to Github. Check you're connection and try again.")
            Else
                MsgBox(ex.Message)
            End If

        End Try

        ' This image-list check runs even when the log step failed; with no selection, ToString
        ' throws again, and the catch does nothing because the message is not a 404.
        Try
            Dim myrqt1 As System.Net.HttpWebRequest = System.Net.WebRequest.Create("https://raw.githubusercontent.com/PeldaVia/discordcacheviewer/master/changelog/" + ListBox1.SelectedItem.ToString + "/imglist")
            Dim myrsp1 As System.Net.HttpWebResponse = myrqt1.GetResponse()
            Dim myStrm1 As New System.IO.StreamReader(myrsp1.GetResponseStream())

            ' The whole body is read and compared with empty text. An empty list hides only the
            ' button and leaves ToolStrip1's visibility as it was.
            If myStrm1.ReadToEnd() = "" Then
                ToolStripButton1.Visible = False
            Else
                ToolStrip1.Visible = True
                ToolStripButton1.Visible = True
                RichTextBox1.BringToFront()
            End If

        Catch ex As Exception
            ' A missing image list hides the whole toolstrip; any other error leaves the current
            ' visibility unchanged.
            If ex.Message = "The remote server returned an error: (404) Not Found." Then
                ToolStrip1.Visible = False

            End If

        End Try

    End Sub

    ''' <summary>
    ''' Shows the console form that receives the progress lines written by the other methods.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs)
        conlogs.Show()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button1_Click_1(sender As Object, e As EventArgs)
        conlogs.Show()
    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    ''' <summary>
    ''' The image form is shown first; its Load disables ListBox1 here, which keeps the selected
    ''' version fixed while the image list is loaded and viewed.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        changelogimages.Show()
        changelogimages.ListBox1.Items.Clear()
        Dim targetcimages As String = "https://raw.githubusercontent.com/PeldaVia/discordcacheviewer/master/changelog/" + ListBox1.SelectedItem.ToString + "/imglist"
        Dim savedcimages As String = My.Computer.FileSystem.SpecialDirectories.Temp + "\dcvdm"

        Try
            ' Removes any earlier copy so that the download below writes a fresh list. The error
            ' raised when no file exists is ignored.
            My.Computer.FileSystem.DeleteFile(savedcimages)
        Catch ex As Exception

        End Try

        Try
            My.Computer.Network.DownloadFile(targetcimages, savedcimages)

            Dim mlines = File.ReadAllLines(savedcimages)
            ' Each line of the list is one image file name, used by changelogimages to build its
            ' own download path.
            changelogimages.ListBox1.Items.AddRange(mlines)
        Catch ex As Exception
            ' Only a name-resolution failure closes the image form; other errors leave it open
            ' with an empty list.
            If ex.Message = "The remote name could not be resolved: 'raw.githubusercontent.com'" Then
                changelogimages.Close()
                MsgBox("Unable to connect to Github. Check you're connection and try again")

            End If

        End Try


    End Sub
End Class
End Namespace
