''' <summary>
''' Tests the setting dialog and Form1's SetLoad and SetSave against My.Settings. Tests change
''' settings or dialog controls directly. Dispose saves the defaults again and loads them into the
''' dialog, so each test starts from the same state. InSettings opens the dialog through
''' ToolStripMenuItem1 with Modal. Assertions after My.Settings.Reload see only what was saved, not
''' values that were merely set in memory.
''' </summary>
Public Class SettingTests
    Inherits App
    Implements IDisposable

    ''' <summary>After each test: default settings, saved, and loaded into the dialog.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ResetSettings()
        ' SetLoad runs on the form's thread and puts the restored defaults back into the dialog's
        ' controls.
        Ui(Sub() Form.SetLoad())
    End Sub

    ''' <summary>Opens the settings dialog from the gear button and runs inside in it.</summary>
    Private Function InSettings(inside As Action) As Integer
        Return Modal(Function() My.Forms.setting, Sub() Form.ToolStripMenuItem1.PerformClick(), inside)
    End Function

    <Fact>
    Public Sub SetLoadFillsTheDialogFromSettings()
        Dim got As Object() = Nothing
        My.Settings.ServPort = 9123
        My.Settings.ExBr1 = "/opt/browser"
        My.Settings.ChkIP = 1
        My.Settings.AccIP = "192.168.1."
        My.Settings.NavOrRef = True
        My.Settings.WinSet = 2
        My.Settings.WinTim = 1
        My.Settings.WinSizeX = 700
        My.Settings.WinSizeY = 500
        My.Settings.Save()
        Ui(Sub()
               Form.SetLoad()
               Dim s = My.Forms.setting
               got = {s.SvP.Text, s.ExtBro1.Text, s.ChkIP.SelectedIndex, s.AccIP.Text, s.NavOrRef.Checked,
                      s.WinSizEn.Checked, s.WinPosEn.Checked, s.WinSTim.SelectedIndex, s.WinPTim.SelectedIndex,
                      Form.ClientSize.Width, Form.ClientSize.Height}
           End Sub)
        ' Expected: ChkIP 1 becomes index 1. WinSet 2 ticks WinSizEn and not WinPosEn. WinTim 1
        ' gives WinSTim 0 and WinPTim 1, and WinSizeX and WinSizeY become the client size.
        Assert.Equal(New Object() {"9123", "/opt/browser", 1, "192.168.1.", True, True, False, 0, 1, 700, 500}, got)
    End Sub

    <Fact>
    Public Sub OkWithBadPortKeepsDialogOpenAndSavesNothing()
        Dim visible = False
        Dim boxes = InSettings(Sub()
                                   ' "abc" is not a valid port. One message box is expected, and
                                   ' the ExtBro1 change must not be saved either.
                                   My.Forms.setting.SvP.Text = "abc"
                                   My.Forms.setting.ExtBro1.Text = "/changed"
                                   My.Forms.setting.OK_Button.PerformClick()
                                   ' Looked at on a timer message, once the modal loop has acted on the
                                   ' click (Mono runs a BeginInvoke before the loop looks again).
                                   Dim later As New Windows.Forms.Timer() With {.Interval = 100}
                                   AddHandler later.Tick, Sub()
                                                              ' The timer disposes itself first, so its handler
                                                              ' runs only once.
                                                              later.Dispose()
                                                              visible = My.Forms.setting.Visible
                                                              ' Cancel closes the dialog so that Modal can return.
                                                              My.Forms.setting.Cancel_Button.PerformClick()
                                                          End Sub
                                   later.Start()
                               End Sub)
        ' Reload shows what is stored on disk: ServPort is still the test port and ExBr1 keeps its
        ' default "".
        My.Settings.Reload()
        Assert.Equal(1, boxes)
        Assert.True(visible)
        Assert.Equal(Port, My.Settings.ServPort)
        Assert.Equal("", My.Settings.ExBr1)
    End Sub

    <Fact>
    Public Sub OkSavesTheValuesAndSetLoadGivesThemBack()
        Dim got As Object() = Nothing
        InSettings(Sub()
                       With My.Forms.setting
                           .SvP.Text = "9200"
                           .SetHead.Text = "<html><body>@ArtText@</body></html>"
                           .SetCSS.Text = "style.css"
                           .ExtBro1.Text = "/b1"
                           .ExtBro2.Text = "/b2"
                           .ExtBro3.Text = "/b3"
                           .ChkIP.SelectedIndex = 1
                           .AccIP.Text = "10.0.0."
                           .NavOrRef.Checked = True
                           .WinSizEn.Checked = True
                           .WinSTim.SelectedIndex = 1
                           .WinPosEn.Checked = False
                           .WinPTim.SelectedIndex = 0
                           .OK_Button.PerformClick()
                       End With
                   End Sub)
        My.Settings.Reload()
        With My.Settings
            ' Expected packing: size on and position off give WinSet 2. WinSTim 1 and WinPTim 0
            ' give WinTim 2, compared with WinTim 1 for 0 and 1 in
            ' SetLoadFillsTheDialogFromSettings. CurDir stays the test folder.
            Assert.Equal(New Object() {9200, Dir, "<html><body>@ArtText@</body></html>", "style.css", "/b1", "/b2", "/b3", CByte(1), "10.0.0.", True, CByte(2), CByte(2)},
                         New Object() { .ServPort, .CurDir, .HTMLHead, .CSSAddr, .ExBr1, .ExBr2, .ExBr3, .ChkIP, .AccIP, .NavOrRef, .WinSet, .WinTim})
        End With
        ' The controls change without OK, so SetLoad must bring back the saved values {True,
        ' False, 1, 0}.
        Ui(Sub()
               My.Forms.setting.WinSizEn.Checked = False
               My.Forms.setting.WinPosEn.Checked = True
               My.Forms.setting.WinPTim.SelectedIndex = 1
               Form.SetLoad()
               With My.Forms.setting
                   got = { .WinSizEn.Checked, .WinPosEn.Checked, .WinSTim.SelectedIndex, .WinPTim.SelectedIndex}
               End With
           End Sub)
        Assert.Equal(New Object() {True, False, 1, 0}, got)
    End Sub

    <Fact>
    Public Sub WindowSizeAndPositionAreSavedWhenTheTimingCombosSay()
        ' Size is saved on "set" (WinSTim 1) and position on "exit" (WinPTim 0).
        Ui(Sub()
               ' The dialog's timing controls are set directly, and SetSave reads them from there.
               With My.Forms.setting
                   .WinSizEn.Checked = True
                   .WinSTim.SelectedIndex = 1
                   .WinPosEn.Checked = True
                   .WinPTim.SelectedIndex = 0
               End With
               Form.Location = New Drawing.Point(37, 41)
               ' On "set" only the size is expected to be saved; the position keeps its default
               ' 0,0.
               Form.SetSave("set")
           End Sub)
        My.Settings.Reload()
        Assert.Equal(New Integer() {Form.ClientSize.Width, Form.ClientSize.Height, 0, 0},
                     New Integer() {My.Settings.WinSizeX, My.Settings.WinSizeY, My.Settings.WinPosX, My.Settings.WinPosY})
        ' The 0 is set in memory only. Since SetSave("exit") saves the settings, a 0 after Reload
        ' shows that exit did not rewrite the size.
        My.Settings.WinSizeX = 0
        Ui(Sub() Form.SetSave("exit"))
        My.Settings.Reload()
        Assert.Equal(New Integer() {0, 37, 41}, New Integer() {My.Settings.WinSizeX, My.Settings.WinPosX, My.Settings.WinPosY})
    End Sub

    <Fact>
    Public Sub ResetButtonRestoresAndSavesTheDefaults()
        My.Settings.ExBr1 = "/before/reset"
        My.Settings.Save()
        ' Button4 is expected to show one message box and save the defaults, including port 8080.
        Dim boxes = InSettings(Sub() My.Forms.setting.Button4.PerformClick())
        My.Settings.Reload()
        Assert.Equal(1, boxes)
        Assert.Equal("", My.Settings.ExBr1)
        Assert.Equal(8080, My.Settings.ServPort)
        Assert.Contains("@ArtText@", My.Settings.HTMLHead)
    End Sub

    <Fact>
    Public Sub SettingsFolderButtonStartsExplorerOnUserConfig()
        Dim stub = IO.Path.GetFullPath(AppDomain.CurrentDomain.BaseDirectory)
        ' Walks up from the test binaries' folder until a stubs/explorer.exe is found.
        While Not IO.File.Exists(IO.Path.Combine(stub, "stubs", "explorer.exe"))
            stub = IO.Path.GetDirectoryName(stub)
        End While
        stub = IO.Path.Combine(stub, "stubs", "explorer.exe")
        Dim bin = IO.Path.Combine(Dir, "bin")
        Dim out = IO.Path.Combine(Dir, "explorer.out")
        IO.Directory.CreateDirectory(bin)
        ' A script named explorer.exe in bin runs the stub with the same arguments and writes its
        ' output to out.
        Script(IO.Path.Combine(bin, "explorer.exe"), """" & stub & """ ""$@"" > """ & out & """")
        Dim path = Environment.GetEnvironmentVariable("PATH")
        ' bin is put first on PATH, so the dialog's explorer.exe resolves to the script.
        Environment.SetEnvironmentVariable("PATH", bin & ":" & path)
        Try
            InSettings(Sub()
                           My.Forms.setting.Button7.PerformClick()
                           My.Forms.setting.Cancel_Button.PerformClick()
                       End Sub)
            ' Under Mono the path that ConfigurationManager names is not the file My.Settings writes.
            Assert.Matches("^explorer\.exe: select /\S+/user\.config \((exists|missing)\)$", WaitForFile(out))
        Finally
            ' PATH is restored in Finally, so later tests see the original even if this one fails.
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
    End Sub
End Class
