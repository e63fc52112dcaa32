<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.TxtFolderPath = New System.Windows.Forms.TextBox
        Me.BtnSelect = New System.Windows.Forms.Button
        Me.BtnClearPath = New System.Windows.Forms.Button
        Me.LstFile = New System.Windows.Forms.ListBox
        Me.CmbKubun = New System.Windows.Forms.ComboBox
        Me.TxtAddPlace = New System.Windows.Forms.TextBox
        Me.TxtAddStr = New System.Windows.Forms.TextBox
        Me.BtnEnd = New System.Windows.Forms.Button
        Me.BtnRun = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.BtnGetFiles = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtChangeBefore = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TxtDelPlace = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TxtChangeAfter = New System.Windows.Forms.TextBox
        Me.BtnClearSetting = New System.Windows.Forms.Button
        Me.LstResult = New System.Windows.Forms.ListBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.BtnKakunin = New System.Windows.Forms.Button
        Me.PicInfo = New System.Windows.Forms.PictureBox
        CType(Me.PicInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtFolderPath
        '
        Me.TxtFolderPath.Location = New System.Drawing.Point(26, 56)
        Me.TxtFolderPath.Name = "TxtFolderPath"
        Me.TxtFolderPath.Size = New System.Drawing.Size(330, 19)
        Me.TxtFolderPath.TabIndex = 0
        '
        'BtnSelect
        '
        Me.BtnSelect.Location = New System.Drawing.Point(362, 52)
        Me.BtnSelect.Name = "BtnSelect"
        Me.BtnSelect.Size = New System.Drawing.Size(87, 27)
        Me.BtnSelect.TabIndex = 1
        Me.BtnSelect.Text = "フォルダ選択"
        Me.BtnSelect.UseVisualStyleBackColor = True
        '
        'BtnClearPath
        '
        Me.BtnClearPath.Location = New System.Drawing.Point(528, 52)
        Me.BtnClearPath.Name = "BtnClearPath"
        Me.BtnClearPath.Size = New System.Drawing.Size(67, 27)
        Me.BtnClearPath.TabIndex = 12
        Me.BtnClearPath.Text = "クリア"
        Me.BtnClearPath.UseVisualStyleBackColor = True
        '
        'LstFile
        '
        Me.LstFile.FormattingEnabled = True
        Me.LstFile.HorizontalScrollbar = True
        Me.LstFile.ItemHeight = 12
        Me.LstFile.Location = New System.Drawing.Point(26, 140)
        Me.LstFile.Name = "LstFile"
        Me.LstFile.Size = New System.Drawing.Size(271, 112)
        Me.LstFile.TabIndex = 3
        '
        'CmbKubun
        '
        Me.CmbKubun.FormattingEnabled = True
        Me.CmbKubun.Location = New System.Drawing.Point(26, 313)
        Me.CmbKubun.Name = "CmbKubun"
        Me.CmbKubun.Size = New System.Drawing.Size(85, 20)
        Me.CmbKubun.TabIndex = 4
        '
        'TxtAddPlace
        '
        Me.TxtAddPlace.Location = New System.Drawing.Point(65, 356)
        Me.TxtAddPlace.Name = "TxtAddPlace"
        Me.TxtAddPlace.Size = New System.Drawing.Size(46, 19)
        Me.TxtAddPlace.TabIndex = 5
        Me.TxtAddPlace.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TxtAddStr
        '
        Me.TxtAddStr.Location = New System.Drawing.Point(204, 356)
        Me.TxtAddStr.Name = "TxtAddStr"
        Me.TxtAddStr.Size = New System.Drawing.Size(115, 19)
        Me.TxtAddStr.TabIndex = 6
        '
        'BtnEnd
        '
        Me.BtnEnd.Location = New System.Drawing.Point(548, 439)
        Me.BtnEnd.Name = "BtnEnd"
        Me.BtnEnd.Size = New System.Drawing.Size(67, 27)
        Me.BtnEnd.TabIndex = 14
        Me.BtnEnd.Text = "終了"
        Me.BtnEnd.UseVisualStyleBackColor = True
        '
        'BtnRun
        '
        Me.BtnRun.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnRun.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnRun.Location = New System.Drawing.Point(382, 439)
        Me.BtnRun.Name = "BtnRun"
        Me.BtnRun.Size = New System.Drawing.Size(87, 27)
        Me.BtnRun.TabIndex = 11
        Me.BtnRun.Text = "実行"
        Me.BtnRun.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(317, 12)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "フォルダを選択します。直接入力した場合は表示ボタンを押します。"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(24, 115)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(184, 12)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "【確認用】 対象ファイルを表示します。"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(24, 289)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(139, 12)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "行いたい処理を選択します。"
        '
        'BtnGetFiles
        '
        Me.BtnGetFiles.Location = New System.Drawing.Point(455, 52)
        Me.BtnGetFiles.Name = "BtnGetFiles"
        Me.BtnGetFiles.Size = New System.Drawing.Size(67, 27)
        Me.BtnGetFiles.TabIndex = 2
        Me.BtnGetFiles.Text = "表示"
        Me.BtnGetFiles.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(24, 359)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 12)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "追加："
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(24, 393)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 12)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "置換："
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(24, 427)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 12)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "削除："
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(117, 359)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 12)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "文字目の後ろに"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(325, 359)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 12)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "を追加する。"
        '
        'TxtChangeBefore
        '
        Me.TxtChangeBefore.Location = New System.Drawing.Point(65, 390)
        Me.TxtChangeBefore.Name = "TxtChangeBefore"
        Me.TxtChangeBefore.Size = New System.Drawing.Size(114, 19)
        Me.TxtChangeBefore.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(185, 393)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(14, 12)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "を"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(325, 393)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(65, 12)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "に置換する。"
        '
        'TxtDelPlace
        '
        Me.TxtDelPlace.Location = New System.Drawing.Point(65, 424)
        Me.TxtDelPlace.Name = "TxtDelPlace"
        Me.TxtDelPlace.Size = New System.Drawing.Size(46, 19)
        Me.TxtDelPlace.TabIndex = 9
        Me.TxtDelPlace.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(117, 427)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(101, 12)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "文字目を削除する。"
        '
        'TxtChangeAfter
        '
        Me.TxtChangeAfter.Location = New System.Drawing.Point(205, 390)
        Me.TxtChangeAfter.Name = "TxtChangeAfter"
        Me.TxtChangeAfter.Size = New System.Drawing.Size(114, 19)
        Me.TxtChangeAfter.TabIndex = 8
        '
        'BtnClearSetting
        '
        Me.BtnClearSetting.Location = New System.Drawing.Point(475, 439)
        Me.BtnClearSetting.Name = "BtnClearSetting"
        Me.BtnClearSetting.Size = New System.Drawing.Size(67, 27)
        Me.BtnClearSetting.TabIndex = 13
        Me.BtnClearSetting.Text = "クリア"
        Me.BtnClearSetting.UseVisualStyleBackColor = True
        '
        'LstResult
        '
        Me.LstResult.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LstResult.FormattingEnabled = True
        Me.LstResult.HorizontalScrollbar = True
        Me.LstResult.ItemHeight = 12
        Me.LstResult.Location = New System.Drawing.Point(344, 140)
        Me.LstResult.Name = "LstResult"
        Me.LstResult.Size = New System.Drawing.Size(271, 112)
        Me.LstResult.TabIndex = 15
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(308, 190)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 16)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "⇒"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(342, 115)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(211, 12)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "【確認用】 確認ボタンで結果を表示します。"
        '
        'BtnKakunin
        '
        Me.BtnKakunin.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnKakunin.Location = New System.Drawing.Point(309, 439)
        Me.BtnKakunin.Name = "BtnKakunin"
        Me.BtnKakunin.Size = New System.Drawing.Size(67, 27)
        Me.BtnKakunin.TabIndex = 10
        Me.BtnKakunin.Text = "確認"
        Me.BtnKakunin.UseVisualStyleBackColor = False
        '
        'PicInfo
        '
        Me.PicInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicInfo.Image = My.Resources.Resources.Info
        Me.PicInfo.Location = New System.Drawing.Point(611, 13)
        Me.PicInfo.Name = "PicInfo"
        Me.PicInfo.Size = New System.Drawing.Size(32, 33)
        Me.PicInfo.TabIndex = 30
        Me.PicInfo.TabStop = False
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(655, 490)
        Me.Controls.Add(Me.PicInfo)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.BtnGetFiles)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtChangeAfter)
        Me.Controls.Add(Me.TxtChangeBefore)
        Me.Controls.Add(Me.TxtAddStr)
        Me.Controls.Add(Me.TxtDelPlace)
        Me.Controls.Add(Me.TxtAddPlace)
        Me.Controls.Add(Me.CmbKubun)
        Me.Controls.Add(Me.LstResult)
        Me.Controls.Add(Me.LstFile)
        Me.Controls.Add(Me.BtnKakunin)
        Me.Controls.Add(Me.BtnEnd)
        Me.Controls.Add(Me.BtnClearSetting)
        Me.Controls.Add(Me.BtnClearPath)
        Me.Controls.Add(Me.BtnRun)
        Me.Controls.Add(Me.BtnSelect)
        Me.Controls.Add(Me.TxtFolderPath)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmMain"
        Me.Text = "ファイル名を部分的に変更するアプリケーション Ver.1.00"
        CType(Me.PicInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtFolderPath As System.Windows.Forms.TextBox
    Friend WithEvents BtnSelect As System.Windows.Forms.Button
    Friend WithEvents BtnClearPath As System.Windows.Forms.Button
    Friend WithEvents LstFile As System.Windows.Forms.ListBox
    Friend WithEvents CmbKubun As System.Windows.Forms.ComboBox
    Friend WithEvents TxtAddPlace As System.Windows.Forms.TextBox
    Friend WithEvents TxtAddStr As System.Windows.Forms.TextBox
    Friend WithEvents BtnEnd As System.Windows.Forms.Button
    Friend WithEvents BtnRun As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnGetFiles As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtChangeBefore As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxtDelPlace As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtChangeAfter As System.Windows.Forms.TextBox
    Friend WithEvents BtnClearSetting As System.Windows.Forms.Button
    Friend WithEvents LstResult As System.Windows.Forms.ListBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents BtnKakunin As System.Windows.Forms.Button
    Friend WithEvents PicInfo As System.Windows.Forms.PictureBox

End Class
