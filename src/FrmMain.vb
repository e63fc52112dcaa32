' Provides the main window of a batch file-renaming tool. The user picks or types a folder, and
' the file names found there are listed. One of three operations (add, replace, delete) is then
' chosen in a combo box, and either a preview or the actual rename is applied to every listed
' name. LstFile holds the current names and is the only input to both the preview
' (MakeResultFileList) and the rename loop (BtnRun_Click), while LstResult holds just the preview.
' Both paths first call CheckInputeError with the selected combo code, because their later
' Integer.Parse calls depend on that validation. After a completed rename, SetList rereads the
' folder so that LstFile matches the disk again.
Imports System.IO

''' <summary>
''' ファイル名変更のメイン画面です。
''' </summary>
''' <remarks></remarks>
Public Class FrmMain

#Region "初期化"

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化処理を追加します。
        Me.FormBorderStyle = FormBorderStyle.FixedSingle

        '区分のコンボボックス設定
        SetKubunCombo()

    End Sub

#End Region

#Region "フォルダパス"

    ''' <summary>
    ''' フォルダパスを選択するボタン押下時の処理を行います。
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect.Click

        'フォルダ選択のダイアログを出す
        'タイトルは以下のように設定します。
        Dim brs As New BrowseFolder("フォルダを選択してください。")

        'フォルダ選択ダイアログ本体を表示する
        'これで選択完了したものが返却される
        Dim strPath As String = brs.BrowseDialog(Me)

        'フォルダが選択されてたら結果を表示する
        If strPath <> "" Then
            ' Only a non-empty dialog result reaches here; a cancelled dialog leaves the path and
            ' both lists untouched.
            TxtFolderPath.Text = strPath

            ' The Boolean result is ignored here; on failure SetList has already shown its own
            ' message box.
            SetList(strPath)

            'テキスト対象を空に戻す
            LstResult.Items.Clear()

            ' Moving focus to the operation combo leads the user to the next step after a folder
            ' is chosen.
            CmbKubun.Focus()

        End If
    End Sub

    ''' <summary>
    ''' 指定されたフォルダパスから、対象のファイル名を取得し、表示します。
    ''' </summary>
    ''' <param name="strPath">取得対象のフォルダパス</param>
    ''' <returns>表示成功の場合はTrue</returns>
    ''' <remarks></remarks>
    Private Function SetList(ByVal strPath As String) As Boolean

        'テキスト対象を空に戻す
        LstFile.Items.Clear()
        ' Clearing the preview as well keeps an old LstResult from standing next to a newly read
        ' file list.
        LstResult.Items.Clear()

        '結果を格納する変数を宣言する
        Dim bolResult As Boolean = False

        ' The empty check comes before Directory.Exists so that the user gets a message telling
        ' them to enter a path, not one saying the folder does not exist.
        If strPath <> "" Then
            'パスの存在チェック
            If Directory.Exists(strPath) Then
                'ファイル名を取得する
                '今回は*.*とすべてのファイル、フォルダ名を取得するようにする
                Dim aryFileName As String() = Directory.GetFiles(strPath, "*")
                ' Directory.GetFiles returns full paths of files only, not subdirectories, in the
                ' order the file system gives them; nothing here sorts them.
                Dim strTarget As String

                'ファイル名から、フォルダ名部分を取り除いて、対象へ加える
                Dim lngCnt As Integer
                ' Each entry is reduced to its bare name, for example "C:\work\a.txt" becomes
                ' "a.txt", and BtnRun_Click later joins it back onto the folder path.
                For lngCnt = 0 To aryFileName.Length - 1
                    strTarget = aryFileName(lngCnt)
                    LstFile.Items.Add(Path.GetFileName(strTarget))
                Next

                ' True means the folder existed, even if it held no files and LstFile stays empty.
                bolResult = True

            Else
                MsgBox("フォルダが存在しません。", MsgBoxStyle.Exclamation, "エラー")
            End If
        Else
            MsgBox("フォルダパスを入力してください。", MsgBoxStyle.Exclamation, "エラー")
        End If

        '結果のBool値を算出する
        SetList = bolResult

    End Function

    ''' <summary>
    ''' 終了ボタン押下時の処理を行います。
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEnd.Click
        ' Closing the main form ends the message loop that shows it.
        Me.Close()
    End Sub

    ''' <summary>
    ''' クリアボタン押下時の処理を行います。
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnClearPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClearPath.Click
        '全てクリアしてフォルダパスへカーソルを移動させる
        TxtFolderPath.Text = ""
        ' Both lists are cleared together with the path so that no names remain from the previous
        ' folder.
        LstFile.Items.Clear()
        LstResult.Items.Clear()
        TxtFolderPath.Focus()
    End Sub

    ''' <summary>
    ''' クリア(設定)ボタン押下時の処理を行います。
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnClearSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClearSetting.Click
        '追加処理
        TxtAddPlace.Text = ""
        TxtAddStr.Text = ""

        '置換処理
        TxtChangeBefore.Text = ""
        TxtChangeAfter.Text = ""

        '削除処理
        TxtDelPlace.Text = ""

        '区分設定
        CmbKubun.Focus()

    End Sub

    ''' <summary>
    ''' 表示ボタン押下時の処理を行います。
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnGetFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGetFiles.Click
        'パスが指定されているならファイル一覧作成
        Dim bolRet As Boolean = SetList(TxtFolderPath.Text)
        ' A failed listing returns focus to the path box with its text selected, so the user can
        ' type over it at once.
        If bolRet Then
            '成功ならば区分設定へ
            CmbKubun.Focus()
        Else
            TxtFolderPath.Focus()
            TxtFolderPath.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' キーダウン処理を行います。
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub TxtFolderPath_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFolderPath.KeyDown
        ' Only Enter triggers the listing; every other key passes through to the text box
        ' unchanged.
        If e.KeyCode = Keys.Enter Then
            'パスが指定されているならファイル一覧作成
            Dim bolRet As Boolean = SetList(TxtFolderPath.Text)
            If bolRet Then
                '成功ならば区分設定へ
                CmbKubun.Focus()
            Else
                TxtFolderPath.Focus()
            End If
        End If
    End Sub

