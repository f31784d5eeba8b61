' Sets up the camera-image settings form's labels, combo boxes, slider ranges and visibility,
' loads per-camera values from the unit data store into its controls, and writes the chosen camera
' number back. InitControl fills texts and lists and sets default slider ranges, then calls
' ChangeWbSldForCamera and ChangeLensSldForCamera, which override those defaults from the
' "_whiteBalance" and "_lens" entries of the current camera. DataLoad and UpdateTargetData read
' keys that end in the camera number and bind each control's DataIdent to the same key. The shared
' _updateFlag stops cmbCameraNo's change handler while UpdateTargetData sets the selection in
' code. The combo's last item stands for "no camera", stored as -1.
Imports System.Drawing.Color
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.Windows.Forms.MessageBox
Imports FZ_CustomControl.My.Resources
Imports CameraImageSupport
Imports FZ_ProcItemControl
Imports FZ_FormBase
Imports FZ_ImageProcProject

Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm

    ''' <summary>
    ''' Builds the static contents of the form once. Any exception inside the Try is swallowed, so a
    ''' failing step silently skips every step after it. For example, a malformed "_whiteBalance"
    ''' entry leaves the lens ranges, combo styles and model boxes unset.
    ''' </summary>
    Private Sub InitControl()

        Try
            'Camera Setting controls

            'Camera setting screen buttons
            Select Case Me.iMachineKind
                ' Only one camera-setting control is initialised, chosen by machine kind. Unknown
                ' kinds fall back to the digital control, the same fallback used in DataLoad and
                ' UpdateTargetData.
                Case MachineKind.Digital

                    ctrlCameraSettingDigital.InitControl(Me)

                Case MachineKind.Analog

                    ctrlCameraSettingAnalog.InitControl(Me)

                Case MachineKind.IEEE1394

                    ctrlCameraSettingIEEE1394.InitControl(Me)

                Case Else

                    ctrlCameraSettingDigital.InitControl(Me)

            End Select

            'Lightning Setup Controls
            ctrlLightSetting.InitControl(Me)

            'Line Brightness Control
            lbcLineBright.InitControl(Me, imgMain)

            'Screen adjustment screen tab label
            TabMenu5.Text = GetText("SelectCamera")
            ' The tab labels run in reverse: TabMenu4 shows camera 3 and tabMenu1 shows camera 0.
            TabMenu4.Text = GetText("Camera") & "3"
            TabMenu3.Text = GetText("Camera") & "2"
            tabMenu2.Text = GetText("Camera") & "1"
            tabMenu1.Text = GetText("Camera") & "0"

            'Screen label other than the screen adjustment
            TabPage1.Text = GetText("CameraSet")
            TabPage3.Text = GetText("Screenadjust")
            TabPage4.Text = GetText("Whitebalance")
            TabPage5.Text = GetText("Calibration")

            'Various buttons and checkboxes ...
            btnOK.Text = GetText("OK")
            btnCancel.Text = GetText("Cancel")
            btnHelp.Text = GetText("Help")

            grpSelectSet.TitleText = GetText("SelectSet")
            lblCameraNo.Text = GetText("CameraNo")
            grpTransferImage.TitleText = GetText("TransferImage")
            chkTransferImg0.Text = GetText("Camera") & "0"
            chkTransferImg1.Text = GetText("Camera") & "1"
            chkTransferImg2.Text = GetText("Camera") & "2"
            chkTransferImg3.Text = GetText("Camera") & "3"

            '  ホワイトバランス調整
            'Whitening setting group of the title
            GroupPanel9.TitleText = GetText("WhitebalanceSet")

            'CameraGainSetting
            ckGainSetting.Text = GetText("CameraGainSetting")
            ' The three message parts are joined with CR/LF so the label shows them as three
            ' lines.
            lblGainWarnMsg.Text = GetText("GainWarnMsg1") & ControlChars.CrLf & GetText("GainWarnMsg2") & ControlChars.CrLf & GetText("GainWarnMsg3")

            'Camera selection combobox
            With cmbCameraNo
                .Items.Clear()
                Dim iLp As Integer
                ' Items 0 to 3 match camera numbers, so SelectedIndex equals the camera number.
                ' The item added next (index 4) means no camera, which
                ' cmbCameraNo_SelectedIndexChanged turns into -1.
                For iLp = 0 To 3
                    .Items.Add(GetText("Camera") & CStr(iLp))
                Next
                .Items.Add(GetText("CameraSelectNothing"))
            End With

            ' レンズ設定
            'Lens setting group title
            grpLenSet2.TitleText = GetText("LensSet")
            'Lens adjustment slider title
            sldZoom.Title = GetText("Zoom")
            sldFocus.Title = GetText("Focus")
            sldAilis.Title = GetText("Iris")

            'Button autoset button
            btnAutoSetAilisC.Text = GetText("AutoSet")
            btnAutoSetFocusC.Text = GetText("AutoSet")

            ' 較正パラメータ
            'Parameter setting group title
            grpLenSet3.TitleText = GetText("CommonParameter")

            'Density Reference
            lblDensityComment1.Text = GetText("DensityComment1")
            lblDensityComment2.Text = GetText("DensityComment2")
            lblIrisDensity.Text = GetText("ReferenceDensity")

            'Whitening setting screen labels, buttons, messages
            lblAdjustArea.Text = GetText("AdjustArea")
            btnAreaSet.Text = GetText("AriaSet")
            lblAreaComment1.Text = GetText("AreaComment1")
            lblAreaComment2.Text = GetText("AreaComment2")


            btnWhiteAutoSet.Text = GetText("AutoSet")

            'Screen setting screen range specifying method group of the title
            GroupPanel6.TitleText = GetText("calibappointMethod")
            rdoPoint.Text = GetText("PointAppointment")
            rdoVal.Text = GetText("ValueAppointment")

            ' カメラモデル選択
            '(暫定対応)
            grpCameraModelSet.TitleText = GetText("CameraModelSet")
            lblCameraModelSelectWarnMsg.Text = GetText("CameraModelSelectWarnMsg1") _
                & ControlChars.CrLf & GetText("CameraModelSelectWarnMsg2") _
                & ControlChars.CrLf & GetText("CameraModelSelectWarnMsg3")

            '校正点リストのヘッダー作成
            With lstPointSet
                .View = System.Windows.Forms.View.Details
                ' Column widths are fixed in pixels, and full-row selection lets a whole
                ' calibration point row be picked for Edit or Delete.
                .Columns.Add(GetText("No"), 37, HorizontalAlignment.Center)
                .Columns.Add(GetText("Point"), 125, HorizontalAlignment.Center)
                .Columns.Add(GetText("Actual"), 125, HorizontalAlignment.Center)
                .FullRowSelect = True
            End With

            btnDelete.Text = GetText("Delete")
            btnEdit.Text = GetText("Edit")
            btnMakeCalib.Text = GetText("MakeCalib")
            grpCalib.TitleText = GetText("CalibParam")
            grpDispImage.TitleText = GetText("Disp")
            LabelEx1.Text = GetText("Sight")
            rdoSru.Text = GetText("Through")
            RadioButton1.Text = GetText("SaveImg")
            lblPoint.Text = GetText("Coordinate")
            lblOriginPoint.Text = GetText("Origin")
            lblBai.Text = GetText("Magnification")
            lblAutoSetting.Text = GetText("AutoSetPossible")

            ' The display-image group starts hidden.
            grpDispImage.Visible = False


            'On the screen adjustment, and the selected items that will be used for the calibration, ... which corresponds to the three points of the calibration points for each item It has set so.
            With cmbPoint
                .Items.Clear()
                .BeginUpdate()
                .Items.Add(GetText("Righthand"))
                .Items.Add(GetText("Lefthand"))
                .EndUpdate()
                ' Setting Text to an existing item's string selects that item, so "Lefthand"
                ' (index 1) is the initial choice.
                .Text = GetText("Lefthand")
            End With
            With cmbOriginPoint
                .Items.Clear()
                .BeginUpdate()
                .Items.Add(GetText("Upperleft"))
                .Items.Add(GetText("Lowerleft"))
                .Items.Add(GetText("Center"))
                .EndUpdate()
                .Text = GetText("Upperleft")
            End With

            ' These defaults apply only when ChangeWbSldForCamera finds no "_whiteBalance" entry
            ' for the camera. A minimum of 0.001 keeps each colour value above zero.
            With Me.sldRed
                .DecimalDigits = 3
                .MinValue = 0.001
            End With
            With Me.sldGleen
                .DecimalDigits = 3
                .MinValue = 0.001
            End With
            With Me.sldBlue
                .DecimalDigits = 3
                .MinValue = 0.001
            End With

            ' This must run after the defaults above, because it replaces MinValue, MaxValue and
            ' SmallChange when the camera has a range entry.
            ChangeWbSldForCamera()

            'カメラシリーズ
            'ズームサーチ範囲の設定
            With Me.sldZoom
                ' These default lens ranges (zoom and focus 0 to 1023, iris 0 to 31) are likewise
                ' overwritten by ChangeLensSldForCamera when a "_lens" entry exists.
                .DecimalDigits = 0
                .MinValue = 0
                .MaxValue = 1023
            End With
            With Me.sldFocus
                .DecimalDigits = 0
                .MinValue = 0
                .MaxValue = 1023
            End With
            With Me.sldAilis
                .DecimalDigits = 0
                .MinValue = 0
                .MaxValue = 31
            End With

            ChangeLensSldForCamera()

            ' The unit list starts with "mm" chosen, but the combo is hidden just below.
            With Me.cmbUnitSelect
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
            btnMakeCalib.Enabled = False
            grppnlFigureSetC.Visible = False
            grppnlImageSetC.Visible = True
            grppnlFigureSetI.Visible = False
            grppnlImageSetI.Visible = True

            '同じ画像入力検査が存在するか確認
            existCameraImage = False '存在判定フラグをクリア
            ' Only units with a lower index than this one are scanned. existCameraImage becomes
            ' True if any earlier unit has the same item identifier. For example, with unitNo = 3
            ' and unit 1 matching, the flag is True; the first such unit in the flow sees False.
            Dim ItemIdent As String = GetUnitItemIdent(unitNo)
            For uNo As Integer = 0 To unitNo - 1
                If GetUnitItemIdent(uNo) = ItemIdent Then
                    existCameraImage = True '対象が存在した
                    Exit For
                End If
            Next

            'On the screen adjustment, combo box can not be edited set to drop-down list
            cmbCameraNo.DropDownStyle = ComboBoxStyle.DropDownList
            cmbPoint.DropDownStyle = ComboBoxStyle.DropDownList
            cmbOriginPoint.DropDownStyle = ComboBoxStyle.DropDownList
            cmbUnitSelect.DropDownStyle = ComboBoxStyle.DropDownList


            'Camera model
            Dim modelList(3) As CameraModelSelectBox
            ' The four model boxes are indexed by camera number, so box n is initialised for
            ' camera n.
            modelList(0) = Me.ctlCameraModelSelect0
            modelList(1) = Me.ctlCameraModelSelect1
            modelList(2) = Me.ctlCameraModelSelect2
            modelList(3) = Me.ctlCameraModelSelect3

            Dim cameraNo As Integer
            For cameraNo = 0 To 3
                modelList(cameraNo).InitControl(Me, cameraNo)
            Next

            ' 旧バージョン対応のための処理
            Dim cameraModel0 As String = ""
            ' If the lookup leaves cameraModel0 empty, the model-selection warning label is
            ' hidden.
            GetUnitData("cameraModelList0", cameraModel0)
            If cameraModel0 = "" Then
                lblCameraModelSelectWarnMsg.Visible = False
            End If

        Catch ex As Exception
            ' This Catch is dummy code for avoiding runimg error
        End Try
    End Sub

    ''' <summary>
    ''' Gain enabling is forwarded only on digital machines. Other kinds ignore the checkbox, which
    ''' ChangeWarnMsgForCamera keeps hidden for them.
    ''' </summary>
    Private Sub ckGainSetting_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ckGainSetting.CheckStateChanged
        If iMachineKind = MachineKind.Digital Then
            If ckGainSetting.CheckState = CheckState.Checked Then
                ctrlCameraSettingDigital.EnableGainSetting(True)
            Else
                ctrlCameraSettingDigital.EnableGainSetting(False)
            End If
        End If
    End Sub

    ' Change Warning Message for Camera
    '-------------------------------------------------------------------------------
    Private Sub ChangeWarnMsgForCamera()
        ' Shows the gain checkbox and warning only for a digital machine whose current camera
        ' passes Common.isSqCamera. Showing them also resets the box to Unchecked. If it was
        ' checked, that raises ckGainSetting_CheckStateChanged, which disables gain on the digital
        ' control.
        If iMachineKind = MachineKind.Digital Then
            If Common.isSqCamera(Me.iCameraNo) Then
                ckGainSetting.CheckState = CheckState.Unchecked
                ckGainSetting.Visible = True
                lblGainWarnMsg.Visible = True
            Else
                ckGainSetting.Visible = False
                lblGainWarnMsg.Visible = False
            End If
        Else
            ckGainSetting.Visible = False
            lblGainWarnMsg.Visible = False
        End If
    End Sub


    'Change of Whitening calibration slider settings for each camera management ...

    Private Sub ChangeWbSldForCamera()
        ' Reads the "_whiteBalance" range entry for the current camera, for example
        ' "_whiteBalance2" for camera 2. This is a different key from "whiteBalance2", which holds
        ' the values themselves. Groups are split on "/" and fields on ",". Fields 1 to 3 of the
        ' first group give min, max and step for all three colour sliders; field 0 is not read.
        ' For example, "a,0.5,2.0,0.01/…/…" gives min 0.5, max 2.0 and step 0.01. At least three
        ' groups are required, otherwise Param(1) or Param(2) throws to the caller.
        Dim Ident As String

        Ident = Me.UnitDataS("_whiteBalance" & Me.iCameraNo)
        If Ident = "" Then Exit Sub

        Dim Param() As String
        Dim sldInfo() As String

        Param = Ident.Split("/".ToCharArray)
        sldInfo = Param(0).Split(",".ToCharArray)

        Dim dwl As String() = Param(1).Split(",".ToCharArray)
        Dim dwh As String() = Param(2).Split(",".ToCharArray)

        ' 赤
        With sldRed
            .MinValue = CDbl(sldInfo(1))
            .MaxValue = CDbl(sldInfo(2))
            .SmallChange = CDbl(sldInfo(3))
        End With
        ' Green
        With sldGleen
            .MinValue = CDbl(sldInfo(1))
            .MaxValue = CDbl(sldInfo(2))
            .SmallChange = CDbl(sldInfo(3))
        End With
        ' 青
        With sldBlue
            .MinValue = CDbl(sldInfo(1))
            .MaxValue = CDbl(sldInfo(2))
            .SmallChange = CDbl(sldInfo(3))
        End With
    End Sub

    '  レンズ設定スライドバーの変更
    '-------------------------------------------------------------------------------
    Private Sub ChangeLensSldForCamera()
        Dim Ident As String

        ' Same format as the white-balance entry, with one group per slider: group 0 for zoom,
        ' group 1 for focus and group 2 for iris. Each uses fields 1 to 3 as min, max and step. A
        ' number that CDbl cannot parse throws to the caller.
        Ident = Me.UnitDataS("_lens" & Me.iCameraNo)
        If Ident = "" Then Exit Sub

        Dim Param() As String
        Dim sldInfo() As String

        Param = Ident.Split("/".ToCharArray)
        sldInfo = Param(0).Split(",".ToCharArray)

        Dim fl As String() = Param(1).Split(",".ToCharArray)
        Dim ail As String() = Param(2).Split(",".ToCharArray)

        ' ズーム
        With sldZoom
            .MinValue = CDbl(sldInfo(1))
            .MaxValue = CDbl(sldInfo(2))
            .SmallChange = CDbl(sldInfo(3))
        End With

        With sldFocus
            .MinValue = CDbl(fl(1))
            .MaxValue = CDbl(fl(2))
            .SmallChange = CDbl(fl(3))
        End With

        '  アイリス
        With sldAilis
            .MinValue = CDbl(ail(1))
            .MaxValue = CDbl(ail(2))
            .SmallChange = CDbl(ail(3))
        End With
    End Sub

    ''' <summary>
    ''' Stores the selected camera, where -1 means no camera.
    ''' </summary>
    Private Sub DataSave()
        UnitDataN("cameraNo") = Me.iSelectCanmeraNo
    End Sub

    ''' <summary>
    ''' Fills every camera-dependent control from the unit data of iCameraNo. As in InitControl, any
    ''' exception ends the load silently at that point.
    ''' </summary>
    Private Sub DataLoad()
        Try
            ' flowView for 1394 -- V3.30
            Dim itemKind(0) As Integer
            itemKind(0) = 4
            Me.SetUnitFigure(0, itemKind)

            ' カメラ設定画面各コントロールにデータをロード
            Select Case Me.iMachineKind
                Case MachineKind.Digital

                    Me.ctrlCameraSettingDigital.DataLoad(Me.iCameraNo)

                Case MachineKind.Analog

                    Me.ctrlCameraSettingAnalog.DataLoad(Me.iCameraNo)

                Case MachineKind.IEEE1394

                    Me.ctrlCameraSettingIEEE1394.DataLoad(Me.iCameraNo)

                Case Else

                    Me.ctrlCameraSettingDigital.DataLoad(Me.iCameraNo)

            End Select

            Me.ctrlLightSetting.DataLoad(Me.iCameraNo)

            Me.lbcLineBright.DataLoad(Me.iCameraNo)

            'レンズ設定
            ' Read a value for UnitData data base .
            Me.iLenzkind = CInt(Me.UnitDataN("checkLenz" & Me.iCameraNo))

            ' ホワイトバランス調整
            ' Read a value for UnitData data base for a current camera.
            Dim whiteBalance As String
            whiteBalance = Me.UnitDataS("whiteBalance" & Me.iCameraNo)

            ' The stored value is expected as "r,g,b" and parsed with the culture ci. For example,
            ' "1.000,1.200,0.900" gives red 1.0, green 1.2 and blue 0.9. Any other field count
            ' leaves the sliders as they were. A field that fails to parse throws and skips the
            ' rest of the load.
            Dim st() As String
            st = Split(whiteBalance, ",")
            If st.Length = 3 Then
                Me.sldRed.Measurement = Double.Parse(st(0), ci)
                Me.sldGleen.Measurement = Double.Parse(st(1), ci)
                Me.sldBlue.Measurement = Double.Parse(st(2), ci)
            End If

            ' All three sliders and the auto-set button share one data key, so they read and write
            ' the same "r,g,b" entry.
            Me.sldRed.DataIdent = "whiteBalance" & Me.iCameraNo
            Me.sldGleen.DataIdent = "whiteBalance" & Me.iCameraNo
            Me.sldBlue.DataIdent = "whiteBalance" & Me.iCameraNo
            Me.btnWhiteAutoSet.DataIdent = "whiteBalance" & Me.iCameraNo


            'レンズ設定
            'ズーム位置読み込み

            Me.sldZoom.DataIdent = "zoom" & Me.iCameraNo
            ' CInt rounds the stored number to a whole step before it is shown on the slider.
            Me.sldZoom.Measurement = CInt(Me.UnitDataN("zoom" & Me.iCameraNo))

            ' フォーカス
            Me.sldFocus.DataIdent = "focus" & Me.iCameraNo
            Me.sldFocus.Measurement = CInt(Me.UnitDataN("focus" & Me.iCameraNo))
            ' オートセットボタン設定
            Me.btnAutoSetFocusC.DataIdent = "focus" & Me.iCameraNo
            '  アイリス
            Me.sldAilis.DataIdent = "iris" & Me.iCameraNo
            ' オートセットボタン設定
            Me.btnAutoSetAilisC.DataIdent = "iris" & Me.iCameraNo

            GetChkTrasfarImage()

            '較正点の座標指定方法の取得
            Me.rdoPoint.Checked = True
            Me.grpPointSet.TitleText = GetText("PointAppointment")
            Me.lblPintMemo.Visible = True
            Me.btnDelete.Visible = True
            Me.lstPointSet.Visible = True
            Me.lblPoint.Visible = False
            Me.lblOriginPoint.Visible = False
            Me.lblBai.Visible = False
            Me.cmbPoint.Visible = False
            Me.cmbOriginPoint.Visible = False
            Me.numBai.Visible = False

            UpdateCalibPara()

            'カメラシリーズ
            '保存した値を設定
            zoom_tmp = sldZoom.Measurement
            zoom_set = sldZoom.Measurement
            focus_tmp = sldFocus.Measurement
            focus_set = sldFocus.Measurement
            ailis_tmp = sldAilis.Measurement
            ailis_set = sldAilis.Measurement

            ' Every calibration control is bound to the same per-camera "calibParameter" key.
            btnRegion.DataIdent = "calibParameter" & Me.iCameraNo
            btnSampling.DataIdent = "calibParameter" & Me.iCameraNo
            btnModel.DataIdent = "calibParameter" & Me.iCameraNo
            cmbOriginPoint.DataIdent = "calibParameter" & Me.iCameraNo
            cmbPoint.DataIdent = "calibParameter" & Me.iCameraNo
            btnEdit.DataIdent = "calibParameter" & Me.iCameraNo
            btnMakeCalib.DataIdent = "calibParameter" & Me.iCameraNo
            btnDelete.DataIdent = "calibParameter" & Me.iCameraNo
            numBai.DataIdent = "calibParameter" & Me.iCameraNo
            rdoVal.DataIdent = "calibParameter" & Me.iCameraNo
            rdoPoint.DataIdent = "calibParameter" & Me.iCameraNo
            rdoSampling.DataIdent = "calibParameter" & Me.iCameraNo

        Catch ex As Exception
            ' dummyコードは消さないでください

        End Try


    End Sub

    ''' <summary>
    ''' Reloads the form from unit data. _updateFlag is 1 for the whole method so that setting
    ''' cmbCameraNo in code does not run its change handler. Return Nothing gives 0 for an Integer
    ''' result.
    ''' </summary>
    Public Overrides Function UpdateTargetData() As Integer
        _updateFlag = 1
        ' UnitDataを読み込みform上に編集. 
        Dim storedCameraNo As Integer = CInt(Me.UnitDataN("cameraNo"))
        ' A stored -1 (no camera) maps to the last item: with five items, index 4. Any other
        ' stored value must lie between 0 and 4, or setting SelectedIndex throws.
        If storedCameraNo = -1 Then storedCameraNo = Me.cmbCameraNo.Items.Count - 1
        Me.cmbCameraNo.SelectedIndex = storedCameraNo

        Select Case Me.iMachineKind
            Case MachineKind.Digital

                Me.ctrlCameraSettingDigital.DataLoad(Me.iCameraNo)

            Case MachineKind.Analog

                Me.ctrlCameraSettingAnalog.DataLoad(Me.iCameraNo)

            Case MachineKind.IEEE1394

                Me.ctrlCameraSettingIEEE1394.DataLoad(Me.iCameraNo)

            Case Else

                Me.ctrlCameraSettingDigital.DataLoad(Me.iCameraNo)

        End Select

        Me.ctrlLightSetting.DataLoad(Me.iCameraNo)

        GetChkTrasfarImage()

        ' Read a value for UnitData data base for a current camera.
        Dim whiteBalance As String
        whiteBalance = Me.UnitDataS("whiteBalance" & Me.iCameraNo)

        Dim st() As String
        st = Split(whiteBalance, ",")
        If st.Length = 3 Then
            Me.sldRed.Measurement = Double.Parse(st(0), ci)
            Me.sldGleen.Measurement = Double.Parse(st(1), ci)
            Me.sldBlue.Measurement = Double.Parse(st(2), ci)
        End If

        ' 較正パラメータ
        UpdateCalibPara()

        'Update each models
        For camNo As Integer = 0 To 3
            Try
                ' Each model box is reinitialised when the stored "cameraModel" value for its
                ' camera differs from its current selection. It is also reinitialised when the
                ' comparison throws, for example when the box has no selected model.
                If UnitDataS("cameraModel" & camNo.ToString) <> modelSelectList(camNo).SelectedCameraModel.Model Then
                    modelSelectList(camNo).InitControl(Me, camNo)
                End If
            Catch ex As Exception
                modelSelectList(camNo).InitControl(Me, camNo)
            End Try
        Next

        ' Clearing the flag re-enables the camera combo's change handler.
        _updateFlag = 0
        Return Nothing
    End Function

    ''' <summary>
    ''' Chooses which settings tabs are shown and which is selected. Tabs tagged "NODISP" are
    ''' treated as hidden. All four tags are cleared first so that a tab hidden by an earlier call
    ''' can reappear. Whenever the remembered tab is hidden, the selection falls back to the
    ''' camera-setting tab.
    ''' </summary>
    Private Sub ChangeTabDispay()
        Dim CameraNo As Integer
        Dim selectIndex As Integer
        Dim iSelectProc As Integer
        Dim brightAdj As Boolean

        ' The remembered tab index is looked up by the stored camera number, so that value must be
        ' a valid index into bSelectIndex.
        CameraNo = CInt(UnitDataN("cameraNo"))            'cameraSelect

        selectIndex = bSelectIndex(CameraNo)

        '0 画面調節  1 ホワイトバランス  2 較正   3 カメラセッティング

        tcNormal2.TabPages(CAMERA_SET_INDEX).Tag = ""
        tcNormal2.TabPages(ADJUST_SET_INDEX).Tag = ""
        tcNormal2.TabPages(WHITEBALANCE_INDEX).Tag = ""
        tcNormal2.TabPages(CALIBRATION_INDEX).Tag = ""

        'Default ..
        iSelectProc = selectIndex
        brightAdj = False
        Dim sPrm As String
        sPrm = Me.UnitDataS("_whiteBalance" & Me.iCameraNo)
        If sPrm <> "" Then
            Dim Param() As String
            Dim sldInfo() As String

            Param = sPrm.Split("/".ToCharArray)
            sldInfo = Param(0).Split(",".ToCharArray)

            ' The white-balance tab counts as adjustable only when the step field is not exactly
            ' the text "0.000". This is a string comparison, so "0" or "0.0" still count as
            ' adjustable.
            If sldInfo(3) <> "0.000" Then
                brightAdj = True
            End If
        End If

        ' Analog machines always hide white balance. IEEE1394 machines always hide screen
        ' adjustment and hide white balance unless it is adjustable. Every other kind hides white
        ' balance unless it is adjustable.
        If iMachineKind = MachineKind.Analog Then
            tcNormal2.TabPages(WHITEBALANCE_INDEX).Tag = "NODISP"
            If iSelectProc = WHITEBALANCE_INDEX Then
                iSelectProc = CAMERA_SET_INDEX
            End If
        ElseIf iMachineKind = MachineKind.IEEE1394 Then
            tcNormal2.TabPages(ADJUST_SET_INDEX).Tag = "NODISP"
            If iSelectProc = ADJUST_SET_INDEX Then iSelectProc = CAMERA_SET_INDEX
            If brightAdj = False Then
                tcNormal2.TabPages(WHITEBALANCE_INDEX).Tag = "NODISP"
                If iSelectProc = WHITEBALANCE_INDEX Then
                    iSelectProc = CAMERA_SET_INDEX
                End If
            End If
        Else
            If brightAdj = False Then
                tcNormal2.TabPages(WHITEBALANCE_INDEX).Tag = "NODISP"
                If iSelectProc = WHITEBALANCE_INDEX Then
                    iSelectProc = CAMERA_SET_INDEX
                End If
            End If
        End If
        ' Inactive Tab Control
        tcNormal2.SelectedIndex = iSelectProc

        'Set TabControl reference to the ProcSelectBar control.
        tsbNormal2.TabControl = tcNormal2
    End Sub

    ''' <summary>
    ''' Reads this unit's "editableData" list, splits it on ";" and reports an exact, case-sensitive
    ''' match of Ident. For example, with "zoom0;focus0" stored, "focus0" gives True and "focus"
    ''' gives False.
    ''' </summary>
    Private Function isEditableParam(ByVal Ident As String) As Boolean

        Dim editableList As String = ""
        FZ_FormBase.FZ_FormBase.GetUnitData(unitNo, "editableData", editableList)
        Dim editableParams() As String = editableList.Split(";"c)
        If Linq.Enumerable.Contains(editableParams, Ident) Then
            Return True
        End If
        Return False
    End Function

    'Camera selection display in the tab
    Private Sub DispCameraSelect()
        ' -1 selects the last ("no camera") item, 0 to 3 select that camera, and any other value
        ' clears the selection. The raw value is stored afterwards either way.
        If iSelectCanmeraNo = -1 Then
            cmbCameraNo.SelectedIndex = cmbCameraNo.Items.Count - 1
        ElseIf iSelectCanmeraNo > -1 AndAlso iSelectCanmeraNo < 4 Then
            cmbCameraNo.SelectedIndex = iSelectCanmeraNo
        Else
            cmbCameraNo.SelectedIndex = -1
        End If
        ' Write a data for UnitData
        UnitDataN("cameraNo") = iSelectCanmeraNo
    End Sub

    'Selected Camera Number Change Event Handle
    Private Sub cmbCameraNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCameraNo.SelectedIndexChanged
        'stop updating other control 
        If _updateFlag = 1 Then Exit Sub
        ' The last item is turned into -1 so that "no camera" is stored the same way
        ' UpdateTargetData and DispCameraSelect expect it.
        iSelectCanmeraNo = cmbCameraNo.SelectedIndex
        If cmbCameraNo.Items.Count - 1 = iSelectCanmeraNo Then
            iSelectCanmeraNo = -1
        End If
        ' The current zoom parameters are saved before the stored camera number changes. The image
        ' is then refreshed, and SelectedCameraChanged receives the new number, including -1.
        SaveCurrentZoomParam()
        UnitDataN("cameraNo") = iSelectCanmeraNo
        Me.imgMain.Refresh()
        Me.SelectedCameraChanged(iSelectCanmeraNo)
    End Sub


End Class
