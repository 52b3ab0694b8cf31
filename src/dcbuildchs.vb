Namespace DiscordCacheViewer
''' <summary>
''' Chooses which Discord builds are listed: each check box mirrors dcstable, dcptb or dcanary,
''' where 1 means on and 0 means off.
''' </summary>
Public Class dcbuildchs
    Private Sub Dcbuildchs_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If My.Settings.dcstable = 1 Then CheckBox1.Checked = True Else CheckBox1.Checked = False
        If My.Settings.dcptb = 1 Then CheckBox2.Checked = True Else CheckBox2.Checked = False
        If My.Settings.dcanary = 1 Then CheckBox3.Checked = True Else CheckBox3.Checked = False
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If CheckBox1.Checked = True Then My.Settings.dcstable = 1 Else My.Settings.dcstable = 0
        If CheckBox2.Checked = True Then My.Settings.dcptb = 1 Else My.Settings.dcptb = 0
        If CheckBox3.Checked = True Then My.Settings.dcanary = 1 Else My.Settings.dcanary = 0
        My.Settings.Save()
        Form1.refreshlist()
        Me.Close()
    End Sub
End Class
End Namespace