#End Region

#Region "区分選択コンボボックス"

    ''' <summary>
    ''' 区分のコンボボックスを設定します。
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetKubunCombo()
        'コンボボックス作成のために、ArrayListにについか
        Dim arrKubun As New ArrayList
        ' The codes 1, 2 and 3 are the ItemData values that every Select Case in this form
        ' branches on, so renumbering them means changing CmbKubun_SelectedIndexChanged,
        ' CheckInputeError, MakeResultFileList and BtnRun_Click together.
        arrKubun.Add(New ComboData("追加", 1))
        arrKubun.Add(New ComboData("置換", 2))
        arrKubun.Add(New ComboData("削除", 3))

        ' Binding the ArrayList as DataSource makes SelectedItem return the ComboData object
        ' itself, which is what the handlers cast to read ItemData.
        CmbKubun.DataSource = arrKubun
        '最初の要素を選択状態にする
        CmbKubun.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' 選択されている区分によって、テキストボックスの有効無効を切り替えます。
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CmbKubun_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbKubun.SelectedIndexChanged

        '処理区分によってテキストボックスを使用不可にする
        Dim objData As ComboData = CmbKubun.SelectedItem
        ' Exactly the text boxes used by the chosen operation are enabled, so inputs for the other
        ' operations cannot be edited while they are ignored.
        Select Case objData.ItemData
            Case 1
                '追加処理を選択
                TxtAddPlace.Enabled = True
                TxtAddStr.Enabled = True
                TxtChangeBefore.Enabled = False
                TxtChangeAfter.Enabled = False
                TxtDelPlace.Enabled = False

            Case 2
                '置換処理を選択
                TxtAddPlace.Enabled = False
                TxtAddStr.Enabled = False
                TxtChangeBefore.Enabled = True
                TxtChangeAfter.Enabled = True
                TxtDelPlace.Enabled = False

            Case 3
                '削除処理を選択
                TxtAddPlace.Enabled = False
                TxtAddStr.Enabled = False
                TxtChangeBefore.Enabled = False
                TxtChangeAfter.Enabled = False
                TxtDelPlace.Enabled = True

            ' Any code outside 1 to 3 disables all five inputs.
            Case Else
                '選択されていない状態
                TxtAddPlace.Enabled = False
                TxtAddStr.Enabled = False
                TxtChangeBefore.Enabled = False
                TxtChangeAfter.Enabled = False
                TxtDelPlace.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' 確認ボタンを押下した時の処理を行います。
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnKakunin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnKakunin.Click
        ' A NullReferenceException arises when nothing is selected, because CType(Nothing,
        ' ComboData).ItemData dereferences Nothing; the same Catch also receives one raised inside
        ' MakeResultFileList.
        Try
            '入力値チェック
            If CheckInputeError(CType(CmbKubun.SelectedItem, ComboData).ItemData) Then
                ' The preview only fills LstResult; no file is touched.
                MakeResultFileList()
            End If
        Catch ex As System.NullReferenceException
            MsgBox("コンボボックスの中身を確認してください。" & vbCrLf & vbCrLf & "正しく選択されている場合は、アプリケーションを再起動してください。", MsgBoxStyle.Exclamation, "エラー")
            CmbKubun.Focus()
        End Try
    End Sub

