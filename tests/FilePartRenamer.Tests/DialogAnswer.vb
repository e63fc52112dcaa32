''' <summary>
''' モーダルで表示されたダイアログ(MsgBox、フォルダ選択、FrmInfo)に、同じスレッドのタイマーから応答します。
''' </summary>
''' <remarks>応答が残っていない場合は OK を押します。</remarks>
Friend Class DialogAnswer
    Implements IDisposable

    ''' <summary>
    ''' 順に押すボタン(True=OK、False=キャンセル)
    ''' </summary>
    Private ReadOnly objAnswers As Queue(Of Boolean)

    ''' <summary>
    ''' フォルダ選択のダイアログで選択するフォルダのパス
    ''' </summary>
    Private ReadOnly strFolder As String

    ''' <summary>
    ''' 応答したダイアログのメッセージ
    ''' </summary>
    Friend ReadOnly lstTexts As New List(Of String)

    ''' <summary>
    ''' ダイアログを探すタイマー
    ''' </summary>
    Private WithEvents objTimer As New Timer With {.Interval = 50}

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="strFolder">フォルダ選択のダイアログで選択するフォルダのパス</param>
    ''' <param name="bolAnswers">順に押すボタン(True=OK、False=キャンセル)</param>
    Friend Sub New(ByVal strFolder As String, ByVal ParamArray bolAnswers() As Boolean)
        ' The folder is only used when a form with a private owner field appears; callers that
        ' expect no folder dialog pass an empty string.
        Me.strFolder = strFolder
        ' Answers are consumed in order, one per dialog; once the queue is empty every further
        ' dialog gets OK.
        objAnswers = New Queue(Of Boolean)(bolAnswers)
        ' Starting here means the timer already runs when the caller's click opens a modal dialog,
        ' so its ticks are processed by that dialog's message loop.
        objTimer.Start()
    End Sub

    ''' <summary>
    ''' 表示されているダイアログのメッセージを記録し、ボタンを押します。
    ''' </summary>
    Private Sub objTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles objTimer.Tick
        ' ToList takes a snapshot, since pressing a button can close a form and change OpenForms
        ' during the loop.
        For Each objForm As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not objForm.Modal OrElse Not objForm.Visible Then
                Continue For
            End If

            ' The private field present decides how the form is handled: msgbox_text gives the
            ' message, owner gives the FolderBrowserDialog.
            Dim objText As FieldInfo = objForm.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
            Dim objOwner As FieldInfo = objForm.GetType().GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic)
            If objText IsNot Nothing Then
                lstTexts.Add(objText.GetValue(objForm))
            ElseIf objOwner IsNot Nothing Then
                ' The path is set before the accept button is pressed, so OK returns it.
                CType(objOwner.GetValue(objForm), FolderBrowserDialog).SelectedPath = strFolder
            Else
                ' Only top-level controls' texts are joined; nested controls are not read.
                lstTexts.Add(String.Join(vbLf, objForm.Controls.Cast(Of Control)().Select(Function(c) c.Text)))
            End If

            ' OrElse skips Dequeue on an empty queue; with answers (False), the first dialog is
            ' cancelled and any later one accepted.
            Dim bolOK As Boolean = objAnswers.Count = 0 OrElse objAnswers.Dequeue()
            CType(If(bolOK, objForm.AcceptButton, objForm.CancelButton), Button).PerformClick()
            ' Only one dialog is answered per tick; a following dialog waits for the next tick.
            Return
        Next
    End Sub

    ''' <summary>
    ''' タイマーを止めます。
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        objTimer.Dispose()
    End Sub

End Class
