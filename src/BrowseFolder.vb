''' <summary>
''' フォルダ選択のダイアログを表示します。
''' </summary>
''' <remarks></remarks>
Public Class BrowseFolder

#Region "メンバ変数"

    ''' <summary>
    ''' ダイアログに表示する説明文
    ''' </summary>
    ''' <remarks></remarks>
    Private strTitle As String

#End Region

#Region "初期化"

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="strTitle">ダイアログに表示する説明文</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal strTitle As String)
        Me.strTitle = strTitle
    End Sub

#End Region

#Region "ダイアログ表示"

    ''' <summary>
    ''' フォルダ選択のダイアログを表示し、選択されたフォルダのパスを返します。
    ''' </summary>
    ''' <param name="objOwner">ダイアログの親ウィンドウ</param>
    ''' <returns>選択されたフォルダのパス。キャンセルされた場合は空文字</returns>
    ''' <remarks></remarks>
    Public Function BrowseDialog(ByVal objOwner As IWin32Window) As String
        Using objDialog As New FolderBrowserDialog
            objDialog.Description = strTitle
            If objDialog.ShowDialog(objOwner) = DialogResult.OK Then
                Return objDialog.SelectedPath
            End If
        End Using
        Return ""
    End Function

#End Region

End Class
