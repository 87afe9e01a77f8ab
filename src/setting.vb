' Lets the user edit application settings and shows version and host information. Small handlers
' enable dependent controls, fill text boxes from file and folder pickers, and open Explorer on
' the per-user config file. The OK handler checks the port text and only then hands control to
' Form1 to save and reload. BrowserSelect is shared by the three external-browser buttons and
' returns an empty string when the user cancels.
Imports System.IO
Imports System.Text
Imports System.Net
Imports System.Configuration

Public Class setting
    ''' <summary>
    ''' Setting DialogResult before Close lets the caller read Cancel from ShowDialog.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub WinSizEn_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles WinSizEn.CheckedChanged
        ' The timer control is enabled only while its checkbox is ticked, and it updates on every
        ' toggle.
        WinSTim.Enabled = WinSizEn.Checked
    End Sub

    Private Sub WinPosEn_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles WinPosEn.CheckedChanged
        WinPTim.Enabled = WinPosEn.Checked
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim ofd As OpenFileDialog
        ofd = New OpenFileDialog()
        ofd.FileName = "template.html"
        ofd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyComputer)
        ofd.Filter = "HTML(*.html;*.htm)|*.html;*.htm|Text(*.txt)|*.txt|すべてのファイル(*.*)|*.*"
        ofd.FilterIndex = 1
        ofd.Title = "ヘッダーファイルを開く"
        ofd.Multiselect = False
        ofd.RestoreDirectory = True
        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Encoding.Default decodes with the system's active code page rather than detecting
            ' the file's encoding, and the whole file replaces the text in SetHead.
            Dim stread As New StreamReader(ofd.OpenFile(), System.Text.Encoding.Default)
            SetHead.Text = stread.ReadToEnd()
            stread.Close()
        End If
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim ExBpath As String = BrowserSelect()
        ' An empty result means the picker was cancelled, so the current path is kept.
        If ExBpath <> "" Then
            ExtBro1.Text = ExBpath
        End If
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Dim ExBpath As String = BrowserSelect()
        If ExBpath <> "" Then
            ExtBro2.Text = ExBpath
        End If
    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        Dim ExBpath As String = BrowserSelect()
        If ExBpath <> "" Then
            ExtBro3.Text = ExBpath
        End If
    End Sub


    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        Dim fbd As FolderBrowserDialog = New FolderBrowserDialog
        fbd.Description = "サーバールートに設定するフォルダを選択して下さい。"
        fbd.RootFolder = Environment.SpecialFolder.Desktop
        ' Prefilling SelectedPath opens the dialog at the current folder; when the box is empty it
        ' starts at the Desktop root.
        If SetCDir.Text <> "" Then
            fbd.SelectedPath = SetCDir.Text
        End If
        fbd.ShowNewFolderButton = False

        If fbd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            SetCDir.Text = fbd.SelectedPath
        End If
    End Sub

    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click
        ' PerUserRoamingAndLocal resolves the per-user local user.config path, and the "/select,"
        ' argument makes Explorer open its folder with that file highlighted.
        Dim config As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.PerUserRoamingAndLocal)
        System.Diagnostics.Process.Start("explorer.exe", "/select, " & config.FilePath)
    End Sub


    ''' <summary>
    ''' For example, "8080" passes all four tests, "80.5" fails because Int gives 80, "65536" fails
    ''' the upper bound, and "abc" stops at IsNumeric.
    ''' </summary>
    Private Sub OK_Button_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' AndAlso is required: the comparisons convert the text to a number, so they must only run
        ' after IsNumeric has accepted it. Negative numbers and fractions are refused.
        If IsNumeric(SvP.Text) AndAlso SvP.Text >= 0 AndAlso SvP.Text < 65536 AndAlso Int(SvP.Text) = SvP.Text Then
            ' OK_Button sets no DialogResult of its own, so that a bad port keeps the dialog open;
            ' OK is assigned here for the caller to see it.
            DialogResult = Windows.Forms.DialogResult.OK
            ' Form1 saves the settings before this dialog closes; afterwards Form1's browser is
            ' navigated to SrvAddr and its icon is refreshed.
            Form1.SetSave("set")
            Me.Close()
            Form1.IE.Navigate(Form1.SrvAddr)
            Form1.ExBrIconChg()
        Else
            MsgBox("ポート番号は数値(0-65535)で入力して下さい。")
        End If
    End Sub

    Private Sub Button4_Click_1(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        Me.Close()
        DialogResult = Windows.Forms.DialogResult.Cancel
        ' Reset restores the defaults in memory and Save writes them out, but values the program
        ' has already applied stay in use, so the message asks for a restart.
        With My.Settings
            .Reset()
            .Save()
        End With
        MsgBox("設定を初期化しました。再起動後有効になります。" & vbLf & "※ウィンドウ位置とサイズは初期化されません。")
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles VerInfoSite.LinkClicked
        System.Diagnostics.Process.Start(VerInfoSite.Text)
    End Sub

    Private Sub setting_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The first entry of the host's address list is shown as the local IP.
        Dim MyDNS = Dns.GetHostName()
        Dim MyDNSEntry As IPHostEntry = Dns.GetHostByName(MyDNS)
        Dim IPAddr As IPAddress = MyDNSEntry.AddressList(0)

        VerInfoCopy.Text = Form1.SoftCopy
        VerInfoIcon.Image = My.Resources.VerInfoIcon
        VerInfoTitle.Text = Form1.SoftName
        VerInfoVer.Text = "Version: " & Form1.SoftVer
        LocIP.Text = IPAddr.ToString()
        OS.Text = My.Computer.Info.OSFullName()
        InstIEVer.Text = Form1.IE.Version.ToString
        ' Matching Form1's TopMost keeps the dialog from opening behind an always-on-top main
        ' window.
        Me.TopMost = Form1.TopMost

        ' HeadSet receives the initial focus.
        HeadSet.Select()
    End Sub

    Private Sub ChkIP_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ChkIP.SelectedIndexChanged
        ' Only index 1 enables AccIP; any other index, including -1 for no selection, disables it.
        If ChkIP.SelectedIndex = 1 Then
            AccIP.Enabled = True
        Else
            AccIP.Enabled = False
        End If
    End Sub

    Private Sub IEV_ValueChanged(sender As System.Object, e As System.EventArgs) Handles IEV.ValueChanged
        ' Values above 8 enable EnGPUAcc and 8 or below disable it, so 9 enables it and 8 disables
        ' it.
        If IEV.Value > 8 Then
            EnGPUAcc.Enabled = True
        End If
        If IEV.Value <= 8 Then
            EnGPUAcc.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Returns the chosen file's full path, or an empty string on cancel, which each caller treats
    ''' as "leave unchanged".
    ''' </summary>
    Public Function BrowserSelect() As String
        Dim ofd As OpenFileDialog
        ofd = New OpenFileDialog()
        ofd.FileName = ""
        ofd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.MyComputer)
        ofd.Filter = "実行可能ファイル|*.exe|すべてのファイル(*.*)|*.*"
        ofd.FilterIndex = 1
        ofd.Title = "指定するブラウザの選択"
        ofd.Multiselect = False
        ofd.RestoreDirectory = True
        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return ofd.FileName
        Else
            Return ""
        End If
    End Function


End Class
