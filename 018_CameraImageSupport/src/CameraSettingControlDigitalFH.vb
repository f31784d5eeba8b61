' Provides a settings panel for one camera of a ProcItemForm, covering exposure, gain, mirroring,
' multi-slope, reset mode, binning, partial Y capture and strobe output. InitControl must run
' first: it binds the parent form, fills the captions, and arranges the layout by item ident.
' DataLoad then picks the camera, binds each control's DataIdent, loads the stored values, and
' reads the camera capability strings. It sets bInit last, and the change handlers ignore events
' until then. Capability strings come from underscore-prefixed UnitDataS keys and are comma lists,
' sometimes grouped by '/'. In them, field 3 of "0" or empty marks the setting unavailable, and
' fields 1 and 2 give min and max. Handlers clamp the user's input to these ranges and write the
' result back through UnitDataN.
Imports FZ_FormBase
Imports ProcItemForm
Imports FZ_CustomControl


Public Class CameraSettingControlDigitalFH

    ''' <summary>
    ''' Item idents are compared with parentForm.itemIdent: only the FH ident shows the reset-mode
    ''' radios, and only the two HDR idents show the STGOUT camera selector.
    ''' </summary>
    Const PROCITEM_IDENT_CAMERAIMAGE_FH As String = "CameraImageFH"
    Const PROCITEM_IDENT_CAMERAIMAGE_HDR As String = "CameraImageHDR"
    Const PROCITEM_IDENT_CAMERAIMAGE_HDR_LITE As String = "CameraImageHDRLite"
    ''' <summary>
    ''' Compared with the parent's "innerItemIdent" string; on a match, mirroring is disabled,
    ''' binning binds to "frameMode", and partial limits are read without a camera suffix.
    ''' </summary>
    Const HDRGigEItemIdent As String = "_CameraImageHDRGigE"

    ''' <summary>
    ''' Stays False until the end of DataLoad, so the value assignments made while loading do not go
    ''' through the write-back handlers; nothing here sets it back to False.
    ''' </summary>
    Private bInit As Boolean = False

    ''' <summary>
    ''' The numeric camera index, plus its string suffix for data keys; DataLoad leaves the suffix
    ''' empty in HDR mode, so those keys carry no camera number.
    ''' </summary>
    Private iCameraNo As Integer = 0
    Private strCameraNo As String = ""

    Private parentForm As ProcItemForm.ProcItemForm = Nothing

    ''' <summary>
    ''' A layout snapshot taken by HideShutterSpeed or HideShutterSpeedLite, which ShowShutterSpeed
    ''' puts back.
    ''' </summary>
    Private tmpGrpCameraSetHeight As Integer
    Private tmpLblCameraGainTop As Integer
    Private tmpGrpFrameFieldTop As Integer
    Private tmpGrpPartialTop As Integer
    Private tmpGrpStrobeSetTop As Integer
    Private tmpLblResetModeTitleTop As Integer
    Private tmpRdoResetModeTop As Integer

    ''' <summary>
    ''' The setting key for the reset-mode radios; the underscore-prefixed key below is the
    ''' capability string that decides whether they are enabled.
    ''' </summary>
    Const DATA_IDENT_RESETMODE As String = "shutterResetMode"
    Const DATA_IDENT_RESETMODE_GET As String = "_shutterResetMode"
    Const MSG_KEY_RESETMODE As String = "ResetMode"
    Const MSG_KEY_ROLLINGSHUTTER As String = "RollingShutter"
    Const MSG_KEY_GLOBALRESET As String = "GlobalReset"

    ''' <summary>
    ''' 0 means the shutter section is shown and 1 means it is hidden; the hide methods take a
    ''' snapshot only while this is 0, so hiding twice keeps the first snapshot.
    ''' </summary>
    Private hideShutterSpeedFlag As Integer = 0
    ''' <summary>
    ''' Set by EnableGainSetting; once True, InitByCameraInfo enables the gain slider even when the
    ''' camera data would disable it.
    ''' </summary>
    Private isEnableGainSetting As Boolean = False

    ''' <summary>
    ''' Numbers in capability strings are parsed with this fixed culture, so parsing does not depend
    ''' on the machine's regional settings.
    ''' </summary>
    Private ReadOnly ci As New System.Globalization.CultureInfo("ja-JP")

    ''' <summary>
    ''' These partial-capture bounds are filled only by LoadPartial or LoadPartialGigE when the
    ''' camera reports partial capture; otherwise they keep earlier values, which start at 0.
    ''' </summary>
    Private startYMin As Integer        ' Y軸開始位置下限 
    Private startYMax As Integer        ' Y軸開始位置上限 
    Private endYMin As Integer          ' Y軸終了位置下限 
    Private endYMax As Integer          ' Y軸終了位置上限   
    Private minPartialWidth As Integer  ' 最小サイズ
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The shutter-speed step, taken from field 3 of the exposure capability string; exposure
    ''' values are snapped to min plus a whole number of these steps.
    ''' </summary>
    Private shtSpdSmallChg As Integer = 1   '最小変化量
    Private stgoutCameraNo As Integer = 0

    ''' <summary>
    ''' Skipped before DataLoad completes and while the box is disabled, which InitByCameraInfo does
    ''' when no exposure range is available.
    ''' </summary>
    Private Sub numShutterSpeedDirect_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numShutterSpeedDirect.ValueChanged
        If Not bInit Then
            Exit Sub
        End If

        If numShutterSpeedDirect.Enabled = False Then
            Exit Sub
        End If

        SetShutterSpeedInRange()
    End Sub

    ''' <summary>
    ''' Snaps the value to the nearest step from min, then clamps it; for example, min 10, step 5
    ''' and value 23 give floor((23-10+2.5)/5)=3, so 25, while 22 gives 20. With no camera range, it
    ''' only clamps to the control's own limits.
    ''' </summary>
    Private Sub SetShutterSpeedInRange()
        ' Assigning Value below would raise ValueChanged again and re-enter this method, so the
        ' handler is detached until the corrected value is stored.
        RemoveHandler numShutterSpeedDirect.ValueChanged, AddressOf numShutterSpeedDirect_ValueChanged
        Dim max As Double
        Dim min As Double
        Dim smallChg As Integer
        If GetShutterSpeedMinMax(min, max, smallChg) Then
            numShutterSpeedDirect.Value = min + shtSpdSmallChg * Math.Floor((numShutterSpeedDirect.Value - min + shtSpdSmallChg / 2) / shtSpdSmallChg)
            If numShutterSpeedDirect.Value > max Then
                numShutterSpeedDirect.Value = max
            End If
            If numShutterSpeedDirect.Value < min Then
                numShutterSpeedDirect.Value = min
            End If
        Else
            If numShutterSpeedDirect.Value > numShutterSpeedDirect.MaxValue Then
                numShutterSpeedDirect.Value = numShutterSpeedDirect.MaxValue
            End If
            If numShutterSpeedDirect.Value < numShutterSpeedDirect.MinValue Then
                numShutterSpeedDirect.Value = numShutterSpeedDirect.MinValue
            End If
        End If
        parentForm.UnitDataN("exposureTime" & strCameraNo) = numShutterSpeedDirect.Value
        AddHandler numShutterSpeedDirect.ValueChanged, AddressOf numShutterSpeedDirect_ValueChanged
    End Sub

    Private Sub sldCameraGain_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sldCameraGain.ValueChanged
        If Not bInit Then
            Exit Sub
        End If

        If sldCameraGain.Enabled = False Then
            Exit Sub
        End If

        SetCameraGainInRange()
    End Sub

    ''' <summary>
    ''' Clamps the gain to the camera's range, or to the slider's own limits when no range is
    ''' reported, then stores it; the handler is detached for the same re-entry reason as the
    ''' shutter.
    ''' </summary>
    Private Sub SetCameraGainInRange()
        RemoveHandler sldCameraGain.ValueChanged, AddressOf sldCameraGain_ValueChanged

        Dim max As Double
        Dim min As Double
        If GetGainMinMax(min, max) Then
            If sldCameraGain.Measurement > max Then
                sldCameraGain.Measurement = max
            End If
            If sldCameraGain.Measurement < min Then
                sldCameraGain.Measurement = min
            End If
        Else
            If sldCameraGain.Measurement > sldCameraGain.MaxValue Then
                sldCameraGain.Measurement = sldCameraGain.MaxValue
            End If
            If sldCameraGain.Measurement < sldCameraGain.MinValue Then
                sldCameraGain.Measurement = sldCameraGain.MinValue
            End If
        End If
        parentForm.UnitDataN("gain" & iCameraNo) = sldCameraGain.Measurement

        AddHandler sldCameraGain.ValueChanged, AddressOf sldCameraGain_ValueChanged
    End Sub

    Private Sub chbMirrorImageUD_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbMirrorImageUD.CheckStateChanged
        If Not bInit Then
            Exit Sub
        End If

        If chbMirrorImageUD.Enabled = False Then
            Exit Sub
        End If
    End Sub

    Private Sub chbMirrorImageLR_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbMirrorImageLR.CheckStateChanged
        If Not bInit Then
            Exit Sub
        End If

        If chbMirrorImageLR.Enabled = False Then
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Stores the knee point as soon as loading is done, without the Enabled check the other
    ''' handlers make.
    ''' </summary>
    Private Sub sldMultiSlope_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sldMultiSlope.ValueChanged
        If Not bInit Then
            Exit Sub
        End If

        parentForm.UnitDataN("multiSlopeKneePoint" & iCameraNo) = sldMultiSlope.Measurement
    End Sub

    ''' <summary>
    ''' Toggling multi-slope stores mode 1 or 0 and enables the knee-point slider only while the
    ''' mode is on.
    ''' </summary>
    Private Sub chbMultiSlopeEnable_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbMultiSlopeEnable.CheckStateChanged
        If Not bInit Then
            Exit Sub
        End If

        If chbMultiSlopeEnable.Enabled = False Then
            Exit Sub
        End If

        Dim mode As Integer = 0
        If chbMultiSlopeEnable.Checked Then
            mode = 1
            sldMultiSlope.Enabled = True
        Else
            sldMultiSlope.Enabled = False
        End If
        parentForm.UnitDataN("multiSlopeMode" & strCameraNo) = mode

    End Sub

    ' Y軸開始位置の制御
    Private Sub limsldPartial_ValueChangedLow(sender As System.Object, e As System.EventArgs) Handles limsldPartial.ValueChangedLow
        ' Nothing is adjusted when the camera reports no Y size.
        If Not bInit Then
            Exit Sub
        End If

        Dim camYSize As Integer = Common.GetCameraYSize(parentForm, iCameraNo)
        If camYSize = 0 Then
            Exit Sub
        End If

        ' Writing LowValue raises ValueChangedLow again, so the handler is detached while the
        ' start is corrected.
        RemoveHandler limsldPartial.ValueChangedLow, AddressOf limsldPartial_ValueChangedLow

        Dim startY As Integer
        Dim endY As Integer
        With limsldPartial
            startY = CInt(.LowValue)
            endY = CInt(.UppValue)

            ' ステップサイズで丸める
            startY = CInt(Fix((startY - limsldPartial.MinValue) / limsldPartial.SmallChange + 0.5) * limsldPartial.SmallChange)

            ' 最小サイズ反映
            If endY - startY + 1 < minPartialWidth Then
                ' Keeps at least minPartialWidth lines; with endY 100, width 16 and startY 90,
                ' 100-90+1=11 is too few, so startY becomes 85.
                startY = endY - minPartialWidth + 1
            End If

            ' 最小、最大境界チェック
            If (startY < startYMin) Then
                ' Clamping comes after the width rule, so the bounds win when the two conflict.
                startY = startYMin
            ElseIf (startYMax < startY) Then
                startY = startYMax
            End If
            .LowValue = startY

            parentForm.UnitDataN("startY" & strCameraNo) = .LowValue
        End With

        AddHandler limsldPartial.ValueChangedLow, AddressOf limsldPartial_ValueChangedLow
    End Sub

    ' Y軸終了位置の制御
    Private Sub limsldPartial_ValueChangedUpp(sender As System.Object, e As System.EventArgs) Handles limsldPartial.ValueChangedUpp
        If Not bInit Then
            Exit Sub
        End If

        Dim camYSize As Integer = Common.GetCameraYSize(parentForm, iCameraNo)
        If camYSize = 0 Then
            Exit Sub
        End If

        RemoveHandler limsldPartial.ValueChangedUpp, AddressOf limsldPartial_ValueChangedUpp

        Dim startY As Integer
        Dim endY As Integer
        With limsldPartial
            startY = CInt(.LowValue)
            endY = CInt(.UppValue)

            ' ステップサイズで丸める
            endY = CInt(Fix((endY - limsldPartial.MinValue) / limsldPartial.SmallChange + 0.5) * limsldPartial.SmallChange)

            ' フレームの場合は、-1する
            If limsldPartial.SmallChange > 1 Then
                endY = endY - 1
            End If

            ' 最小サイズ反映
            If endY - startY + 1 < minPartialWidth Then
                ' Pushes the end out to keep the minimum width from the current start, before the
                ' end bounds are applied.
                endY = startY + minPartialWidth - 1
            End If

            ' 最小、最大境界チェック
            If (endY < endYMin) Then
                endY = endYMin
            ElseIf (endYMax < endY) Then
                endY = endYMax
            End If
            .UppValue = endY

            parentForm.UnitDataN("endY" & strCameraNo) = .UppValue
        End With
        AddHandler limsldPartial.ValueChangedUpp, AddressOf limsldPartial_ValueChangedUpp
    End Sub

    Private Sub numStepDelay_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numStepDelay.ValueChanged
        If Not bInit Then
            Exit Sub
        End If

        ' The label shows the measurement times 30, rounded by CInt; a measurement of 1 shows
        ' "30".
        lblStepDelayValue.Text = CInt(numStepDelay.Measurement * 30).ToString
    End Sub

    Private Sub numPulseWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numPulseWidth.ValueChanged
        If Not bInit Then
            Exit Sub
        End If

        lblPulseWidthValue.Text = CInt(numPulseWidth.Measurement * 30).ToString
    End Sub

    Private Sub cmbSTGOUTCameraNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSTGOUTCameraNo.SelectedIndexChanged
        If Not bInit Then
            Exit Sub
        End If

        ' The selected value is 0 for the default entry or 100 to 107 for cameras 0 to 7, as built
        ' in InitControl.
        parentForm.UnitDataN("stgoutSelect") = CInt(cmbSTGOUTCameraNo.SelectedValue)
    End Sub

    ''' <summary>
    ''' Must be called before DataLoad, because every data access goes through the parentForm stored
    ''' here.
    ''' </summary>
    Public Sub InitControl(ByRef parentForm As ProcItemForm.ProcItemForm)
        Me.parentForm = parentForm

        Me.BackColor = System.Drawing.Color.FromArgb(230, 230, 225)

        'メッセージ設定
        Me.grpCameraSetting.TitleText = parentForm.GetText("CameraCondSetting")
        lblShutterSpeedTitle.Text = parentForm.GetText("Shutterspeed")
        lblCameraGainTitle.Text = parentForm.GetText("CameraGain")
        lblMirrorImageTitle.Text = parentForm.GetText("MirrorImageTitle")
        chbMirrorImageUD.Text = parentForm.GetText("MirrorImageUD")
        chbMirrorImageLR.Text = parentForm.GetText("MirrorImageLR")
        lblMultiSlopeTitle.Text = parentForm.GetText("MultiSlopeTitle")        'マルチスロープ
        chbMultiSlopeEnable.Text = parentForm.GetText("MultiSlopeEnable")      '有効
        lblResetModeTitle.Text = parentForm.GetText(MSG_KEY_RESETMODE)
        rdoResetModeRollingShutter.Text = parentForm.GetText(MSG_KEY_ROLLINGSHUTTER)
        rdoResetModeGlobalReset.Text = parentForm.GetText(MSG_KEY_GLOBALRESET)

        '設定フレーム/フィールド
        grpBinning.TitleText = parentForm.GetText("BinningSetting")
        rdoBinning1.Text = parentForm.GetText("Binning1Line")
        rdoBinning2.Text = parentForm.GetText("Binning2Line")

        '部分取込
        grpPartial.TitleText = parentForm.GetText("PartialSet")
        lblPartialEnd.Text = parentForm.GetText("Up")
        lblPartialStart.Text = parentForm.GetText("Down")

        'ストロボ設定
        grpStrobeSetting.TitleText = parentForm.GetText("ElectronicflashSet")
        lblStepDelay.Text = parentForm.GetText("STGOUTdelay")
        lblPulseWidth.Text = parentForm.GetText("STGOUTwidth")
        lblPulsePolarity.Text = parentForm.GetText("STGOUTpolarity")
        rdoPulsePlus.Text = parentForm.GetText("Positive")
        rdoPulseMinus.Text = parentForm.GetText("Negative")


        'カメラコントロールボックスの設定
        If Me.parentForm.itemIdent = PROCITEM_IDENT_CAMERAIMAGE_FH Then
            lblResetModeTitle.Visible = True
            rdoResetModeRollingShutter.Visible = True
            rdoResetModeGlobalReset.Visible = True
        Else
            lblResetModeTitle.Visible = False
            rdoResetModeRollingShutter.Visible = False
            rdoResetModeGlobalReset.Visible = False
            grpCameraSetting.Height -= rdoResetModeRollingShutter.Bottom - sldMultiSlope.Bottom

            ' ビニングの有無によってグループの位置を変更
            If Common.GetCameraBinningEnabled(parentForm, iCameraNo) Then
                grpBinning.Top = grpCameraSetting.Bottom + 3
                grpPartial.Top = grpBinning.Bottom + 3
                grpStrobeSetting.Top = grpPartial.Bottom + 3
            Else
                grpPartial.Top = grpCameraSetting.Bottom + 3
                grpStrobeSetting.Top = grpPartial.Bottom + 3
            End If
        End If

        'STGOUT選択
        If Me.parentForm.itemIdent = PROCITEM_IDENT_CAMERAIMAGE_HDR _
            OrElse Me.parentForm.itemIdent = PROCITEM_IDENT_CAMERAIMAGE_HDR_LITE Then
            Me.lblSTGOUTCameraNo.Text = parentForm.GetText("STGOUTCameraNo")
            Me.lblSTGOUTCameraNoWarning.Text = parentForm.GetText("STGOUTCameraNoWarning")

            Me.lblSTGOUTCameraNo.Visible = True
            Me.cmbSTGOUTCameraNo.Visible = True
            Me.lblSTGOUTCameraNoWarning.Visible = True

            ' The list uses 0 for the default entry and 100 plus the index for cameras 0 to 7, so
            ' the stored "stgoutSelect" value can be selected directly by SelectedValue.
            Me.stgoutCameraNo = CInt(Me.parentForm.UnitDataN("stgoutSelect"))

            Dim cameraList As New List(Of clsCameraNo)
            cameraList.Add(New clsCameraNo(0, parentForm.GetText("STGOUTCameraNoDefault")))
            For i As Integer = 0 To 7 Step 1
                cameraList.Add(New clsCameraNo(i + 100, parentForm.GetText("Camera") & CStr(i)))
            Next
            With Me.cmbSTGOUTCameraNo
                .DropDownStyle = ComboBoxStyle.DropDownList
                .DataSource = cameraList
                .ValueMember = "No"
                .DisplayMember = "Name"
                .SelectedValue = stgoutCameraNo
            End With

        Else
            Me.lblSTGOUTCameraNo.Visible = False
            Me.cmbSTGOUTCameraNo.Visible = False
            Me.lblSTGOUTCameraNoWarning.Visible = False
            ' The strobe group shrinks to a fixed height when the STGOUT selector rows are hidden.
            Me.grpStrobeSetting.Height = 133
        End If

        ' パルス幅の最大値取得(0～63)
        If Me.parentForm.itemIdent = PROCITEM_IDENT_CAMERAIMAGE_FH Then
            Me.numPulseWidth.MinValue = 0
            Me.numPulseWidth.MaxValue = 43689
        Else
            Dim systemInfo As Integer = FZ_FormBase.FZ_FormBase.GetSystemInfo(FZ_FormBase.FZ_FormBase.SystemInfoKind.FZ_100808_SPC_G3)
            If (systemInfo < 0 OrElse systemInfo >= 256) Then
                Me.numPulseWidth.MinValue = 0
                Me.numPulseWidth.MaxValue = 43689
            Else
                Me.numPulseWidth.MinValue = 1
                Me.numPulseWidth.MaxValue = 63
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns field 1 of the exposure capability string, or 0 when the string is empty or field 3
    ''' marks it unavailable; DataLoad uses it as the snapping origin.
    ''' </summary>
    Private Function GetShutterSpeedMin() As Double
        Dim camDataS As String = parentForm.UnitDataS("_exposureTime" & strCameraNo)
        If camDataS = "" Then
            Return 0
        End If

        Dim camBaseData() As String = camDataS.Split(",".ToCharArray())

        ' カメラの接続状況を判定
        If camBaseData(3) = "0" Or camBaseData(3) = "" Then
            Return 0
        End If

        Return Double.Parse(camBaseData(1), ci)
    End Function

    ''' <summary>
    ''' Field 3 serves both as the availability flag and as the step; for example, fields 1 to 3 of
    ''' 10, 1000 and 5 give min 10, max 1000 and step 5, while field 0 is not read. The out values
    ''' are left untouched when False is returned.
    ''' </summary>
    Private Function GetShutterSpeedMinMax(ByRef min As Double, ByRef max As Double, Optional ByRef smallChg As Integer = 1) As Boolean
        Dim camDataS As String = parentForm.UnitDataS("_exposureTime" & strCameraNo)
        If camDataS = "" Then
            Return False
        End If

        Dim camBaseData() As String = camDataS.Split(",".ToCharArray())

        ' カメラの接続状況を判定
        If camBaseData(3) = "0" Or camBaseData(3) = "" Then
            Return False
        End If

        min = Double.Parse(camBaseData(1), ci)
        max = Double.Parse(camBaseData(2), ci)
        smallChg = Integer.Parse(camBaseData(3), ci)
        Return True
    End Function

    ''' <summary>
    ''' This follows the same format as the exposure string, but ignores the step.
    ''' </summary>
    Private Function GetGainMinMax(ByRef min As Double, ByRef max As Double) As Boolean
        Dim camDataS As String = parentForm.UnitDataS("_gain" & strCameraNo)
        If camDataS = "" Then
            Return False
        End If

        Dim camBaseData() As String = camDataS.Split(",".ToCharArray())

        ' カメラの接続状況を判定
        If camBaseData(3) = "0" Or camBaseData(3) = "" Then
            Return False
        End If

        min = Double.Parse(camBaseData(1), ci)
        max = Double.Parse(camBaseData(2), ci)
        Return True
    End Function

    ''' <summary>
    ''' Group 0's field 3 decides availability; min and max then come from group 1. When group 0 is
    ''' unavailable it returns 0..254 and still reports True, so the callers' fallback branches run
    ''' only for an empty string.
    ''' </summary>
    Private Function GetMultiSlopeMinMax(ByRef min As Double, ByRef max As Double) As Boolean
        Dim camDataS As String = parentForm.UnitDataS("_multiSlope" & strCameraNo)
        If camDataS = "" Then
            Return False
        End If

        Dim camBaseDataArray() As String = camDataS.Split("/".ToCharArray())
        Dim camBaseData() As String = camBaseDataArray(0).Split(",".ToCharArray())
        ' カメラの接続状況を判定
        If camBaseData(3) <> "0" Then
            camBaseData = camBaseDataArray(1).Split(",".ToCharArray())
            min = CInt(camBaseData(1))
            max = CInt(camBaseData(2))
        Else
            min = 0
            max = 254
        End If
        Return True
    End Function

    ''' <summary>
    ''' Only widens the control ranges, never narrows them. DataLoad calls it before assigning
    ''' stored values, so those values fit; InitByCameraInfo later applies the exact ranges.
    ''' </summary>
    Private Sub InitByCameraSafetyMinMax()
        Dim max As Double
        Dim min As Double
        Dim smallChg As Integer
        If GetShutterSpeedMinMax(min, max, smallChg) Then
            If numShutterSpeedDirect.MinValue > min Then
                numShutterSpeedDirect.MinValue = min
            End If
            If numShutterSpeedDirect.MaxValue < max Then
                numShutterSpeedDirect.MaxValue = max
            End If
            shtSpdSmallChg = smallChg
        End If

        If GetGainMinMax(min, max) Then
            If sldCameraGain.MinValue > min Then
                sldCameraGain.MinValue = min
            End If
            If sldCameraGain.MaxValue < max Then
                sldCameraGain.MaxValue = max
            End If
        Else
            If sldCameraGain.MinValue > 0 Then
                sldCameraGain.MinValue = 0
            End If
            If sldCameraGain.MaxValue < 230 Then
                sldCameraGain.MaxValue = 230
            End If
        End If

        If GetMultiSlopeMinMax(min, max) Then
            If sldMultiSlope.MinValue > min Then
                sldMultiSlope.MinValue = min
            End If
            If sldMultiSlope.MaxValue < max Then
                sldMultiSlope.MaxValue = max
            End If
        Else
            If sldMultiSlope.MinValue > 0 Then
                sldMultiSlope.MinValue = 0
            End If
            If sldMultiSlope.MaxValue < 254 Then
                sldMultiSlope.MaxValue = 254
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the exact camera ranges and sets which controls are enabled; DataLoad calls it after
    ''' all values and DataIdents are set.
    ''' </summary>
    Private Sub InitByCameraInfo()
        Dim max As Double
        Dim min As Double
        Dim smallChg As Integer
        If GetShutterSpeedMinMax(min, max, smallChg) Then
            numShutterSpeedDirect.MinValue = min
            numShutterSpeedDirect.MaxValue = max
            shtSpdSmallChg = smallChg

            numShutterSpeedDirect.Enabled = True
        Else
            numShutterSpeedDirect.Enabled = False
        End If

        If GetGainMinMax(min, max) Then
            sldCameraGain.MinValue = min
            sldCameraGain.MaxValue = max
            ' A camera that Common.isSqCamera reports keeps gain disabled, unless
            ' isEnableGainSetting overrides this just below.
            If Common.isSqCamera(iCameraNo) Then
                sldCameraGain.Enabled = False
            Else
                sldCameraGain.Enabled = True
            End If
        Else
            sldCameraGain.MinValue = 0
            sldCameraGain.MaxValue = 230
            sldCameraGain.Enabled = False
        End If
        If Me.isEnableGainSetting Then
            sldCameraGain.Enabled = True
        End If

        ' In the "_reverse" string, group 0 controls left/right mirroring and the optional group 1
        ' controls up/down; both stay disabled for the GigE inner item or when the string is
        ' empty.
        Dim camDataS As String = parentForm.UnitDataS("_reverse" & strCameraNo)
        Dim camBaseDataArray() As String
        Dim camBaseData() As String
        If camDataS <> "" And _
                parentForm.UnitDataS("innerItemIdent") <> CameraSettingControlDigitalFH.HDRGigEItemIdent Then
            camBaseDataArray = camDataS.Split("/".ToCharArray())

            camBaseData = camBaseDataArray(0).Split(",".ToCharArray())
            ' カメラの接続状況を判定
            If camBaseData(3) <> "0" Then
                chbMirrorImageLR.Enabled = True
            Else
                chbMirrorImageLR.Enabled = False
            End If

            If camBaseDataArray.Length <> 1 Then
                camBaseData = camBaseDataArray(1).Split(",".ToCharArray())
                ' カメラの接続状況を判定
                If camBaseData(3) <> "0" Then
                    chbMirrorImageUD.Enabled = True
                Else
                    chbMirrorImageUD.Enabled = False
                End If
            Else
                chbMirrorImageUD.Enabled = False
            End If
        Else
            chbMirrorImageUD.Enabled = False
            chbMirrorImageLR.Enabled = False
        End If

        If GetMultiSlopeMinMax(min, max) Then
            sldMultiSlope.MinValue = min
            sldMultiSlope.MaxValue = max
        Else
            sldMultiSlope.MinValue = 0
            sldMultiSlope.MaxValue = 254
        End If


        camDataS = parentForm.UnitDataS(DATA_IDENT_RESETMODE_GET & strCameraNo)
        Dim camEnable As Boolean = False
        If camDataS <> "" Then
            camBaseData = camDataS.Split(",".ToCharArray())
            ' カメラの接続状況を判定
            If camBaseData(3) <> "0" Then
                camEnable = True
            End If
        End If
        rdoResetModeRollingShutter.Enabled = camEnable
        rdoResetModeGlobalReset.Enabled = camEnable

        ' Binning is shown when field 3 of group 1 is non-zero, and the partial and strobe groups
        ' are restacked 3 pixels apart below whichever group ends up last.
        camDataS = parentForm.UnitDataS("_binning" & strCameraNo)
        If camDataS <> "" Then
            camBaseDataArray = camDataS.Split("/".ToCharArray())
            Dim capBaseData2() As String = camBaseDataArray(1).Split(",".ToCharArray())

            'フィールドがある場合
            If capBaseData2(3) <> "0" Then
                grpBinning.Visible = True

                grpBinning.Location = New Point(0, grpCameraSetting.Bottom + 3)
                grpPartial.Location = New Point(0, grpBinning.Bottom + 3)
                grpStrobeSetting.Location = New Point(0, grpPartial.Bottom + 3)

            Else
                'フィールドがない場合
                grpBinning.Visible = False

                grpPartial.Location = New Point(0, grpCameraSetting.Bottom + 3)
                grpStrobeSetting.Location = New Point(0, grpPartial.Bottom + 3)
            End If
        Else
            'binningデータが無い場合
            grpBinning.Visible = False

            grpPartial.Location = New Point(0, grpCameraSetting.Bottom + 3)
            grpStrobeSetting.Location = New Point(0, grpPartial.Bottom + 3)
        End If
    End Sub

    ''' <summary>
    ''' Reads with iCameraNo in some keys and with strCameraNo in others; in HDR mode only
    ''' strCameraNo is empty. It runs the loading steps in order, and bInit is set last.
    ''' </summary>
    Public Sub DataLoad(ByVal cameraNo As Integer, Optional ByVal hdrFlg As Boolean = False)
        iCameraNo = cameraNo
        If hdrFlg Then
            strCameraNo = ""
        Else
            strCameraNo = iCameraNo.ToString()
        End If
        InitByCameraSafetyMinMax()

        '----------------------------------------
        ' シャッタスピード(μ秒)    
        '----------------------------------------        
        numShutterSpeedDirect.DataIdent = "exposureTime" & strCameraNo

        Dim targetValue As Double = parentForm.UnitDataN("exposureTime" & iCameraNo)
        ' Snaps the stored exposure to the step grid from the camera minimum;
        ' SetShutterSpeedInRange then clamps the result and writes it back.
        numShutterSpeedDirect.Value = GetShutterSpeedMin() + shtSpdSmallChg * Math.Floor((targetValue - GetShutterSpeedMin() + shtSpdSmallChg / 2) / shtSpdSmallChg)
        SetShutterSpeedInRange()

        ''----------------------------------------
        '' ゲイン    
        ''----------------------------------------
        sldCameraGain.DataIdent = "gain" & strCameraNo
        sldCameraGain.Measurement = parentForm.UnitDataN("gain" & iCameraNo)
        SetCameraGainInRange()

        ''----------------------------------------
        '' 鏡像変換上下
        ''----------------------------------------
        chbMirrorImageUD.DataIdent = "reverseY" & strCameraNo

        ''----------------------------------------
        '' 鏡像変換左右
        ''----------------------------------------
        chbMirrorImageLR.DataIdent = "reverseX" & strCameraNo

        '----------------------------------------
        ' マルチスロープ 
        '----------------------------------------
        sldMultiSlope.DataIdent = "multiSlopeKneePoint" & strCameraNo
        sldMultiSlope.Measurement = parentForm.UnitDataN("multiSlopeKneePoint" & iCameraNo)
        ' Writes back the measurement the slider accepted, which may differ from the stored value
        ' if the slider limited it.
        parentForm.UnitDataN("multiSlopeKneePoint" & iCameraNo) = sldMultiSlope.Measurement

        chbMultiSlopeEnable.DataIdent = "multiSlopeMode" & strCameraNo
        chbMultiSlopeEnable.Checked = If(parentForm.UnitDataN("multiSlopeMode" & strCameraNo) <> 0, True, False)
        ' Both multi-slope controls start disabled; they are enabled only if group 0 of
        ' "_multiSlope" reports availability, and the slider only while the mode is checked.
        chbMultiSlopeEnable.Enabled = False
        sldMultiSlope.Enabled = False
        Dim camDataS As String = parentForm.UnitDataS("_multiSlope" & strCameraNo)
        If camDataS <> "" Then
            Dim camBaseDataArray2() As String = camDataS.Split("/".ToCharArray())
            Dim camBaseData As String() = camBaseDataArray2(0).Split(",".ToCharArray())
            ' カメラの接続状況を判定
            If camBaseData(3) <> "0" Then
                chbMultiSlopeEnable.Enabled = True
                If chbMultiSlopeEnable.Checked Then
                    sldMultiSlope.Enabled = True
                End If
            End If
        End If

        rdoResetModeRollingShutter.DataIdent = DATA_IDENT_RESETMODE & strCameraNo
        rdoResetModeGlobalReset.DataIdent = DATA_IDENT_RESETMODE & strCameraNo


        'GigE
        If parentForm.UnitDataS("innerItemIdent") = CameraSettingControlDigitalFH.HDRGigEItemIdent Then
            '----------------------------------------
            ' フレーム/フィールド
            '----------------------------------------
            rdoBinning1.DataIdent = "frameMode" & strCameraNo
            rdoBinning2.DataIdent = "frameMode" & strCameraNo

        Else
            '----------------------------------------
            ' フレーム/フィールド
            '----------------------------------------
            rdoBinning1.DataIdent = "binningY" & strCameraNo
            rdoBinning2.DataIdent = "binningY" & strCameraNo

        End If

        '----------------------------------------
        ' 部分取り込み
        '----------------------------------------        
        limsldPartial.DataIdentLow = "startY" & strCameraNo
        limsldPartial.DataIdentUpp = "endY" & strCameraNo

        ' The GigE variant reads limits from an unsuffixed "_partial" key.
        If parentForm.UnitDataS("innerItemIdent") = CameraSettingControlDigitalFH.HDRGigEItemIdent Then
            LoadPartialGigE()

        Else
            LoadPartial()
        End If

        'STGOUT選択
        If Me.parentForm.itemIdent = PROCITEM_IDENT_CAMERAIMAGE_HDR _
            OrElse Me.parentForm.itemIdent = PROCITEM_IDENT_CAMERAIMAGE_HDR_LITE Then
            Me.stgoutCameraNo = CInt(Me.parentForm.UnitDataN("stgoutSelect"))
            Me.cmbSTGOUTCameraNo.SelectedValue = Me.stgoutCameraNo
        End If

        '----------------------------------------
        ' STEP-STGOUTディレイ(SHT#7)
        '----------------------------------------        
        numStepDelay.DataIdent = "strobeDelay" & strCameraNo
        ' The delay label is built from Value here, while its change handler uses Measurement.
        lblStepDelayValue.Text = CInt(numStepDelay.Value * 30).ToString
        '----------------------------------------
        ' STGOUTパルス幅(SHT#8)
        '----------------------------------------
        numPulseWidth.DataIdent = "pulseWidth" & strCameraNo
        lblPulseWidthValue.Text = CInt(numPulseWidth.Measurement * 30).ToString
        rdoPulsePlus.DataIdent = "pulsePolarity" & strCameraNo
        rdoPulseMinus.DataIdent = "pulsePolarity" & strCameraNo

        ' カメラ情報
        InitByCameraInfo()

        ' From here on the handlers write user edits back to the parent form, including during any
        ' later DataLoad call.
        bInit = True
    End Sub

    ''' <summary>
    ''' Records the override for InitByCameraInfo and applies it at once.
    ''' </summary>
    Public Sub EnableGainSetting(ByVal sw As Boolean)
        Me.isEnableGainSetting = sw
        sldCameraGain.Enabled = sw
    End Sub

    ''' <summary>
    ''' Hides the shutter and multi-slope rows, saves the current layout, shrinks the group by those
    ''' rows' heights, and moves the gain, mirror and reset-mode controls up by the gap between the
    ''' gain and shutter titles.
    ''' </summary>
    Public Sub HideShutterSpeed()
        If hideShutterSpeedFlag = 0 Then

            Me.lblShutterSpeedTitle.Visible = False
            Me.numShutterSpeedDirect.Visible = False
            Me.lblDirectUnit2.Visible = False

            Me.lblMultiSlopeTitle.Visible = False
            Me.chbMultiSlopeEnable.Visible = False
            Me.sldMultiSlope.Visible = False

            Me.tmpGrpCameraSetHeight = grpCameraSetting.Height
            Me.tmpLblCameraGainTop = lblCameraGainTitle.Top
            tmpLblResetModeTitleTop = lblResetModeTitle.Top
            tmpRdoResetModeTop = rdoResetModeRollingShutter.Top
            Me.tmpGrpFrameFieldTop = grpBinning.Top
            Me.tmpGrpPartialTop = grpPartial.Top
            Me.tmpGrpStrobeSetTop = grpStrobeSetting.Top

            Me.grpCameraSetting.Height = grpCameraSetting.Height - (lblCameraGainTitle.Bottom - lblShutterSpeedTitle.Bottom) _
                                        - (sldMultiSlope.Bottom - lblMirrorImageTitle.Bottom)
            Dim moveHeight As Integer = lblCameraGainTitle.Top - lblShutterSpeedTitle.Top
            lblCameraGainTitle.Top = lblCameraGainTitle.Top - moveHeight
            sldCameraGain.Top = sldCameraGain.Top - moveHeight
            lblMirrorImageTitle.Top = lblMirrorImageTitle.Top - moveHeight
            chbMirrorImageUD.Top = chbMirrorImageUD.Top - moveHeight
            chbMirrorImageLR.Top = chbMirrorImageLR.Top - moveHeight

            lblResetModeTitle.Top = lblResetModeTitle.Top - moveHeight
            rdoResetModeRollingShutter.Top = rdoResetModeRollingShutter.Top - moveHeight
            rdoResetModeGlobalReset.Top = rdoResetModeGlobalReset.Top - moveHeight
            ' ビニングの有無によってグループの位置を変更
            If Common.GetCameraBinningEnabled(parentForm, iCameraNo) Then
                grpBinning.Top = grpCameraSetting.Bottom + 3
                grpPartial.Top = grpBinning.Bottom + 3
                grpStrobeSetting.Top = grpPartial.Bottom + 3
            Else
                grpPartial.Top = grpCameraSetting.Bottom + 3
                grpStrobeSetting.Top = grpPartial.Bottom + 3
            End If
        End If

        hideShutterSpeedFlag = 1
    End Sub

    ''' <summary>
    ''' Hides the whole camera group instead, collapses it to height 0, and moves partial and strobe
    ''' up; binning is left where it was.
    ''' </summary>
    Public Sub HideShutterSpeedLite()

        If hideShutterSpeedFlag = 0 Then
            Me.grpCameraSetting.Visible = False

            Me.tmpGrpCameraSetHeight = grpCameraSetting.Height
            Me.tmpLblCameraGainTop = lblCameraGainTitle.Top
            tmpLblResetModeTitleTop = lblResetModeTitle.Top
            tmpRdoResetModeTop = rdoResetModeRollingShutter.Top
            Me.tmpGrpFrameFieldTop = grpBinning.Top
            Me.tmpGrpPartialTop = grpPartial.Top
            Me.tmpGrpStrobeSetTop = grpStrobeSetting.Top

            Me.grpCameraSetting.Height = 0
            Me.grpPartial.Top = grpCameraSetting.Bottom + 3
            Me.grpStrobeSetting.Top = grpPartial.Bottom + 3
        End If

        hideShutterSpeedFlag = 1
    End Sub

    ''' <summary>
    ''' Restores visibility and the saved positions. The mirror controls are shifted by the
    ''' difference between the saved and current gain-title tops, so this must happen before the
    ''' gain title is restored. After the Lite hide, that difference is 0.
    ''' </summary>
    Public Sub ShowShutterSpeed()

        If hideShutterSpeedFlag = 1 Then
            Me.lblShutterSpeedTitle.Visible = True
            Me.numShutterSpeedDirect.Visible = True
            Me.lblDirectUnit2.Visible = True
            Me.lblMultiSlopeTitle.Visible = True
            Me.chbMultiSlopeEnable.Visible = True
            Me.sldMultiSlope.Visible = True
            Me.grpCameraSetting.Visible = True

            Dim moveHeight As Integer = tmpLblCameraGainTop - lblCameraGainTitle.Top
            lblMirrorImageTitle.Top = lblMirrorImageTitle.Top + moveHeight
            chbMirrorImageUD.Top = chbMirrorImageUD.Top + moveHeight
            chbMirrorImageLR.Top = chbMirrorImageLR.Top + moveHeight

            Me.grpCameraSetting.Height = tmpGrpCameraSetHeight
            Me.lblCameraGainTitle.Top = tmpLblCameraGainTop
            Me.lblResetModeTitle.Top = tmpLblResetModeTitleTop
            Me.rdoResetModeRollingShutter.Top = tmpRdoResetModeTop
            Me.rdoResetModeGlobalReset.Top = tmpRdoResetModeTop
            ' The slider is placed at the saved top of the gain title.
            Me.sldCameraGain.Top = tmpLblCameraGainTop
            Me.grpBinning.Top = tmpGrpFrameFieldTop
            Me.grpPartial.Top = tmpGrpPartialTop
            Me.grpStrobeSetting.Top = tmpGrpStrobeSetTop
        End If

        hideShutterSpeedFlag = 0
    End Sub

    ''' <summary>
    ''' Groups 3 and 4 of "_partial" give the start and end ranges, and group 5 the minimum width.
    ''' When these are unavailable, the slider is disabled and the bounds keep their previous
    ''' values.
    ''' </summary>
    Private Sub LoadPartial()
        ' YENDの設定
        Dim yEnd As Double = parentForm.UnitDataN("endY" & strCameraNo)
        ' YSTRの設定
        Dim yStart As Double = parentForm.UnitDataN("startY" & strCameraNo)
        Dim camDataS As String = parentForm.UnitDataS("_partial" & strCameraNo)

        If camDataS <> "" Then
            Dim camBaseDataArray() As String = camDataS.Split("/".ToCharArray())
            Dim camBaseData1() As String = camBaseDataArray(3).Split(",".ToCharArray())
            Dim camBaseData2() As String = camBaseDataArray(4).Split(",".ToCharArray())
            ' カメラの接続状況を判定
            If camBaseData1(3) <> "0" And camBaseData1(3) <> "" Then
                startYMin = CInt(camBaseData1(1))
                startYMax = CInt(camBaseData1(2))
                endYMin = CInt(camBaseData2(1))
                endYMax = CInt(camBaseData2(2))
                minPartialWidth = CInt(camBaseDataArray(5))
                ' スモールチェンジは変わることがあるかもしれない
                limsldPartial.SmallChange = CDbl(camBaseData1(3))
                limsldPartial.Enabled = True
            Else
                limsldPartial.Enabled = False
            End If
        Else
            limsldPartial.Enabled = False
        End If

        ' 初期値設定
        With limsldPartial
            ' StopChangeEventを一時的に変更
            Dim stopChangeEvent As Boolean
            ' Change events are held off while limits and values are set, so the partial handlers
            ' do not adjust or store values during loading; the caller's setting is restored
            ' afterwards.
            stopChangeEvent = .StopChangeEvent
            .StopChangeEvent = True

            .MinValue = startYMin
            ' With no end maximum reported, the range collapses to the start minimum.
            If endYMax > 0 Then
                .MaxValue = endYMax
            Else
                .MaxValue = .MinValue
            End If

            ' For example, with range 0..1023, width 16, stored end 2000 and start 1015, the end
            ' becomes 1023 and the start is lowered to 1008.
            If yEnd > .MaxValue Then yEnd = .MaxValue
            If yEnd < .MinValue Then yEnd = .MinValue
            If yStart > yEnd - minPartialWidth + 1 Then yStart = yEnd - minPartialWidth + 1
            If yStart < .MinValue Then yStart = .MinValue

            .UppValue = .MaxValue       ' LowValue > UppValue となる場合を回避するため
            .LowValue = .MinValue
            .UppValue = yEnd
            .LowValue = yStart

            .StopChangeEvent = stopChangeEvent
        End With
    End Sub

    ''' <summary>
    ''' Same as LoadPartial, except that the capability string is read from "_partial" without a
    ''' camera suffix, while the stored start and end still use it.
    ''' </summary>
    Private Sub LoadPartialGigE()
        ' YENDの設定
        Dim yEnd As Double = parentForm.UnitDataN("endY" & strCameraNo)
        ' YSTRの設定
        Dim yStart As Double = parentForm.UnitDataN("startY" & strCameraNo)
        Dim camDataS As String = parentForm.UnitDataS("_partial")

        If camDataS <> "" Then
            Dim camBaseDataArray() As String = camDataS.Split("/".ToCharArray())
            Dim camBaseData1() As String = camBaseDataArray(3).Split(",".ToCharArray())
            Dim camBaseData2() As String = camBaseDataArray(4).Split(",".ToCharArray())
            ' カメラの接続状況を判定
            If camBaseData1(3) <> "0" And camBaseData1(3) <> "" Then
                startYMin = CInt(camBaseData1(1))
                startYMax = CInt(camBaseData1(2))
                endYMin = CInt(camBaseData2(1))
                endYMax = CInt(camBaseData2(2))
                minPartialWidth = CInt(camBaseDataArray(5))
                ' スモールチェンジは変わることがあるかもしれない
                limsldPartial.SmallChange = CDbl(camBaseData1(3))
                limsldPartial.Enabled = True
            Else
                limsldPartial.Enabled = False
            End If
        Else
            limsldPartial.Enabled = False
        End If

        ' 初期値設定
        With limsldPartial
            ' StopChangeEventを一時的に変更
            Dim stopChangeEvent As Boolean
            stopChangeEvent = .StopChangeEvent
            .StopChangeEvent = True

            .MinValue = startYMin
            If endYMax > 0 Then
                .MaxValue = endYMax
            Else
                .MaxValue = .MinValue
            End If

            If yEnd > .MaxValue Then yEnd = .MaxValue
            If yEnd < .MinValue Then yEnd = .MinValue
            If yStart > yEnd - minPartialWidth + 1 Then yStart = yEnd - minPartialWidth + 1
            If yStart < .MinValue Then yStart = .MinValue

            .UppValue = .MaxValue       ' LowValue > UppValue となる場合を回避するため
            .LowValue = .MinValue
            .UppValue = yEnd
            .LowValue = yStart

            .StopChangeEvent = stopChangeEvent
        End With
    End Sub

End Class