#End Region

#Region "実行処理"

    ''' <summary>
    ''' 実行ボタン押下時の処理を行います。
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRun.Click
        ' The validation and preview run before the confirmation dialog, so the user sees the
        ' resulting names in LstResult while deciding.
        Try
            '指定値チェック
            If CheckInputeError(CType(CmbKubun.SelectedItem, ComboData).ItemData) Then
                '結果一覧作成
                MakeResultFileList()

                'ファイル名変更
                If MsgBox("ファイル名を変更します。よろしいですか？" & vbCrLf & vbCrLf & "変更後、元には戻せません。" & vbCrLf & "先に確認ボタンを押して、結果を確認してください。", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "確認") = MsgBoxResult.Ok Then

                    'ファイル名が変わるのは最後の部分がリストにあるものの末部分だけ
                    Dim strBefore As String
                    Dim strAfter As String
                    Dim strPath As String

                    'パス部分って作ったほうがいいですよね？
                    strPath = TxtFolderPath.Text
                    'パスが空ならば処理を中断する
                    If strPath = "" Then
                        ' The folder is read from the text box now, not at the time LstFile was
                        ' filled; a name missing from this folder is caught by the File.Exists
                        ' check inside the loop.
                        MsgBox("フォルダパスを入力してください。", MsgBoxStyle.Exclamation, "エラー")
                        TxtFolderPath.Focus()
                        Exit Sub
                    End If
                    '文字列の末部分が￥でなければ結合
                    If strPath.Substring(strPath.Length - 1, 1) <> "\" Then
                        strPath = strPath + "\"
                    End If

                    Dim lngCnt As Long
                    Dim lngMax As Long = LstFile.Items.Count
                    ' The operation code is read once, so every file in the loop gets the same
                    ' operation.
                    Dim intKbn As Integer = CType(CmbKubun.SelectedItem, ComboData).ItemData

                    Dim objUtil As New MyStringUtil

                    ' Files are renamed one at a time in list order. A later failure does not undo
                    ' the earlier renames, which is what the abort messages warn about.
                    For lngCnt = 0 To lngMax - 1
                        'ファイル名変換前
                        strBefore = LstFile.Items(lngCnt)

                        strAfter = strBefore
                        ' Integer.Parse relies on CheckInputeError having accepted the text as an
                        ' integer of at least 0 for add and at least 1 for delete.
                        Select Case intKbn
                            Case 1
                                '追加
                                strAfter = objUtil.Insert(strBefore, Integer.Parse(TxtAddPlace.Text), TxtAddStr.Text)
                            Case 2
                                '置換
                                strAfter = objUtil.Replace(strBefore, TxtChangeBefore.Text, TxtChangeAfter.Text)
                            Case 3
                                '削除
                                strAfter = objUtil.Delete(strBefore, Integer.Parse(TxtDelPlace.Text))
                            Case Else
                                'なにもしないでよい
                        End Select

                        ' All three Catch branches show the same message and stop the loop at the
                        ' current file.
                        Try
                            '変換の直前に、変更前のファイルが存在するか確認する
                            If File.Exists(strPath & strBefore) = False Then
                                'ファイルが存在しない場合は処理を中断する
                                MsgBox(strPath & strBefore & " が見つかりません。" & vbCrLf & vbCrLf & _
                                       "処理を中断します。(すでに処理したファイル名は戻りません）", MsgBoxStyle.Exclamation, "エラー")
                                ' Leaving here also skips the SetList refresh below, so after an
                                ' aborted run the lists still show the names from before the run.
                                Exit Sub
                            End If

                            'ファイル名を変換する
                            File.Move(strPath & strBefore, strPath & strAfter)

                        Catch ex As System.IO.IOException
                            ' File.Move throws IOException when a file with the target name
                            ' already exists, which covers two source names mapping to the same
                            ' new name.
                            MsgBox(strBefore & " を " & strAfter & " に変換中に例外が発生しました。" & vbCrLf & vbCrLf & _
                                   "処理を中断します。(すでに処理したファイル名は戻りません）" & vbCrLf & vbCrLf & _
                                   "変換後のファイル名が正しいか、変換後のファイル名が重複しないかを確認してください。", MsgBoxStyle.Exclamation, "エラー")
                            Exit Sub
                        Catch exA As System.ArgumentException
                            ' ArgumentException covers a target name that is empty or contains
                            ' characters invalid in a path.
                            MsgBox(strBefore & " を " & strAfter & " に変換中に例外が発生しました。" & vbCrLf & vbCrLf & _
                                   "処理を中断します。(すでに処理したファイル名は戻りません）" & vbCrLf & vbCrLf & _
                                   "変換後のファイル名が正しいか、変換後のファイル名が重複しないかを確認してください。", MsgBoxStyle.Exclamation, "エラー")
                            Exit Sub
                        Catch exU As System.UnauthorizedAccessException
                            MsgBox(strBefore & " を " & strAfter & " に変換中に例外が発生しました。" & vbCrLf & vbCrLf & _
                                   "処理を中断します。(すでに処理したファイル名は戻りません）" & vbCrLf & vbCrLf & _
                                   "変換後のファイル名が正しいか、変換後のファイル名が重複しないかを確認してください。", MsgBoxStyle.Exclamation, "エラー")
                            Exit Sub
                        End Try

                    Next

                    '再描画
                    SetList(TxtFolderPath.Text)

                    '区分設定へフォーカス移動
                    CmbKubun.Focus()

                    '終了メッセージ
                    MsgBox("終了しました。", MsgBoxStyle.Information, "OK")


                End If

            End If
        Catch ex As System.NullReferenceException
            MsgBox("コンボボックスの中身を確認してください。" & vbCrLf & vbCrLf & "正しく選択されている場合は、アプリケーションを再起動してください。", MsgBoxStyle.Exclamation, "エラー")
            CmbKubun.Focus()
        End Try

    End Sub

    ''' <summary>
    ''' ファイル名変換結果の一覧を作成します。
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MakeResultFileList()

        '結果表示をクリア
        LstResult.Items.Clear()

        Dim lngCnt As Long
        Dim lngMax As Long
        Dim intKbn As Integer
        Dim strResult As String

        lngMax = LstFile.Items.Count
        ' If nothing is selected this cast throws a NullReferenceException, which is handled by
        ' the calling button handler.
        intKbn = CType(CmbKubun.SelectedItem, ComboData).ItemData

        Dim objUtil As New MyStringUtil

        For lngCnt = 0 To lngMax - 1
            strResult = LstFile.Items(lngCnt)

            Select Case intKbn
                Case 1
                    '追加
                    strResult = objUtil.Insert(strResult, Integer.Parse(TxtAddPlace.Text), TxtAddStr.Text)
                ' This branch calls String.Replace, which replaces every occurrence and is
                ' case-sensitive; for example "a_a.txt" with "a" to "b" gives "b_b.txt", and an
                ' empty replacement removes each match.
                Case 2
                    '置換
                    strResult = strResult.Replace(TxtChangeBefore.Text, TxtChangeAfter.Text)
                Case 3
                    '削除
                    strResult = objUtil.Delete(strResult, Integer.Parse(TxtDelPlace.Text))
                Case Else
                    'なにもしない
            End Select

            ' One result is added per LstFile entry in the same order, so LstResult index i
            ' previews LstFile index i.
            LstResult.Items.Add(strResult)
        Next

    End Sub

