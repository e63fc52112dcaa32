''' <summary>
''' MyStringUtil の位置と置換の規則を確認します。
''' </summary>
Public Class MyStringUtilTest

    <Fact>
    Public Sub PlacesAndReplaceRules()
        Dim objUtil As New MyStringUtil
        ' Insert place 0 prepends, place equal to the length appends, and a larger place returns
        ' the string unchanged.
        Assert.Equal("Xab", objUtil.Insert("ab", 0, "X"))
        Assert.Equal("abX", objUtil.Insert("ab", 2, "X"))
        Assert.Equal("ab", objUtil.Insert("ab", 3, "X"))
        ' Delete counts from 1 and ignores places past the end; Replace changes every occurrence.
        Assert.Equal("b", objUtil.Delete("ab", 1))
        Assert.Equal("a", objUtil.Delete("ab", 2))
        Assert.Equal("ab", objUtil.Delete("ab", 3))
        Assert.Equal("b-b-b", objUtil.Replace("a-a-a", "a", "b"))
    End Sub

End Class
