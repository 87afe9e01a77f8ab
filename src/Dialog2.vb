Public Class Dialog2

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If IO.File.Exists(FilePath.Text) Then
            Form1.FileWatchPath = FilePath.Text
            ' An empty time makes the next ClipLoad tick load the file at once.
            Form1.FWtTime = ""
            Form1.FileWatchStatus = True
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            ' ClipLoad reads CharSet from this instance on every tick, so it is closed, not disposed.
            Me.Close()
        Else
            ' The dialog stays open so the path can be corrected.
            MsgBox("監視するファイルが見つかりません。")
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub FileSel_Click(sender As System.Object, e As System.EventArgs) Handles FileSel.Click
        Dim ofd As OpenFileDialog
        ofd = New OpenFileDialog()
        ofd.Filter = "HTML(*.html;*.htm)|*.html;*.htm|Text(*.txt)|*.txt|すべてのファイル(*.*)|*.*"
        ofd.FilterIndex = 1
        ofd.Title = "監視するファイルを開く"
        ofd.Multiselect = False
        ofd.RestoreDirectory = True
        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FilePath.Text = ofd.FileName
        End If
    End Sub

End Class
