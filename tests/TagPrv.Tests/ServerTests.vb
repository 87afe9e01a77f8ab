''' <summary>
''' Exercises the program's HTTP server through App.Fetch. It covers files under CurDir (App.Dir),
''' 404 and 500 answers, clients that connect at the same moment, the ChkIP and AccIP gates, the
''' charset of the served page, an empty clipboard and open file handles while the server waits.
''' </summary>
Public Class ServerTests
    Inherits App

    <Fact>
    Public Sub ServesFilesUnderCurDirByteForByte()
        Dim css = Text.Encoding.UTF8.GetBytes("body { color: red; }")
        ' All 256 byte values are used, so any text decoding or line-ending change in serving
        ' would alter the body.
        Dim bin = Enumerable.Range(0, 256).Select(Function(i) CByte(i)).ToArray()
        IO.File.WriteAllBytes(IO.Path.Combine(Dir, "style.css"), css)
        IO.Directory.CreateDirectory(IO.Path.Combine(Dir, "img"))
        IO.File.WriteAllBytes(IO.Path.Combine(Dir, "img", "dot.bin"), bin)
        Dim cssPage = Fetch("/style.css")
        Dim binPage = Fetch("/img/dot.bin")
        Assert.Equal("HTTP/1.1 200 OK", cssPage.Status)
        Assert.Equal(css, cssPage.Body)
        Assert.Equal("HTTP/1.1 200 OK", binPage.Status)
        Assert.Equal(bin, binPage.Body)
    End Sub

    <Fact>
    Public Sub MissingOrClimbingPathsAnswer404()
        ' Enough "../" to climb from CurDir to the root, where /etc/passwd exists.
        Dim depth = Dir.Split(New Char() {"/"c}, StringSplitOptions.RemoveEmptyEntries).Length
        ' For example, Dir "/tmp/tagprv-x" splits into 2 parts, giving "/..%2f..%2fetc%2fpasswd".
        ' The encoded slashes keep the climb inside one path segment.
        Dim climb = "/" & String.Concat(Enumerable.Repeat("..%2f", depth)) & "etc%2fpasswd"
        Assert.Equal("HTTP/1.1 404 Not Found", Fetch("/missing.css").Status)
        Assert.Equal("HTTP/1.1 404 Not Found", Fetch(climb).Status)
        Dim markup = Fetch("/a<b>x</b>.html")
        Assert.Equal("HTTP/1.1 404 Not Found", markup.Status)
        ' The 404 page is expected to echo the requested path with its markup HTML-escaped, inside
        ' <i>.
        Assert.Contains("<i>/a&lt;b&gt;x&lt;/b&gt;.html</i>", markup.Text())
    End Sub

    <Fact>
    Public Sub LockedFileAnswers500AndIsServedOnceFree()
        Dim file = IO.Path.Combine(Dir, "locked.css")
        IO.File.WriteAllText(file, "p {}")
        ' While this exclusive handle is open the server cannot read the file. After it closes,
        ' the same request must succeed.
        Using IO.File.Open(file, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
            Assert.Equal("HTTP/1.1 500 Internal Server Error", Fetch("/locked.css").Status)
        End Using
        Assert.Equal("p {}", Fetch("/locked.css").Text())
    End Sub

    <Fact>
    Public Sub ClientsAtOnceEachGetTheirOwnFile()
        For i = 0 To 19
            IO.File.WriteAllText(IO.Path.Combine(Dir, $"page{i}.txt"), $"page {i}")
        Next
        For round = 1 To 5
            Dim got(19) As String
            ' The barrier releases all 20 threads together so the requests overlap. Each thread
            ' writes only its own slot got(i), and five rounds give more chances to interleave.
            Dim start As New Threading.Barrier(20)
            Dim clients = Enumerable.Range(0, 20).Select(Function(i) New Threading.Thread(Sub()
                                                                                           start.SignalAndWait()
                                                                                           got(i) = Fetch($"/page{i}.txt").Text()
                                                                                       End Sub)).ToList()
            clients.ForEach(Sub(t) t.Start())
            clients.ForEach(Sub(t) t.Join())
            Assert.Equal(Enumerable.Range(0, 20).Select(Function(i) $"page {i}"), got)
        Next
    End Sub

    <Fact>
    Public Sub IpRulesGateOtherAddresses()
        Try
            My.Settings.ChkIP = 2
            Dim denied = Fetch("/", "127.0.0.2")
            Assert.Equal("HTTP/1.1 403 Forbidden", denied.Status)
            Assert.Equal("Access Denied to 127.0.0.2", denied.Text())
            Assert.Equal("HTTP/1.1 200 OK", Fetch("/").Status)
            My.Settings.ChkIP = 1
            My.Settings.AccIP = "127.0.0."
            Assert.Equal("HTTP/1.1 200 OK", Fetch("/", "127.0.0.2").Status)
            My.Settings.AccIP = "10."
            Assert.Equal("HTTP/1.1 403 Forbidden", Fetch("/", "127.0.0.2").Status)
        Finally
            ' None of these changes were saved, so Reload restores the stored ChkIP and AccIP.
            My.Settings.Reload()
        End Try
    End Sub

    <Theory>
    <InlineData("Shift_JIS", 932)>
    <InlineData("EUC-JP", 51932)>
    <InlineData("ISO-2022-JP", 50220)>
    Public Sub PageIsEncodedInTheCharsetTheTextNames(name As String, codePage As Integer)
        Clip("<meta http-equiv=""Content-Type"" content=""text/html; charset=" & name & """><p>日本語の本文</p>")
        Ui(Sub() Form.ClipLoad())
        Dim page = Fetch("/").Text(codePage)
        ' The meta tag is expected back with the charset name upper-cased, and the body decodes
        ' with that name's code page.
        Assert.Contains("charset=" & name.ToUpper() & """", page)
        Assert.Contains("<p>日本語の本文</p>", page)
    End Sub

    <Fact>
    Public Sub EmptyClipboardTextServesClipBlank()
        Clip("")
        Ui(Sub() Form.ClipLoad())
        ' An empty clipboard is expected to serve the ClipBlank setting's text.
        Assert.Contains(My.Settings.ClipBlank, Fetch("/").Text())
    End Sub

    <Fact>
    Public Sub WaitingServerOpensNoFiles()
        ' /proc/self/fd lists this process's open descriptors, including the server's, since it
        ' runs in the same process. Fewer than 20 new ones over 2 s means the idle server is not
        ' opening files as it waits.
        Dim before = IO.Directory.GetFileSystemEntries("/proc/self/fd").Length
        Threading.Thread.Sleep(2000)
        Dim after = IO.Directory.GetFileSystemEntries("/proc/self/fd").Length
        Assert.True(after - before < 20, $"open files went from {before} to {after}")
    End Sub
End Class
