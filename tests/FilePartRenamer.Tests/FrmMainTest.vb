''' <summary>
''' メイン画面を、利用者と同じ操作で確認します。
''' </summary>
Public Class FrmMainTest
    Implements IDisposable

    ''' <summary>
    ''' プログラムと同じ方法で作成したメイン画面
    ''' </summary>
    Private ReadOnly objMain As FrmMain

    ''' <summary>
    ''' テストごとに作成するフォルダ
    ''' </summary>
    Private ReadOnly strFolder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    ''' <summary>
    ''' My.MyApplication と同じ処理でメイン画面を作成し、表示します。
    ''' </summary>
    Public Sub New()
        ' xUnit creates a new instance for each test, so every test gets its own empty random
        ' folder under the temp path.
        Directory.CreateDirectory(strFolder)
        ' OnCreateMainForm and MainForm are protected members of WindowsFormsApplicationBase, so
        ' they are reached through that type to build FrmMain exactly as application startup does.
        Dim objApp As New Global.FilePartRenamer.My.MyApplication
        Dim objType As Type = GetType(Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase)
        objType.GetMethod("OnCreateMainForm", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(objApp, Nothing)
        objMain = objType.GetProperty("MainForm", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(objApp, Nothing)
        ' Showing the form makes it visible, which ClearButtonsAndEnd relies on when it checks
        ' that the end button hides it.
        objMain.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The form is disposed first; the recursive delete then removes every file a test created
        ' or renamed.
        objMain.Dispose()
        Directory.Delete(strFolder, True)
    End Sub

#Region "補助"

    ''' <summary>
    ''' テスト用のフォルダにファイルを作成し、表示ボタンで一覧を表示します。
    ''' </summary>
    Private Sub ShowFiles(ByVal ParamArray strNames() As String)
        For Each strName As String In strNames
            File.WriteAllText(Path.Combine(strFolder, strName), strName)
        Next
        ' The path is typed and the button clicked, so listing runs through the same handler a
        ' user triggers.
        objMain.TxtFolderPath.Text = strFolder
        objMain.BtnGetFiles.PerformClick()
    End Sub

    ''' <summary>
    ''' リストボックスの項目を並べ替えて返します。
    ''' </summary>
    Private Shared Function Items(ByVal objList As ListBox) As String()
        ' Ordinal sorting makes assertions independent of listing order; the items must be strings
        ' for Cast to succeed.
        Return objList.Items.Cast(Of String)().OrderBy(Function(s) s, StringComparer.Ordinal).ToArray()
    End Function

    ''' <summary>
    ''' テスト用のフォルダにあるファイル名を並べ替えて返します。
    ''' </summary>
    Private Function FilesOnDisk() As String()
        Return Directory.GetFiles(strFolder).Select(Function(s) Path.GetFileName(s)).OrderBy(Function(s) s, StringComparer.Ordinal).ToArray()
    End Function

    ''' <summary>
    ''' 入力欄(追加の場所、追加の文字列、置換前、置換後、削除の場所)が有効かを返します。
    ''' </summary>
    Private Function Enabled() As Boolean()
        ' The order matches the expected arrays in the tests: insert place, insert text, replace
        ' before, replace after, delete place.
        Return {objMain.TxtAddPlace.Enabled, objMain.TxtAddStr.Enabled, objMain.TxtChangeBefore.Enabled, objMain.TxtChangeAfter.Enabled, objMain.TxtDelPlace.Enabled}
    End Function

    ''' <summary>
    ''' ボタンを押し、表示されたダイアログに応答して、そのメッセージを返します。
    ''' </summary>
    Private Shared Function Click(ByVal objButton As Button, ByVal ParamArray bolAnswers() As Boolean) As List(Of String)
        ' The dialogs are answered while PerformClick blocks on them, so the texts are complete
        ' when it returns.
        Using objAnswer As New DialogAnswer("", bolAnswers)
            objButton.PerformClick()
            Return objAnswer.lstTexts
        End Using
    End Function

#End Region

    <Fact>
    Public Sub Start_OffersOperationsWithInsertSelected()
        ' Insert is selected at start, so only its two boxes are enabled.
        Assert.Equal({"追加", "置換", "削除"}, objMain.CmbKubun.Items.Cast(Of Object)().Select(Function(o) o.ToString()))
        Assert.Equal("追加", objMain.CmbKubun.SelectedItem.ToString())
        Assert.Equal({True, True, False, False, False}, Enabled())
        Assert.NotNull(objMain.PicInfo.Image)
        Using objPlain As New Form
            ' A new plain Form carries the default icon, so a different reference shows the main
            ' form sets its own.
            Assert.NotSame(objPlain.Icon, objMain.Icon)
        End Using
    End Sub

    <Fact>
    Public Sub Listing_ShowsBareFileNamesByButtonAndEnter()
        ShowFiles("b.txt", "a.jpg")
        Assert.Equal({"a.jpg", "b.txt"}, Items(objMain.LstFile))

        objMain.LstFile.Items.Clear()
        ' The protected OnKeyDown is invoked to press Enter in the path box; the refilled list
        ' proves Enter lists files too.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(objMain.TxtFolderPath, {New KeyEventArgs(Keys.Enter)})
        Assert.Equal({"a.jpg", "b.txt"}, Items(objMain.LstFile))
    End Sub

    <Fact>
    Public Sub Listing_EmptyOrMissingPathGivesMessageAndEmptyList()
        ' A file is listed first, so the empty list after each message shows the list is cleared
        ' rather than never filled.
        ShowFiles("a.txt")
        objMain.TxtFolderPath.Text = ""
        Assert.Equal({"フォルダパスを入力してください。"}, Click(objMain.BtnGetFiles))
        Assert.Empty(objMain.LstFile.Items)

        objMain.TxtFolderPath.Text = Path.Combine(strFolder, "none")
        Assert.Equal({"フォルダが存在しません。"}, Click(objMain.BtnGetFiles))
        Assert.Empty(objMain.LstFile.Items)
    End Sub

    <Fact>
    Public Sub Operation_EnablesOnlyItsBoxes()
        ' Index 1 selects replace and index 2 selects delete.
        objMain.CmbKubun.SelectedIndex = 1
        Assert.Equal({False, False, True, True, False}, Enabled())
        objMain.CmbKubun.SelectedIndex = 2
        Assert.Equal({False, False, False, False, True}, Enabled())
        objMain.CmbKubun.SelectedIndex = 0
        Assert.Equal({True, True, False, False, False}, Enabled())
    End Sub

    <Fact>
    Public Sub Preview_GivesNewNamesForEachOperation()
        ShowFiles("ab.txt", "cd.txt")
        ' Place 1 inserts after the first character: "ab.txt".Insert(1, "X") gives "aXb.txt".
        objMain.TxtAddPlace.Text = "1"
        objMain.TxtAddStr.Text = "X"
        objMain.BtnKakunin.PerformClick()
        Assert.Equal({"aXb.txt", "cXd.txt"}, Items(objMain.LstResult))

        objMain.CmbKubun.SelectedIndex = 1
        objMain.TxtChangeBefore.Text = ".txt"
        objMain.TxtChangeAfter.Text = ".log"
        objMain.BtnKakunin.PerformClick()
        Assert.Equal({"ab.log", "cd.log"}, Items(objMain.LstResult))

        objMain.CmbKubun.SelectedIndex = 2
        ' Delete counts from 1, so place 1 removes index 0: "ab.txt" becomes "b.txt".
        objMain.TxtDelPlace.Text = "1"
        objMain.BtnKakunin.PerformClick()
        Assert.Equal({"b.txt", "d.txt"}, Items(objMain.LstResult))
        ' Preview only fills the result list and leaves the files on disk unchanged.
        Assert.Equal({"ab.txt", "cd.txt"}, FilesOnDisk())
    End Sub

    <Fact>
    Public Sub Preview_MistakeGivesMessageAndNoPreview()
        ShowFiles("ab.txt")
        objMain.CmbKubun.SelectedIndex = 2
        objMain.TxtDelPlace.Text = "0"
        Assert.Equal({"場所には1以上の整数を入力してください。"}, Click(objMain.BtnKakunin))

        objMain.CmbKubun.SelectedIndex = 0
        objMain.TxtAddPlace.Text = "1.5"
        objMain.TxtAddStr.Text = "X"
        Assert.Equal({"場所には整数を入力してください。"}, Click(objMain.BtnKakunin))

        objMain.CmbKubun.SelectedIndex = 1
        ' The before box was never filled, so replace is rejected; since all three previews
        ' failed, no result was ever shown.
        Assert.Equal({"置換前の文字列を入力してください。"}, Click(objMain.BtnKakunin))
        Assert.Empty(objMain.LstResult.Items)
    End Sub

    <Fact>
    Public Sub Run_RenamesFilesOnDiskAfterConfirmation()
        ShowFiles("ab.txt")
        objMain.TxtAddPlace.Text = "1"
        objMain.TxtAddStr.Text = "X"
        ' Cancelling the confirmation shows no further message and renames nothing.
        Dim lstTexts As List(Of String) = Click(objMain.BtnRun, False)
        Assert.StartsWith("ファイル名を変更します。", lstTexts.Single())
        Assert.Equal({"ab.txt"}, FilesOnDisk())

        ' The two answers accept the confirmation and then the completion message, which comes
        ' last.
        Assert.Equal("終了しました。", Click(objMain.BtnRun, True, True).Last())
        Assert.Equal({"aXb.txt"}, FilesOnDisk())
        Assert.Equal({"aXb.txt"}, Items(objMain.LstFile))

        objMain.CmbKubun.SelectedIndex = 1
        objMain.TxtChangeBefore.Text = "X"
        objMain.TxtChangeAfter.Text = "YY"
        ' Replace changes "aXb.txt" to "aYYb.txt"; deleting place 2 then removes the first Y,
        ' giving "aYb.txt".
        Click(objMain.BtnRun, True, True)
        Assert.Equal({"aYYb.txt"}, FilesOnDisk())

        objMain.CmbKubun.SelectedIndex = 2
        objMain.TxtDelPlace.Text = "2"
        Click(objMain.BtnRun, True, True)
        Assert.Equal({"aYb.txt"}, FilesOnDisk())
    End Sub

    <Fact>
    Public Sub Run_StopsWithMessageAtTakenNameMissingFileOrEmptyPath()
        ' Deleting the first character turns both names into "1.txt", so the first rename succeeds
        ' and the second collides.
        ShowFiles("a1.txt", "b1.txt")
        objMain.CmbKubun.SelectedIndex = 2
        objMain.TxtDelPlace.Text = "1"
        Assert.Contains("例外が発生しました。", Click(objMain.BtnRun, True, True).Last())
        Assert.Equal(2, FilesOnDisk().Length)
        Assert.Contains("1.txt", FilesOnDisk())
        ' After the failure, the file list still shows the old names.
        Assert.Equal({"a1.txt", "b1.txt"}, Items(objMain.LstFile))

        For Each strFile As String In Directory.GetFiles(strFolder)
            File.Delete(strFile)
        Next
        ShowFiles("c1.txt")
        ' The file is listed, then removed from disk, so the run meets a listed name that no
        ' longer exists.
        File.Delete(Path.Combine(strFolder, "c1.txt"))
        Assert.Contains("c1.txt が見つかりません。", Click(objMain.BtnRun, True, True).Last())

        objMain.BtnClearPath.PerformClick()
        Assert.Equal("フォルダパスを入力してください。", Click(objMain.BtnRun, True, True).Last())
    End Sub

    <Fact>
    Public Sub ClearButtonsAndEnd()
        ShowFiles("ab.txt")
        objMain.TxtAddPlace.Text = "1"
        objMain.TxtAddStr.Text = "X"
        objMain.TxtChangeBefore.Text = "a"
        objMain.TxtChangeAfter.Text = "b"
        objMain.TxtDelPlace.Text = "1"
        objMain.BtnKakunin.PerformClick()

        ' Clearing the settings empties all five boxes but keeps the file list.
        objMain.BtnClearSetting.PerformClick()
        Assert.Equal({"", "", "", "", ""}, {objMain.TxtAddPlace.Text, objMain.TxtAddStr.Text, objMain.TxtChangeBefore.Text, objMain.TxtChangeAfter.Text, objMain.TxtDelPlace.Text})
        Assert.Equal({"ab.txt"}, Items(objMain.LstFile))

        ' Clearing the path empties the path box and both lists.
        objMain.BtnClearPath.PerformClick()
        Assert.Equal("", objMain.TxtFolderPath.Text)
        Assert.Empty(objMain.LstFile.Items)
        Assert.Empty(objMain.LstResult.Items)

        objMain.BtnEnd.PerformClick()
        Assert.False(objMain.Visible)
    End Sub

    <Fact>
    Public Sub SelectFolder_OkListsFolderAndCancelKeepsAll()
        ' The file is written directly, so the listing can only come from selecting the folder.
        File.WriteAllText(Path.Combine(strFolder, "a.txt"), "a")
        Using objAnswer As New DialogAnswer(strFolder, True)
            objMain.BtnSelect.PerformClick()
        End Using
        Assert.Equal(strFolder, objMain.TxtFolderPath.Text)
        Assert.Equal({"a.txt"}, Items(objMain.LstFile))

        ' Cancelling with a different path leaves the path and the list unchanged.
        Using objAnswer As New DialogAnswer(Path.GetTempPath(), False)
            objMain.BtnSelect.PerformClick()
        End Using
        Assert.Equal(strFolder, objMain.TxtFolderPath.Text)
        Assert.Equal({"a.txt"}, Items(objMain.LstFile))
    End Sub

    <Fact>
    Public Sub InfoPicture_OpensInfoWithNameAndVersion()
        Using objAnswer As New DialogAnswer("", True)
            ' The protected OnClick is invoked on the picture, which opens FrmInfo modally; its
            ' label texts are recorded.
            GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(objMain.PicInfo, {EventArgs.Empty})
            Dim strText As String = objAnswer.lstTexts.Single()
            Assert.Contains("FilePartRenamer", strText)
            Assert.Contains(GetType(FrmMain).Assembly.GetName().Version.ToString(), strText)
        End Using
        ' After OK, no FrmInfo stays open.
        Assert.Empty(Application.OpenForms.OfType(Of FrmInfo)())
    End Sub

End Class
