<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CameraSettingControlDigital
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpCameraSetting = New FZ_CustomControl.GroupPanel
        Me.lblCameraGainTitle = New FZ_CustomControl.LabelEx
        Me.sldCameraGain = New FZ_CustomControl.SliderSet
        Me.grpShutterSpeed = New FZ_CustomControl.GroupPanel
        Me.lblShutterSpeedTitle = New FZ_CustomControl.LabelEx
        Me.cmbShutterSpeedNormal = New FZ_CustomControl.ComboBoxEx
        Me.lblNormalUnit2 = New FZ_CustomControl.LabelEx
        Me.rdoDirect = New FZ_CustomControl.RadioButtonEx
        Me.numShutterSpeedDirect = New FZ_CustomControl.NumericBox
        Me.rdoNormal = New FZ_CustomControl.RadioButtonEx
        Me.lblDirectUnit2 = New FZ_CustomControl.LabelEx
        Me.lblDirectSub = New FZ_CustomControl.LabelEx
        Me.grpFrameField = New FZ_CustomControl.GroupPanel
        Me.rdoField = New FZ_CustomControl.RadioButtonEx
        Me.rdoFrame = New FZ_CustomControl.RadioButtonEx
        Me.grpPartial = New FZ_CustomControl.GroupPanel
        Me.lblPartialEnd = New FZ_CustomControl.LabelEx
        Me.lblPartialStart = New FZ_CustomControl.LabelEx
        Me.limsldPartial = New FZ_CustomControl.LimitSlider
        Me.grpStrobeSetting = New FZ_CustomControl.GroupPanel
        Me.rdoPulseMinus = New FZ_CustomControl.RadioButtonEx
        Me.rdoPulsePlus = New FZ_CustomControl.RadioButtonEx
        Me.lblPulseWidthUnit = New FZ_CustomControl.LabelEx
        Me.lblPulseWidthValue = New FZ_CustomControl.LabelEx
        Me.lblStepDelayUnit = New FZ_CustomControl.LabelEx
        Me.lblStepDelayValue = New FZ_CustomControl.LabelEx
        Me.lblPulseWidth = New FZ_CustomControl.LabelEx
        Me.numPulseWidth = New FZ_CustomControl.NumericBox
        Me.lblStepDelay = New FZ_CustomControl.LabelEx
        Me.numStepDelay = New FZ_CustomControl.NumericBox
        Me.lblPulsePolarity = New FZ_CustomControl.LabelEx
        Me.grpCameraSetting.SuspendLayout()
        Me.grpShutterSpeed.SuspendLayout()
        Me.grpFrameField.SuspendLayout()
        Me.grpPartial.SuspendLayout()
        Me.grpStrobeSetting.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpCameraSetting
        '
        Me.grpCameraSetting.Controls.Add(Me.lblCameraGainTitle)
        Me.grpCameraSetting.Controls.Add(Me.sldCameraGain)
        Me.grpCameraSetting.Controls.Add(Me.grpShutterSpeed)
        Me.grpCameraSetting.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpCameraSetting.FrameWidth = 2
        Me.grpCameraSetting.Location = New System.Drawing.Point(0, 0)
        Me.grpCameraSetting.Name = "grpCameraSetting"
        Me.grpCameraSetting.Size = New System.Drawing.Size(341, 183)
        Me.grpCameraSetting.TabIndex = 3
        Me.grpCameraSetting.TextIdent = ""
        Me.grpCameraSetting.TitleColor = System.Drawing.SystemColors.WindowText
        Me.grpCameraSetting.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpCameraSetting.TitleText = "カメラ条件設定"
        Me.grpCameraSetting.TransparentBackground = True
        '
        'lblCameraGainTitle
        '
        Me.lblCameraGainTitle.DataIdent = ""
        Me.lblCameraGainTitle.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.lblCameraGainTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblCameraGainTitle.Location = New System.Drawing.Point(9, 105)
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
        'sldCameraGain
        '
        Me.sldCameraGain.DataIdent = ""
        Me.sldCameraGain.DataType = FZ_CustomControl.DATATYPE.TYPE_DOUBLE
        Me.sldCameraGain.DecimalDigits = 0
        Me.sldCameraGain.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.sldCameraGain.Interval = 100
        Me.sldCameraGain.LargeChange = 10
        Me.sldCameraGain.Location = New System.Drawing.Point(99, 109)
        Me.sldCameraGain.MaxValue = 230
        Me.sldCameraGain.Measurement = 0
        Me.sldCameraGain.MinValue = 0
        Me.sldCameraGain.Name = "sldCameraGain"
        Me.sldCameraGain.PushMargin = 500
        Me.sldCameraGain.RefreshWindow = Nothing
        Me.sldCameraGain.Size = New System.Drawing.Size(221, 70)
        Me.sldCameraGain.SliderStyle = FZ_CustomControl.ARRAYSTYLE.Right
        Me.sldCameraGain.SmallChange = 1
        Me.sldCameraGain.StopChangeEvent = True
        Me.sldCameraGain.TabIndex = 8
        Me.sldCameraGain.TabStop = False
        Me.sldCameraGain.TextIdent = "gain0"
        Me.sldCameraGain.TickFrequency = 10
        Me.sldCameraGain.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.sldCameraGain.Title = ""
        Me.sldCameraGain.TrackBarOnly = False
        Me.sldCameraGain.TransparentBackground = True
        Me.sldCameraGain.UnitNo = -1
        '
        'grpShutterSpeed
        '
        Me.grpShutterSpeed.Controls.Add(Me.lblShutterSpeedTitle)
        Me.grpShutterSpeed.Controls.Add(Me.cmbShutterSpeedNormal)
        Me.grpShutterSpeed.Controls.Add(Me.lblNormalUnit2)
        Me.grpShutterSpeed.Controls.Add(Me.rdoDirect)
        Me.grpShutterSpeed.Controls.Add(Me.numShutterSpeedDirect)
        Me.grpShutterSpeed.Controls.Add(Me.rdoNormal)
        Me.grpShutterSpeed.Controls.Add(Me.lblDirectUnit2)
        Me.grpShutterSpeed.Controls.Add(Me.lblDirectSub)
        Me.grpShutterSpeed.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpShutterSpeed.FrameWidth = 0
        Me.grpShutterSpeed.Location = New System.Drawing.Point(3, 21)
        Me.grpShutterSpeed.Name = "grpShutterSpeed"
        Me.grpShutterSpeed.Size = New System.Drawing.Size(332, 82)
        Me.grpShutterSpeed.TabIndex = 16
        Me.grpShutterSpeed.TextIdent = ""
        Me.grpShutterSpeed.TitleColor = System.Drawing.Color.Black
        Me.grpShutterSpeed.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpShutterSpeed.TitleText = ""
        Me.grpShutterSpeed.TransparentBackground = True
        '
        'lblShutterSpeedTitle
        '
        Me.lblShutterSpeedTitle.DataIdent = ""
        Me.lblShutterSpeedTitle.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.lblShutterSpeedTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblShutterSpeedTitle.Location = New System.Drawing.Point(3, 3)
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
        'cmbShutterSpeedNormal
        '
        Me.cmbShutterSpeedNormal.DataIdent = ""
        Me.cmbShutterSpeedNormal.DataType = FZ_CustomControl.DATATYPE.TYPE_DOUBLE
        Me.cmbShutterSpeedNormal.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbShutterSpeedNormal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cmbShutterSpeedNormal.Location = New System.Drawing.Point(204, 23)
        Me.cmbShutterSpeedNormal.Name = "cmbShutterSpeedNormal"
        Me.cmbShutterSpeedNormal.RefreshWindow = Nothing
        Me.cmbShutterSpeedNormal.Size = New System.Drawing.Size(110, 21)
        Me.cmbShutterSpeedNormal.TabIndex = 18
        Me.cmbShutterSpeedNormal.UnitNo = -1
        '
        'lblNormalUnit2
        '
        Me.lblNormalUnit2.DataIdent = ""
        Me.lblNormalUnit2.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.lblNormalUnit2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblNormalUnit2.Location = New System.Drawing.Point(316, 28)
        Me.lblNormalUnit2.Name = "lblNormalUnit2"
        Me.lblNormalUnit2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblNormalUnit2.RefreshWindow = Nothing
        Me.lblNormalUnit2.Size = New System.Drawing.Size(9, 17)
        Me.lblNormalUnit2.StopChangeEvent = True
        Me.lblNormalUnit2.TabIndex = 8
        Me.lblNormalUnit2.Text = "s"
        Me.lblNormalUnit2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNormalUnit2.TextIdent = ""
        Me.lblNormalUnit2.TransparentBackground = True
        Me.lblNormalUnit2.UnitNo = -1
        '
        'rdoDirect
        '
        Me.rdoDirect.DataIdent = ""
        Me.rdoDirect.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.rdoDirect.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.rdoDirect.Location = New System.Drawing.Point(21, 49)
        Me.rdoDirect.Name = "rdoDirect"
        Me.rdoDirect.RefreshWindow = Nothing
        Me.rdoDirect.Size = New System.Drawing.Size(117, 22)
        Me.rdoDirect.TabIndex = 17
        Me.rdoDirect.Text = "直接指定"
        Me.rdoDirect.TextIdent = ""
        Me.rdoDirect.TransparentBackground = True
        Me.rdoDirect.UnitNo = -1
        Me.rdoDirect.Value = 0
        '
        'numShutterSpeedDirect
        '
        Me.numShutterSpeedDirect.BackColor = System.Drawing.Color.White
        Me.numShutterSpeedDirect.DataIdent = ""
        Me.numShutterSpeedDirect.DataType = FZ_CustomControl.DATATYPE.TYPE_DOUBLE
        Me.numShutterSpeedDirect.DecimalDigits = 0
        Me.numShutterSpeedDirect.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numShutterSpeedDirect.ForeColor = System.Drawing.Color.Black
        Me.numShutterSpeedDirect.Location = New System.Drawing.Point(204, 49)
        Me.numShutterSpeedDirect.MaxValue = 50000
        Me.numShutterSpeedDirect.Measurement = 10
        Me.numShutterSpeedDirect.MinValue = 10
        Me.numShutterSpeedDirect.Name = "numShutterSpeedDirect"
        Me.numShutterSpeedDirect.RefreshWindow = Nothing
        Me.numShutterSpeedDirect.Size = New System.Drawing.Size(110, 20)
        Me.numShutterSpeedDirect.StopChangeEvent = True
        Me.numShutterSpeedDirect.TabIndex = 7
        Me.numShutterSpeedDirect.TextIdent = ""
        Me.numShutterSpeedDirect.TransparentBackground = False
        Me.numShutterSpeedDirect.UnitNo = -1
        Me.numShutterSpeedDirect.Value = 10
        '
        'rdoNormal
        '
        Me.rdoNormal.Checked = True
        Me.rdoNormal.DataIdent = ""
        Me.rdoNormal.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.rdoNormal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.rdoNormal.Location = New System.Drawing.Point(21, 23)
        Me.rdoNormal.Name = "rdoNormal"
        Me.rdoNormal.RefreshWindow = Nothing
        Me.rdoNormal.Size = New System.Drawing.Size(177, 22)
        Me.rdoNormal.TabIndex = 16
        Me.rdoNormal.Text = "標準値"
        Me.rdoNormal.TextIdent = ""
        Me.rdoNormal.TransparentBackground = True
        Me.rdoNormal.UnitNo = -1
        Me.rdoNormal.Value = 0
        '
        'lblDirectUnit2
        '
        Me.lblDirectUnit2.DataIdent = ""
        Me.lblDirectUnit2.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.lblDirectUnit2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDirectUnit2.Location = New System.Drawing.Point(316, 56)
        Me.lblDirectUnit2.Name = "lblDirectUnit2"
        Me.lblDirectUnit2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDirectUnit2.RefreshWindow = Nothing
        Me.lblDirectUnit2.Size = New System.Drawing.Size(9, 20)
        Me.lblDirectUnit2.StopChangeEvent = True
        Me.lblDirectUnit2.TabIndex = 13
        Me.lblDirectUnit2.Text = "s"
        Me.lblDirectUnit2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDirectUnit2.TextIdent = ""
        Me.lblDirectUnit2.TransparentBackground = True
        Me.lblDirectUnit2.UnitNo = -1
        '
        'lblDirectSub
        '
        Me.lblDirectSub.DataIdent = ""
        Me.lblDirectSub.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.lblDirectSub.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDirectSub.Location = New System.Drawing.Point(176, 54)
        Me.lblDirectSub.Name = "lblDirectSub"
        Me.lblDirectSub.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDirectSub.RefreshWindow = Nothing
        Me.lblDirectSub.Size = New System.Drawing.Size(20, 20)
        Me.lblDirectSub.StopChangeEvent = True
        Me.lblDirectSub.TabIndex = 14
        Me.lblDirectSub.Text = "1/"
        Me.lblDirectSub.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDirectSub.TextIdent = ""
        Me.lblDirectSub.TransparentBackground = True
        Me.lblDirectSub.UnitNo = -1
        '
        'grpFrameField
        '
        Me.grpFrameField.Controls.Add(Me.rdoField)
        Me.grpFrameField.Controls.Add(Me.rdoFrame)
        Me.grpFrameField.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpFrameField.FrameWidth = 2
        Me.grpFrameField.Location = New System.Drawing.Point(0, 189)
        Me.grpFrameField.Name = "grpFrameField"
        Me.grpFrameField.Size = New System.Drawing.Size(341, 74)
        Me.grpFrameField.TabIndex = 2
        Me.grpFrameField.TextIdent = ""
        Me.grpFrameField.TitleColor = System.Drawing.Color.Black
        Me.grpFrameField.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpFrameField.TitleText = "フレーム/フィールド"
        Me.grpFrameField.TransparentBackground = True
        '
        'rdoField
        '
        Me.rdoField.Checked = True
        Me.rdoField.DataIdent = ""
        Me.rdoField.DataType = FZ_CustomControl.DATATYPE.TYPE_INTEGER
        Me.rdoField.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.rdoField.Location = New System.Drawing.Point(199, 34)
        Me.rdoField.Name = "rdoField"
        Me.rdoField.RefreshWindow = Nothing
        Me.rdoField.Size = New System.Drawing.Size(92, 22)
        Me.rdoField.TabIndex = 19
        Me.rdoField.Text = "フィールド"
        Me.rdoField.TextIdent = ""
        Me.rdoField.TransparentBackground = True
        Me.rdoField.UnitNo = -1
        Me.rdoField.Value = 1
        '
        'rdoFrame
        '
        Me.rdoFrame.Checked = True
        Me.rdoFrame.DataIdent = ""
        Me.rdoFrame.DataType = FZ_CustomControl.DATATYPE.TYPE_INTEGER
        Me.rdoFrame.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.rdoFrame.Location = New System.Drawing.Point(15, 34)
        Me.rdoFrame.Name = "rdoFrame"
        Me.rdoFrame.RefreshWindow = Nothing
        Me.rdoFrame.Size = New System.Drawing.Size(84, 22)
        Me.rdoFrame.TabIndex = 18
        Me.rdoFrame.Text = "フレーム"
        Me.rdoFrame.TextIdent = ""
        Me.rdoFrame.TransparentBackground = True
        Me.rdoFrame.UnitNo = -1
        Me.rdoFrame.Value = 0
        '
        'grpPartial
        '
        Me.grpPartial.Controls.Add(Me.lblPartialEnd)
        Me.grpPartial.Controls.Add(Me.lblPartialStart)
        Me.grpPartial.Controls.Add(Me.limsldPartial)
        Me.grpPartial.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpPartial.FrameWidth = 2
        Me.grpPartial.Location = New System.Drawing.Point(0, 269)
        Me.grpPartial.Name = "grpPartial"
        Me.grpPartial.Size = New System.Drawing.Size(341, 126)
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
        Me.lblPartialEnd.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.lblPartialEnd.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblPartialEnd.Location = New System.Drawing.Point(9, 86)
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
        Me.lblPartialStart.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.lblPartialStart.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblPartialStart.Location = New System.Drawing.Point(9, 52)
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
        Me.limsldPartial.ArrayMode = FZ_CustomControl.ARRAYSTYLE.Left
        Me.limsldPartial.BackColor = System.Drawing.SystemColors.Window
        Me.limsldPartial.DataIdent = ""
        Me.limsldPartial.DataIdentLow = ""
        Me.limsldPartial.DataIdentUpp = ""
        Me.limsldPartial.DataType = FZ_CustomControl.DATATYPE.TYPE_DOUBLE
        Me.limsldPartial.DecimalDigits = 0
        Me.limsldPartial.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.limsldPartial.Interval = 100
        Me.limsldPartial.LargeChange = 10
        Me.limsldPartial.Location = New System.Drawing.Point(100, 27)
        Me.limsldPartial.LowValue = 0.0!
        Me.limsldPartial.MaxValue = 479
        Me.limsldPartial.MinValue = 0
        Me.limsldPartial.Name = "limsldPartial"
        Me.limsldPartial.PushMargin = 500
        Me.limsldPartial.RefreshWindow = Nothing
        Me.limsldPartial.Size = New System.Drawing.Size(221, 80)
        Me.limsldPartial.SliderPosReverse = True
        Me.limsldPartial.SliderStyle = FZ_CustomControl.ARRAYSTYLE.Left
        Me.limsldPartial.SmallChange = 2
        Me.limsldPartial.StopChangeEvent = True
        Me.limsldPartial.TabIndex = 46
        Me.limsldPartial.TextIdent = ""
        Me.limsldPartial.TickFrequency = 25
        Me.limsldPartial.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.limsldPartial.TransparentBackground = True
        Me.limsldPartial.UnitNo = -1
        Me.limsldPartial.UppValue = 479
        '
        'grpStrobeSetting
        '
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
        Me.grpStrobeSetting.Location = New System.Drawing.Point(0, 401)
        Me.grpStrobeSetting.Name = "grpStrobeSetting"
        Me.grpStrobeSetting.Size = New System.Drawing.Size(341, 178)
        Me.grpStrobeSetting.TabIndex = 0
        Me.grpStrobeSetting.TextIdent = ""
        Me.grpStrobeSetting.TitleColor = System.Drawing.SystemColors.WindowText
        Me.grpStrobeSetting.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpStrobeSetting.TitleText = "ストロボ設定"
        Me.grpStrobeSetting.TransparentBackground = True
        '
        'rdoPulseMinus
        '
        Me.rdoPulseMinus.Checked = True
        Me.rdoPulseMinus.DataIdent = "pulsePolarity0"
        Me.rdoPulseMinus.DataType = FZ_CustomControl.DATATYPE.TYPE_INTEGER
        Me.rdoPulseMinus.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.rdoPulseMinus.Location = New System.Drawing.Point(238, 140)
        Me.rdoPulseMinus.Name = "rdoPulseMinus"
        Me.rdoPulseMinus.RefreshWindow = Nothing
        Me.rdoPulseMinus.Size = New System.Drawing.Size(93, 22)
        Me.rdoPulseMinus.TabIndex = 29
        Me.rdoPulseMinus.Text = "負極性"
        Me.rdoPulseMinus.TextIdent = ""
        Me.rdoPulseMinus.TransparentBackground = True
        Me.rdoPulseMinus.UnitNo = -1
        Me.rdoPulseMinus.Value = 0
        '
        'rdoPulsePlus
        '
        Me.rdoPulsePlus.Checked = True
        Me.rdoPulsePlus.DataIdent = "pulsePolarity0"
        Me.rdoPulsePlus.DataType = FZ_CustomControl.DATATYPE.TYPE_INTEGER
        Me.rdoPulsePlus.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.rdoPulsePlus.Location = New System.Drawing.Point(142, 140)
        Me.rdoPulsePlus.Name = "rdoPulsePlus"
        Me.rdoPulsePlus.RefreshWindow = Nothing
        Me.rdoPulsePlus.Size = New System.Drawing.Size(90, 22)
        Me.rdoPulsePlus.TabIndex = 28
        Me.rdoPulsePlus.Text = "正極性"
        Me.rdoPulsePlus.TextIdent = ""
        Me.rdoPulsePlus.TransparentBackground = True
        Me.rdoPulsePlus.UnitNo = -1
        Me.rdoPulsePlus.Value = 1
        '
        'lblPulseWidthUnit
        '
        Me.lblPulseWidthUnit.DataIdent = ""
        Me.lblPulseWidthUnit.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.lblPulseWidthUnit.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblPulseWidthUnit.Location = New System.Drawing.Point(166, 106)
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
        Me.lblPulseWidthValue.DataIdent = ""
        Me.lblPulseWidthValue.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.lblPulseWidthValue.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblPulseWidthValue.Location = New System.Drawing.Point(107, 106)
        Me.lblPulseWidthValue.Name = "lblPulseWidthValue"
        Me.lblPulseWidthValue.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblPulseWidthValue.RefreshWindow = Nothing
        Me.lblPulseWidthValue.Size = New System.Drawing.Size(43, 16)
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
        Me.lblStepDelayUnit.DataIdent = ""
        Me.lblStepDelayUnit.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.lblStepDelayUnit.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblStepDelayUnit.Location = New System.Drawing.Point(168, 46)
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
        Me.lblStepDelayValue.DataIdent = ""
        Me.lblStepDelayValue.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.lblStepDelayValue.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblStepDelayValue.Location = New System.Drawing.Point(107, 46)
        Me.lblStepDelayValue.Name = "lblStepDelayValue"
        Me.lblStepDelayValue.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblStepDelayValue.RefreshWindow = Nothing
        Me.lblStepDelayValue.Size = New System.Drawing.Size(43, 16)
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
        Me.lblPulseWidth.DataIdent = ""
        Me.lblPulseWidth.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.lblPulseWidth.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblPulseWidth.Location = New System.Drawing.Point(9, 82)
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
        Me.numPulseWidth.BackColor = System.Drawing.Color.White
        Me.numPulseWidth.DataIdent = "pulseWidth0"
        Me.numPulseWidth.DataType = FZ_CustomControl.DATATYPE.TYPE_INTEGER
        Me.numPulseWidth.DecimalDigits = 0
        Me.numPulseWidth.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numPulseWidth.ForeColor = System.Drawing.Color.Black
        Me.numPulseWidth.Location = New System.Drawing.Point(239, 101)
        Me.numPulseWidth.MaxValue = 63
        Me.numPulseWidth.Measurement = 1
        Me.numPulseWidth.MinValue = 1
        Me.numPulseWidth.Name = "numPulseWidth"
        Me.numPulseWidth.RefreshWindow = Nothing
        Me.numPulseWidth.Size = New System.Drawing.Size(82, 20)
        Me.numPulseWidth.StopChangeEvent = True
        Me.numPulseWidth.TabIndex = 10
        Me.numPulseWidth.TextIdent = ""
        Me.numPulseWidth.TransparentBackground = False
        Me.numPulseWidth.UnitNo = -1
        Me.numPulseWidth.Value = 1
        '
        'lblStepDelay
        '
        Me.lblStepDelay.DataIdent = ""
        Me.lblStepDelay.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.lblStepDelay.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblStepDelay.Location = New System.Drawing.Point(9, 27)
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
        Me.numStepDelay.BackColor = System.Drawing.Color.White
        Me.numStepDelay.DataIdent = "strobeDelay0"
        Me.numStepDelay.DataType = FZ_CustomControl.DATATYPE.TYPE_INTEGER
        Me.numStepDelay.DecimalDigits = 0
        Me.numStepDelay.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numStepDelay.ForeColor = System.Drawing.Color.Black
        Me.numStepDelay.Location = New System.Drawing.Point(239, 47)
        Me.numStepDelay.MaxValue = 511
        Me.numStepDelay.Measurement = 0
        Me.numStepDelay.MinValue = 0
        Me.numStepDelay.Name = "numStepDelay"
        Me.numStepDelay.RefreshWindow = Nothing
        Me.numStepDelay.Size = New System.Drawing.Size(82, 20)
        Me.numStepDelay.StopChangeEvent = True
        Me.numStepDelay.TabIndex = 9
        Me.numStepDelay.TextIdent = ""
        Me.numStepDelay.TransparentBackground = False
        Me.numStepDelay.UnitNo = -1
        Me.numStepDelay.Value = 0
        '
        'lblPulsePolarity
        '
        Me.lblPulsePolarity.DataIdent = ""
        Me.lblPulsePolarity.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.lblPulsePolarity.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblPulsePolarity.Location = New System.Drawing.Point(9, 141)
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
        'CameraSettingControlDigital
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.grpStrobeSetting)
        Me.Controls.Add(Me.grpPartial)
        Me.Controls.Add(Me.grpFrameField)
        Me.Controls.Add(Me.grpCameraSetting)
        Me.Name = "CameraSettingControlDigital"
        Me.Size = New System.Drawing.Size(341, 580)
        Me.grpCameraSetting.ResumeLayout(False)
        Me.grpShutterSpeed.ResumeLayout(False)
        Me.grpFrameField.ResumeLayout(False)
        Me.grpPartial.ResumeLayout(False)
        Me.grpStrobeSetting.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpCameraSetting As FZ_CustomControl.GroupPanel
    Friend WithEvents lblCameraGainTitle As FZ_CustomControl.LabelEx
    Friend WithEvents cmbShutterSpeedNormal As FZ_CustomControl.ComboBoxEx
    Friend WithEvents rdoDirect As FZ_CustomControl.RadioButtonEx
    Friend WithEvents rdoNormal As FZ_CustomControl.RadioButtonEx
    Friend WithEvents lblDirectSub As FZ_CustomControl.LabelEx
    Friend WithEvents lblDirectUnit2 As FZ_CustomControl.LabelEx
    Friend WithEvents numShutterSpeedDirect As FZ_CustomControl.NumericBox
    Friend WithEvents lblNormalUnit2 As FZ_CustomControl.LabelEx
    Friend WithEvents lblShutterSpeedTitle As FZ_CustomControl.LabelEx
    Friend WithEvents sldCameraGain As FZ_CustomControl.SliderSet
    Friend WithEvents grpFrameField As FZ_CustomControl.GroupPanel
    Friend WithEvents rdoField As FZ_CustomControl.RadioButtonEx
    Friend WithEvents rdoFrame As FZ_CustomControl.RadioButtonEx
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
    Friend WithEvents grpShutterSpeed As FZ_CustomControl.GroupPanel

End Class
