' Drives the setup dialog from load to close. Load reads the camera number from unit data and
' sizes the per-camera arrays. It then initializes the child controls, captions and combos, loads
' the unit data and finally sets bInit. OK, Cancel, Help and tab switching all do nothing until
' bInit is set. Tab switching moves the shared buttons, main image, zoom and histogram onto the
' selected page and turns each tab's timers on or off. Small helpers split comma-separated unit
' data strings to get the camera model, serial and light names shown in the labels.
Imports System.Math
Imports FZ_CustomControl

Imports ProcItemForm
Imports FZ_FormBase
Imports CameraImageSupport
Imports CameraImageFHV_Support

Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm

    ''' <summary>
    ''' Calls GetSystemInfo each time it is read. The value is used as the count of regular camera
    ''' entries, numbered 0 to UseCameraNoMax - 1.
    ''' </summary>
    Private ReadOnly Property UseCameraNoMax() As Integer   'HDR機能をもったカメラユニットで使用可能な最大枚数
        Get
            Return FZ_FormBase.FZ_FormBase.GetSystemInfo(FZ_FormBase.FZ_FormBase.SystemInfoKind.MaxHdrCameraNum)
        End Get
    End Property

    '-------------------------------------------------------------------------------
    '　処理概要　：　初期表示時、データ設定時
    '　備考　　　：　
    '-------------------------------------------------------------------------------
    Private Sub NormalForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            '----------------------------------------------------------
            'データロード
            '----------------------------------------------------------
            Dim i As Integer
            Dim dTemp As Double

            iCameraNo = UnitDataN("cameraNo")
            ' A camera number beyond the regular range gets one extra slot. Example: with a
            ' maximum of 4 and cameraNo 6, 3 < 6 holds, so maxCameraCount is 5 and overCameraNo is
            ' 6. With cameraNo 2, maxCameraCount is 4 and overCameraNo is 0, and InitControl reads
            ' 0 as "no extra entry".
            If UseCameraNoMax - 1 < iCameraNo Then
                maxCameraCount = UseCameraNoMax + 1
                overCameraNo = iCameraNo
            Else
                maxCameraCount = UseCameraNoMax
                overCameraNo = 0
            End If

            ' Each per-camera array gets indices 0 to maxCameraCount - 1, and Preserve keeps
            ' existing elements. The extra slot is index maxCameraCount - 1, not overCameraNo
            ' itself.
            ReDim Preserve bSetMagnification(maxCameraCount - 1)
            ReDim Preserve magnification(maxCameraCount - 1)
            ReDim Preserve pointOrigin(maxCameraCount - 1)

            ' setupDisp stays 1 while the dialog is open. Both OK and Cancel set it back to 0 just
            ' before closing.
            UnitDataN("setupDisp") = 1

            'カメラ選択が初めて変更されたら，強制的に再表示
            imgMain.magnification = -1
            ' -1 is used as a magnification that no real setting matches, so the first comparison
            ' after a camera change counts as different.
            imgHistgram.magnification = -1

            'ヒストグラムのunitnoをプロパティにコピー
            imgMain.unitNo = unitNo
            imgHistgram.unitNo = unitNo

            'スルー表示をする
            imgMain.throughDisp = True
            imgHistgram.throughDisp = True

            '各コントロールの初期化
            InitControl()

            '前回選択されていたカメラ番号の登録
            prevCameraNo = cmbCameraNo.SelectedIndex

            '各コントロール内のユニット選択のタブコントロールをこのフォーム内のものに変更する
            tsbNormal2.TabControl = tcNormal2
            '各ユニットデータの読み込み、表示
            DataLoad()

            ' Runs after DataLoad, once the unit data has been read into the controls.
            setRadCombineEnable()

            '単独かけあわせかの設定
            dTemp = UnitDataN("SetupSampling")

            'イニシャル用通常学習に切り替え
            dTemp = UnitDataN("SetupBrightAdjustArea")

            ' Every slot, including any extra one, starts with its magnification marked as not yet
            ' set.
            For i = 0 To maxCameraCount - 1
                bSetMagnification(i) = False
            Next

            Call ChangeTabDispay()

            ' Set last, so the guarded handlers ignore any events raised while the controls are
            ' being filled. If Load throws before this line, OK and Cancel stay inert.
            bInit = True

        Catch Exp As OutOfMemoryException
            Try
                ' Out-of-memory is the only exception handled here; any other exception thrown
                ' from Load passes to the caller. An error raised while reporting or exiting is
                ' swallowed by the inner Catch.
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(Exp, True)

                '本来は,Exitメソッドを単純に使用して処理を終わらせる様に流れるが
                'VB8では閉じると言った作業に関しては結構処理が重くてメモリー不足で
                'プロジェクトのリリースを使用して実行すると落ちる可能性があるので
                'Applicatonクラスを使用して終了する-->R900での対応
                Application.Exit()

            Catch exp2 As Exception

            End Try

        End Try

    End Sub

    '-------------------------------------------------------------------------------
    '　処理概要　：　OKボタンクリック時
    '　備考　　　：　
    '-------------------------------------------------------------------------------
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Dim tmp As Double
        If bInit = False Then Exit Sub

        ' Values are saved before ImageUpdate and before setupDisp is cleared, so the update sees
        ' the saved settings.
        DataSave()

        tmp = UnitDataN("InitialSampling")

        lbcLineBright.VisibleChanged(False)
        ' DialogResult is set before Close, so the caller of ShowDialog receives OK. Cancel does
        ' the same with Cancel but saves nothing.
        Me.DialogResult = Windows.Forms.DialogResult.OK

        ImageUpdate()

        ' Same reset as in Cancel; after this the unit no longer reports the setup display as
        ' active.
        UnitDataN("setupDisp") = 0
        Me.Close()
    End Sub

    '-------------------------------------------------------------------------------
    '　処理概要　：　CANCELボタンクリック時
    '　備考　　　：　
    '-------------------------------------------------------------------------------
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Dim tmp As Double
        ' Guarded like the other handlers, so a click before Load finishes does not close the
        ' form.
        If bInit = False Then Exit Sub

        tmp = UnitDataN("InitialSampling")
        lbcLineBright.VisibleChanged(False)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

        UnitDataN("setupDisp") = 0
        Me.Close()
    End Sub

    '-------------------------------------------------------------------------------
    '　処理概要　：　ヘルプクリック時
    '　備考　　　：　
    '-------------------------------------------------------------------------------
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ' Help also does nothing until initialization finishes.
        If bInit = False Then Exit Sub
        ShowHelp(HELPFILE)
    End Sub

    Private Sub tcNormal2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcNormal2.SelectedIndexChanged
        Dim tabindex As Integer
        If bInit = False Then Exit Sub

        '各タブのコントロールを静的に配置すると
        tabindex = tcNormal2.SelectedIndex
        ' There is one instance each of these buttons, the main image and the zoom. Adding a
        ' control to a new page's Controls removes it from the page that held it before. Its
        ' location is then relative to the new page, which is why the buttons are placed again
        ' right after.
        tcNormal2.TabPages(tabindex).Controls.Add(btnOK)
        tcNormal2.TabPages(tabindex).Controls.Add(btnCancel)
        tcNormal2.TabPages(tabindex).Controls.Add(btnHelp)
        tcNormal2.TabPages(tabindex).Controls.Add(imgMain)
        tcNormal2.TabPages(tabindex).Controls.Add(zoomMain)

        '場所の初期化
        btnHelp.Location = New System.Drawing.Point(3, 659)
        btnOK.Location = New System.Drawing.Point(201, 659)
        btnCancel.Location = New System.Drawing.Point(287, 659)


        ' The histogram and the combine-state panel are also shared. On the brightness-adjust tab
        ' they go into the brightness group, and on the HDR tab into the range group and the page.
        ' The state panel sits 4 px below the group above it: for example, a Bottom of 300 gives a
        ' Top of 304.
        If tabindex = BRIGHTADJUST_INDEX Then
            grppnlAdjustBright.Visible = True
            grpPnlAdjustBright2.Controls.Add(imgHistgram)
            grppnlAdjustBright.Controls.Add(grppnlCombineState)
            grppnlCombineState.Top = grpPnlAdjustBright2.Bottom + 4
        ElseIf tabindex = HDR_INDEX Then
            grppnlBrightRange.Controls.Add(imgHistgram)
            tcNormal2.TabPages(HDR_INDEX).Controls.Add(grppnlCombineState)
            grppnlCombineState.Top = grppnlCombineSetting.Bottom + 4
        End If

        ' The area figure is needed only on the brightness-adjust and white-balance tabs.
        If tabindex = BRIGHTADJUST_INDEX Or tabindex = WHITEBALANCE_INDEX Then
            tcNormal2.TabPages(tabindex).Controls.Add(figSetArea)
        End If

        ' The state is refreshed at once so the display is current before the first timer tick.
        ' The timer runs only while this tab is selected.
        If tabindex = WHITEBALANCE_INDEX Then
            UpdateWhiteBalanceState()
            tmrWhiteBalance.Enabled = True
        Else
            tmrWhiteBalance.Enabled = False
        End If

        ' The calibration cursor timer polls every 100 ms, and only while the point-appointment
        ' method is chosen. VB's And evaluates both operands.
        If tabindex = CALIBRATION_INDEX And rdoPoint.Checked Then
            tmrCalibCursor.Interval = 100
            tmrCalibCursor.Enabled = True
        Else
            tmrCalibCursor.Enabled = False
        End If

        ' The zoom update, the camera parameter check and the line-brightness display are active
        ' only on the adjust-set tab. Every other tab switches all three off.
        If tabindex = ADJUST_SET_INDEX Then
            tmrUpdateZoom.Interval = 100
            tmrUpdateZoom.Enabled = True
            'タイマーチェックを有効
            TimerCamParaCheck.Enabled = True

            lbcLineBright.VisibleChanged(True)
        Else
            tmrUpdateZoom.Enabled = False
            'タイマーチェックを無効
            TimerCamParaCheck.Enabled = False
            lbcLineBright.VisibleChanged(False)
        End If

        '各ユニットデータの読み込み、表示
        DataLoad()

        'imgMainにオーバーレイ表示を行っているとこが一部あるから行う
        imgMain.Refresh()

        '切り替え時にコントロールの値を更新する
        Call DispCommonParam()

        'Sample用の変数
        If tabindex = CALIBRATION_INDEX Then
            ' operateSamplingNo is 0 only on the calibration tab with sampling chosen; every other
            ' case writes -1. It is rewritten on each tab change.
            If (rdoSampling.Checked = True) Then
                UnitDataN("operateSamplingNo") = 0
            Else
                UnitDataN("operateSamplingNo") = -1
            End If
        Else
            UnitDataN("operateSamplingNo") = -1
        End If

    End Sub

    '-------------------------------------------------------------------------------
    '　処理概要　：　各コントロールの初期化
    '　戻り値　　：
    '　備考　　　：
    '-------------------------------------------------------------------------------
    Private Sub InitControl()
        Dim i As Integer
        Dim CameraModelInfoArray() As CameraModelSelectBox
        ' Any exception ends initialization with a message. Every step after the failing one is
        ' skipped, including the labels and combo setup.
        Try
            '相機的Control初始化
            Select Case iMachineKind
                ' One camera-setting control is initialized for the machine kind. Any kind other
                ' than Analog or IEEE1394 uses the digital control.
                Case MachineKind.Analog
                    ctrlCameraSettingAnalog.InitControl(Me)
                Case MachineKind.IEEE1394
                    ctrlCameraSettingIEEE1394.InitControl(Me)
                Case Else
                    ctrlCameraSettingDigital.InitControl(Me)
            End Select

            ' The visibility chosen here does not last: the group is hidden again below for every
            ' camera type.
            If UnitDataN("CameraType") = 0 Then
                grpLenSet3.Visible = True
            Else
                grpLenSet3.Visible = False
            End If


            lbcLineBright.InitControl(Me, imgMain)

            'レンズのコントロールはレンズコントロールから取得
            '※初期化する際に、最新の接続レンズ情報を取得するため
            '　そのため、インスタンスが作成される前に初期化したいため
            ctrLensSetting.InitControl(Me, unitNo)

            'FHV7用レンズコントロールの場合は、チェックボックス非表示
            grpLenSet3.Visible = False

            ' All three light-setting controls are initialized whichever camera is connected.
            ctrlLightSettingLTMFull.InitControl(Me)

            '光源設定コントロール初期化
            ctrlLightSettingLTMSingle.InitControl(Me)

            ctrlLightSetting.InitControl(Me)

            lbcLineBright.InitControl(Me, imgMain)

            '基本設定
            TabPage1.Text = GetText("CameraSet")                  'カメラ設定
            TabPage2.Text = GetText("HDRSet")              '増分設定
            TabBright.Text = GetText("AdjustSet")                       '輝度
            '基本設定
            TabPage3.Text = GetText("Screenadjust")                        '画面調整
            TabPage4.Text = GetText("Whitebalance")                           'Collor
            TabPage5.Text = GetText("Calibration")                         'キャリブ
            TabPage6.Text = GetText("SelectCamera") 'カメラ機種

            TabPage7.Text = GetText("GrpLensSetting")                             'レンズ設定

            'SelectSet
            btnOK.Text = GetText("OK")                                      'OK
            btnCancel.Text = GetText("Cancel")                              'キャンセル
            btnHelp.Text = GetText("Help")                                  'ヘルプ

            '基本設定
            'SelectSet
            grpSelectSet.TitleText = GetText("SelectSet")                   'ユニット選択
            lblCameraNo.Text = GetText("CameraNo")                          'カメラNo
            GroupPanel9.TitleText = GetText("WhitebalanceSet")              'ユニット選択

            '基本設定
            '輝度
            grpCameraModelSet.Location = New Point(3, 510)
            ' Hidden here; the FHV model panel at the top of the page takes its place.
            grpCameraModelSet.Visible = False
            LabelEx8.Text = GetText("Camera") & ":"             '対象カメラ
            grpLightModelSet.TitleText = GetText("LightModel")        'ユニット選択
            LabelEx7.Text = GetText("Model") & ":"                            '光源種類
            FocusTitel.Text = GetText("Model") & ":"
            grpFocusModelSet.TitleText = GetText("LensModel")           'カメラモデル

            '画面拡大
            '強制性的セットパネル
            grpCameraModelSetFHV.Location = New Point(3, 15)
            grpLightModelSet.Location = New Point(3, 125)
            grpFocusModelSet.Location = New Point(3, 225)
            grpLenSet2.Visible = False

            '光源選択
            grpLightSelect.TitleText = GetText("SelectLight")           '光源選択


            'ユニット選択
            With cmbCameraNo
                ' The list holds entries 0 to UseCameraNoMax - 1, plus overCameraNo when it is
                ' above zero. ValueMember is "No", so SelectedValue picks by camera number, not by
                ' position. Example: with a maximum of 4 and camera 6, the numbers are 0, 1, 2, 3,
                ' 6, and value 6 selects index 4. Load then stores that index in prevCameraNo.
                Dim list As New List(Of clsCameraNo)
                For i = 0 To UseCameraNoMax - 1
                    '加入列表
                    list.Add(New clsCameraNo(i, GetText("Camera") & CStr(i)))
                Next
                If 0 < overCameraNo Then
                    '加入超過数カメラオブジェクト
                    list.Add(New clsCameraNo(overCameraNo, GetText("Camera") & CStr(overCameraNo)))
                End If
                .DataSource = list
                .ValueMember = "No"
                .DisplayMember = "Name"
                .SelectedValue = iCameraNo
            End With


            ' The three model combos are filled only when actMode is negative. Each list comes
            ' from a comma-separated unit data string for the current camera number, and each
            ' field becomes one item in order. For example, "A,B" gives the two items A and B.
            If actMode < 0 Then
                Dim CmaeraModelBuf As String = UnitDataS("cameraModelList" & CStr(iCameraNo))
                Dim buf() As String = Split(CmaeraModelBuf, ",")
                With cmbCameraModel
                    .Items.Clear()
                    ' Repainting is held off while items are added. Items.Clear runs first, so a
                    ' second call does not append to old items.
                    .BeginUpdate()
                    For i = 0 To buf.Length - 1
                        .Items.Add(buf(i))
                    Next
                    .EndUpdate()
                End With

                Dim InternalLightModelBuf As String = UnitDataS("internalLightModelList" & CStr(iCameraNo))
                ' The same array is reused for each list, and the new Split replaces its contents.
                buf = Nothing
                buf = Split(InternalLightModelBuf, ",")
                With cmbInternalLightModel
                    .Items.Clear()
                    .BeginUpdate()
                    For i = 0 To buf.Length - 1
                        .Items.Add(buf(i))
                    Next
                    .EndUpdate()
                End With

                Dim LensModelBuf As String = UnitDataS("lensModelList" & CStr(iCameraNo))
                buf = Nothing
                buf = Split(LensModelBuf, ",")
                With cmbLensModel
                    .Items.Clear()
                    .BeginUpdate()
                    For i = 0 To buf.Length - 1
                        .Items.Add(buf(i))
                    Next
                    .EndUpdate()
                End With
            End If

            'レンズ設定
            grpLenSet2.TitleText = GetText("LensSet")              'レンズセットパラメータ
            sldZoom.Title = GetText("DataTitle_zoom")
            sldFocus.Title = GetText("DataTitle_focus")
            sldAilis.Title = GetText("DataTitle_iris")
            btnAutoSetAilisC.Text = GetText("AutoSet")
            btnAutoSetFocusC.Text = GetText("AutoSet")

            '共通設定
            grpLenSet3.TitleText = GetText("CommonParameter")           '共通パラメータ
            lblDensityComment1.Text = GetText("DensityComment1")
            lblDensityComment2.Text = GetText("DensityComment2")
            lblIrisDensity.Text = GetText("ReferenceDensity")
            lblAdjustArea.Text = GetText("AdjustArea")
            btnAreaSet.Text = GetText("AriaSet")
            lblAreaComment1.Text = GetText("AreaComment1")
            lblAreaComment2.Text = GetText("AreaComment2")

            'ホワイトバランス設定
            btnWhiteAutoSet.Text = GetText("AutoSet")

            'キャリブレーション
            GroupPanel6.TitleText = GetText("calibappointMethod")
            rdoPoint.Text = GetText("PointAppointment")
            rdoVal.Text = GetText("ValueAppointment")

            TabPage6.Text = GetText("CameraModel")
            grpCameraModelSetFHV.TitleText = GetText("CameraModelSet")
            lblCameraModelSelectWarnMsg.Text = GetText("CameraModelSelectWarnMsg1") & vbCrLf & _
                                           GetText("CameraModelSelectWarnMsg2") & vbCrLf & _
                                           GetText("CameraModelSelectWarnMsg3")

            ' The point list shows three columns in Details view: No (37 px), Point and Actual
            ' (125 px each). Columns are added each time InitControl runs.
            With lstPointSet
                .View = System.Windows.Forms.View.Details
                .Columns.Add(GetText("No"), 37, HorizontalAlignment.Center)
                .Columns.Add(GetText("Point"), 125, HorizontalAlignment.Center)
                .Columns.Add(GetText("Actual"), 125, HorizontalAlignment.Center)
                .FullRowSelect = True
            End With
            ' Captions for the calibration point-editing buttons and the calibration group.
            btnDelete.Text = GetText("Delete")
            btnEdit.Text = GetText("Edit")
            btnMakeCalib.Text = GetText("MakeCalib")
            grpCalib.TitleText = GetText("CalibParam")
            '画像表示
            grpDispImage.TitleText = GetText("Disp")
            LabelEx1.Text = GetText("Sight")
            rdoSru.Text = GetText("Through")
            RadioButton1.Text = GetText("SaveImg")

            lblPoint.Text = GetText("Coordinate")
            lblOriginPoint.Text = GetText("Origin")
            lblBai.Text = GetText("Magnification")
            lblAutoSetting.Text = GetText("AutoSetPossible")

            grpDispImage.Visible = False

            '座標軸
            '表示位置－－左手座標系or右手座標系
            With cmbPoint
                .Items.Clear()
                .BeginUpdate()
                .Items.Add(GetText("Righthand"))
                .Items.Add(GetText("Lefthand"))
                .EndUpdate()
                .Text = GetText("Lefthand")
            End With

            '原点座標
            With cmbOriginPoint
                .Items.Clear()
                .BeginUpdate()
                .Items.Add(GetText("Upperleft"))
                .Items.Add(GetText("Lowerleft"))
                .Items.Add(GetText("Center"))
                .EndUpdate()
                .Text = GetText("Upperleft")

            End With

            'ホワイトバランス
            '単色
            With sldRed
                ' Red, green and blue gains run from 0.001 to 7.999 with three decimals.
                ' setWhiteBalanceLimit is called after these defaults are set.
                .DecimalDigits = 3
                .MinValue = 0.001
                .MaxValue = 7.999
            End With

            With sldGreen
                .DecimalDigits = 3
                .MinValue = 0.001
                .MaxValue = 7.999
            End With

            With sldBlue
                .DecimalDigits = 3
                .MinValue = 0.001
                .MaxValue = 7.999
            End With
            Call setWhiteBalanceLimit()

            'デジタル処理画面デジタルスライダの「数が表示範囲を超えています」という警告直し
            ' ズームスライダの桁数変更（3->0）
            With sldZoom
                ' Zoom and focus are whole numbers from 0 to 1023, and iris from 0 to 31. Zero
                ' decimal digits keep the values inside the displayable range.
                .DecimalDigits = 0
                .MinValue = 0
                .MaxValue = 1023
            End With

            ' フォーカススライダの桁数変更（3->0）
            With sldFocus
                .DecimalDigits = 0
                .MinValue = 0
                .MaxValue = 1023
            End With

            ' アイリススライダの桁数変更（2->0）
            With sldAilis
                .DecimalDigits = 0
                .MinValue = 0
                .MaxValue = 31
            End With

            'キャリブレーション画面 表示単位選択コンボボックスの修正
            With cmbUnitSelect
                ' The unit list defaults to mm. The combo is then hidden, so the default cannot be
                ' changed from this form.
                .Items.Clear()
                .BeginUpdate()
                .Items.Add("μm")
                .Items.Add("mm")
                .Items.Add("cm")
                .Items.Add("m")
                .EndUpdate()
                .Text = "mm"

            End With
            cmbUnitSelect.Visible = False
            'NGの場合、場所、画像設定の図形は選択できない
            btnMakeCalib.Enabled = False

            'NGの場合、場所、画像設定の図形は選択できない
            grppnlFigureSetC.Visible = False
            grppnlImageSetC.Visible = True

            grppnlFigureSetI.Visible = False
            grppnlImageSetI.Visible = True

            ' The lens and mode setup comes after every caption, range and list above is in place.
            ' The enable and visibility helpers then work on fully configured controls.
            Call InitLenz()

            Call setModePanelVisible()
            Call setAdjustEnable()
            Call setValShutterEnable()

            '画面調整でコントロールキー＋マウスで画面を狂わせる

            cmbCameraNo.DropDownStyle = ComboBoxStyle.DropDownList

            ' DropDownList style keeps the user from typing values that are not in the lists.
            cmbPoint.DropDownStyle = ComboBoxStyle.DropDownList

            cmbOriginPoint.DropDownStyle = ComboBoxStyle.DropDownList
            cmbUnitSelect.DropDownStyle = ComboBoxStyle.DropDownList
            ctlCameraModelSelect0.InitControl(Me, Integer.MinValue)

            'メンセージの表示
            Dim LensModelInfoTmp As String = ""
            ' This key carries no camera number. An empty result hides the model-selection
            ' warning; otherwise the label keeps its earlier visibility.
            GetUnitData("cameraModelList", LensModelInfoTmp)
            If LensModelInfoTmp = "" Then
                '表示を消す(未接続の場合)
                lblCameraModelSelectWarnMsg.Visible = False
            End If

            ' Index 0 is outside light and index 1 is internal light. The selection below depends
            ' on this order.
            With cmbBoxLightMode
                cmbBoxLightMode.Items.Clear()
                .BeginUpdate()
                .Items.Add(GetText("OutLight"))
                .Items.Add(GetText("InLight"))
                .EndUpdate()
            End With

            cmbBoxLightMode.DropDownStyle = ComboBoxStyle.DropDownList

            cmbCameraModel.DropDownStyle = ComboBoxStyle.DropDownList
            cmbInternalLightModel.DropDownStyle = ComboBoxStyle.DropDownList
            cmbLensModel.DropDownStyle = ComboBoxStyle.DropDownList

            ' 2014/08/08 Start
            CameraType.Text = GetCameraModel(0)
            ' Model and serial are both read from the "CameraModel0" entry, whatever iCameraNo is.
            lblCameraSerial.Text = GetText("SerialNo") & GetCameraSerial(0)

            ' The array has one element, so the loop runs once with i = 0. The light mode is read
            ' for iCameraNo, while the light names are read for entry i.
            CameraModelInfoArray = New CameraModelSelectBox() {CameraModelSelectBox2}
            For i = 0 To 0
                lightMode = UnitDataN("lightMode" & iCameraNo.ToString)
                ' Any light mode other than OUTSIDE_LIGHT selects the internal-light item.
                If lightMode = OUTSIDE_LIGHT Then
                    cmbBoxLightMode.SelectedIndex = 0
                    cmbBoxLightMode.Refresh()
                Else
                    cmbBoxLightMode.SelectedIndex = 1
                    cmbBoxLightMode.Refresh()
                End If

                Dim sInternalLightTypeName As String = GetInternalLightTypeName(i)

                ' An empty name means no internal light was found, or its unit data was empty or
                ' unreadable. The serial label is then hidden.
                If sInternalLightTypeName = "" Then
                    LightTypeIn.Text = GetText("InLightNotConnect")
                    LightSerialIn.Visible = False
                Else
                    LightTypeIn.Text = sInternalLightTypeName
                    LightSerialIn.Text = GetText("SerialNo") & GetInternalLightSerialIn(i)
                End If

                Dim sLightTypeName As String = GetOutsideLightTypeName(i)

                ' An outside light counts as not connected when its name comes back empty. That
                ' happens when its status field is "0" or its data cannot be read.
                If sLightTypeName = "" Then
                    LightTypeOut.Text = GetText("OutLightNotConnect")
                Else
                    LightTypeOut.Text = sLightTypeName
                End If

            Next

            ' If the lens info is empty, the focus labels keep the values they already had.
            Dim LensInfoTmp As String = UnitDataS("lensModelInfo" & CStr(iCameraNo))
            If (LensInfoTmp <> "") Then
                Dim buf() As String = LensInfoTmp.Split(",")
                ' Field 0 is the lens type and field 2 is the serial. With fewer than three
                ' fields, the buf(2) read throws and InitControl reports it, so
                ' FocusType is set but the serial is not.
                If (buf(0) = "") Then
                    ' An empty type field shows only the "not connected" message and hides the
                    ' type and serial labels.
                    FocusTitel.Visible = True
                    FocusType.Visible = False
                    FocusSerial.Visible = False

                    FocusNonCont.Visible = True
                    FocusNonCont.Text = GetText("NotConectLens")
                Else
                    FocusType.Text = buf(0)
                    FocusNonCont.Visible = False
                    ' Field 1 of the lens info is skipped.
                    FocusSerial.Text = GetText("SerialNo") & buf(2)
                    ' 2014/08/08 End
                End If

            End If
        Catch ex As Exception
            FZ_CustomControl.MessageDialog.Show(ex.Message, GetText("MsgboxTitle"), MessageBoxButtons.OK)
        End Try

    End Sub

    ' 2014/08/05 Start
    Private Function GetCameraModel(ByVal cameraNo As Integer) As String
        Dim CamModel As String
        ' Starts empty, so the caller receives "" when the unit data is empty or cannot be parsed.
        CamModel = ""

        Try
            Dim buf() As String

            ' The value is read as comma-separated fields with the model in field 0. For example,
            ' "M,S" returns "M". Any exception is swallowed and "" is returned.
            Dim UnitValue As String = UnitDataS("CameraModel" & cameraNo.ToString)

            If UnitValue <> "" Then
                buf = UnitValue.Split(",")
                CamModel = buf(0)
            End If
        Catch ex As Exception

        End Try

        Return CamModel
    End Function

    Private Function GetCameraSerial(ByVal cameraNo As Integer) As String
        Dim Value As String
        Value = ""

        Try
            Dim buf() As String

            Dim UnitValue As String = UnitDataS("CameraModel" & cameraNo.ToString)

            If UnitValue <> "" Then
                buf = UnitValue.Split(",")
                ' The serial is field 1 of the same string. With a single field, this index
                ' throws, the Catch swallows it, and "" is returned.
                Value = buf(1)
            End If
        Catch ex As Exception

        End Try

        Return Value
    End Function

    Private Function GetOutsideLightTypeName(ByVal cameraNo As Integer) As String
        Dim OutsideLightType As String
        OutsideLightType = ""
        Dim Value As String

        Try
            Dim buf() As String
            Dim UnitValue As String

            ' Field 0 is the light name and field 1 a status. A status of "0" returns "", so "N,0"
            ' gives "" and "N,1" gives "N". A missing field 1 throws, which also gives "".
            UnitValue = UnitDataS("_light" & cameraNo.ToString)

            If UnitValue <> "" Then
                buf = UnitValue.Split(",")
                Value = buf(1)

                If Value <> "0" Then
                    OutsideLightType = buf(0)
                End If
            End If
        Catch ex As Exception

        End Try

        Return OutsideLightType
    End Function

    Private Function GetInternalLightTypeName(ByVal cameraNo As Integer) As String
        Dim InternalLightType As String
        InternalLightType = ""

        Try
            Dim buf() As String

            ' Only field 0 is used, so a value with no commas returns the whole string. An empty
            ' value returns "", which InitControl treats as not connected.
            Dim UnitValue As String = UnitDataS("internalLightModelInfo" & cameraNo.ToString)

            If UnitValue <> "" Then
                buf = UnitValue.Split(",")
                InternalLightType = buf(0)
            End If
        Catch ex As Exception

        End Try

        Return InternalLightType
    End Function
    ' 2014/08/05 End
End Class
