Namespace My.Resources

    ''' <summary>
    ''' 画像などのリソースを取得するためのモジュールです。
    ''' </summary>
    ''' <remarks></remarks>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        ''' <summary>
        ''' このモジュールで使用する ResourceManager を返します。
        ''' </summary>
        ''' <remarks></remarks>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("FilePartRenamer.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        ''' <summary>
        ''' インフォメーションアイコンの画像を取得します。
        ''' </summary>
        ''' <remarks></remarks>
        Friend ReadOnly Property Info() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Info"), Global.System.Drawing.Bitmap)
            End Get
        End Property

    End Module

End Namespace
