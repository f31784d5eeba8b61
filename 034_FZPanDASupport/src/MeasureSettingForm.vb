' A dialog for editing measurement settings, held in one MeasureSetting_SystemData instance. On
' Load it sets localized captions, loads the stored settings, then copies them into the controls.
' OK copies the controls back as 0/1 flags and an integer wait time, saves, and closes with
' DialogResult.OK. Cancel closes without saving. Any error during Load shows a localized message
' and closes the form.
Imports FZ_CustomControl.SharedClass
Imports CmnCls

Public Class MeasureSettingForm

    ''' <summary>
    ''' Shared between Load, which fills it, and OK, which writes it back and saves it.
    ''' </summary>
    Private SystemData As MeasureSetting_SystemData = New MeasureSetting_SystemData()

    Private Sub MeasureSettingForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '起動処理

        Try
            '--------------------------------------------------
            'レイアウト初期化
            '--------------------------------------------------
            'FormBaseのもの(Changeイベントを抑止・メモリ不足の場合極小に・メッセージボックスを画面中央に表示etc)
            MyBase.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

            '言語ファイルをセットしメニューラベルを初期化する
            SetupMenuLabel()
            '-----------------------------------------------------
            '変数の初期化
            '-----------------------------------------------------
            'シーン設定データ読み込み
            SystemData.Load()
            'コントロールのセット
            SetControls()

        Catch MemEx As OutOfMemoryException
            ' The inner Try swallows any failure while handling the memory error, so Load always
            ' ends by trying to close.
            Try
                ExceptionOutOfMemory(MemEx, True)
                Me.Close()
            Catch ex As Exception

            End Try
        Catch ex As Exception
            '言語ファイルにデフォルトで"FZ-PanDASupport.txt"をセットする
            Call OpenTextData("FZ-PanDASupport")
            ' The language file is reopened here so the error title can be read even if the
            ' failure came before or inside SetupMenuLabel.
            Dim sTitle As String = GetText("ErrorTitle")
            Dim sMsg As String = ex.Message
            Call ShowMsg(sTitle, sMsg, ConfirmForm.BUTTON_TYPE.OK, False)
            Me.Close()
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        'OKクリックイベント

        DialogResult = Windows.Forms.DialogResult.OK

        'ステップエラー
        If rbtErrorON.Checked = True Then
            SystemData.StepError = 1
        Else
            SystemData.StepError = 0
        End If
        'シーングループ機能
        If chkSceneGroupSave.Checked = True Then
            SystemData.SceneGroupSave = 1
        Else
            SystemData.SceneGroupSave = 0
        End If
        ' CInt rounds a fractional value to the nearest integer, with halves going to even, so 2.5
        ' is stored as 2.
        SystemData.SceneWaitTime = CInt(VscAddTime.Value)

        ' Settings are saved only on OK; Cancel leaves the stored data untouched.
        SystemData.Save()

        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'キャンセルクリックイベント

        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        'ヘルプクリックイベント

        '言語ファイルにデフォルトで"FZ-PanDASupport.txt"をセットする
        Call OpenTextData("FZ-PanDASupport")
        Dim sHelp As String = GetText("HelpControl")
        ShowHelp(sHelp)

    End Sub

    ''' <summary>
    ''' Reopens the language file itself, so the captions can be reloaded at any time.
    ''' </summary>
    Friend Sub SetupMenuLabel()
        'メニューラベル初期化
        Call OpenTextData("FZ-PanDASupport")

        Me.Text = GetText("MeasureSettingTitle")
        grpMeasure.TitleText = GetText("MeasureSettingMeasure")
        rbtErrorON.Text = GetText("MeasureSettingErrorON")
        rbtErrorOFF.Text = GetText("MeasureSettingErrorOFF")
        grpSceneGroupSave.TitleText = GetText("MeasureSettingSceneGroupSwitch")
        chkSceneGroupSave.Text = GetText("MeasureSettingSceneGroupSave")
        gplSceneChangeTime.TitleText = GetText("MeasureSettingSceneChangeTime")
        lblAddTime.Text = GetText("MeasureSettingAddTime")
        btnOK.Text = GetText("MenuOK")
        btnCancel.Text = GetText("MenuCancel")
        btnHelp.Text = GetText("MenuHelp")

    End Sub

    Private Sub SetControls()
        'コントロールのセット

        Select Case SystemData.StepError
            ' A stored value other than 0 or 1 matches no case, so neither radio button is checked
            ' from code.
            Case 1
                rbtErrorON.Checked = True
            Case 0
                rbtErrorOFF.Checked = True
        End Select

        ' For values other than 0 or 1 the checkbox keeps its designer state.
        Select Case SystemData.SceneGroupSave
            Case 1
                chkSceneGroupSave.Checked = True
            Case 0
                chkSceneGroupSave.Checked = False
        End Select

        VscAddTime.Value = CDbl(SystemData.SceneWaitTime)

    End Sub

End Class
