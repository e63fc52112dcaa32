''' <summary>
''' アプリケーションの情報を表示する画面です。
''' </summary>
''' <remarks></remarks>
Public Class FrmInfo

#Region "初期化"

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'アプリケーションの名前とバージョンを表示する
        LblName.Text = My.Application.Info.Title
        LblVersion.Text = "Ver." & My.Application.Info.Version.ToString()

    End Sub

#End Region

End Class
