''' <summary>
''' Checks the page served at startup and after a later ClipLoad. App.Start put
''' "&lt;b&gt;hello&lt;/b&gt;" on the clipboard before Form1 was shown and kept that first response
''' in StartPage.
''' </summary>
Public Class StartTests
    Inherits App

    <Fact>
    Public Sub StartServesClipboardTextInTemplate()
        ' The expected page is HTMLHead with @CSS@ empty, @Char@ as UTF-8 and @ArtText@ as the
        ' clipboard text.
        Dim expected = My.Settings.HTMLHead.Replace("@CSS@", "").Replace("@Char@", "UTF-8").Replace("@ArtText@", "<b>hello</b>")
        Assert.Equal("HTTP/1.1 200 OK", StartPage.Status)
        Assert.Contains("<body>" & vbCrLf & "<b>hello</b>", StartPage.Text())
        Assert.Equal(expected, StartPage.Text())
    End Sub

    <Fact>
    Public Sub NewClipboardTextIsServedAfterNextClipLoad()
        Clip("<i>changed</i>")
        Ui(Sub() Form.ClipLoad())
        Dim page = Fetch("/").Text()
        Assert.Contains("<i>changed</i>", page)
        ' Text without a meta tag is expected to be served with charset UTF-8.
        Assert.Contains("charset=UTF-8""", page)
    End Sub
End Class
