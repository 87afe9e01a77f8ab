Namespace My

    'アプリケーション フレームワークの開始処理です。Form1 をメイン フォームとして起動します。
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.TagPrv.Form1
        End Sub
    End Class
End Namespace
