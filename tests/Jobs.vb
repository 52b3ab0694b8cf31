Namespace DiscordCacheViewer.Tests
''' <summary>
''' Runs one job that ends the process, as a process of its own: the tests start this assembly with
''' the job's name and read what it prints.
''' </summary>
Public Module Jobs
    Public Sub Main(args As String())
    End Sub
End Module
End Namespace
