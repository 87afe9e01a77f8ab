Public Class StartTests
    Inherits App

    <Fact>
    Public Sub StartServesClipboardTextInTemplate()
        Dim expected = My.Settings.HTMLHead.Replace("@CSS@", "").Replace("@Char@", "UTF-8").Replace("@ArtText@", "<b>hello</b>")
        Assert.Equal("HTTP/1.1 200 OK", StartPage.Status)
        Assert.Equal(expected, StartPage.Text())
    End Sub
End Class
