' Handles loading, OK, Cancel, Help and closing of the camera image settings form, and the
' switching of its main and sub tab controls. Load primes the image control, keeps the stored
' camera number in iSelectCanmeraNo, resets UnitDataN("cameraNo") to 0, and sets bInit last; every
' other handler does nothing while bInit is False. Main tabs 0 to 3 each select a camera, and
' selecting one moves the shared controls onto that page and reloads that camera's settings. Sub
' tab changes move the image, zoom and help controls onto the chosen page and switch timers and
' unit data flags.
Option Strict On
Imports System.Runtime.InteropServices
Imports FZ_FormBase
Imports FZ_CustomControl.SharedClass
Imports CameraImageSupport

Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm

#Region "コントロール"

#End Region

#Region "定数"

#End Region

#Region "メンバ変数"

#End Region

#Region "処理呼び出し関連"

    ''' --------------------------------------------------------
    ''' <summary>
    '''     フォームロード時の処理を行います。</summary>
    ''' <param name="sender">System.Object</param>
    ''' <param name="e">System.EventArgs</param>
    ''' --------------------------------------------------------
    Private Sub NormalForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' 読込時倍率設定
            imgMain.magnification = -1
            imgMain.unitNo = unitNo
            ' The stored camera is kept before cameraNo is reset to 0, so loading starts on camera
            ' 0; the kept value is given back to SelectedCameraChanged when the main tab leaves
            ' the camera pages.
            iSelectCanmeraNo = CInt(UnitDataN("cameraNo"))
            UnitDataN("cameraNo") = 0
            imgMain.throughDisp = True
            prevCameraNo = 0

            ' フォーム上の各コントロールの初期設定
            If iMachineKind = MachineKind.Digital AndAlso _
                Common.isSqCamera(iCameraNo) = True Then
                ckGainSetting.CheckState = CheckState.Unchecked
                ckGainSetting.Visible = True
                lblGainWarnMsg.Visible = True
            End If
            InitControl()
            tsbNormal.TabControl = tcNormal
            tsbNormal2.TabControl = tcNormal2

            ' データロード
            DataLoad()

            Dim oldSamplingPointNum As Double = UnitDataN("SetupSampling")

            Dim i As Integer
            ' Indices 0 to 3 match the four camera tabs; bSelectIndex later holds the sub tab last
            ' chosen for each camera.
            For i = 0 To 3
                bSelectIndex(i) = 0
                bSetMagnification(i) = False
            Next

            ' 外光センサ用設定
            ChangeTabDispay()

            ' bInit is set only after all setup, so tab events raised during setup return early
            ' instead of saving or reloading.
            bInit = True
        Catch eOutOfMem As OutOfMemoryException
            ' Out of memory is reported and the application exits; any exception from that
            ' reporting is swallowed, and bInit stays False.
            Try

                ExceptionOutOfMemory(eOutOfMem, True)
                Application.[Exit]()
            Catch
            End Try
        End Try

    End Sub

    ''' --------------------------------------------------------
    ''' <summary>
    '''     OKボタンイベントの処理を行います。</summary>
    ''' <param name="sender">System.Object</param>
    ''' <param name="e">System.EventArgs</param>
    ''' --------------------------------------------------------
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        If bInit = False Then Exit Sub          ' 初期化終了後処理

        ' Me.Close below raises FormClosing, whose OK branch runs DataSave, hides the profile and
        ' calls ImageUpdate again.
        DataSave()
        Dim oldSamplingPointNum As Double = UnitDataN("initialSampling")
        lbcLineBright.VisibleChanged(False)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' 画像更新
        ImageUpdate()

        ' クローズ
        Me.Close()

    End Sub

    ''' --------------------------------------------------------
    ''' <summary>
    '''     Cancelボタンイベントの処理を行います。</summary>
    ''' <param name="sender">System.Object</param>
    ''' <param name="e">System.EventArgs</param>
    ''' --------------------------------------------------------
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        If bInit = False Then Exit Sub          ' 初期化終了後処理
        Dim oldSamplingPointNum As Double = UnitDataN("initialSampling")
        lbcLineBright.VisibleChanged(False)
        ' A Cancel result sends FormClosing down the branch that does not save.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ' フォームを閉じます。
        Me.Close()

    End Sub

    ''' --------------------------------------------------------
    ''' <summary>
    '''     Helpボタンイベントの処理を行います。</summary>
    ''' <param name="sender">System.Object</param>
    ''' <param name="e">System.EventArgs</param>
    ''' --------------------------------------------------------
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click

        If bInit = False Then Exit Sub          ' 初期化終了後処理
        ShowHelp(HELPFILE)

    End Sub

    ''' --------------------------------------------------------
    ''' <summary>
    '''     フォームクローズ時の処理を行います。</summary>
    ''' <param name="sender">System.Object</param>
    ''' <param name="e">System.EventArgs</param>
    ''' --------------------------------------------------------
    Private Sub form_Closing(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.FormClosing

        ' Closing by any route saves only when DialogResult is OK; otherwise it only hides the
        ' line-brightness profile.
        If DialogResult = Windows.Forms.DialogResult.OK Then
            If bInit = False Then Exit Sub          ' 初期化終了後処理
            DataSave()
            Dim oldSamplingPointNum As Double = UnitDataN("initialSampling")
            lbcLineBright.VisibleChanged(False)
            ' 画像更新
            ImageUpdate()
        Else
            If bInit = False Then Exit Sub          ' 初期化終了後処理
            Dim oldSamplingPointNum As Double = UnitDataN("initialSampling")
            lbcLineBright.VisibleChanged(False)
        End If

    End Sub

#End Region

#Region "コントロールイベント"

    ' ========================================================
    ' Name : tcNormal_SelectedIndexChanged
    ' Desc : タブページ(メインタブ)を変更した際のイベント
    ' ========================================================
    Private Sub tcNormal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcNormal.SelectedIndexChanged

        If bInit = False Then Exit Sub

        ' Any main tab change clears the sampling point list and its count.
        lstPointSet.Items.Clear()
        UnitDataN("samplingPointNum") = 0

        Dim i As Integer = tcNormal.SelectedIndex
        ' Tab index equals camera number, so tab 2 sets iCameraNo and UnitDataN("cameraNo") to 2;
        ' any other index is the camera selection page.
        If (i >= 0 And i < 4) Then
            ' One sub tab strip and one sub tab control are shared by all cameras and are moved
            ' onto the selected camera page; help, image and zoom go onto the current sub tab
            ' page.
            tcNormal.TabPages(i).Controls.Add(Me.tsbNormal2)
            tcNormal.TabPages(i).Controls.Add(Me.tcNormal2)
            tcNormal2.TabPages(tcNormal2.SelectedIndex).Controls.Add(btnHelp)
            tcNormal2.TabPages(tcNormal2.SelectedIndex).Controls.Add(imgMain)
            tcNormal2.TabPages(tcNormal2.SelectedIndex).Controls.Add(zoomMain)
            btnHelp.Location = New Point(3, 645)

            ' ============================================================================
            '           カメラが変更されたので,その設定内容をロードする
            ' ============================================================================
            iCameraNo = i
            ChangeWarnMsgForCamera()

            ChangeWbSldForCamera()
            ChangeLensSldForCamera()

            ' ============================================================================
            '           前のカメラの倍率設定の保存と新しい倍率設定の呼び出し処理を行う
            ' ============================================================================
            SaveCurrentZoomParam()

            ' cameraNo changes only after SaveCurrentZoomParam has run with the previous camera
            ' still selected; ImageUpdate and DataLoad then use the new camera.
            UnitDataN("cameraNo") = i       ' 選択されたカメラNo,
            ImageUpdate()
            DataLoad()

            imgMain.Refresh()

            ' 外光センサ用設定
            ChangeTabDispay()

            DispCommonParam()

            ' Runs after the new camera's data and display are loaded.
            SelectedCameraChanged(i)
        Else

            ' The zoom is saved before the camera kept at load is restored. The shared controls
            ' then go directly onto the main tab page, with help placed at y 675 instead of 645.
            SaveCurrentZoomParam()
            SelectedCameraChanged(iSelectCanmeraNo)

            tcNormal.TabPages(i).Controls.Add(btnHelp)
            tcNormal.TabPages(i).Controls.Add(imgMain)
            tcNormal.TabPages(i).Controls.Add(zoomMain)
            btnHelp.Location = New Point(3, 675)
            lbcLineBright.VisibleChanged(False)
            ' カメラ選択ページに
            DispCameraSelect()

        End If

        ' The outside-light timer runs only while the sub tab is the adjustment page; this check
        ' also runs on the camera selection page.
        If tcNormal2.SelectedIndex = ADJUST_SET_INDEX Then
            ' 外光センサタイマーをセット
            TimerCamParaCheck.Enabled = True
        Else
            TimerCamParaCheck.Enabled = False
        End If


    End Sub

    ' ========================================================
    ' Name : tcNormal2_SelectedIndexChanged
    ' Desc : タブページ(サブタブ)を変更した際のイベント
    ' ========================================================
    Private Sub tcNormal2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcNormal2.SelectedIndexChanged

        If bInit = False Then Exit Sub
        Dim i As Integer = tcNormal2.SelectedIndex
        tcNormal2.TabPages(i).Controls.Add(btnHelp)
        tcNormal2.TabPages(i).Controls.Add(imgMain)
        tcNormal2.TabPages(i).Controls.Add(zoomMain)
        btnHelp.Location = New Point(3, 645)
        ' Records the chosen sub tab for the current camera, which is 0 until a camera tab is
        ' picked.
        bSelectIndex(CInt(UnitDataN("cameraNo"))) = i

        ' White balance state is refreshed before its timer starts, and the timer runs only on
        ' that page.
        If i = WHITEBALANCE_INDEX Then           ' WB調整の場合
            UpdateWhiteBalanceState()
            tmrWhiteBalance.Enabled = True
        Else
            tmrWhiteBalance.Enabled = False
        End If

        ' The calibration cursor timer runs at 100 ms only on the calibration page in point mode.
        If i = CALIBRATION_INDEX And rdoPoint.Checked = True Then
            tmrCalibCursor.Interval = 100
            tmrCalibCursor.Enabled = True
        Else
            tmrCalibCursor.Enabled = False
        End If

        ' On the adjustment page the zoom timer (100 ms) and the outside-light timer start and the
        ' pixel profile is shown; on every other page all three are off.
        If i = ADJUST_SET_INDEX Then
            tmrUpdateZoom.Interval = 100
            tmrUpdateZoom.Enabled = True

            '　外光センサーをセット
            TimerCamParaCheck.Enabled = True

            ' 画素プロファイルの表示設定
            lbcLineBright.VisibleChanged(True)

        Else
            tmrUpdateZoom.Enabled = False
            TimerCamParaCheck.Enabled = False

            ' 画素プロファイルの表示設定
            lbcLineBright.VisibleChanged(False)

        End If

        ' Runs after the timers and profile are set for the new page.
        DispCommonParam()

        ' サンプル点照合、キャリブカーソルのONOFFを決める
        If i = CALIBRATION_INDEX Then
            ' operateSamplingNo is 0 only on the calibration page with sampling selected; every
            ' other case sets -1.
            If rdoSampling.Checked = True Then
                UnitDataN("operateSamplingNo") = 0
            Else
                UnitDataN("operateSamplingNo") = -1
            End If
        Else
            UnitDataN("operateSamplingNo") = -1
        End If

    End Sub

#End Region

End Class
