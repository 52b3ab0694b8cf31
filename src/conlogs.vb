Namespace DiscordCacheViewer
''' <summary>
''' Log window. changelog appends its progress and errors to TextBox1.
''' </summary>
Public Class conlogs
End Class
End Namespace
