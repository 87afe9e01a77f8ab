Imports System.IO

Public Class Form1
    ''' <summary>
    ''' The thread is created with the form but only started in Form1_Shown, after it is set to STA.
    ''' FormClosing aborts it, which is how SvSetup learns to stop its listener.
    ''' </summary>
    Dim Sv As New Threading.Thread(AddressOf SvSetup)
    Public Shared SrvAddr, SoftVer, SoftName, SoftCopy, ArtData As String
    Public Shared IEDocScroll As Integer
    ''' <summary>
    ''' Chooses the source that ClipLoad reads: False means clipboard text, True means the file at
    ''' FileWatchPath.
    ''' </summary>
    Public FileWatchStatus As Boolean
    ''' <summary>
    ''' FWtTime and FWtTimeOld hold the watched file's last-write time as text from consecutive
    ''' ticks. ClipData and ClipDataOld do the same for clipboard text, and a difference in either
    ''' pair triggers a reload.
    ''' </summary>
    Public FileWatchPath, FWtTimeOld, FWtTime, ClipDataOld, ClipData As String

    Public Declare Function SetClipboardViewer Lib "user32.dll" (ByVal hWndNewViewer As Integer) As Integer

    ''' <summary>
    ''' Settings are saved in "exit" mode while the form still has its final size and position.
    ''' Abort then raises ThreadAbortException in SvSetup so the listener is stopped, and End
    ''' terminates the process.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SetSave("exit")
        Sv.Abort()
        End
    End Sub
    Private Sub Form1_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        WinNameChg()
    End Sub
    Private Sub ExBrB1_Click(sender As Object, e As EventArgs) Handles ExBrB1.Click
        ExBrowser(1)
    End Sub
    Private Sub ExBrB2_Click(sender As Object, e As EventArgs) Handles ExBrB2.Click
        ExBrowser(2)
    End Sub
    Private Sub ExBrB3_Click(sender As Object, e As EventArgs) Handles ExBrB3.Click
        ExBrowser(3)
    End Sub
    ''' <summary>
    ''' Refresh stays disabled from the start of a navigation until IE_DocumentCompleted re-enables
    ''' it. F5 in IE_PreviewKeyDown obeys the same flag.
    ''' </summary>
    Private Sub IE_Navigating(sender As Object, e As WebBrowserNavigatingEventArgs) Handles IE.Navigating
        RefBt.Enabled = False
    End Sub
    Private Sub IE_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles IE.DocumentCompleted
        If IE.CanGoBack = True Then
            IEBk.Enabled = True
        Else
            IEBk.Enabled = False
        End If
        If IE.CanGoForward = True Then
            IEFw.Enabled = True
        Else
            IEFw.Enabled = False
        End If
        RefBt.Enabled = True

        WinNameChg()

        ' The scroll offset is restored only when the loaded URL equals SrvAddr exactly. A page
        ' reloaded with a "#" fragment still in its URL keeps whatever position IE gives it.
        Dim NowURL As String = ""
        If Not IsNothing(IE.Document) Then
            NowURL = IE.Document.Url.ToString
        End If
        If NowURL = SrvAddr Then
            IE.Document.Window.ScrollTo(0, IEDocScroll)
        End If
    End Sub
    Private Sub IE_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles IE.PreviewKeyDown
        ' F1 to F3 act like the external-browser buttons and are ignored while ExBrIconChg has
        ' left the matching button disabled.
        If e.KeyData = Keys.F1 AndAlso ExBrB1.Enabled = True Then
            ExBrowser(1)
        End If
        If e.KeyData = Keys.F2 AndAlso ExBrB2.Enabled = True Then
            ExBrowser(2)
        End If
        If e.KeyData = Keys.F3 AndAlso ExBrB3.Enabled = True Then
            ExBrowser(3)
        End If
        If e.KeyData = Keys.F5 AndAlso RefBt.Enabled = True Then
            IE.Refresh()
        End If
        If e.KeyData = Keys.F6 Then
            setting.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Writes 10000 as the emulation value for this executable's file name. SetLoad would read that
    ''' back as 10 in setting.IEV, since it divides by 1000.
    ''' </summary>
    Private Sub ToolStripButton2_Click_1(sender As Object, e As EventArgs)
        Dim regkey As Microsoft.Win32.RegistryKey
        regkey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Internet Explorer\Main\FeatureControl\FEATURE_BROWSER_EMULATION\")
        regkey.SetValue(System.IO.Path.GetFileName(System.Windows.Forms.Application.ExecutablePath), 10000, Microsoft.Win32.RegistryValueKind.DWord)
        regkey.Close()
    End Sub
    ''' <summary>
    ''' Reads the Version value under Internet Explorer in HKEY_LOCAL_MACHINE and shows it as text.
    ''' </summary>
    Private Sub ToolStripButton2_Click_2(sender As Object, e As EventArgs)
        Dim regkey As Microsoft.Win32.RegistryKey
        regkey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Internet Explorer")
        MsgBox(regkey.GetValue("Version").ToString())
    End Sub
    Private Sub IEF(sender As Object, e As EventArgs) Handles IEFw.Click
        IE.GoForward()
    End Sub
    Private Sub IEB(sender As Object, e As EventArgs) Handles IEBk.Click
        IE.GoBack()
    End Sub
    Private Sub サイズ指定ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 数値を指定ToolStripMenuItem.Click
        Dialog1.ShowDialog()
    End Sub
    Private Sub Form1_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.Icon = My.Resources.MainIcon
        SetLoad()
        SoftVer = My.Application.Info.Version.ToString
        SoftName = My.Application.Info.Title
        SoftCopy = My.Application.Info.Copyright

        SrvAddr = "http://127.0.0.1:" & My.Settings.ServPort & "/"
        Sv.SetApartmentState(Threading.ApartmentState.STA)
        Sv.Start()
        Me.Text = SoftName & " (" & ClientSize.Width.ToString & "x" & ClientSize.Height.ToString & "px)"
        ExBrIconChg()
        ClipLoad()
        IE.Navigate(SrvAddr)
        ModeChg()
    End Sub
    ''' <summary>
    ''' Dialog2 is shown modally, so the toolbar icon reflects FileWatchStatus as it stands after
    ''' the dialog closes. Emptying ClipData on return to clipboard mode makes the next ClipLoad
    ''' tick see any clipboard text as changed and reload.
    ''' </summary>
    Private Sub FileWatchStart_Click(sender As Object, e As EventArgs) Handles FileWatchStart.Click
        Dialog2.ShowDialog()
        If FileWatchStatus = True Then
            FWTS.Image = My.Resources.file
        Else
            FWTS.Image = My.Resources.clip
            ClipData = ""
        End If
    End Sub
    Private Sub ToolStripDropDownButton2_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub FileWatchStop_Click(sender As Object, e As EventArgs) Handles FileWatchStop.Click
        ' Clearing ClipData here forces a reload from the clipboard on the next tick, because any
        ' non-empty clipboard text then differs from ClipDataOld.
        FileWatchPath = ""
        FileWatchStatus = False
        If FileWatchStatus = True Then
            FWTS.Image = My.Resources.file
        End If
        If FileWatchStatus = False Then
            FWTS.Image = My.Resources.clip
            ClipData = ""
        End If
    End Sub

    Private Sub PresetWindowSize(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click, ToolStripMenuItem4.Click, ToolStripMenuItem5.Click, ToolStripMenuItem6.Click, ToolStripMenuItem7.Click, ToolStripMenuItem8.Click, ToolStripMenuItem9.Click, ToolStripMenuItem10.Click, ToolStripMenuItem11.Click
        ' The menu item's Text is converted implicitly to the width, so it must be a number. For
        ' example, "1024" sets a width of 1024 and keeps the current height through the -1.
        SizeChg(CType(sender, ToolStripMenuItem).Text, -1)
    End Sub
    Private Sub RefFloat(sender As Object, e As EventArgs) Handles RefTs.Click
        My.Settings.WinToF = 1
        ModeChg()
    End Sub
    Private Sub NoTop_Click(sender As Object, e As EventArgs) Handles NoTop.Click
        My.Settings.WinToF = 0
        ModeChg()
    End Sub
    Private Sub AlwTop_Click(sender As Object, e As EventArgs) Handles AlwTop.Click
        My.Settings.WinToF = 2
        ModeChg()
    End Sub
    Private Sub ToolStripMenuItem1_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        setting.ShowDialog()
    End Sub
    Private Sub RefBt_Click(sender As Object, e As EventArgs) Handles RefBt.Click
        IE.Refresh()
    End Sub
    Private Sub IE_StatusTextChanged(sender As Object, e As EventArgs) Handles IE.StatusTextChanged
        IEStatus.Text = IE.StatusText
    End Sub
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' The title shows the client size and the current document title, e.g. "Name (800x600px)
    ''' [Page]". It is rebuilt on every resize and after every page load.
    ''' </summary>
    Public Function WinNameChg() As Boolean
        Me.Text = SoftName & " (" & ClientSize.Width.ToString & "x" & ClientSize.Height.ToString & "px) [" & IE.DocumentTitle & "]"
        Return True
    End Function
    ''' <summary>
    ''' Passing -1 for either side keeps that side's current client size. The window is restored to
    ''' Normal first, so the new size applies to a window that can actually take it.
    ''' </summary>
    Public Function SizeChg(ByVal SizeX As Integer, ByVal SizeY As Integer) As Boolean
        If Me.WindowState <> FormWindowState.Normal Then
            Me.WindowState = FormWindowState.Normal
        End If
        If SizeY = -1 Then
            SizeY = Me.ClientSize.Height
        End If
        If SizeX = -1 Then
            SizeX = Me.ClientSize.Width
        End If
        Me.ClientSize = New Size(SizeX, SizeY)
        Return True
    End Function
    ''' <summary>
    ''' Reload discards unsaved changes so the setting dialog is filled from stored values. CurDir
    ''' falls back to the process's current directory when nothing is stored.
    ''' </summary>
    Public Function SetLoad() As Boolean
        My.Settings.Reload()
        If My.Settings.CurDir = "" Then
            My.Settings.CurDir = System.IO.Directory.GetCurrentDirectory
        End If
        setting.SetHead.Text = My.Settings.HTMLHead
        setting.SetCSS.Text = My.Settings.CSSAddr
        setting.SetCDir.Text = My.Settings.CurDir
        setting.SvP.Text = My.Settings.ServPort
        setting.ExtBro1.Text = My.Settings.ExBr1
        setting.ExtBro2.Text = My.Settings.ExBr2
        setting.ExtBro3.Text = My.Settings.ExBr3
        Me.WindowState = My.Settings.WinStat
        setting.ChkIP.SelectedIndex = My.Settings.ChkIP
        setting.AccIP.Text = My.Settings.AccIP
        setting.NavOrRef.Checked = My.Settings.NavOrRef
        ' IEV's upper limit is IE's major version. Below 7, the control is pinned to that single
        ' version and disabled.
        setting.IEV.Maximum = IE.Version.Major
        If IE.Version.Major < 7 Then
            setting.IEV.Maximum = IE.Version.Major
            setting.IEV.Minimum = IE.Version.Major
            setting.IEV.Enabled = False
        End If

        Dim regbro, regver As Microsoft.Win32.RegistryKey
        Dim curcheck, curver As Short
        regver = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Internet Explorer\Main\FeatureControl\FEATURE_BROWSER_EMULATION\")
        ' The emulation value is stored as the version times 1000, so 11000 shows as 11. A missing
        ' or zero value selects IEV's minimum.
        curver = regver.GetValue(System.IO.Path.GetFileName(System.Windows.Forms.Application.ExecutablePath))
        regver.Close()
        If Not (curver = 0) Then
            setting.IEV.Value = curver / 1000
        End If
        If curver = 0 Then
            setting.IEV.Value = setting.IEV.Minimum
        End If

        regbro = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Internet Explorer\Main\FeatureControl\FEATURE_GPU_RENDERING\")
        curcheck = regbro.GetValue(System.IO.Path.GetFileName(System.Windows.Forms.Application.ExecutablePath))
        regbro.Close()
        ' A non-zero stored value, as written from EnGPUAcc.CheckState in SetSave, shows the box
        ' checked. A missing value reads as zero and leaves it unchecked.
        setting.EnGPUAcc.Checked = curcheck <> 0

        Dim WinSetBin As String
        ' WinSet is a two-bit field: bit 0 enables restoring position and bit 1 enables restoring
        ' size. For example, 2 pads to "10", so Mid(…,2,1) "0" turns position off and Mid(…,1,1)
        ' "1" turns size on.
        WinSetBin = Convert.ToString(My.Settings.WinSet, 2).PadLeft(2, "0")
        setting.WinPosEn.Checked = Mid(WinSetBin, 2, 1)
        setting.WinSizEn.Checked = Mid(WinSetBin, 1, 1)
        setting.WinSTim.Enabled = setting.WinSizEn.Checked
        setting.WinPTim.Enabled = setting.WinPosEn.Checked
        ' WinTim packs the two timing choices the same way: bit 0 is WinPTim's index and bit 1 is
        ' WinSTim's. SetSave rebuilds it as WinSTim*2+WinPTim.
        WinSetBin = Convert.ToString(My.Settings.WinTim, 2).PadLeft(2, "0")
        setting.WinPTim.SelectedIndex = Mid(WinSetBin, 2, 1)
        setting.WinSTim.SelectedIndex = Mid(WinSetBin, 1, 1)
        ' A stored X+Y of zero, as with the default 0 and 0, counts as nothing saved, so the
        ' window keeps its designer size or location.
        If (setting.WinSizEn.Checked = True) And Not ((My.Settings.WinSizeX + My.Settings.WinSizeY) = 0) Then
            SizeChg(My.Settings.WinSizeX, My.Settings.WinSizeY)
        End If
        If (setting.WinPosEn.Checked = True) And Not ((My.Settings.WinPosX + My.Settings.WinPosY) = 0) Then
            Me.Location = New Point(My.Settings.WinPosX, My.Settings.WinPosY)
        End If
        Return True
    End Function
    ''' <summary>
    ''' Mode "set" copies the setting dialog into My.Settings and the registry. Mode "exit" only
    ''' records window geometry. Both modes store the window state and save.
    ''' </summary>
    Public Function SetSave(ByVal Mode As String) As Boolean
        Dim WinSetWor As Integer
        Dim WinPosWor, WinSizWor As Integer
        If setting.WinPosEn.Checked = True Then
            WinPosWor = 1
        Else
            WinPosWor = 0
        End If
        If setting.WinSizEn.Checked = True Then
            WinSizWor = 1
        Else
            WinSizWor = 0
        End If
        WinSetWor = WinPosWor + (WinSizWor * 2)
        Dim WinSetTim As Integer
        ' For example, WinSTim index 1 and WinPTim index 0 give 2. Size is then stored when
        ' settings are applied, and position is stored at exit.
        WinSetTim = (setting.WinSTim.SelectedIndex * 2) + setting.WinPTim.SelectedIndex
        If Mode = "set" Then
            My.Settings.CSSAddr = setting.SetCSS.Text
            My.Settings.HTMLHead = setting.SetHead.Text
            My.Settings.CurDir = setting.SetCDir.Text
            My.Settings.WinSet = CByte(WinSetWor)
            My.Settings.WinTim = CByte(WinSetTim)
            ' CInt throws for port text that is not numeric, leaving the settings after this line
            ' unchanged in this call.
            My.Settings.ServPort = CInt(setting.SvP.Text)
            My.Settings.ExBr1 = setting.ExtBro1.Text
            My.Settings.ExBr2 = setting.ExtBro2.Text
            My.Settings.ExBr3 = setting.ExtBro3.Text
            My.Settings.AccIP = setting.AccIP.Text
            My.Settings.ChkIP = CByte(setting.ChkIP.SelectedIndex)
            My.Settings.NavOrRef = setting.NavOrRef.Checked

            Dim regbro, regver As Microsoft.Win32.RegistryKey

            regver = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Internet Explorer\Main\FeatureControl\FEATURE_BROWSER_EMULATION\")
            ' This is the inverse of SetLoad's division: an IEV of 11 is written as 11000.
            regver.SetValue(System.IO.Path.GetFileName(System.Windows.Forms.Application.ExecutablePath), setting.IEV.Value * 1000, Microsoft.Win32.RegistryValueKind.DWord)
            regver.Close()

            regbro = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Internet Explorer\Main\FeatureControl\FEATURE_GPU_RENDERING\")
            regbro.SetValue(System.IO.Path.GetFileName(System.Windows.Forms.Application.ExecutablePath), setting.EnGPUAcc.CheckState, Microsoft.Win32.RegistryValueKind.DWord)
            regbro.Close()
        End If
        ' Timing index 1 means "store when settings are applied". The position is stored only when
        ' WinPTim is 1, i.e. WinSetTim is 1 or 3.
        If ((WinSetTim = 1) Or (WinSetTim = 3)) And (Mode = "set") Then
            If WinPosWor = 1 Then
                My.Settings.WinPosX = Me.Location.X
                My.Settings.WinPosY = Me.Location.Y
            End If
        End If
        If ((WinSetTim = 2) Or (WinSetTim = 3)) And (Mode = "set") Then
            If WinSizWor = 1 Then
                My.Settings.WinSizeX = Me.ClientSize.Width
                My.Settings.WinSizeY = Me.ClientSize.Height
            End If
        End If
        ' A minimized window's location and size are not its own, so they are not stored at exit.
        If ((WinSetTim = 2) Or (WinSetTim = 0)) And (Mode = "exit") Then
            If WinPosWor = 1 And Me.WindowState <> FormWindowState.Minimized Then
                My.Settings.WinPosX = Me.Location.X
                My.Settings.WinPosY = Me.Location.Y
            End If
        End If
        If ((WinSetTim = 1) Or (WinSetTim = 0)) And (Mode = "exit") Then
            If WinSizWor = 1 And Me.WindowState <> FormWindowState.Minimized Then
                My.Settings.WinSizeX = Me.ClientSize.Width
                My.Settings.WinSizeY = Me.ClientSize.Height
            End If
        End If
        My.Settings.WinStat = Me.WindowState
        My.Settings.Save()
        Return True
    End Function

    Public Function SvSetup() As String
        ' The port is read once, when the thread starts, and the listener accepts connections on
        ' every interface. A port changed later in settings is not picked up by this listener, and
        ' SrvAddr is also built only once in Form1_Shown.
        Dim li As New System.Net.Sockets.TcpListener(System.Net.IPAddress.Any, My.Settings.ServPort)
        Try
            '待ち受け開始
            li.Start()

            ' Pending is polled, so the loop never blocks in AcceptTcpClient and keeps running
            ' until the thread is aborted. Each accepted client goes to its own new HTTPSv, and no
            ' reference to it is kept here.
            While True
                'ブラウザへの接続
                Dim cli As System.Net.Sockets.TcpClient

                'クライアントが接続要求をしているか確認
                If li.Pending() Then
                    cli = li.AcceptTcpClient()
                    Dim lisv As HTTPSv = New HTTPSv(cli)
                End If
            End While

        Catch ex As System.Threading.ThreadAbortException
            'Applicationの終了時にSocektを閉じる
            li.Stop()
            Return True

        Catch ex As Exception
            ' Any other failure, such as Start finding the port already taken, ends the thread
            ' after this message. ServiceNotification lets the box appear even though it is raised
            ' from this worker thread rather than the form's.
            MessageBox.Show(
                "サーバー起動時にエラーが発生しました。" & vbLf & vbLf & ex.Message,
                "サーバー起動エラー",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error,
                MessageBoxDefaultButton.Button1,
                MessageBoxOptions.ServiceNotification)
        End Try
        Return True
    End Function
    ''' <summary>
    ''' It runs on every ClTimer tick and once from Form1_Shown before the first navigation. In
    ''' clipboard mode, any change in the text triggers a reload. In file mode, a change in the
    ''' file's last-write time triggers one. In both cases the new text goes to HTTPSv.ArtData.
    ''' </summary>
    Public Function ClipLoad() As Boolean Handles ClTimer.Tick
        Dim NeedReload As Boolean = False
        If FileWatchStatus = False Then
            FileWatchStop.Enabled = False
            FileWatchStart.Enabled = True
            ClipDataOld = ClipData
            If Clipboard.ContainsText Then
                ' ArtData is set on every tick that finds text, even when the text is unchanged,
                ' but only a difference from the previous tick asks for a reload.
                ClipData = Clipboard.GetDataObject.GetData(DataFormats.Text)
                HTTPSv.ArtData = ClipData
                If Not ClipData = ClipDataOld Then
                    NeedReload = True
                End If
            End If

        End If
        If FileWatchStatus = True Then
            FileWatchStop.Enabled = True
            FileWatchStart.Enabled = False
            FWtTimeOld = FWtTime
            FWtTime = File.GetLastWriteTime(FileWatchPath)
            If Not FWtTime = FWtTimeOld Then
                Try
                    Dim CharSet As String = "UTF-8"
                    If Dialog2.CharSet.Text = "auto" Then
                        ' The sniffing read uses the default decoding, which is enough to find an
                        ' ASCII charset declaration in most byte encodings before the file is read
                        ' again with the chosen one.
                        Dim ChkData As String = File.ReadAllText(FileWatchPath)
                        ' Takes the text after "charset=" and an optional quote, up to a quote, bar
                        ' or ">". For example, content="text/html; charset=Shift_JIS" and
                        ' charset="Shift_JIS" both yield SHIFT_JIS. With no match the group is
                        ' empty, and the Case Else below falls back to UTF-8.
                        Dim CfRgx As New System.Text.RegularExpressions.Regex("charset\=""?(?<CharSet>[a-z|A-Z|0-9].*?)[""|>]", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
                        Dim CfRes As System.Text.RegularExpressions.Match = CfRgx.Match("" & ChkData)
                        CharSet = CfRes.Groups("CharSet").ToString.ToUpper
                    Else
                        CharSet = Dialog2.CharSet.Text.ToUpper
                    End If
                    ' Names come from Dialog2's CharSet text or from the sniffed declaration, both
                    ' in upper case. Any name not listed here, including an empty sniff, is read
                    ' as UTF-8.
                    Select Case (CharSet)
                        Case "EUC-JP"
                            HTTPSv.ArtData = File.ReadAllText(FileWatchPath, System.Text.Encoding.GetEncoding(51932))
                        Case "SHIFT_JIS"
                            HTTPSv.ArtData = File.ReadAllText(FileWatchPath, System.Text.Encoding.GetEncoding(932))
                        Case "UTF-8"
                            HTTPSv.ArtData = File.ReadAllText(FileWatchPath, System.Text.Encoding.UTF8)
                        Case "ISO-2022-JP", "JIS(ISO-2022-JP)"
                            HTTPSv.ArtData = File.ReadAllText(FileWatchPath, System.Text.Encoding.GetEncoding(50220))
                        Case Else
                            CharSet = "UTF-8"
                            HTTPSv.ArtData = File.ReadAllText(FileWatchPath, System.Text.Encoding.UTF8)
                    End Select
                    NeedReload = True
                Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                    ' A deleted or locked file keeps the last preview. Clearing FWtTime makes the
                    ' next tick try again.
                    FWtTime = ""
                End Try
            End If
        End If
        If NeedReload = True Then
            Dim NowURL As String = ""
            If Not IsNothing(IE.Document) Then
                NowURL = IE.Document.Url.ToString
            End If
            ' The scroll position is recorded only while IE shows the preview itself, with or
            ' without a fragment. If the user has browsed away, IE is simply sent back to SrvAddr.
            If (NowURL = SrvAddr) Or NowURL.StartsWith(SrvAddr & "#") Then
                ' IE_DocumentCompleted scrolls the reloaded page back to this offset. The root element
                ' scrolls in standards mode and the body in quirks mode.
                IEDocScroll = Math.Max(IE.Document.GetElementsByTagName("HTML")(0).ScrollTop, IE.Document.Body.ScrollTop)
                ' NavOrRef picks between a fresh navigation to SrvAddr, which drops any fragment,
                ' and Refresh, which reloads the current URL as it is.
                If My.Settings.NavOrRef = False Then
                    IE.Navigate(SrvAddr)
                End If
                If My.Settings.NavOrRef = True Then
                    IE.Refresh()
                End If
            Else
                IE.Navigate(SrvAddr)
            End If
            ' Setting TopMost on and then off brings the window in front once per reload without
            ' leaving it on top. This is the WinToF 1 mode chosen through RefFloat.
            If My.Settings.WinToF = 1 Then
                TopMost = True
                TopMost = False
            End If
        End If
        Return True
    End Function
    Public Function ModeChg() As Boolean
        ' WinToF 0 is normal stacking, 1 raises the window on each reload (see ClipLoad), and 2
        ' keeps it always on top. The menu checks and toolbar image are kept in step with it.
        Select Case My.Settings.WinToF
            Case 0
                RefTs.Checked = False
                NoTop.Checked = True
                AlwTop.Checked = False
                TopMost = False
                TopMode.Image = My.Resources.nt
            Case 1
                RefTs.Checked = True
                NoTop.Checked = False
                AlwTop.Checked = False
                TopMost = False
                TopMode.Image = My.Resources.rwt
            Case 2
                RefTs.Checked = False
                NoTop.Checked = False
                AlwTop.Checked = True
                TopMost = True
                TopMode.Image = My.Resources.awt
        End Select
        Return True
    End Function
    ''' <summary>
    ''' Only 1 to 3 are accepted, and anything else returns False without launching. The stored
    ''' executable path is started with SrvAddr as its argument.
    ''' </summary>
    Public Function ExBrowser(ByVal ExNum As Byte) As Boolean
        Dim ExBrowserPath As String
        Select Case ExNum
            Case 1
                ExBrowserPath = My.Settings.ExBr1
            Case 2
                ExBrowserPath = My.Settings.ExBr2
            Case 3
                ExBrowserPath = My.Settings.ExBr3
            Case Else
                Return False
        End Select
        System.Diagnostics.Process.Start(ExBrowserPath, SrvAddr)
        Return True
    End Function

    ''' <summary>
    ''' Each button starts disabled with the generic application icon. It is enabled, with the
    ''' executable's own icon, only if its stored path names an existing file, and this disabled
    ''' state is what the F1 to F3 keys check.
    ''' </summary>
    Public Function ExBrIconChg() As Boolean
        ExBrB1.Image = SystemIcons.Application.ToBitmap
        ExBrB2.Image = SystemIcons.Application.ToBitmap
        ExBrB3.Image = SystemIcons.Application.ToBitmap
        ExBrB1.Enabled = False
        ExBrB2.Enabled = False
        ExBrB3.Enabled = False
        ' When all three paths are empty, the file checks are skipped and the buttons stay
        ' disabled.
        If Not My.Settings.ExBr1 & My.Settings.ExBr2 & My.Settings.ExBr3 = "" Then
            If File.Exists(My.Settings.ExBr1) Then
                ExBrB1.Enabled = True
                ExBrB1.Image = System.Drawing.Icon.ExtractAssociatedIcon(My.Settings.ExBr1).ToBitmap
            End If
            If File.Exists(My.Settings.ExBr2) Then
                ExBrB2.Enabled = True
                ExBrB2.Image = System.Drawing.Icon.ExtractAssociatedIcon(My.Settings.ExBr2).ToBitmap
            End If
            If File.Exists(My.Settings.ExBr3) Then
                ExBrB3.Enabled = True
                ExBrB3.Image = System.Drawing.Icon.ExtractAssociatedIcon(My.Settings.ExBr3).ToBitmap
            End If
        End If
        Return True
    End Function
End Class
