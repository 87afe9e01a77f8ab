''' <summary>
''' Checks the top-mode menu items and the external-browser buttons of the main window, working on
''' Form1 through Ui.
''' </summary>
Public Class MainWindowTests
    Inherits App

    <Fact>
    Public Sub TopModeItemsSetWinToFChecksAndTopMost()
        Dim got As New List(Of String)
        Ui(Sub()
               ' After each click, WinToF, the three check marks and TopMost are recorded. AlwTop
               ' is expected to give 2 and TopMost, RefTs 1, and NoTop 0.
               For Each item In {Form.AlwTop, Form.RefTs, Form.NoTop}
                   item.PerformClick()
                   got.Add(String.Join(",", My.Settings.WinToF, Form.RefTs.Checked, Form.AlwTop.Checked, Form.NoTop.Checked, Form.TopMost))
               Next
           End Sub)
        Assert.Equal({"2,False,True,False,True", "1,True,False,False,False", "0,False,False,True,False"}, got)
    End Sub

    <Fact>
    Public Sub BrowserButtonsFollowTheirPathsAndOpenThePreview()
        Dim browser = IO.Path.Combine(Dir, "browser.sh")
        Dim out = IO.Path.Combine(Dir, "browser.out")
        ' The stub writes its first argument to out, so the URL the button passed can be read
        ' back.
        Script(browser, "echo ""$1"" > """ & out & """")
        Dim enabled As Boolean() = Nothing
        Try
            My.Settings.ExBr1 = browser
            ' A path that does not exist and an empty path are expected to leave buttons 2 and 3
            ' disabled.
            My.Settings.ExBr2 = IO.Path.Combine(Dir, "no-browser")
            My.Settings.ExBr3 = ""
            Ui(Sub()
                   Form.ExBrIconChg()
                   enabled = {Form.ExBrB1.Enabled, Form.ExBrB2.Enabled, Form.ExBrB3.Enabled}
                   Form.ExBrB1.PerformClick()
               End Sub)
            Assert.Equal({True, False, False}, enabled)
            Assert.Equal("http://127.0.0.1:" & Port & "/", WaitForFile(out))
        Finally
            ' The ExBr values were never saved, so Reload drops them, and ExBrIconChg brings the
            ' buttons back in line.
            My.Settings.Reload()
            Ui(Sub() Form.ExBrIconChg())
        End Try
    End Sub
End Class
