' Loads one camera's settings for this processing item into the form's controls, and keeps the
' visible panels and enabled states in step with the unit data. Choosing a camera in cmbCameraNo
' saves the old camera's zoom and origin and writes the new camera number to the unit. It then
' runs DispCommonParam, ImageUpdate, DataLoad, the tab and lens checks and setWhiteBalanceLimit,
' in that order, and finally restores the new camera's zoom. Several helpers parse the
' "_whiteBalance" string, which has groups split by "/" and fields split by ",", to set slider
' limits, hide the white-balance tab and allow colour combining. The figure-editing handlers
' switch the image windows out of through display while editing and restore the current tab's
' panels afterwards.
Imports FZ_FormBase
Imports ProcItemForm
Imports CameraImageSupport
Imports FHV_LensSettingControl
Imports FZ_CustomControl

Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm
    ''' <summary>
    ''' Returns the third comma-separated field of "internalLightModelInfo" plus the camera number,
    ''' so a stored "A,B,C" gives "C". An empty stored value returns "" at once.
    ''' </summary>
    Private Function GetInternalLightSerialIn(ByVal cameraNo As Integer) As String
        GetInternalLightSerialIn = ""
        Try
            Dim Value As String
            ' The key is built by appending the number as text, so camera 1 reads
            ' "internalLightModelInfo1".
            Value = UnitDataS("internalLightModelInfo" & cameraNo.ToString)
            If Value = "" Then
                Exit Function
            End If
            Dim sa() As String
            sa = Value.Split(CChar(","))
            ' With fewer than three fields, index 2 throws; the empty Catch then leaves the ""
            ' result set at the start.
            GetInternalLightSerialIn = sa(2)
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Applies limits to the red, green and blue sliders from "_whiteBalance", which has three "/"
    ''' groups in that order, each holding "current,min,max" and an optional step. All fields are
    ''' parsed with ci, so they need the decimal format of that culture.
    ''' </summary>
    Private Sub setWhiteBalanceLimit()
        Dim data As String
        Dim da() As String
        Dim data2() As String
        'カラーバランス。なぞらにロックとできるようにしてたら３チャンネルまとめてロックにしてあり見合わせ
        data = ""
        FZ_FormBase.FZ_FormBase.GetUnitData(unitNo, "_whiteBalance", data)
        If data <> "" Then
            Dim Noset As Boolean = False
            ' Noset is True only when the auto-exec system info is 0 or more. Only then does the
            ' stored current value replace each slider's Measurement; otherwise the value loaded
            ' by DataLoad from "whiteBalance" plus the camera number stays.
            If FZ_FormBase.FZ_FormBase.GetSystemInfo(FZ_FormBase.FZ_FormBase.SystemInfoKind.SYSINFO_AUTOEXECMODE) >= 0 Then Noset = True
            da = data.Split("/".ToCharArray())
            data2 = da(0).Split(",".ToCharArray())
            ' Example group "1.0,0.5,2.0,0.1": min 0.5, max 2.0, Measurement 1.0 when Noset is
            ' True, SmallChange 0.1.
            sldRed.MinValue = Double.Parse(data2(1), ci)
            sldRed.MaxValue = Double.Parse(data2(2), ci)
            If Noset Then sldRed.Measurement = Double.Parse(data2(0), ci)
            ' UBound equal to 3 means exactly four fields; with three or five fields SmallChange
            ' keeps its previous value.
            If UBound(data2) = 3 Then sldRed.SmallChange = Double.Parse(data2(3), ci)
            data2 = da(1).Split(",".ToCharArray())
            sldGreen.MinValue = Double.Parse(data2(1), ci)
            sldGreen.MaxValue = Double.Parse(data2(2), ci)
            If Noset Then sldGreen.Measurement = Double.Parse(data2(0), ci)
            If UBound(data2) = 3 Then sldGreen.SmallChange = Double.Parse(data2(3), ci)
            data2 = da(2).Split(",".ToCharArray())
            sldBlue.MinValue = Double.Parse(data2(1), ci)
            sldBlue.MaxValue = Double.Parse(data2(2), ci)
            If Noset Then sldBlue.Measurement = Double.Parse(data2(0), ci)
            If UBound(data2) = 3 Then sldBlue.SmallChange = Double.Parse(data2(3), ci)
        End If

    End Sub

    ''2008/08/30 関数追加
    Private Sub InitLenz()

        ' Sets existCameraImage to True when any unit from 0 to unitNo - 1 is a "CameraImage"
        ' item, or is an item of this same kind whose "cameraNo" equals this unit's camera. The
        ' loop stops at the first match. The flag stays False otherwise, including when unitNo is
        ' 0 and the loop does not run.
        existCameraImage = False
        For cnt As Integer = 0 To unitNo - 1
            If GetUnitItemIdent(cnt) = "CameraImage" Then
                existCameraImage = True
                Exit Sub
            ElseIf GetUnitItemIdent(cnt) = ITEM_NAME Then
                '2009.05.30 Modify Start
                Dim TempValueD As Double
                ' The Double overload is used so the other unit's camera number compares
                ' numerically with this unit's "cameraNo".
                GetUnitData(cnt, "cameraNo", TempValueD)
                If TempValueD = UnitDataN("cameraNo") Then
                    existCameraImage = True
                    Exit Sub
                End If
                '2009.05.30 Modify End
            End If
        Next

    End Sub
    Private Sub DataSave()

    End Sub
    ''' <summary>
    ''' Fills the controls for camera iCameraNo in this order: camera settings by machine kind,
    ''' model combos and layout by actMode, one light-setting control chosen by light type, line
    ''' brightness, lens kind, white-balance values, lens settings, mask, calibration panel and data
    ''' binding. Any exception skips every later step with no message.
    ''' </summary>
    Private Sub DataLoad()
        Dim whiteBalance As String
        Dim strSa() As String

        Try
            Dim itemKind() As Integer = New Integer() {4}
            ' Writes a one-element figure {4} into figure slot 0 on every load.
            SetUnitFigure(0, itemKind)
            Select Case iMachineKind
                Case MachineKind.Analog
                    ctrlCameraSettingAnalog.DataLoad(iCameraNo)
                Case MachineKind.IEEE1394
                    ctrlCameraSettingIEEE1394.DataLoad(iCameraNo)
                ' Every machine kind other than analog and IEEE1394 uses the digital control, with
                ' its shutter speed hidden first.
                Case Else
                    ctrlCameraSettingDigital.HideShutterSpeed()
                    ctrlCameraSettingDigital.DataLoad(iCameraNo, True)
            End Select
            grpSelectSet.Visible = False

            'Start 2022/03/29
            If actMode < 0 Then
                ' With a negative actMode, the type and serial labels are hidden and the three
                ' model combos show the first comma field of each stored model string. The three
                ' groups are also stacked again; with any other actMode only the combos are
                ' hidden.
                CameraType.Visible = False
                lblCameraSerial.Visible = False
                LightTypeIn.Visible = False
                LightSerialIn.Visible = False
                FocusType.Visible = False
                FocusNonCont.Visible = False
                FocusSerial.Visible = False

                ' Split of an empty string returns one empty element, so an unset model gives an
                ' empty combo instead of an index error.
                strSa = Split(UnitDataS("cameraModel" & iCameraNo), ",")
                cmbCameraModel.Text = strSa(0)
                cmbCameraModel.Refresh()

                strSa = Split(UnitDataS("internalLightModelInfo" & iCameraNo), ",")
                cmbInternalLightModel.Text = strSa(0)
                cmbInternalLightModel.Refresh()

                strSa = Split(UnitDataS("lensModelInfo" & iCameraNo), ",")
                cmbLensModel.Text = strSa(0)
                cmbLensModel.Refresh()

                ' The groups are 340 by 50 and start at left 10. Each group's top adds 50, giving
                ' tops of 10, 60 and 110. Inside each group the label sits at (20, 20) and the
                ' combo at (150, 20).
                Dim TopPos As Integer = 10
                Dim LeftPos As Integer = 10
                Dim LabelPos As Integer = 20
                Dim ItemPos As Integer = 150
                Dim GroupWidth As Integer = 340
                Dim GroupHeight As Integer = 50

                grpCameraModelSetFHV.Bounds() = New Rectangle(LeftPos, TopPos, GroupWidth, GroupHeight)
                cmbCameraModel.Location = New Point(ItemPos, LabelPos)
                LabelEx8.Location = New Point(LabelPos, LabelPos)

                TopPos += GroupHeight
                grpLightModelSet.Bounds() = New Rectangle(LeftPos, TopPos, GroupWidth, GroupHeight)
                cmbInternalLightModel.Location = New Point(ItemPos, LabelPos)
                LabelEx7.Location = New Point(LabelPos, LabelPos)

                TopPos += GroupHeight
                grpFocusModelSet.Bounds() = New Rectangle(LeftPos, TopPos, GroupWidth, GroupHeight)
                cmbLensModel.Location = New Point(ItemPos, LabelPos)
                FocusTitel.Location = New Point(LabelPos, LabelPos)

            Else

                cmbCameraModel.Visible = False
                cmbInternalLightModel.Visible = False
                cmbLensModel.Visible = False

            End If
            'End 2022/03/29

            'add start 2016.05.30
            'Load LTM-IR setting.
            lightMode = CInt(UnitDataN("lightMode" & iCameraNo.ToString))
            ' lightMode chooses which lookup fills lightTypeName for this camera; that name then
            ' picks the light control below.
            If lightMode = OUTSIDE_LIGHT Then
                lightTypeName(iCameraNo) = GetOutsideLightTypeName(iCameraNo)
            Else
                lightTypeName(iCameraNo) = GetInternalLightTypeName(iCameraNo)
            End If

            ' After this Select exactly one of the three light controls is visible. "FHV-LTM-R",
            ' "FHV-LTM-W", "FHV-LTM-IR" and unnamed internal lights use the single control, and
            ' "FHV-LTM-MC" uses the full one. Only other outside lights use ctrlLightSetting,
            ' which is loaded with True rather than False.
            Select Case lightTypeName(iCameraNo)
                Case "FHV-LTM-R", "FHV-LTM-W", "FHV-LTM-IR"
                    ctrlLightSetting.Visible = False                    '照明設定（単・複）コントロール
                    ctrlLightSettingLTMFull.Visible = False             '照明設定(FHV-LTM-FULL) コントロール
                    ctrlLightSettingLTMSingle.Visible = True
                    ctrlLightSettingLTMSingle.DataLoad(iCameraNo, False)
                Case "FHV-LTM-MC"
                    ctrlLightSetting.Visible = False                    '照明設定（単・複）コントロール
                    ctrlLightSettingLTMFull.Visible = True             '照明設定(FHV-LTM-FULL) コントロール
                    ctrlLightSettingLTMSingle.Visible = False
                    ctrlLightSettingLTMFull.DataLoad(iCameraNo, False)
                Case Else
                    If lightMode = INTERNAL_LIGHT Then
                        ctrlLightSetting.Visible = False                    '照明設定（単・複）コントロール
                        ctrlLightSettingLTMFull.Visible = False             '照明設定(FHV-LTM-FULL) コントロール
                        ctrlLightSettingLTMSingle.Visible = True
                        ctrlLightSettingLTMSingle.DataLoad(iCameraNo, False)
                    Else
                        ctrlLightSetting.Visible = True                    '照明設定（単・複）コントロール
                        ctrlLightSettingLTMFull.Visible = False             '照明設定(FHV-LTM-FULL) コントロール
                        ctrlLightSettingLTMSingle.Visible = False
                        ctrlLightSetting.DataLoad(iCameraNo, True)
                    End If
            End Select


            lbcLineBright.DataLoad(iCameraNo)                   '探索ライン部輝度積算対象カメラの設定

            ' This reads the per-camera "checkLenz" key; the camera-change handler later
            ' overwrites iLenzkind from "checkLenz" with no camera number.
            iLenzkind = CInt(UnitDataN("checkLenz" & iCameraNo))

            '2010.12.06
            whiteBalance = UnitDataS("whiteBalance" & iCameraNo)
            ' Only a three-field value such as "1.2,1.0,0.8" moves the sliders; any other field
            ' count, including an empty string, leaves them unchanged.
            strSa = Split(whiteBalance, ",")
            If strSa.Length = 3 Then
                sldRed.Measurement = Double.Parse(strSa(0), ci)
                sldGreen.Measurement = Double.Parse(strSa(1), ci)
                sldBlue.Measurement = Double.Parse(strSa(2), ci)
            End If
            '2010.12.06
            ctrLensSetting.DataLoad(iCameraNo, ITEM_NAME)

            ' Copies the "cameraMask" unit value into iCameraMask.
            GetChkTrasfarImage()
            ' Each load resets the calibration panel to point-appointment mode: the list and
            ' delete button are shown, and the point combos and the magnification box are hidden.
            rdoPoint.Checked = True
            grpPointSet.TitleText = GetText("PointAppointment")

            lblPintMemo.Visible = True
            btnDelete.Visible = True
            lstPointSet.Visible = True
            lblPoint.Visible = False
            lblOriginPoint.Visible = False
            lblBai.Visible = False
            cmbPoint.Visible = False
            cmbOriginPoint.Visible = False
            numBai.Visible = False
            UpdateCalibPara()
            '---------------------------------------------------
            'データバインド設定
            '---------------------------------------------------
            btnRegion.DataIdent = "calibParameter"               '測定点指定用コントロール
            ' All calibration controls are bound to the same "calibParameter" data identifier,
            ' after UpdateCalibPara has run.
            btnSampling.DataIdent = "calibParameter"               '測定点指定用コントロール
            btnModel.DataIdent = "calibParameter"               '測定点指定用コントロール
            cmbOriginPoint.DataIdent = "calibParameter"
            cmbPoint.DataIdent = "calibParameter"
            btnEdit.DataIdent = "calibParameter"
            btnMakeCalib.DataIdent = "calibParameter"
            btnDelete.DataIdent = "calibParameter"
            numBai.DataIdent = "calibParameter"
            rdoVal.DataIdent = "calibParameter"
            rdoPoint.DataIdent = "calibParameter"
            rdoSampling.DataIdent = "calibParameter"

        Catch ex As System.Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reloads the camera-setting, light-setting and lens controls from unit data without the
    ''' layout and calibration UI work done by DataLoad. _updateFlag is 1 while this runs and 0
    ''' after. No Return is written, so the function returns 0.
    ''' </summary>
    Public Overrides Function UpdateTargetData() As Integer
        _updateFlag = 1
        Select Case iMachineKind
            Case MachineKind.Analog
                ctrlCameraSettingAnalog.DataLoad(iCameraNo)
            Case MachineKind.IEEE1394
                ctrlCameraSettingIEEE1394.DataLoad(iCameraNo)
            Case Else
                ctrlCameraSettingDigital.HideShutterSpeed()
                ctrlCameraSettingDigital.DataLoad(iCameraNo, True)
        End Select

        'Add start 2016.05.31
        'UpdataTargetData LightModel.
        lightMode = CInt(UnitDataN("lightMode" & iCameraNo.ToString))
        If lightMode = OUTSIDE_LIGHT Then
            lightTypeName(iCameraNo) = GetOutsideLightTypeName(iCameraNo)
        Else
            lightTypeName(iCameraNo) = GetInternalLightTypeName(iCameraNo)
        End If
        ' This is the same light-control selection as in DataLoad, so a change to either copy
        ' needs the same change in the other.
        Select Case lightTypeName(iCameraNo)
            Case "FHV-LTM-R", "FHV-LTM-W", "FHV-LTM-IR"
                ctrlLightSetting.Visible = False                    '照明設定（単・複）コントロール
                ctrlLightSettingLTMFull.Visible = False             '照明設定(FHV-LTM-FULL) コントロール
                ctrlLightSettingLTMSingle.Visible = True
                ctrlLightSettingLTMSingle.DataLoad(iCameraNo, False)
            Case "FHV-LTM-MC"
                ctrlLightSetting.Visible = False                    '照明設定（単・複）コントロール
                ctrlLightSettingLTMFull.Visible = True             '照明設定(FHV-LTM-FULL) コントロール
                ctrlLightSettingLTMSingle.Visible = False
                ctrlLightSettingLTMFull.DataLoad(iCameraNo, False)
            Case Else
                If lightMode = INTERNAL_LIGHT Then
                    ctrlLightSetting.Visible = False                    '照明設定（単・複）コントロール
                    ctrlLightSettingLTMFull.Visible = False             '照明設定(FHV-LTM-FULL) コントロール
                    ctrlLightSettingLTMSingle.Visible = True
                    ctrlLightSettingLTMSingle.DataLoad(iCameraNo, False)
                Else
                    ctrlLightSetting.Visible = True                    '照明設定（単・複）コントロール
                    ctrlLightSettingLTMFull.Visible = False             '照明設定(FHV-LTM-FULL) コントロール
                    ctrlLightSettingLTMSingle.Visible = False
                    ctrlLightSetting.DataLoad(iCameraNo, True)
                End If
        End Select

        ctrLensSetting.DataLoad(iCameraNo, ITEM_NAME)

        'Start 2022/04/20 保存した時に全てがNGになってしまう
        If actMode < 0 Then

            ' The model combos are refreshed only with a negative actMode, the only mode in which
            ' DataLoad leaves them visible.
            Dim strSa() As String

            strSa = Split(UnitDataS("cameraModel" & iCameraNo), ",")
            cmbCameraModel.Text = strSa(0)
            cmbCameraModel.Refresh()

            strSa = Split(UnitDataS("internalLightModelInfo" & iCameraNo), ",")
            cmbInternalLightModel.Text = strSa(0)
            cmbInternalLightModel.Refresh()

            strSa = Split(UnitDataS("lensModelInfo" & iCameraNo), ",")
            cmbLensModel.Text = strSa(0)
            cmbLensModel.Refresh()

        End If
        'End   2022/04/20 保存した時に全てがNGになってしまう

        UpdateCalibPara()
        _updateFlag = 0
    End Function

    ''' <summary>
    ''' Clears the Tag of four tab pages and tags the white-balance page "NODISP" when the unit has
    ''' no white-balance adjustment. The tab bar is given tcNormal2 only after every tag has its
    ''' final value. The camera number read first is not used by the rest of the method.
    ''' </summary>
    Private Sub ChangeTabDispay()
        Dim cameraNo As Integer
        Dim whiteBalance As String
        Dim da() As String
        Dim haveWhiteBalance As Boolean

        'カメラ毎に画面データ設定
        cameraNo = CInt(UnitDataN("cameraNo"))


        'ホワイトバランスがない場合に、ボタンを無効にする
        tcNormal2.TabPages(CAMERA_SET_INDEX).Tag = ""
        tcNormal2.TabPages(ADJUST_SET_INDEX).Tag = ""
        tcNormal2.TabPages(WHITEBALANCE_INDEX).Tag = ""
        tcNormal2.TabPages(CALIBRATION_INDEX).Tag = ""

        'ホワイトバランス調整が無かったら、他の設定をグレー表示にする
        haveWhiteBalance = False
        'ホワイトバランス調整の有無確認
        whiteBalance = UnitDataS("_whiteBalance")
        ' An empty "_whiteBalance" leaves haveWhiteBalance False, so the white-balance tab is
        ' tagged "NODISP".
        If Not whiteBalance = "" Then
            Dim da2() As String
            da = whiteBalance.Split("/".ToCharArray())
            ' The fourth field of the first "/" group (red) is compared as text with "0.000". Any
            ' other text, including "0", counts as having white balance. A group without the
            ' optional fourth field also counts as having white balance.
            da2 = da(0).Split(",".ToCharArray())
            'ゲイン
            'ホワイトバランスの有無
            If UBound(da2) < 3 OrElse Not da2(3) = "0.000" Then
                haveWhiteBalance = True
            End If
        End If

        If haveWhiteBalance = False Then
            tcNormal2.TabPages(WHITEBALANCE_INDEX).Tag = "NODISP"
        End If

        ' Assigned after the tags, so the tab bar gets tcNormal2 with the final tag values.
        tsbNormal2.TabControl = tcNormal2
    End Sub

    ''' <summary>
    ''' Points the figure editor at figure slot 2, blocks deletion and enters edit mode. The
    ''' brightness-adjust panel is hidden until figSetArea_EditFinished shows it again on the
    ''' brightness-adjust tab.
    ''' </summary>
    Private Sub btnAdjustArea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdjustArea.Click

        figSetArea.DataIdentNum_Figure = 2
        figSetArea.DeleteDisable = True

        figSetArea.SwitchEditMode()
        figSetArea.Visible = True
        grppnlAdjustBright.Visible = False

    End Sub

    Private Sub btnAutoBright_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAutoBright.Click         '2009.04.28

        ' The returned value is not used; the read happens before "minBright" and "maxBright" are
        ' fetched.
        Dim dDummy As Double = UnitDataN("AutoBrightAll")

        Dim value As Double
        value = UnitDataN("minBright")
        Dim value2 As Double
        value2 = UnitDataN("maxBright")

        '↓↓2014/02/12 ADD -------------------------------------------------------------------------------- 
        If value > lmtBrightRange.UppValue Then
            ' The order of assignment keeps the lower limit from passing the upper one part-way
            ' through. With a range of 10-50 and new values 60-90, the upper limit goes to 90
            ' before the lower goes to 60; otherwise the lower limit is set first.
            lmtBrightRange.UppValue = value2
            lmtBrightRange.LowValue = value
        Else
            lmtBrightRange.LowValue = value
            lmtBrightRange.UppValue = value2
        End If
        '↑↑2014/02/12 ADD --------------------------------------------------------------------------------

    End Sub

    Private Sub btnAutoAdjust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoAdjust.Click
        ' As with AutoBrightAll, this value is discarded, and "brightAverage" is read afterwards.
        Dim dDummy As Double = UnitDataN("AutoAdjust")

        Dim value As Double
        value = UnitDataN("brightAverage")
        numBrightAverage.Value = value

    End Sub

    ''' <summary>
    ''' Stores the old camera's view when its index is from 0 to maxCameraCount - 1, then writes the
    ''' selected value to "cameraNo" and reloads everything for the new camera. The model-change
    ''' handler also calls this directly, with bIsCameraModelChanging set.
    ''' </summary>
    Private Sub cmbCameraNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCameraNo.SelectedIndexChanged

        Dim prevCamera As Integer   '前に設定していたカメラ(Index)

        prevCamera = prevCameraNo   '前に設定していたカメラ

        ' 倍率＆表示位置を退避
        If 0 <= prevCamera And prevCamera < maxCameraCount Then
            ' Marking the view as saved makes SelectedCameraChanged restore this zoom and origin
            ' next time, instead of fitting the image.
            magnification(prevCamera) = imgMain.GetMagnification
            pointOrigin(prevCamera) = imgMain.origin
            bSetMagnification(prevCamera) = True
        End If

        UnitDataN("cameraNo") = CInt(cmbCameraNo.SelectedValue)
        ' iCameraNo is read back from the unit after the write, not taken straight from the combo.
        iCameraNo = CInt(UnitDataN("cameraNo"))
        DispCommonParam()
        ImageUpdate()
        DataLoad()
        '2009.12.15
        setRadCombineEnable()

        imgMain.Refresh()
        imgHistgram.Refresh()

        '軸画面ボタン設定
        ChangeTabDispay()
        ''2008/08/31
        iLenzkind = CInt(UnitDataN("checkLenz"))       'レンズタイプ取得
        ' iLenzkind was just read from "checkLenz" with no camera number, which replaces the
        ' per-camera value that DataLoad set.
        InitLenz()

        ' setWhiteBalanceLimit only sets the slider measurements in auto-exec mode, so in other
        ' modes they keep the values DataLoad just loaded.
        setWhiteBalanceLimit()  'iCaneraNoDataLoadの後


        ' カメラ切り替え処理
        SelectedCameraChanged(cmbCameraNo.SelectedIndex)

        'Disp用 20110726 ADD START
        Dim val As Double = UnitDataN("SetupBrightAdjustArea")
        'Disp用 20110726 ADD END

        '2012/8/30 カメラ設定
        If Not bIsCameraModelChanging Then
            ' During a model change the selector is not initialised again, because this code runs
            ' inside its own CameraModelChanged event.
            ctlCameraModelSelect0.InitControl(Me, Integer.MinValue)
        End If

    End Sub

    ''' <summary>
    ''' Stores the extracted colour as figure 4 and then refreshes the binarisation sliders from
    ''' unit data. Through display is off on imgMain between those steps.
    ''' </summary>
    Private Sub colSet_ColorExtracted(ByVal sender As Object, ByVal e As System.EventArgs) Handles colSet.ColorExtracted
        '色抽出設定からデータ更新
        Dim colorSet As ColorSetControl
        colorSet = CType(sender, ColorSetControl)
        Dim itemKind(0) As Integer
        colorSet.GetFigureColor(itemKind)
        SetUnitFigure(4, itemKind)
        imgMain.throughDisp = False
        '__________________________________________
        '２値閾値
        Dim aveBright As Double
        Dim BrightRange As Double
        ' As in the auto-bright button, this value is discarded; the same order rule then updates
        ' lmtBrightRange from minBright and maxBright.
        Dim dDummy As Double = UnitDataN("AutoBright")
        Dim value As Double
        value = UnitDataN("minBright")
        Dim value2 As Double
        value2 = UnitDataN("maxBright")

        aveBright = UnitDataN("hcAveBright")
        BrightRange = UnitDataN("hcBrightRange")

        '↓↓2014/02/12 ADD -------------------------------------------------------------------------------- 
        If value > lmtBrightRange.UppValue Then
            lmtBrightRange.UppValue = value2
            lmtBrightRange.LowValue = value
        Else
            lmtBrightRange.LowValue = value
            lmtBrightRange.UppValue = value2
        End If
        '↑↑2014/02/12 ADD --------------------------------------------------------------------------------

        sldHCBrightAve.Measurement = aveBright
        ' The high-contrast sliders take "hcAveBright" and "hcBrightRange" as read after the
        ' colour figure was stored.
        sldHCBrightRange.Measurement = BrightRange
        imgMain.throughDisp = True
    End Sub

    ''' <summary>
    ''' A "highContrastMode" of 0 shows the HDR panel, and any other value shows the high-contrast
    ''' panel; exactly one is visible.
    ''' </summary>
    Private Sub setModePanelVisible()
        Dim highContrastVal As Double = UnitDataN("highContrastMode")
        If highContrastVal = 0 Then
            'HDRモード
            pnlHDRMode.Visible = True
            pnlHCMode.Visible = False
        Else
            'HCモード
            pnlHDRMode.Visible = False
            pnlHCMode.Visible = True
        End If
    End Sub
    Private Sub rdoHDRMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoHDRMode.CheckedChanged, rdoHCMode.CheckedChanged
        ' Both radio buttons share this handler, which reads the mode from unit data and not from
        ' which button raised the event.
        setModePanelVisible()
    End Sub

    Private Sub setAdjustEnable()
        ' An "adjustBright" of 0 disables the four brightness-adjust controls together; any other
        ' value enables them.
        Dim val As Double = UnitDataN("adjustBright")
        If val = 0 Then
            lmtAdjustBright.Enabled = False
            numBrightAverage.Enabled = False
            btnAutoAdjust.Enabled = False
            btnAdjustArea.Enabled = False
        Else
            lmtAdjustBright.Enabled = True
            numBrightAverage.Enabled = True
            btnAutoAdjust.Enabled = True
            btnAdjustArea.Enabled = True
        End If

    End Sub
    Private Sub chkBrightAdjust_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBrightAdjust.CheckStateChanged
        setAdjustEnable()
    End Sub

    ''' <summary>
    ''' Uses the same white-balance test as ChangeTabDispay. When there is no white balance, colour
    ''' combining is disabled, for example with a "_whiteBalance" whose first group is
    ''' "1,0.5,2,0.000".
    ''' </summary>
    Private Sub setRadCombineEnable()

        Dim whiteBalance As String
        Dim da() As String
        Dim haveWhiteBalance As Boolean
        Dim val As Double

        val = UnitDataN("combineMode")
        'ホワイトバランス調整が無かったら、他の設定をグレー表示にする
        haveWhiteBalance = False
        'ホワイトバランス調整の有無確認
        whiteBalance = UnitDataS("_whiteBalance")
        If Not whiteBalance = "" Then
            Dim da2() As String
            da = whiteBalance.Split("/".ToCharArray())
            da2 = da(0).Split(",".ToCharArray())
            'ゲイン
            'ホワイトバランスの有無
            If UBound(da2) < 3 OrElse Not da2(3) = "0.000" Then
                haveWhiteBalance = True
            End If
        End If
        If haveWhiteBalance = False Then
            ' Only a "combineMode" of 1 is moved to the log option; other values leave the radio
            ' buttons as they are.
            If val = 1 Then
                radCombineLog.Checked = True
            End If
            radCombineColor.Enabled = False
        Else
            radCombineColor.Enabled = True
        End If

    End Sub

    ''2009.12.15
    Private Sub setValShutterEnable()
        '↓↓2014/02/03 ADD -------------------------------------------------------------------------------- 
        Dim val As Double = UnitDataN("setShutterNum")
        ' A "setShutterNum" of 0 disables the shutter-count box; any other value enables it.
        If val = 0 Then
            valShutterNum.Enabled = False
        Else
            valShutterNum.Enabled = True
        End If
        '↑↑2014/02/03 ADD --------------------------------------------------------------------------------
    End Sub

    '↓↓2014/02/03 ADD -------------------------------------------------------------------------------- 
    Private Sub chkShutterNum_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShutterNum.CheckStateChanged
        setValShutterEnable()
    End Sub
    '↑↑2014/02/03 ADD --------------------------------------------------------------------------------

    '2012/8/30
    Private Sub ctlCameraModelSelect_CameraModelChanged(ByVal sender As CameraImageSupport.CameraModelSelectBox, ByVal beforeCameraModel As CameraImageSupport.CameraModel, ByVal afterCameraModel As CameraImageSupport.CameraModel) Handles ctlCameraModelSelect0.CameraModelChanged

        ' A Nothing model is stored as an empty string.
        Dim modelStr As String = ""
        If afterCameraModel IsNot Nothing Then
            modelStr = afterCameraModel.Model
        End If
        SetUnitData("cameraModel", modelStr)  '子ユニットにだけカメラモデル情報設定

        ' The flag is set around a direct call to the camera-change handler, so the full reload
        ' runs without initialising the model selector again.
        bIsCameraModelChanging = True
        cmbCameraNo_SelectedIndexChanged(cmbCameraNo, EventArgs.Empty)
        bIsCameraModelChanging = False

    End Sub
    Private Sub GetChkTrasfarImage()

        Dim iMask As Integer

        ' CInt rounds the stored Double before it is kept as the mask.
        iMask = CInt(UnitDataN("cameraMask"))
        iCameraMask = iMask

    End Sub

    '2009.03.06
    ' カメラ切り替え後、制御用パラメータ更新処理
    Private Sub SelectedCameraChanged(ByVal afterCameraNo As Integer)
        ' The first visit to a camera fits the image and marks it as set; later visits restore the
        ' zoom and origin saved by the camera-change handler. An index outside 0 to maxCameraCount
        ' - 1 leaves both the view and prevCameraNo unchanged.
        Dim selectedCamera As Integer

        selectedCamera = afterCameraNo

        '倍率セット
        If 0 <= selectedCamera And selectedCamera < maxCameraCount Then
            If bSetMagnification(selectedCamera) = False Then
                imgMain.SetZoomFit()
                zoomMain.ImageWindow = imgMain
                bSetMagnification(selectedCamera) = True
            Else
                imgMain.magnification = magnification(selectedCamera)
                imgMain.origin = pointOrigin(selectedCamera)
                zoomMain.ImageWindow = imgMain
            End If
            ' prevCameraNo tells the next camera change which slot to save the current view into.
            prevCameraNo = selectedCamera
        End If
    End Sub

    Private Sub figSetArea_FigureChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles figSetArea.FigureChanged, figSetArea.FigureCanceled

        ' Runs on both change and cancel, but only checks the figure while the editor is on the
        ' model slot.
        If figSetArea.DataIdentNum_Figure = FIGURE_MODEL Then
            ' 図形が登録された場合
            CheckFigureRegister(FIGURE_MODEL, figSetArea, GetText("FailedRegisterModel"))
        End If

    End Sub

    ''' <summary>
    ''' Called from figSetArea_ModeChanged when editing ends. It hides the editor and shows the
    ''' panels of the current tab again. Before bInit is set it returns without hiding anything.
    ''' </summary>
    Private Sub figSetArea_EditFinished(ByVal sender As Object, ByVal e As System.EventArgs)


        Dim selectedIndex As Integer


        If bInit = False Then Exit Sub
        selectedIndex = tcNormal2.SelectedIndex


        Me.figSetArea.Visible = False


        '↓↓2013/12/06 ADD --------------------------------------------------------------------------------
        If selectedIndex = ADJUST_SET_INDEX Then
            grppnlFigureSetC.Visible = False
            grppnlImageSetC.Visible = True
        ElseIf selectedIndex = WHITEBALANCE_INDEX Then
            grppnlFigureSetI.Visible = False
            grppnlImageSetI.Visible = True
        ElseIf selectedIndex = FOCUSADJ_INDEX Then
            grppnlFigureSetF.Visible = False
            grppnlImageSetF.Visible = True
        ElseIf selectedIndex = CALIBRATION_INDEX Then
            '2012/8/30
            Me.GroupPanel6.Visible = True
            Me.grpCalib.Visible = True
            Me.grpPointSet.Visible = True

            If Me.rdoSampling.Checked = True Then
                Me.lstPointSet.Focus()


                ' Only sampling mode checks the sampling phase; "operateSamplingNo" is reset to 0
                ' on the calibration tab in every mode.
                Call CheckSamplingFase()
            End If
            'サンプリング終了
            UnitDataN("operateSamplingNo") = 0
        ElseIf selectedIndex = BRIGHTADJUST_INDEX Then

            grppnlAdjustBright.Visible = True
        End If

        ' The toolbar and the lens group are enabled again whatever tab is selected.
        tsbNormal2.Enabled = True
        grpLenSet3.Enabled = True

    End Sub

    ''2008/08/30 図形登録エラー検出関数
    Private Sub CheckFigureRegister(ByVal figureNo As Integer, ByRef figsetTarget As FZ_CustomControl.FigureSetControl, ByVal message As String)
        ' Compares the figure in the editor with the stored figure in slot figureNo. If the kinds
        ' differ, or the first Ceiling(kind / 4) elements differ, the editor is reset to the
        ' stored figure and the message is shown.
        Dim figureData As Integer()
        Dim figureData2(0) As Integer
        Dim kind2, kind, unitKind As Integer
        Dim CompResult As Boolean


        figsetTarget.GetFigureData(figureData2)

        ReDim figureData(0)
        GetUnitFigure(figureNo, unitKind, figureData)

        CompResult = True
        ' Masking with 65535 keeps the low 16 bits of element 0 as the kind; the loop below still
        ' compares the whole element 0 whenever at least one element is checked.
        kind2 = figureData2(0) And 65535
        kind = figureData(0) And 65535

        If kind2 = kind Then
            Dim max As Integer
            Dim count As Integer

            ' A kind of 10 gives Ceiling(2.5) = 3, so elements 0 to 2 are compared. A kind of 0
            ' compares nothing, so equal kinds alone count as a match.
            max = CInt(System.Math.Ceiling(kind / 4)) '図形の長さを決定
            For count = 0 To max - 1
                If figureData2(count) <> figureData(count) Then
                    CompResult = False
                    Exit For
                End If
            Next
        Else
            CompResult = False
        End If


        If CompResult = False Then

            ' The kind is restored before the data so the editor takes the stored figure with its
            ' own kind.
            figsetTarget.FigureKind = unitKind
            figsetTarget.SetFigureData(figureData)

            MessageDialog.Show(message, GetText("MsgboxTitle"), MessageBoxButtons.OK)
        End If


    End Sub
    Private Sub figSetArea_ModeChanged(ByVal sender As Object, ByVal e As FigEditModeEventArgs) Handles figSetArea.ModeChanged
        ' Entering EDIT stops through display on both image windows, attaches the editor to
        ' imgMain and locks the toolbar. Any other mode calls figSetArea_EditFinished first, then
        ' turns through display back on, detaches the editor and unlocks the toolbar.
        If e.Mode = FigEditMode.EDIT Then
            imgMain.throughDisp = False
            imgHistgram.throughDisp = False
            Me.figSetArea.ImageWindow = Me.imgMain

            imgMain.Refresh()
            imgHistgram.Refresh()
            tsbNormal2.Enabled = False
        Else

            Call figSetArea_EditFinished(sender, e)
            imgMain.throughDisp = True
            imgHistgram.throughDisp = True
            figSetArea.ImageWindow = Nothing
            tsbNormal2.Enabled = True


        End If
    End Sub


End Class
