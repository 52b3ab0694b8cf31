Namespace DiscordCacheViewer.Tests
Public Class StartTests
    <Fact>
    Public Sub LoadListsTheStableCacheAndClosesTheStatusWindow()
        Sample()
        ' An empty list of message-box texts means loading opened no box.
        Dim texts = Answer(Sub() Form1.Show())
        Assert.Empty(texts)
        ' Sorting makes the check ignore listing order; only the stable build's two Cache entries
        ' may appear.
        Assert.Equal({"data_0", "img1"}, Listed().OrderBy(Function(n) n))
        ' Either disposing or hiding the status window passes.
        Assert.True(loadstatus.IsDisposed OrElse Not loadstatus.Visible)
    End Sub
End Class
End Namespace