#End Region

    ''' <summary>
    ''' 入力された値が正しい値かを判断します。
    ''' </summary>
    ''' <param name="intKubun">区分</param>
    ''' <returns>True=入力値正常／False=入力値異常</returns>
    ''' <remarks></remarks>
    Private Function CheckInputeError(ByVal intKubun As Integer) As Boolean

        ' The result starts True and is only ever set to False, so any single failing check
        ' rejects the input.
        Dim bolResult As Boolean = True

        '処理区分によって入力値を確認する
        Select Case intKubun
            ' The checks run in a fixed order, and only the first failing field gets a message,
            ' focus and selection.
            Case 1
                '追加処理を選択
                If TxtAddPlace.Text = "" Then
                    MsgBox("場所を入力してください。", MsgBoxStyle.Exclamation, "エラー")
                    TxtAddPlace.Focus()
                    TxtAddPlace.SelectAll()
                    bolResult = False
                ElseIf TxtAddStr.Text = "" Then
                    MsgBox("文字列を入力してください。", MsgBoxStyle.Exclamation, "エラー")
                    TxtAddStr.Focus()
                    TxtAddStr.SelectAll()
                    bolResult = False
                Else
                    Dim lngVal As Integer
                    ' TryParse rejects text such as "1.5", "abc" or numbers outside the Int32
                    ' range, so the parse calls later need no error handling of their own.
                    If Int32.TryParse(TxtAddPlace.Text, lngVal) = False Then
                        MsgBox("場所には整数を入力してください。", MsgBoxStyle.Exclamation, "エラー")
                        TxtAddPlace.Focus()
                        TxtAddPlace.SelectAll()
                        bolResult = False '整数入力エラー　
                    Else
                        ' Add accepts 0 as a position, for example "0" passes and "-1" is
                        ' rejected.
                        If lngVal < 0 Then
                            MsgBox("場所には0以上の整数を入力してください。", MsgBoxStyle.Exclamation, "エラー")
                            TxtAddPlace.Focus()
                            TxtAddPlace.SelectAll()
                            bolResult = False '整数入力エラー　
                        End If
                    End If
                End If

            ' Only the text to search for is required; an empty replacement is allowed.
            Case 2
                '置換処理を選択
                If TxtChangeBefore.Text = "" Then
                    MsgBox("置換前の文字列を入力してください。", MsgBoxStyle.Exclamation, "エラー")
                    TxtChangeBefore.Focus()
                    TxtChangeBefore.SelectAll()
                    bolResult = False
                End If

            Case 3
                '削除処理を選択
                If TxtDelPlace.Text = "" Then
                    MsgBox("場所を入力してください。", MsgBoxStyle.Exclamation, "エラー")
                    TxtDelPlace.Focus()
                    TxtDelPlace.SelectAll()
                    bolResult = False
                Else
                    Dim lngVal As Integer
                    If Int32.TryParse(TxtDelPlace.Text, lngVal) = False Then
                        '整数入力エラー
                        MsgBox("場所には整数を入力してください。", MsgBoxStyle.Exclamation, "エラー")
                        TxtDelPlace.Focus()
                        TxtDelPlace.SelectAll()
                        bolResult = False
                    Else
                        ' Delete requires at least 1, unlike add, so "0" is rejected here even
                        ' though add accepts it.
                        If lngVal < 1 Then
                            MsgBox("場所には1以上の整数を入力してください。", MsgBoxStyle.Exclamation, "エラー")
                            TxtDelPlace.Focus()
                            TxtDelPlace.SelectAll()
                            bolResult = False
                        End If
                    End If
                End If

            ' This branch also covers a code that SetKubunCombo never adds.
            Case Else
                '選択されていない状態
                MsgBox("コンボボックスで区分を選択してください。", MsgBoxStyle.Exclamation, "エラー")
                CmbKubun.Focus()
                bolResult = False
        End Select

        '戻り値セット
        CheckInputeError = bolResult

    End Function

    ''' <summary>
    ''' インフォメーションアイコンクリック時の処理を行います。
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub PicInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicInfo.Click
        ' A new FrmInfo is created on each click and is not kept between clicks.
        Dim objInfo As New FrmInfo
        'フォームを中央に表示するプロパティ設定
        objInfo.StartPosition = FormStartPosition.CenterParent
        objInfo.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so Dispose is called
        ' explicitly once the dialog returns.
        objInfo.Dispose()
    End Sub

End Class
