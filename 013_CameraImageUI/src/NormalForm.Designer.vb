Partial Class NormalForm
    Inherits ProcItemForm.ProcItemForm

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NormalForm))
        Me.tcNormal = New System.Windows.Forms.TabControl()
        Me.tabMenu1 = New System.Windows.Forms.TabPage()
        Me.tcNormal2 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ckGainSetting = New FZ_CustomControl.CheckBoxEx()
        Me.lblGainWarnMsg = New FZ_CustomControl.LabelEx()
        Me.zoomMain = New FZ_CustomControl.ZoomBrowser()
        Me.imgMain = New FZ_CustomControl.SetupImageWindow()
        Me.btnHelp = New FZ_CustomControl.ImageButton()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.grpLenSet3 = New FZ_CustomControl.GroupPanel()
        Me.lblDensityComment2 = New FZ_CustomControl.LabelEx()
        Me.lblDensityComment1 = New FZ_CustomControl.LabelEx()
        Me.lblIrisDensity = New FZ_CustomControl.LabelEx()
        Me.sldDensity = New FZ_CustomControl.SliderSet()
        Me.lblAdjustArea = New FZ_CustomControl.LabelEx()
        Me.lblAreaComment2 = New FZ_CustomControl.LabelEx()
        Me.lblAreaComment1 = New FZ_CustomControl.LabelEx()
        Me.btnAreaSet = New FZ_CustomControl.ImageButton()
        Me.grppnlImageSetC = New FZ_CustomControl.GroupPanel()
        Me.lbcLineBright = New CameraImageSupport.LineBrightControl()
        Me.ctrlLightSetting = New CameraImageSupport.LightSettingControl()
        Me.grpLenSet2 = New FZ_CustomControl.GroupPanel()
        Me.btnAutoSetFocusC = New FZ_CustomControl.ImageButton()
        Me.sldFocus = New FZ_CustomControl.SliderSet()
        Me.btnAutoSetAilisC = New FZ_CustomControl.ImageButton()
        Me.sldAilis = New FZ_CustomControl.SliderSet()
        Me.sldZoom = New FZ_CustomControl.SliderSet()
        Me.grppnlFigureSetC = New FZ_CustomControl.GroupPanel()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.grppnlImageSetI = New FZ_CustomControl.GroupPanel()
        Me.GroupPanel9 = New FZ_CustomControl.GroupPanel()
        Me.btnWhiteAutoSet = New FZ_CustomControl.ImageButton()
        Me.sldBlue = New FZ_CustomControl.SliderSet()
        Me.sldGleen = New FZ_CustomControl.SliderSet()
        Me.sldRed = New FZ_CustomControl.SliderSet()
        Me.lblAutoSetting = New FZ_CustomControl.LabelEx()
        Me.grppnlFigureSetI = New FZ_CustomControl.GroupPanel()
        Me.figSetArea = New FZ_CustomControl.FigureSetControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.grpDispImage = New FZ_CustomControl.GroupPanel()
        Me.RadioButton1 = New FZ_CustomControl.RadioButtonEx()
        Me.rdoSru = New FZ_CustomControl.RadioButtonEx()
        Me.FileDialog1 = New FZ_CustomControl.FileDialog()
        Me.grpCalib = New FZ_CustomControl.GroupPanel()
        Me.lblSiya = New FZ_CustomControl.LabelEx()
        Me.lblCalibFVal = New FZ_CustomControl.LabelEx()
        Me.lblCalibEVal = New FZ_CustomControl.LabelEx()
        Me.lblCalibDVal = New FZ_CustomControl.LabelEx()
        Me.lblCalibCVal = New FZ_CustomControl.LabelEx()
        Me.lblCalibBVal = New FZ_CustomControl.LabelEx()
        Me.lblCalibAVal = New FZ_CustomControl.LabelEx()
        Me.cmbUnitSelect = New System.Windows.Forms.ComboBox()
        Me.LabelEx1 = New FZ_CustomControl.LabelEx()
        Me.lblF = New FZ_CustomControl.LabelEx()
        Me.lblE = New FZ_CustomControl.LabelEx()
        Me.lblD = New FZ_CustomControl.LabelEx()
        Me.lblC = New FZ_CustomControl.LabelEx()
        Me.lblB = New FZ_CustomControl.LabelEx()
        Me.lblA = New FZ_CustomControl.LabelEx()
        Me.grpPointSet = New FZ_CustomControl.GroupPanel()
        Me.btnRegion = New FZ_CustomControl.ImageButton()
        Me.btnSampling = New FZ_CustomControl.ImageButton()
        Me.btnModel = New FZ_CustomControl.ImageButton()
        Me.lstPointSet = New System.Windows.Forms.ListView()
        Me.cmbOriginPoint = New FZ_CustomControl.ComboBoxEx()
        Me.cmbPoint = New FZ_CustomControl.ComboBoxEx()
        Me.btnEdit = New FZ_CustomControl.ImageButton()
        Me.btnMakeCalib = New FZ_CustomControl.ImageButton()
        Me.btnDelete = New FZ_CustomControl.ImageButton()
        Me.numBai = New FZ_CustomControl.NumericBox()
        Me.lblBai = New FZ_CustomControl.LabelEx()
        Me.lblOriginPoint = New FZ_CustomControl.LabelEx()
        Me.lblPintMemo = New FZ_CustomControl.LabelEx()
        Me.lblPoint = New FZ_CustomControl.LabelEx()
        Me.GroupPanel6 = New FZ_CustomControl.GroupPanel()
        Me.rdoVal = New FZ_CustomControl.RadioButtonEx()
        Me.rdoPoint = New FZ_CustomControl.RadioButtonEx()
        Me.rdoSampling = New FZ_CustomControl.RadioButtonEx()
        Me.tsbNormal2 = New FZ_CustomControl.TabSwitchButtons()
        Me.tabMenu2 = New System.Windows.Forms.TabPage()
        Me.TabMenu3 = New System.Windows.Forms.TabPage()
        Me.TabMenu4 = New System.Windows.Forms.TabPage()
        Me.TabMenu5 = New System.Windows.Forms.TabPage()
        Me.grpCameraModelSet = New FZ_CustomControl.GroupPanel()
        Me.lblCameraModelSelectWarnMsg = New FZ_CustomControl.LabelEx()
        Me.ctlCameraModelSelect3 = New CameraImageSupport.CameraModelSelectBox()
        Me.ctlCameraModelSelect2 = New CameraImageSupport.CameraModelSelectBox()
        Me.ctlCameraModelSelect1 = New CameraImageSupport.CameraModelSelectBox()
        Me.ctlCameraModelSelect0 = New CameraImageSupport.CameraModelSelectBox()
        Me.grpTransferImage = New FZ_CustomControl.GroupPanel()
        Me.chkTransferImg0 = New FZ_CustomControl.CheckBoxEx()
        Me.chkTransferImg3 = New FZ_CustomControl.CheckBoxEx()
        Me.chkTransferImg2 = New FZ_CustomControl.CheckBoxEx()
        Me.chkTransferImg1 = New FZ_CustomControl.CheckBoxEx()
        Me.grpSelectSet = New FZ_CustomControl.GroupPanel()
        Me.cmbCameraNo = New FZ_CustomControl.ComboBoxEx()
        Me.lblCameraNo = New FZ_CustomControl.LabelEx()
        Me.btnCancel = New FZ_CustomControl.ImageButton()
        Me.btnOK = New FZ_CustomControl.ImageButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.tsbNormal = New FZ_CustomControl.TabSwitchButtons()
        Me.ImageButton1 = New FZ_CustomControl.ImageButton()
        Me.ImageButton2 = New FZ_CustomControl.ImageButton()
        Me.ImageButton3 = New FZ_CustomControl.ImageButton()
        Me.tmrWhiteBalance = New System.Windows.Forms.Timer(Me.components)
        Me.TimerCamParaCheck = New System.Windows.Forms.Timer(Me.components)
        Me.tcNormal.SuspendLayout()
        Me.tabMenu1.SuspendLayout()
        Me.tcNormal2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.grpLenSet3.SuspendLayout()
        Me.grppnlImageSetC.SuspendLayout()
        Me.grpLenSet2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.grppnlImageSetI.SuspendLayout()
        Me.GroupPanel9.SuspendLayout()
        Me.grppnlFigureSetI.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.grpDispImage.SuspendLayout()
        Me.grpCalib.SuspendLayout()
        Me.grpPointSet.SuspendLayout()
        Me.GroupPanel6.SuspendLayout()
        Me.TabMenu5.SuspendLayout()
        Me.grpCameraModelSet.SuspendLayout()
        Me.grpTransferImage.SuspendLayout()
        Me.grpSelectSet.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcNormal
        '
        Me.tcNormal.Controls.Add(Me.tabMenu1)
        Me.tcNormal.Controls.Add(Me.tabMenu2)
        Me.tcNormal.Controls.Add(Me.TabMenu3)
        Me.tcNormal.Controls.Add(Me.TabMenu4)
        Me.tcNormal.Controls.Add(Me.TabMenu5)
        Me.tcNormal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.tcNormal.Location = New System.Drawing.Point(-1, 0)
        Me.tcNormal.Name = "tcNormal"
        Me.tcNormal.SelectedIndex = 0
        Me.tcNormal.Size = New System.Drawing.Size(1024, 743)
        Me.tcNormal.TabIndex = 2
        '
        'tabMenu1
        '
        Me.tabMenu1.Controls.Add(Me.tcNormal2)
        Me.tabMenu1.Controls.Add(Me.tsbNormal2)
        Me.tabMenu1.Location = New System.Drawing.Point(4, 23)
        Me.tabMenu1.Name = "tabMenu1"
        Me.tabMenu1.Size = New System.Drawing.Size(1016, 716)
        Me.tabMenu1.TabIndex = 0
        Me.tabMenu1.Text = "カメラ0"
        '
        'tcNormal2
        '
        Me.tcNormal2.Controls.Add(Me.TabPage1)
        Me.tcNormal2.Controls.Add(Me.TabPage3)
        Me.tcNormal2.Controls.Add(Me.TabPage4)
        Me.tcNormal2.Controls.Add(Me.TabPage5)
        Me.tcNormal2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.tcNormal2.Location = New System.Drawing.Point(-5, 7)
        Me.tcNormal2.Name = "tcNormal2"
        Me.tcNormal2.SelectedIndex = 0
        Me.tcNormal2.Size = New System.Drawing.Size(1024, 714)
        Me.tcNormal2.TabIndex = 40
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ckGainSetting)
        Me.TabPage1.Controls.Add(Me.lblGainWarnMsg)
        Me.TabPage1.Controls.Add(Me.zoomMain)
        Me.TabPage1.Controls.Add(Me.btnHelp)
        Me.TabPage1.Controls.Add(Me.imgMain)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1016, 687)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Tag = ""
        Me.TabPage1.Text = "カメラ設定 "
        '
        'ckGainSetting
        '
        Me.ckGainSetting.DataIdent = ""
        Me.ckGainSetting.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.ckGainSetting.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.ckGainSetting.Location = New System.Drawing.Point(13, 526)
        Me.ckGainSetting.Name = "ckGainSetting"
        Me.ckGainSetting.RefreshWindow = Nothing
        Me.ckGainSetting.Size = New System.Drawing.Size(341, 22)
        Me.ckGainSetting.TabIndex = 47
        Me.ckGainSetting.Text = "ゲイン設定可否"
        Me.ckGainSetting.TextIdent = ""
        Me.ckGainSetting.UnitNo = -1
        Me.ckGainSetting.ValueOff = 0
        Me.ckGainSetting.ValueOn = 1
        Me.ckGainSetting.Visible = False
        '
        'lblGainWarnMsg
        '
        Me.lblGainWarnMsg.DataIdent = ""
        Me.lblGainWarnMsg.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.lblGainWarnMsg.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblGainWarnMsg.Location = New System.Drawing.Point(13, 553)
        Me.lblGainWarnMsg.Name = "lblGainWarnMsg"
        Me.lblGainWarnMsg.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblGainWarnMsg.RefreshWindow = Nothing
        Me.lblGainWarnMsg.Size = New System.Drawing.Size(341, 50)
        Me.lblGainWarnMsg.StopChangeEvent = True
        Me.lblGainWarnMsg.TabIndex = 46
        Me.lblGainWarnMsg.Text = "(ゲイン設定の警告文)"
        Me.lblGainWarnMsg.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblGainWarnMsg.TextIdent = ""
        Me.lblGainWarnMsg.TransparentBackground = True
        Me.lblGainWarnMsg.UnitNo = -1
        Me.lblGainWarnMsg.Visible = False
        '
        'zoomMain
        '
        Me.zoomMain.DataIdent = ""
        Me.zoomMain.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.zoomMain.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.zoomMain.ImageWindow = Me.imgMain
        Me.zoomMain.Location = New System.Drawing.Point(373, 500)
        Me.zoomMain.Name = "zoomMain"
        Me.zoomMain.RefreshWindow = Nothing
        Me.zoomMain.Size = New System.Drawing.Size(290, 130)
        Me.zoomMain.StopChangeEvent = True
        Me.zoomMain.TabIndex = 43
        Me.zoomMain.TextIdent = ""
        Me.zoomMain.TransparentBackground = True
        Me.zoomMain.UnitNo = -1
        '
        'imgMain
        '
        Me.imgMain.BackColor = System.Drawing.Color.Black
        Me.imgMain.DrawColor = System.Drawing.Color.Green
        Me.imgMain.DrawWidth = 2
        Me.imgMain.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.imgMain.FrameColor = System.Drawing.Color.LightBlue
        Me.imgMain.FrameVisible = False
        Me.imgMain.FrameWidth = CType(2, UInteger)
        Me.imgMain.Image = Nothing
        Me.imgMain.ImageGraphic = Nothing
        Me.imgMain.Location = New System.Drawing.Point(368, 5)
        Me.imgMain.magnification = 1.0R
        Me.imgMain.Name = "imgMain"
        Me.imgMain.origin = New System.Drawing.Point(0, 0)
        Me.imgMain.Size = New System.Drawing.Size(640, 480)
        Me.imgMain.subNo = 0
        Me.imgMain.TabIndex = 11
        Me.imgMain.throughDisp = False
        Me.imgMain.TransparentBackground = True
        Me.imgMain.unitNo = -1
        Me.imgMain.ZoomPosX = 0
        Me.imgMain.ZoomPosY = 0
        Me.imgMain.ZoomRate = 100.0R
        '
        'btnHelp
        '
        Me.btnHelp.BorderColor = System.Drawing.Color.Empty
        Me.btnHelp.ButtonStyle = FZ_CustomControl.ButtonStyle.DefaultStyle
        Me.btnHelp.DataIdent = ""
        Me.btnHelp.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.btnHelp.DropDownMenu = Nothing
        Me.btnHelp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnHelp.Icon = Nothing
        Me.btnHelp.IconDisabled = Nothing
        Me.btnHelp.ImageDisabled = Nothing
        Me.btnHelp.ImageEnabledOFF = Nothing
        Me.btnHelp.ImageEnabledON = Nothing
        Me.btnHelp.Location = New System.Drawing.Point(3, 645)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.RefreshWindow = Nothing
        Me.btnHelp.Size = New System.Drawing.Size(80, 40)
        Me.btnHelp.StopChangeEvent = True
        Me.btnHelp.TabIndex = 40
        Me.btnHelp.Text = "ヘルプ"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHelp.TextIdent = ""
        Me.btnHelp.TransparentBackground = False
        Me.btnHelp.UnitNo = -1
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.grpLenSet3)
        Me.TabPage3.Controls.Add(Me.grppnlImageSetC)
        Me.TabPage3.Controls.Add(Me.grppnlFigureSetC)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1016, 687)
        Me.TabPage3.TabIndex = 1
        Me.TabPage3.Text = "画像調整設定"
        '
        'grpLenSet3
        '
        Me.grpLenSet3.Controls.Add(Me.lblDensityComment1)
        Me.grpLenSet3.Controls.Add(Me.lblIrisDensity)
        Me.grpLenSet3.Controls.Add(Me.sldDensity)
        Me.grpLenSet3.Controls.Add(Me.lblAdjustArea)
        Me.grpLenSet3.Controls.Add(Me.lblAreaComment2)
        Me.grpLenSet3.Controls.Add(Me.lblAreaComment1)
        Me.grpLenSet3.Controls.Add(Me.btnAreaSet)
        Me.grpLenSet3.Controls.Add(Me.lblDensityComment2)
        Me.grpLenSet3.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpLenSet3.FrameWidth = 2
        Me.grpLenSet3.Location = New System.Drawing.Point(674, 488)
        Me.grpLenSet3.Name = "grpLenSet3"
        Me.grpLenSet3.Size = New System.Drawing.Size(339, 160)
        Me.grpLenSet3.TabIndex = 0
        Me.grpLenSet3.TextIdent = ""
        Me.grpLenSet3.TitleColor = System.Drawing.SystemColors.WindowText
        Me.grpLenSet3.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpLenSet3.TitleText = "カメラ共通設定"
        Me.grpLenSet3.TransparentBackground = False
        '
        'lblDensityComment2
        '
        Me.lblDensityComment2.DataIdent = ""
        Me.lblDensityComment2.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.lblDensityComment2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDensityComment2.Location = New System.Drawing.Point(15, 130)
        Me.lblDensityComment2.Name = "lblDensityComment2"
        Me.lblDensityComment2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDensityComment2.RefreshWindow = Nothing
        Me.lblDensityComment2.Size = New System.Drawing.Size(318, 18)
        Me.lblDensityComment2.StopChangeEvent = True
        Me.lblDensityComment2.TabIndex = 30
        Me.lblDensityComment2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDensityComment2.TextIdent = ""
        Me.lblDensityComment2.TransparentBackground = True
        Me.lblDensityComment2.UnitNo = -1
        '
        'lblDensityComment1
        '
        Me.lblDensityComment1.DataIdent = ""
        Me.lblDensityComment1.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.lblDensityComment1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDensityComment1.Location = New System.Drawing.Point(15, 133)
        Me.lblDensityComment1.Name = "lblDensityComment1"
        Me.lblDensityComment1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDensityComment1.RefreshWindow = Nothing
        Me.lblDensityComment1.Size = New System.Drawing.Size(318, 18)
        Me.lblDensityComment1.StopChangeEvent = True
        Me.lblDensityComment1.TabIndex = 19
        Me.lblDensityComment1.Text = "自動設定の結果が暗いとき数値を大きくします。"
        Me.lblDensityComment1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDensityComment1.TextIdent = ""
        Me.lblDensityComment1.TransparentBackground = True
        Me.lblDensityComment1.UnitNo = -1
        '
        'lblIrisDensity
        '
        Me.lblIrisDensity.DataIdent = ""
        Me.lblIrisDensity.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.lblIrisDensity.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblIrisDensity.Location = New System.Drawing.Point(6, 101)
        Me.lblIrisDensity.Name = "lblIrisDensity"
        Me.lblIrisDensity.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblIrisDensity.RefreshWindow = Nothing
        Me.lblIrisDensity.Size = New System.Drawing.Size(130, 18)
        Me.lblIrisDensity.StopChangeEvent = True
        Me.lblIrisDensity.TabIndex = 28
        Me.lblIrisDensity.Text = "アイリス基準濃度 :"
        Me.lblIrisDensity.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblIrisDensity.TextIdent = ""
        Me.lblIrisDensity.TransparentBackground = True
        Me.lblIrisDensity.UnitNo = -1
        '
        'sldDensity
        '
        Me.sldDensity.DataIdent = "irisDensity"
        Me.sldDensity.DataType = FZ_CustomControl.DATATYPE.CHAR_1
        Me.sldDensity.DecimalDigits = 0
        Me.sldDensity.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.sldDensity.Interval = 100
        Me.sldDensity.LargeChange = 10.0R
        Me.sldDensity.Location = New System.Drawing.Point(58, 96)
        Me.sldDensity.MaxValue = 255.0R
        Me.sldDensity.Measurement = 0.0R
        Me.sldDensity.MinValue = 0.0R
        Me.sldDensity.Name = "sldDensity"
        Me.sldDensity.PushMargin = 500
        Me.sldDensity.RefreshWindow = Nothing
        Me.sldDensity.Size = New System.Drawing.Size(271, 45)
        Me.sldDensity.SliderStyle = FZ_CustomControl.ARRAYSTYLE.HORIZONTAL
        Me.sldDensity.SmallChange = 1.0R
        Me.sldDensity.StopChangeEvent = True
        Me.sldDensity.TabIndex = 23
        Me.sldDensity.TabStop = False
        Me.sldDensity.Text = "SliderSet5"
        Me.sldDensity.TextIdent = ""
        Me.sldDensity.TickFrequency = 32.0R
        Me.sldDensity.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.sldDensity.Title = ""
        Me.sldDensity.TrackBarOnly = False
        Me.sldDensity.TransparentBackground = True
        Me.sldDensity.UnitNo = -1
        '
        'lblAdjustArea
        '
        Me.lblAdjustArea.DataIdent = ""
        Me.lblAdjustArea.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.lblAdjustArea.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblAdjustArea.Location = New System.Drawing.Point(6, 24)
        Me.lblAdjustArea.Name = "lblAdjustArea"
        Me.lblAdjustArea.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAdjustArea.RefreshWindow = Nothing
        Me.lblAdjustArea.Size = New System.Drawing.Size(138, 18)
        Me.lblAdjustArea.StopChangeEvent = True
        Me.lblAdjustArea.TabIndex = 29
        Me.lblAdjustArea.Text = "カメラ調整領域 :"
        Me.lblAdjustArea.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAdjustArea.TextIdent = ""
        Me.lblAdjustArea.TransparentBackground = True
        Me.lblAdjustArea.UnitNo = -1
        '
        'lblAreaComment2
        '
        Me.lblAreaComment2.DataIdent = ""
        Me.lblAreaComment2.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.lblAreaComment2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblAreaComment2.Location = New System.Drawing.Point(15, 67)
        Me.lblAreaComment2.Name = "lblAreaComment2"
        Me.lblAreaComment2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAreaComment2.RefreshWindow = Nothing
        Me.lblAreaComment2.Size = New System.Drawing.Size(318, 18)
        Me.lblAreaComment2.StopChangeEvent = True
        Me.lblAreaComment2.TabIndex = 27
        Me.lblAreaComment2.Text = "自動設定の対象領域を設定します。"
        Me.lblAreaComment2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAreaComment2.TextIdent = ""
        Me.lblAreaComment2.TransparentBackground = True
        Me.lblAreaComment2.UnitNo = -1
        '
        'lblAreaComment1
        '
        Me.lblAreaComment1.DataIdent = ""
        Me.lblAreaComment1.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.lblAreaComment1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblAreaComment1.Location = New System.Drawing.Point(15, 49)
        Me.lblAreaComment1.Name = "lblAreaComment1"
        Me.lblAreaComment1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAreaComment1.RefreshWindow = Nothing
        Me.lblAreaComment1.Size = New System.Drawing.Size(318, 18)
        Me.lblAreaComment1.StopChangeEvent = True
        Me.lblAreaComment1.TabIndex = 26
        Me.lblAreaComment1.Text = "フォーカス、アイリス、ホワイトバランスの"
        Me.lblAreaComment1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAreaComment1.TextIdent = ""
        Me.lblAreaComment1.TransparentBackground = True
        Me.lblAreaComment1.UnitNo = -1
        '
        'btnAreaSet
        '
        Me.btnAreaSet.BorderColor = System.Drawing.Color.Empty
        Me.btnAreaSet.ButtonStyle = FZ_CustomControl.ButtonStyle.DefaultStyle
        Me.btnAreaSet.DataIdent = "AreaEnabledSetting"
        Me.btnAreaSet.DataType = FZ_CustomControl.DATATYPE.SHORT_8
        Me.btnAreaSet.DropDownMenu = Nothing
        Me.btnAreaSet.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnAreaSet.Icon = Nothing
        Me.btnAreaSet.IconDisabled = Nothing
        Me.btnAreaSet.ImageDisabled = Nothing
        Me.btnAreaSet.ImageEnabledOFF = Nothing
        Me.btnAreaSet.ImageEnabledON = Nothing
        Me.btnAreaSet.Location = New System.Drawing.Point(246, 19)
        Me.btnAreaSet.Name = "btnAreaSet"
        Me.btnAreaSet.RefreshWindow = Nothing
        Me.btnAreaSet.Size = New System.Drawing.Size(80, 25)
        Me.btnAreaSet.StopChangeEvent = True
        Me.btnAreaSet.TabIndex = 25
        Me.btnAreaSet.Text = "設定"
        Me.btnAreaSet.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAreaSet.TextIdent = ""
        Me.btnAreaSet.TransparentBackground = False
        Me.btnAreaSet.UnitNo = -1
        '
        'grppnlImageSetC
        '
        Me.grppnlImageSetC.Controls.Add(Me.lbcLineBright)
        Me.grppnlImageSetC.Controls.Add(Me.ctrlLightSetting)
        Me.grppnlImageSetC.Controls.Add(Me.grpLenSet2)
        Me.grppnlImageSetC.FrameColor = System.Drawing.SystemColors.Control
        Me.grppnlImageSetC.FrameWidth = 0
        Me.grppnlImageSetC.Location = New System.Drawing.Point(0, 0)
        Me.grppnlImageSetC.Name = "grppnlImageSetC"
        Me.grppnlImageSetC.Size = New System.Drawing.Size(369, 644)
        Me.grppnlImageSetC.TabIndex = 1
        Me.grppnlImageSetC.TextIdent = ""
        Me.grppnlImageSetC.TitleColor = System.Drawing.SystemColors.Control
        Me.grppnlImageSetC.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grppnlImageSetC.TitleText = ""
        Me.grppnlImageSetC.TransparentBackground = True
        '
        'lbcLineBright
        '
        Me.lbcLineBright.Location = New System.Drawing.Point(13, 532)
        Me.lbcLineBright.Name = "lbcLineBright"
        Me.lbcLineBright.Size = New System.Drawing.Size(341, 115)
        Me.lbcLineBright.TabIndex = 3
        '
        'ctrlLightSetting
        '
        Me.ctrlLightSetting.Location = New System.Drawing.Point(13, 20)
        Me.ctrlLightSetting.Name = "ctrlLightSetting"
        Me.ctrlLightSetting.Size = New System.Drawing.Size(341, 294)
        Me.ctrlLightSetting.TabIndex = 1
        '
        'grpLenSet2
        '
        Me.grpLenSet2.Controls.Add(Me.btnAutoSetFocusC)
        Me.grpLenSet2.Controls.Add(Me.sldFocus)
        Me.grpLenSet2.Controls.Add(Me.btnAutoSetAilisC)
        Me.grpLenSet2.Controls.Add(Me.sldAilis)
        Me.grpLenSet2.Controls.Add(Me.sldZoom)
        Me.grpLenSet2.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpLenSet2.FrameWidth = 2
        Me.grpLenSet2.Location = New System.Drawing.Point(13, 320)
        Me.grpLenSet2.Name = "grpLenSet2"
        Me.grpLenSet2.Size = New System.Drawing.Size(341, 207)
        Me.grpLenSet2.TabIndex = 4
        Me.grpLenSet2.TextIdent = ""
        Me.grpLenSet2.TitleColor = System.Drawing.SystemColors.WindowText
        Me.grpLenSet2.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpLenSet2.TitleText = "レンズ調整設定"
        Me.grpLenSet2.TransparentBackground = False
        '
        'btnAutoSetFocusC
        '
        Me.btnAutoSetFocusC.BorderColor = System.Drawing.Color.Empty
        Me.btnAutoSetFocusC.ButtonStyle = FZ_CustomControl.ButtonStyle.DefaultStyle
        Me.btnAutoSetFocusC.DataIdent = ""
        Me.btnAutoSetFocusC.DataType = FZ_CustomControl.DATATYPE.SHORT_8
        Me.btnAutoSetFocusC.DropDownMenu = Nothing
        Me.btnAutoSetFocusC.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnAutoSetFocusC.Icon = Nothing
        Me.btnAutoSetFocusC.IconDisabled = Nothing
        Me.btnAutoSetFocusC.ImageDisabled = Nothing
        Me.btnAutoSetFocusC.ImageEnabledOFF = Nothing
        Me.btnAutoSetFocusC.ImageEnabledON = Nothing
        Me.btnAutoSetFocusC.Location = New System.Drawing.Point(199, 100)
        Me.btnAutoSetFocusC.Name = "btnAutoSetFocusC"
        Me.btnAutoSetFocusC.RefreshWindow = Nothing
        Me.btnAutoSetFocusC.Size = New System.Drawing.Size(80, 25)
        Me.btnAutoSetFocusC.StopChangeEvent = True
        Me.btnAutoSetFocusC.TabIndex = 22
        Me.btnAutoSetFocusC.Text = "自動設定"
        Me.btnAutoSetFocusC.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAutoSetFocusC.TextIdent = ""
        Me.btnAutoSetFocusC.TransparentBackground = False
        Me.btnAutoSetFocusC.UnitNo = -1
        '
        'sldFocus
        '
        Me.sldFocus.DataIdent = ""
        Me.sldFocus.DataType = FZ_CustomControl.DATATYPE.CHAR_1
        Me.sldFocus.DecimalDigits = 0
        Me.sldFocus.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.sldFocus.Interval = 100
        Me.sldFocus.LargeChange = 10.0R
        Me.sldFocus.Location = New System.Drawing.Point(7, 61)
        Me.sldFocus.MaxValue = 1023.0R
        Me.sldFocus.Measurement = 0.0R
        Me.sldFocus.MinValue = 0.0R
        Me.sldFocus.Name = "sldFocus"
        Me.sldFocus.PushMargin = 500
        Me.sldFocus.RefreshWindow = Nothing
        Me.sldFocus.Size = New System.Drawing.Size(313, 45)
        Me.sldFocus.SliderStyle = FZ_CustomControl.ARRAYSTYLE.HORIZONTAL
        Me.sldFocus.SmallChange = 1.0R
        Me.sldFocus.StopChangeEvent = True
        Me.sldFocus.TabIndex = 21
        Me.sldFocus.TabStop = False
        Me.sldFocus.Text = "SliderSet6"
        Me.sldFocus.TextIdent = ""
        Me.sldFocus.TickFrequency = 100.0R
        Me.sldFocus.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.sldFocus.Title = "フォーカス："
        Me.sldFocus.TrackBarOnly = False
        Me.sldFocus.TransparentBackground = True
        Me.sldFocus.UnitNo = -1
        '
        'btnAutoSetAilisC
        '
        Me.btnAutoSetAilisC.BorderColor = System.Drawing.Color.Empty
        Me.btnAutoSetAilisC.ButtonStyle = FZ_CustomControl.ButtonStyle.DefaultStyle
        Me.btnAutoSetAilisC.DataIdent = ""
        Me.btnAutoSetAilisC.DataType = FZ_CustomControl.DATATYPE.SHORT_8
        Me.btnAutoSetAilisC.DropDownMenu = Nothing
        Me.btnAutoSetAilisC.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnAutoSetAilisC.Icon = Nothing
        Me.btnAutoSetAilisC.IconDisabled = Nothing
        Me.btnAutoSetAilisC.ImageDisabled = Nothing
        Me.btnAutoSetAilisC.ImageEnabledOFF = Nothing
        Me.btnAutoSetAilisC.ImageEnabledON = Nothing
        Me.btnAutoSetAilisC.Location = New System.Drawing.Point(142, 169)
        Me.btnAutoSetAilisC.Name = "btnAutoSetAilisC"
        Me.btnAutoSetAilisC.RefreshWindow = Nothing
        Me.btnAutoSetAilisC.Size = New System.Drawing.Size(80, 25)
        Me.btnAutoSetAilisC.StopChangeEvent = True
        Me.btnAutoSetAilisC.TabIndex = 24
        Me.btnAutoSetAilisC.Text = "自動設定"
        Me.btnAutoSetAilisC.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAutoSetAilisC.TextIdent = ""
        Me.btnAutoSetAilisC.TransparentBackground = False
        Me.btnAutoSetAilisC.UnitNo = -1
        '
        'sldAilis
        '
        Me.sldAilis.DataIdent = "iris"
        Me.sldAilis.DataType = FZ_CustomControl.DATATYPE.CHAR_1
        Me.sldAilis.DecimalDigits = 0
        Me.sldAilis.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.sldAilis.Interval = 100
        Me.sldAilis.LargeChange = 10.0R
        Me.sldAilis.Location = New System.Drawing.Point(7, 131)
        Me.sldAilis.MaxValue = 100.0R
        Me.sldAilis.Measurement = 0.0R
        Me.sldAilis.MinValue = 0.0R
        Me.sldAilis.Name = "sldAilis"
        Me.sldAilis.PushMargin = 500
        Me.sldAilis.RefreshWindow = Nothing
        Me.sldAilis.Size = New System.Drawing.Size(313, 45)
        Me.sldAilis.SliderStyle = FZ_CustomControl.ARRAYSTYLE.HORIZONTAL
        Me.sldAilis.SmallChange = 1.0R
        Me.sldAilis.StopChangeEvent = True
        Me.sldAilis.TabIndex = 23
        Me.sldAilis.TabStop = False
        Me.sldAilis.Text = "SliderSet5"
        Me.sldAilis.TextIdent = ""
        Me.sldAilis.TickFrequency = 11.0R
        Me.sldAilis.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.sldAilis.Title = "アイリス："
        Me.sldAilis.TrackBarOnly = False
        Me.sldAilis.TransparentBackground = True
        Me.sldAilis.UnitNo = -1
        '
        'sldZoom
        '
        Me.sldZoom.DataIdent = ""
        Me.sldZoom.DataType = FZ_CustomControl.DATATYPE.CHAR_1
        Me.sldZoom.DecimalDigits = 0
        Me.sldZoom.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.sldZoom.Interval = 100
        Me.sldZoom.LargeChange = 10.0R
        Me.sldZoom.Location = New System.Drawing.Point(7, 20)
        Me.sldZoom.MaxValue = 1023.0R
        Me.sldZoom.Measurement = 0.0R
        Me.sldZoom.MinValue = 0.0R
        Me.sldZoom.Name = "sldZoom"
        Me.sldZoom.PushMargin = 500
        Me.sldZoom.RefreshWindow = Nothing
        Me.sldZoom.Size = New System.Drawing.Size(313, 45)
        Me.sldZoom.SliderStyle = FZ_CustomControl.ARRAYSTYLE.HORIZONTAL
        Me.sldZoom.SmallChange = 1.0R
        Me.sldZoom.StopChangeEvent = True
        Me.sldZoom.TabIndex = 20
        Me.sldZoom.TabStop = False
        Me.sldZoom.Text = "SliderSet7"
        Me.sldZoom.TextIdent = ""
        Me.sldZoom.TickFrequency = 100.0R
        Me.sldZoom.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.sldZoom.Title = "ズーム："
        Me.sldZoom.TrackBarOnly = False
        Me.sldZoom.TransparentBackground = True
        Me.sldZoom.UnitNo = -1
        '
        'grppnlFigureSetC
        '
        Me.grppnlFigureSetC.FrameColor = System.Drawing.SystemColors.Control
        Me.grppnlFigureSetC.FrameWidth = 0
        Me.grppnlFigureSetC.Location = New System.Drawing.Point(0, 0)
        Me.grppnlFigureSetC.Name = "grppnlFigureSetC"
        Me.grppnlFigureSetC.Size = New System.Drawing.Size(369, 585)
        Me.grppnlFigureSetC.TabIndex = 2
        Me.grppnlFigureSetC.TextIdent = ""
        Me.grppnlFigureSetC.TitleColor = System.Drawing.SystemColors.Control
        Me.grppnlFigureSetC.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grppnlFigureSetC.TitleText = ""
        Me.grppnlFigureSetC.TransparentBackground = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.grppnlImageSetI)
        Me.TabPage4.Controls.Add(Me.grppnlFigureSetI)
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1016, 687)
        Me.TabPage4.TabIndex = 2
        Me.TabPage4.Tag = ""
        Me.TabPage4.Text = "ホワイトバランス"
        '
        'grppnlImageSetI
        '
        Me.grppnlImageSetI.Controls.Add(Me.GroupPanel9)
        Me.grppnlImageSetI.FrameColor = System.Drawing.SystemColors.Control
        Me.grppnlImageSetI.FrameWidth = 0
        Me.grppnlImageSetI.Location = New System.Drawing.Point(0, 0)
        Me.grppnlImageSetI.Name = "grppnlImageSetI"
        Me.grppnlImageSetI.Size = New System.Drawing.Size(369, 585)
        Me.grppnlImageSetI.TabIndex = 0
        Me.grppnlImageSetI.TextIdent = ""
        Me.grppnlImageSetI.TitleColor = System.Drawing.SystemColors.Control
        Me.grppnlImageSetI.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grppnlImageSetI.TitleText = ""
        Me.grppnlImageSetI.TransparentBackground = True
        '
        'GroupPanel9
        '
        Me.GroupPanel9.Controls.Add(Me.btnWhiteAutoSet)
        Me.GroupPanel9.Controls.Add(Me.sldBlue)
        Me.GroupPanel9.Controls.Add(Me.sldGleen)
        Me.GroupPanel9.Controls.Add(Me.sldRed)
        Me.GroupPanel9.Controls.Add(Me.lblAutoSetting)
        Me.GroupPanel9.FrameColor = System.Drawing.Color.RoyalBlue
        Me.GroupPanel9.FrameWidth = 2
        Me.GroupPanel9.Location = New System.Drawing.Point(13, 20)
        Me.GroupPanel9.Name = "GroupPanel9"
        Me.GroupPanel9.Size = New System.Drawing.Size(341, 217)
        Me.GroupPanel9.TabIndex = 0
        Me.GroupPanel9.TextIdent = ""
        Me.GroupPanel9.TitleColor = System.Drawing.SystemColors.WindowText
        Me.GroupPanel9.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.GroupPanel9.TitleText = "ホワイトバランス設定"
        Me.GroupPanel9.TransparentBackground = False
        '
        'btnWhiteAutoSet
        '
        Me.btnWhiteAutoSet.BorderColor = System.Drawing.Color.Empty
        Me.btnWhiteAutoSet.ButtonStyle = FZ_CustomControl.ButtonStyle.DefaultStyle
        Me.btnWhiteAutoSet.DataIdent = ""
        Me.btnWhiteAutoSet.DataType = FZ_CustomControl.DATATYPE.SHORT_8
        Me.btnWhiteAutoSet.DropDownMenu = Nothing
        Me.btnWhiteAutoSet.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnWhiteAutoSet.Icon = Nothing
        Me.btnWhiteAutoSet.IconDisabled = Nothing
        Me.btnWhiteAutoSet.ImageDisabled = Nothing
        Me.btnWhiteAutoSet.ImageEnabledOFF = Nothing
        Me.btnWhiteAutoSet.ImageEnabledON = Nothing
        Me.btnWhiteAutoSet.Location = New System.Drawing.Point(246, 173)
        Me.btnWhiteAutoSet.Name = "btnWhiteAutoSet"
        Me.btnWhiteAutoSet.RefreshWindow = Nothing
        Me.btnWhiteAutoSet.Size = New System.Drawing.Size(80, 25)
        Me.btnWhiteAutoSet.StopChangeEvent = True
        Me.btnWhiteAutoSet.TabIndex = 15
        Me.btnWhiteAutoSet.Text = "自動設定"
        Me.btnWhiteAutoSet.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnWhiteAutoSet.TextIdent = ""
        Me.btnWhiteAutoSet.TransparentBackground = False
        Me.btnWhiteAutoSet.UnitNo = -1
        '
        'sldBlue
        '
        Me.sldBlue.DataIdent = ""
        Me.sldBlue.DataType = FZ_CustomControl.DATATYPE.SHORT_8
        Me.sldBlue.DecimalDigits = 3
        Me.sldBlue.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.sldBlue.Interval = 100
        Me.sldBlue.LargeChange = 0.01R
        Me.sldBlue.Location = New System.Drawing.Point(13, 131)
        Me.sldBlue.MaxValue = 7.999R
        Me.sldBlue.Measurement = 0.001R
        Me.sldBlue.MinValue = 0.001R
        Me.sldBlue.Name = "sldBlue"
        Me.sldBlue.PushMargin = 500
        Me.sldBlue.RefreshWindow = Nothing
        Me.sldBlue.Size = New System.Drawing.Size(313, 45)
        Me.sldBlue.SliderStyle = FZ_CustomControl.ARRAYSTYLE.HORIZONTAL
        Me.sldBlue.SmallChange = 0.001R
        Me.sldBlue.StopChangeEvent = True
        Me.sldBlue.TabIndex = 25
        Me.sldBlue.TabStop = False
        Me.sldBlue.Text = "SliderSet4"
        Me.sldBlue.TextIdent = ""
        Me.sldBlue.TickFrequency = 1.0R
        Me.sldBlue.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.sldBlue.Title = "    B : "
        Me.sldBlue.TrackBarOnly = False
        Me.sldBlue.TransparentBackground = True
        Me.sldBlue.UnitNo = -1
        '
        'sldGleen
        '
        Me.sldGleen.DataIdent = ""
        Me.sldGleen.DataType = FZ_CustomControl.DATATYPE.SHORT_8
        Me.sldGleen.DecimalDigits = 3
        Me.sldGleen.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.sldGleen.Interval = 100
        Me.sldGleen.LargeChange = 0.01R
        Me.sldGleen.Location = New System.Drawing.Point(13, 83)
        Me.sldGleen.MaxValue = 7.999R
        Me.sldGleen.Measurement = 0.001R
        Me.sldGleen.MinValue = 0.001R
        Me.sldGleen.Name = "sldGleen"
        Me.sldGleen.PushMargin = 500
        Me.sldGleen.RefreshWindow = Nothing
        Me.sldGleen.Size = New System.Drawing.Size(313, 45)
        Me.sldGleen.SliderStyle = FZ_CustomControl.ARRAYSTYLE.HORIZONTAL
        Me.sldGleen.SmallChange = 0.001R
        Me.sldGleen.StopChangeEvent = True
        Me.sldGleen.TabIndex = 24
        Me.sldGleen.TabStop = False
        Me.sldGleen.Text = "SliderSet3"
        Me.sldGleen.TextIdent = ""
        Me.sldGleen.TickFrequency = 1.0R
        Me.sldGleen.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.sldGleen.Title = "    G :"
        Me.sldGleen.TrackBarOnly = False
        Me.sldGleen.TransparentBackground = True
        Me.sldGleen.UnitNo = -1
        '
        'sldRed
        '
        Me.sldRed.DataIdent = ""
        Me.sldRed.DataType = FZ_CustomControl.DATATYPE.SHORT_8
        Me.sldRed.DecimalDigits = 3
        Me.sldRed.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.sldRed.Interval = 100
        Me.sldRed.LargeChange = 0.01R
        Me.sldRed.Location = New System.Drawing.Point(13, 35)
        Me.sldRed.MaxValue = 7.999R
        Me.sldRed.Measurement = 0.001R
        Me.sldRed.MinValue = 0.001R
        Me.sldRed.Name = "sldRed"
        Me.sldRed.PushMargin = 500
        Me.sldRed.RefreshWindow = Nothing
        Me.sldRed.Size = New System.Drawing.Size(313, 45)
        Me.sldRed.SliderStyle = FZ_CustomControl.ARRAYSTYLE.HORIZONTAL
        Me.sldRed.SmallChange = 0.001R
        Me.sldRed.StopChangeEvent = True
        Me.sldRed.TabIndex = 23
        Me.sldRed.TabStop = False
        Me.sldRed.TextIdent = ""
        Me.sldRed.TickFrequency = 1.0R
        Me.sldRed.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.sldRed.Title = "    R :"
        Me.sldRed.TrackBarOnly = False
        Me.sldRed.TransparentBackground = True
        Me.sldRed.UnitNo = -1
        '
        'lblAutoSetting
        '
        Me.lblAutoSetting.DataIdent = ""
        Me.lblAutoSetting.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.lblAutoSetting.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblAutoSetting.Location = New System.Drawing.Point(17, 182)
        Me.lblAutoSetting.Name = "lblAutoSetting"
        Me.lblAutoSetting.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAutoSetting.RefreshWindow = Nothing
        Me.lblAutoSetting.Size = New System.Drawing.Size(223, 16)
        Me.lblAutoSetting.StopChangeEvent = True
        Me.lblAutoSetting.TabIndex = 12
        Me.lblAutoSetting.Text = "Automatic adjustment is possible"
        Me.lblAutoSetting.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAutoSetting.TextIdent = ""
        Me.lblAutoSetting.TransparentBackground = True
        Me.lblAutoSetting.UnitNo = -1
        '
        'grppnlFigureSetI
        '
        Me.grppnlFigureSetI.Controls.Add(Me.figSetArea)
        Me.grppnlFigureSetI.FrameColor = System.Drawing.SystemColors.Control
        Me.grppnlFigureSetI.FrameWidth = 0
        Me.grppnlFigureSetI.Location = New System.Drawing.Point(0, 0)
        Me.grppnlFigureSetI.Name = "grppnlFigureSetI"
        Me.grppnlFigureSetI.Size = New System.Drawing.Size(369, 585)
        Me.grppnlFigureSetI.TabIndex = 1
        Me.grppnlFigureSetI.TextIdent = ""
        Me.grppnlFigureSetI.TitleColor = System.Drawing.SystemColors.Control
        Me.grppnlFigureSetI.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grppnlFigureSetI.TitleText = ""
        Me.grppnlFigureSetI.TransparentBackground = True
        '
        'figSetArea
        '
        Me.figSetArea.CautionMessage = "図形登録してください。"
        Me.figSetArea.CautionMessageFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Bold)
        Me.figSetArea.CircleMode = 0
        Me.figSetArea.DataIdent = ""
        Me.figSetArea.DataIdentNum_Figure = 0
        Me.figSetArea.DataType = FZ_CustomControl.DATATYPE.CHAR_1
        Me.figSetArea.DeleteDisable = True
        Me.figSetArea.ExclusionMode = True
        Me.figSetArea.FigureKind = 0
        Me.figSetArea.FigureMax = 1
        Me.figSetArea.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.figSetArea.ImageWindow = Me.imgMain
        Me.figSetArea.LineArrowMode = False
        Me.figSetArea.Location = New System.Drawing.Point(13, 20)
        Me.figSetArea.Name = "figSetArea"
        Me.figSetArea.NotOnlyFigureEnabled = False
        Me.figSetArea.OrNotEnabled = False
        Me.figSetArea.RefreshWindow = Nothing
        Me.figSetArea.SelectedIndex = 0
        Me.figSetArea.Size = New System.Drawing.Size(320, 420)
        Me.figSetArea.StopChangeEvent = False
        Me.figSetArea.TabIndex = 0
        Me.figSetArea.Text = "FigureSetControl2"
        Me.figSetArea.TextIdent = ""
        Me.figSetArea.TransparentBackground = True
        Me.figSetArea.UnitNo = -1
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.grpDispImage)
        Me.TabPage5.Controls.Add(Me.grpCalib)
        Me.TabPage5.Controls.Add(Me.grpPointSet)
        Me.TabPage5.Controls.Add(Me.GroupPanel6)
        Me.TabPage5.Location = New System.Drawing.Point(4, 23)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1016, 687)
        Me.TabPage5.TabIndex = 3
        Me.TabPage5.Text = "キャリブレーション"
        '
        'grpDispImage
        '
        Me.grpDispImage.Controls.Add(Me.RadioButton1)
        Me.grpDispImage.Controls.Add(Me.rdoSru)
        Me.grpDispImage.Controls.Add(Me.FileDialog1)
        Me.grpDispImage.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpDispImage.FrameWidth = 2
        Me.grpDispImage.Location = New System.Drawing.Point(13, 547)
        Me.grpDispImage.Name = "grpDispImage"
        Me.grpDispImage.Size = New System.Drawing.Size(341, 92)
        Me.grpDispImage.TabIndex = 0
        Me.grpDispImage.TextIdent = ""
        Me.grpDispImage.TitleColor = System.Drawing.Color.Black
        Me.grpDispImage.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpDispImage.TitleText = "表示"
        Me.grpDispImage.TransparentBackground = False
        '
        'RadioButton1
        '
        Me.RadioButton1.Checked = True
        Me.RadioButton1.DataIdent = ""
        Me.RadioButton1.DataType = FZ_CustomControl.DATATYPE.CHAR_1
        Me.RadioButton1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.RadioButton1.Location = New System.Drawing.Point(201, 29)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.RefreshWindow = Nothing
        Me.RadioButton1.Size = New System.Drawing.Size(96, 22)
        Me.RadioButton1.TabIndex = 31
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "保存画像"
        Me.RadioButton1.TextIdent = ""
        Me.RadioButton1.TransparentBackground = True
        Me.RadioButton1.UnitNo = -1
        Me.RadioButton1.Value = 0
        '
        'rdoSru
        '
        Me.rdoSru.Checked = True
        Me.rdoSru.DataIdent = ""
        Me.rdoSru.DataType = FZ_CustomControl.DATATYPE.CHAR_1
        Me.rdoSru.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.rdoSru.Location = New System.Drawing.Point(51, 29)
        Me.rdoSru.Name = "rdoSru"
        Me.rdoSru.RefreshWindow = Nothing
        Me.rdoSru.Size = New System.Drawing.Size(66, 22)
        Me.rdoSru.TabIndex = 30
        Me.rdoSru.TabStop = True
        Me.rdoSru.Text = "スルー"
        Me.rdoSru.TextIdent = ""
        Me.rdoSru.TransparentBackground = True
        Me.rdoSru.UnitNo = -1
        Me.rdoSru.Value = 0
        '
        'FileDialog1
        '
        Me.FileDialog1.DataIdent = ""
        Me.FileDialog1.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.FileDialog1.ExSupportFolder = Nothing
        Me.FileDialog1.FileName = ""
        Me.FileDialog1.Filter = "画像ファイル|*.bmp|全てのファイル|*.*"
        Me.FileDialog1.FilterIndex = 0
        Me.FileDialog1.IsImage = True
        Me.FileDialog1.IsLocalPC = True
        Me.FileDialog1.IsMem = True
        Me.FileDialog1.IsUSBMemory = True
        Me.FileDialog1.Location = New System.Drawing.Point(141, 55)
        Me.FileDialog1.ModeOpen = False
        Me.FileDialog1.Name = "FileDialog1"
        Me.FileDialog1.PathTypesToDisplay = 0
        Me.FileDialog1.PreviewEnabled = False
        Me.FileDialog1.RefreshWindow = Nothing
        Me.FileDialog1.RootFolder = ".\"
        Me.FileDialog1.ShowQuickAccess = True
        Me.FileDialog1.Size = New System.Drawing.Size(137, 20)
        Me.FileDialog1.StopChangeEvent = True
        Me.FileDialog1.TabIndex = 29
        Me.FileDialog1.TextIdent = ""
        Me.FileDialog1.TextIdentFilter = ""
        Me.FileDialog1.TransparentBackground = True
        Me.FileDialog1.UnitNo = -1
        '
        'grpCalib
        '
        Me.grpCalib.Controls.Add(Me.lblSiya)
        Me.grpCalib.Controls.Add(Me.lblCalibFVal)
        Me.grpCalib.Controls.Add(Me.lblCalibEVal)
        Me.grpCalib.Controls.Add(Me.lblCalibDVal)
        Me.grpCalib.Controls.Add(Me.lblCalibCVal)
        Me.grpCalib.Controls.Add(Me.lblCalibBVal)
        Me.grpCalib.Controls.Add(Me.lblCalibAVal)
        Me.grpCalib.Controls.Add(Me.cmbUnitSelect)
        Me.grpCalib.Controls.Add(Me.LabelEx1)
        Me.grpCalib.Controls.Add(Me.lblF)
        Me.grpCalib.Controls.Add(Me.lblE)
        Me.grpCalib.Controls.Add(Me.lblD)
        Me.grpCalib.Controls.Add(Me.lblC)
        Me.grpCalib.Controls.Add(Me.lblB)
        Me.grpCalib.Controls.Add(Me.lblA)
        Me.grpCalib.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpCalib.FrameWidth = 2
        Me.grpCalib.Location = New System.Drawing.Point(13, 410)
        Me.grpCalib.Name = "grpCalib"
        Me.grpCalib.Size = New System.Drawing.Size(341, 146)
        Me.grpCalib.TabIndex = 1
        Me.grpCalib.TextIdent = ""
        Me.grpCalib.TitleColor = System.Drawing.SystemColors.WindowText
        Me.grpCalib.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpCalib.TitleText = "キャリブレーションパラメータ"
        Me.grpCalib.TransparentBackground = False
        '
        'lblSiya
        '
        Me.lblSiya.DataIdent = ""
        Me.lblSiya.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.lblSiya.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblSiya.Location = New System.Drawing.Point(131, 114)
        Me.lblSiya.Name = "lblSiya"
        Me.lblSiya.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSiya.RefreshWindow = Nothing
        Me.lblSiya.Size = New System.Drawing.Size(192, 16)
        Me.lblSiya.StopChangeEvent = True
        Me.lblSiya.TabIndex = 38
        Me.lblSiya.Text = "0.000000"
        Me.lblSiya.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblSiya.TextIdent = ""
        Me.lblSiya.TransparentBackground = True
        Me.lblSiya.UnitNo = -1
        '
        'lblCalibFVal
        '
        Me.lblCalibFVal.DataIdent = ""
        Me.lblCalibFVal.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.lblCalibFVal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblCalibFVal.Location = New System.Drawing.Point(198, 84)
        Me.lblCalibFVal.Name = "lblCalibFVal"
        Me.lblCalibFVal.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCalibFVal.RefreshWindow = Nothing
        Me.lblCalibFVal.Size = New System.Drawing.Size(125, 19)
        Me.lblCalibFVal.StopChangeEvent = True
        Me.lblCalibFVal.TabIndex = 37
        Me.lblCalibFVal.Text = "0.000000"
        Me.lblCalibFVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblCalibFVal.TextIdent = ""
        Me.lblCalibFVal.TransparentBackground = True
        Me.lblCalibFVal.UnitNo = -1
        '
        'lblCalibEVal
        '
        Me.lblCalibEVal.DataIdent = ""
        Me.lblCalibEVal.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.lblCalibEVal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblCalibEVal.Location = New System.Drawing.Point(198, 59)
        Me.lblCalibEVal.Name = "lblCalibEVal"
        Me.lblCalibEVal.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCalibEVal.RefreshWindow = Nothing
        Me.lblCalibEVal.Size = New System.Drawing.Size(125, 19)
        Me.lblCalibEVal.StopChangeEvent = True
        Me.lblCalibEVal.TabIndex = 36
        Me.lblCalibEVal.Text = "0.000000"
        Me.lblCalibEVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblCalibEVal.TextIdent = ""
        Me.lblCalibEVal.TransparentBackground = True
        Me.lblCalibEVal.UnitNo = -1
        '
        'lblCalibDVal
        '
        Me.lblCalibDVal.DataIdent = ""
        Me.lblCalibDVal.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.lblCalibDVal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblCalibDVal.Location = New System.Drawing.Point(198, 34)
        Me.lblCalibDVal.Name = "lblCalibDVal"
        Me.lblCalibDVal.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCalibDVal.RefreshWindow = Nothing
        Me.lblCalibDVal.Size = New System.Drawing.Size(125, 19)
        Me.lblCalibDVal.StopChangeEvent = True
        Me.lblCalibDVal.TabIndex = 35
        Me.lblCalibDVal.Text = "0.000000"
        Me.lblCalibDVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblCalibDVal.TextIdent = ""
        Me.lblCalibDVal.TransparentBackground = True
        Me.lblCalibDVal.UnitNo = -1
        '
        'lblCalibCVal
        '
        Me.lblCalibCVal.DataIdent = ""
        Me.lblCalibCVal.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.lblCalibCVal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblCalibCVal.Location = New System.Drawing.Point(38, 84)
        Me.lblCalibCVal.Name = "lblCalibCVal"
        Me.lblCalibCVal.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCalibCVal.RefreshWindow = Nothing
        Me.lblCalibCVal.Size = New System.Drawing.Size(125, 19)
        Me.lblCalibCVal.StopChangeEvent = True
        Me.lblCalibCVal.TabIndex = 34
        Me.lblCalibCVal.Text = "0.000000"
        Me.lblCalibCVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblCalibCVal.TextIdent = ""
        Me.lblCalibCVal.TransparentBackground = True
        Me.lblCalibCVal.UnitNo = -1
        '
        'lblCalibBVal
        '
        Me.lblCalibBVal.DataIdent = ""
        Me.lblCalibBVal.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.lblCalibBVal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblCalibBVal.Location = New System.Drawing.Point(38, 59)
        Me.lblCalibBVal.Name = "lblCalibBVal"
        Me.lblCalibBVal.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCalibBVal.RefreshWindow = Nothing
        Me.lblCalibBVal.Size = New System.Drawing.Size(125, 19)
        Me.lblCalibBVal.StopChangeEvent = True
        Me.lblCalibBVal.TabIndex = 33
        Me.lblCalibBVal.Text = "0.000000"
        Me.lblCalibBVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblCalibBVal.TextIdent = ""
        Me.lblCalibBVal.TransparentBackground = True
        Me.lblCalibBVal.UnitNo = -1
        '
        'lblCalibAVal
        '
        Me.lblCalibAVal.DataIdent = ""
        Me.lblCalibAVal.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.lblCalibAVal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblCalibAVal.Location = New System.Drawing.Point(38, 34)
        Me.lblCalibAVal.Name = "lblCalibAVal"
        Me.lblCalibAVal.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCalibAVal.RefreshWindow = Nothing
        Me.lblCalibAVal.Size = New System.Drawing.Size(125, 19)
        Me.lblCalibAVal.StopChangeEvent = True
        Me.lblCalibAVal.TabIndex = 32
        Me.lblCalibAVal.Text = "0.000000"
        Me.lblCalibAVal.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblCalibAVal.TextIdent = ""
        Me.lblCalibAVal.TransparentBackground = True
        Me.lblCalibAVal.UnitNo = -1
        '
        'cmbUnitSelect
        '
        Me.cmbUnitSelect.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cmbUnitSelect.Location = New System.Drawing.Point(274, 110)
        Me.cmbUnitSelect.Name = "cmbUnitSelect"
        Me.cmbUnitSelect.Size = New System.Drawing.Size(50, 21)
        Me.cmbUnitSelect.TabIndex = 34
        '
        'LabelEx1
        '
        Me.LabelEx1.DataIdent = ""
        Me.LabelEx1.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.LabelEx1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.LabelEx1.Location = New System.Drawing.Point(16, 113)
        Me.LabelEx1.Name = "LabelEx1"
        Me.LabelEx1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx1.RefreshWindow = Nothing
        Me.LabelEx1.Size = New System.Drawing.Size(110, 19)
        Me.LabelEx1.StopChangeEvent = True
        Me.LabelEx1.TabIndex = 29
        Me.LabelEx1.Text = "視野 : "
        Me.LabelEx1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx1.TextIdent = ""
        Me.LabelEx1.TransparentBackground = True
        Me.LabelEx1.UnitNo = -1
        '
        'lblF
        '
        Me.lblF.DataIdent = ""
        Me.lblF.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.lblF.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblF.Location = New System.Drawing.Point(176, 84)
        Me.lblF.Name = "lblF"
        Me.lblF.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblF.RefreshWindow = Nothing
        Me.lblF.Size = New System.Drawing.Size(20, 19)
        Me.lblF.StopChangeEvent = True
        Me.lblF.TabIndex = 28
        Me.lblF.Text = "F:"
        Me.lblF.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblF.TextIdent = ""
        Me.lblF.TransparentBackground = True
        Me.lblF.UnitNo = -1
        '
        'lblE
        '
        Me.lblE.DataIdent = ""
        Me.lblE.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.lblE.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblE.Location = New System.Drawing.Point(176, 59)
        Me.lblE.Name = "lblE"
        Me.lblE.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblE.RefreshWindow = Nothing
        Me.lblE.Size = New System.Drawing.Size(20, 19)
        Me.lblE.StopChangeEvent = True
        Me.lblE.TabIndex = 27
        Me.lblE.Text = "E:"
        Me.lblE.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblE.TextIdent = ""
        Me.lblE.TransparentBackground = True
        Me.lblE.UnitNo = -1
        '
        'lblD
        '
        Me.lblD.DataIdent = ""
        Me.lblD.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.lblD.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblD.Location = New System.Drawing.Point(176, 34)
        Me.lblD.Name = "lblD"
        Me.lblD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblD.RefreshWindow = Nothing
        Me.lblD.Size = New System.Drawing.Size(20, 19)
        Me.lblD.StopChangeEvent = True
        Me.lblD.TabIndex = 26
        Me.lblD.Text = "D:"
        Me.lblD.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblD.TextIdent = ""
        Me.lblD.TransparentBackground = True
        Me.lblD.UnitNo = -1
        '
        'lblC
        '
        Me.lblC.DataIdent = ""
        Me.lblC.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.lblC.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblC.Location = New System.Drawing.Point(16, 84)
        Me.lblC.Name = "lblC"
        Me.lblC.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblC.RefreshWindow = Nothing
        Me.lblC.Size = New System.Drawing.Size(29, 19)
        Me.lblC.StopChangeEvent = True
        Me.lblC.TabIndex = 25
        Me.lblC.Text = "C:"
        Me.lblC.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblC.TextIdent = ""
        Me.lblC.TransparentBackground = True
        Me.lblC.UnitNo = -1
        '
        'lblB
        '
        Me.lblB.DataIdent = ""
        Me.lblB.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.lblB.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblB.Location = New System.Drawing.Point(16, 59)
        Me.lblB.Name = "lblB"
        Me.lblB.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblB.RefreshWindow = Nothing
        Me.lblB.Size = New System.Drawing.Size(29, 19)
        Me.lblB.StopChangeEvent = True
        Me.lblB.TabIndex = 24
        Me.lblB.Text = "B:"
        Me.lblB.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblB.TextIdent = ""
        Me.lblB.TransparentBackground = True
        Me.lblB.UnitNo = -1
        '
        'lblA
        '
        Me.lblA.DataIdent = ""
        Me.lblA.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.lblA.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblA.Location = New System.Drawing.Point(16, 34)
        Me.lblA.Name = "lblA"
        Me.lblA.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblA.RefreshWindow = Nothing
        Me.lblA.Size = New System.Drawing.Size(29, 19)
        Me.lblA.StopChangeEvent = True
        Me.lblA.TabIndex = 23
        Me.lblA.Text = "A:"
        Me.lblA.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblA.TextIdent = ""
        Me.lblA.TransparentBackground = True
        Me.lblA.UnitNo = -1
        '
        'grpPointSet
        '
        Me.grpPointSet.Controls.Add(Me.btnRegion)
        Me.grpPointSet.Controls.Add(Me.btnSampling)
        Me.grpPointSet.Controls.Add(Me.btnModel)
        Me.grpPointSet.Controls.Add(Me.lstPointSet)
        Me.grpPointSet.Controls.Add(Me.cmbOriginPoint)
        Me.grpPointSet.Controls.Add(Me.cmbPoint)
        Me.grpPointSet.Controls.Add(Me.btnEdit)
        Me.grpPointSet.Controls.Add(Me.btnMakeCalib)
        Me.grpPointSet.Controls.Add(Me.btnDelete)
        Me.grpPointSet.Controls.Add(Me.numBai)
        Me.grpPointSet.Controls.Add(Me.lblBai)
        Me.grpPointSet.Controls.Add(Me.lblOriginPoint)
        Me.grpPointSet.Controls.Add(Me.lblPintMemo)
        Me.grpPointSet.Controls.Add(Me.lblPoint)
        Me.grpPointSet.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpPointSet.FrameWidth = 2
        Me.grpPointSet.Location = New System.Drawing.Point(13, 106)
        Me.grpPointSet.Name = "grpPointSet"
        Me.grpPointSet.Size = New System.Drawing.Size(341, 298)
        Me.grpPointSet.TabIndex = 2
        Me.grpPointSet.TextIdent = ""
        Me.grpPointSet.TitleColor = System.Drawing.SystemColors.WindowText
        Me.grpPointSet.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpPointSet.TitleText = "点指定"
        Me.grpPointSet.TransparentBackground = False
        '
        'btnRegion
        '
        Me.btnRegion.BorderColor = System.Drawing.Color.Empty
        Me.btnRegion.ButtonStyle = FZ_CustomControl.ButtonStyle.DefaultStyle
        Me.btnRegion.DataIdent = ""
        Me.btnRegion.DataType = FZ_CustomControl.DATATYPE.SHORT_8
        Me.btnRegion.DropDownMenu = Nothing
        Me.btnRegion.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnRegion.Icon = Nothing
        Me.btnRegion.IconDisabled = Nothing
        Me.btnRegion.ImageDisabled = Nothing
        Me.btnRegion.ImageEnabledOFF = Nothing
        Me.btnRegion.ImageEnabledON = Nothing
        Me.btnRegion.Location = New System.Drawing.Point(123, 159)
        Me.btnRegion.Name = "btnRegion"
        Me.btnRegion.RefreshWindow = Nothing
        Me.btnRegion.Size = New System.Drawing.Size(109, 40)
        Me.btnRegion.StopChangeEvent = True
        Me.btnRegion.TabIndex = 38
        Me.btnRegion.Text = "サーチ領域"
        Me.btnRegion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRegion.TextIdent = "btnRegion"
        Me.btnRegion.TransparentBackground = False
        Me.btnRegion.UnitNo = -1
        Me.btnRegion.Visible = False
        '
        'btnSampling
        '
        Me.btnSampling.BorderColor = System.Drawing.Color.Empty
        Me.btnSampling.ButtonStyle = FZ_CustomControl.ButtonStyle.DefaultStyle
        Me.btnSampling.DataIdent = ""
        Me.btnSampling.DataType = FZ_CustomControl.DATATYPE.SHORT_8
        Me.btnSampling.DropDownMenu = Nothing
        Me.btnSampling.Enabled = False
        Me.btnSampling.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnSampling.Icon = Nothing
        Me.btnSampling.IconDisabled = Nothing
        Me.btnSampling.ImageDisabled = Nothing
        Me.btnSampling.ImageEnabledOFF = Nothing
        Me.btnSampling.ImageEnabledON = Nothing
        Me.btnSampling.Location = New System.Drawing.Point(9, 205)
        Me.btnSampling.Name = "btnSampling"
        Me.btnSampling.RefreshWindow = Nothing
        Me.btnSampling.Size = New System.Drawing.Size(222, 40)
        Me.btnSampling.StopChangeEvent = True
        Me.btnSampling.TabIndex = 37
        Me.btnSampling.Text = "サンプリング計測"
        Me.btnSampling.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSampling.TextIdent = "btnSampling"
        Me.btnSampling.TransparentBackground = False
        Me.btnSampling.UnitNo = -1
        Me.btnSampling.Visible = False
        '
        'btnModel
        '
        Me.btnModel.BorderColor = System.Drawing.Color.Empty
        Me.btnModel.ButtonStyle = FZ_CustomControl.ButtonStyle.DefaultStyle
        Me.btnModel.DataIdent = ""
        Me.btnModel.DataType = FZ_CustomControl.DATATYPE.SHORT_8
        Me.btnModel.DropDownMenu = Nothing
        Me.btnModel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnModel.Icon = Nothing
        Me.btnModel.IconDisabled = Nothing
        Me.btnModel.ImageDisabled = Nothing
        Me.btnModel.ImageEnabledOFF = Nothing
        Me.btnModel.ImageEnabledON = Nothing
        Me.btnModel.Location = New System.Drawing.Point(8, 159)
        Me.btnModel.Name = "btnModel"
        Me.btnModel.RefreshWindow = Nothing
        Me.btnModel.Size = New System.Drawing.Size(109, 40)
        Me.btnModel.StopChangeEvent = True
        Me.btnModel.TabIndex = 36
        Me.btnModel.Text = "モデル登録"
        Me.btnModel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnModel.TextIdent = "btnModel"
        Me.btnModel.TransparentBackground = False
        Me.btnModel.UnitNo = -1
        Me.btnModel.Visible = False
        '
        'lstPointSet
        '
        Me.lstPointSet.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lstPointSet.Location = New System.Drawing.Point(8, 23)
        Me.lstPointSet.Name = "lstPointSet"
        Me.lstPointSet.Size = New System.Drawing.Size(323, 130)
        Me.lstPointSet.TabIndex = 30
        Me.lstPointSet.UseCompatibleStateImageBehavior = False
        Me.lstPointSet.View = System.Windows.Forms.View.Details
        '
        'cmbOriginPoint
        '
        Me.cmbOriginPoint.DataIdent = ""
        Me.cmbOriginPoint.DataType = FZ_CustomControl.DATATYPE.SHORT_8
        Me.cmbOriginPoint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbOriginPoint.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cmbOriginPoint.Location = New System.Drawing.Point(131, 73)
        Me.cmbOriginPoint.Name = "cmbOriginPoint"
        Me.cmbOriginPoint.RefreshWindow = Nothing
        Me.cmbOriginPoint.Size = New System.Drawing.Size(100, 21)
        Me.cmbOriginPoint.TabIndex = 35
        Me.cmbOriginPoint.UnitNo = -1
        '
        'cmbPoint
        '
        Me.cmbPoint.DataIdent = ""
        Me.cmbPoint.DataType = FZ_CustomControl.DATATYPE.SHORT_8
        Me.cmbPoint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbPoint.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cmbPoint.Location = New System.Drawing.Point(131, 38)
        Me.cmbPoint.Name = "cmbPoint"
        Me.cmbPoint.RefreshWindow = Nothing
        Me.cmbPoint.Size = New System.Drawing.Size(100, 21)
        Me.cmbPoint.TabIndex = 34
        Me.cmbPoint.UnitNo = -1
        '
        'btnEdit
        '
        Me.btnEdit.BorderColor = System.Drawing.Color.Empty
        Me.btnEdit.ButtonStyle = FZ_CustomControl.ButtonStyle.DefaultStyle
        Me.btnEdit.DataIdent = ""
        Me.btnEdit.DataType = FZ_CustomControl.DATATYPE.SHORT_8
        Me.btnEdit.DropDownMenu = Nothing
        Me.btnEdit.Enabled = False
        Me.btnEdit.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnEdit.Icon = Nothing
        Me.btnEdit.IconDisabled = Nothing
        Me.btnEdit.ImageDisabled = Nothing
        Me.btnEdit.ImageEnabledOFF = Nothing
        Me.btnEdit.ImageEnabledON = Nothing
        Me.btnEdit.Location = New System.Drawing.Point(257, 160)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.RefreshWindow = Nothing
        Me.btnEdit.Size = New System.Drawing.Size(74, 40)
        Me.btnEdit.StopChangeEvent = True
        Me.btnEdit.TabIndex = 33
        Me.btnEdit.Text = "編集"
        Me.btnEdit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEdit.TextIdent = ""
        Me.btnEdit.TransparentBackground = False
        Me.btnEdit.UnitNo = -1
        '
        'btnMakeCalib
        '
        Me.btnMakeCalib.BorderColor = System.Drawing.Color.Empty
        Me.btnMakeCalib.ButtonStyle = FZ_CustomControl.ButtonStyle.DefaultStyle
        Me.btnMakeCalib.DataIdent = ""
        Me.btnMakeCalib.DataType = FZ_CustomControl.DATATYPE.SHORT_8
        Me.btnMakeCalib.DropDownMenu = Nothing
        Me.btnMakeCalib.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnMakeCalib.Icon = Nothing
        Me.btnMakeCalib.IconDisabled = Nothing
        Me.btnMakeCalib.ImageDisabled = Nothing
        Me.btnMakeCalib.ImageEnabledOFF = Nothing
        Me.btnMakeCalib.ImageEnabledON = Nothing
        Me.btnMakeCalib.Location = New System.Drawing.Point(9, 251)
        Me.btnMakeCalib.Name = "btnMakeCalib"
        Me.btnMakeCalib.RefreshWindow = Nothing
        Me.btnMakeCalib.Size = New System.Drawing.Size(323, 40)
        Me.btnMakeCalib.StopChangeEvent = True
        Me.btnMakeCalib.TabIndex = 32
        Me.btnMakeCalib.Text = "キャリブレーションパラメータを作成"
        Me.btnMakeCalib.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMakeCalib.TextIdent = ""
        Me.btnMakeCalib.TransparentBackground = False
        Me.btnMakeCalib.UnitNo = -1
        '
        'btnDelete
        '
        Me.btnDelete.BorderColor = System.Drawing.Color.Empty
        Me.btnDelete.ButtonStyle = FZ_CustomControl.ButtonStyle.DefaultStyle
        Me.btnDelete.DataIdent = ""
        Me.btnDelete.DataType = FZ_CustomControl.DATATYPE.SHORT_8
        Me.btnDelete.DropDownMenu = Nothing
        Me.btnDelete.Enabled = False
        Me.btnDelete.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnDelete.Icon = Nothing
        Me.btnDelete.IconDisabled = Nothing
        Me.btnDelete.ImageDisabled = Nothing
        Me.btnDelete.ImageEnabledOFF = Nothing
        Me.btnDelete.ImageEnabledON = Nothing
        Me.btnDelete.Location = New System.Drawing.Point(257, 206)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.RefreshWindow = Nothing
        Me.btnDelete.Size = New System.Drawing.Size(74, 39)
        Me.btnDelete.StopChangeEvent = True
        Me.btnDelete.TabIndex = 31
        Me.btnDelete.Text = "削除"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDelete.TextIdent = ""
        Me.btnDelete.TransparentBackground = False
        Me.btnDelete.UnitNo = -1
        '
        'numBai
        '
        Me.numBai.BackColor = System.Drawing.Color.White
        Me.numBai.DataIdent = ""
        Me.numBai.DataType = FZ_CustomControl.DATATYPE.SHORT_8
        Me.numBai.DecimalDigits = 5
        Me.numBai.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numBai.ForeColor = System.Drawing.Color.Black
        Me.numBai.Location = New System.Drawing.Point(131, 111)
        Me.numBai.MaxValue = 9.99999R
        Me.numBai.Measurement = 1.0R
        Me.numBai.MinValue = 0.00001R
        Me.numBai.Name = "numBai"
        Me.numBai.RefreshWindow = Nothing
        Me.numBai.Size = New System.Drawing.Size(100, 20)
        Me.numBai.StopChangeEvent = True
        Me.numBai.TabIndex = 29
        Me.numBai.TextIdent = ""
        Me.numBai.TransparentBackground = False
        Me.numBai.UnitNo = -1
        Me.numBai.Value = 1.0R
        '
        'lblBai
        '
        Me.lblBai.DataIdent = ""
        Me.lblBai.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.lblBai.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblBai.Location = New System.Drawing.Point(17, 113)
        Me.lblBai.Name = "lblBai"
        Me.lblBai.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblBai.RefreshWindow = Nothing
        Me.lblBai.Size = New System.Drawing.Size(108, 16)
        Me.lblBai.StopChangeEvent = True
        Me.lblBai.TabIndex = 25
        Me.lblBai.Text = "倍率："
        Me.lblBai.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblBai.TextIdent = ""
        Me.lblBai.TransparentBackground = True
        Me.lblBai.UnitNo = -1
        '
        'lblOriginPoint
        '
        Me.lblOriginPoint.DataIdent = ""
        Me.lblOriginPoint.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.lblOriginPoint.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblOriginPoint.Location = New System.Drawing.Point(17, 77)
        Me.lblOriginPoint.Name = "lblOriginPoint"
        Me.lblOriginPoint.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblOriginPoint.RefreshWindow = Nothing
        Me.lblOriginPoint.Size = New System.Drawing.Size(108, 16)
        Me.lblOriginPoint.StopChangeEvent = True
        Me.lblOriginPoint.TabIndex = 24
        Me.lblOriginPoint.Text = "原点座標："
        Me.lblOriginPoint.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblOriginPoint.TextIdent = ""
        Me.lblOriginPoint.TransparentBackground = True
        Me.lblOriginPoint.UnitNo = -1
        '
        'lblPintMemo
        '
        Me.lblPintMemo.DataIdent = ""
        Me.lblPintMemo.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.lblPintMemo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblPintMemo.Location = New System.Drawing.Point(8, 168)
        Me.lblPintMemo.Name = "lblPintMemo"
        Me.lblPintMemo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblPintMemo.RefreshWindow = Nothing
        Me.lblPintMemo.Size = New System.Drawing.Size(253, 16)
        Me.lblPintMemo.StopChangeEvent = True
        Me.lblPintMemo.TabIndex = 23
        Me.lblPintMemo.Text = "画像をクリックすると点が追加されます"
        Me.lblPintMemo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPintMemo.TextIdent = "PointClickMes"
        Me.lblPintMemo.TransparentBackground = True
        Me.lblPintMemo.UnitNo = -1
        '
        'lblPoint
        '
        Me.lblPoint.DataIdent = ""
        Me.lblPoint.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.lblPoint.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblPoint.Location = New System.Drawing.Point(17, 42)
        Me.lblPoint.Name = "lblPoint"
        Me.lblPoint.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblPoint.RefreshWindow = Nothing
        Me.lblPoint.Size = New System.Drawing.Size(108, 16)
        Me.lblPoint.StopChangeEvent = True
        Me.lblPoint.TabIndex = 23
        Me.lblPoint.Text = "座標系："
        Me.lblPoint.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPoint.TextIdent = ""
        Me.lblPoint.TransparentBackground = True
        Me.lblPoint.UnitNo = -1
        '
        'GroupPanel6
        '
        Me.GroupPanel6.Controls.Add(Me.rdoVal)
        Me.GroupPanel6.Controls.Add(Me.rdoPoint)
        Me.GroupPanel6.Controls.Add(Me.rdoSampling)
        Me.GroupPanel6.FrameColor = System.Drawing.Color.RoyalBlue
        Me.GroupPanel6.FrameWidth = 2
        Me.GroupPanel6.Location = New System.Drawing.Point(13, 19)
        Me.GroupPanel6.Name = "GroupPanel6"
        Me.GroupPanel6.Size = New System.Drawing.Size(341, 81)
        Me.GroupPanel6.TabIndex = 3
        Me.GroupPanel6.TextIdent = ""
        Me.GroupPanel6.TitleColor = System.Drawing.SystemColors.WindowText
        Me.GroupPanel6.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.GroupPanel6.TitleText = "キャリブレーション指定方法"
        Me.GroupPanel6.TransparentBackground = False
        '
        'rdoVal
        '
        Me.rdoVal.Checked = True
        Me.rdoVal.DataIdent = ""
        Me.rdoVal.DataType = FZ_CustomControl.DATATYPE.SHORT_8
        Me.rdoVal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.rdoVal.Location = New System.Drawing.Point(199, 23)
        Me.rdoVal.Name = "rdoVal"
        Me.rdoVal.RefreshWindow = Nothing
        Me.rdoVal.Size = New System.Drawing.Size(124, 22)
        Me.rdoVal.TabIndex = 29
        Me.rdoVal.TabStop = True
        Me.rdoVal.Text = "数値指定"
        Me.rdoVal.TextIdent = ""
        Me.rdoVal.TransparentBackground = True
        Me.rdoVal.UnitNo = -1
        Me.rdoVal.Value = 0
        '
        'rdoPoint
        '
        Me.rdoPoint.Checked = True
        Me.rdoPoint.DataIdent = ""
        Me.rdoPoint.DataType = FZ_CustomControl.DATATYPE.SHORT_8
        Me.rdoPoint.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.rdoPoint.Location = New System.Drawing.Point(15, 23)
        Me.rdoPoint.Name = "rdoPoint"
        Me.rdoPoint.RefreshWindow = Nothing
        Me.rdoPoint.Size = New System.Drawing.Size(148, 22)
        Me.rdoPoint.TabIndex = 4
        Me.rdoPoint.TabStop = True
        Me.rdoPoint.Text = "点指定"
        Me.rdoPoint.TextIdent = ""
        Me.rdoPoint.TransparentBackground = True
        Me.rdoPoint.UnitNo = -1
        Me.rdoPoint.Value = 0
        '
        'rdoSampling
        '
        Me.rdoSampling.Checked = True
        Me.rdoSampling.DataIdent = ""
        Me.rdoSampling.DataType = FZ_CustomControl.DATATYPE.SHORT_8
        Me.rdoSampling.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.rdoSampling.Location = New System.Drawing.Point(15, 47)
        Me.rdoSampling.Name = "rdoSampling"
        Me.rdoSampling.RefreshWindow = Nothing
        Me.rdoSampling.Size = New System.Drawing.Size(148, 22)
        Me.rdoSampling.TabIndex = 28
        Me.rdoSampling.TabStop = True
        Me.rdoSampling.Text = "サンプリング"
        Me.rdoSampling.TextIdent = "Sampling"
        Me.rdoSampling.TransparentBackground = True
        Me.rdoSampling.UnitNo = -1
        Me.rdoSampling.Value = 0
        '
        'tsbNormal2
        '
        Me.tsbNormal2.ButtonImageDisabled = CType(resources.GetObject("tsbNormal2.ButtonImageDisabled"), System.Drawing.Image)
        Me.tsbNormal2.ButtonImageOFF = CType(resources.GetObject("tsbNormal2.ButtonImageOFF"), System.Drawing.Image)
        Me.tsbNormal2.ButtonImageON = CType(resources.GetObject("tsbNormal2.ButtonImageON"), System.Drawing.Image)
        Me.tsbNormal2.ButtonWidth = 132
        Me.tsbNormal2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.tsbNormal2.Location = New System.Drawing.Point(0, 0)
        Me.tsbNormal2.Name = "tsbNormal2"
        Me.tsbNormal2.Size = New System.Drawing.Size(1024, 40)
        Me.tsbNormal2.TabControl = Nothing
        Me.tsbNormal2.TabIndex = 41
        '
        'tabMenu2
        '
        Me.tabMenu2.Location = New System.Drawing.Point(4, 23)
        Me.tabMenu2.Name = "tabMenu2"
        Me.tabMenu2.Size = New System.Drawing.Size(1016, 716)
        Me.tabMenu2.TabIndex = 1
        Me.tabMenu2.Text = "カメラ1"
        '
        'TabMenu3
        '
        Me.TabMenu3.Location = New System.Drawing.Point(4, 23)
        Me.TabMenu3.Name = "TabMenu3"
        Me.TabMenu3.Size = New System.Drawing.Size(1016, 716)
        Me.TabMenu3.TabIndex = 2
        Me.TabMenu3.Text = "カメラ2"
        '
        'TabMenu4
        '
        Me.TabMenu4.Location = New System.Drawing.Point(4, 23)
        Me.TabMenu4.Name = "TabMenu4"
        Me.TabMenu4.Size = New System.Drawing.Size(1016, 716)
        Me.TabMenu4.TabIndex = 3
        Me.TabMenu4.Text = "カメラ3"
        '
        'TabMenu5
        '
        Me.TabMenu5.Controls.Add(Me.grpCameraModelSet)
        Me.TabMenu5.Controls.Add(Me.grpTransferImage)
        Me.TabMenu5.Controls.Add(Me.grpSelectSet)
        Me.TabMenu5.Location = New System.Drawing.Point(4, 23)
        Me.TabMenu5.Name = "TabMenu5"
        Me.TabMenu5.Size = New System.Drawing.Size(1016, 716)
        Me.TabMenu5.TabIndex = 4
        Me.TabMenu5.Text = "カメラ選択"
        '
        'grpCameraModelSet
        '
        Me.grpCameraModelSet.Controls.Add(Me.lblCameraModelSelectWarnMsg)
        Me.grpCameraModelSet.Controls.Add(Me.ctlCameraModelSelect3)
        Me.grpCameraModelSet.Controls.Add(Me.ctlCameraModelSelect2)
        Me.grpCameraModelSet.Controls.Add(Me.ctlCameraModelSelect1)
        Me.grpCameraModelSet.Controls.Add(Me.ctlCameraModelSelect0)
        Me.grpCameraModelSet.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpCameraModelSet.FrameWidth = 2
        Me.grpCameraModelSet.Location = New System.Drawing.Point(16, 232)
        Me.grpCameraModelSet.Name = "grpCameraModelSet"
        Me.grpCameraModelSet.Size = New System.Drawing.Size(341, 192)
        Me.grpCameraModelSet.TabIndex = 0
        Me.grpCameraModelSet.TextIdent = ""
        Me.grpCameraModelSet.TitleColor = System.Drawing.Color.Black
        Me.grpCameraModelSet.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpCameraModelSet.TitleText = "カメラ機種設定"
        Me.grpCameraModelSet.TransparentBackground = False
        '
        'lblCameraModelSelectWarnMsg
        '
        Me.lblCameraModelSelectWarnMsg.DataIdent = ""
        Me.lblCameraModelSelectWarnMsg.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.lblCameraModelSelectWarnMsg.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblCameraModelSelectWarnMsg.ForeColor = System.Drawing.Color.Red
        Me.lblCameraModelSelectWarnMsg.Location = New System.Drawing.Point(9, 133)
        Me.lblCameraModelSelectWarnMsg.Name = "lblCameraModelSelectWarnMsg"
        Me.lblCameraModelSelectWarnMsg.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCameraModelSelectWarnMsg.RefreshWindow = Nothing
        Me.lblCameraModelSelectWarnMsg.Size = New System.Drawing.Size(315, 50)
        Me.lblCameraModelSelectWarnMsg.StopChangeEvent = True
        Me.lblCameraModelSelectWarnMsg.TabIndex = 8
        Me.lblCameraModelSelectWarnMsg.Text = "カメラ機種変更警告"
        Me.lblCameraModelSelectWarnMsg.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCameraModelSelectWarnMsg.TextIdent = ""
        Me.lblCameraModelSelectWarnMsg.TransparentBackground = True
        Me.lblCameraModelSelectWarnMsg.UnitNo = -1
        '
        'ctlCameraModelSelect3
        '
        Me.ctlCameraModelSelect3.Location = New System.Drawing.Point(9, 101)
        Me.ctlCameraModelSelect3.Name = "ctlCameraModelSelect3"
        Me.ctlCameraModelSelect3.Size = New System.Drawing.Size(315, 20)
        Me.ctlCameraModelSelect3.TabIndex = 3
        '
        'ctlCameraModelSelect2
        '
        Me.ctlCameraModelSelect2.Location = New System.Drawing.Point(9, 75)
        Me.ctlCameraModelSelect2.Name = "ctlCameraModelSelect2"
        Me.ctlCameraModelSelect2.Size = New System.Drawing.Size(315, 20)
        Me.ctlCameraModelSelect2.TabIndex = 2
        '
        'ctlCameraModelSelect1
        '
        Me.ctlCameraModelSelect1.Location = New System.Drawing.Point(9, 49)
        Me.ctlCameraModelSelect1.Name = "ctlCameraModelSelect1"
        Me.ctlCameraModelSelect1.Size = New System.Drawing.Size(315, 20)
        Me.ctlCameraModelSelect1.TabIndex = 1
        '
        'ctlCameraModelSelect0
        '
        Me.ctlCameraModelSelect0.Location = New System.Drawing.Point(9, 23)
        Me.ctlCameraModelSelect0.Name = "ctlCameraModelSelect0"
        Me.ctlCameraModelSelect0.Size = New System.Drawing.Size(315, 20)
        Me.ctlCameraModelSelect0.TabIndex = 0
        '
        'grpTransferImage
        '
        Me.grpTransferImage.Controls.Add(Me.chkTransferImg0)
        Me.grpTransferImage.Controls.Add(Me.chkTransferImg3)
        Me.grpTransferImage.Controls.Add(Me.chkTransferImg2)
        Me.grpTransferImage.Controls.Add(Me.chkTransferImg1)
        Me.grpTransferImage.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpTransferImage.FrameWidth = 2
        Me.grpTransferImage.Location = New System.Drawing.Point(16, 81)
        Me.grpTransferImage.Name = "grpTransferImage"
        Me.grpTransferImage.Size = New System.Drawing.Size(341, 145)
        Me.grpTransferImage.TabIndex = 1
        Me.grpTransferImage.TextIdent = ""
        Me.grpTransferImage.TitleColor = System.Drawing.SystemColors.WindowText
        Me.grpTransferImage.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpTransferImage.TitleText = "画像転送"
        Me.grpTransferImage.TransparentBackground = False
        '
        'chkTransferImg0
        '
        Me.chkTransferImg0.Checked = True
        Me.chkTransferImg0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTransferImg0.DataIdent = "cameraMask"
        Me.chkTransferImg0.DataType = FZ_CustomControl.DATATYPE.SHORT_8
        Me.chkTransferImg0.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.chkTransferImg0.Location = New System.Drawing.Point(9, 26)
        Me.chkTransferImg0.Name = "chkTransferImg0"
        Me.chkTransferImg0.RefreshWindow = Nothing
        Me.chkTransferImg0.Size = New System.Drawing.Size(121, 21)
        Me.chkTransferImg0.TabIndex = 4
        Me.chkTransferImg0.Text = "カメラ0"
        Me.chkTransferImg0.TextIdent = ""
        Me.chkTransferImg0.UnitNo = -1
        Me.chkTransferImg0.ValueOff = 0
        Me.chkTransferImg0.ValueOn = 1
        '
        'chkTransferImg3
        '
        Me.chkTransferImg3.Checked = True
        Me.chkTransferImg3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTransferImg3.DataIdent = "cameraMask"
        Me.chkTransferImg3.DataType = FZ_CustomControl.DATATYPE.SHORT_8
        Me.chkTransferImg3.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.chkTransferImg3.Location = New System.Drawing.Point(9, 107)
        Me.chkTransferImg3.Name = "chkTransferImg3"
        Me.chkTransferImg3.RefreshWindow = Nothing
        Me.chkTransferImg3.Size = New System.Drawing.Size(121, 21)
        Me.chkTransferImg3.TabIndex = 3
        Me.chkTransferImg3.Text = "カメラ3"
        Me.chkTransferImg3.TextIdent = ""
        Me.chkTransferImg3.UnitNo = -1
        Me.chkTransferImg3.ValueOff = 0
        Me.chkTransferImg3.ValueOn = 1
        '
        'chkTransferImg2
        '
        Me.chkTransferImg2.Checked = True
        Me.chkTransferImg2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTransferImg2.DataIdent = "cameraMask"
        Me.chkTransferImg2.DataType = FZ_CustomControl.DATATYPE.SHORT_8
        Me.chkTransferImg2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.chkTransferImg2.Location = New System.Drawing.Point(9, 80)
        Me.chkTransferImg2.Name = "chkTransferImg2"
        Me.chkTransferImg2.RefreshWindow = Nothing
        Me.chkTransferImg2.Size = New System.Drawing.Size(121, 21)
        Me.chkTransferImg2.TabIndex = 2
        Me.chkTransferImg2.Text = "カメラ2"
        Me.chkTransferImg2.TextIdent = ""
        Me.chkTransferImg2.UnitNo = -1
        Me.chkTransferImg2.ValueOff = 0
        Me.chkTransferImg2.ValueOn = 1
        '
        'chkTransferImg1
        '
        Me.chkTransferImg1.Checked = True
        Me.chkTransferImg1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTransferImg1.DataIdent = "cameraMask"
        Me.chkTransferImg1.DataType = FZ_CustomControl.DATATYPE.SHORT_8
        Me.chkTransferImg1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.chkTransferImg1.Location = New System.Drawing.Point(9, 53)
        Me.chkTransferImg1.Name = "chkTransferImg1"
        Me.chkTransferImg1.RefreshWindow = Nothing
        Me.chkTransferImg1.Size = New System.Drawing.Size(121, 21)
        Me.chkTransferImg1.TabIndex = 1
        Me.chkTransferImg1.Text = "カメラ1"
        Me.chkTransferImg1.TextIdent = ""
        Me.chkTransferImg1.UnitNo = -1
        Me.chkTransferImg1.ValueOff = 0
        Me.chkTransferImg1.ValueOn = 1
        '
        'grpSelectSet
        '
        Me.grpSelectSet.Controls.Add(Me.cmbCameraNo)
        Me.grpSelectSet.Controls.Add(Me.lblCameraNo)
        Me.grpSelectSet.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpSelectSet.FrameWidth = 2
        Me.grpSelectSet.Location = New System.Drawing.Point(16, 15)
        Me.grpSelectSet.Name = "grpSelectSet"
        Me.grpSelectSet.Size = New System.Drawing.Size(341, 60)
        Me.grpSelectSet.TabIndex = 2
        Me.grpSelectSet.TextIdent = ""
        Me.grpSelectSet.TitleColor = System.Drawing.Color.Black
        Me.grpSelectSet.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpSelectSet.TitleText = "選択設定"
        Me.grpSelectSet.TransparentBackground = False
        '
        'cmbCameraNo
        '
        Me.cmbCameraNo.DataIdent = "cameraNo"
        Me.cmbCameraNo.DataType = FZ_CustomControl.DATATYPE.SHORT_8
        Me.cmbCameraNo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbCameraNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cmbCameraNo.Location = New System.Drawing.Point(177, 22)
        Me.cmbCameraNo.Name = "cmbCameraNo"
        Me.cmbCameraNo.RefreshWindow = Nothing
        Me.cmbCameraNo.Size = New System.Drawing.Size(147, 21)
        Me.cmbCameraNo.TabIndex = 2
        Me.cmbCameraNo.UnitNo = -1
        '
        'lblCameraNo
        '
        Me.lblCameraNo.DataIdent = ""
        Me.lblCameraNo.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.lblCameraNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblCameraNo.Location = New System.Drawing.Point(9, 26)
        Me.lblCameraNo.Name = "lblCameraNo"
        Me.lblCameraNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCameraNo.RefreshWindow = Nothing
        Me.lblCameraNo.Size = New System.Drawing.Size(100, 17)
        Me.lblCameraNo.StopChangeEvent = True
        Me.lblCameraNo.TabIndex = 0
        Me.lblCameraNo.Text = "カメラNo : "
        Me.lblCameraNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCameraNo.TextIdent = ""
        Me.lblCameraNo.TransparentBackground = True
        Me.lblCameraNo.UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.DefaultStyle
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = Nothing
        Me.btnCancel.ImageEnabledOFF = Nothing
        Me.btnCancel.ImageEnabledON = Nothing
        Me.btnCancel.Location = New System.Drawing.Point(287, 645)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 42
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.DefaultStyle
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = Nothing
        Me.btnOK.ImageEnabledOFF = Nothing
        Me.btnOK.ImageEnabledON = Nothing
        Me.btnOK.Location = New System.Drawing.Point(201, 645)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 41
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'RadioButton3
        '
        Me.RadioButton3.Location = New System.Drawing.Point(131, 27)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(141, 20)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.Text = "数値指定"
        '
        'RadioButton4
        '
        Me.RadioButton4.Location = New System.Drawing.Point(27, 27)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(81, 20)
        Me.RadioButton4.TabIndex = 1
        Me.RadioButton4.Text = "点指定"
        '
        'tsbNormal
        '
        Me.tsbNormal.ButtonImageDisabled = CType(resources.GetObject("tsbNormal.ButtonImageDisabled"), System.Drawing.Image)
        Me.tsbNormal.ButtonImageOFF = CType(resources.GetObject("tsbNormal.ButtonImageOFF"), System.Drawing.Image)
        Me.tsbNormal.ButtonImageON = CType(resources.GetObject("tsbNormal.ButtonImageON"), System.Drawing.Image)
        Me.tsbNormal.ButtonWidth = 132
        Me.tsbNormal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.tsbNormal.Location = New System.Drawing.Point(-1, 0)
        Me.tsbNormal.Name = "tsbNormal"
        Me.tsbNormal.Size = New System.Drawing.Size(1024, 30)
        Me.tsbNormal.TabControl = Nothing
        Me.tsbNormal.TabIndex = 1
        '
        'ImageButton1
        '
        Me.ImageButton1.BorderColor = System.Drawing.Color.Empty
        Me.ImageButton1.ButtonStyle = FZ_CustomControl.ButtonStyle.DefaultStyle
        Me.ImageButton1.DataIdent = ""
        Me.ImageButton1.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.ImageButton1.DropDownMenu = Nothing
        Me.ImageButton1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.ImageButton1.Icon = Nothing
        Me.ImageButton1.IconDisabled = Nothing
        Me.ImageButton1.ImageDisabled = Nothing
        Me.ImageButton1.ImageEnabledOFF = Nothing
        Me.ImageButton1.ImageEnabledON = Nothing
        Me.ImageButton1.Location = New System.Drawing.Point(0, 0)
        Me.ImageButton1.Name = "ImageButton1"
        Me.ImageButton1.RefreshWindow = Nothing
        Me.ImageButton1.Size = New System.Drawing.Size(200, 200)
        Me.ImageButton1.StopChangeEvent = True
        Me.ImageButton1.TabIndex = 0
        Me.ImageButton1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImageButton1.TextIdent = ""
        Me.ImageButton1.TransparentBackground = False
        Me.ImageButton1.UnitNo = -1
        '
        'ImageButton2
        '
        Me.ImageButton2.BorderColor = System.Drawing.Color.Empty
        Me.ImageButton2.ButtonStyle = FZ_CustomControl.ButtonStyle.DefaultStyle
        Me.ImageButton2.DataIdent = ""
        Me.ImageButton2.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.ImageButton2.DropDownMenu = Nothing
        Me.ImageButton2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.ImageButton2.Icon = Nothing
        Me.ImageButton2.IconDisabled = Nothing
        Me.ImageButton2.ImageDisabled = Nothing
        Me.ImageButton2.ImageEnabledOFF = Nothing
        Me.ImageButton2.ImageEnabledON = Nothing
        Me.ImageButton2.Location = New System.Drawing.Point(0, 0)
        Me.ImageButton2.Name = "ImageButton2"
        Me.ImageButton2.RefreshWindow = Nothing
        Me.ImageButton2.Size = New System.Drawing.Size(200, 200)
        Me.ImageButton2.StopChangeEvent = True
        Me.ImageButton2.TabIndex = 0
        Me.ImageButton2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImageButton2.TextIdent = ""
        Me.ImageButton2.TransparentBackground = False
        Me.ImageButton2.UnitNo = -1
        '
        'ImageButton3
        '
        Me.ImageButton3.BorderColor = System.Drawing.Color.Empty
        Me.ImageButton3.ButtonStyle = FZ_CustomControl.ButtonStyle.DefaultStyle
        Me.ImageButton3.DataIdent = ""
        Me.ImageButton3.DataType = FZ_CustomControl.DATATYPE.SHORT_1
        Me.ImageButton3.DropDownMenu = Nothing
        Me.ImageButton3.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.ImageButton3.Icon = Nothing
        Me.ImageButton3.IconDisabled = Nothing
        Me.ImageButton3.ImageDisabled = Nothing
        Me.ImageButton3.ImageEnabledOFF = Nothing
        Me.ImageButton3.ImageEnabledON = Nothing
        Me.ImageButton3.Location = New System.Drawing.Point(0, 0)
        Me.ImageButton3.Name = "ImageButton3"
        Me.ImageButton3.RefreshWindow = Nothing
        Me.ImageButton3.Size = New System.Drawing.Size(200, 200)
        Me.ImageButton3.StopChangeEvent = True
        Me.ImageButton3.TabIndex = 0
        Me.ImageButton3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImageButton3.TextIdent = ""
        Me.ImageButton3.TransparentBackground = False
        Me.ImageButton3.UnitNo = -1
        '
        'NormalForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1022, 743)
        Me.ControlBox = False
        Me.Controls.Add(Me.tcNormal)
        Me.Controls.Add(Me.tsbNormal)
        Me.Name = "NormalForm"
        Me.tcNormal.ResumeLayout(False)
        Me.tabMenu1.ResumeLayout(False)
        Me.tcNormal2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.grpLenSet3.ResumeLayout(False)
        Me.grppnlImageSetC.ResumeLayout(False)
        Me.grpLenSet2.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.grppnlImageSetI.ResumeLayout(False)
        Me.GroupPanel9.ResumeLayout(False)
        Me.grppnlFigureSetI.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.grpDispImage.ResumeLayout(False)
        Me.grpCalib.ResumeLayout(False)
        Me.grpPointSet.ResumeLayout(False)
        Me.GroupPanel6.ResumeLayout(False)
        Me.TabMenu5.ResumeLayout(False)
        Me.grpCameraModelSet.ResumeLayout(False)
        Me.grpTransferImage.ResumeLayout(False)
        Me.grpSelectSet.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
