''' <summary>
''' コンボボックスの項目として、表示する名前と処理区分を保持します。
''' </summary>
''' <remarks></remarks>
Public Class ComboData

#Region "メンバ変数"

    ''' <summary>
    ''' コンボボックスに表示する名前
    ''' </summary>
    ''' <remarks></remarks>
    Private strName As String

    ''' <summary>
    ''' 処理区分(1=追加、2=置換、3=削除)
    ''' </summary>
    ''' <remarks></remarks>
    Private intItemData As Integer

#End Region

#Region "初期化"

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="strName">コンボボックスに表示する名前</param>
    ''' <param name="intItemData">処理区分</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal strName As String, ByVal intItemData As Integer)
        Me.strName = strName
        Me.intItemData = intItemData
    End Sub

#End Region

#Region "プロパティ"

    ''' <summary>
    ''' 処理区分を取得します。
    ''' </summary>
    ''' <value></value>
    ''' <returns>処理区分</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ItemData() As Integer
        Get
            Return intItemData
        End Get
    End Property

    ''' <summary>
    ''' コンボボックスに表示する名前を返します。
    ''' </summary>
    ''' <returns>表示する名前</returns>
    ''' <remarks></remarks>
    Public Overrides Function ToString() As String
        Return strName
    End Function

#End Region

End Class
