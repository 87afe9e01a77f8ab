<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class setting
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(setting))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.SetCSS = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SetHead = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.WinSizEn = New System.Windows.Forms.CheckBox()
        Me.WinPosEn = New System.Windows.Forms.CheckBox()
        Me.WinSTim = New System.Windows.Forms.ComboBox()
        Me.WinPTim = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SvP = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ExtBro3 = New System.Windows.Forms.TextBox()
        Me.ExtBro2 = New System.Windows.Forms.TextBox()
        Me.ExtBro1 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.HeadSet = New System.Windows.Forms.TabControl()
        Me.GenSet = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.EnGPUAcc = New System.Windows.Forms.CheckBox()
        Me.IEV = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.AccIP = New System.Windows.Forms.TextBox()
        Me.ChkIP = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.LocIP = New System.Windows.Forms.TextBox()
        Me.InstIEVer = New System.Windows.Forms.TextBox()
        Me.OS = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.SetCDir = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.VerInfoCopy = New System.Windows.Forms.Label()
        Me.VerInfoSite = New System.Windows.Forms.LinkLabel()
        Me.VerInfoVer = New System.Windows.Forms.Label()
        Me.VerInfoTitle = New System.Windows.Forms.Label()
        Me.VerInfoIcon = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.NavOrRef = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.HeadSet.SuspendLayout()
        Me.GenSet.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        CType(Me.IEV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.VerInfoIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.04762!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 38.09524!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 19.04762!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.80952!))
        Me.TableLayoutPanel1.Controls.Add(Me.Button4, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Button7, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(117, 332)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(474, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Button4
        '
        Me.Button4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button4.Location = New System.Drawing.Point(273, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(84, 21)
        Me.Button4.TabIndex = 17
        Me.Button4.Text = "設定の初期化"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button7.Location = New System.Drawing.Point(93, 3)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(174, 21)
        Me.Button7.TabIndex = 16
        Me.Button7.Text = "設定ファイルの保存先を開く"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cancel_Button.Location = New System.Drawing.Point(363, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(108, 21)
        Me.Cancel_Button.TabIndex = 15
        Me.Cancel_Button.Text = "キャンセル"
        '
        'OK_Button
        '
        Me.OK_Button.DialogResult = System.Windows.Forms.DialogResult.None
        Me.OK_Button.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(84, 21)
        Me.OK_Button.TabIndex = 14
        Me.OK_Button.Text = "OK"
        '
        'SetCSS
        '
        Me.SetCSS.Location = New System.Drawing.Point(92, 18)
        Me.SetCSS.Name = "SetCSS"
        Me.SetCSS.Size = New System.Drawing.Size(282, 19)
        Me.SetCSS.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "CSSファイルパス"
        '
        'SetHead
        '
        Me.SetHead.Location = New System.Drawing.Point(6, 18)
        Me.SetHead.Multiline = True
        Me.SetHead.Name = "SetHead"
        Me.SetHead.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.SetHead.Size = New System.Drawing.Size(568, 115)
        Me.SetHead.TabIndex = 8
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(363, 108)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = resources.GetString("Label4.Text")
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(375, 210)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(192, 23)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "ファイルから読み込み"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'WinSizEn
        '
        Me.WinSizEn.AutoSize = True
        Me.WinSizEn.Location = New System.Drawing.Point(7, 18)
        Me.WinSizEn.Name = "WinSizEn"
        Me.WinSizEn.Size = New System.Drawing.Size(148, 16)
        Me.WinSizEn.TabIndex = 1
        Me.WinSizEn.Text = "ウィンドウサイズを記憶する"
        Me.WinSizEn.UseVisualStyleBackColor = True
        '
        'WinPosEn
        '
        Me.WinPosEn.AutoSize = True
        Me.WinPosEn.Location = New System.Drawing.Point(7, 66)
        Me.WinPosEn.Name = "WinPosEn"
        Me.WinPosEn.Size = New System.Drawing.Size(143, 16)
        Me.WinPosEn.TabIndex = 3
        Me.WinPosEn.Text = "ウィンドウ位置を記録する"
        Me.WinPosEn.UseVisualStyleBackColor = True
        '
        'WinSTim
        '
        Me.WinSTim.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.WinSTim.FormattingEnabled = True
        Me.WinSTim.Items.AddRange(New Object() {"ソフト終了時の大きさを記録", "現在の大きさを記録する"})
        Me.WinSTim.Location = New System.Drawing.Point(7, 40)
        Me.WinSTim.Name = "WinSTim"
        Me.WinSTim.Size = New System.Drawing.Size(166, 20)
        Me.WinSTim.TabIndex = 2
        '
        'WinPTim
        '
        Me.WinPTim.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.WinPTim.FormattingEnabled = True
        Me.WinPTim.Items.AddRange(New Object() {"ソフト終了時の位置を記録", "現在の位置を記録する"})
        Me.WinPTim.Location = New System.Drawing.Point(7, 88)
        Me.WinPTim.Name = "WinPTim"
        Me.WinPTim.Size = New System.Drawing.Size(166, 20)
        Me.WinPTim.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "ポート番号"
        '
        'SvP
        '
        Me.SvP.Location = New System.Drawing.Point(71, 12)
        Me.SvP.Name = "SvP"
        Me.SvP.Size = New System.Drawing.Size(118, 19)
        Me.SvP.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 34)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(332, 36)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "HTML出力用サーバーのポート番号を指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "※8080番以降を" & _
    "推奨" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "他ブラウザで『http://127.0.0.1:ポート番号/』にて結果を表示できま" & _
    "す。"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.WinSizEn)
        Me.GroupBox2.Controls.Add(Me.WinPosEn)
        Me.GroupBox2.Controls.Add(Me.WinSTim)
        Me.GroupBox2.Controls.Add(Me.WinPTim)
        Me.GroupBox2.Location = New System.Drawing.Point(392, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(184, 124)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ウィンドウ位置とサイズ"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Button5)
        Me.GroupBox5.Controls.Add(Me.Button3)
        Me.GroupBox5.Controls.Add(Me.Button1)
        Me.GroupBox5.Controls.Add(Me.ExtBro3)
        Me.GroupBox5.Controls.Add(Me.ExtBro2)
        Me.GroupBox5.Controls.Add(Me.ExtBro1)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 120)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(342, 101)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "外部ブラウザの設定"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(282, 75)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(52, 19)
        Me.Button5.TabIndex = 6
        Me.Button5.Text = "参照"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(282, 55)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(52, 19)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "参照"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(282, 35)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(52, 19)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "参照"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ExtBro3
        '
        Me.ExtBro3.Location = New System.Drawing.Point(12, 75)
        Me.ExtBro3.Name = "ExtBro3"
        Me.ExtBro3.Size = New System.Drawing.Size(269, 19)
        Me.ExtBro3.TabIndex = 5
        '
        'ExtBro2
        '
        Me.ExtBro2.Location = New System.Drawing.Point(12, 55)
        Me.ExtBro2.Name = "ExtBro2"
        Me.ExtBro2.Size = New System.Drawing.Size(269, 19)
        Me.ExtBro2.TabIndex = 3
        '
        'ExtBro1
        '
        Me.ExtBro1.Location = New System.Drawing.Point(12, 35)
        Me.ExtBro1.Name = "ExtBro1"
        Me.ExtBro1.Size = New System.Drawing.Size(269, 19)
        Me.ExtBro1.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(275, 12)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "外部ブラウザボタンのブラウザを最大3つまで指定できます。"
        '
        'HeadSet
        '
        Me.HeadSet.Controls.Add(Me.GenSet)
        Me.HeadSet.Controls.Add(Me.TabPage2)
        Me.HeadSet.Controls.Add(Me.TabPage3)
        Me.HeadSet.Controls.Add(Me.TabPage1)
        Me.HeadSet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HeadSet.Location = New System.Drawing.Point(3, 3)
        Me.HeadSet.Name = "HeadSet"
        Me.HeadSet.SelectedIndex = 0
        Me.HeadSet.Size = New System.Drawing.Size(588, 323)
        Me.HeadSet.TabIndex = 4
        '
        'GenSet
        '
        Me.GenSet.Controls.Add(Me.GroupBox9)
        Me.GenSet.Controls.Add(Me.GroupBox6)
        Me.GenSet.Controls.Add(Me.GroupBox5)
        Me.GenSet.Controls.Add(Me.GroupBox2)
        Me.GenSet.Location = New System.Drawing.Point(4, 22)
        Me.GenSet.Name = "GenSet"
        Me.GenSet.Padding = New System.Windows.Forms.Padding(3)
        Me.GenSet.Size = New System.Drawing.Size(580, 297)
        Me.GenSet.TabIndex = 0
        Me.GenSet.Text = "基本設定"
        Me.GenSet.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.NavOrRef)
        Me.GroupBox9.Controls.Add(Me.EnGPUAcc)
        Me.GroupBox9.Controls.Add(Me.IEV)
        Me.GroupBox9.Controls.Add(Me.Label18)
        Me.GroupBox9.Controls.Add(Me.Label21)
        Me.GroupBox9.Controls.Add(Me.Label19)
        Me.GroupBox9.Controls.Add(Me.Label17)
        Me.GroupBox9.Location = New System.Drawing.Point(355, 133)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(221, 158)
        Me.GroupBox9.TabIndex = 8
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "内蔵ブラウザ"
        '
        'EnGPUAcc
        '
        Me.EnGPUAcc.AutoSize = True
        Me.EnGPUAcc.Location = New System.Drawing.Point(15, 72)
        Me.EnGPUAcc.Name = "EnGPUAcc"
        Me.EnGPUAcc.Size = New System.Drawing.Size(147, 16)
        Me.EnGPUAcc.TabIndex = 2
        Me.EnGPUAcc.Text = "GPU支援有効（IE9以降）"
        Me.EnGPUAcc.UseVisualStyleBackColor = True
        '
        'IEV
        '
        Me.IEV.Location = New System.Drawing.Point(79, 35)
        Me.IEV.Maximum = New Decimal(New Integer() {11, 0, 0, 0})
        Me.IEV.Minimum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.IEV.Name = "IEV"
        Me.IEV.Size = New System.Drawing.Size(45, 19)
        Me.IEV.TabIndex = 1
        Me.IEV.Value = New Decimal(New Integer() {7, 0, 0, 0})
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(13, 37)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(60, 12)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "IEバージョン"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(13, 57)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(168, 12)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "※ソフト再起動後有効になります。"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 15)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(209, 12)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "内蔵ブラウザのIEバージョンを指定できます。"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.SetCSS)
        Me.GroupBox6.Controls.Add(Me.Label5)
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(380, 108)
        Me.GroupBox6.TabIndex = 5
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "スタイルシートの設定"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(366, 75)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "カレントディレクトリに設定したフォルダから適応したいスタイルシートファイルまでの" & _
    "パスを指定します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "※HTML作成時＜li" & _
    "nk＞タグで指定しているものを入力します。コピーするHTMLに含まれている場合は特に必" & _
    "要ありません。"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.SetHead)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(580, 297)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "テンプレート設定"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(102, 12)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "出力するHTML内容"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox8)
        Me.TabPage3.Controls.Add(Me.GroupBox7)
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(580, 297)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "サーバー設定"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.AccIP)
        Me.GroupBox8.Controls.Add(Me.ChkIP)
        Me.GroupBox8.Controls.Add(Me.Label16)
        Me.GroupBox8.Controls.Add(Me.Label15)
        Me.GroupBox8.Location = New System.Drawing.Point(3, 176)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(576, 90)
        Me.GroupBox8.TabIndex = 4
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "接続許可"
        '
        'AccIP
        '
        Me.AccIP.Location = New System.Drawing.Point(71, 49)
        Me.AccIP.Name = "AccIP"
        Me.AccIP.Size = New System.Drawing.Size(181, 19)
        Me.AccIP.TabIndex = 2
        '
        'ChkIP
        '
        Me.ChkIP.DisplayMember = "0"
        Me.ChkIP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ChkIP.FormattingEnabled = True
        Me.ChkIP.Items.AddRange(New Object() {"すべての接続を許可する", "指定アドレスのみ許可する", "外部端末からのアクセスを拒否"})
        Me.ChkIP.Location = New System.Drawing.Point(6, 18)
        Me.ChkIP.Name = "ChkIP"
        Me.ChkIP.Size = New System.Drawing.Size(246, 20)
        Me.ChkIP.TabIndex = 0
        Me.ChkIP.ValueMember = "0"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(258, 15)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(312, 60)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "［許可アドレスの指定方法］" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "例えばこの端末が192.168.101.10とい" & _
    "うIPアドレスで" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "同一ローカルIPの端末を許可する場" & _
    "合は" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "［192.168.101.　　　］と入力すると、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "192.168.101.0から1" & _
    "92.168.101.255までの端末がアクセスできます。"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(4, 52)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(65, 12)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "指定アドレス"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.LocIP)
        Me.GroupBox7.Controls.Add(Me.InstIEVer)
        Me.GroupBox7.Controls.Add(Me.OS)
        Me.GroupBox7.Controls.Add(Me.Label11)
        Me.GroupBox7.Controls.Add(Me.Label12)
        Me.GroupBox7.Controls.Add(Me.Label10)
        Me.GroupBox7.Location = New System.Drawing.Point(363, 6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(211, 164)
        Me.GroupBox7.TabIndex = 3
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "端末情報"
        '
        'LocIP
        '
        Me.LocIP.Location = New System.Drawing.Point(6, 39)
        Me.LocIP.Name = "LocIP"
        Me.LocIP.Size = New System.Drawing.Size(199, 19)
        Me.LocIP.TabIndex = 1
        '
        'InstIEVer
        '
        Me.InstIEVer.Location = New System.Drawing.Point(6, 113)
        Me.InstIEVer.Name = "InstIEVer"
        Me.InstIEVer.Size = New System.Drawing.Size(199, 19)
        Me.InstIEVer.TabIndex = 1
        '
        'OS
        '
        Me.OS.Location = New System.Drawing.Point(6, 76)
        Me.OS.Name = "OS"
        Me.OS.Size = New System.Drawing.Size(199, 19)
        Me.OS.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(4, 98)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(135, 12)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Internet Explorerバージョン"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(4, 61)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(115, 12)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "オペレーティングシステム"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(51, 12)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "IPアドレス"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.SvP)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(354, 80)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "ポート設定"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button6)
        Me.GroupBox3.Controls.Add(Me.SetCDir)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 90)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(354, 80)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "カレントディレクトリ"
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(272, 13)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(24, 23)
        Me.Button6.TabIndex = 3
        Me.Button6.Text = "..."
        Me.Button6.UseVisualStyleBackColor = True
        '
        'SetCDir
        '
        Me.SetCDir.Location = New System.Drawing.Point(85, 15)
        Me.SetCDir.Name = "SetCDir"
        Me.SetCDir.Size = New System.Drawing.Size(181, 19)
        Me.SetCDir.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(73, 12)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "ディレクトリパス"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(246, 36)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "作成しているWEBページが格納されているフォルダや" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "テンプレートファイルの" & _
    "フォルダを指定することで、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "スタイルシートや画像の表示確認が行えます。"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.VerInfoVer)
        Me.TabPage1.Controls.Add(Me.VerInfoTitle)
        Me.TabPage1.Controls.Add(Me.VerInfoIcon)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(580, 297)
        Me.TabPage1.TabIndex = 3
        Me.TabPage1.Text = "バージョン情報"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label14.Location = New System.Drawing.Point(268, 153)
        Me.Label14.Name = "Label14"
        Me.Label14.Padding = New System.Windows.Forms.Padding(1)
        Me.Label14.Size = New System.Drawing.Size(303, 109)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "このソフトウェアはフリーウェアであり、商用・非商用問わず無償で利用できますが、" & _
    "著作権は放棄しておりません。一切の無断転載・改変を禁止します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "詳細はRe" & _
    "adMeファイルをお読み下さい。"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.VerInfoCopy)
        Me.GroupBox1.Controls.Add(Me.VerInfoSite)
        Me.GroupBox1.Location = New System.Drawing.Point(268, 77)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(303, 73)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "作者情報"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(3, 53)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(119, 12)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "contact@author-site.example"
        '
        'VerInfoCopy
        '
        Me.VerInfoCopy.AutoSize = True
        Me.VerInfoCopy.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.VerInfoCopy.Location = New System.Drawing.Point(6, 15)
        Me.VerInfoCopy.Name = "VerInfoCopy"
        Me.VerInfoCopy.Size = New System.Drawing.Size(60, 16)
        Me.VerInfoCopy.TabIndex = 2
        Me.VerInfoCopy.Text = "Label11"
        '
        'VerInfoSite
        '
        Me.VerInfoSite.AutoSize = True
        Me.VerInfoSite.Location = New System.Drawing.Point(3, 41)
        Me.VerInfoSite.Name = "VerInfoSite"
        Me.VerInfoSite.Size = New System.Drawing.Size(109, 12)
        Me.VerInfoSite.TabIndex = 13
        Me.VerInfoSite.TabStop = True
        Me.VerInfoSite.Text = "http://author-site.example/"
        '
        'VerInfoVer
        '
        Me.VerInfoVer.AutoSize = True
        Me.VerInfoVer.Location = New System.Drawing.Point(271, 48)
        Me.VerInfoVer.Name = "VerInfoVer"
        Me.VerInfoVer.Size = New System.Drawing.Size(44, 12)
        Me.VerInfoVer.TabIndex = 2
        Me.VerInfoVer.Text = "Label11"
        '
        'VerInfoTitle
        '
        Me.VerInfoTitle.AutoSize = True
        Me.VerInfoTitle.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VerInfoTitle.Location = New System.Drawing.Point(268, 15)
        Me.VerInfoTitle.Name = "VerInfoTitle"
        Me.VerInfoTitle.Size = New System.Drawing.Size(105, 29)
        Me.VerInfoTitle.TabIndex = 1
        Me.VerInfoTitle.Text = "Label10"
        '
        'VerInfoIcon
        '
        Me.VerInfoIcon.Location = New System.Drawing.Point(6, 6)
        Me.VerInfoIcon.Name = "VerInfoIcon"
        Me.VerInfoIcon.Size = New System.Drawing.Size(256, 256)
        Me.VerInfoIcon.TabIndex = 0
        Me.VerInfoIcon.TabStop = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.HeadSet, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel1, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(594, 362)
        Me.TableLayoutPanel2.TabIndex = 18
        '
        'NavOrRef
        '
        Me.NavOrRef.AutoSize = True
        Me.NavOrRef.Location = New System.Drawing.Point(15, 94)
        Me.NavOrRef.Name = "NavOrRef"
        Me.NavOrRef.Size = New System.Drawing.Size(172, 16)
        Me.NavOrRef.TabIndex = 3
        Me.NavOrRef.Text = "更新時移動ではなく更新を使う"
        Me.NavOrRef.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(13, 113)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(184, 42)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "表示内容を更新する際、通常はIEの「移動」動作を行いますが、これを「更新」動作に切" & _
    "り替えます。"
        '
        'setting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(594, 362)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "setting"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "設定"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.HeadSet.ResumeLayout(False)
        Me.GenSet.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        CType(Me.IEV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.VerInfoIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents SetCSS As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SetHead As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents WinSizEn As System.Windows.Forms.CheckBox
    Friend WithEvents WinPosEn As System.Windows.Forms.CheckBox
    Friend WithEvents WinSTim As System.Windows.Forms.ComboBox
    Friend WithEvents WinPTim As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SvP As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ExtBro3 As System.Windows.Forms.TextBox
    Friend WithEvents ExtBro2 As System.Windows.Forms.TextBox
    Friend WithEvents ExtBro1 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents HeadSet As System.Windows.Forms.TabControl
    Friend WithEvents GenSet As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents VerInfoSite As System.Windows.Forms.LinkLabel
    Friend WithEvents VerInfoCopy As System.Windows.Forms.Label
    Friend WithEvents VerInfoVer As System.Windows.Forms.Label
    Friend WithEvents VerInfoTitle As System.Windows.Forms.Label
    Friend WithEvents VerInfoIcon As System.Windows.Forms.PictureBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents SetCDir As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents LocIP As System.Windows.Forms.TextBox
    Friend WithEvents OS As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents InstIEVer As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents AccIP As System.Windows.Forms.TextBox
    Friend WithEvents ChkIP As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents IEV As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents EnGPUAcc As System.Windows.Forms.CheckBox
    Friend WithEvents NavOrRef As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label

End Class
