' Lists the files in Discord's cache folders for the current Windows user, previews the selected
' one in the image box, and copies, saves, deletes or clears them. Each folder path is rebuilt
' when needed from My.Settings.Letter, the logon name and one of three build switches (dcstable,
' dcptb, dcanary). Most actions handle every switch set to 1, in that order, so the list and those
' actions cover all enabled folders. Most toolbar handlers first read a remote "allowed" flag:
' exactly "1" runs the action, any other text downloads and shows a reason file, and a failed
' request runs the action anyway. Timer1 and Timer2 pass control back and forth to drop the
' preview while the form lacks focus and reload it when focus returns.
Imports System.IO
Imports System.Net

Namespace DiscordCacheViewer
Public Class Form1
    ''' <summary>
    ''' The logon name stands in for the profile folder name in every path below, so a profile
    ''' folder named differently from the logon name is not found.
    ''' </summary>
    Private user As String = System.Windows.Forms.SystemInformation.UserName 'loads user for path construction
    ''' <summary>
    ''' Built once, when the form is constructed, from the value of Letter at that moment; later
    ''' changes to Letter do not reach this field.
    ''' </summary>
    Dim selectedop As New DirectoryInfo(My.Settings.Letter & "\Users\" & user & "\AppData\Roaming\Discord\Cache\")
    ''' <summary>
    ''' Asks whether to turn off the launch-time update check; Yes sets autocheckupdates to 0 and
    ''' saves, so checkupdates skips its work on later launches, while No leaves the setting as it
    ''' is. autoupdatercont calls it when the user declines a download.
    ''' </summary>
    Public Sub updateturnoff()
        Dim response As Integer
        ' MessageBox.Show returns a DialogResult, which is stored as its integer value and
        ' compared back against the enum members below.
        response = MessageBox.Show("Want to disable this program from checking for updates on launch?", "Disable Automatic Update Check?", MessageBoxButtons.YesNo)
        If response = DialogResult.No Then

        Else
            If response = DialogResult.Yes Then
                My.Settings.autocheckupdates = 0
                ' Saving persists the change across restarts; without it the flag would revert on
                ' the next launch.
                My.Settings.Save()
                MsgBox("Disabled! It can be re-enabled in settings.")
            End If
        End If

    End Sub
    ''' <summary>
    ''' The Win32 GetActiveWindow returns the active window of this thread's message queue, or a
    ''' zero handle when another application is active, so comparing it with Handle tells whether
    ''' this form has focus.
    ''' </summary>
    Private Declare Function GetActiveWindow Lib "user32" () As IntPtr 'more window stuff

    ''' <summary>
    ''' Runs on each Timer2 tick and does nothing until this form is the active window again; then
    ''' it restarts Timer1 to watch for the next loss of focus, reloads the preview and stops
    ''' Timer2. With no selection, SelectedItem is Nothing, ToString throws and the outer empty
    ''' Catch swallows it before Timer2.Stop, so the ticks keep coming.
    ''' </summary>
    Public Sub restoreimage()
        Try
            Dim user As String = System.Windows.Forms.SystemInformation.UserName
            Dim FName As String = ListBox1.SelectedItem.ToString
            ' While another window is active the method falls through untouched, and the check
            ' repeats on the next Timer2 tick.
            If GetActiveWindow() = Handle Then
                ' Timer1 is restarted before the reload so focus watching resumes even if the load
                ' below fails.
                Timer1.Start()

                Try
                    ' An empty Letter yields a path starting "/Users/", which Windows resolves
                    ' against the root of the current drive; otherwise the letter gets a colon,
                    ' e.g. Letter "D" and name "abc" give
                    ' "D:/Users/user1/AppData/Roaming/Discord/Cache/abc".
                    If My.Settings.Letter = String.Empty Then
                        If My.Settings.dcstable = 1 Then
                            ' Each enabled build loads in turn into the same box, so when several
                            ' switches are 1 the last folder that loads successfully is what stays
                            ' on screen.
                            image.Load(My.Settings.Letter & "/Users/" & user & "/AppData/Roaming/Discord/Cache/" & FName)
                        End If
                        If My.Settings.dcptb = 1 Then
                            image.Load(My.Settings.Letter & "/Users/" & user & "/AppData/Roaming/discordptb/Cache/" & FName)
                        End If
                        If My.Settings.dcanary = 1 Then
                            image.Load(My.Settings.Letter & "/Users/" & user & "/AppData/Roaming/discordcanary/Cache/" & FName)
                        End If
                    Else
                        If My.Settings.dcstable = 1 Then
                            image.Load(My.Settings.Letter & ":/Users/" & user & "/AppData/Roaming/Discord/Cache/" & FName)
                        End If
                        If My.Settings.dcptb = 1 Then
                            image.Load(My.Settings.Letter & ":/Users/" & user & "/AppData/Roaming/discordptb/Cache/" & FName)
                        End If
                        If My.Settings.dcanary = 1 Then
                            image.Load(My.Settings.Letter & ":/Users/" & user & "/AppData/Roaming/discordcanary/Cache/" & FName)
                        End If
                    End If

                Catch ex As Exception
                    ' A failed load is reported but not rethrown, so Timer2 is still stopped below
                    ' and the preview stays empty until the selection changes.
                    MsgBox(ex.Message)
                End Try
                ' Stopping here limits the restore to one reload per return of focus.
                Timer2.Stop()
            Else
            End If


        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' For each enabled build, copies the selected cache file into the user's temp folder as its
    ''' name plus ".png" and puts that copy on the clipboard as a file drop, so it can be pasted as
    ''' a file. Several enabled builds write the same temp name in turn, so the last successful
    ''' build decides the clipboard content and each success shows its own "Copied!" message.
    ''' </summary>
    Public Sub copy()
        If My.Settings.dcstable = 1 Then
            If My.Settings.Letter = String.Empty Then
                Dim tmp As String = My.Computer.FileSystem.SpecialDirectories.Temp
                ' This runs before the Try, so with nothing selected the NullReferenceException
                ' goes straight to the caller.
                Dim FName As String = ListBox1.SelectedItem.ToString
                Dim fullpath As String = My.Settings.Letter & "\users\" & user & "\AppData\Roaming\Discord\Cache\" & FName
                ' The ".png" suffix is added whatever the file actually contains; e.g. name "abc"
                ' becomes "<temp>\abc.png".
                Dim newfile As String = tmp & "\" & FName & ".png"
                Try
                    ' CopyFile without an overwrite argument throws when the target already
                    ' exists, which the Catch below handles.
                    My.Computer.FileSystem.CopyFile(fullpath, newfile)
                    Dim filecol(0) As String
                    filecol(0) = newfile
                    ' A FileDrop entry holds an array of paths; here it is a one-element array
                    ' holding the temp copy.
                    Dim dataObj As New DataObject(DataFormats.FileDrop, filecol)
                    ' Passing True keeps the data on the clipboard after this program exits.
                    Clipboard.SetDataObject(dataObj, True)
                    MsgBox("Copied!")
                Catch ex As Exception
                    ' The existing-target case is recognised by exact message text, so any other
                    ' wording falls to the Else branch and is only shown.
                    If ex.Message = "The file '" & newfile & "' already exists." Then
                        ' Deleting first lets the retry copy succeed and refreshes the temp copy
                        ' with the current cache content.
                        My.Computer.FileSystem.DeleteFile(newfile)
                        My.Computer.FileSystem.CopyFile(fullpath, newfile)
                        Dim filecol2(0) As String
                        filecol2(0) = newfile
                        Dim dataObj2 As New DataObject(DataFormats.FileDrop, filecol2)
                        Clipboard.SetDataObject(dataObj2, True)
                        MsgBox("Copied!")
                    Else
                        MsgBox(ex.Message)
                    End If

                End Try

            Else 'DO FULL PATH
                ' Same steps as above, but the drive letter plus colon gives an absolute path.
                Dim tmp As String = My.Computer.FileSystem.SpecialDirectories.Temp
                Dim FName As String = ListBox1.SelectedItem.ToString
                Dim fullpath As String = My.Settings.Letter & ":\users\" & user & "\AppData\Roaming\Discord\Cache\" & FName
                Dim newfile As String = tmp & "\" & FName & ".png"
                Try
                    My.Computer.FileSystem.CopyFile(fullpath, newfile)
                    Dim filecol(0) As String
                    filecol(0) = newfile
                    Dim dataObj As New DataObject(DataFormats.FileDrop, filecol)
                    Clipboard.SetDataObject(dataObj, True)
                    MsgBox("Copied!")
                Catch ex As Exception
                    If ex.Message = "The file '" & newfile & "' already exists." Then
                        My.Computer.FileSystem.DeleteFile(newfile)
                        My.Computer.FileSystem.CopyFile(fullpath, newfile)
                        Dim filecol2(0) As String
                        filecol2(0) = newfile
                        Dim dataObj2 As New DataObject(DataFormats.FileDrop, filecol2)
                        Clipboard.SetDataObject(dataObj2, True)
                        MsgBox("Copied!")
                    Else
                        MsgBox(ex.Message)
                    End If

                End Try
            End If
        End If
        ' Repeats the stable steps for the discordptb folder when dcptb is 1, writing to the same
        ' temp name.
        If My.Settings.dcptb = 1 Then
            If My.Settings.Letter = String.Empty Then
                Dim tmp As String = My.Computer.FileSystem.SpecialDirectories.Temp
                Dim FName As String = ListBox1.SelectedItem.ToString
                ' Same empty-Letter rule as for the stable folder: the path is rooted at the
                ' current drive.
                Dim fullpath As String = My.Settings.Letter & "\users\" & user & "\AppData\Roaming\discordptb\Cache\" & FName
                Dim newfile As String = tmp & "\" & FName & ".png"
                Try
                    My.Computer.FileSystem.CopyFile(fullpath, newfile)
                    Dim filecol(0) As String
                    filecol(0) = newfile
                    Dim dataObj As New DataObject(DataFormats.FileDrop, filecol)
                    Clipboard.SetDataObject(dataObj, True)
                    MsgBox("Copied!")
                Catch ex As Exception
                    If ex.Message = "The file '" & newfile & "' already exists." Then
                        My.Computer.FileSystem.DeleteFile(newfile)
                        My.Computer.FileSystem.CopyFile(fullpath, newfile)
                        Dim filecol2(0) As String
                        filecol2(0) = newfile
                        Dim dataObj2 As New DataObject(DataFormats.FileDrop, filecol2)
                        Clipboard.SetDataObject(dataObj2, True)
                        MsgBox("Copied!")
                    Else
                        MsgBox(ex.Message)
                    End If

                End Try

            Else 'DO FULL PATH
                Dim tmp As String = My.Computer.FileSystem.SpecialDirectories.Temp
                Dim FName As String = ListBox1.SelectedItem.ToString
                ' Same full-path form as the stable branch, with the discordptb folder.
                Dim fullpath As String = My.Settings.Letter & ":\users\" & user & "\AppData\Roaming\discordptb\Cache\" & FName
                Dim newfile As String = tmp & "\" & FName & ".png"
                Try
                    My.Computer.FileSystem.CopyFile(fullpath, newfile)
                    Dim filecol(0) As String
                    filecol(0) = newfile
                    Dim dataObj As New DataObject(DataFormats.FileDrop, filecol)
                    Clipboard.SetDataObject(dataObj, True)
                    MsgBox("Copied!")
                Catch ex As Exception
                    If ex.Message = "The file '" & newfile & "' already exists." Then
                        My.Computer.FileSystem.DeleteFile(newfile)
                        My.Computer.FileSystem.CopyFile(fullpath, newfile)
                        Dim filecol2(0) As String
                        filecol2(0) = newfile
                        Dim dataObj2 As New DataObject(DataFormats.FileDrop, filecol2)
                        Clipboard.SetDataObject(dataObj2, True)
                        MsgBox("Copied!")
                    Else
                        MsgBox(ex.Message)
                    End If

                End Try
            End If
        End If
        ' Repeats the steps for the discordcanary folder when dcanary is 1; it runs last, so its
        ' copy is the one left on the clipboard if it succeeds.
        If My.Settings.dcanary = 1 Then
            If My.Settings.Letter = String.Empty Then
                Dim tmp As String = My.Computer.FileSystem.SpecialDirectories.Temp
                Dim FName As String = ListBox1.SelectedItem.ToString
                Dim fullpath As String = My.Settings.Letter & "\users\" & user & "\AppData\Roaming\discordcanary\Cache\" & FName
                Dim newfile As String = tmp & "\" & FName & ".png"
                Try
                    My.Computer.FileSystem.CopyFile(fullpath, newfile)
                    Dim filecol(0) As String
                    filecol(0) = newfile
                    Dim dataObj As New DataObject(DataFormats.FileDrop, filecol)
                    Clipboard.SetDataObject(dataObj, True)
                    MsgBox("Copied!")
                Catch ex As Exception
                    If ex.Message = "The file '" & newfile & "' already exists." Then
                        My.Computer.FileSystem.DeleteFile(newfile)
                        My.Computer.FileSystem.CopyFile(fullpath, newfile)
                        Dim filecol2(0) As String
                        filecol2(0) = newfile
                        Dim dataObj2 As New DataObject(DataFormats.FileDrop, filecol2)
                        Clipboard.SetDataObject(dataObj2, True)
                        MsgBox("Copied!")
                    Else
                        MsgBox(ex.Message)
                    End If

                End Try

            Else 'DO FULL PATH
                Dim tmp As String = My.Computer.FileSystem.SpecialDirectories.Temp
                Dim FName As String = ListBox1.SelectedItem.ToString
                Dim fullpath As String = My.Settings.Letter & ":\users\" & user & "\AppData\Roaming\discordcanary\Cache\" & FName
                Dim newfile As String = tmp & "\" & FName & ".png"
                Try
                    My.Computer.FileSystem.CopyFile(fullpath, newfile)
                    Dim filecol(0) As String
                    filecol(0) = newfile
                    Dim dataObj As New DataObject(DataFormats.FileDrop, filecol)
                    Clipboard.SetDataObject(dataObj, True)
                    MsgBox("Copied!")
                Catch ex As Exception
                    If ex.Message = "The file '" & newfile & "' already exists." Then
                        My.Computer.FileSystem.DeleteFile(newfile)
                        My.Computer.FileSystem.CopyFile(fullpath, newfile)
                        Dim filecol2(0) As String
                        filecol2(0) = newfile
                        Dim dataObj2 As New DataObject(DataFormats.FileDrop, filecol2)
                        Clipboard.SetDataObject(dataObj2, True)
                        MsgBox("Copied!")
                    Else
                        MsgBox(ex.Message)
                    End If

                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Deletes the selected entry from the stable cache folder only, whatever build switches are
    ''' on.
    ''' </summary>
    Public Sub delcurrent()
        ' The preview bitmap is disposed and detached first so the box no longer holds it while
        ' its file is deleted.
        If image.Image IsNot Nothing Then image.Image.Dispose()
        image.Image = Nothing
        Try
            Dim user As String = System.Windows.Forms.SystemInformation.UserName
            image.Image = Nothing

            ' With nothing selected this throws inside the Try, and the message is shown by the
            ' Catch below.
            Dim FName As String = ListBox1.SelectedItem.ToString
            ' The entry leaves the list before the delete runs, so a failed delete leaves the file
            ' on disk but hidden from the list until refreshlist runs.
            ListBox1.Items.Remove(FName)
            Dim path As String = If(My.Settings.Letter = String.Empty, "", My.Settings.Letter & ":") & "\users\" & user & "\AppData\Roaming\Discord\Cache\"
            My.Computer.FileSystem.DeleteFile(path & FName)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' For each enabled build, refuses while a process of the matching name runs; otherwise it
    ''' empties the preview, deletes the Cache folder with all its contents, recreates it empty and
    ''' rebuilds the list. Each build has its own Try, so a failure in one still lets the later
    ''' builds run.
    ''' </summary>
    Public Sub clearcache()
        If My.Settings.dcstable = 1 Then
            Try
                ' GetProcessesByName matches the name without the ".exe" extension and returns an
                ' empty array when no process matches, so Count is 0 only when the client is
                ' closed.
                Dim procs = System.Diagnostics.Process.GetProcessesByName("Discord")
                If procs.Count > 0 Then
                    MsgBox("Please close Discord to clear the cache.")
                Else
                    If My.Settings.Letter = String.Empty Then
                        ' Releases the preview before deleting.
                        image.Image = Nothing
                        Dim user As String = System.Windows.Forms.SystemInformation.UserName
                        Dim path As String = My.Settings.Letter & "/Users/" & user & "/AppData/Roaming/Discord/"
                        ' Recursive delete removes every file and subfolder; it can throw partway
                        ' through when a file is locked, leaving some of the cache behind.
                        Directory.Delete(path & "Cache", True)
                        ' The folder is recreated at once so later GetFiles calls in refreshlist
                        ' find it instead of failing with a missing-directory error.
                        My.Computer.FileSystem.CreateDirectory(path & "Cache")
                        ' refreshlist reloads all enabled folders, not just this one, so the list
                        ' stays complete after each build is cleared.
                        refreshlist()
                        MsgBox("Cleared the cache of Discord Stable.")
                    Else
                        image.Image = Nothing
                        Dim user As String = System.Windows.Forms.SystemInformation.UserName
                        Dim path As String = My.Settings.Letter & ":/Users/" & user & "/AppData/Roaming/Discord/"

                        Directory.Delete(path & "Cache", True)
                        My.Computer.FileSystem.CreateDirectory(path & "Cache")
                        refreshlist()
                        MsgBox("Cleared the cache of Discord Stable.")
                    End If
                End If
            Catch ex As Exception
                ' After a failure the list is still refreshed so it matches whatever remains on
                ' disk after a partial delete.
                MsgBox(ex.Message)
                refreshlist()
            End Try
        End If
        If My.Settings.dcptb = 1 Then
            Try
                ' The process name checked here differs from the stable one, so only the matching
                ' build blocks this clear.
                Dim procs = System.Diagnostics.Process.GetProcessesByName("DiscordPTB")
                If procs.Count > 0 Then
                    MsgBox("Please close Discord PTB to clear the cache.")
                Else
                    If My.Settings.Letter = String.Empty Then
                        image.Image = Nothing
                        Dim user As String = System.Windows.Forms.SystemInformation.UserName
                        Dim path As String = My.Settings.Letter & "/Users/" & user & "/AppData/Roaming/discordptb/"
                        Directory.Delete(path & "Cache", True)
                        My.Computer.FileSystem.CreateDirectory(path & "Cache")
                        refreshlist()
                        MsgBox("Cleared the cache of Discord Public Test Build.")
                    Else
                        image.Image = Nothing
                        Dim user As String = System.Windows.Forms.SystemInformation.UserName
                        Dim path As String = My.Settings.Letter & ":/Users/" & user & "/AppData/Roaming/discordptb/"
                        Directory.Delete(path & "Cache", True)
                        My.Computer.FileSystem.CreateDirectory(path & "Cache")
                        refreshlist()
                        MsgBox("Cleared the cache of Discord Public Test Build")
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
                refreshlist()
            End Try

        End If
        If My.Settings.dcanary = 1 Then
            Try
                ' Only a running process with this exact name blocks clearing the discordcanary
                ' folder.
                Dim procs = System.Diagnostics.Process.GetProcessesByName("DiscordCanary")
                If procs.Count > 0 Then
                    MsgBox("Please close Discord Canary to clear the cache.")
                Else


                    If My.Settings.Letter = String.Empty Then
                        image.Image = Nothing
                        Dim user As String = System.Windows.Forms.SystemInformation.UserName
                        Dim path As String = My.Settings.Letter & "/Users/" & user & "/AppData/Roaming/discordcanary/"
                        Directory.Delete(path & "Cache", True)
                        My.Computer.FileSystem.CreateDirectory(path & "Cache")
                        refreshlist()
                        MsgBox("Cleared the cache of Discord Canary.")
                    Else
                        image.Image = Nothing
                        Dim user As String = System.Windows.Forms.SystemInformation.UserName
                        Dim path As String = My.Settings.Letter & ":/Users/" & user & "/AppData/Roaming/discordcanary/"
                        Directory.Delete(path & "Cache", True)
                        My.Computer.FileSystem.CreateDirectory(path & "Cache")
                        refreshlist()
                        MsgBox("Cleared the cache of Discord Canary.")
                    End If
                End If

            Catch ex As Exception
                MsgBox(ex.Message)
                refreshlist()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Fetches the published version text and compares it with this build's ProductVersion: equal
    ''' does nothing, a lower remote value shows a failure notice, and a higher one offers the
    ''' download. Declining leads to updateturnoff; accepting opens updatepopupcheck with both
    ''' versions. Any error, including text that cannot be parsed as a Version, is swallowed unless
    ''' isdeveloper is "1".
    ''' </summary>
    Private Sub autoupdatercont()
        Try
            Dim web As HttpWebRequest
            web = WebRequest.Create("https://updates.example/discordcacheviewer/master/version.txt")
            Dim response As HttpWebResponse
            ' GetResponse is synchronous, so the form waits on the network here; at startup this
            ' happens while loadstatus is still shown.
            response = web.GetResponse()
            Dim sr As New IO.StreamReader(response.GetResponseStream)
            Dim sOutput As String
            sOutput = sr.ReadToEnd
            Dim cver As String
            cver = Application.ProductVersion
            ' Compared as versions, so 1.10 is newer than 1.9 and a line break after the number
            ' does not matter.
            If New Version(sOutput) = New Version(cver) Then

            Else
                If New Version(sOutput) < New Version(cver) Then
                    MsgBox("Update check failure. The current version number Is higher than the latest version.")
                Else
                    Dim response3 As Integer
                    response3 = MessageBox.Show("A New version Is ready to be downloaded, ready to download?", "Update Ready", MessageBoxButtons.YesNo)
                    If response3 = DialogResult.No Then
                        ' Saying No to the download also offers to turn the launch-time check off.
                        updateturnoff()
                    Else
                        If response3 = DialogResult.Yes Then
                            ' The form is shown before its labels are set; Label3 gets this
                            ' build's version and Label5 the remote one.
                            updatepopupcheck.Show()
                            updatepopupcheck.Label3.Text = cver
                            updatepopupcheck.Label5.Text = sOutput
                        End If
                    End If
                End If

            End If
        Catch ex As Exception
            ' Form1_Load resets isdeveloper to 0 before calling checkupdates, so startup failures
            ' stay silent unless the developer button was used earlier in the session.
            If My.Settings.isdeveloper = "1" Then
                MsgBox("DEV ONLY MESSAGE: " & ex.Message)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Runs only when autocheckupdates is 1. The remote flag must be exactly "1" for the version
    ''' check to run; any other text, such as "1" followed by a line break, counts as not allowed
    ''' and shows the reason text instead.
    ''' </summary>
    Public Sub checkupdates()
        If My.Settings.autocheckupdates = 1 Then
            Try
                Dim web As HttpWebRequest
                web = WebRequest.Create("https://updates.example/discordcacheviewer/master/remsettings/update/allowed")
                Dim response As HttpWebResponse
                response = web.GetResponse()
                Dim sr As New IO.StreamReader(response.GetResponseStream)
                Dim sOutput As String
                sOutput = sr.ReadToEnd
                If sOutput = "1" Then
                    autoupdatercont()
                Else
                    Dim updatereasonurl As String = "https://updates.example/discordcacheviewer/master/remsettings/update/reason"
                    Dim reasonloc As String
                    ' A fixed temp file name shared by every gate handler, so each reason download
                    ' replaces the last.
                    reasonloc = My.Computer.FileSystem.SpecialDirectories.Temp & "\dcvdm"
                    Try
                        ' My.Computer.Network.DownloadFile without an overwrite argument throws
                        ' when the target exists, so any old copy is deleted first; when there is
                        ' none the delete throws and the error is ignored.
                        My.Computer.FileSystem.DeleteFile(reasonloc)
                    Catch ex As Exception
                        If My.Settings.isdeveloper = 1 Then
                            MsgBox(ex.Message)
                        End If
                    End Try
                    My.Computer.Network.DownloadFile(updatereasonurl, reasonloc)
                    ' The downloaded text is shown as it is.
                    MsgBox(File.ReadAllText(reasonloc))

                End If

            Catch ex As Exception
                If My.Settings.isdeveloper = 1 Then
                    MsgBox(ex.Message)
                End If
                ' A failed flag request still goes on to the version check, so being offline does
                ' not block it.
                autoupdatercont()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the list from scratch: it clears it, then appends the top-level file names of each
    ''' enabled build folder in stable, dcptb, dcanary order. A name present in two folders appears
    ''' twice, and a folder that fails to read shows its error without stopping the later folders.
    ''' </summary>
    Public Sub refreshlist()
        ' Clearing while an item is selected raises SelectedIndexChanged with no selection, which
        ' that handler absorbs in its outer Catch.
        ListBox1.Items.Clear()
        If My.Settings.dcstable = 1 Then
            Dim user As String = System.Windows.Forms.SystemInformation.UserName
            If My.Settings.Letter = String.Empty Then
                Try
                    Dim di As New IO.DirectoryInfo(My.Settings.Letter & "\users\" & user & "\AppData\Roaming\Discord\Cache")
                    ' GetFiles lists only files directly in Cache, not those in subfolders, and
                    ' throws DirectoryNotFoundException when the folder is missing.
                    Dim aryFi As IO.FileInfo() = di.GetFiles()
                    Dim fi As IO.FileInfo
                    For Each fi In aryFi
                        ' Only the bare file name is stored; every action later rebuilds the full
                        ' path from it and the current settings.
                        ListBox1.Items.Add(IO.Path.GetFileName(fi.FullName))
                    Next
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Dim di As New IO.DirectoryInfo(My.Settings.Letter & ":\users\" & user & "\AppData\Roaming\Discord\Cache")
                    Dim aryFi As IO.FileInfo() = di.GetFiles()
                    Dim fi As IO.FileInfo
                    For Each fi In aryFi
                        ListBox1.Items.Add(IO.Path.GetFileName(fi.FullName))
                    Next
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If

        If My.Settings.dcptb = 1 Then
            Dim user As String = System.Windows.Forms.SystemInformation.UserName
            If My.Settings.Letter = String.Empty Then
                Try
                    ' Same listing for the discordptb folder, appended after the stable entries.
                    Dim di As New IO.DirectoryInfo(My.Settings.Letter & "\users\" & user & "\AppData\Roaming\discordptb\Cache")
                    Dim aryFi As IO.FileInfo() = di.GetFiles()
                    Dim fi As IO.FileInfo
                    For Each fi In aryFi
                        ListBox1.Items.Add(IO.Path.GetFileName(fi.FullName))
                    Next

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Dim di As New IO.DirectoryInfo(My.Settings.Letter & ":\users\" & user & "\AppData\Roaming\discordptb\Cache")
                    Dim aryFi As IO.FileInfo() = di.GetFiles()
                    Dim fi As IO.FileInfo
                    For Each fi In aryFi
                        ListBox1.Items.Add(IO.Path.GetFileName(fi.FullName))
                    Next
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If

        If My.Settings.dcanary = 1 Then
            Dim user As String = System.Windows.Forms.SystemInformation.UserName
            If My.Settings.Letter = String.Empty Then
                Try
                    ' Same listing for the discordcanary folder, appended last.
                    Dim di As New IO.DirectoryInfo(My.Settings.Letter & "\users\" & user & "\AppData\Roaming\discordcanary\Cache")
                    Dim aryFi As IO.FileInfo() = di.GetFiles()
                    Dim fi As IO.FileInfo
                    For Each fi In aryFi
                        ListBox1.Items.Add(IO.Path.GetFileName(fi.FullName))
                    Next

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Else
                Try
                    Dim di As New IO.DirectoryInfo(My.Settings.Letter & ":\users\" & user & "\AppData\Roaming\discordcanary\Cache")
                    Dim aryFi As IO.FileInfo() = di.GetFiles()
                    Dim fi As IO.FileInfo
                    For Each fi In aryFi
                        ListBox1.Items.Add(IO.Path.GetFileName(fi.FullName))
                    Next
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets startup order: remove a startup copy if a marker asks for it, optionally start drive
    ''' letter setup, show loadstatus, read feature flags, build the list, check for updates, close
    ''' loadstatus, then set toolbar visibility. The list is filled before the update check, so its
    ''' message boxes appear over a populated form.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The marker file in temp requests removal of the executable from the all-users Startup
        ' folder.
        If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.SpecialDirectories.Temp & "\dcvdoremstart") Then
            Try
                Dim startupFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonStartup) & "\"
                ' The executable is deleted before the marker, so if that delete fails the marker
                ' stays and removal is tried again at the next launch.
                My.Computer.FileSystem.DeleteFile(startupFolder & "discordcacheviewer.exe")
                My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.Temp & "\dcvdoremstart")
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else

        End If
        ' Until didiveletter is 1, DriveLetterSetup opens; Show does not block, so loading
        ' continues behind it.
        If My.Settings.didiveletter = 1 Then
        Else
            DriveLetterSetup.Show()
        End If
        loadstatus.Show()
        ' loadstatus is kept on top, and Label3 is updated before each long step so the user sees
        ' which one is running.
        loadstatus.TopMost = True
        loadstatus.Label3.Text = "Checking Settings"
        ' With lossdiscard set, Timer1 starts polling for focus loss to drop the preview.
        If My.Settings.lossdiscard = 1 Then
            Timer1.Start()
        End If
        ' Developer mode is reset and saved on every launch; only ToolStripButton10's handler sets
        ' it back to 1.
        My.Settings.isdeveloper = 0
        My.Settings.Save()
        ' The exper flag controls ToolStripButton11, the delete-current action.
        If My.Settings.exper = 1 Then
            ToolStripButton11.Visible = True
        Else
            ToolStripButton11.Visible = False
        End If
        ' ToolStripButton10 is always hidden here, whatever the settings say.
        ToolStripButton10.Visible = False
        loadstatus.Label3.Text = "Generating Cache..."
        refreshlist()
        If My.Settings.autocheckupdates = True Then
            loadstatus.Label3.Text = "Checking For Updates"
            checkupdates()
        End If
        ' Closed only after the update check, so the status window stays up during network waits.
        loadstatus.Close()
        If My.Settings.autoclear = 1 Then
            ' Show raises the form's Load event and Hide at once removes it from view, so
            ' clearhandler is created and loaded but not left on screen.
            clearhandler.Show()
            clearhandler.Hide()
        End If
        ' Each show... setting maps to one toolbar button: 1 shows it, anything else hides it.
        If My.Settings.showsave = 1 Then
            ToolStripButton7.Visible = True
        Else
            ToolStripButton7.Visible = False
        End If

        If My.Settings.showcopy = 1 Then
            ToolStripButton8.Visible = True
        Else
            ToolStripButton8.Visible = False
        End If


        If My.Settings.showupdate = True Then
            ToolStripButton6.Visible = True
        Else
            ToolStripButton6.Visible = False
        End If

        If My.Settings.showchangelog = 1 Then
            ToolStripButton9.Visible = True
        Else
            ToolStripButton9.Visible = False
        End If
        If My.Settings.showreload = 1 Then
            ToolStripButton2.Visible = True
        Else
            ToolStripButton2.Visible = False
        End If
        If My.Settings.showclearcache = 1 Then
            ToolStripButton3.Visible = True
        Else
            ToolStripButton3.Visible = False
        End If
        If My.Settings.showabout = 1 Then
            ToolStripButton4.Visible = True
        Else
            ToolStripButton4.Visible = False
        End If
        If My.Settings.showexit = 1 Then
            ToolStripButton5.Visible = True
        Else
            ToolStripButton5.Visible = False
        End If
        ' A value of "1" in the unused setting only triggers this message.
        If My.Settings.unused = "1" Then
            MsgBox("Changing the easter egg value to one won't work chief. Try something else.")
        End If
    End Sub
    ''' <summary>
    ''' This handler has no Handles clause, so it runs only if attached elsewhere; it just rebuilds
    ''' the list.
    ''' </summary>
    Private Sub OpenCahceFolderToolStripMenuItem_Click(sender As Object, e As EventArgs)

        refreshlist()
    End Sub

    ''' <summary>
    ''' Loads the newly selected file into the preview from every enabled build folder in turn, so
    ''' the last successful load is what shows. A file that is not a readable image clears the
    ''' preview instead of showing an error. The outer empty Catch absorbs the
    ''' NullReferenceException raised when the list is cleared or the selected item removed, since
    ''' SelectedItem is then Nothing.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        Try
            If My.Settings.dcstable = 1 Then
                If My.Settings.Letter = String.Empty Then
                    Dim user As String = System.Windows.Forms.SystemInformation.UserName
                    Dim path As String = ListBox1.SelectedItem.ToString
                    Try
                        ' An empty Letter gives "/Users/...", rooted at the current drive.
                        image.Load(My.Settings.Letter & "/Users/" & user & "/AppData/Roaming/Discord/Cache/" & path)
                    Catch ex As Exception
                        ' Image decoding reports non-image data as an ArgumentException with this
                        ' message, matched as exact text; any other error, such as a missing file,
                        ' is shown.
                        If ex.Message = "Parameter is not valid." Then
                            image.Image = Nothing
                        Else
                            MsgBox(ex.Message)
                        End If
                    End Try
                Else
                    Dim user As String = System.Windows.Forms.SystemInformation.UserName
                    Dim path As String = ListBox1.SelectedItem.ToString
                    Try
                        ' Letter "D" and name "abc" give
                        ' "D:/Users/user1/AppData/Roaming/Discord/Cache/abc".
                        image.Load(My.Settings.Letter & ":/Users/" & user & "/AppData/Roaming/Discord/Cache/" & path)
                    Catch ex As Exception
                        If ex.Message = "Parameter is not valid." Then
                            image.Image = Nothing
                        Else
                            MsgBox(ex.Message)
                        End If
                    End Try
                End If
            End If

            ' When the file is only in the stable folder, this load can still fail on a missing
            ' file and show that error after the stable preview has loaded.
            If My.Settings.dcptb = 1 Then
                If My.Settings.Letter = String.Empty Then
                    Dim user As String = System.Windows.Forms.SystemInformation.UserName
                    Dim path As String = ListBox1.SelectedItem.ToString
                    Try
                        image.Load(My.Settings.Letter & "/Users/" & user & "/AppData/Roaming/discordptb/Cache/" & path)
                    Catch ex As Exception

                        If ex.Message = "Parameter is not valid." Then
                            image.Image = Nothing
                        Else
                            MsgBox(ex.Message)
                        End If
                    End Try
                Else
                    Dim user As String = System.Windows.Forms.SystemInformation.UserName
                    Dim path As String = ListBox1.SelectedItem.ToString
                    Try
                        image.Load(My.Settings.Letter & ":/Users/" & user & "/AppData/Roaming/discordptb/Cache/" & path)
                    Catch ex As Exception
                        If ex.Message = "Parameter is not valid." Then
                            image.Image = Nothing
                        Else
                            MsgBox(ex.Message)
                        End If
                    End Try
                End If
            End If

            ' Runs last, so a successful load here replaces any preview from the other builds.
            If My.Settings.dcanary = 1 Then
                If My.Settings.Letter = String.Empty Then
                    Dim user As String = System.Windows.Forms.SystemInformation.UserName
                    Dim path As String = ListBox1.SelectedItem.ToString
                    Try
                        image.Load(My.Settings.Letter & "/Users/" & user & "/AppData/Roaming/discordcanary/Cache/" & path)
                    Catch ex As Exception
                        If ex.Message = "Parameter is not valid." Then
                            image.Image = Nothing
                        Else
                            MsgBox(ex.Message)
                        End If
                    End Try
                Else
                    Dim user As String = System.Windows.Forms.SystemInformation.UserName
                    Dim path As String = ListBox1.SelectedItem.ToString
                    Try
                        image.Load(My.Settings.Letter & ":/Users/" & user & "/AppData/Roaming/discordcanary/Cache/" & path)
                    Catch ex As Exception
                        If ex.Message = "Parameter is not valid." Then
                            image.Image = Nothing
                        Else
                            MsgBox(ex.Message)
                        End If
                    End Try
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        ' Opens the Settings form without blocking this one.
        Settings.Show()
    End Sub

    ''' <summary>
    ''' Gate for the update window: the flag must be exactly "1" to open updater, other text shows
    ''' the downloaded reason, and a failed request opens updater anyway.
    ''' </summary>
    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        Try
            Dim web As HttpWebRequest
            web = WebRequest.Create("https://updates.example/discordcacheviewer/master/remsettings/update/allowed")
            Dim response As HttpWebResponse
            response = web.GetResponse()
            Dim sr As New IO.StreamReader(response.GetResponseStream)
            Dim sOutput As String
            sOutput = sr.ReadToEnd
            If sOutput = "1" Then
                updater.Show()
            Else
                Dim updatereasonurl As String = "https://updates.example/discordcacheviewer/master/remsettings/update/reason"
                Dim reasonloc As String
                ' Same shared temp file as the other gates; the delete below clears any previous
                ' reason so DownloadFile can write it.
                reasonloc = My.Computer.FileSystem.SpecialDirectories.Temp & "\dcvdm"
                Try
                    My.Computer.FileSystem.DeleteFile(reasonloc)
                Catch ex As Exception
                    If My.Settings.isdeveloper = 1 Then
                        MsgBox(ex.Message)
                    End If
                End Try
                My.Computer.Network.DownloadFile(updatereasonurl, reasonloc)
                MsgBox(File.ReadAllText(reasonloc))
            End If
        Catch ex As Exception
            If My.Settings.isdeveloper = 1 Then
                MsgBox(ex.Message)
            End If
            ' Failing open means being offline never blocks this action.
            updater.Show()
        End Try
    End Sub

    ''' <summary>
    ''' Gate for reloading the list, with the same allowed / reason / fail-open flow.
    ''' </summary>
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Try
            Dim web As HttpWebRequest
            web = WebRequest.Create("https://updates.example/discordcacheviewer/master/remsettings/reloadcache/allowed")
            Dim response As HttpWebResponse
            response = web.GetResponse()
            Dim sr As New IO.StreamReader(response.GetResponseStream)
            Dim sOutput As String
            sOutput = sr.ReadToEnd
            If sOutput = "1" Then
                refreshlist()
            Else
                Dim updatereasonurl As String = "https://updates.example/discordcacheviewer/master/remsettings/reloadcache/reason"
                Dim reasonloc As String
                reasonloc = My.Computer.FileSystem.SpecialDirectories.Temp & "\dcvdm"
                Try
                    My.Computer.FileSystem.DeleteFile(reasonloc)
                Catch ex As Exception
                    If My.Settings.isdeveloper = 1 Then
                        MsgBox(ex.Message)
                    End If
                End Try
                My.Computer.Network.DownloadFile(updatereasonurl, reasonloc)
                MsgBox(File.ReadAllText(reasonloc))
            End If
        Catch ex As Exception
            If My.Settings.isdeveloper = 1 Then
                MsgBox(ex.Message)
            End If
            ' On a failed request the list is reloaded anyway.
            refreshlist()
        End Try
    End Sub

    ''' <summary>
    ''' Gate for clearing the cache; clearcache still refuses on its own while a client process is
    ''' running.
    ''' </summary>
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Try
            Dim web As HttpWebRequest
            web = WebRequest.Create("https://updates.example/discordcacheviewer/master/remsettings/clearcache/allowed")
            Dim response As HttpWebResponse
            response = web.GetResponse()
            Dim sr As New IO.StreamReader(response.GetResponseStream)
            Dim sOutput As String
            sOutput = sr.ReadToEnd
            If sOutput = "1" Then
                clearcache()
            Else
                Dim updatereasonurl As String = "https://updates.example/discordcacheviewer/master/remsettings/clearcache/reason"
                Dim reasonloc As String
                reasonloc = My.Computer.FileSystem.SpecialDirectories.Temp & "\dcvdm"
                Try
                    My.Computer.FileSystem.DeleteFile(reasonloc)
                Catch ex As Exception
                    If My.Settings.isdeveloper = 1 Then
                        MsgBox(ex.Message)
                    End If
                End Try
                My.Computer.Network.DownloadFile(updatereasonurl, reasonloc)
                MsgBox(File.ReadAllText(reasonloc))
            End If
        Catch ex As Exception
            If My.Settings.isdeveloper = 1 Then
                MsgBox(ex.Message)
            End If
            ' A failed request still clears the cache, so only an explicit non-"1" answer blocks
            ' it.
            clearcache()
        End Try
    End Sub

    ''' <summary>
    ''' Gate for the about window, following the same flow.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        Try
            Dim web As HttpWebRequest
            web = WebRequest.Create("https://updates.example/discordcacheviewer/master/remsettings/about/allowed")
            Dim response As HttpWebResponse
            response = web.GetResponse()
            Dim sr As New IO.StreamReader(response.GetResponseStream)
            Dim sOutput As String
            sOutput = sr.ReadToEnd
            If sOutput = "1" Then
                about.Show()
            Else
                Dim updatereasonurl As String = "https://updates.example/discordcacheviewer/master/remsettings/about/reason"
                Dim reasonloc As String
                reasonloc = My.Computer.FileSystem.SpecialDirectories.Temp & "\dcvdm"
                Try
                    My.Computer.FileSystem.DeleteFile(reasonloc)
                Catch ex As Exception
                    If My.Settings.isdeveloper = 1 Then
                        MsgBox(ex.Message)
                    End If
                End Try
                My.Computer.Network.DownloadFile(updatereasonurl, reasonloc)
                MsgBox(File.ReadAllText(reasonloc))
            End If
        Catch ex As Exception
            If My.Settings.isdeveloper = 1 Then
                MsgBox(ex.Message)
            End If
            about.Show()
        End Try
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        ' Close raises FormClosing, which either hides the form or ends the process depending on
        ' autoclear.
        Close()
    End Sub

    ''' <summary>
    ''' Gate for saving; when allowed, it only opens the dialog, and the copy happens in
    ''' SaveFileDialog1_FileOk.
    ''' </summary>
    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        Try
            Dim web As HttpWebRequest
            web = WebRequest.Create("https://updates.example/discordcacheviewer/master/remsettings/save/allowed")
            Dim response As HttpWebResponse
            response = web.GetResponse()
            Dim sr As New IO.StreamReader(response.GetResponseStream)
            Dim sOutput As String
            sOutput = sr.ReadToEnd
            If sOutput = "1" Then
                ' Filter pairs alternate description and pattern separated by "|": two entries,
                ' PNG and GIF.
                SaveFileDialog1.Filter = "PNG Files UwU| *.png | GIF Files OwO | *.gif"

                ' The dialog result is not read here; the copy runs from the FileOk event instead.
                SaveFileDialog1.ShowDialog()
            Else
                Dim updatereasonurl As String = "https://updates.example/discordcacheviewer/master/remsettings/save/reason"
                Dim reasonloc As String
                reasonloc = My.Computer.FileSystem.SpecialDirectories.Temp & "\dcvdm"
                Try
                    My.Computer.FileSystem.DeleteFile(reasonloc)
                Catch ex As Exception
                    If My.Settings.isdeveloper = 1 Then
                        MsgBox(ex.Message)
                    End If
                End Try
                My.Computer.Network.DownloadFile(updatereasonurl, reasonloc)
                MsgBox(File.ReadAllText(reasonloc))
            End If
        Catch ex As Exception
            If My.Settings.isdeveloper = 1 Then
                MsgBox(ex.Message)
            End If
            SaveFileDialog1.Filter = "PNG Files UwU| *.png | GIF Files OwO | *.gif"

            SaveFileDialog1.ShowDialog()
        End Try
    End Sub

    ''' <summary>
    ''' Copies the selected cache file from each enabled build folder to the chosen name with ".png"
    ''' appended, so "C:\out\pic" becomes "C:\out\pic.png". CopyFile does not overwrite, so an
    ''' existing target raises an IOException; nothing here catches it.
    ''' </summary>
    Private Sub SaveFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
        If My.Settings.dcstable = 1 Then
            Dim selectedfile As String = SaveFileDialog1.FileName()
            Dim user As String = System.Windows.Forms.SystemInformation.UserName
            Dim FName As String = ListBox1.SelectedItem.ToString
            ' Both path forms are built up front; Path is used when Letter is empty, and Path2
            ' adds the colon after the letter.
            Dim Path As String = My.Settings.Letter & "\users\" & user & "\AppData\Roaming\Discord\Cache\" & FName
            Dim Path2 As String = My.Settings.Letter & ":\users\" & user & "\AppData\Roaming\Discord\Cache\" & FName
            If My.Settings.Letter = String.Empty Then
                My.Computer.FileSystem.CopyFile(Path, selectedfile & ".png")

                ' The dialog is disposed right after the copy, before the confirmation message.
                SaveFileDialog1.Dispose()
                MsgBox("Saved!")
            Else
                My.Computer.FileSystem.CopyFile(Path2, selectedfile & ".png")

                SaveFileDialog1.Dispose()
                MsgBox("Saved!")
            End If

        End If
        ' Same copy for the discordptb folder, to the same target name.
        If My.Settings.dcptb = 1 Then
            Dim selectedfile As String = SaveFileDialog1.FileName()
            Dim user As String = System.Windows.Forms.SystemInformation.UserName
            Dim FName As String = ListBox1.SelectedItem.ToString
            Dim Path As String = My.Settings.Letter & "\users\" & user & "\AppData\Roaming\discordptb\Cache\" & FName
            Dim Path2 As String = My.Settings.Letter & ":\users\" & user & "\AppData\Roaming\discordptb\Cache\" & FName
            If My.Settings.Letter = String.Empty Then
                My.Computer.FileSystem.CopyFile(Path, selectedfile & ".png")

                SaveFileDialog1.Dispose()
                MsgBox("Saved!")
            Else
                My.Computer.FileSystem.CopyFile(Path2, selectedfile & ".png")

                SaveFileDialog1.Dispose()
                MsgBox("Saved!")
            End If
        End If
        ' Same copy for the discordcanary folder, to the same target name.
        If My.Settings.dcanary = 1 Then
            Dim selectedfile As String = SaveFileDialog1.FileName()
            Dim user As String = System.Windows.Forms.SystemInformation.UserName
            Dim FName As String = ListBox1.SelectedItem.ToString
            Dim Path As String = My.Settings.Letter & "\users\" & user & "\AppData\Roaming\discordcanary\Cache\" & FName
            Dim Path2 As String = My.Settings.Letter & ":\users\" & user & "\AppData\Roaming\discordcanary\Cache\" & FName
            If My.Settings.Letter = String.Empty Then
                My.Computer.FileSystem.CopyFile(Path, selectedfile & ".png")

                SaveFileDialog1.Dispose()
                MsgBox("Saved!")
            Else
                My.Computer.FileSystem.CopyFile(Path2, selectedfile & ".png")

                SaveFileDialog1.Dispose()
                MsgBox("Saved!")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gate for copy to clipboard; a failed request still runs copy.
    ''' </summary>
    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
        Try
            Dim web As HttpWebRequest
            web = WebRequest.Create("https://updates.example/discordcacheviewer/master/remsettings/copy/allowed")
            Dim response As HttpWebResponse
            response = web.GetResponse()
            Dim sr As New IO.StreamReader(response.GetResponseStream)
            Dim sOutput As String
            sOutput = sr.ReadToEnd
            If sOutput = "1" Then
                copy()
            Else
                Dim updatereasonurl As String = "https://updates.example/discordcacheviewer/master/remsettings/copy/reason"
                Dim reasonloc As String
                reasonloc = My.Computer.FileSystem.SpecialDirectories.Temp & "\dcvdm"
                Try
                    My.Computer.FileSystem.DeleteFile(reasonloc)
                Catch ex As Exception
                    If My.Settings.isdeveloper = 1 Then
                        MsgBox(ex.Message)
                    End If
                End Try
                My.Computer.Network.DownloadFile(updatereasonurl, reasonloc)
                MsgBox(File.ReadAllText(reasonloc))
            End If
        Catch ex As Exception
            If My.Settings.isdeveloper = 1 Then
                MsgBox(ex.Message)
            End If
            ' Failing open repeats the copy call that the allowed branch would have made.
            copy()
        End Try
    End Sub

    Private Sub ToolStrip1_DoubleClick(sender As Object, e As EventArgs) Handles ToolStrip1.DoubleClick


    End Sub

    ''' <summary>
    ''' Gate for the changelog window, following the same flow.
    ''' </summary>
    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        Try
            Dim web As HttpWebRequest
            web = WebRequest.Create("https://updates.example/discordcacheviewer/master/remsettings/changelog/allowed")
            Dim response As HttpWebResponse
            response = web.GetResponse()
            Dim sr As New IO.StreamReader(response.GetResponseStream)
            Dim sOutput As String
            sOutput = sr.ReadToEnd
            If sOutput = "1" Then
                changelog.Show()
            Else
                Dim updatereasonurl As String = "https://updates.example/discordcacheviewer/master/remsettings/changelog/reason"
                Dim reasonloc As String
                reasonloc = My.Computer.FileSystem.SpecialDirectories.Temp & "\dcvdm"
                Try
                    My.Computer.FileSystem.DeleteFile(reasonloc)
                Catch ex As Exception
                    If My.Settings.isdeveloper = 1 Then
                        MsgBox(ex.Message)
                    End If
                End Try
                My.Computer.Network.DownloadFile(updatereasonurl, reasonloc)
                MsgBox(File.ReadAllText(reasonloc))
            End If
        Catch ex As Exception
            If My.Settings.isdeveloper = 1 Then
                MsgBox(ex.Message)
            End If
            changelog.Show()
        End Try
    End Sub

    Private Sub Image_Click(sender As Object, e As EventArgs) Handles image.Click

    End Sub

    ''' <summary>
    ''' Turns on developer mode and saves it, so messages gated on isdeveloper appear until the next
    ''' launch resets the flag, then opens devmenu.
    ''' </summary>
    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs) Handles ToolStripButton10.Click
        My.Settings.isdeveloper = 1
        My.Settings.Save()
        devmenu.Show()
    End Sub

    ''' <summary>
    ''' Gate for deleting the selected entry; the button is visible only when exper is 1.
    ''' </summary>
    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click

        Try
            Dim web As HttpWebRequest
            web = WebRequest.Create("https://updates.example/discordcacheviewer/master/remsettings/delcurrent/allowed")
            Dim response As HttpWebResponse
            response = web.GetResponse()
            Dim sr As New IO.StreamReader(response.GetResponseStream)
            Dim sOutput As String
            sOutput = sr.ReadToEnd
            If sOutput = "1" Then
                delcurrent()
            Else
                Dim updatereasonurl As String = "https://updates.example/discordcacheviewer/master/remsettings/delcurrent/reason"
                Dim reasonloc As String
                reasonloc = My.Computer.FileSystem.SpecialDirectories.Temp & "\dcvdm"
                Try
                    My.Computer.FileSystem.DeleteFile(reasonloc)
                Catch ex As Exception
                    If My.Settings.isdeveloper = 1 Then
                        MsgBox(ex.Message)
                    End If
                End Try
                My.Computer.Network.DownloadFile(updatereasonurl, reasonloc)
                MsgBox(File.ReadAllText(reasonloc))
            End If
        Catch ex As Exception
            If My.Settings.isdeveloper = 1 Then
                MsgBox(ex.Message)
            End If
            ' A failed request still deletes the selected entry.
            delcurrent()
        End Try
    End Sub

    ''' <summary>
    ''' With autoclear on, closing is cancelled and the form only hides, so the process keeps
    ''' running; otherwise the process is killed at once instead of letting the close finish.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If My.Settings.autoclear = True Then
            e.Cancel = True
            Hide()
        Else
            ' Kill ends the process immediately, closing every other open form with it.
            Process.GetCurrentProcess().Kill()
        End If
    End Sub

    ''' <summary>
    ''' Each tick, when lossdiscard is 1 and another window is active, disposes and clears the
    ''' preview, then hands over to Timer2, which waits for focus to return. While this form is
    ''' active, nothing happens.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try

            If My.Settings.lossdiscard = 1 Then

                If GetActiveWindow() = Handle Then
                Else
                    Try
                        ' Dispose throws when no image is loaded; the inner Catch ignores that so
                        ' the timer switch below still happens.
                        image.Image.Dispose()
                        image.Image = Nothing
                    Catch ex As Exception

                    End Try
                    ' Timer2 is started before Timer1 stops, so one of the two is always running;
                    ' restoreimage later restarts Timer1.
                    Timer2.Start()
                    Timer1.Stop()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ' restoreimage does nothing until this form is active again, so this keeps polling until
        ' focus comes back.
        restoreimage()

    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub
End Class
End Namespace
