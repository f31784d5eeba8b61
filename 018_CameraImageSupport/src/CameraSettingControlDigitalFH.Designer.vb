Imports FZ_CustomControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CameraSettingControlDigitalFH
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpCameraSetting = New FZ_CustomControl.GroupPanel()
        Me.rdoResetModeGlobalReset = New FZ_CustomControl.RadioButtonEx()
        Me.rdoResetModeRollingShutter = New FZ_CustomControl.RadioButtonEx()
        Me.lblResetModeTitle = New FZ_CustomControl.LabelEx()
        Me.chbMultiSlopeEnable = New FZ_CustomControl.CheckBoxEx()
        Me.lblMultiSlopeTitle = New FZ_CustomControl.LabelEx()
        Me.sldMultiSlope = New FZ_CustomControl.SliderSet()
        Me.lblMirrorImageTitle = New FZ_CustomControl.LabelEx()
        Me.chbMirrorImageLR = New FZ_CustomControl.CheckBoxEx()
        Me.chbMirrorImageUD = New FZ_CustomControl.CheckBoxEx()
        Me.lblCameraGainTitle = New FZ_CustomControl.LabelEx()
        Me.lblDirectUnit2 = New FZ_CustomControl.LabelEx()
        Me.numShutterSpeedDirect = New FZ_CustomControl.NumericBox()
        Me.lblShutterSpeedTitle = New FZ_CustomControl.LabelEx()
        Me.sldCameraGain = New FZ_CustomControl.SliderSet()
        Me.grpBinning = New FZ_CustomControl.GroupPanel()
        Me.rdoBinning2 = New FZ_CustomControl.RadioButtonEx()
        Me.rdoBinning1 = New FZ_CustomControl.RadioButtonEx()
        Me.grpPartial = New FZ_CustomControl.GroupPanel()
        Me.lblPartialEnd = New FZ_CustomControl.LabelEx()
        Me.lblPartialStart = New FZ_CustomControl.LabelEx()
        Me.limsldPartial = New FZ_CustomControl.LimitSlider()
        Me.grpStrobeSetting = New FZ_CustomControl.GroupPanel()
        Me.lblSTGOUTCameraNoWarning = New FZ_CustomControl.LabelEx()
        Me.cmbSTGOUTCameraNo = New FZ_CustomControl.ComboBoxEx()
        Me.lblSTGOUTCameraNo = New FZ_CustomControl.LabelEx()
        Me.rdoPulseMinus = New FZ_CustomControl.RadioButtonEx()
        Me.rdoPulsePlus = New FZ_CustomControl.RadioButtonEx()
        Me.lblPulseWidthUnit = New FZ_CustomControl.LabelEx()
        Me.lblPulseWidthValue = New FZ_CustomControl.LabelEx()
        Me.lblStepDelayUnit = New FZ_CustomControl.LabelEx()
        Me.lblStepDelayValue = New FZ_CustomControl.LabelEx()
        Me.lblPulseWidth = New FZ_CustomControl.LabelEx()
        Me.numPulseWidth = New FZ_CustomControl.NumericBox()
        Me.lblStepDelay = New FZ_CustomControl.LabelEx()
        Me.numStepDelay = New FZ_CustomControl.NumericBox()
        Me.lblPulsePolarity = New FZ_CustomControl.LabelEx()
        Me.grpCameraSetting.SuspendLayout()
        Me.grpBinning.SuspendLayout()
        Me.grpPartial.SuspendLayout()
        Me.grpStrobeSetting.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpCameraSetting
        '
        Me.grpCameraSetting.Controls.Add(Me.rdoResetModeGlobalReset)
        Me.grpCameraSetting.Controls.Add(Me.rdoResetModeRollingShutter)
        Me.grpCameraSetting.Controls.Add(Me.lblResetModeTitle)
        Me.grpCameraSetting.Controls.Add(Me.chbMultiSlopeEnable)
        Me.grpCameraSetting.Controls.Add(Me.lblMultiSlopeTitle)
        Me.grpCameraSetting.Controls.Add(Me.sldMultiSlope)
        Me.grpCameraSetting.Controls.Add(Me.lblMirrorImageTitle)
        Me.grpCameraSetting.Controls.Add(Me.chbMirrorImageLR)
        Me.grpCameraSetting.Controls.Add(Me.chbMirrorImageUD)
        Me.grpCameraSetting.Controls.Add(Me.lblCameraGainTitle)
        Me.grpCameraSetting.Controls.Add(Me.lblDirectUnit2)
        Me.grpCameraSetting.Controls.Add(Me.numShutterSpeedDirect)
        Me.grpCameraSetting.Controls.Add(Me.lblShutterSpeedTitle)
        Me.grpCameraSetting.Controls.Add(Me.sldCameraGain)
        Me.grpCameraSetting.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpCameraSetting.FrameWidth = 2
        Me.grpCameraSetting.Location = New System.Drawing.Point(0, 0)
        Me.grpCameraSetting.Name = "grpCameraSetting"
        Me.grpCameraSetting.Size = New System.Drawing.Size(341, 247)
        Me.grpCameraSetting.TabIndex = 3
        Me.grpCameraSetting.TextIdent = ""
        Me.grpCameraSetting.TitleColor = System.Drawing.SystemColors.WindowText
        Me.grpCameraSetting.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpCameraSetting.TitleText = "カメラ条件設定"
        Me.grpCameraSetting.TransparentBackground = True
        '
        'rdoResetModeGlobalReset
        '
        Me.rdoResetModeGlobalReset.Checked = True
        Me.rdoResetModeGlobalReset.DataIdent = ""
        Me.rdoResetModeGlobalReset.DataType = FZ_CustomControl.DATATYPE.VALUE
        Me.rdoResetModeGlobalReset.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.rdoResetModeGlobalReset.Location = New System.Drawing.Point(176, 215)
        Me.rdoResetModeGlobalReset.Name = "rdoResetModeGlobalReset"
        Me.rdoResetModeGlobalReset.RefreshWindow = Nothing
        Me.rdoResetModeGlobalReset.Size = New System.Drawing.Size(155, 22)
        Me.rdoResetModeGlobalReset.TabIndex = 46
        Me.rdoResetModeGlobalReset.TabStop = True
        Me.rdoResetModeGlobalReset.Text = "グローバルリセット"
        Me.rdoResetModeGlobalReset.TextIdent = ""
        Me.rdoResetModeGlobalReset.TransparentBackground = True
        Me.rdoResetModeGlobalReset.UnitNo = -1
        Me.rdoResetModeGlobalReset.Value = 1
        '
        'rdoResetModeRollingShutter
        '
        Me.rdoResetModeRollingShutter.Checked = True
        Me.rdoResetModeRollingShutter.DataIdent = ""
        Me.rdoResetModeRollingShutter.DataType = FZ_CustomControl.DATATYPE.VALUE
        Me.rdoResetModeRollingShutter.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.rdoResetModeRollingShutter.Location = New System.Drawing.Point(15, 215)
        Me.rdoResetModeRollingShutter.Name = "rdoResetModeRollingShutter"
        Me.rdoResetModeRollingShutter.RefreshWindow = Nothing
        Me.rdoResetModeRollingShutter.Size = New System.Drawing.Size(155, 22)
        Me.rdoResetModeRollingShutter.TabIndex = 45
        Me.rdoResetModeRollingShutter.TabStop = True
        Me.rdoResetModeRollingShutter.Text = "ローリングシャッタ"
        Me.rdoResetModeRollingShutter.TextIdent = ""
        Me.rdoResetModeRollingShutter.TransparentBackground = True
        Me.rdoResetModeRollingShutter.UnitNo = -1
        Me.rdoResetModeRollingShutter.Value = 0
        '
        'lblResetModeTitle
        '
        Me.lblResetModeTitle.DataIdent = ""
        Me.lblResetModeTitle.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblResetModeTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblResetModeTitle.Location = New System.Drawing.Point(9, 196)
        Me.lblResetModeTitle.Name = "lblResetModeTitle"
        Me.lblResetModeTitle.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblResetModeTitle.RefreshWindow = Nothing
        Me.lblResetModeTitle.Size = New System.Drawing.Size(126, 18)
        Me.lblResetModeTitle.StopChangeEvent = True
        Me.lblResetModeTitle.TabIndex = 44
        Me.lblResetModeTitle.Text = "リセットモード："
        Me.lblResetModeTitle.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblResetModeTitle.TextIdent = ""
        Me.lblResetModeTitle.TransparentBackground = True
        Me.lblResetModeTitle.UnitNo = -1
        '
        'chbMultiSlopeEnable
        '
        Me.chbMultiSlopeEnable.Checked = True
        Me.chbMultiSlopeEnable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbMultiSlopeEnable.DataIdent = ""
        Me.chbMultiSlopeEnable.DataType = FZ_CustomControl.DATATYPE.BITDATA
        Me.chbMultiSlopeEnable.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.chbMultiSlopeEnable.Location = New System.Drawing.Point(125, 134)
        Me.chbMultiSlopeEnable.Name = "chbMultiSlopeEnable"
        Me.chbMultiSlopeEnable.RefreshWindow = Nothing
        Me.chbMultiSlopeEnable.Size = New System.Drawing.Size(86, 20)
        Me.chbMultiSlopeEnable.TabIndex = 43
        Me.chbMultiSlopeEnable.Text = "有効"
        Me.chbMultiSlopeEnable.TextIdent = ""
        Me.chbMultiSlopeEnable.UnitNo = -1
        Me.chbMultiSlopeEnable.ValueOff = 0
        Me.chbMultiSlopeEnable.ValueOn = 1
        '
        'lblMultiSlopeTitle
        '
        Me.lblMultiSlopeTitle.DataIdent = ""
        Me.lblMultiSlopeTitle.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblMultiSlopeTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblMultiSlopeTitle.Location = New System.Drawing.Point(9, 136)
        Me.lblMultiSlopeTitle.Name = "lblMultiSlopeTitle"
        Me.lblMultiSlopeTitle.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMultiSlopeTitle.RefreshWindow = Nothing
        Me.lblMultiSlopeTitle.Size = New System.Drawing.Size(114, 25)
        Me.lblMultiSlopeTitle.StopChangeEvent = True
        Me.lblMultiSlopeTitle.TabIndex = 41
        Me.lblMultiSlopeTitle.Text = "マルチスロープ ："
        Me.lblMultiSlopeTitle.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMultiSlopeTitle.TextIdent = ""
        Me.lblMultiSlopeTitle.TransparentBackground = True
        Me.lblMultiSlopeTitle.UnitNo = -1
        '
        'sldMultiSlope
        '
        Me.sldMultiSlope.DataIdent = ""
        Me.sldMultiSlope.DataType = FZ_CustomControl.DATATYPE.BITDATA
        Me.sldMultiSlope.DecimalDigits = 0
        Me.sldMultiSlope.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.sldMultiSlope.Interval = 100
        Me.sldMultiSlope.LargeChange = 10.0R
        Me.sldMultiSlope.Location = New System.Drawing.Point(123, 134)
        Me.sldMultiSlope.MaxValue = 230.0R
        Me.sldMultiSlope.Measurement = 0.0R
        Me.sldMultiSlope.MinValue = 0.0R
        Me.sldMultiSlope.Name = "sldMultiSlope"
        Me.sldMultiSlope.PushMargin = 500
        Me.sldMultiSlope.RefreshWindow = Nothing
        Me.sldMultiSlope.Size = New System.Drawing.Size(190, 70)
        Me.sldMultiSlope.SliderStyle = FZ_CustomControl.ARRAYSTYLE.Down
        Me.sldMultiSlope.SmallChange = 1.0R
        Me.sldMultiSlope.StopChangeEvent = True
        Me.sldMultiSlope.TabIndex = 42
        Me.sldMultiSlope.TabStop = False
        Me.sldMultiSlope.TextIdent = "gain0"
        Me.sldMultiSlope.TickFrequency = 10.0R
        Me.sldMultiSlope.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.sldMultiSlope.Title = ""
        Me.sldMultiSlope.TrackBarOnly = False
        Me.sldMultiSlope.TransparentBackground = True
        Me.sldMultiSlope.UnitNo = -1
        '
        'lblMirrorImageTitle
        '
        Me.lblMirrorImageTitle.DataIdent = ""
        Me.lblMirrorImageTitle.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblMirrorImageTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblMirrorImageTitle.Location = New System.Drawing.Point(9, 113)
        Me.lblMirrorImageTitle.Name = "lblMirrorImageTitle"
        Me.lblMirrorImageTitle.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMirrorImageTitle.RefreshWindow = Nothing
        Me.lblMirrorImageTitle.Size = New System.Drawing.Size(135, 20)
        Me.lblMirrorImageTitle.StopChangeEvent = True
        Me.lblMirrorImageTitle.TabIndex = 40
        Me.lblMirrorImageTitle.Text = "鏡像変換："
        Me.lblMirrorImageTitle.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMirrorImageTitle.TextIdent = ""
        Me.lblMirrorImageTitle.TransparentBackground = True
        Me.lblMirrorImageTitle.UnitNo = -1
        '
        'chbMirrorImageLR
        '
        Me.chbMirrorImageLR.Checked = True
        Me.chbMirrorImageLR.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbMirrorImageLR.DataIdent = ""
        Me.chbMirrorImageLR.DataType = FZ_CustomControl.DATATYPE.VALUE
        Me.chbMirrorImageLR.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.chbMirrorImageLR.Location = New System.Drawing.Point(231, 112)
        Me.chbMirrorImageLR.Name = "chbMirrorImageLR"
        Me.chbMirrorImageLR.RefreshWindow = Nothing
        Me.chbMirrorImageLR.Size = New System.Drawing.Size(79, 20)
        Me.chbMirrorImageLR.TabIndex = 39
        Me.chbMirrorImageLR.Text = "左右"
        Me.chbMirrorImageLR.TextIdent = ""
        Me.chbMirrorImageLR.UnitNo = -1
        Me.chbMirrorImageLR.ValueOff = 0
        Me.chbMirrorImageLR.ValueOn = 1
        '
        'chbMirrorImageUD
        '
        Me.chbMirrorImageUD.Checked = True
        Me.chbMirrorImageUD.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbMirrorImageUD.DataIdent = ""
        Me.chbMirrorImageUD.DataType = FZ_CustomControl.DATATYPE.VALUE
        Me.chbMirrorImageUD.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.chbMirrorImageUD.Location = New System.Drawing.Point(150, 112)
        Me.chbMirrorImageUD.Name = "chbMirrorImageUD"
        Me.chbMirrorImageUD.RefreshWindow = Nothing
        Me.chbMirrorImageUD.Size = New System.Drawing.Size(79, 20)
        Me.chbMirrorImageUD.TabIndex = 38
        Me.chbMirrorImageUD.Text = "上下"
        Me.chbMirrorImageUD.TextIdent = ""
        Me.chbMirrorImageUD.UnitNo = -1
        Me.chbMirrorImageUD.ValueOff = 0
        Me.chbMirrorImageUD.ValueOn = 1
        '
        'lblCameraGainTitle
        '
        Me.lblCameraGainTitle.DataIdent = ""
        Me.lblCameraGainTitle.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblCameraGainTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblCameraGainTitle.Location = New System.Drawing.Point(9, 46)
        Me.lblCameraGainTitle.Name = "lblCameraGainTitle"
        Me.lblCameraGainTitle.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCameraGainTitle.RefreshWindow = Nothing
        Me.lblCameraGainTitle.Size = New System.Drawing.Size(183, 25)
        Me.lblCameraGainTitle.StopChangeEvent = True
        Me.lblCameraGainTitle.TabIndex = 15
        Me.lblCameraGainTitle.Text = "カメラゲイン："
        Me.lblCameraGainTitle.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCameraGainTitle.TextIdent = ""
        Me.lblCameraGainTitle.TransparentBackground = True
        Me.lblCameraGainTitle.UnitNo = -1
        '
        'lblDirectUnit2
        '
        Me.lblDirectUnit2.DataIdent = ""
        Me.lblDirectUnit2.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblDirectUnit2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDirectUnit2.Location = New System.Drawing.Point(313, 23)
        Me.lblDirectUnit2.Name = "lblDirectUnit2"
        Me.lblDirectUnit2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDirectUnit2.RefreshWindow = Nothing
        Me.lblDirectUnit2.Size = New System.Drawing.Size(24, 20)
        Me.lblDirectUnit2.StopChangeEvent = True
        Me.lblDirectUnit2.TabIndex = 13
        Me.lblDirectUnit2.Text = "μs"
        Me.lblDirectUnit2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDirectUnit2.TextIdent = ""
        Me.lblDirectUnit2.TransparentBackground = True
        Me.lblDirectUnit2.UnitNo = -1
        '
        'numShutterSpeedDirect
        '
        Me.numShutterSpeedDirect.BackColor = System.Drawing.Color.White
        Me.numShutterSpeedDirect.DataIdent = ""
        Me.numShutterSpeedDirect.DataType = FZ_CustomControl.DATATYPE.BITDATA
        Me.numShutterSpeedDirect.DecimalDigits = 0
        Me.numShutterSpeedDirect.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numShutterSpeedDirect.ForeColor = System.Drawing.Color.Black
        Me.numShutterSpeedDirect.Location = New System.Drawing.Point(218, 21)
        Me.numShutterSpeedDirect.MaxValue = 50000.0R
        Me.numShutterSpeedDirect.Measurement = 10.0R
        Me.numShutterSpeedDirect.MinValue = 10.0R
        Me.numShutterSpeedDirect.Name = "numShutterSpeedDirect"
        Me.numShutterSpeedDirect.RefreshWindow = Nothing
        Me.numShutterSpeedDirect.Size = New System.Drawing.Size(95, 20)
        Me.numShutterSpeedDirect.StopChangeEvent = True
        Me.numShutterSpeedDirect.TabIndex = 7
        Me.numShutterSpeedDirect.TextIdent = ""
        Me.numShutterSpeedDirect.TransparentBackground = False
        Me.numShutterSpeedDirect.UnitNo = -1
        Me.numShutterSpeedDirect.Value = 10.0R
        '
        'lblShutterSpeedTitle
        '
        Me.lblShutterSpeedTitle.DataIdent = ""
        Me.lblShutterSpeedTitle.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblShutterSpeedTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblShutterSpeedTitle.Location = New System.Drawing.Point(9, 23)
        Me.lblShutterSpeedTitle.Name = "lblShutterSpeedTitle"
        Me.lblShutterSpeedTitle.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblShutterSpeedTitle.RefreshWindow = Nothing
        Me.lblShutterSpeedTitle.Size = New System.Drawing.Size(135, 20)
        Me.lblShutterSpeedTitle.StopChangeEvent = True
        Me.lblShutterSpeedTitle.TabIndex = 0
        Me.lblShutterSpeedTitle.Text = "シャッタスピード："
        Me.lblShutterSpeedTitle.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblShutterSpeedTitle.TextIdent = ""
        Me.lblShutterSpeedTitle.TransparentBackground = True
        Me.lblShutterSpeedTitle.UnitNo = -1
        '
        'sldCameraGain
        '
        Me.sldCameraGain.DataIdent = ""
        Me.sldCameraGain.DataType = FZ_CustomControl.DATATYPE.BITDATA
        Me.sldCameraGain.DecimalDigits = 0
        Me.sldCameraGain.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.sldCameraGain.Interval = 100
        Me.sldCameraGain.LargeChange = 10.0R
        Me.sldCameraGain.Location = New System.Drawing.Point(123, 47)
        Me.sldCameraGain.MaxValue = 230.0R
        Me.sldCameraGain.Measurement = 0.0R
        Me.sldCameraGain.MinValue = 0.0R
        Me.sldCameraGain.Name = "sldCameraGain"
        Me.sldCameraGain.PushMargin = 500
        Me.sldCameraGain.RefreshWindow = Nothing
        Me.sldCameraGain.Size = New System.Drawing.Size(190, 70)
        Me.sldCameraGain.SliderStyle = FZ_CustomControl.ARRAYSTYLE.Down
        Me.sldCameraGain.SmallChange = 1.0R
        Me.sldCameraGain.StopChangeEvent = True
        Me.sldCameraGain.TabIndex = 8
        Me.sldCameraGain.TabStop = False
        Me.sldCameraGain.TextIdent = "gain0"
        Me.sldCameraGain.TickFrequency = 10.0R
        Me.sldCameraGain.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.sldCameraGain.Title = ""
        Me.sldCameraGain.TrackBarOnly = False
        Me.sldCameraGain.TransparentBackground = True
        Me.sldCameraGain.UnitNo = -1
        '
        'grpBinning
        '
        Me.grpBinning.Controls.Add(Me.rdoBinning2)
        Me.grpBinning.Controls.Add(Me.rdoBinning1)
        Me.grpBinning.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpBinning.FrameWidth = 2
        Me.grpBinning.Location = New System.Drawing.Point(0, 253)
        Me.grpBinning.Name = "grpBinning"
        Me.grpBinning.Size = New System.Drawing.Size(341, 53)
        Me.grpBinning.TabIndex = 2
        Me.grpBinning.TextIdent = ""
        Me.grpBinning.TitleColor = System.Drawing.Color.Black
        Me.grpBinning.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpBinning.TitleText = "フレーム/フィールド"
        Me.grpBinning.TransparentBackground = True
        '
        'rdoBinning2
        '
        Me.rdoBinning2.Checked = True
        Me.rdoBinning2.DataIdent = ""
        Me.rdoBinning2.DataType = FZ_CustomControl.DATATYPE.VALUE
        Me.rdoBinning2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.rdoBinning2.Location = New System.Drawing.Point(199, 22)
        Me.rdoBinning2.Name = "rdoBinning2"
        Me.rdoBinning2.RefreshWindow = Nothing
        Me.rdoBinning2.Size = New System.Drawing.Size(92, 22)
        Me.rdoBinning2.TabIndex = 19
        Me.rdoBinning2.TabStop = True
        Me.rdoBinning2.Text = "フィールド"
        Me.rdoBinning2.TextIdent = ""
        Me.rdoBinning2.TransparentBackground = True
        Me.rdoBinning2.UnitNo = -1
        Me.rdoBinning2.Value = 1
        '
        'rdoBinning1
        '
        Me.rdoBinning1.Checked = True
        Me.rdoBinning1.DataIdent = ""
        Me.rdoBinning1.DataType = FZ_CustomControl.DATATYPE.VALUE
        Me.rdoBinning1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.rdoBinning1.Location = New System.Drawing.Point(15, 22)
        Me.rdoBinning1.Name = "rdoBinning1"
        Me.rdoBinning1.RefreshWindow = Nothing
        Me.rdoBinning1.Size = New System.Drawing.Size(84, 22)
        Me.rdoBinning1.TabIndex = 18
        Me.rdoBinning1.TabStop = True
        Me.rdoBinning1.Text = "フレーム"
        Me.rdoBinning1.TextIdent = ""
        Me.rdoBinning1.TransparentBackground = True
        Me.rdoBinning1.UnitNo = -1
        Me.rdoBinning1.Value = 0
        '
        'grpPartial
        '
        Me.grpPartial.Controls.Add(Me.lblPartialEnd)
        Me.grpPartial.Controls.Add(Me.lblPartialStart)
        Me.grpPartial.Controls.Add(Me.limsldPartial)
        Me.grpPartial.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpPartial.FrameWidth = 2
        Me.grpPartial.Location = New System.Drawing.Point(0, 312)
        Me.grpPartial.Name = "grpPartial"
        Me.grpPartial.Size = New System.Drawing.Size(341, 117)
        Me.grpPartial.TabIndex = 1
        Me.grpPartial.TextIdent = ""
        Me.grpPartial.TitleColor = System.Drawing.SystemColors.WindowText
        Me.grpPartial.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpPartial.TitleText = "部分取り込み設定"
        Me.grpPartial.TransparentBackground = True
        '
        'lblPartialEnd
        '
        Me.lblPartialEnd.DataIdent = ""
        Me.lblPartialEnd.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblPartialEnd.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblPartialEnd.Location = New System.Drawing.Point(9, 84)
        Me.lblPartialEnd.Name = "lblPartialEnd"
        Me.lblPartialEnd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblPartialEnd.RefreshWindow = Nothing
        Me.lblPartialEnd.Size = New System.Drawing.Size(85, 20)
        Me.lblPartialEnd.StopChangeEvent = True
        Me.lblPartialEnd.TabIndex = 48
        Me.lblPartialEnd.Text = "終了ライン ："
        Me.lblPartialEnd.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPartialEnd.TextIdent = ""
        Me.lblPartialEnd.TransparentBackground = True
        Me.lblPartialEnd.UnitNo = -1
        '
        'lblPartialStart
        '
        Me.lblPartialStart.DataIdent = ""
        Me.lblPartialStart.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblPartialStart.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblPartialStart.Location = New System.Drawing.Point(9, 50)
        Me.lblPartialStart.Name = "lblPartialStart"
        Me.lblPartialStart.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblPartialStart.RefreshWindow = Nothing
        Me.lblPartialStart.Size = New System.Drawing.Size(85, 20)
        Me.lblPartialStart.StopChangeEvent = True
        Me.lblPartialStart.TabIndex = 47
        Me.lblPartialStart.Text = "開始ライン ："
        Me.lblPartialStart.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPartialStart.TextIdent = ""
        Me.lblPartialStart.TransparentBackground = True
        Me.lblPartialStart.UnitNo = -1
        '
        'limsldPartial
        '
        Me.limsldPartial.ArrayMode = FZ_CustomControl.ARRAYSTYLE.Up
        Me.limsldPartial.BackColor = System.Drawing.SystemColors.Window
        Me.limsldPartial.DataIdent = ""
        Me.limsldPartial.DataIdentLow = ""
        Me.limsldPartial.DataIdentUpp = ""
        Me.limsldPartial.DataType = FZ_CustomControl.DATATYPE.BITDATA
        Me.limsldPartial.DecimalDigits = 0
        Me.limsldPartial.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.limsldPartial.Interval = 100
        Me.limsldPartial.LargeChange = 10.0R
        Me.limsldPartial.Location = New System.Drawing.Point(100, 25)
        Me.limsldPartial.LowValue = 0.0R
        Me.limsldPartial.MaxValue = 479.0R
        Me.limsldPartial.MinValue = 0.0R
        Me.limsldPartial.Name = "limsldPartial"
        Me.limsldPartial.PushMargin = 500
        Me.limsldPartial.RefreshWindow = Nothing
        Me.limsldPartial.Size = New System.Drawing.Size(221, 80)
        Me.limsldPartial.SliderPosReverse = True
        Me.limsldPartial.SliderStyle = FZ_CustomControl.ARRAYSTYLE.Up
        Me.limsldPartial.SmallChange = 2.0R
        Me.limsldPartial.StopChangeEvent = True
        Me.limsldPartial.TabIndex = 46
        Me.limsldPartial.TextIdent = ""
        Me.limsldPartial.TickFrequency = 25.0R
        Me.limsldPartial.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.limsldPartial.TransparentBackground = True
        Me.limsldPartial.UnitNo = -1
        Me.limsldPartial.UppValue = 479.0R
        '
        'grpStrobeSetting
        '
        Me.grpStrobeSetting.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpStrobeSetting.Controls.Add(Me.lblSTGOUTCameraNoWarning)
        Me.grpStrobeSetting.Controls.Add(Me.cmbSTGOUTCameraNo)
        Me.grpStrobeSetting.Controls.Add(Me.lblSTGOUTCameraNo)
        Me.grpStrobeSetting.Controls.Add(Me.rdoPulseMinus)
        Me.grpStrobeSetting.Controls.Add(Me.rdoPulsePlus)
        Me.grpStrobeSetting.Controls.Add(Me.lblPulseWidthUnit)
        Me.grpStrobeSetting.Controls.Add(Me.lblPulseWidthValue)
        Me.grpStrobeSetting.Controls.Add(Me.lblStepDelayUnit)
        Me.grpStrobeSetting.Controls.Add(Me.lblStepDelayValue)
        Me.grpStrobeSetting.Controls.Add(Me.lblPulseWidth)
        Me.grpStrobeSetting.Controls.Add(Me.numPulseWidth)
        Me.grpStrobeSetting.Controls.Add(Me.lblStepDelay)
        Me.grpStrobeSetting.Controls.Add(Me.numStepDelay)
        Me.grpStrobeSetting.Controls.Add(Me.lblPulsePolarity)
        Me.grpStrobeSetting.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpStrobeSetting.FrameWidth = 2
        Me.grpStrobeSetting.Location = New System.Drawing.Point(0, 435)
        Me.grpStrobeSetting.Name = "grpStrobeSetting"
        Me.grpStrobeSetting.Size = New System.Drawing.Size(341, 216)
        Me.grpStrobeSetting.TabIndex = 0
        Me.grpStrobeSetting.TextIdent = ""
        Me.grpStrobeSetting.TitleColor = System.Drawing.SystemColors.WindowText
        Me.grpStrobeSetting.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpStrobeSetting.TitleText = "ストロボ設定"
        Me.grpStrobeSetting.TransparentBackground = True
        '
        'lblSTGOUTCameraNoWarning
        '
        Me.lblSTGOUTCameraNoWarning.DataIdent = ""
        Me.lblSTGOUTCameraNoWarning.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblSTGOUTCameraNoWarning.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblSTGOUTCameraNoWarning.Location = New System.Drawing.Point(9, 69)
        Me.lblSTGOUTCameraNoWarning.Name = "lblSTGOUTCameraNoWarning"
        Me.lblSTGOUTCameraNoWarning.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSTGOUTCameraNoWarning.RefreshWindow = Nothing
        Me.lblSTGOUTCameraNoWarning.Size = New System.Drawing.Size(312, 20)
        Me.lblSTGOUTCameraNoWarning.StopChangeEvent = True
        Me.lblSTGOUTCameraNoWarning.TabIndex = 32
        Me.lblSTGOUTCameraNoWarning.Text = "FHセンサコントローラでのみ有効です。"
        Me.lblSTGOUTCameraNoWarning.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblSTGOUTCameraNoWarning.TextIdent = ""
        Me.lblSTGOUTCameraNoWarning.TransparentBackground = True
        Me.lblSTGOUTCameraNoWarning.UnitNo = -1
        '
        'cmbSTGOUTCameraNo
        '
        Me.cmbSTGOUTCameraNo.DataIdent = "stgoutSelect"
        Me.cmbSTGOUTCameraNo.DataType = FZ_CustomControl.DATATYPE.BITDATA
        Me.cmbSTGOUTCameraNo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbSTGOUTCameraNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cmbSTGOUTCameraNo.Location = New System.Drawing.Point(96, 41)
        Me.cmbSTGOUTCameraNo.Name = "cmbSTGOUTCameraNo"
        Me.cmbSTGOUTCameraNo.RefreshWindow = Nothing
        Me.cmbSTGOUTCameraNo.Size = New System.Drawing.Size(225, 21)
        Me.cmbSTGOUTCameraNo.TabIndex = 31
        Me.cmbSTGOUTCameraNo.UnitNo = -1
        '
        'lblSTGOUTCameraNo
        '
        Me.lblSTGOUTCameraNo.DataIdent = ""
        Me.lblSTGOUTCameraNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblSTGOUTCameraNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblSTGOUTCameraNo.Location = New System.Drawing.Point(9, 25)
        Me.lblSTGOUTCameraNo.Name = "lblSTGOUTCameraNo"
        Me.lblSTGOUTCameraNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSTGOUTCameraNo.RefreshWindow = Nothing
        Me.lblSTGOUTCameraNo.Size = New System.Drawing.Size(126, 20)
        Me.lblSTGOUTCameraNo.StopChangeEvent = True
        Me.lblSTGOUTCameraNo.TabIndex = 30
        Me.lblSTGOUTCameraNo.Text = "STGOUT選択 :"
        Me.lblSTGOUTCameraNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSTGOUTCameraNo.TextIdent = ""
        Me.lblSTGOUTCameraNo.TransparentBackground = True
        Me.lblSTGOUTCameraNo.UnitNo = -1
        '
        'rdoPulseMinus
        '
        Me.rdoPulseMinus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rdoPulseMinus.Checked = True
        Me.rdoPulseMinus.DataIdent = "pulsePolarity0"
        Me.rdoPulseMinus.DataType = FZ_CustomControl.DATATYPE.VALUE
        Me.rdoPulseMinus.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.rdoPulseMinus.Location = New System.Drawing.Point(238, 185)
        Me.rdoPulseMinus.Name = "rdoPulseMinus"
        Me.rdoPulseMinus.RefreshWindow = Nothing
        Me.rdoPulseMinus.Size = New System.Drawing.Size(93, 22)
        Me.rdoPulseMinus.TabIndex = 29
        Me.rdoPulseMinus.TabStop = True
        Me.rdoPulseMinus.Text = "負極性"
        Me.rdoPulseMinus.TextIdent = ""
        Me.rdoPulseMinus.TransparentBackground = True
        Me.rdoPulseMinus.UnitNo = -1
        Me.rdoPulseMinus.Value = 0
        '
        'rdoPulsePlus
        '
        Me.rdoPulsePlus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.rdoPulsePlus.Checked = True
        Me.rdoPulsePlus.DataIdent = "pulsePolarity0"
        Me.rdoPulsePlus.DataType = FZ_CustomControl.DATATYPE.VALUE
        Me.rdoPulsePlus.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.rdoPulsePlus.Location = New System.Drawing.Point(142, 185)
        Me.rdoPulsePlus.Name = "rdoPulsePlus"
        Me.rdoPulsePlus.RefreshWindow = Nothing
        Me.rdoPulsePlus.Size = New System.Drawing.Size(90, 22)
        Me.rdoPulsePlus.TabIndex = 28
        Me.rdoPulsePlus.TabStop = True
        Me.rdoPulsePlus.Text = "正極性"
        Me.rdoPulsePlus.TextIdent = ""
        Me.rdoPulsePlus.TransparentBackground = True
        Me.rdoPulsePlus.UnitNo = -1
        Me.rdoPulsePlus.Value = 1
        '
        'lblPulseWidthUnit
        '
        Me.lblPulseWidthUnit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPulseWidthUnit.DataIdent = ""
        Me.lblPulseWidthUnit.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblPulseWidthUnit.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblPulseWidthUnit.Location = New System.Drawing.Point(173, 162)
        Me.lblPulseWidthUnit.Name = "lblPulseWidthUnit"
        Me.lblPulseWidthUnit.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblPulseWidthUnit.RefreshWindow = Nothing
        Me.lblPulseWidthUnit.Size = New System.Drawing.Size(33, 13)
        Me.lblPulseWidthUnit.StopChangeEvent = True
        Me.lblPulseWidthUnit.TabIndex = 27
        Me.lblPulseWidthUnit.Text = "μs"
        Me.lblPulseWidthUnit.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPulseWidthUnit.TextIdent = ""
        Me.lblPulseWidthUnit.TransparentBackground = True
        Me.lblPulseWidthUnit.UnitNo = -1
        '
        'lblPulseWidthValue
        '
        Me.lblPulseWidthValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPulseWidthValue.DataIdent = ""
        Me.lblPulseWidthValue.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblPulseWidthValue.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblPulseWidthValue.Location = New System.Drawing.Point(112, 162)
        Me.lblPulseWidthValue.Name = "lblPulseWidthValue"
        Me.lblPulseWidthValue.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblPulseWidthValue.RefreshWindow = Nothing
        Me.lblPulseWidthValue.Size = New System.Drawing.Size(55, 16)
        Me.lblPulseWidthValue.StopChangeEvent = True
        Me.lblPulseWidthValue.TabIndex = 26
        Me.lblPulseWidthValue.Text = "10000"
        Me.lblPulseWidthValue.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPulseWidthValue.TextIdent = ""
        Me.lblPulseWidthValue.TransparentBackground = True
        Me.lblPulseWidthValue.UnitNo = -1
        '
        'lblStepDelayUnit
        '
        Me.lblStepDelayUnit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblStepDelayUnit.DataIdent = ""
        Me.lblStepDelayUnit.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblStepDelayUnit.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblStepDelayUnit.Location = New System.Drawing.Point(173, 128)
        Me.lblStepDelayUnit.Name = "lblStepDelayUnit"
        Me.lblStepDelayUnit.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblStepDelayUnit.RefreshWindow = Nothing
        Me.lblStepDelayUnit.Size = New System.Drawing.Size(33, 13)
        Me.lblStepDelayUnit.StopChangeEvent = True
        Me.lblStepDelayUnit.TabIndex = 23
        Me.lblStepDelayUnit.Text = "μs"
        Me.lblStepDelayUnit.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblStepDelayUnit.TextIdent = ""
        Me.lblStepDelayUnit.TransparentBackground = True
        Me.lblStepDelayUnit.UnitNo = -1
        '
        'lblStepDelayValue
        '
        Me.lblStepDelayValue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblStepDelayValue.DataIdent = ""
        Me.lblStepDelayValue.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblStepDelayValue.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblStepDelayValue.Location = New System.Drawing.Point(112, 128)
        Me.lblStepDelayValue.Name = "lblStepDelayValue"
        Me.lblStepDelayValue.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblStepDelayValue.RefreshWindow = Nothing
        Me.lblStepDelayValue.Size = New System.Drawing.Size(55, 16)
        Me.lblStepDelayValue.StopChangeEvent = True
        Me.lblStepDelayValue.TabIndex = 22
        Me.lblStepDelayValue.Text = "10000"
        Me.lblStepDelayValue.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblStepDelayValue.TextIdent = ""
        Me.lblStepDelayValue.TransparentBackground = True
        Me.lblStepDelayValue.UnitNo = -1
        '
        'lblPulseWidth
        '
        Me.lblPulseWidth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPulseWidth.DataIdent = ""
        Me.lblPulseWidth.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblPulseWidth.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblPulseWidth.Location = New System.Drawing.Point(9, 147)
        Me.lblPulseWidth.Name = "lblPulseWidth"
        Me.lblPulseWidth.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblPulseWidth.RefreshWindow = Nothing
        Me.lblPulseWidth.Size = New System.Drawing.Size(126, 18)
        Me.lblPulseWidth.StopChangeEvent = True
        Me.lblPulseWidth.TabIndex = 19
        Me.lblPulseWidth.Text = "STGOUTパルス幅："
        Me.lblPulseWidth.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPulseWidth.TextIdent = ""
        Me.lblPulseWidth.TransparentBackground = True
        Me.lblPulseWidth.UnitNo = -1
        '
        'numPulseWidth
        '
        Me.numPulseWidth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.numPulseWidth.BackColor = System.Drawing.Color.White
        Me.numPulseWidth.DataIdent = "pulseWidth0"
        Me.numPulseWidth.DataType = FZ_CustomControl.DATATYPE.VALUE
        Me.numPulseWidth.DecimalDigits = 0
        Me.numPulseWidth.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numPulseWidth.ForeColor = System.Drawing.Color.Black
        Me.numPulseWidth.Location = New System.Drawing.Point(239, 163)
        Me.numPulseWidth.MaxValue = 63.0R
        Me.numPulseWidth.Measurement = 1.0R
        Me.numPulseWidth.MinValue = 0.0R
        Me.numPulseWidth.Name = "numPulseWidth"
        Me.numPulseWidth.RefreshWindow = Nothing
        Me.numPulseWidth.Size = New System.Drawing.Size(82, 20)
        Me.numPulseWidth.StopChangeEvent = True
        Me.numPulseWidth.TabIndex = 10
        Me.numPulseWidth.TextIdent = ""
        Me.numPulseWidth.TransparentBackground = False
        Me.numPulseWidth.UnitNo = -1
        Me.numPulseWidth.Value = 1.0R
        '
        'lblStepDelay
        '
        Me.lblStepDelay.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblStepDelay.DataIdent = ""
        Me.lblStepDelay.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblStepDelay.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblStepDelay.Location = New System.Drawing.Point(9, 108)
        Me.lblStepDelay.Name = "lblStepDelay"
        Me.lblStepDelay.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblStepDelay.RefreshWindow = Nothing
        Me.lblStepDelay.Size = New System.Drawing.Size(300, 20)
        Me.lblStepDelay.StopChangeEvent = True
        Me.lblStepDelay.TabIndex = 17
        Me.lblStepDelay.Text = "STEP - STGOUT間ディレイ："
        Me.lblStepDelay.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblStepDelay.TextIdent = ""
        Me.lblStepDelay.TransparentBackground = True
        Me.lblStepDelay.UnitNo = -1
        '
        'numStepDelay
        '
        Me.numStepDelay.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.numStepDelay.BackColor = System.Drawing.Color.White
        Me.numStepDelay.DataIdent = "strobeDelay0"
        Me.numStepDelay.DataType = FZ_CustomControl.DATATYPE.VALUE
        Me.numStepDelay.DecimalDigits = 0
        Me.numStepDelay.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numStepDelay.ForeColor = System.Drawing.Color.Black
        Me.numStepDelay.Location = New System.Drawing.Point(239, 128)
        Me.numStepDelay.MaxValue = 511.0R
        Me.numStepDelay.Measurement = 0.0R
        Me.numStepDelay.MinValue = 0.0R
        Me.numStepDelay.Name = "numStepDelay"
        Me.numStepDelay.RefreshWindow = Nothing
        Me.numStepDelay.Size = New System.Drawing.Size(82, 20)
        Me.numStepDelay.StopChangeEvent = True
        Me.numStepDelay.TabIndex = 9
        Me.numStepDelay.TextIdent = ""
        Me.numStepDelay.TransparentBackground = False
        Me.numStepDelay.UnitNo = -1
        Me.numStepDelay.Value = 0.0R
        '
        'lblPulsePolarity
        '
        Me.lblPulsePolarity.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPulsePolarity.DataIdent = ""
        Me.lblPulsePolarity.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblPulsePolarity.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblPulsePolarity.Location = New System.Drawing.Point(9, 186)
        Me.lblPulsePolarity.Name = "lblPulsePolarity"
        Me.lblPulsePolarity.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblPulsePolarity.RefreshWindow = Nothing
        Me.lblPulsePolarity.Size = New System.Drawing.Size(126, 18)
        Me.lblPulsePolarity.StopChangeEvent = True
        Me.lblPulsePolarity.TabIndex = 5
        Me.lblPulsePolarity.Text = "STGOUTパルス極性："
        Me.lblPulsePolarity.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPulsePolarity.TextIdent = ""
        Me.lblPulsePolarity.TransparentBackground = True
        Me.lblPulsePolarity.UnitNo = -1
        '
        'CameraSettingControlDigitalFH
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.grpStrobeSetting)
        Me.Controls.Add(Me.grpPartial)
        Me.Controls.Add(Me.grpBinning)
        Me.Controls.Add(Me.grpCameraSetting)
        Me.Name = "CameraSettingControlDigitalFH"
        Me.Size = New System.Drawing.Size(341, 569)
        Me.grpCameraSetting.ResumeLayout(False)
        Me.grpBinning.ResumeLayout(False)
        Me.grpPartial.ResumeLayout(False)
        Me.grpStrobeSetting.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpCameraSetting As FZ_CustomControl.GroupPanel
    Friend WithEvents lblCameraGainTitle As FZ_CustomControl.LabelEx
    Friend WithEvents lblDirectUnit2 As FZ_CustomControl.LabelEx
    Friend WithEvents numShutterSpeedDirect As FZ_CustomControl.NumericBox
    Friend WithEvents lblShutterSpeedTitle As FZ_CustomControl.LabelEx
    Friend WithEvents sldCameraGain As FZ_CustomControl.SliderSet
    Friend WithEvents grpBinning As FZ_CustomControl.GroupPanel
    Friend WithEvents rdoBinning2 As FZ_CustomControl.RadioButtonEx
    Friend WithEvents rdoBinning1 As FZ_CustomControl.RadioButtonEx
    Friend WithEvents grpPartial As FZ_CustomControl.GroupPanel
    Friend WithEvents lblPartialEnd As FZ_CustomControl.LabelEx
    Friend WithEvents lblPartialStart As FZ_CustomControl.LabelEx
    Friend WithEvents limsldPartial As FZ_CustomControl.LimitSlider
    Friend WithEvents grpStrobeSetting As FZ_CustomControl.GroupPanel
    Friend WithEvents rdoPulseMinus As FZ_CustomControl.RadioButtonEx
    Friend WithEvents rdoPulsePlus As FZ_CustomControl.RadioButtonEx
    Friend WithEvents lblPulseWidthUnit As FZ_CustomControl.LabelEx
    Friend WithEvents lblPulseWidthValue As FZ_CustomControl.LabelEx
    Friend WithEvents lblStepDelayUnit As FZ_CustomControl.LabelEx
    Friend WithEvents lblStepDelayValue As FZ_CustomControl.LabelEx
    Friend WithEvents lblPulseWidth As FZ_CustomControl.LabelEx
    Friend WithEvents numPulseWidth As FZ_CustomControl.NumericBox
    Friend WithEvents lblStepDelay As FZ_CustomControl.LabelEx
    Friend WithEvents numStepDelay As FZ_CustomControl.NumericBox
    Friend WithEvents lblPulsePolarity As FZ_CustomControl.LabelEx
    Friend WithEvents chbMirrorImageUD As FZ_CustomControl.CheckBoxEx
    Friend WithEvents chbMirrorImageLR As FZ_CustomControl.CheckBoxEx
    Friend WithEvents lblMirrorImageTitle As FZ_CustomControl.LabelEx
    Friend WithEvents lblMultiSlopeTitle As FZ_CustomControl.LabelEx
    Friend WithEvents sldMultiSlope As FZ_CustomControl.SliderSet
    Friend WithEvents chbMultiSlopeEnable As FZ_CustomControl.CheckBoxEx
    Friend WithEvents rdoResetModeGlobalReset As FZ_CustomControl.RadioButtonEx
    Friend WithEvents rdoResetModeRollingShutter As FZ_CustomControl.RadioButtonEx
    Friend WithEvents lblResetModeTitle As FZ_CustomControl.LabelEx
    Friend WithEvents lblSTGOUTCameraNo As FZ_CustomControl.LabelEx
    Friend WithEvents cmbSTGOUTCameraNo As FZ_CustomControl.ComboBoxEx
    Friend WithEvents lblSTGOUTCameraNoWarning As FZ_CustomControl.LabelEx
End Class
