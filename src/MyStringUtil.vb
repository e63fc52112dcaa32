''' <summary>
''' ファイル名の文字列を部分的に変更します。
''' </summary>
''' <remarks>位置が文字列の長さを超える場合は、文字列をそのまま返します。</remarks>
Public Class MyStringUtil

#Region "文字列変更"

    ''' <summary>
    ''' 指定した文字目の後ろに文字列を追加します。
    ''' </summary>
    ''' <param name="strTarget">対象の文字列</param>
    ''' <param name="intPlace">追加する場所(0の場合は先頭)</param>
    ''' <param name="strAdd">追加する文字列</param>
    ''' <returns>追加後の文字列</returns>
    ''' <remarks></remarks>
    Public Function Insert(ByVal strTarget As String, ByVal intPlace As Integer, ByVal strAdd As String) As String
        If intPlace > strTarget.Length Then
            Return strTarget
        End If
        Return strTarget.Insert(intPlace, strAdd)
    End Function

    ''' <summary>
    ''' 文字列を置換します。
    ''' </summary>
    ''' <param name="strTarget">対象の文字列</param>
    ''' <param name="strBefore">置換前の文字列</param>
    ''' <param name="strAfter">置換後の文字列</param>
    ''' <returns>置換後の文字列</returns>
    ''' <remarks>確認ボタンの結果と同じになるように、String.Replaceで置換します。</remarks>
    Public Function Replace(ByVal strTarget As String, ByVal strBefore As String, ByVal strAfter As String) As String
        Return strTarget.Replace(strBefore, strAfter)
    End Function

    ''' <summary>
    ''' 指定した文字目を削除します。
    ''' </summary>
    ''' <param name="strTarget">対象の文字列</param>
    ''' <param name="intPlace">削除する場所(1から数える)</param>
    ''' <returns>削除後の文字列</returns>
    ''' <remarks></remarks>
    Public Function Delete(ByVal strTarget As String, ByVal intPlace As Integer) As String
        If intPlace > strTarget.Length Then
            Return strTarget
        End If
        Return strTarget.Remove(intPlace - 1, 1)
    End Function

#End Region

End Class
