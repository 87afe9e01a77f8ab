''' <summary>
''' Drives the size dialog, a preset size item and the file-watch dialog through App.Modal, then
''' checks Form1's client size or the page Fetch returns after each ClipLoad. WatchFile opens
''' Dialog2 from FileWatchStart, fills in a path and a charset and presses OK. Dialog2's OK empties
''' FWtTime, so the next ClipLoad loads the file at once. Every test shares one Form1 and one
''' folder, so each test writes a file with its own name. Dispose puts the form back into clipboard
''' mode afterwards.
''' </summary>
Public Class DialogTests
    Inherits App
    Implements IDisposable

    ''' <summary>After each test: back to clipboard watch mode, with FileWatchStart enabled again.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Form1 belongs to App's own STA thread, so this runs through Ui. FileWatchStatus is
        ' cleared before ClipLoad so that the call reads the clipboard again.
        Ui(Sub()
               Form.FileWatchStatus = False
               Form.ClipLoad()
           End Sub)
    End Sub

    <Fact>
    Public Sub SizeDialogSetsWidthAndKeepsEmptyHeight()
        ' These locals are filled inside Ui calls, because ClientSize is read on the form's
        ' thread.
        Dim before = 0
        Dim after As Drawing.Size
        Ui(Sub() before = Form.ClientSize.Height)
        ' Modal needs the dialog itself to see when it becomes visible. The open action returns
        ' only once Dialog1 closes, and the inside action runs within its modal loop.
        Modal(Function() My.Forms.Dialog1,
              Sub() Form.数値を指定ToolStripMenuItem.PerformClick(),
              Sub()
                  My.Forms.Dialog1.SizeX.Text = "640"
                  ' IsNumeric("") is False, so SizeNum gives 640 for X and -1 for Y, and the form
                  ' gets SizeChg(640, -1).
                  My.Forms.Dialog1.SizeY.Text = ""
                  My.Forms.Dialog1.OK_Button.PerformClick()
              End Sub)
        Ui(Sub() after = Form.ClientSize)
        Assert.Equal(640, after.Width)
        ' The -1 for the empty field leaves the height as it was before the dialog opened.
        Assert.Equal(before, after.Height)
    End Sub

    <Fact>
    Public Sub PresetItemSetsItsWidth()
        Dim width = 0
        Ui(Sub()
               ' The click and the read happen in one Ui call, so the width is read after the menu
               ' item has acted.
               Form.ToolStripMenuItem6.PerformClick()
               width = Form.ClientSize.Width
           End Sub)
        Assert.Equal(1024, width)
    End Sub

    ''' <summary>
    ''' Returns the number of message boxes Modal closed; callers here ignore it. The charset string
    ''' must be one of the items in Dialog2's CharSet combo.
    ''' </summary>
    Private Function WatchFile(path As String, charSet As String) As Integer
        Return Modal(Function() My.Forms.Dialog2,
                     Sub() Form.FileWatchStart.PerformClick(),
                     Sub()
                         My.Forms.Dialog2.FilePath.Text = path
                         My.Forms.Dialog2.CharSet.SelectedItem = charSet
                         My.Forms.Dialog2.OK_Button.PerformClick()
                     End Sub)
    End Function

    <Fact>
    Public Sub WatchedFileIsServedInItsCharsetUntilStopped()
        Dim file = IO.Path.Combine(Dir, "watch-sjis.html")
        Dim sjis = Text.Encoding.GetEncoding(932)
        Dim meta = "<meta http-equiv=""Content-Type"" content=""text/html; charset=Shift_JIS"">"
        IO.File.WriteAllText(file, meta & "<p>監視中の文書</p>", sjis)
        ' With "auto", the test expects the charset to come from the meta tag. The served page is
        ' read as code page 932 and carries the name upper-cased.
        WatchFile(file, "auto")
        Ui(Sub() Form.ClipLoad())
        Dim page = Fetch("/").Text(932)
        Assert.Contains("charset=SHIFT_JIS""", page)
        Assert.Contains("<p>監視中の文書</p>", page)

        IO.File.WriteAllText(file, meta & "<p>書き換えた文書</p>", sjis)
        ' The write time moves forward so it differs from the time seen at the last load, even
        ' when both writes land in the same clock tick.
        IO.File.SetLastWriteTime(file, Date.Now.AddSeconds(5))
        Ui(Sub() Form.ClipLoad())
        Assert.Contains("<p>書き換えた文書</p>", Fetch("/").Text(932))

        ' The HTML5 form, with the name in quotes.
        IO.File.WriteAllText(file, "<meta charset=""Shift_JIS""><p>新しい形の文書</p>", sjis)
        ' Ten seconds is past the earlier +5, so this rewrite also counts as a change.
        IO.File.SetLastWriteTime(file, Date.Now.AddSeconds(10))
        Ui(Sub() Form.ClipLoad())
        page = Fetch("/").Text(932)
        Assert.Contains("charset=SHIFT_JIS""", page)
        Assert.Contains("<p>新しい形の文書</p>", page)

        ' New clipboard text goes in before stopping, so the page proves that the clipboard, not
        ' the file, was read after FileWatchStop.
        Clip("<u>clipboard again</u>")
        Ui(Sub()
               Form.FileWatchStop.PerformClick()
               Form.ClipLoad()
           End Sub)
        Assert.Contains("<u>clipboard again</u>", Fetch("/").Text())
    End Sub

    <Fact>
    Public Sub WatchedFileIsReadInTheChosenCharset()
        Dim file = IO.Path.Combine(Dir, "watch-euc.html")
        ' No meta tag names a charset, so only the EUC-JP chosen in the dialog can decode the
        ' file. The assertion reads the page as UTF-8.
        IO.File.WriteAllText(file, "<p>指定した文字コード</p>", Text.Encoding.GetEncoding(51932))
        WatchFile(file, "EUC-JP")
        Ui(Sub() Form.ClipLoad())
        Assert.Contains("<p>指定した文字コード</p>", Fetch("/").Text())
    End Sub

    <Fact>
    Public Sub DeletedOrLockedWatchedFileKeepsThePreviewUntilItCanBeRead()
        Dim file = IO.Path.Combine(Dir, "watch-gone.html")
        IO.File.WriteAllText(file, "<p>first</p>")
        WatchFile(file, "UTF-8")
        Ui(Sub() Form.ClipLoad())
        IO.File.Delete(file)
        ' The file is gone, and the page is expected to keep the last loaded text.
        Ui(Sub() Form.ClipLoad())
        Assert.Contains("<p>first</p>", Fetch("/").Text())
        ' FileShare.None holds the new file exclusively, so this ClipLoad cannot read it and
        ' "first" must still be served.
        Using editor = IO.File.Open(file, IO.FileMode.CreateNew, IO.FileAccess.Write, IO.FileShare.None)
            Dim bytes = Text.Encoding.UTF8.GetBytes("<p>second</p>")
            editor.Write(bytes, 0, bytes.Length)
            editor.Flush()
            Ui(Sub() Form.ClipLoad())
            Assert.Contains("<p>first</p>", Fetch("/").Text())
        End Using
        ' The handle is closed once Using ends, so this load reads "second".
        Ui(Sub() Form.ClipLoad())
        Assert.Contains("<p>second</p>", Fetch("/").Text())
    End Sub

    <Fact>
    Public Sub MissingFileKeepsDialogOpenAndClipboardMode()
        Dim visible = False
        Dim watching = True
        ' A missing path makes Dialog2 show one MsgBox, which Modal closes and counts.
        Dim boxes = Modal(Function() My.Forms.Dialog2,
                          Sub() Form.FileWatchStart.PerformClick(),
                          Sub()
                              My.Forms.Dialog2.FilePath.Text = IO.Path.Combine(Dir, "missing.html")
                              My.Forms.Dialog2.OK_Button.PerformClick()
                              ' The state is captured inside the modal loop, after OK and before
                              ' Cancel closes the dialog.
                              visible = My.Forms.Dialog2.Visible
                              watching = Form.FileWatchStatus
                              ' Cancel closes the dialog so that the open action, and with it
                              ' Modal, can return.
                              My.Forms.Dialog2.Cancel_Button.PerformClick()
                          End Sub)
        Assert.Equal(1, boxes)
        Assert.True(visible)
        Assert.False(watching)
    End Sub
End Class
