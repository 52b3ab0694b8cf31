Namespace DiscordCacheViewer
''' <summary>
''' Status window that Form1_Load shows while it loads. Form1 writes each step into Label3 and
''' closes it when loading ends.
''' </summary>
Public Class loadstatus
End Class
End Namespace
