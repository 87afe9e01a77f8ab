<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Me.IE = New System.Windows.Forms.WebBrowser()
        Me.ClTimer = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ウィンドウ幅HToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.数値を指定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExBrB1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExBrB2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExBrB3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.IEBk = New System.Windows.Forms.ToolStripMenuItem()
        Me.IEFw = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefBt = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FWTS = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileWatchStop = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileWatchStart = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopMode = New System.Windows.Forms.ToolStripMenuItem()
        Me.RefTs = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlwTop = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoTop = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.IEStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'IE
        '
        Me.IE.Dock = System.Windows.Forms.DockStyle.Fill
        Me.IE.Location = New System.Drawing.Point(3, 3)
        Me.IE.MinimumSize = New System.Drawing.Size(20, 20)
        Me.IE.Name = "IE"
        Me.IE.ScriptErrorsSuppressed = True
        Me.IE.Size = New System.Drawing.Size(778, 407)
        Me.IE.TabIndex = 1
        Me.IE.WebBrowserShortcutsEnabled = False
        '
        'ClTimer
        '
        Me.ClTimer.Enabled = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip1.BackgroundImage = My.Resources.Resources.bg_ts
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ウィンドウ幅HToolStripMenuItem, Me.ExBrB1, Me.ExBrB2, Me.ExBrB3, Me.IEBk, Me.IEFw, Me.RefBt, Me.ToolStripMenuItem1, Me.FWTS, Me.TopMode})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(784, 26)
        Me.MenuStrip1.TabIndex = 11
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ウィンドウ幅HToolStripMenuItem
        '
        Me.ウィンドウ幅HToolStripMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.ウィンドウ幅HToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.ToolStripMenuItem8, Me.ToolStripMenuItem9, Me.ToolStripMenuItem10, Me.ToolStripMenuItem11, Me.数値を指定ToolStripMenuItem})
        Me.ウィンドウ幅HToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ウィンドウ幅HToolStripMenuItem.Image = My.Resources.Resources.res
        Me.ウィンドウ幅HToolStripMenuItem.Name = "ウィンドウ幅HToolStripMenuItem"
        Me.ウィンドウ幅HToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.ウィンドウ幅HToolStripMenuItem.Text = "ウィンドウ幅(&H)"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(136, 22)
        Me.ToolStripMenuItem3.Text = "1366"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(136, 22)
        Me.ToolStripMenuItem4.Text = "1280"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(136, 22)
        Me.ToolStripMenuItem5.Text = "1080"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(136, 22)
        Me.ToolStripMenuItem6.Text = "1024"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(136, 22)
        Me.ToolStripMenuItem7.Text = "960"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(136, 22)
        Me.ToolStripMenuItem8.Text = "800"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(136, 22)
        Me.ToolStripMenuItem9.Text = "720"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(136, 22)
        Me.ToolStripMenuItem10.Text = "640"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(136, 22)
        Me.ToolStripMenuItem11.Text = "480"
        '
        '数値を指定ToolStripMenuItem
        '
        Me.数値を指定ToolStripMenuItem.Name = "数値を指定ToolStripMenuItem"
        Me.数値を指定ToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.数値を指定ToolStripMenuItem.Text = "数値を指定"
        '
        'ExBrB1
        '
        Me.ExBrB1.AutoSize = False
        Me.ExBrB1.BackColor = System.Drawing.Color.Transparent
        Me.ExBrB1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExBrB1.Enabled = False
        Me.ExBrB1.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.ExBrB1.Name = "ExBrB1"
        Me.ExBrB1.Size = New System.Drawing.Size(22, 22)
        Me.ExBrB1.Text = "  "
        '
        'ExBrB2
        '
        Me.ExBrB2.AutoSize = False
        Me.ExBrB2.BackColor = System.Drawing.Color.Transparent
        Me.ExBrB2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExBrB2.Enabled = False
        Me.ExBrB2.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.ExBrB2.Name = "ExBrB2"
        Me.ExBrB2.Size = New System.Drawing.Size(22, 22)
        Me.ExBrB2.Text = "ToolStripMenuItem2"
        '
        'ExBrB3
        '
        Me.ExBrB3.AutoSize = False
        Me.ExBrB3.BackColor = System.Drawing.Color.Transparent
        Me.ExBrB3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ExBrB3.Enabled = False
        Me.ExBrB3.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.ExBrB3.Name = "ExBrB3"
        Me.ExBrB3.Size = New System.Drawing.Size(22, 22)
        Me.ExBrB3.Text = "ToolStripMenuItem3"
        '
        'IEBk
        '
        Me.IEBk.AutoSize = False
        Me.IEBk.BackColor = System.Drawing.Color.Transparent
        Me.IEBk.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.IEBk.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.IEBk.Image = My.Resources.Resources.rv
        Me.IEBk.Name = "IEBk"
        Me.IEBk.Size = New System.Drawing.Size(22, 22)
        Me.IEBk.Text = "ToolStripMenuItem3"
        '
        'IEFw
        '
        Me.IEFw.AutoSize = False
        Me.IEFw.BackColor = System.Drawing.Color.Transparent
        Me.IEFw.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.IEFw.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.IEFw.Image = My.Resources.Resources.fw
        Me.IEFw.Name = "IEFw"
        Me.IEFw.Size = New System.Drawing.Size(22, 22)
        Me.IEFw.Text = "ToolStripMenuItem3"
        '
        'RefBt
        '
        Me.RefBt.AutoSize = False
        Me.RefBt.BackColor = System.Drawing.Color.Transparent
        Me.RefBt.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RefBt.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.RefBt.Image = My.Resources.Resources.ref
        Me.RefBt.Name = "RefBt"
        Me.RefBt.Size = New System.Drawing.Size(22, 22)
        Me.RefBt.Text = "ToolStripMenuItem3"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.AutoSize = False
        Me.ToolStripMenuItem1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStripMenuItem1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripMenuItem1.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.haguruma
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(22, 22)
        Me.ToolStripMenuItem1.Text = "ToolStripMenuItem3"
        '
        'FWTS
        '
        Me.FWTS.BackColor = System.Drawing.Color.Transparent
        Me.FWTS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileWatchStop, Me.FileWatchStart})
        Me.FWTS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FWTS.Image = My.Resources.Resources.clip
        Me.FWTS.Name = "FWTS"
        Me.FWTS.Size = New System.Drawing.Size(113, 22)
        Me.FWTS.Text = "監視モード(&F)"
        '
        'FileWatchStop
        '
        Me.FileWatchStop.Image = My.Resources.Resources.clip
        Me.FileWatchStop.Name = "FileWatchStop"
        Me.FileWatchStop.Size = New System.Drawing.Size(220, 22)
        Me.FileWatchStop.Text = "クリップボード監視モード"
        '
        'FileWatchStart
        '
        Me.FileWatchStart.Image = My.Resources.Resources.file
        Me.FileWatchStart.Name = "FileWatchStart"
        Me.FileWatchStart.Size = New System.Drawing.Size(220, 22)
        Me.FileWatchStart.Text = "ファイル監視モード"
        '
        'TopMode
        '
        Me.TopMode.BackColor = System.Drawing.Color.Transparent
        Me.TopMode.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefTs, Me.AlwTop, Me.NoTop})
        Me.TopMode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TopMode.Name = "TopMode"
        Me.TopMode.Size = New System.Drawing.Size(100, 22)
        Me.TopMode.Text = "動作モード(&M)"
        '
        'RefTs
        '
        Me.RefTs.Image = My.Resources.Resources.rwt
        Me.RefTs.Name = "RefTs"
        Me.RefTs.Size = New System.Drawing.Size(148, 22)
        Me.RefTs.Text = "更新時最前面"
        '
        'AlwTop
        '
        Me.AlwTop.Image = My.Resources.Resources.awt
        Me.AlwTop.Name = "AlwTop"
        Me.AlwTop.Size = New System.Drawing.Size(148, 22)
        Me.AlwTop.Text = "常に最前面"
        '
        'NoTop
        '
        Me.NoTop.Image = My.Resources.Resources.nt
        Me.NoTop.Name = "NoTop"
        Me.NoTop.Size = New System.Drawing.Size(148, 22)
        Me.NoTop.Text = "何もしない"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IEStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 413)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(784, 23)
        Me.StatusStrip1.TabIndex = 12
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'IEStatus
        '
        Me.IEStatus.Name = "IEStatus"
        Me.IEStatus.Size = New System.Drawing.Size(136, 18)
        Me.IEStatus.Text = "ToolStripStatusLabel1"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.StatusStrip1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.IE, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 76.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(784, 436)
        Me.TableLayoutPanel1.TabIndex = 13
        '
        'Form1
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 462)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents IE As System.Windows.Forms.WebBrowser
    Friend WithEvents ClTimer As System.Windows.Forms.Timer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents IEStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ウィンドウ幅HToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExBrB1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExBrB2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExBrB3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IEBk As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IEFw As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefBt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FWTS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileWatchStop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileWatchStart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TopMode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefTs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlwTop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoTop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 数値を指定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel

End Class
