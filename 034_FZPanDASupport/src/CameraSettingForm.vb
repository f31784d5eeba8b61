''' <summary>
''' Dialog for editing four camera delay counts. On load it locks the window size, fills captions
''' from the "FZ-PanDASupport" text data, and loads the stored counts from a Camera_SystemData
''' instance into four numeric boxes, each with a label showing the count converted to milliseconds.
''' Each box's value-changed handler recomputes its own label through TimeCalculation. OK writes the
''' four box values back into the same sysData object and saves it before closing; Cancel and the
''' close on a load error skip saving. SetupCount must run Load on sysData before
''' SaveCameraSettingData writes to it, so OK saves the object that Load filled.
''' </summary>
Public Class CameraSettingForm
    ''' <summary>
    ''' One instance per form: SetupCount fills it from storage, and SaveCameraSettingData writes
    ''' the edited counts into it and persists it.
    ''' </summary>
    Private sysData As New Camera_SystemData

    '****************************************************************************************************
    '   機能	            : フォームの初期化を行う、画面が表示されるときの処理
    '
    '   返り値          	: なし
    '****************************************************************************************************
    Private Sub CameraSettingForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Out-of-memory goes to the shared handler; any other failure in SetupMenuLabel or
        ' SetupCount shows its message in a dialog, and the form closes in both cases.
        Try
            '各設定画面のフォームはフォームの大きさのサイズ変更を不可にする
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle

            Call Me.SetupMenuLabel()        'メニュー・ラベル関係の初期化
            Call Me.SetupCount()                 'Countの設定

        Catch exp As OutOfMemoryException               'メモリ不足
            ' The inner Try keeps a failure in the shared handler or in Close from escaping the
            ' Load event.
            Try
                Call FZ_CustomControl.SharedClass.ExceptionOutOfMemory(exp, True)
                Me.Close()
            Catch ex As Exception

            End Try

        Catch exp As Exception 'その他のエラー (テキストをファイルから読み込んでいるのでエラーが起こる確率がある)
            ' Reopened here so GetText can read the error title even when the failure came before
            ' or inside SetupMenuLabel's own OpenTextData call.
            Call Me.OpenTextData("FZ-PanDASupport")
            Dim strMessage As String
            Dim strTitle As String = Me.GetText("ErrorTitle")                                                                   '「エラー」
            strMessage = exp.Message       '発生したエラーのメッセージ
            Call FZ_SharedClass.ShowMsg(strTitle, strMessage, ConfirmForm.BUTTON_TYPE.OK, False)
            Me.Close()

        End Try
    End Sub

    '*******************************************************************************
    '   機能    	 : 0 numericBox Changedイベント時の処理
    '
    '   返り値  	: なし
    '*******************************************************************************
    Private Sub numZero_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numZero.ValueChanged
        ' Recomputes only this box's millisecond label on each change; the three handlers below do
        ' the same for their own box and label.
        lblTimeZero.Text = TimeCalculation(numZero.Measurement)
    End Sub

    '*******************************************************************************
    '   機能    	 : 1 numericBox Changedイベント時の処理
    '
    '   返り値  	: なし
    '*******************************************************************************
    Private Sub numOne_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numOne.ValueChanged
        lblTimeOne.Text = TimeCalculation(numOne.Measurement)
    End Sub

    '*******************************************************************************
    '   機能    	 : 2 numericBox Changedイベント時の処理
    '
    '   返り値  	: なし
    '*******************************************************************************
    Private Sub numTwo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numTwo.ValueChanged
        lblTimeTwo.Text = TimeCalculation(numTwo.Measurement)
    End Sub

    '*******************************************************************************
    '   機能    	 : 3 numericBox Changedイベント時の処理
    '
    '   返り値  	: なし
    '*******************************************************************************
    Private Sub numThree_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numThree.ValueChanged
        lblTimeThree.Text = TimeCalculation(numThree.Measurement)
    End Sub

    '*******************************************************************************
    '   機能    	 : OKボタンが押された時の処理
    '
    '   返り値  	: なし
    '*******************************************************************************
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Saving happens before Close, so the counts are stored only on OK; Cancel leaves the
        ' stored values as they were.
        Call Me.SaveCameraSettingData()
        Me.Close()
    End Sub

    '*******************************************************************************
    '   機能    	 : Cancelボタンが押された時の処理
    '
    '   返り値  	: なし
    '*******************************************************************************
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    '****************************************************************************************************
    '   機能    	 	: Helpボタンが押された時の処理
    '
    '   返り値  		: なし
    '****************************************************************************************************
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ' The help target is looked up by the "HelpCameraSetting" key in the text data, so the
        ' text data is opened first.
        Call Me.OpenTextData("FZ-PanDASupport")
        Dim hf As String = Me.GetText("HelpCameraSetting")
        Call FZ_FormBase.FZ_FormBase.ShowHelp(hf)                                                                  'ヘルプ
    End Sub

    '*******************************************************************************
    '   機能    	 : フォームのタイトル、ボタンのテキストなどのメニュー・ラベル関係の初期化
    '
    '   返り値  	: なし
    '*******************************************************************************
    Friend Sub SetupMenuLabel()
        ' GetText reads from the text data opened here, so this call must come before every
        ' caption lookup below.
        Call Me.OpenTextData("FZ-PanDASupport")
        Me.Text = Me.GetText("DelayTitle")                                                                 'タイトル
        lblCount.Text = Me.GetText("DelayCount")                                                           'Count
        lblTime.Text = Me.GetText("DelayTime")                                                             'Time
        lblDelayZero.Text = Me.GetText("DelayStepZero")                                        'Step Zero
        lblDelayOne.Text = Me.GetText("DelayStepOne")                                           'Step One
        lblDelayTwo.Text = Me.GetText("DelayStepTwo")                                           'Step Two
        lblDelayThre.Text = Me.GetText("DelayStepThree")                                     'Step Three
        btnOK.Text = Me.GetText("MenuOK")                                                                   'OK
        btnCancel.Text = Me.GetText("MenuCancel")                                                    'Cancel
        btnHelp.Text = Me.GetText("MenuHelp")                                                               'Help
    End Sub

    '*******************************************************************************
    '   機能    	 : Countの初期化
    '
    '   返り値  	: なし
    '*******************************************************************************
    Friend Sub SetupCount()
        ' Load must run first, or the four delay fields read below would not hold the stored
        ' counts.
        Call sysData.Load()

        ' Assigning a box's Value can raise its ValueChanged handler, which already updates the
        ' matching label.
        numZero.Value = sysData.cameraDelay0
        numOne.Value = sysData.cameraDelay1
        numTwo.Value = sysData.cameraDelay2
        numThree.Value = sysData.cameraDelay3

        ' The labels are set directly as well, so they are filled even when a loaded value equals
        ' the box's current value and no change event runs.
        lblTimeZero.Text = TimeCalculation(numZero.Value)
        lblTimeOne.Text = TimeCalculation(numOne.Value)
        lblTimeTwo.Text = TimeCalculation(numTwo.Value)
        lblTimeThree.Text = TimeCalculation(numThree.Value)
    End Sub

    '*******************************************************************************
    '   機能    	 : CountからTime(ms)に変換
    '
    '   返り値  	: 変換結果
    '*******************************************************************************
    Friend Function TimeCalculation(ByVal Count As Double) As String
        Dim Time As Double          '変換後のTime
        Dim StrTime As String       '変換後のTimeを補正した値

        '(Count * 30[ns] + 122[us])*1000[ms]
        Time = (Count * 0.00003 + 0.000122) * 1000

        ' Always three decimals followed by the literal " [ms]", so 3.122 becomes "3.122 [ms]".
        StrTime = Format(Time, "0.000 [ms]")

        Return StrTime
    End Function

    '*******************************************************************************
    '   機能    	 : Countの保存
    '
    '   返り値  	: なし
    '*******************************************************************************
    Friend Sub SaveCameraSettingData()
        ' CInt rounds the box value to the nearest integer, sending halves to the even neighbour
        ' (2.5 gives 2), and throws OverflowException outside the Int32 range.
        sysData.cameraDelay0 = CInt(numZero.Value)
        sysData.cameraDelay1 = CInt(numOne.Value)
        sysData.cameraDelay2 = CInt(numTwo.Value)
        sysData.cameraDelay3 = CInt(numThree.Value)

        ' Save runs once, after all four fields are assigned, so it stores the whole set together.
        Call sysData.Save()
    End Sub

End Class
