' Mirrors integer flags in My.Settings, where 1 means on and 0 off, into four check boxes and
' back. Saving persists the boxes and then loads or closes the clearhandler form to match the
' auto-clear flag. Resetting restores fixed defaults, including three flags with no box here, then
' refreshes the boxes.
Namespace DiscordCacheViewer
Public Class accsettings
    ''' <summary>
    ''' Any stored value other than 1 leaves its box unchecked.
    ''' </summary>
    Sub rechecksettings()
        If My.Settings.autoclear = 1 Then CheckBox1.Checked = True Else CheckBox1.Checked = False
        If My.Settings.acskipopennot = 1 Then CheckBox4.Checked = True Else CheckBox4.Checked = False
        If My.Settings.acskiperror = 1 Then CheckBox6.Checked = True Else CheckBox6.Checked = False
        If My.Settings.notifclearsuc = 1 Then CheckBox7.Checked = True Else CheckBox7.Checked = False
    End Sub

    Private Sub Accsettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        rechecksettings()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If CheckBox1.Checked = True Then My.Settings.autoclear = 1 Else My.Settings.autoclear = 0
        If CheckBox4.Checked = True Then My.Settings.acskipopennot = 1 Else My.Settings.acskipopennot = 0
        If CheckBox6.Checked = True Then My.Settings.acskiperror = 1 Else My.Settings.acskiperror = 0
        If CheckBox7.Checked = True Then My.Settings.notifclearsuc = 1 Else My.Settings.notifclearsuc = 0
        My.Settings.Save()
        MsgBox("Saved")
        ' Show followed by Hide makes clearhandler load while staying out of sight.
        If My.Settings.autoclear = 1 Then clearhandler.Show() : clearhandler.Hide() Else clearhandler.Close()
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        My.Settings.autoclear = 0
        My.Settings.acskip = 1
        My.Settings.acskipnofile = 1
        My.Settings.acskipopennot = 0
        My.Settings.acskipfilenot = 0
        My.Settings.acskiperror = 1
        My.Settings.notifclearsuc = 0
        My.Settings.Save()
        clearhandler.Close()
        ' This runs after the save so the boxes show the new defaults, such as error skipping
        ' checked.
        rechecksettings()
        MsgBox("Settings Reset")
    End Sub
End Class
End Namespace
