Partial Class NormalForm
    Inherits ProcItemForm.ProcItemForm

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NormalForm))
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
        Me.btnCancel = New FZ_CustomControl.ImageButton()
        Me.btnOK = New FZ_CustomControl.ImageButton()
        Me.tabCamera0 = New System.Windows.Forms.TabPage()
        Me.tsbNormal2 = New FZ_CustomControl.TabSwitchButtons()
        Me.tabCamera1 = New System.Windows.Forms.TabPage()
        Me.tabCamera2 = New System.Windows.Forms.TabPage()
        Me.tabCamera3 = New System.Windows.Forms.TabPage()
        Me.tabCamera4 = New System.Windows.Forms.TabPage()
        Me.tabCamera5 = New System.Windows.Forms.TabPage()
        Me.tabCamera6 = New System.Windows.Forms.TabPage()
        Me.tabCamera7 = New System.Windows.Forms.TabPage()
        Me.tabmenuCameraSelect = New System.Windows.Forms.TabPage()
        Me.grpCameraModelSet = New FZ_CustomControl.GroupPanel()
        Me.lblCameraModelSelectWarnMsg = New FZ_CustomControl.LabelEx()
        Me.ctlCameraModelSelect7 = New CameraImageSupport.CameraModelSelectBox()
        Me.ctlCameraModelSelect6 = New CameraImageSupport.CameraModelSelectBox()
        Me.ctlCameraModelSelect5 = New CameraImageSupport.CameraModelSelectBox()
        Me.ctlCameraModelSelect4 = New CameraImageSupport.CameraModelSelectBox()
        Me.ctlCameraModelSelect3 = New CameraImageSupport.CameraModelSelectBox()
        Me.ctlCameraModelSelect2 = New CameraImageSupport.CameraModelSelectBox()
        Me.ctlCameraModelSelect1 = New CameraImageSupport.CameraModelSelectBox()
        Me.ctlCameraModelSelect0 = New CameraImageSupport.CameraModelSelectBox()
        Me.grpTransferImage = New FZ_CustomControl.GroupPanel()
        Me.chkTransferImg4 = New FZ_CustomControl.CheckBoxEx()
        Me.chkTransferImg7 = New FZ_CustomControl.CheckBoxEx()
        Me.chkTransferImg6 = New FZ_CustomControl.CheckBoxEx()
        Me.chkTransferImg5 = New FZ_CustomControl.CheckBoxEx()
        Me.chkTransferImg0 = New FZ_CustomControl.CheckBoxEx()
        Me.chkTransferImg3 = New FZ_CustomControl.CheckBoxEx()
        Me.chkTransferImg2 = New FZ_CustomControl.CheckBoxEx()
        Me.chkTransferImg1 = New FZ_CustomControl.CheckBoxEx()
        Me.grpSelectSet = New FZ_CustomControl.GroupPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmbCameraNo3 = New FZ_CustomControl.ComboBoxEx()
        Me.cmbCameraNo7 = New FZ_CustomControl.ComboBoxEx()
        Me.lblCameraNo3 = New FZ_CustomControl.LabelEx()
        Me.lblCameraNo7 = New FZ_CustomControl.LabelEx()
        Me.cmbCameraNo2 = New FZ_CustomControl.ComboBoxEx()
        Me.cmbCameraNo6 = New FZ_CustomControl.ComboBoxEx()
        Me.lblCameraNo2 = New FZ_CustomControl.LabelEx()
        Me.lblCameraNo6 = New FZ_CustomControl.LabelEx()
        Me.cmbCameraNo1 = New FZ_CustomControl.ComboBoxEx()
        Me.cmbCameraNo5 = New FZ_CustomControl.ComboBoxEx()
        Me.lblCameraNo1 = New FZ_CustomControl.LabelEx()
        Me.lblCameraNo5 = New FZ_CustomControl.LabelEx()
        Me.cmbCameraNo0 = New FZ_CustomControl.ComboBoxEx()
        Me.cmbCameraNo4 = New FZ_CustomControl.ComboBoxEx()
        Me.lblCameraNo0 = New FZ_CustomControl.LabelEx()
        Me.lblCameraNo4 = New FZ_CustomControl.LabelEx()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.ImageButton1 = New FZ_CustomControl.ImageButton()
        Me.ImageButton2 = New FZ_CustomControl.ImageButton()
        Me.ImageButton3 = New FZ_CustomControl.ImageButton()
        Me.tmrWhiteBalance = New System.Windows.Forms.Timer(Me.components)
        Me.TimerCamParaCheck = New System.Windows.Forms.Timer(Me.components)
        Me.tcNormal = New System.Windows.Forms.TabControl()
        Me.tabpageCamera = New System.Windows.Forms.TabPage()
        Me.tsbNormal = New FZ_CustomControl.TabSwitchButtons()
        Me.lblCommentCameraModelSet = New FZ_CustomControl.LabelEx()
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
        Me.tabCamera0.SuspendLayout()
        Me.tabmenuCameraSelect.SuspendLayout()
        Me.grpCameraModelSet.SuspendLayout()
        Me.grpTransferImage.SuspendLayout()
        Me.grpSelectSet.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tcNormal.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcNormal2
        '
        Me.tcNormal2.Controls.Add(Me.TabPage1)
        Me.tcNormal2.Controls.Add(Me.TabPage3)
        Me.tcNormal2.Controls.Add(Me.TabPage4)
        Me.tcNormal2.Controls.Add(Me.TabPage5)
        Me.tcNormal2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.tcNormal2.Location = New System.Drawing.Point(0, 10)
        Me.tcNormal2.Name = "tcNormal2"
        Me.tcNormal2.SelectedIndex = 0
        Me.tcNormal2.Size = New System.Drawing.Size(1024, 714)
        Me.tcNormal2.TabIndex = 2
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
        Me.ckGainSetting.DataType = FZ_CustomControl.DATATYPE.BOOL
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
        Me.lblGainWarnMsg.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.lblGainWarnMsg.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblGainWarnMsg.Location = New System.Drawing.Point(13, 551)
        Me.lblGainWarnMsg.Name = "lblGainWarnMsg"
        Me.lblGainWarnMsg.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblGainWarnMsg.RefreshWindow = Nothing
        Me.lblGainWarnMsg.Size = New System.Drawing.Size(341, 48)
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
        Me.zoomMain.BackColor = System.Drawing.Color.LightGray
        Me.zoomMain.DataIdent = ""
        Me.zoomMain.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.zoomMain.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.zoomMain.ImageWindow = Me.imgMain
        Me.zoomMain.Location = New System.Drawing.Point(369, 510)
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
        Me.imgMain.Location = New System.Drawing.Point(365, 10)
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
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.BorderColor = System.Drawing.Color.Empty
        Me.btnHelp.ButtonStyle = FZ_CustomControl.ButtonStyle.Textbutton
        Me.btnHelp.DataIdent = ""
        Me.btnHelp.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.btnHelp.DropDownMenu = Nothing
        Me.btnHelp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnHelp.Icon = Nothing
        Me.btnHelp.IconDisabled = Nothing
        Me.btnHelp.ImageDisabled = Nothing
        Me.btnHelp.ImageEnabledOFF = Nothing
        Me.btnHelp.ImageEnabledON = Nothing
        Me.btnHelp.Location = New System.Drawing.Point(3, 629)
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
        Me.grpLenSet3.Controls.Add(Me.lblDensityComment2)
        Me.grpLenSet3.Controls.Add(Me.lblDensityComment1)
        Me.grpLenSet3.Controls.Add(Me.lblIrisDensity)
        Me.grpLenSet3.Controls.Add(Me.sldDensity)
        Me.grpLenSet3.Controls.Add(Me.lblAdjustArea)
        Me.grpLenSet3.Controls.Add(Me.lblAreaComment2)
        Me.grpLenSet3.Controls.Add(Me.lblAreaComment1)
        Me.grpLenSet3.Controls.Add(Me.btnAreaSet)
        Me.grpLenSet3.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpLenSet3.FrameWidth = 2
        Me.grpLenSet3.Location = New System.Drawing.Point(672, 494)
        Me.grpLenSet3.Name = "grpLenSet3"
        Me.grpLenSet3.Size = New System.Drawing.Size(339, 153)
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
        Me.lblDensityComment2.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.lblDensityComment2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDensityComment2.Location = New System.Drawing.Point(15, 131)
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
        Me.lblDensityComment1.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.lblDensityComment1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDensityComment1.Location = New System.Drawing.Point(15, 119)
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
        Me.lblIrisDensity.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.lblIrisDensity.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblIrisDensity.Location = New System.Drawing.Point(6, 87)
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
        Me.sldDensity.DataType = FZ_CustomControl.DATATYPE.INT
        Me.sldDensity.DecimalDigits = 0
        Me.sldDensity.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.sldDensity.Interval = 100
        Me.sldDensity.LargeChange = 10.0R
        Me.sldDensity.Location = New System.Drawing.Point(58, 82)
        Me.sldDensity.MaxValue = 255.0R
        Me.sldDensity.Measurement = 0.0R
        Me.sldDensity.MinValue = 0.0R
        Me.sldDensity.Name = "sldDensity"
        Me.sldDensity.PushMargin = 500
        Me.sldDensity.RefreshWindow = Nothing
        Me.sldDensity.Size = New System.Drawing.Size(271, 45)
        Me.sldDensity.SliderStyle = FZ_CustomControl.ARRAYSTYLE.Normal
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
        Me.lblAdjustArea.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.lblAdjustArea.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblAdjustArea.Location = New System.Drawing.Point(6, 21)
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
        Me.lblAreaComment2.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.lblAreaComment2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblAreaComment2.Location = New System.Drawing.Point(15, 60)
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
        Me.lblAreaComment1.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.lblAreaComment1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblAreaComment1.Location = New System.Drawing.Point(15, 42)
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
        Me.btnAreaSet.ButtonStyle = FZ_CustomControl.ButtonStyle.Textbutton
        Me.btnAreaSet.DataIdent = "AreaEnabledSetting"
        Me.btnAreaSet.DataType = FZ_CustomControl.DATATYPE.FLOAT
        Me.btnAreaSet.DropDownMenu = Nothing
        Me.btnAreaSet.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnAreaSet.Icon = Nothing
        Me.btnAreaSet.IconDisabled = Nothing
        Me.btnAreaSet.ImageDisabled = Nothing
        Me.btnAreaSet.ImageEnabledOFF = Nothing
        Me.btnAreaSet.ImageEnabledON = Nothing
        Me.btnAreaSet.Location = New System.Drawing.Point(246, 14)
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
        Me.grppnlImageSetC.Controls.Add(Me.grpLenSet2)
        Me.grppnlImageSetC.FrameColor = System.Drawing.SystemColors.Control
        Me.grppnlImageSetC.FrameWidth = 0
        Me.grppnlImageSetC.Location = New System.Drawing.Point(0, 0)
        Me.grppnlImageSetC.Name = "grppnlImageSetC"
        Me.grppnlImageSetC.Size = New System.Drawing.Size(369, 598)
        Me.grppnlImageSetC.TabIndex = 1
        Me.grppnlImageSetC.TextIdent = ""
        Me.grppnlImageSetC.TitleColor = System.Drawing.SystemColors.Control
        Me.grppnlImageSetC.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grppnlImageSetC.TitleText = ""
        Me.grppnlImageSetC.TransparentBackground = True
        '
        'lbcLineBright
        '
        Me.lbcLineBright.Location = New System.Drawing.Point(13, 488)
        Me.lbcLineBright.Name = "lbcLineBright"
        Me.lbcLineBright.Size = New System.Drawing.Size(341, 115)
        Me.lbcLineBright.TabIndex = 3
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
        Me.grpLenSet2.Location = New System.Drawing.Point(13, 295)
        Me.grpLenSet2.Name = "grpLenSet2"
        Me.grpLenSet2.Size = New System.Drawing.Size(341, 192)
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
        Me.btnAutoSetFocusC.ButtonStyle = FZ_CustomControl.ButtonStyle.Textbutton
        Me.btnAutoSetFocusC.DataIdent = ""
        Me.btnAutoSetFocusC.DataType = FZ_CustomControl.DATATYPE.FLOAT
        Me.btnAutoSetFocusC.DropDownMenu = Nothing
        Me.btnAutoSetFocusC.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnAutoSetFocusC.Icon = Nothing
        Me.btnAutoSetFocusC.IconDisabled = Nothing
        Me.btnAutoSetFocusC.ImageDisabled = Nothing
        Me.btnAutoSetFocusC.ImageEnabledOFF = Nothing
        Me.btnAutoSetFocusC.ImageEnabledON = Nothing
        Me.btnAutoSetFocusC.Location = New System.Drawing.Point(199, 96)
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
        Me.sldFocus.DataType = FZ_CustomControl.DATATYPE.FLOAT
        Me.sldFocus.DecimalDigits = 0
        Me.sldFocus.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.sldFocus.Interval = 100
        Me.sldFocus.LargeChange = 10.0R
        Me.sldFocus.Location = New System.Drawing.Point(7, 57)
        Me.sldFocus.MaxValue = 1023.0R
        Me.sldFocus.Measurement = 0.0R
        Me.sldFocus.MinValue = 0.0R
        Me.sldFocus.Name = "sldFocus"
        Me.sldFocus.PushMargin = 500
        Me.sldFocus.RefreshWindow = Nothing
        Me.sldFocus.Size = New System.Drawing.Size(313, 45)
        Me.sldFocus.SliderStyle = FZ_CustomControl.ARRAYSTYLE.Normal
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
        Me.btnAutoSetAilisC.ButtonStyle = FZ_CustomControl.ButtonStyle.Textbutton
        Me.btnAutoSetAilisC.DataIdent = ""
        Me.btnAutoSetAilisC.DataType = FZ_CustomControl.DATATYPE.FLOAT
        Me.btnAutoSetAilisC.DropDownMenu = Nothing
        Me.btnAutoSetAilisC.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnAutoSetAilisC.Icon = Nothing
        Me.btnAutoSetAilisC.IconDisabled = Nothing
        Me.btnAutoSetAilisC.ImageDisabled = Nothing
        Me.btnAutoSetAilisC.ImageEnabledOFF = Nothing
        Me.btnAutoSetAilisC.ImageEnabledON = Nothing
        Me.btnAutoSetAilisC.Location = New System.Drawing.Point(142, 160)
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
        Me.sldAilis.DataType = FZ_CustomControl.DATATYPE.FLOAT
        Me.sldAilis.DecimalDigits = 0
        Me.sldAilis.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.sldAilis.Interval = 100
        Me.sldAilis.LargeChange = 10.0R
        Me.sldAilis.Location = New System.Drawing.Point(7, 123)
        Me.sldAilis.MaxValue = 100.0R
        Me.sldAilis.Measurement = 0.0R
        Me.sldAilis.MinValue = 0.0R
        Me.sldAilis.Name = "sldAilis"
        Me.sldAilis.PushMargin = 500
        Me.sldAilis.RefreshWindow = Nothing
        Me.sldAilis.Size = New System.Drawing.Size(313, 45)
        Me.sldAilis.SliderStyle = FZ_CustomControl.ARRAYSTYLE.Normal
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
        Me.sldZoom.DataType = FZ_CustomControl.DATATYPE.FLOAT
        Me.sldZoom.DecimalDigits = 0
        Me.sldZoom.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.sldZoom.Interval = 100
        Me.sldZoom.LargeChange = 10.0R
        Me.sldZoom.Location = New System.Drawing.Point(7, 18)
        Me.sldZoom.MaxValue = 1023.0R
        Me.sldZoom.Measurement = 0.0R
        Me.sldZoom.MinValue = 0.0R
        Me.sldZoom.Name = "sldZoom"
        Me.sldZoom.PushMargin = 500
        Me.sldZoom.RefreshWindow = Nothing
        Me.sldZoom.Size = New System.Drawing.Size(313, 45)
        Me.sldZoom.SliderStyle = FZ_CustomControl.ARRAYSTYLE.Normal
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
        Me.btnWhiteAutoSet.ButtonStyle = FZ_CustomControl.ButtonStyle.Textbutton
        Me.btnWhiteAutoSet.DataIdent = ""
        Me.btnWhiteAutoSet.DataType = FZ_CustomControl.DATATYPE.FLOAT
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
        Me.sldBlue.DataType = FZ_CustomControl.DATATYPE.FLOAT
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
        Me.sldBlue.SliderStyle = FZ_CustomControl.ARRAYSTYLE.Normal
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
        Me.sldGleen.DataType = FZ_CustomControl.DATATYPE.FLOAT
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
        Me.sldGleen.SliderStyle = FZ_CustomControl.ARRAYSTYLE.Normal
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
        Me.sldRed.DataType = FZ_CustomControl.DATATYPE.FLOAT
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
        Me.sldRed.SliderStyle = FZ_CustomControl.ARRAYSTYLE.Normal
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
        Me.lblAutoSetting.DataType = FZ_CustomControl.DATATYPE.BOOL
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
        Me.figSetArea.DataIdent = "areaFigure"
        Me.figSetArea.DataIdentNum_Figure = 0
        Me.figSetArea.DataType = FZ_CustomControl.DATATYPE.INT
        Me.figSetArea.DeleteDisable = True
        Me.figSetArea.ExclusionMode = True
        Me.figSetArea.FigureKind = CType(600, Short)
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
        Me.RadioButton1.DataType = FZ_CustomControl.DATATYPE.INT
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
        Me.rdoSru.DataType = FZ_CustomControl.DATATYPE.INT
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
        Me.FileDialog1.DataType = FZ_CustomControl.DATATYPE.BOOL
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
        Me.lblSiya.DataType = FZ_CustomControl.DATATYPE.BOOL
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
        Me.lblCalibFVal.DataType = FZ_CustomControl.DATATYPE.BOOL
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
        Me.lblCalibEVal.DataType = FZ_CustomControl.DATATYPE.BOOL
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
        Me.lblCalibDVal.DataType = FZ_CustomControl.DATATYPE.BOOL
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
        Me.lblCalibCVal.DataType = FZ_CustomControl.DATATYPE.BOOL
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
        Me.lblCalibBVal.DataType = FZ_CustomControl.DATATYPE.BOOL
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
        Me.lblCalibAVal.DataType = FZ_CustomControl.DATATYPE.BOOL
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
        Me.LabelEx1.DataType = FZ_CustomControl.DATATYPE.BOOL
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
        Me.lblF.DataType = FZ_CustomControl.DATATYPE.BOOL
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
        Me.lblE.DataType = FZ_CustomControl.DATATYPE.BOOL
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
        Me.lblD.DataType = FZ_CustomControl.DATATYPE.BOOL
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
        Me.lblC.DataType = FZ_CustomControl.DATATYPE.BOOL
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
        Me.lblB.DataType = FZ_CustomControl.DATATYPE.BOOL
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
        Me.lblA.DataType = FZ_CustomControl.DATATYPE.BOOL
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
        Me.btnRegion.ButtonStyle = FZ_CustomControl.ButtonStyle.Textbutton
        Me.btnRegion.DataIdent = ""
        Me.btnRegion.DataType = FZ_CustomControl.DATATYPE.FLOAT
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
        Me.btnSampling.ButtonStyle = FZ_CustomControl.ButtonStyle.Textbutton
        Me.btnSampling.DataIdent = ""
        Me.btnSampling.DataType = FZ_CustomControl.DATATYPE.FLOAT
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
        Me.btnModel.ButtonStyle = FZ_CustomControl.ButtonStyle.Textbutton
        Me.btnModel.DataIdent = ""
        Me.btnModel.DataType = FZ_CustomControl.DATATYPE.FLOAT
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
        Me.cmbOriginPoint.DataType = FZ_CustomControl.DATATYPE.FLOAT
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
        Me.cmbPoint.DataType = FZ_CustomControl.DATATYPE.FLOAT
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
        Me.btnEdit.ButtonStyle = FZ_CustomControl.ButtonStyle.Textbutton
        Me.btnEdit.DataIdent = ""
        Me.btnEdit.DataType = FZ_CustomControl.DATATYPE.FLOAT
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
        Me.btnMakeCalib.ButtonStyle = FZ_CustomControl.ButtonStyle.Textbutton
        Me.btnMakeCalib.DataIdent = ""
        Me.btnMakeCalib.DataType = FZ_CustomControl.DATATYPE.FLOAT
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
        Me.btnDelete.ButtonStyle = FZ_CustomControl.ButtonStyle.Textbutton
        Me.btnDelete.DataIdent = ""
        Me.btnDelete.DataType = FZ_CustomControl.DATATYPE.FLOAT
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
        Me.numBai.DataType = FZ_CustomControl.DATATYPE.FLOAT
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
        Me.lblBai.DataType = FZ_CustomControl.DATATYPE.BOOL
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
        Me.lblOriginPoint.DataType = FZ_CustomControl.DATATYPE.BOOL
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
        Me.lblPintMemo.DataType = FZ_CustomControl.DATATYPE.BOOL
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
        Me.lblPoint.DataType = FZ_CustomControl.DATATYPE.BOOL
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
        Me.rdoVal.DataType = FZ_CustomControl.DATATYPE.FLOAT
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
        Me.rdoPoint.DataType = FZ_CustomControl.DATATYPE.FLOAT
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
        Me.rdoSampling.DataType = FZ_CustomControl.DATATYPE.FLOAT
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
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.Textbutton
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = Nothing
        Me.btnCancel.ImageEnabledOFF = Nothing
        Me.btnCancel.ImageEnabledON = Nothing
        Me.btnCancel.Location = New System.Drawing.Point(287, 629)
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
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.Textbutton
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = Nothing
        Me.btnOK.ImageEnabledOFF = Nothing
        Me.btnOK.ImageEnabledON = Nothing
        Me.btnOK.Location = New System.Drawing.Point(201, 629)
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
        'tabCamera0
        '
        Me.tabCamera0.Controls.Add(Me.tcNormal2)
        Me.tabCamera0.Controls.Add(Me.tsbNormal2)
        Me.tabCamera0.Location = New System.Drawing.Point(4, 23)
        Me.tabCamera0.Name = "tabCamera0"
        Me.tabCamera0.Size = New System.Drawing.Size(1016, 717)
        Me.tabCamera0.TabIndex = 0
        Me.tabCamera0.Text = "カメラ0"
        '
        'tsbNormal2
        '
        Me.tsbNormal2.ButtonImageDisabled = CType(resources.GetObject("tsbNormal2.ButtonImageDisabled"), System.Drawing.Image)
        Me.tsbNormal2.ButtonImageOFF = CType(resources.GetObject("tsbNormal2.ButtonImageOFF"), System.Drawing.Image)
        Me.tsbNormal2.ButtonImageON = CType(resources.GetObject("tsbNormal2.ButtonImageON"), System.Drawing.Image)
        Me.tsbNormal2.ButtonWidth = 136
        Me.tsbNormal2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.tsbNormal2.Location = New System.Drawing.Point(0, 0)
        Me.tsbNormal2.Name = "tsbNormal2"
        Me.tsbNormal2.Size = New System.Drawing.Size(1024, 30)
        Me.tsbNormal2.TabControl = Nothing
        Me.tsbNormal2.TabIndex = 41
        '
        'tabCamera1
        '
        Me.tabCamera1.Location = New System.Drawing.Point(4, 23)
        Me.tabCamera1.Name = "tabCamera1"
        Me.tabCamera1.Size = New System.Drawing.Size(1016, 717)
        Me.tabCamera1.TabIndex = 1
        Me.tabCamera1.Text = "カメラ1"
        '
        'tabCamera2
        '
        Me.tabCamera2.Location = New System.Drawing.Point(4, 23)
        Me.tabCamera2.Name = "tabCamera2"
        Me.tabCamera2.Size = New System.Drawing.Size(1016, 717)
        Me.tabCamera2.TabIndex = 2
        Me.tabCamera2.Text = "カメラ2"
        '
        'tabCamera3
        '
        Me.tabCamera3.Location = New System.Drawing.Point(4, 23)
        Me.tabCamera3.Name = "tabCamera3"
        Me.tabCamera3.Size = New System.Drawing.Size(1016, 717)
        Me.tabCamera3.TabIndex = 3
        Me.tabCamera3.Text = "カメラ3"
        '
        'tabCamera4
        '
        Me.tabCamera4.Location = New System.Drawing.Point(4, 23)
        Me.tabCamera4.Name = "tabCamera4"
        Me.tabCamera4.Size = New System.Drawing.Size(1016, 717)
        Me.tabCamera4.TabIndex = 4
        Me.tabCamera4.Text = "カメラ4"
        '
        'tabCamera5
        '
        Me.tabCamera5.Location = New System.Drawing.Point(4, 23)
        Me.tabCamera5.Name = "tabCamera5"
        Me.tabCamera5.Size = New System.Drawing.Size(1016, 717)
        Me.tabCamera5.TabIndex = 5
        Me.tabCamera5.Text = "カメラ5"
        '
        'tabCamera6
        '
        Me.tabCamera6.Location = New System.Drawing.Point(4, 23)
        Me.tabCamera6.Name = "tabCamera6"
        Me.tabCamera6.Size = New System.Drawing.Size(1016, 717)
        Me.tabCamera6.TabIndex = 6
        Me.tabCamera6.Text = "カメラ6"
        '
        'tabCamera7
        '
        Me.tabCamera7.Location = New System.Drawing.Point(4, 23)
        Me.tabCamera7.Name = "tabCamera7"
        Me.tabCamera7.Size = New System.Drawing.Size(1016, 717)
        Me.tabCamera7.TabIndex = 7
        Me.tabCamera7.Text = "カメラ7"
        '
        'tabmenuCameraSelect
        '
        Me.tabmenuCameraSelect.Controls.Add(Me.grpCameraModelSet)
        Me.tabmenuCameraSelect.Controls.Add(Me.grpTransferImage)
        Me.tabmenuCameraSelect.Controls.Add(Me.grpSelectSet)
        Me.tabmenuCameraSelect.Location = New System.Drawing.Point(4, 23)
        Me.tabmenuCameraSelect.Name = "tabmenuCameraSelect"
        Me.tabmenuCameraSelect.Size = New System.Drawing.Size(1016, 717)
        Me.tabmenuCameraSelect.TabIndex = 8
        Me.tabmenuCameraSelect.Text = "カメラ選択"
        '
        'grpCameraModelSet
        '
        Me.grpCameraModelSet.Controls.Add(Me.lblCameraModelSelectWarnMsg)
        Me.grpCameraModelSet.Controls.Add(Me.ctlCameraModelSelect7)
        Me.grpCameraModelSet.Controls.Add(Me.ctlCameraModelSelect6)
        Me.grpCameraModelSet.Controls.Add(Me.ctlCameraModelSelect5)
        Me.grpCameraModelSet.Controls.Add(Me.ctlCameraModelSelect4)
        Me.grpCameraModelSet.Controls.Add(Me.ctlCameraModelSelect3)
        Me.grpCameraModelSet.Controls.Add(Me.ctlCameraModelSelect2)
        Me.grpCameraModelSet.Controls.Add(Me.ctlCameraModelSelect1)
        Me.grpCameraModelSet.Controls.Add(Me.ctlCameraModelSelect0)
        Me.grpCameraModelSet.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpCameraModelSet.FrameWidth = 2
        Me.grpCameraModelSet.Location = New System.Drawing.Point(16, 311)
        Me.grpCameraModelSet.Name = "grpCameraModelSet"
        Me.grpCameraModelSet.Size = New System.Drawing.Size(341, 290)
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
        Me.lblCameraModelSelectWarnMsg.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.lblCameraModelSelectWarnMsg.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblCameraModelSelectWarnMsg.ForeColor = System.Drawing.Color.Red
        Me.lblCameraModelSelectWarnMsg.Location = New System.Drawing.Point(9, 231)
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
        'ctlCameraModelSelect7
        '
        Me.ctlCameraModelSelect7.Location = New System.Drawing.Point(9, 205)
        Me.ctlCameraModelSelect7.Name = "ctlCameraModelSelect7"
        Me.ctlCameraModelSelect7.Size = New System.Drawing.Size(315, 20)
        Me.ctlCameraModelSelect7.TabIndex = 7
        '
        'ctlCameraModelSelect6
        '
        Me.ctlCameraModelSelect6.Location = New System.Drawing.Point(9, 179)
        Me.ctlCameraModelSelect6.Name = "ctlCameraModelSelect6"
        Me.ctlCameraModelSelect6.Size = New System.Drawing.Size(315, 20)
        Me.ctlCameraModelSelect6.TabIndex = 6
        '
        'ctlCameraModelSelect5
        '
        Me.ctlCameraModelSelect5.Location = New System.Drawing.Point(9, 153)
        Me.ctlCameraModelSelect5.Name = "ctlCameraModelSelect5"
        Me.ctlCameraModelSelect5.Size = New System.Drawing.Size(315, 20)
        Me.ctlCameraModelSelect5.TabIndex = 5
        '
        'ctlCameraModelSelect4
        '
        Me.ctlCameraModelSelect4.Location = New System.Drawing.Point(9, 127)
        Me.ctlCameraModelSelect4.Name = "ctlCameraModelSelect4"
        Me.ctlCameraModelSelect4.Size = New System.Drawing.Size(315, 20)
        Me.ctlCameraModelSelect4.TabIndex = 4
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
        Me.grpTransferImage.Controls.Add(Me.chkTransferImg4)
        Me.grpTransferImage.Controls.Add(Me.chkTransferImg7)
        Me.grpTransferImage.Controls.Add(Me.chkTransferImg6)
        Me.grpTransferImage.Controls.Add(Me.chkTransferImg5)
        Me.grpTransferImage.Controls.Add(Me.chkTransferImg0)
        Me.grpTransferImage.Controls.Add(Me.chkTransferImg3)
        Me.grpTransferImage.Controls.Add(Me.chkTransferImg2)
        Me.grpTransferImage.Controls.Add(Me.chkTransferImg1)
        Me.grpTransferImage.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpTransferImage.FrameWidth = 2
        Me.grpTransferImage.Location = New System.Drawing.Point(16, 160)
        Me.grpTransferImage.Name = "grpTransferImage"
        Me.grpTransferImage.Size = New System.Drawing.Size(341, 145)
        Me.grpTransferImage.TabIndex = 1
        Me.grpTransferImage.TextIdent = ""
        Me.grpTransferImage.TitleColor = System.Drawing.SystemColors.WindowText
        Me.grpTransferImage.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpTransferImage.TitleText = "画像転送"
        Me.grpTransferImage.TransparentBackground = False
        '
        'chkTransferImg4
        '
        Me.chkTransferImg4.Checked = True
        Me.chkTransferImg4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTransferImg4.DataIdent = "cameraMask"
        Me.chkTransferImg4.DataType = FZ_CustomControl.DATATYPE.FLOAT
        Me.chkTransferImg4.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.chkTransferImg4.Location = New System.Drawing.Point(177, 26)
        Me.chkTransferImg4.Name = "chkTransferImg4"
        Me.chkTransferImg4.RefreshWindow = Nothing
        Me.chkTransferImg4.Size = New System.Drawing.Size(121, 21)
        Me.chkTransferImg4.TabIndex = 8
        Me.chkTransferImg4.Text = "カメラ4"
        Me.chkTransferImg4.TextIdent = ""
        Me.chkTransferImg4.UnitNo = -1
        Me.chkTransferImg4.ValueOff = 0
        Me.chkTransferImg4.ValueOn = 1
        '
        'chkTransferImg7
        '
        Me.chkTransferImg7.Checked = True
        Me.chkTransferImg7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTransferImg7.DataIdent = "cameraMask"
        Me.chkTransferImg7.DataType = FZ_CustomControl.DATATYPE.FLOAT
        Me.chkTransferImg7.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.chkTransferImg7.Location = New System.Drawing.Point(177, 107)
        Me.chkTransferImg7.Name = "chkTransferImg7"
        Me.chkTransferImg7.RefreshWindow = Nothing
        Me.chkTransferImg7.Size = New System.Drawing.Size(121, 21)
        Me.chkTransferImg7.TabIndex = 7
        Me.chkTransferImg7.Text = "カメラ7"
        Me.chkTransferImg7.TextIdent = ""
        Me.chkTransferImg7.UnitNo = -1
        Me.chkTransferImg7.ValueOff = 0
        Me.chkTransferImg7.ValueOn = 1
        '
        'chkTransferImg6
        '
        Me.chkTransferImg6.Checked = True
        Me.chkTransferImg6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTransferImg6.DataIdent = "cameraMask"
        Me.chkTransferImg6.DataType = FZ_CustomControl.DATATYPE.FLOAT
        Me.chkTransferImg6.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.chkTransferImg6.Location = New System.Drawing.Point(177, 80)
        Me.chkTransferImg6.Name = "chkTransferImg6"
        Me.chkTransferImg6.RefreshWindow = Nothing
        Me.chkTransferImg6.Size = New System.Drawing.Size(121, 21)
        Me.chkTransferImg6.TabIndex = 6
        Me.chkTransferImg6.Text = "カメラ6"
        Me.chkTransferImg6.TextIdent = ""
        Me.chkTransferImg6.UnitNo = -1
        Me.chkTransferImg6.ValueOff = 0
        Me.chkTransferImg6.ValueOn = 1
        '
        'chkTransferImg5
        '
        Me.chkTransferImg5.Checked = True
        Me.chkTransferImg5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTransferImg5.DataIdent = "cameraMask"
        Me.chkTransferImg5.DataType = FZ_CustomControl.DATATYPE.FLOAT
        Me.chkTransferImg5.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.chkTransferImg5.Location = New System.Drawing.Point(177, 53)
        Me.chkTransferImg5.Name = "chkTransferImg5"
        Me.chkTransferImg5.RefreshWindow = Nothing
        Me.chkTransferImg5.Size = New System.Drawing.Size(121, 21)
        Me.chkTransferImg5.TabIndex = 5
        Me.chkTransferImg5.Text = "カメラ5"
        Me.chkTransferImg5.TextIdent = ""
        Me.chkTransferImg5.UnitNo = -1
        Me.chkTransferImg5.ValueOff = 0
        Me.chkTransferImg5.ValueOn = 1
        '
        'chkTransferImg0
        '
        Me.chkTransferImg0.Checked = True
        Me.chkTransferImg0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTransferImg0.DataIdent = "cameraMask"
        Me.chkTransferImg0.DataType = FZ_CustomControl.DATATYPE.FLOAT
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
        Me.chkTransferImg3.DataType = FZ_CustomControl.DATATYPE.FLOAT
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
        Me.chkTransferImg2.DataType = FZ_CustomControl.DATATYPE.FLOAT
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
        Me.chkTransferImg1.DataType = FZ_CustomControl.DATATYPE.FLOAT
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
        Me.grpSelectSet.Controls.Add(Me.Panel2)
        Me.grpSelectSet.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpSelectSet.FrameWidth = 2
        Me.grpSelectSet.Location = New System.Drawing.Point(16, 15)
        Me.grpSelectSet.Name = "grpSelectSet"
        Me.grpSelectSet.Size = New System.Drawing.Size(341, 139)
        Me.grpSelectSet.TabIndex = 2
        Me.grpSelectSet.TextIdent = ""
        Me.grpSelectSet.TitleColor = System.Drawing.Color.Black
        Me.grpSelectSet.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpSelectSet.TitleText = "選択設定"
        Me.grpSelectSet.TransparentBackground = False
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.Controls.Add(Me.Panel1)
        Me.Panel2.Location = New System.Drawing.Point(3, 19)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(330, 111)
        Me.Panel2.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.cmbCameraNo3)
        Me.Panel1.Controls.Add(Me.cmbCameraNo7)
        Me.Panel1.Controls.Add(Me.lblCameraNo3)
        Me.Panel1.Controls.Add(Me.lblCameraNo7)
        Me.Panel1.Controls.Add(Me.cmbCameraNo2)
        Me.Panel1.Controls.Add(Me.cmbCameraNo6)
        Me.Panel1.Controls.Add(Me.lblCameraNo2)
        Me.Panel1.Controls.Add(Me.lblCameraNo6)
        Me.Panel1.Controls.Add(Me.cmbCameraNo1)
        Me.Panel1.Controls.Add(Me.cmbCameraNo5)
        Me.Panel1.Controls.Add(Me.lblCameraNo1)
        Me.Panel1.Controls.Add(Me.lblCameraNo5)
        Me.Panel1.Controls.Add(Me.cmbCameraNo0)
        Me.Panel1.Controls.Add(Me.cmbCameraNo4)
        Me.Panel1.Controls.Add(Me.lblCameraNo0)
        Me.Panel1.Controls.Add(Me.lblCameraNo4)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(307, 226)
        Me.Panel1.TabIndex = 3
        '
        'cmbCameraNo3
        '
        Me.cmbCameraNo3.DataIdent = "cameraNo3"
        Me.cmbCameraNo3.DataType = FZ_CustomControl.DATATYPE.FLOAT
        Me.cmbCameraNo3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbCameraNo3.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cmbCameraNo3.Location = New System.Drawing.Point(157, 90)
        Me.cmbCameraNo3.Name = "cmbCameraNo3"
        Me.cmbCameraNo3.RefreshWindow = Nothing
        Me.cmbCameraNo3.Size = New System.Drawing.Size(147, 21)
        Me.cmbCameraNo3.TabIndex = 8
        Me.cmbCameraNo3.UnitNo = -1
        '
        'cmbCameraNo7
        '
        Me.cmbCameraNo7.DataIdent = "cameraNo7"
        Me.cmbCameraNo7.DataType = FZ_CustomControl.DATATYPE.FLOAT
        Me.cmbCameraNo7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbCameraNo7.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cmbCameraNo7.Location = New System.Drawing.Point(157, 198)
        Me.cmbCameraNo7.Name = "cmbCameraNo7"
        Me.cmbCameraNo7.RefreshWindow = Nothing
        Me.cmbCameraNo7.Size = New System.Drawing.Size(147, 21)
        Me.cmbCameraNo7.TabIndex = 16
        Me.cmbCameraNo7.UnitNo = -1
        '
        'lblCameraNo3
        '
        Me.lblCameraNo3.DataIdent = ""
        Me.lblCameraNo3.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.lblCameraNo3.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblCameraNo3.Location = New System.Drawing.Point(5, 94)
        Me.lblCameraNo3.Name = "lblCameraNo3"
        Me.lblCameraNo3.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCameraNo3.RefreshWindow = Nothing
        Me.lblCameraNo3.Size = New System.Drawing.Size(146, 17)
        Me.lblCameraNo3.StopChangeEvent = True
        Me.lblCameraNo3.TabIndex = 7
        Me.lblCameraNo3.Text = "カメラNo : "
        Me.lblCameraNo3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCameraNo3.TextIdent = ""
        Me.lblCameraNo3.TransparentBackground = True
        Me.lblCameraNo3.UnitNo = -1
        '
        'lblCameraNo7
        '
        Me.lblCameraNo7.DataIdent = ""
        Me.lblCameraNo7.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.lblCameraNo7.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblCameraNo7.Location = New System.Drawing.Point(5, 202)
        Me.lblCameraNo7.Name = "lblCameraNo7"
        Me.lblCameraNo7.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCameraNo7.RefreshWindow = Nothing
        Me.lblCameraNo7.Size = New System.Drawing.Size(146, 17)
        Me.lblCameraNo7.StopChangeEvent = True
        Me.lblCameraNo7.TabIndex = 15
        Me.lblCameraNo7.Text = "カメラNo : "
        Me.lblCameraNo7.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCameraNo7.TextIdent = ""
        Me.lblCameraNo7.TransparentBackground = True
        Me.lblCameraNo7.UnitNo = -1
        '
        'cmbCameraNo2
        '
        Me.cmbCameraNo2.DataIdent = "cameraNo2"
        Me.cmbCameraNo2.DataType = FZ_CustomControl.DATATYPE.FLOAT
        Me.cmbCameraNo2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbCameraNo2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cmbCameraNo2.Location = New System.Drawing.Point(157, 63)
        Me.cmbCameraNo2.Name = "cmbCameraNo2"
        Me.cmbCameraNo2.RefreshWindow = Nothing
        Me.cmbCameraNo2.Size = New System.Drawing.Size(147, 21)
        Me.cmbCameraNo2.TabIndex = 6
        Me.cmbCameraNo2.UnitNo = -1
        '
        'cmbCameraNo6
        '
        Me.cmbCameraNo6.DataIdent = "cameraNo6"
        Me.cmbCameraNo6.DataType = FZ_CustomControl.DATATYPE.FLOAT
        Me.cmbCameraNo6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbCameraNo6.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cmbCameraNo6.Location = New System.Drawing.Point(157, 171)
        Me.cmbCameraNo6.Name = "cmbCameraNo6"
        Me.cmbCameraNo6.RefreshWindow = Nothing
        Me.cmbCameraNo6.Size = New System.Drawing.Size(147, 21)
        Me.cmbCameraNo6.TabIndex = 14
        Me.cmbCameraNo6.UnitNo = -1
        '
        'lblCameraNo2
        '
        Me.lblCameraNo2.DataIdent = ""
        Me.lblCameraNo2.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.lblCameraNo2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblCameraNo2.Location = New System.Drawing.Point(5, 67)
        Me.lblCameraNo2.Name = "lblCameraNo2"
        Me.lblCameraNo2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCameraNo2.RefreshWindow = Nothing
        Me.lblCameraNo2.Size = New System.Drawing.Size(146, 17)
        Me.lblCameraNo2.StopChangeEvent = True
        Me.lblCameraNo2.TabIndex = 5
        Me.lblCameraNo2.Text = "カメラNo : "
        Me.lblCameraNo2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCameraNo2.TextIdent = ""
        Me.lblCameraNo2.TransparentBackground = True
        Me.lblCameraNo2.UnitNo = -1
        '
        'lblCameraNo6
        '
        Me.lblCameraNo6.DataIdent = ""
        Me.lblCameraNo6.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.lblCameraNo6.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblCameraNo6.Location = New System.Drawing.Point(5, 175)
        Me.lblCameraNo6.Name = "lblCameraNo6"
        Me.lblCameraNo6.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCameraNo6.RefreshWindow = Nothing
        Me.lblCameraNo6.Size = New System.Drawing.Size(146, 17)
        Me.lblCameraNo6.StopChangeEvent = True
        Me.lblCameraNo6.TabIndex = 13
        Me.lblCameraNo6.Text = "カメラNo : "
        Me.lblCameraNo6.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCameraNo6.TextIdent = ""
        Me.lblCameraNo6.TransparentBackground = True
        Me.lblCameraNo6.UnitNo = -1
        '
        'cmbCameraNo1
        '
        Me.cmbCameraNo1.DataIdent = "cameraNo1"
        Me.cmbCameraNo1.DataType = FZ_CustomControl.DATATYPE.FLOAT
        Me.cmbCameraNo1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbCameraNo1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cmbCameraNo1.Location = New System.Drawing.Point(157, 36)
        Me.cmbCameraNo1.Name = "cmbCameraNo1"
        Me.cmbCameraNo1.RefreshWindow = Nothing
        Me.cmbCameraNo1.Size = New System.Drawing.Size(147, 21)
        Me.cmbCameraNo1.TabIndex = 4
        Me.cmbCameraNo1.UnitNo = -1
        '
        'cmbCameraNo5
        '
        Me.cmbCameraNo5.DataIdent = "cameraNo5"
        Me.cmbCameraNo5.DataType = FZ_CustomControl.DATATYPE.FLOAT
        Me.cmbCameraNo5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbCameraNo5.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cmbCameraNo5.Location = New System.Drawing.Point(157, 144)
        Me.cmbCameraNo5.Name = "cmbCameraNo5"
        Me.cmbCameraNo5.RefreshWindow = Nothing
        Me.cmbCameraNo5.Size = New System.Drawing.Size(147, 21)
        Me.cmbCameraNo5.TabIndex = 12
        Me.cmbCameraNo5.UnitNo = -1
        '
        'lblCameraNo1
        '
        Me.lblCameraNo1.DataIdent = ""
        Me.lblCameraNo1.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.lblCameraNo1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblCameraNo1.Location = New System.Drawing.Point(5, 40)
        Me.lblCameraNo1.Name = "lblCameraNo1"
        Me.lblCameraNo1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCameraNo1.RefreshWindow = Nothing
        Me.lblCameraNo1.Size = New System.Drawing.Size(146, 17)
        Me.lblCameraNo1.StopChangeEvent = True
        Me.lblCameraNo1.TabIndex = 3
        Me.lblCameraNo1.Text = "カメラNo : "
        Me.lblCameraNo1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCameraNo1.TextIdent = ""
        Me.lblCameraNo1.TransparentBackground = True
        Me.lblCameraNo1.UnitNo = -1
        '
        'lblCameraNo5
        '
        Me.lblCameraNo5.DataIdent = ""
        Me.lblCameraNo5.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.lblCameraNo5.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblCameraNo5.Location = New System.Drawing.Point(5, 148)
        Me.lblCameraNo5.Name = "lblCameraNo5"
        Me.lblCameraNo5.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCameraNo5.RefreshWindow = Nothing
        Me.lblCameraNo5.Size = New System.Drawing.Size(146, 17)
        Me.lblCameraNo5.StopChangeEvent = True
        Me.lblCameraNo5.TabIndex = 11
        Me.lblCameraNo5.Text = "カメラNo : "
        Me.lblCameraNo5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCameraNo5.TextIdent = ""
        Me.lblCameraNo5.TransparentBackground = True
        Me.lblCameraNo5.UnitNo = -1
        '
        'cmbCameraNo0
        '
        Me.cmbCameraNo0.DataIdent = "cameraNo0"
        Me.cmbCameraNo0.DataType = FZ_CustomControl.DATATYPE.FLOAT
        Me.cmbCameraNo0.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbCameraNo0.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cmbCameraNo0.Location = New System.Drawing.Point(157, 9)
        Me.cmbCameraNo0.Name = "cmbCameraNo0"
        Me.cmbCameraNo0.RefreshWindow = Nothing
        Me.cmbCameraNo0.Size = New System.Drawing.Size(147, 21)
        Me.cmbCameraNo0.TabIndex = 2
        Me.cmbCameraNo0.UnitNo = -1
        '
        'cmbCameraNo4
        '
        Me.cmbCameraNo4.DataIdent = "cameraNo4"
        Me.cmbCameraNo4.DataType = FZ_CustomControl.DATATYPE.FLOAT
        Me.cmbCameraNo4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbCameraNo4.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cmbCameraNo4.Location = New System.Drawing.Point(157, 117)
        Me.cmbCameraNo4.Name = "cmbCameraNo4"
        Me.cmbCameraNo4.RefreshWindow = Nothing
        Me.cmbCameraNo4.Size = New System.Drawing.Size(147, 21)
        Me.cmbCameraNo4.TabIndex = 10
        Me.cmbCameraNo4.UnitNo = -1
        '
        'lblCameraNo0
        '
        Me.lblCameraNo0.DataIdent = ""
        Me.lblCameraNo0.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.lblCameraNo0.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblCameraNo0.Location = New System.Drawing.Point(5, 13)
        Me.lblCameraNo0.Name = "lblCameraNo0"
        Me.lblCameraNo0.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCameraNo0.RefreshWindow = Nothing
        Me.lblCameraNo0.Size = New System.Drawing.Size(146, 17)
        Me.lblCameraNo0.StopChangeEvent = True
        Me.lblCameraNo0.TabIndex = 0
        Me.lblCameraNo0.Text = "カメラNo : "
        Me.lblCameraNo0.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCameraNo0.TextIdent = ""
        Me.lblCameraNo0.TransparentBackground = True
        Me.lblCameraNo0.UnitNo = -1
        '
        'lblCameraNo4
        '
        Me.lblCameraNo4.DataIdent = ""
        Me.lblCameraNo4.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.lblCameraNo4.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblCameraNo4.Location = New System.Drawing.Point(5, 121)
        Me.lblCameraNo4.Name = "lblCameraNo4"
        Me.lblCameraNo4.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCameraNo4.RefreshWindow = Nothing
        Me.lblCameraNo4.Size = New System.Drawing.Size(146, 17)
        Me.lblCameraNo4.StopChangeEvent = True
        Me.lblCameraNo4.TabIndex = 9
        Me.lblCameraNo4.Text = "カメラNo : "
        Me.lblCameraNo4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCameraNo4.TextIdent = ""
        Me.lblCameraNo4.TransparentBackground = True
        Me.lblCameraNo4.UnitNo = -1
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
        'ImageButton1
        '
        Me.ImageButton1.BorderColor = System.Drawing.Color.Empty
        Me.ImageButton1.ButtonStyle = FZ_CustomControl.ButtonStyle.Textbutton
        Me.ImageButton1.DataIdent = ""
        Me.ImageButton1.DataType = FZ_CustomControl.DATATYPE.BOOL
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
        Me.ImageButton2.ButtonStyle = FZ_CustomControl.ButtonStyle.Textbutton
        Me.ImageButton2.DataIdent = ""
        Me.ImageButton2.DataType = FZ_CustomControl.DATATYPE.BOOL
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
        Me.ImageButton3.ButtonStyle = FZ_CustomControl.ButtonStyle.Textbutton
        Me.ImageButton3.DataIdent = ""
        Me.ImageButton3.DataType = FZ_CustomControl.DATATYPE.BOOL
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
        'tcNormal
        '
        Me.tcNormal.Controls.Add(Me.tabCamera0)
        Me.tcNormal.Controls.Add(Me.tabCamera1)
        Me.tcNormal.Controls.Add(Me.tabCamera2)
        Me.tcNormal.Controls.Add(Me.tabCamera3)
        Me.tcNormal.Controls.Add(Me.tabCamera4)
        Me.tcNormal.Controls.Add(Me.tabCamera5)
        Me.tcNormal.Controls.Add(Me.tabCamera6)
        Me.tcNormal.Controls.Add(Me.tabCamera7)
        Me.tcNormal.Controls.Add(Me.tabmenuCameraSelect)
        Me.tcNormal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.tcNormal.Location = New System.Drawing.Point(-4, 7)
        Me.tcNormal.Name = "tcNormal"
        Me.tcNormal.SelectedIndex = 0
        Me.tcNormal.Size = New System.Drawing.Size(1024, 744)
        Me.tcNormal.TabIndex = 3
        '
        'tabpageCamera
        '
        Me.tabpageCamera.Location = New System.Drawing.Point(0, 0)
        Me.tabpageCamera.Name = "tabpageCamera"
        Me.tabpageCamera.Size = New System.Drawing.Size(200, 100)
        Me.tabpageCamera.TabIndex = 0
        '
        'tsbNormal
        '
        Me.tsbNormal.ButtonImageDisabled = CType(resources.GetObject("tsbNormal.ButtonImageDisabled"), System.Drawing.Image)
        Me.tsbNormal.ButtonImageOFF = CType(resources.GetObject("tsbNormal.ButtonImageOFF"), System.Drawing.Image)
        Me.tsbNormal.ButtonImageON = CType(resources.GetObject("tsbNormal.ButtonImageON"), System.Drawing.Image)
        Me.tsbNormal.ButtonWidth = 96
        Me.tsbNormal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.tsbNormal.Location = New System.Drawing.Point(0, 0)
        Me.tsbNormal.Name = "tsbNormal"
        Me.tsbNormal.Size = New System.Drawing.Size(1024, 30)
        Me.tsbNormal.TabControl = Nothing
        Me.tsbNormal.TabIndex = 4
        '
        'lblCommentCameraModelSet
        '
        Me.lblCommentCameraModelSet.DataIdent = ""
        Me.lblCommentCameraModelSet.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.lblCommentCameraModelSet.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblCommentCameraModelSet.Location = New System.Drawing.Point(9, 231)
        Me.lblCommentCameraModelSet.Name = "lblCommentCameraModelSet"
        Me.lblCommentCameraModelSet.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCommentCameraModelSet.RefreshWindow = Nothing
        Me.lblCommentCameraModelSet.Size = New System.Drawing.Size(315, 50)
        Me.lblCommentCameraModelSet.StopChangeEvent = True
        Me.lblCommentCameraModelSet.TabIndex = 8
        Me.lblCommentCameraModelSet.Text = "カメラ機種変更警告"
        Me.lblCommentCameraModelSet.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCommentCameraModelSet.TextIdent = ""
        Me.lblCommentCameraModelSet.TransparentBackground = True
        Me.lblCommentCameraModelSet.UnitNo = -1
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
        Me.tabCamera0.ResumeLayout(False)
        Me.tabmenuCameraSelect.ResumeLayout(False)
        Me.grpCameraModelSet.ResumeLayout(False)
        Me.grpTransferImage.ResumeLayout(False)
        Me.grpSelectSet.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.tcNormal.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
