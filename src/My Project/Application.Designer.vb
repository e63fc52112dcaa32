Namespace My

    ''' <summary>
    ''' アプリケーションの起動時の設定です。
    ''' </summary>
    ''' <remarks></remarks>
    Partial Friend Class MyApplication

        ''' <summary>
        ''' メイン画面を設定します。
        ''' </summary>
        ''' <remarks></remarks>
        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.FilePartRenamer.FrmMain
        End Sub

    End Class

End Namespace
