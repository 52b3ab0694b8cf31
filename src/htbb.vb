Namespace DiscordCacheViewer
''' <summary>
''' Chooses which toolbar buttons Form1 shows. Each check box mirrors one show setting, where 1
''' means shown and 0 hidden.
''' </summary>
Public Class htbb
    ''' <summary>
    ''' Load ticks a box only when its setting is exactly 1, so 0 or any other stored value leaves
    ''' it unticked. CheckBox1 to CheckBox8 follow the order save, copy, update, changelog, reload,
    ''' clear cache, about, exit.
    ''' </summary>
    Private Sub Htbb_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If My.Settings.showsave = 1 Then CheckBox1.Checked = True Else CheckBox1.Checked = False
        If My.Settings.showcopy = 1 Then CheckBox2.Checked = True Else CheckBox2.Checked = False
        If My.Settings.showupdate = 1 Then CheckBox3.Checked = True Else CheckBox3.Checked = False
        If My.Settings.showchangelog = 1 Then CheckBox4.Checked = True Else CheckBox4.Checked = False
        If My.Settings.showreload = 1 Then CheckBox5.Checked = True Else CheckBox5.Checked = False
        If My.Settings.showclearcache = 1 Then CheckBox6.Checked = True Else CheckBox6.Checked = False
        If My.Settings.showabout = 1 Then CheckBox7.Checked = True Else CheckBox7.Checked = False
        If My.Settings.showexit = 1 Then CheckBox8.Checked = True Else CheckBox8.Checked = False
    End Sub

    ''' <summary>
    ''' Settings are written only here, so closing the window any other way keeps the stored choice
    ''' and Form1's toolbar unchanged.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If CheckBox1.Checked = True Then My.Settings.showsave = 1 Else My.Settings.showsave = 0
        If CheckBox2.Checked = True Then My.Settings.showcopy = 1 Else My.Settings.showcopy = 0
        If CheckBox3.Checked = True Then My.Settings.showupdate = 1 Else My.Settings.showupdate = 0
        If CheckBox4.Checked = True Then My.Settings.showchangelog = 1 Else My.Settings.showchangelog = 0
        If CheckBox5.Checked = True Then My.Settings.showreload = 1 Else My.Settings.showreload = 0
        If CheckBox6.Checked = True Then My.Settings.showclearcache = 1 Else My.Settings.showclearcache = 0
        If CheckBox7.Checked = True Then My.Settings.showabout = 1 Else My.Settings.showabout = 0
        If CheckBox8.Checked = True Then My.Settings.showexit = 1 Else My.Settings.showexit = 0
        ' The values are saved before Form1's buttons change, so the toolbar and the stored
        ' settings agree once the window closes.
        My.Settings.Save()
        ' The button numbers do not follow the box order. CheckBox3 (showupdate) drives
        ' ToolStripButton6, and CheckBox8 (showexit) drives ToolStripButton5. A new box must
        ' therefore be paired with its button by meaning, not by number.
        Form1.ToolStripButton7.Visible = CheckBox1.Checked
        Form1.ToolStripButton8.Visible = CheckBox2.Checked
        Form1.ToolStripButton6.Visible = CheckBox3.Checked
        Form1.ToolStripButton9.Visible = CheckBox4.Checked
        Form1.ToolStripButton2.Visible = CheckBox5.Checked
        Form1.ToolStripButton3.Visible = CheckBox6.Checked
        Form1.ToolStripButton4.Visible = CheckBox7.Checked
        Form1.ToolStripButton5.Visible = CheckBox8.Checked
        Me.Close()
    End Sub
End Class
End Namespace
