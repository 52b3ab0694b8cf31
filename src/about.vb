' Dialog that shows the running application's version, opens two external web pages from link
' labels, and closes on a button click.
Imports System.Windows.Forms

Namespace DiscordCacheViewer
Public NotInheritable Class about
    Private Sub about_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' ProductVersion is read from the assembly's metadata, so the label follows each build
        ' without the form being edited.
        Label4.Text = Application.ProductVersion
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Process.Start hands the web address to the system, which opens it in the default
        ' browser.
        System.Diagnostics.Process.Start("https://github.com/PeldaVia/")
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Close()
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        System.Diagnostics.Process.Start("https://useiconic.com/open")
    End Sub

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub
End Class
End Namespace
