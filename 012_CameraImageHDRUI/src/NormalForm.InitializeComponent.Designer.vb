Partial Class NormalForm
    Inherits ProcItemForm.ProcItemForm

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使用して変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NormalForm))
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.ImageButton1 = New FZ_CustomControl.ImageButton
        Me.ImageButton2 = New FZ_CustomControl.ImageButton
        Me.ImageButton3 = New FZ_CustomControl.ImageButton
        Me.tmrWhiteBalance = New System.Windows.Forms.Timer
        Me.TimerCamParaCheck = New System.Windows.Forms.Timer
        Me.tsbNormal2 = New FZ_CustomControl.TabSwitchButtons
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.grpDispImage = New FZ_CustomControl.GroupPanel
        Me.RadioButton1 = New FZ_CustomControl.RadioButtonEx
        Me.rdoSru = New FZ_CustomControl.RadioButtonEx
        Me.FileDialog1 = New FZ_CustomControl.FileDialog
        Me.grpCalib = New FZ_CustomControl.GroupPanel
        Me.lblSiya = New FZ_CustomControl.LabelEx
        Me.lblCalibFVal = New FZ_CustomControl.LabelEx
        Me.lblCalibEVal = New FZ_CustomControl.LabelEx
        Me.lblCalibDVal = New FZ_CustomControl.LabelEx
        Me.lblCalibCVal = New FZ_CustomControl.LabelEx
        Me.lblCalibBVal = New FZ_CustomControl.LabelEx
        Me.lblCalibAVal = New FZ_CustomControl.LabelEx
        Me.cmbUnitSelect = New System.Windows.Forms.ComboBox
        Me.LabelEx1 = New FZ_CustomControl.LabelEx
        Me.lblF = New FZ_CustomControl.LabelEx
        Me.lblE = New FZ_CustomControl.LabelEx
        Me.lblD = New FZ_CustomControl.LabelEx
        Me.lblC = New FZ_CustomControl.LabelEx
        Me.lblB = New FZ_CustomControl.LabelEx
        Me.lblA = New FZ_CustomControl.LabelEx
        Me.grpPointSet = New FZ_CustomControl.GroupPanel
        Me.btnRegion = New FZ_CustomControl.ImageButton
        Me.btnSampling = New FZ_CustomControl.ImageButton
        Me.btnModel = New FZ_CustomControl.ImageButton
        Me.lstPointSet = New System.Windows.Forms.ListView
        Me.cmbOriginPoint = New FZ_CustomControl.ComboBoxEx
        Me.cmbPoint = New FZ_CustomControl.ComboBoxEx
        Me.btnEdit = New FZ_CustomControl.ImageButton
        Me.btnMakeCalib = New FZ_CustomControl.ImageButton
        Me.btnDelete = New FZ_CustomControl.ImageButton
        Me.numBai = New FZ_CustomControl.NumericBox
        Me.lblBai = New FZ_CustomControl.LabelEx
        Me.lblOriginPoint = New FZ_CustomControl.LabelEx
        Me.lblPintMemo = New FZ_CustomControl.LabelEx
        Me.lblPoint = New FZ_CustomControl.LabelEx
        Me.GroupPanel6 = New FZ_CustomControl.GroupPanel
        Me.rdoVal = New FZ_CustomControl.RadioButtonEx
        Me.rdoPoint = New FZ_CustomControl.RadioButtonEx
        Me.rdoSampling = New FZ_CustomControl.RadioButtonEx
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.grppnlImageSetI = New FZ_CustomControl.GroupPanel
        Me.GroupPanel9 = New FZ_CustomControl.GroupPanel
        Me.lblAutoSetting = New FZ_CustomControl.LabelEx
        Me.btnWhiteAutoSet = New FZ_CustomControl.ImageButton
        Me.sldBlue = New FZ_CustomControl.SliderSet
        Me.sldGreen = New FZ_CustomControl.SliderSet
        Me.sldRed = New FZ_CustomControl.SliderSet
        Me.grppnlFigureSetI = New FZ_CustomControl.GroupPanel
        Me.figSetArea = New FZ_CustomControl.FigureSetControl
        Me.imgMain = New FZ_CustomControl.SetupImageWindow
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.grpLenSet3 = New FZ_CustomControl.GroupPanel
        Me.lblDensityComment2 = New FZ_CustomControl.LabelEx
        Me.lblDensityComment1 = New FZ_CustomControl.LabelEx
        Me.lblIrisDensity = New FZ_CustomControl.LabelEx
        Me.sldDensity = New FZ_CustomControl.SliderSet
        Me.lblAdjustArea = New FZ_CustomControl.LabelEx
        Me.lblAreaComment2 = New FZ_CustomControl.LabelEx
        Me.lblAreaComment1 = New FZ_CustomControl.LabelEx
        Me.btnAreaSet = New FZ_CustomControl.ImageButton
        Me.grppnlImageSetC = New FZ_CustomControl.GroupPanel
        Me.lbcLineBright = New CameraImageSupport.LineBrightControl
        Me.ctrlLightSetting = New CameraImageSupport.LightSettingControlFH
        Me.grpLenSet2 = New FZ_CustomControl.GroupPanel
        Me.btnAutoSetFocusC = New FZ_CustomControl.ImageButton
        Me.sldFocus = New FZ_CustomControl.SliderSet
        Me.btnAutoSetAilisC = New FZ_CustomControl.ImageButton
        Me.sldAilis = New FZ_CustomControl.SliderSet
        Me.sldZoom = New FZ_CustomControl.SliderSet
        Me.grppnlFigureSetC = New FZ_CustomControl.GroupPanel
        Me.grpLightSelect = New FZ_CustomControl.GroupPanel
        Me.cmbBoxLightMode = New FZ_CustomControl.ComboBoxEx
        Me.TabBright = New System.Windows.Forms.TabPage
        Me.grppnlAdjustBright = New FZ_CustomControl.GroupPanel
        Me.grpPnlAdjustBright2 = New FZ_CustomControl.GroupPanel
        Me.LabelEx3 = New FZ_CustomControl.LabelEx
        Me.LabelEx4 = New FZ_CustomControl.LabelEx
        Me.btnAdjustArea = New FZ_CustomControl.ImageButton
        Me.chkViewAdjustImage = New FZ_CustomControl.CheckBoxEx
        Me.numBrightAverage = New FZ_CustomControl.NumericBox
        Me.lblBrightAverage = New FZ_CustomControl.LabelEx
        Me.btnAutoAdjust = New FZ_CustomControl.ImageButton
        Me.lmtAdjustBright = New FZ_CustomControl.LimitSlider
        Me.chkBrightAdjust = New FZ_CustomControl.CheckBoxEx
        Me.LabelEx5 = New FZ_CustomControl.LabelEx
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupPanel1 = New FZ_CustomControl.GroupPanel
        Me.SliderSet1 = New FZ_CustomControl.SliderSet
        Me.rdoHDRMode = New FZ_CustomControl.RadioButtonEx
        Me.rdoHCMode = New FZ_CustomControl.RadioButtonEx
        Me.grppnlCombineSetting = New FZ_CustomControl.GroupPanel
        Me.sldGamma = New FZ_CustomControl.SliderSet
        Me.radCombineGamma = New FZ_CustomControl.RadioButtonEx
        Me.radCombineLog = New FZ_CustomControl.RadioButtonEx
        Me.radCombineColor = New FZ_CustomControl.RadioButtonEx
        Me.LabelEx2 = New FZ_CustomControl.LabelEx
        Me.grppnlCombineState = New FZ_CustomControl.GroupPanel
        Me.lblCombineTime = New FZ_CustomControl.LabelEx
        Me.lblCombineNum = New FZ_CustomControl.LabelEx
        Me.lblCombineTimeIdent = New FZ_CustomControl.LabelEx
        Me.lblCombineNumIdent = New FZ_CustomControl.LabelEx
        Me.grppnlBrightRange = New FZ_CustomControl.GroupPanel
        Me.chkShutterNum = New FZ_CustomControl.CheckBoxEx
        Me.valShutterNum = New FZ_CustomControl.ValueSetControl
        Me.imgHistgram = New FZ_CustomControl.SetupImageWindow
        Me.btnAutoBright = New FZ_CustomControl.ImageButton
        Me.pnlHDRMode = New FZ_CustomControl.ImagePanel
        Me.lblMaxBright = New FZ_CustomControl.LabelEx
        Me.lblMinBright = New FZ_CustomControl.LabelEx
        Me.lmtBrightRange = New FZ_CustomControl.LimitSlider
        Me.lblBrightRange = New FZ_CustomControl.LabelEx
        Me.pnlHCMode = New FZ_CustomControl.ImagePanel
        Me.sldHCBrightRange = New FZ_CustomControl.SliderSet
        Me.sldHCBrightAve = New FZ_CustomControl.SliderSet
        Me.colSet = New FZ_CustomControl.ColorSetControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.grpSelectSet = New FZ_CustomControl.GroupPanel
        Me.cmbCameraNo = New FZ_CustomControl.ComboBoxEx
        Me.lblCameraNo = New FZ_CustomControl.LabelEx
        Me.zoomMain = New FZ_CustomControl.ZoomBrowser
        Me.btnHelp = New FZ_CustomControl.ImageButton
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.tcNormal2 = New System.Windows.Forms.TabControl
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.grppnlImageSetF = New FZ_CustomControl.GroupPanel
        Me.grppnlFigureSetF = New FZ_CustomControl.GroupPanel
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.grpFocusModelSet = New FZ_CustomControl.GroupPanel
        Me.cmbLensModel = New FZ_CustomControl.ComboBoxEx
        Me.FocusNonCont = New FZ_CustomControl.LabelEx
        Me.FocusSerial = New FZ_CustomControl.LabelEx
        Me.FocusType = New FZ_CustomControl.LabelEx
        Me.FocusTitel = New FZ_CustomControl.LabelEx
        Me.grpLightModelSet = New FZ_CustomControl.GroupPanel
        Me.cmbInternalLightModel = New FZ_CustomControl.ComboBoxEx
        Me.LightSerialIn = New FZ_CustomControl.LabelEx
        Me.LightTypeIn = New FZ_CustomControl.LabelEx
        Me.LightTypeOut = New FZ_CustomControl.LabelEx
        Me.LabelEx6 = New FZ_CustomControl.LabelEx
        Me.LabelEx7 = New FZ_CustomControl.LabelEx
        Me.grpCameraModelSetFHV = New FZ_CustomControl.GroupPanel
        Me.lblCameraSerial = New FZ_CustomControl.LabelEx
        Me.cmbCameraModel = New FZ_CustomControl.ComboBoxEx
        Me.CameraType = New FZ_CustomControl.LabelEx
        Me.LabelEx8 = New FZ_CustomControl.LabelEx
        Me.LabelEx9 = New FZ_CustomControl.LabelEx
        Me.grpCameraModelSet = New FZ_CustomControl.GroupPanel
        Me.lblCameraModelSelectWarnMsg = New FZ_CustomControl.LabelEx
        Me.ctlCameraModelSelect0 = New CameraImageSupport.CameraModelSelectBox
        Me.CameraModelSelectBox2 = New CameraImageSupport.CameraModelSelectBox
        Me.TabPage5.SuspendLayout()
        Me.grpDispImage.SuspendLayout()
        Me.grpCalib.SuspendLayout()
        Me.grpPointSet.SuspendLayout()
        Me.GroupPanel6.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.grppnlImageSetI.SuspendLayout()
        Me.GroupPanel9.SuspendLayout()
        Me.grppnlFigureSetI.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.grpLenSet3.SuspendLayout()
        Me.grppnlImageSetC.SuspendLayout()
        Me.grpLenSet2.SuspendLayout()
        Me.grpLightSelect.SuspendLayout()
        Me.TabBright.SuspendLayout()
        Me.grppnlAdjustBright.SuspendLayout()
        Me.grpPnlAdjustBright2.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        Me.grppnlCombineSetting.SuspendLayout()
        Me.grppnlCombineState.SuspendLayout()
        Me.grppnlBrightRange.SuspendLayout()
        Me.pnlHDRMode.SuspendLayout()
        Me.pnlHCMode.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.grpSelectSet.SuspendLayout()
        Me.tcNormal2.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.grpFocusModelSet.SuspendLayout()
        Me.grpLightModelSet.SuspendLayout()
        Me.grpCameraModelSetFHV.SuspendLayout()
        Me.grpCameraModelSet.SuspendLayout()
        Me.SuspendLayout()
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
        Me.ImageButton1.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.ImageButton1.DataIdent = ""
        Me.ImageButton1.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.ImageButton1.Location = New System.Drawing.Point(0, 0)
        Me.ImageButton1.Name = "ImageButton1"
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
        Me.ImageButton2.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.ImageButton2.DataIdent = ""
        Me.ImageButton2.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.ImageButton2.Location = New System.Drawing.Point(0, 0)
        Me.ImageButton2.Name = "ImageButton2"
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
        Me.ImageButton3.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.ImageButton3.DataIdent = ""
        Me.ImageButton3.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.ImageButton3.Location = New System.Drawing.Point(0, 0)
        Me.ImageButton3.Name = "ImageButton3"
        Me.ImageButton3.Size = New System.Drawing.Size(200, 200)
        Me.ImageButton3.StopChangeEvent = True
        Me.ImageButton3.TabIndex = 0
        Me.ImageButton3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImageButton3.TextIdent = ""
        Me.ImageButton3.TransparentBackground = False
        Me.ImageButton3.UnitNo = -1
        '
        'tsbNormal2
        '
        Me.tsbNormal2.ButtonImageDisabled = CType(resources.GetObject("tsbNormal2.ButtonImageDisabled"), System.Drawing.Image)
        Me.tsbNormal2.ButtonImageOFF = CType(resources.GetObject("tsbNormal2.ButtonImageOFF"), System.Drawing.Image)
        Me.tsbNormal2.ButtonImageON = CType(resources.GetObject("tsbNormal2.ButtonImageON"), System.Drawing.Image)
        Me.tsbNormal2.ButtonWidth = 120
        Me.tsbNormal2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.tsbNormal2.Location = New System.Drawing.Point(0, 0)
        Me.tsbNormal2.Name = "tsbNormal2"
        Me.tsbNormal2.Size = New System.Drawing.Size(1024, 40)
        Me.tsbNormal2.TabIndex = 41
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.grpDispImage)
        Me.TabPage5.Controls.Add(Me.grpCalib)
        Me.TabPage5.Controls.Add(Me.grpPointSet)
        Me.TabPage5.Controls.Add(Me.GroupPanel6)
        Me.TabPage5.Location = New System.Drawing.Point(4, 23)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1016, 701)
        Me.TabPage5.Text = "キャリブレーション"
        '
        'grpDispImage
        '
        Me.grpDispImage.Controls.Add(Me.RadioButton1)
        Me.grpDispImage.Controls.Add(Me.rdoSru)
        Me.grpDispImage.Controls.Add(Me.FileDialog1)
        Me.grpDispImage.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpDispImage.FrameWidth = 2
        Me.grpDispImage.Location = New System.Drawing.Point(13, 560)
        Me.grpDispImage.Name = "grpDispImage"
        Me.grpDispImage.Size = New System.Drawing.Size(341, 92)
        Me.grpDispImage.TextIdent = ""
        Me.grpDispImage.TitleColor = System.Drawing.Color.Black
        Me.grpDispImage.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpDispImage.TitleText = "表示"
        Me.grpDispImage.TransparentBackground = False
        '
        'RadioButton1
        '
        Me.RadioButton1.Checked = True
        Me.RadioButton1.DataIdent = ""
        Me.RadioButton1.DataType = FZ_CustomControl.DATATYPE.STAGE
        Me.RadioButton1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButton1.Location = New System.Drawing.Point(201, 29)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(96, 22)
        Me.RadioButton1.TabIndex = 31
        Me.RadioButton1.TabStop = False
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
        Me.rdoSru.DataType = FZ_CustomControl.DATATYPE.STAGE
        Me.rdoSru.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoSru.Location = New System.Drawing.Point(51, 29)
        Me.rdoSru.Name = "rdoSru"
        Me.rdoSru.Size = New System.Drawing.Size(66, 22)
        Me.rdoSru.TabIndex = 30
        Me.rdoSru.TabStop = False
        Me.rdoSru.Text = "スルー"
        Me.rdoSru.TextIdent = ""
        Me.rdoSru.TransparentBackground = True
        Me.rdoSru.UnitNo = -1
        Me.rdoSru.Value = 0
        '
        'FileDialog1
        '
        Me.FileDialog1.DataIdent = ""
        Me.FileDialog1.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.FileDialog1.FileName = ""
        Me.FileDialog1.Filter = "画像ファイル|*.bmp|全てのファイル|*.*"
        Me.FileDialog1.FilterIndex = 0
        Me.FileDialog1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.FileDialog1.IsImage = True
        Me.FileDialog1.IsLocalPC = True
        Me.FileDialog1.IsMem = True
        Me.FileDialog1.IsUSBMemory = True
        Me.FileDialog1.Location = New System.Drawing.Point(141, 55)
        Me.FileDialog1.ModeOpen = False
        Me.FileDialog1.Name = "FileDialog1"
        Me.FileDialog1.PreviewEnabled = False
        Me.FileDialog1.RootFolder = ".\"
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
        Me.grpCalib.Location = New System.Drawing.Point(13, 406)
        Me.grpCalib.Name = "grpCalib"
        Me.grpCalib.Size = New System.Drawing.Size(341, 148)
        Me.grpCalib.TextIdent = ""
        Me.grpCalib.TitleColor = System.Drawing.SystemColors.WindowText
        Me.grpCalib.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpCalib.TitleText = "キャリブレーションパラメータ"
        Me.grpCalib.TransparentBackground = False
        '
        'lblSiya
        '
        Me.lblSiya.DataIdent = ""
        Me.lblSiya.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblSiya.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblSiya.Location = New System.Drawing.Point(114, 113)
        Me.lblSiya.Name = "lblSiya"
        Me.lblSiya.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSiya.Size = New System.Drawing.Size(153, 17)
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
        Me.lblCalibFVal.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblCalibFVal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCalibFVal.Location = New System.Drawing.Point(207, 84)
        Me.lblCalibFVal.Name = "lblCalibFVal"
        Me.lblCalibFVal.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCalibFVal.Size = New System.Drawing.Size(120, 19)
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
        Me.lblCalibEVal.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblCalibEVal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCalibEVal.Location = New System.Drawing.Point(207, 59)
        Me.lblCalibEVal.Name = "lblCalibEVal"
        Me.lblCalibEVal.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCalibEVal.Size = New System.Drawing.Size(120, 19)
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
        Me.lblCalibDVal.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblCalibDVal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCalibDVal.Location = New System.Drawing.Point(207, 34)
        Me.lblCalibDVal.Name = "lblCalibDVal"
        Me.lblCalibDVal.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCalibDVal.Size = New System.Drawing.Size(120, 19)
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
        Me.lblCalibCVal.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblCalibCVal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCalibCVal.Location = New System.Drawing.Point(38, 84)
        Me.lblCalibCVal.Name = "lblCalibCVal"
        Me.lblCalibCVal.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCalibCVal.Size = New System.Drawing.Size(120, 19)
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
        Me.lblCalibBVal.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblCalibBVal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCalibBVal.Location = New System.Drawing.Point(38, 59)
        Me.lblCalibBVal.Name = "lblCalibBVal"
        Me.lblCalibBVal.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCalibBVal.Size = New System.Drawing.Size(120, 19)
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
        Me.lblCalibAVal.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblCalibAVal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCalibAVal.Location = New System.Drawing.Point(38, 34)
        Me.lblCalibAVal.Name = "lblCalibAVal"
        Me.lblCalibAVal.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCalibAVal.Size = New System.Drawing.Size(120, 19)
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
        Me.cmbUnitSelect.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbUnitSelect.Location = New System.Drawing.Point(274, 110)
        Me.cmbUnitSelect.Name = "cmbUnitSelect"
        Me.cmbUnitSelect.Size = New System.Drawing.Size(50, 20)
        Me.cmbUnitSelect.TabIndex = 34
        '
        'LabelEx1
        '
        Me.LabelEx1.DataIdent = ""
        Me.LabelEx1.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.LabelEx1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx1.Location = New System.Drawing.Point(16, 113)
        Me.LabelEx1.Name = "LabelEx1"
        Me.LabelEx1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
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
        Me.lblF.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblF.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblF.Location = New System.Drawing.Point(182, 84)
        Me.lblF.Name = "lblF"
        Me.lblF.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblF.Size = New System.Drawing.Size(29, 19)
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
        Me.lblE.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblE.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblE.Location = New System.Drawing.Point(182, 59)
        Me.lblE.Name = "lblE"
        Me.lblE.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblE.Size = New System.Drawing.Size(29, 19)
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
        Me.lblD.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblD.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblD.Location = New System.Drawing.Point(182, 34)
        Me.lblD.Name = "lblD"
        Me.lblD.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblD.Size = New System.Drawing.Size(29, 19)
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
        Me.lblC.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblC.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblC.Location = New System.Drawing.Point(16, 84)
        Me.lblC.Name = "lblC"
        Me.lblC.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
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
        Me.lblB.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblB.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblB.Location = New System.Drawing.Point(16, 59)
        Me.lblB.Name = "lblB"
        Me.lblB.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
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
        Me.lblA.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblA.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblA.Location = New System.Drawing.Point(16, 34)
        Me.lblA.Name = "lblA"
        Me.lblA.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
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
        Me.grpPointSet.Location = New System.Drawing.Point(13, 102)
        Me.grpPointSet.Name = "grpPointSet"
        Me.grpPointSet.Size = New System.Drawing.Size(341, 298)
        Me.grpPointSet.TextIdent = ""
        Me.grpPointSet.TitleColor = System.Drawing.SystemColors.WindowText
        Me.grpPointSet.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpPointSet.TitleText = "点指定"
        Me.grpPointSet.TransparentBackground = False
        '
        'btnRegion
        '
        Me.btnRegion.BorderColor = System.Drawing.Color.Empty
        Me.btnRegion.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnRegion.DataIdent = ""
        Me.btnRegion.DataType = FZ_CustomControl.DATATYPE.SUB
        Me.btnRegion.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnRegion.Location = New System.Drawing.Point(123, 159)
        Me.btnRegion.Name = "btnRegion"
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
        Me.btnSampling.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnSampling.DataIdent = ""
        Me.btnSampling.DataType = FZ_CustomControl.DATATYPE.SUB
        Me.btnSampling.Enabled = False
        Me.btnSampling.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnSampling.Location = New System.Drawing.Point(9, 205)
        Me.btnSampling.Name = "btnSampling"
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
        Me.btnModel.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnModel.DataIdent = ""
        Me.btnModel.DataType = FZ_CustomControl.DATATYPE.SUB
        Me.btnModel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnModel.Location = New System.Drawing.Point(8, 159)
        Me.btnModel.Name = "btnModel"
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
        Me.lstPointSet.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lstPointSet.Location = New System.Drawing.Point(8, 23)
        Me.lstPointSet.Name = "lstPointSet"
        Me.lstPointSet.Size = New System.Drawing.Size(323, 130)
        Me.lstPointSet.TabIndex = 30
        Me.lstPointSet.View = System.Windows.Forms.View.Details
        '
        'cmbOriginPoint
        '
        Me.cmbOriginPoint.DataIdent = ""
        Me.cmbOriginPoint.DataType = FZ_CustomControl.DATATYPE.SUB
        Me.cmbOriginPoint.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbOriginPoint.Location = New System.Drawing.Point(131, 73)
        Me.cmbOriginPoint.Name = "cmbOriginPoint"
        Me.cmbOriginPoint.Size = New System.Drawing.Size(100, 20)
        Me.cmbOriginPoint.TabIndex = 35
        Me.cmbOriginPoint.UnitNo = -1
        '
        'cmbPoint
        '
        Me.cmbPoint.DataIdent = ""
        Me.cmbPoint.DataType = FZ_CustomControl.DATATYPE.SUB
        Me.cmbPoint.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbPoint.Location = New System.Drawing.Point(131, 38)
        Me.cmbPoint.Name = "cmbPoint"
        Me.cmbPoint.Size = New System.Drawing.Size(100, 20)
        Me.cmbPoint.TabIndex = 34
        Me.cmbPoint.UnitNo = -1
        '
        'btnEdit
        '
        Me.btnEdit.BorderColor = System.Drawing.Color.Empty
        Me.btnEdit.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnEdit.DataIdent = ""
        Me.btnEdit.DataType = FZ_CustomControl.DATATYPE.SUB
        Me.btnEdit.Enabled = False
        Me.btnEdit.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnEdit.Location = New System.Drawing.Point(257, 160)
        Me.btnEdit.Name = "btnEdit"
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
        Me.btnMakeCalib.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnMakeCalib.DataIdent = ""
        Me.btnMakeCalib.DataType = FZ_CustomControl.DATATYPE.SUB
        Me.btnMakeCalib.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnMakeCalib.Location = New System.Drawing.Point(9, 251)
        Me.btnMakeCalib.Name = "btnMakeCalib"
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
        Me.btnDelete.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnDelete.DataIdent = ""
        Me.btnDelete.DataType = FZ_CustomControl.DATATYPE.SUB
        Me.btnDelete.Enabled = False
        Me.btnDelete.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnDelete.Location = New System.Drawing.Point(257, 206)
        Me.btnDelete.Name = "btnDelete"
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
        Me.numBai.BackColor = System.Drawing.SystemColors.Window
        Me.numBai.DataIdent = ""
        Me.numBai.DataType = FZ_CustomControl.DATATYPE.SUB
        Me.numBai.DecimalDigits = 5
        Me.numBai.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numBai.Location = New System.Drawing.Point(131, 111)
        Me.numBai.MaxValue = 9.99999
        Me.numBai.Measurement = 1.0R
        Me.numBai.MinValue = 0.00001
        Me.numBai.Name = "numBai"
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
        Me.lblBai.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblBai.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblBai.Location = New System.Drawing.Point(17, 113)
        Me.lblBai.Name = "lblBai"
        Me.lblBai.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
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
        Me.lblOriginPoint.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblOriginPoint.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblOriginPoint.Location = New System.Drawing.Point(17, 77)
        Me.lblOriginPoint.Name = "lblOriginPoint"
        Me.lblOriginPoint.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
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
        Me.lblPintMemo.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblPintMemo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblPintMemo.Location = New System.Drawing.Point(8, 168)
        Me.lblPintMemo.Name = "lblPintMemo"
        Me.lblPintMemo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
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
        Me.lblPoint.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblPoint.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblPoint.Location = New System.Drawing.Point(17, 42)
        Me.lblPoint.Name = "lblPoint"
        Me.lblPoint.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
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
        Me.GroupPanel6.Location = New System.Drawing.Point(13, 15)
        Me.GroupPanel6.Name = "GroupPanel6"
        Me.GroupPanel6.Size = New System.Drawing.Size(341, 81)
        Me.GroupPanel6.TextIdent = ""
        Me.GroupPanel6.TitleColor = System.Drawing.SystemColors.WindowText
        Me.GroupPanel6.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.GroupPanel6.TitleText = "キャリブレーション指定方法"
        Me.GroupPanel6.TransparentBackground = False
        '
        'rdoVal
        '
        Me.rdoVal.Checked = True
        Me.rdoVal.DataIdent = ""
        Me.rdoVal.DataType = FZ_CustomControl.DATATYPE.SUB
        Me.rdoVal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoVal.Location = New System.Drawing.Point(199, 23)
        Me.rdoVal.Name = "rdoVal"
        Me.rdoVal.Size = New System.Drawing.Size(124, 22)
        Me.rdoVal.TabIndex = 29
        Me.rdoVal.TabStop = False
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
        Me.rdoPoint.DataType = FZ_CustomControl.DATATYPE.SUB
        Me.rdoPoint.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoPoint.Location = New System.Drawing.Point(15, 23)
        Me.rdoPoint.Name = "rdoPoint"
        Me.rdoPoint.Size = New System.Drawing.Size(148, 22)
        Me.rdoPoint.TabIndex = 4
        Me.rdoPoint.TabStop = False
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
        Me.rdoSampling.DataType = FZ_CustomControl.DATATYPE.SUB
        Me.rdoSampling.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoSampling.Location = New System.Drawing.Point(15, 47)
        Me.rdoSampling.Name = "rdoSampling"
        Me.rdoSampling.Size = New System.Drawing.Size(148, 22)
        Me.rdoSampling.TabIndex = 28
        Me.rdoSampling.TabStop = False
        Me.rdoSampling.Text = "サンプリング"
        Me.rdoSampling.TextIdent = "Sampling"
        Me.rdoSampling.TransparentBackground = True
        Me.rdoSampling.UnitNo = -1
        Me.rdoSampling.Value = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.grppnlImageSetI)
        Me.TabPage4.Controls.Add(Me.grppnlFigureSetI)
        Me.TabPage4.Location = New System.Drawing.Point(4, 23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1016, 701)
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
        Me.grppnlImageSetI.TextIdent = ""
        Me.grppnlImageSetI.TitleColor = System.Drawing.SystemColors.Control
        Me.grppnlImageSetI.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grppnlImageSetI.TitleText = ""
        Me.grppnlImageSetI.TransparentBackground = True
        '
        'GroupPanel9
        '
        Me.GroupPanel9.Controls.Add(Me.lblAutoSetting)
        Me.GroupPanel9.Controls.Add(Me.btnWhiteAutoSet)
        Me.GroupPanel9.Controls.Add(Me.sldBlue)
        Me.GroupPanel9.Controls.Add(Me.sldGreen)
        Me.GroupPanel9.Controls.Add(Me.sldRed)
        Me.GroupPanel9.FrameColor = System.Drawing.Color.RoyalBlue
        Me.GroupPanel9.FrameWidth = 2
        Me.GroupPanel9.Location = New System.Drawing.Point(13, 15)
        Me.GroupPanel9.Name = "GroupPanel9"
        Me.GroupPanel9.Size = New System.Drawing.Size(341, 217)
        Me.GroupPanel9.TextIdent = ""
        Me.GroupPanel9.TitleColor = System.Drawing.SystemColors.WindowText
        Me.GroupPanel9.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.GroupPanel9.TitleText = "ホワイトバランス設定"
        Me.GroupPanel9.TransparentBackground = False
        '
        'lblAutoSetting
        '
        Me.lblAutoSetting.DataIdent = ""
        Me.lblAutoSetting.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblAutoSetting.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblAutoSetting.Location = New System.Drawing.Point(17, 182)
        Me.lblAutoSetting.Name = "lblAutoSetting"
        Me.lblAutoSetting.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAutoSetting.Size = New System.Drawing.Size(223, 16)
        Me.lblAutoSetting.StopChangeEvent = True
        Me.lblAutoSetting.TabIndex = 12
        Me.lblAutoSetting.Text = "Automatic adjustment is possible"
        Me.lblAutoSetting.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblAutoSetting.TextIdent = ""
        Me.lblAutoSetting.TransparentBackground = True
        Me.lblAutoSetting.UnitNo = -1
        '
        'btnWhiteAutoSet
        '
        Me.btnWhiteAutoSet.BorderColor = System.Drawing.Color.Empty
        Me.btnWhiteAutoSet.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnWhiteAutoSet.DataIdent = "WhiteBalanceEnabledSetting"
        Me.btnWhiteAutoSet.DataType = FZ_CustomControl.DATATYPE.SUB
        Me.btnWhiteAutoSet.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnWhiteAutoSet.Location = New System.Drawing.Point(246, 173)
        Me.btnWhiteAutoSet.Name = "btnWhiteAutoSet"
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
        Me.sldBlue.DataIdent = "whiteBalanceB"
        Me.sldBlue.DataType = FZ_CustomControl.DATATYPE.STAGE
        Me.sldBlue.DecimalDigits = 3
        Me.sldBlue.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.sldBlue.Interval = 100
        Me.sldBlue.LargeChange = 0.01R
        Me.sldBlue.Location = New System.Drawing.Point(13, 131)
        Me.sldBlue.MaxValue = 7.999R
        Me.sldBlue.Measurement = 0.001R
        Me.sldBlue.MinValue = 0.001R
        Me.sldBlue.Name = "sldBlue"
        Me.sldBlue.PushMargin = 500
        Me.sldBlue.Size = New System.Drawing.Size(313, 45)
        Me.sldBlue.SliderStyle = FZ_CustomControl.ARRAYSTYLE.LEFT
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
        'sldGreen
        '
        Me.sldGreen.DataIdent = "whiteBalanceG"
        Me.sldGreen.DataType = FZ_CustomControl.DATATYPE.STAGE
        Me.sldGreen.DecimalDigits = 3
        Me.sldGreen.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.sldGreen.Interval = 100
        Me.sldGreen.LargeChange = 0.01R
        Me.sldGreen.Location = New System.Drawing.Point(13, 83)
        Me.sldGreen.MaxValue = 7.999R
        Me.sldGreen.Measurement = 0.001R
        Me.sldGreen.MinValue = 0.001R
        Me.sldGreen.Name = "sldGreen"
        Me.sldGreen.PushMargin = 500
        Me.sldGreen.Size = New System.Drawing.Size(313, 45)
        Me.sldGreen.SliderStyle = FZ_CustomControl.ARRAYSTYLE.LEFT
        Me.sldGreen.SmallChange = 0.001R
        Me.sldGreen.StopChangeEvent = True
        Me.sldGreen.TabIndex = 24
        Me.sldGreen.TabStop = False
        Me.sldGreen.Text = "SliderSet3"
        Me.sldGreen.TextIdent = ""
        Me.sldGreen.TickFrequency = 1.0R
        Me.sldGreen.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.sldGreen.Title = "    G :"
        Me.sldGreen.TrackBarOnly = False
        Me.sldGreen.TransparentBackground = True
        Me.sldGreen.UnitNo = -1
        '
        'sldRed
        '
        Me.sldRed.DataIdent = "whiteBalanceR"
        Me.sldRed.DataType = FZ_CustomControl.DATATYPE.STAGE
        Me.sldRed.DecimalDigits = 3
        Me.sldRed.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.sldRed.Interval = 100
        Me.sldRed.LargeChange = 0.01R
        Me.sldRed.Location = New System.Drawing.Point(13, 35)
        Me.sldRed.MaxValue = 7.999R
        Me.sldRed.Measurement = 0.001R
        Me.sldRed.MinValue = 0.001R
        Me.sldRed.Name = "sldRed"
        Me.sldRed.PushMargin = 500
        Me.sldRed.Size = New System.Drawing.Size(313, 45)
        Me.sldRed.SliderStyle = FZ_CustomControl.ARRAYSTYLE.LEFT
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
        'grppnlFigureSetI
        '
        Me.grppnlFigureSetI.Controls.Add(Me.figSetArea)
        Me.grppnlFigureSetI.FrameColor = System.Drawing.SystemColors.Control
        Me.grppnlFigureSetI.FrameWidth = 0
        Me.grppnlFigureSetI.Location = New System.Drawing.Point(0, 0)
        Me.grppnlFigureSetI.Name = "grppnlFigureSetI"
        Me.grppnlFigureSetI.Size = New System.Drawing.Size(369, 585)
        Me.grppnlFigureSetI.TextIdent = ""
        Me.grppnlFigureSetI.TitleColor = System.Drawing.SystemColors.Control
        Me.grppnlFigureSetI.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grppnlFigureSetI.TitleText = ""
        Me.grppnlFigureSetI.TransparentBackground = True
        '
        'figSetArea
        '
        Me.figSetArea.CautionMessage = "図形登録してください。"
        Me.figSetArea.CautionMessageFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Bold)
        Me.figSetArea.CircleMode = FZ_CustomControl.CircleState.RIM
        Me.figSetArea.DataIdent = ""
        Me.figSetArea.DataIdentNum_Figure = 0
        Me.figSetArea.DataType = FZ_CustomControl.DATATYPE.STAGE
        Me.figSetArea.DeleteDisable = True
        Me.figSetArea.FigureKind = FZ_CustomControl.FIGUREKIND.POINT
        Me.figSetArea.FigureMax = 1
        Me.figSetArea.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.figSetArea.ImageWindow = Me.imgMain
        Me.figSetArea.LineArrowMode = False
        Me.figSetArea.Location = New System.Drawing.Point(13, 20)
        Me.figSetArea.Name = "figSetArea"
        Me.figSetArea.NotOnlyFigureEnabled = False
        Me.figSetArea.OrNotEnabled = False
        Me.figSetArea.SelectedIndex = 0
        Me.figSetArea.Size = New System.Drawing.Size(320, 420)
        Me.figSetArea.StopChangeEvent = False
        Me.figSetArea.TabIndex = 0
        Me.figSetArea.Text = "FigureSetControl2"
        Me.figSetArea.TextIdent = ""
        Me.figSetArea.TransparentBackground = True
        Me.figSetArea.UnitNo = -1
        '
        'imgMain
        '
        Me.imgMain.BackColor = System.Drawing.Color.Black
        Me.imgMain.DrawColor = System.Drawing.Color.Green
        Me.imgMain.DrawWidth = 2
        Me.imgMain.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.imgMain.FrameColor = System.Drawing.Color.LightBlue
        Me.imgMain.FrameVisible = False
        Me.imgMain.FrameWidth = CType(2, UInteger)
        Me.imgMain.Location = New System.Drawing.Point(373, 15)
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
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.grpLenSet3)
        Me.TabPage3.Controls.Add(Me.grppnlImageSetC)
        Me.TabPage3.Controls.Add(Me.grppnlFigureSetC)
        Me.TabPage3.Controls.Add(Me.grpLightSelect)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1016, 701)
        Me.TabPage3.Text = "画像調整設定"
        '
        'grpLenSet3
        '
        Me.grpLenSet3.Controls.Add(Me.lblAreaComment2)
        Me.grpLenSet3.Controls.Add(Me.lblDensityComment2)
        Me.grpLenSet3.Controls.Add(Me.lblDensityComment1)
        Me.grpLenSet3.Controls.Add(Me.lblIrisDensity)
        Me.grpLenSet3.Controls.Add(Me.sldDensity)
        Me.grpLenSet3.Controls.Add(Me.lblAdjustArea)
        Me.grpLenSet3.Controls.Add(Me.lblAreaComment1)
        Me.grpLenSet3.Controls.Add(Me.btnAreaSet)
        Me.grpLenSet3.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpLenSet3.FrameWidth = 2
        Me.grpLenSet3.Location = New System.Drawing.Point(674, 504)
        Me.grpLenSet3.Name = "grpLenSet3"
        Me.grpLenSet3.Size = New System.Drawing.Size(339, 171)
        Me.grpLenSet3.TextIdent = ""
        Me.grpLenSet3.TitleColor = System.Drawing.SystemColors.WindowText
        Me.grpLenSet3.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpLenSet3.TitleText = "カメラ共通設定"
        Me.grpLenSet3.TransparentBackground = False
        Me.grpLenSet3.Visible = False
        '
        'lblDensityComment2
        '
        Me.lblDensityComment2.DataIdent = ""
        Me.lblDensityComment2.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblDensityComment2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblDensityComment2.Location = New System.Drawing.Point(15, 145)
        Me.lblDensityComment2.Name = "lblDensityComment2"
        Me.lblDensityComment2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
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
        Me.lblDensityComment1.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblDensityComment1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblDensityComment1.Location = New System.Drawing.Point(15, 127)
        Me.lblDensityComment1.Name = "lblDensityComment1"
        Me.lblDensityComment1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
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
        Me.lblIrisDensity.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblIrisDensity.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblIrisDensity.Location = New System.Drawing.Point(6, 95)
        Me.lblIrisDensity.Name = "lblIrisDensity"
        Me.lblIrisDensity.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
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
        Me.sldDensity.DataType = FZ_CustomControl.DATATYPE.STAGE
        Me.sldDensity.DecimalDigits = 0
        Me.sldDensity.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.sldDensity.Interval = 100
        Me.sldDensity.LargeChange = 10.0R
        Me.sldDensity.Location = New System.Drawing.Point(58, 90)
        Me.sldDensity.MaxValue = 255.0R
        Me.sldDensity.Measurement = 0.0R
        Me.sldDensity.MinValue = 0.0R
        Me.sldDensity.Name = "sldDensity"
        Me.sldDensity.PushMargin = 500
        Me.sldDensity.Size = New System.Drawing.Size(271, 45)
        Me.sldDensity.SliderStyle = FZ_CustomControl.ARRAYSTYLE.LEFT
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
        Me.lblAdjustArea.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblAdjustArea.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblAdjustArea.Location = New System.Drawing.Point(6, 24)
        Me.lblAdjustArea.Name = "lblAdjustArea"
        Me.lblAdjustArea.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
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
        Me.lblAreaComment2.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblAreaComment2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblAreaComment2.Location = New System.Drawing.Point(15, 63)
        Me.lblAreaComment2.Name = "lblAreaComment2"
        Me.lblAreaComment2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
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
        Me.lblAreaComment1.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblAreaComment1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblAreaComment1.Location = New System.Drawing.Point(15, 46)
        Me.lblAreaComment1.Name = "lblAreaComment1"
        Me.lblAreaComment1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAreaComment1.Size = New System.Drawing.Size(318, 18)
        Me.lblAreaComment1.StopChangeEvent = True
        Me.lblAreaComment1.TabIndex = 26
        Me.lblAreaComment1.Text = "フォーカス、ホワイトバランスの"
        Me.lblAreaComment1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAreaComment1.TextIdent = ""
        Me.lblAreaComment1.TransparentBackground = True
        Me.lblAreaComment1.UnitNo = -1
        '
        'btnAreaSet
        '
        Me.btnAreaSet.BorderColor = System.Drawing.Color.Empty
        Me.btnAreaSet.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnAreaSet.DataIdent = "AreaEnabledSetting_FocusWhite"
        Me.btnAreaSet.DataType = FZ_CustomControl.DATATYPE.SUB
        Me.btnAreaSet.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnAreaSet.Location = New System.Drawing.Point(237, 17)
        Me.btnAreaSet.Name = "btnAreaSet"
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
        Me.grppnlImageSetC.Size = New System.Drawing.Size(369, 639)
        Me.grppnlImageSetC.TextIdent = ""
        Me.grppnlImageSetC.TitleColor = System.Drawing.SystemColors.Control
        Me.grppnlImageSetC.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grppnlImageSetC.TitleText = ""
        Me.grppnlImageSetC.TransparentBackground = True
        '
        'lbcLineBright
        '
        Me.lbcLineBright.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lbcLineBright.Location = New System.Drawing.Point(13, 498)
        Me.lbcLineBright.Name = "lbcLineBright"
        Me.lbcLineBright.Size = New System.Drawing.Size(341, 115)
        Me.lbcLineBright.TabIndex = 3
        '
        'ctrlLightSetting
        '
        Me.ctrlLightSetting.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.ctrlLightSetting.Location = New System.Drawing.Point(13, 15)
        Me.ctrlLightSetting.Name = "ctrlLightSetting"
        Me.ctrlLightSetting.Size = New System.Drawing.Size(341, 300)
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
        Me.grpLenSet2.Location = New System.Drawing.Point(13, 315)
        Me.grpLenSet2.Name = "grpLenSet2"
        Me.grpLenSet2.Size = New System.Drawing.Size(341, 179)
        Me.grpLenSet2.TextIdent = ""
        Me.grpLenSet2.TitleColor = System.Drawing.SystemColors.WindowText
        Me.grpLenSet2.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpLenSet2.TitleText = "レンズ調整設定"
        Me.grpLenSet2.TransparentBackground = False
        '
        'btnAutoSetFocusC
        '
        Me.btnAutoSetFocusC.BorderColor = System.Drawing.Color.Empty
        Me.btnAutoSetFocusC.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnAutoSetFocusC.DataIdent = ""
        Me.btnAutoSetFocusC.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.btnAutoSetFocusC.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnAutoSetFocusC.Location = New System.Drawing.Point(240, 103)
        Me.btnAutoSetFocusC.Name = "btnAutoSetFocusC"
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
        Me.sldFocus.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.sldFocus.DecimalDigits = 0
        Me.sldFocus.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.sldFocus.Interval = 100
        Me.sldFocus.LargeChange = 10.0R
        Me.sldFocus.Location = New System.Drawing.Point(7, 61)
        Me.sldFocus.MaxValue = 1023.0R
        Me.sldFocus.Measurement = 0.0R
        Me.sldFocus.MinValue = 0.0R
        Me.sldFocus.Name = "sldFocus"
        Me.sldFocus.PushMargin = 500
        Me.sldFocus.Size = New System.Drawing.Size(313, 45)
        Me.sldFocus.SliderStyle = FZ_CustomControl.ARRAYSTYLE.LEFT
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
        Me.btnAutoSetAilisC.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnAutoSetAilisC.DataIdent = ""
        Me.btnAutoSetAilisC.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.btnAutoSetAilisC.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnAutoSetAilisC.Location = New System.Drawing.Point(240, 173)
        Me.btnAutoSetAilisC.Name = "btnAutoSetAilisC"
        Me.btnAutoSetAilisC.Size = New System.Drawing.Size(80, 25)
        Me.btnAutoSetAilisC.StopChangeEvent = True
        Me.btnAutoSetAilisC.TabIndex = 24
        Me.btnAutoSetAilisC.Text = "自動設定"
        Me.btnAutoSetAilisC.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAutoSetAilisC.TextIdent = ""
        Me.btnAutoSetAilisC.TransparentBackground = False
        Me.btnAutoSetAilisC.UnitNo = -1
        Me.btnAutoSetAilisC.Visible = False
        '
        'sldAilis
        '
        Me.sldAilis.DataIdent = "iris"
        Me.sldAilis.DataType = FZ_CustomControl.DATATYPE.STAGE
        Me.sldAilis.DecimalDigits = 0
        Me.sldAilis.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.sldAilis.Interval = 100
        Me.sldAilis.LargeChange = 10.0R
        Me.sldAilis.Location = New System.Drawing.Point(7, 131)
        Me.sldAilis.MaxValue = 100.0R
        Me.sldAilis.Measurement = 0.0R
        Me.sldAilis.MinValue = 0.0R
        Me.sldAilis.Name = "sldAilis"
        Me.sldAilis.PushMargin = 500
        Me.sldAilis.Size = New System.Drawing.Size(313, 45)
        Me.sldAilis.SliderStyle = FZ_CustomControl.ARRAYSTYLE.LEFT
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
        Me.sldZoom.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.sldZoom.DecimalDigits = 0
        Me.sldZoom.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.sldZoom.Interval = 100
        Me.sldZoom.LargeChange = 10.0R
        Me.sldZoom.Location = New System.Drawing.Point(7, 20)
        Me.sldZoom.MaxValue = 1023.0R
        Me.sldZoom.Measurement = 0.0R
        Me.sldZoom.MinValue = 0.0R
        Me.sldZoom.Name = "sldZoom"
        Me.sldZoom.PushMargin = 500
        Me.sldZoom.Size = New System.Drawing.Size(313, 45)
        Me.sldZoom.SliderStyle = FZ_CustomControl.ARRAYSTYLE.LEFT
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
        Me.grppnlFigureSetC.TextIdent = ""
        Me.grppnlFigureSetC.TitleColor = System.Drawing.SystemColors.Control
        Me.grppnlFigureSetC.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grppnlFigureSetC.TitleText = ""
        Me.grppnlFigureSetC.TransparentBackground = True
        '
        'grpLightSelect
        '
        Me.grpLightSelect.Controls.Add(Me.cmbBoxLightMode)
        Me.grpLightSelect.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpLightSelect.FrameWidth = 2
        Me.grpLightSelect.Location = New System.Drawing.Point(668, 503)
        Me.grpLightSelect.Name = "grpLightSelect"
        Me.grpLightSelect.Size = New System.Drawing.Size(192, 51)
        Me.grpLightSelect.TextIdent = ""
        Me.grpLightSelect.TitleColor = System.Drawing.Color.Black
        Me.grpLightSelect.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpLightSelect.TitleText = "照明選択"
        Me.grpLightSelect.TransparentBackground = False
        '
        'cmbBoxLightMode
        '
        Me.cmbBoxLightMode.DataIdent = "lightMode0"
        Me.cmbBoxLightMode.DataType = FZ_CustomControl.DATATYPE.SUB
        Me.cmbBoxLightMode.Items.Add("外部照明")
        Me.cmbBoxLightMode.Items.Add("内部照明")
        Me.cmbBoxLightMode.Location = New System.Drawing.Point(13, 18)
        Me.cmbBoxLightMode.Name = "cmbBoxLightMode"
        Me.cmbBoxLightMode.Size = New System.Drawing.Size(164, 23)
        Me.cmbBoxLightMode.TabIndex = 1
        Me.cmbBoxLightMode.UnitNo = -1
        '
        'TabBright
        '
        Me.TabBright.Controls.Add(Me.grppnlAdjustBright)
        Me.TabBright.Location = New System.Drawing.Point(4, 23)
        Me.TabBright.Name = "TabBright"
        Me.TabBright.Size = New System.Drawing.Size(1016, 701)
        Me.TabBright.Text = "明度追従設定"
        '
        'grppnlAdjustBright
        '
        Me.grppnlAdjustBright.Controls.Add(Me.grpPnlAdjustBright2)
        Me.grppnlAdjustBright.FrameColor = System.Drawing.SystemColors.Control
        Me.grppnlAdjustBright.FrameWidth = 0
        Me.grppnlAdjustBright.Location = New System.Drawing.Point(0, 0)
        Me.grppnlAdjustBright.Name = "grppnlAdjustBright"
        Me.grppnlAdjustBright.Size = New System.Drawing.Size(369, 585)
        Me.grppnlAdjustBright.TextIdent = ""
        Me.grppnlAdjustBright.TitleColor = System.Drawing.SystemColors.Control
        Me.grppnlAdjustBright.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grppnlAdjustBright.TitleText = ""
        Me.grppnlAdjustBright.TransparentBackground = True
        '
        'grpPnlAdjustBright2
        '
        Me.grpPnlAdjustBright2.Controls.Add(Me.LabelEx3)
        Me.grpPnlAdjustBright2.Controls.Add(Me.LabelEx4)
        Me.grpPnlAdjustBright2.Controls.Add(Me.btnAdjustArea)
        Me.grpPnlAdjustBright2.Controls.Add(Me.chkViewAdjustImage)
        Me.grpPnlAdjustBright2.Controls.Add(Me.numBrightAverage)
        Me.grpPnlAdjustBright2.Controls.Add(Me.lblBrightAverage)
        Me.grpPnlAdjustBright2.Controls.Add(Me.btnAutoAdjust)
        Me.grpPnlAdjustBright2.Controls.Add(Me.lmtAdjustBright)
        Me.grpPnlAdjustBright2.Controls.Add(Me.chkBrightAdjust)
        Me.grpPnlAdjustBright2.Controls.Add(Me.LabelEx5)
        Me.grpPnlAdjustBright2.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpPnlAdjustBright2.FrameWidth = 2
        Me.grpPnlAdjustBright2.Location = New System.Drawing.Point(13, 15)
        Me.grpPnlAdjustBright2.Name = "grpPnlAdjustBright2"
        Me.grpPnlAdjustBright2.Size = New System.Drawing.Size(341, 497)
        Me.grpPnlAdjustBright2.TextIdent = "AdjustSetting"
        Me.grpPnlAdjustBright2.TitleColor = System.Drawing.Color.Black
        Me.grpPnlAdjustBright2.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpPnlAdjustBright2.TitleText = "明度追従設定"
        Me.grpPnlAdjustBright2.TransparentBackground = False
        '
        'LabelEx3
        '
        Me.LabelEx3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LabelEx3.DataIdent = ""
        Me.LabelEx3.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.LabelEx3.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx3.Location = New System.Drawing.Point(16, 320)
        Me.LabelEx3.Name = "LabelEx3"
        Me.LabelEx3.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx3.Size = New System.Drawing.Size(47, 25)
        Me.LabelEx3.StopChangeEvent = True
        Me.LabelEx3.TabIndex = 93
        Me.LabelEx3.Text = "最大："
        Me.LabelEx3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LabelEx3.TextIdent = "MaxAdjustBright:"
        Me.LabelEx3.TransparentBackground = True
        Me.LabelEx3.UnitNo = -1
        '
        'LabelEx4
        '
        Me.LabelEx4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LabelEx4.DataIdent = ""
        Me.LabelEx4.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.LabelEx4.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx4.Location = New System.Drawing.Point(16, 289)
        Me.LabelEx4.Name = "LabelEx4"
        Me.LabelEx4.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx4.Size = New System.Drawing.Size(47, 25)
        Me.LabelEx4.StopChangeEvent = True
        Me.LabelEx4.TabIndex = 92
        Me.LabelEx4.Text = "最小："
        Me.LabelEx4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LabelEx4.TextIdent = "MinAdjustBright:"
        Me.LabelEx4.TransparentBackground = True
        Me.LabelEx4.UnitNo = -1
        '
        'btnAdjustArea
        '
        Me.btnAdjustArea.BorderColor = System.Drawing.Color.Empty
        Me.btnAdjustArea.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnAdjustArea.DataIdent = "AreaEnabledSetting_Bright"
        Me.btnAdjustArea.DataType = FZ_CustomControl.DATATYPE.SUB
        Me.btnAdjustArea.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnAdjustArea.Location = New System.Drawing.Point(189, 458)
        Me.btnAdjustArea.Name = "btnAdjustArea"
        Me.btnAdjustArea.Size = New System.Drawing.Size(145, 29)
        Me.btnAdjustArea.StopChangeEvent = True
        Me.btnAdjustArea.TabIndex = 64
        Me.btnAdjustArea.Text = "追従領域を変更"
        Me.btnAdjustArea.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAdjustArea.TextIdent = "ChangeAdjustArea"
        Me.btnAdjustArea.TransparentBackground = False
        Me.btnAdjustArea.UnitNo = -1
        '
        'chkViewAdjustImage
        '
        Me.chkViewAdjustImage.Checked = True
        Me.chkViewAdjustImage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkViewAdjustImage.DataIdent = "viewAdjustImage"
        Me.chkViewAdjustImage.DataType = FZ_CustomControl.DATATYPE.STAGE
        Me.chkViewAdjustImage.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkViewAdjustImage.Location = New System.Drawing.Point(20, 458)
        Me.chkViewAdjustImage.Name = "chkViewAdjustImage"
        Me.chkViewAdjustImage.Size = New System.Drawing.Size(129, 22)
        Me.chkViewAdjustImage.TabIndex = 64
        Me.chkViewAdjustImage.Text = "追従画像表示" & Global.Microsoft.VisualBasic.ChrW(12288)
        Me.chkViewAdjustImage.TextIdent = "ViewAdjustImage"
        Me.chkViewAdjustImage.UnitNo = -1
        Me.chkViewAdjustImage.ValueOff = 0
        Me.chkViewAdjustImage.ValueOn = 1
        Me.chkViewAdjustImage.Visible = False
        '
        'numBrightAverage
        '
        Me.numBrightAverage.DataIdent = "brightAverage"
        Me.numBrightAverage.DataType = FZ_CustomControl.DATATYPE.STAGE
        Me.numBrightAverage.DecimalDigits = 2
        Me.numBrightAverage.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numBrightAverage.Location = New System.Drawing.Point(170, 365)
        Me.numBrightAverage.MaxValue = 20.0R
        Me.numBrightAverage.Measurement = 0.0R
        Me.numBrightAverage.MinValue = 0.0R
        Me.numBrightAverage.Name = "numBrightAverage"
        Me.numBrightAverage.Size = New System.Drawing.Size(165, 20)
        Me.numBrightAverage.StopChangeEvent = True
        Me.numBrightAverage.TabIndex = 62
        Me.numBrightAverage.TextIdent = ""
        Me.numBrightAverage.TransparentBackground = False
        Me.numBrightAverage.UnitNo = -1
        Me.numBrightAverage.Value = 0.0R
        '
        'lblBrightAverage
        '
        Me.lblBrightAverage.DataIdent = ""
        Me.lblBrightAverage.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblBrightAverage.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblBrightAverage.Location = New System.Drawing.Point(20, 365)
        Me.lblBrightAverage.Name = "lblBrightAverage"
        Me.lblBrightAverage.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblBrightAverage.Size = New System.Drawing.Size(163, 18)
        Me.lblBrightAverage.StopChangeEvent = True
        Me.lblBrightAverage.TabIndex = 61
        Me.lblBrightAverage.Text = "追従明度平均："
        Me.lblBrightAverage.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblBrightAverage.TextIdent = "AdjustBrightAve:"
        Me.lblBrightAverage.TransparentBackground = True
        Me.lblBrightAverage.UnitNo = -1
        '
        'btnAutoAdjust
        '
        Me.btnAutoAdjust.BorderColor = System.Drawing.Color.Empty
        Me.btnAutoAdjust.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnAutoAdjust.DataIdent = "btnbrightAverage"
        Me.btnAutoAdjust.DataType = FZ_CustomControl.DATATYPE.SUB
        Me.btnAutoAdjust.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnAutoAdjust.Location = New System.Drawing.Point(170, 389)
        Me.btnAutoAdjust.Name = "btnAutoAdjust"
        Me.btnAutoAdjust.Size = New System.Drawing.Size(165, 29)
        Me.btnAutoAdjust.StopChangeEvent = True
        Me.btnAutoAdjust.TabIndex = 60
        Me.btnAutoAdjust.Text = "自動設定"
        Me.btnAutoAdjust.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAutoAdjust.TextIdent = "AutoAdjust"
        Me.btnAutoAdjust.TransparentBackground = False
        Me.btnAutoAdjust.UnitNo = -1
        '
        'lmtAdjustBright
        '
        Me.lmtAdjustBright.ArrayMode = FZ_CustomControl.ARRAYSTYLE.LEFT
        Me.lmtAdjustBright.DataIdent = ""
        Me.lmtAdjustBright.DataIdentLow = "minAdjustBright"
        Me.lmtAdjustBright.DataIdentUpp = "maxAdjustBright"
        Me.lmtAdjustBright.DataType = FZ_CustomControl.DATATYPE.STAGE
        Me.lmtAdjustBright.DecimalDigits = 2
        Me.lmtAdjustBright.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lmtAdjustBright.Interval = 100
        Me.lmtAdjustBright.LargeChange = 1.0R
        Me.lmtAdjustBright.Location = New System.Drawing.Point(99, 268)
        Me.lmtAdjustBright.LowValue = 0.0R
        Me.lmtAdjustBright.MaxValue = 20.0R
        Me.lmtAdjustBright.MinValue = 0.0R
        Me.lmtAdjustBright.Name = "lmtAdjustBright"
        Me.lmtAdjustBright.PushMargin = 500
        Me.lmtAdjustBright.RefreshWindow = Me.imgMain
        Me.lmtAdjustBright.Size = New System.Drawing.Size(235, 80)
        Me.lmtAdjustBright.SliderPosReverse = True
        Me.lmtAdjustBright.SliderStyle = FZ_CustomControl.ARRAYSTYLE.LEFT
        Me.lmtAdjustBright.SmallChange = 0.1R
        Me.lmtAdjustBright.StopChangeEvent = True
        Me.lmtAdjustBright.TabIndex = 58
        Me.lmtAdjustBright.Text = "LimitSlider2"
        Me.lmtAdjustBright.TextIdent = ""
        Me.lmtAdjustBright.TickFrequency = 1.0R
        Me.lmtAdjustBright.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.lmtAdjustBright.TransparentBackground = True
        Me.lmtAdjustBright.UnitNo = -1
        Me.lmtAdjustBright.UppValue = 10.0R
        '
        'chkBrightAdjust
        '
        Me.chkBrightAdjust.DataIdent = "adjustBright"
        Me.chkBrightAdjust.DataType = FZ_CustomControl.DATATYPE.STAGE
        Me.chkBrightAdjust.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkBrightAdjust.Location = New System.Drawing.Point(7, 244)
        Me.chkBrightAdjust.Name = "chkBrightAdjust"
        Me.chkBrightAdjust.Size = New System.Drawing.Size(145, 22)
        Me.chkBrightAdjust.TabIndex = 59
        Me.chkBrightAdjust.Text = "明度追従" & Global.Microsoft.VisualBasic.ChrW(12288)
        Me.chkBrightAdjust.TextIdent = "BrightAdjust"
        Me.chkBrightAdjust.UnitNo = -1
        Me.chkBrightAdjust.ValueOff = 0
        Me.chkBrightAdjust.ValueOn = 1
        '
        'LabelEx5
        '
        Me.LabelEx5.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LabelEx5.DataIdent = ""
        Me.LabelEx5.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.LabelEx5.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx5.Location = New System.Drawing.Point(7, 268)
        Me.LabelEx5.Name = "LabelEx5"
        Me.LabelEx5.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx5.Size = New System.Drawing.Size(93, 25)
        Me.LabelEx5.StopChangeEvent = True
        Me.LabelEx5.TabIndex = 91
        Me.LabelEx5.Text = "追従範囲："
        Me.LabelEx5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx5.TextIdent = "AdjustRange:"
        Me.LabelEx5.TransparentBackground = True
        Me.LabelEx5.UnitNo = -1
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupPanel1)
        Me.TabPage2.Controls.Add(Me.grppnlCombineSetting)
        Me.TabPage2.Controls.Add(Me.grppnlCombineState)
        Me.TabPage2.Controls.Add(Me.grppnlBrightRange)
        Me.TabPage2.Controls.Add(Me.colSet)
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(1016, 701)
        Me.TabPage2.Text = "HDR設定"
        '
        'GroupPanel1
        '
        Me.GroupPanel1.Controls.Add(Me.SliderSet1)
        Me.GroupPanel1.Controls.Add(Me.rdoHDRMode)
        Me.GroupPanel1.Controls.Add(Me.rdoHCMode)
        Me.GroupPanel1.FrameColor = System.Drawing.Color.RoyalBlue
        Me.GroupPanel1.FrameWidth = 2
        Me.GroupPanel1.Location = New System.Drawing.Point(13, 15)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(341, 60)
        Me.GroupPanel1.TextIdent = "ModeSelect"
        Me.GroupPanel1.TitleColor = System.Drawing.Color.Black
        Me.GroupPanel1.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.GroupPanel1.TitleText = "モード選択"
        Me.GroupPanel1.TransparentBackground = False
        '
        'SliderSet1
        '
        Me.SliderSet1.DataIdent = "gammaParam"
        Me.SliderSet1.DataType = FZ_CustomControl.DATATYPE.STAGE
        Me.SliderSet1.DecimalDigits = 2
        Me.SliderSet1.Interval = 100
        Me.SliderSet1.LargeChange = 0.1R
        Me.SliderSet1.Location = New System.Drawing.Point(14, 109)
        Me.SliderSet1.MaxValue = 1.0R
        Me.SliderSet1.Measurement = 0.0R
        Me.SliderSet1.MinValue = 0.0R
        Me.SliderSet1.Name = "SliderSet1"
        Me.SliderSet1.PushMargin = 500
        Me.SliderSet1.Size = New System.Drawing.Size(280, 45)
        Me.SliderSet1.SliderStyle = FZ_CustomControl.ARRAYSTYLE.LEFT
        Me.SliderSet1.SmallChange = 0.01R
        Me.SliderSet1.StopChangeEvent = True
        Me.SliderSet1.TabIndex = 71
        Me.SliderSet1.TabStop = False
        Me.SliderSet1.Text = "SliderSet1"
        Me.SliderSet1.TextIdent = ""
        Me.SliderSet1.TickFrequency = 0.1R
        Me.SliderSet1.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.SliderSet1.Title = "label"
        Me.SliderSet1.TrackBarOnly = False
        Me.SliderSet1.TransparentBackground = True
        Me.SliderSet1.UnitNo = -1
        Me.SliderSet1.Visible = False
        '
        'rdoHDRMode
        '
        Me.rdoHDRMode.Checked = True
        Me.rdoHDRMode.DataIdent = "highContrastMode"
        Me.rdoHDRMode.DataType = FZ_CustomControl.DATATYPE.STAGE
        Me.rdoHDRMode.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoHDRMode.Location = New System.Drawing.Point(11, 26)
        Me.rdoHDRMode.Name = "rdoHDRMode"
        Me.rdoHDRMode.Size = New System.Drawing.Size(112, 21)
        Me.rdoHDRMode.TabIndex = 68
        Me.rdoHDRMode.Text = "HDRモード"
        Me.rdoHDRMode.TextIdent = "HDRMode"
        Me.rdoHDRMode.TransparentBackground = True
        Me.rdoHDRMode.UnitNo = -1
        Me.rdoHDRMode.Value = 0
        '
        'rdoHCMode
        '
        Me.rdoHCMode.DataIdent = "highContrastMode"
        Me.rdoHCMode.DataType = FZ_CustomControl.DATATYPE.STAGE
        Me.rdoHCMode.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoHCMode.Location = New System.Drawing.Point(133, 26)
        Me.rdoHCMode.Name = "rdoHCMode"
        Me.rdoHCMode.Size = New System.Drawing.Size(181, 21)
        Me.rdoHCMode.TabIndex = 70
        Me.rdoHCMode.TabStop = False
        Me.rdoHCMode.Text = "ハイコントラストモード"
        Me.rdoHCMode.TextIdent = "HCMode"
        Me.rdoHCMode.TransparentBackground = True
        Me.rdoHCMode.UnitNo = -1
        Me.rdoHCMode.Value = 1
        '
        'grppnlCombineSetting
        '
        Me.grppnlCombineSetting.Controls.Add(Me.sldGamma)
        Me.grppnlCombineSetting.Controls.Add(Me.radCombineGamma)
        Me.grppnlCombineSetting.Controls.Add(Me.radCombineLog)
        Me.grppnlCombineSetting.Controls.Add(Me.radCombineColor)
        Me.grppnlCombineSetting.Controls.Add(Me.LabelEx2)
        Me.grppnlCombineSetting.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grppnlCombineSetting.FrameWidth = 2
        Me.grppnlCombineSetting.Location = New System.Drawing.Point(13, 515)
        Me.grppnlCombineSetting.Name = "grppnlCombineSetting"
        Me.grppnlCombineSetting.Size = New System.Drawing.Size(341, 73)
        Me.grppnlCombineSetting.TextIdent = "OutputSetting"
        Me.grppnlCombineSetting.TitleColor = System.Drawing.Color.Black
        Me.grppnlCombineSetting.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grppnlCombineSetting.TitleText = "合成設定"
        Me.grppnlCombineSetting.TransparentBackground = False
        '
        'sldGamma
        '
        Me.sldGamma.DataIdent = "gammaParam"
        Me.sldGamma.DataType = FZ_CustomControl.DATATYPE.STAGE
        Me.sldGamma.DecimalDigits = 2
        Me.sldGamma.Interval = 100
        Me.sldGamma.LargeChange = 0.1R
        Me.sldGamma.Location = New System.Drawing.Point(14, 109)
        Me.sldGamma.MaxValue = 1.0R
        Me.sldGamma.Measurement = 0.0R
        Me.sldGamma.MinValue = 0.0R
        Me.sldGamma.Name = "sldGamma"
        Me.sldGamma.PushMargin = 500
        Me.sldGamma.Size = New System.Drawing.Size(280, 45)
        Me.sldGamma.SliderStyle = FZ_CustomControl.ARRAYSTYLE.LEFT
        Me.sldGamma.SmallChange = 0.01R
        Me.sldGamma.StopChangeEvent = True
        Me.sldGamma.TabIndex = 71
        Me.sldGamma.TabStop = False
        Me.sldGamma.Text = "SliderSet1"
        Me.sldGamma.TextIdent = ""
        Me.sldGamma.TickFrequency = 0.1R
        Me.sldGamma.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.sldGamma.Title = "label"
        Me.sldGamma.TrackBarOnly = False
        Me.sldGamma.TransparentBackground = True
        Me.sldGamma.UnitNo = -1
        Me.sldGamma.Visible = False
        '
        'radCombineGamma
        '
        Me.radCombineGamma.DataIdent = "combineMode"
        Me.radCombineGamma.DataType = FZ_CustomControl.DATATYPE.STAGE
        Me.radCombineGamma.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.radCombineGamma.Location = New System.Drawing.Point(238, 45)
        Me.radCombineGamma.Name = "radCombineGamma"
        Me.radCombineGamma.Size = New System.Drawing.Size(93, 21)
        Me.radCombineGamma.TabIndex = 69
        Me.radCombineGamma.TabStop = False
        Me.radCombineGamma.Text = "線形"
        Me.radCombineGamma.TextIdent = "OutputLiner"
        Me.radCombineGamma.TransparentBackground = True
        Me.radCombineGamma.UnitNo = -1
        Me.radCombineGamma.Value = 2
        '
        'radCombineLog
        '
        Me.radCombineLog.Checked = True
        Me.radCombineLog.DataIdent = "combineMode"
        Me.radCombineLog.DataType = FZ_CustomControl.DATATYPE.STAGE
        Me.radCombineLog.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.radCombineLog.Location = New System.Drawing.Point(11, 45)
        Me.radCombineLog.Name = "radCombineLog"
        Me.radCombineLog.Size = New System.Drawing.Size(83, 21)
        Me.radCombineLog.TabIndex = 68
        Me.radCombineLog.Text = "標準"
        Me.radCombineLog.TextIdent = "OutputLog"
        Me.radCombineLog.TransparentBackground = True
        Me.radCombineLog.UnitNo = -1
        Me.radCombineLog.Value = 0
        '
        'radCombineColor
        '
        Me.radCombineColor.DataIdent = "combineMode"
        Me.radCombineColor.DataType = FZ_CustomControl.DATATYPE.STAGE
        Me.radCombineColor.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.radCombineColor.Location = New System.Drawing.Point(117, 45)
        Me.radCombineColor.Name = "radCombineColor"
        Me.radCombineColor.Size = New System.Drawing.Size(86, 21)
        Me.radCombineColor.TabIndex = 70
        Me.radCombineColor.TabStop = False
        Me.radCombineColor.Text = "色相強調"
        Me.radCombineColor.TextIdent = "OutputColor"
        Me.radCombineColor.TransparentBackground = True
        Me.radCombineColor.UnitNo = -1
        Me.radCombineColor.Value = 1
        '
        'LabelEx2
        '
        Me.LabelEx2.DataIdent = ""
        Me.LabelEx2.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.LabelEx2.Location = New System.Drawing.Point(11, 23)
        Me.LabelEx2.Name = "LabelEx2"
        Me.LabelEx2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx2.Size = New System.Drawing.Size(125, 24)
        Me.LabelEx2.StopChangeEvent = True
        Me.LabelEx2.TabIndex = 74
        Me.LabelEx2.Text = "合成方法："
        Me.LabelEx2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx2.TextIdent = "OutputMode:"
        Me.LabelEx2.TransparentBackground = True
        Me.LabelEx2.UnitNo = -1
        '
        'grppnlCombineState
        '
        Me.grppnlCombineState.Controls.Add(Me.lblCombineTime)
        Me.grppnlCombineState.Controls.Add(Me.lblCombineNum)
        Me.grppnlCombineState.Controls.Add(Me.lblCombineTimeIdent)
        Me.grppnlCombineState.Controls.Add(Me.lblCombineNumIdent)
        Me.grppnlCombineState.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grppnlCombineState.FrameWidth = 2
        Me.grppnlCombineState.Location = New System.Drawing.Point(13, 594)
        Me.grppnlCombineState.Name = "grppnlCombineState"
        Me.grppnlCombineState.Size = New System.Drawing.Size(341, 55)
        Me.grppnlCombineState.TextIdent = "CaptureResult"
        Me.grppnlCombineState.TitleColor = System.Drawing.Color.Black
        Me.grppnlCombineState.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grppnlCombineState.TitleText = "撮像設定表示"
        Me.grppnlCombineState.TransparentBackground = False
        '
        'lblCombineTime
        '
        Me.lblCombineTime.DataIdent = ""
        Me.lblCombineTime.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblCombineTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCombineTime.Location = New System.Drawing.Point(264, 28)
        Me.lblCombineTime.Name = "lblCombineTime"
        Me.lblCombineTime.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCombineTime.Size = New System.Drawing.Size(56, 24)
        Me.lblCombineTime.StopChangeEvent = True
        Me.lblCombineTime.TabIndex = 78
        Me.lblCombineTime.Text = "9999ms"
        Me.lblCombineTime.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblCombineTime.TextIdent = ""
        Me.lblCombineTime.TransparentBackground = True
        Me.lblCombineTime.UnitNo = -1
        '
        'lblCombineNum
        '
        Me.lblCombineNum.DataIdent = ""
        Me.lblCombineNum.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblCombineNum.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCombineNum.Location = New System.Drawing.Point(117, 28)
        Me.lblCombineNum.Name = "lblCombineNum"
        Me.lblCombineNum.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCombineNum.Size = New System.Drawing.Size(23, 24)
        Me.lblCombineNum.StopChangeEvent = True
        Me.lblCombineNum.TabIndex = 77
        Me.lblCombineNum.Text = "00"
        Me.lblCombineNum.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblCombineNum.TextIdent = ""
        Me.lblCombineNum.TransparentBackground = True
        Me.lblCombineNum.UnitNo = -1
        '
        'lblCombineTimeIdent
        '
        Me.lblCombineTimeIdent.DataIdent = ""
        Me.lblCombineTimeIdent.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblCombineTimeIdent.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCombineTimeIdent.Location = New System.Drawing.Point(157, 28)
        Me.lblCombineTimeIdent.Name = "lblCombineTimeIdent"
        Me.lblCombineTimeIdent.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCombineTimeIdent.Size = New System.Drawing.Size(101, 24)
        Me.lblCombineTimeIdent.StopChangeEvent = True
        Me.lblCombineTimeIdent.TabIndex = 76
        Me.lblCombineTimeIdent.Text = "合成時間："
        Me.lblCombineTimeIdent.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCombineTimeIdent.TextIdent = "CaptureTime:"
        Me.lblCombineTimeIdent.TransparentBackground = True
        Me.lblCombineTimeIdent.UnitNo = -1
        '
        'lblCombineNumIdent
        '
        Me.lblCombineNumIdent.DataIdent = ""
        Me.lblCombineNumIdent.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblCombineNumIdent.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCombineNumIdent.Location = New System.Drawing.Point(14, 28)
        Me.lblCombineNumIdent.Name = "lblCombineNumIdent"
        Me.lblCombineNumIdent.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCombineNumIdent.Size = New System.Drawing.Size(97, 24)
        Me.lblCombineNumIdent.StopChangeEvent = True
        Me.lblCombineNumIdent.TabIndex = 75
        Me.lblCombineNumIdent.Text = "撮像回数： "
        Me.lblCombineNumIdent.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCombineNumIdent.TextIdent = "CaptureNum:"
        Me.lblCombineNumIdent.TransparentBackground = True
        Me.lblCombineNumIdent.UnitNo = -1
        '
        'grppnlBrightRange
        '
        Me.grppnlBrightRange.Controls.Add(Me.chkShutterNum)
        Me.grppnlBrightRange.Controls.Add(Me.valShutterNum)
        Me.grppnlBrightRange.Controls.Add(Me.imgHistgram)
        Me.grppnlBrightRange.Controls.Add(Me.btnAutoBright)
        Me.grppnlBrightRange.Controls.Add(Me.pnlHDRMode)
        Me.grppnlBrightRange.Controls.Add(Me.pnlHCMode)
        Me.grppnlBrightRange.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grppnlBrightRange.FrameWidth = 2
        Me.grppnlBrightRange.Location = New System.Drawing.Point(13, 80)
        Me.grppnlBrightRange.Name = "grppnlBrightRange"
        Me.grppnlBrightRange.Size = New System.Drawing.Size(341, 429)
        Me.grppnlBrightRange.TextIdent = "CombineSetting"
        Me.grppnlBrightRange.TitleColor = System.Drawing.Color.Black
        Me.grppnlBrightRange.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grppnlBrightRange.TitleText = "撮像設定"
        Me.grppnlBrightRange.TransparentBackground = True
        '
        'chkShutterNum
        '
        Me.chkShutterNum.DataIdent = "setShutterNum"
        Me.chkShutterNum.DataType = FZ_CustomControl.DATATYPE.STAGE
        Me.chkShutterNum.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkShutterNum.Location = New System.Drawing.Point(19, 389)
        Me.chkShutterNum.Name = "chkShutterNum"
        Me.chkShutterNum.Size = New System.Drawing.Size(148, 22)
        Me.chkShutterNum.TabIndex = 83
        Me.chkShutterNum.Text = "撮像枚数指定："
        Me.chkShutterNum.TextIdent = "CombineNumSet:"
        Me.chkShutterNum.UnitNo = -1
        Me.chkShutterNum.ValueOff = 0
        Me.chkShutterNum.ValueOn = 1
        '
        'valShutterNum
        '
        Me.valShutterNum.AdjustMode = FZ_CustomControl.ARRAYSTYLE.LEFT
        Me.valShutterNum.DataIdent = "shutterNum"
        Me.valShutterNum.DataType = FZ_CustomControl.DATATYPE.STAGE
        Me.valShutterNum.DecimalDigits = 0
        Me.valShutterNum.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.valShutterNum.Interval = 100
        Me.valShutterNum.Location = New System.Drawing.Point(185, 384)
        Me.valShutterNum.MaxValue = 16.0R
        Me.valShutterNum.MinValue = 2.0R
        Me.valShutterNum.Name = "valShutterNum"
        Me.valShutterNum.PushChange = 1.0R
        Me.valShutterNum.PushMargin = 500
        Me.valShutterNum.Size = New System.Drawing.Size(149, 25)
        Me.valShutterNum.StopChangeEvent = True
        Me.valShutterNum.TabIndex = 82
        Me.valShutterNum.Text = "ValueSetControl1"
        Me.valShutterNum.TextIdent = ""
        Me.valShutterNum.TransparentBackground = True
        Me.valShutterNum.UnitNo = -1
        Me.valShutterNum.Value = 6.0R
        '
        'imgHistgram
        '
        Me.imgHistgram.BackColor = System.Drawing.Color.Black
        Me.imgHistgram.DrawColor = System.Drawing.Color.Green
        Me.imgHistgram.DrawWidth = 2
        Me.imgHistgram.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.imgHistgram.FrameColor = System.Drawing.Color.LightBlue
        Me.imgHistgram.FrameVisible = False
        Me.imgHistgram.FrameWidth = CType(2, UInteger)
        Me.imgHistgram.Location = New System.Drawing.Point(27, 24)
        Me.imgHistgram.magnification = 1.0R
        Me.imgHistgram.Name = "imgHistgram"
        Me.imgHistgram.origin = New System.Drawing.Point(0, 0)
        Me.imgHistgram.Size = New System.Drawing.Size(280, 210)
        Me.imgHistgram.subNo = 1
        Me.imgHistgram.TabIndex = 49
        Me.imgHistgram.throughDisp = False
        Me.imgHistgram.TransparentBackground = True
        Me.imgHistgram.unitNo = -1
        Me.imgHistgram.ZoomPosX = 0
        Me.imgHistgram.ZoomPosY = 0
        Me.imgHistgram.ZoomRate = 100.0R
        '
        'btnAutoBright
        '
        Me.btnAutoBright.BorderColor = System.Drawing.Color.Empty
        Me.btnAutoBright.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnAutoBright.DataIdent = ""
        Me.btnAutoBright.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.btnAutoBright.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnAutoBright.Location = New System.Drawing.Point(165, 236)
        Me.btnAutoBright.Name = "btnAutoBright"
        Me.btnAutoBright.Size = New System.Drawing.Size(129, 25)
        Me.btnAutoBright.StopChangeEvent = True
        Me.btnAutoBright.TabIndex = 67
        Me.btnAutoBright.Text = "自動設定"
        Me.btnAutoBright.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAutoBright.TextIdent = ""
        Me.btnAutoBright.TransparentBackground = False
        Me.btnAutoBright.UnitNo = -1
        Me.btnAutoBright.Visible = False
        '
        'pnlHDRMode
        '
        Me.pnlHDRMode.BorderColor = System.Drawing.Color.Empty
        Me.pnlHDRMode.Controls.Add(Me.lblMaxBright)
        Me.pnlHDRMode.Controls.Add(Me.lblMinBright)
        Me.pnlHDRMode.Controls.Add(Me.lmtBrightRange)
        Me.pnlHDRMode.Controls.Add(Me.lblBrightRange)
        Me.pnlHDRMode.ImageDrawMode = FZ_CustomControl.DrawMode.STRETCH
        Me.pnlHDRMode.Location = New System.Drawing.Point(3, 240)
        Me.pnlHDRMode.Name = "pnlHDRMode"
        Me.pnlHDRMode.Size = New System.Drawing.Size(335, 134)
        Me.pnlHDRMode.TransparentBackground = True
        '
        'lblMaxBright
        '
        Me.lblMaxBright.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lblMaxBright.DataIdent = ""
        Me.lblMaxBright.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblMaxBright.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblMaxBright.Location = New System.Drawing.Point(16, 77)
        Me.lblMaxBright.Name = "lblMaxBright"
        Me.lblMaxBright.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMaxBright.Size = New System.Drawing.Size(47, 25)
        Me.lblMaxBright.StopChangeEvent = True
        Me.lblMaxBright.TabIndex = 90
        Me.lblMaxBright.Text = "最大："
        Me.lblMaxBright.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblMaxBright.TextIdent = "MaxBright:"
        Me.lblMaxBright.TransparentBackground = True
        Me.lblMaxBright.UnitNo = -1
        '
        'lblMinBright
        '
        Me.lblMinBright.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lblMinBright.DataIdent = ""
        Me.lblMinBright.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblMinBright.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblMinBright.Location = New System.Drawing.Point(16, 46)
        Me.lblMinBright.Name = "lblMinBright"
        Me.lblMinBright.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMinBright.Size = New System.Drawing.Size(47, 25)
        Me.lblMinBright.StopChangeEvent = True
        Me.lblMinBright.TabIndex = 89
        Me.lblMinBright.Text = "最小："
        Me.lblMinBright.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblMinBright.TextIdent = "MinBright:"
        Me.lblMinBright.TransparentBackground = True
        Me.lblMinBright.UnitNo = -1
        '
        'lmtBrightRange
        '
        Me.lmtBrightRange.ArrayMode = FZ_CustomControl.ARRAYSTYLE.LEFT
        Me.lmtBrightRange.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lmtBrightRange.DataIdent = ""
        Me.lmtBrightRange.DataIdentLow = "minBright"
        Me.lmtBrightRange.DataIdentUpp = "maxBright"
        Me.lmtBrightRange.DataType = FZ_CustomControl.DATATYPE.STAGE
        Me.lmtBrightRange.DecimalDigits = 2
        Me.lmtBrightRange.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lmtBrightRange.Interval = 100
        Me.lmtBrightRange.LargeChange = 1.0R
        Me.lmtBrightRange.Location = New System.Drawing.Point(96, 23)
        Me.lmtBrightRange.LowValue = 0.0R
        Me.lmtBrightRange.MaxValue = 20.0R
        Me.lmtBrightRange.MinValue = 0.0R
        Me.lmtBrightRange.Name = "lmtBrightRange"
        Me.lmtBrightRange.PushMargin = 500
        Me.lmtBrightRange.RefreshWindow = Me.imgMain
        Me.lmtBrightRange.Size = New System.Drawing.Size(235, 80)
        Me.lmtBrightRange.SliderPosReverse = True
        Me.lmtBrightRange.SliderStyle = FZ_CustomControl.ARRAYSTYLE.LEFT
        Me.lmtBrightRange.SmallChange = 0.1R
        Me.lmtBrightRange.StopChangeEvent = True
        Me.lmtBrightRange.TabIndex = 87
        Me.lmtBrightRange.Text = "LimitSlider1"
        Me.lmtBrightRange.TextIdent = ""
        Me.lmtBrightRange.TickFrequency = 1.0R
        Me.lmtBrightRange.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.lmtBrightRange.TransparentBackground = True
        Me.lmtBrightRange.UnitNo = -1
        Me.lmtBrightRange.UppValue = 10.0R
        '
        'lblBrightRange
        '
        Me.lblBrightRange.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lblBrightRange.DataIdent = ""
        Me.lblBrightRange.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblBrightRange.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblBrightRange.Location = New System.Drawing.Point(4, 23)
        Me.lblBrightRange.Name = "lblBrightRange"
        Me.lblBrightRange.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblBrightRange.Size = New System.Drawing.Size(87, 25)
        Me.lblBrightRange.StopChangeEvent = True
        Me.lblBrightRange.TabIndex = 88
        Me.lblBrightRange.Text = "明度範囲："
        Me.lblBrightRange.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblBrightRange.TextIdent = "BrightRange:"
        Me.lblBrightRange.TransparentBackground = True
        Me.lblBrightRange.UnitNo = -1
        '
        'pnlHCMode
        '
        Me.pnlHCMode.BorderColor = System.Drawing.Color.Empty
        Me.pnlHCMode.Controls.Add(Me.sldHCBrightRange)
        Me.pnlHCMode.Controls.Add(Me.sldHCBrightAve)
        Me.pnlHCMode.ImageDrawMode = FZ_CustomControl.DrawMode.STRETCH
        Me.pnlHCMode.Location = New System.Drawing.Point(15, 240)
        Me.pnlHCMode.Name = "pnlHCMode"
        Me.pnlHCMode.Size = New System.Drawing.Size(323, 133)
        Me.pnlHCMode.TransparentBackground = True
        Me.pnlHCMode.Visible = False
        '
        'sldHCBrightRange
        '
        Me.sldHCBrightRange.DataIdent = "hcBrightRange"
        Me.sldHCBrightRange.DataType = FZ_CustomControl.DATATYPE.STAGE
        Me.sldHCBrightRange.DecimalDigits = 2
        Me.sldHCBrightRange.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.sldHCBrightRange.Interval = 100
        Me.sldHCBrightRange.LargeChange = 0.1R
        Me.sldHCBrightRange.Location = New System.Drawing.Point(17, 84)
        Me.sldHCBrightRange.MaxValue = 1.0R
        Me.sldHCBrightRange.Measurement = 1.0R
        Me.sldHCBrightRange.MinValue = 0.01R
        Me.sldHCBrightRange.Name = "sldHCBrightRange"
        Me.sldHCBrightRange.PushMargin = 500
        Me.sldHCBrightRange.Size = New System.Drawing.Size(288, 45)
        Me.sldHCBrightRange.SliderStyle = FZ_CustomControl.ARRAYSTYLE.LEFT
        Me.sldHCBrightRange.SmallChange = 0.01R
        Me.sldHCBrightRange.StopChangeEvent = True
        Me.sldHCBrightRange.TabIndex = 90
        Me.sldHCBrightRange.TabStop = False
        Me.sldHCBrightRange.Text = "SliderSet3"
        Me.sldHCBrightRange.TextIdent = "HCBrightRange:"
        Me.sldHCBrightRange.TickFrequency = 0.1R
        Me.sldHCBrightRange.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.sldHCBrightRange.Title = "明度幅："
        Me.sldHCBrightRange.TrackBarOnly = False
        Me.sldHCBrightRange.TransparentBackground = True
        Me.sldHCBrightRange.UnitNo = -1
        '
        'sldHCBrightAve
        '
        Me.sldHCBrightAve.DataIdent = "hcAveBright"
        Me.sldHCBrightAve.DataType = FZ_CustomControl.DATATYPE.STAGE
        Me.sldHCBrightAve.DecimalDigits = 2
        Me.sldHCBrightAve.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.sldHCBrightAve.Interval = 100
        Me.sldHCBrightAve.LargeChange = 0.1R
        Me.sldHCBrightAve.Location = New System.Drawing.Point(17, 11)
        Me.sldHCBrightAve.MaxValue = 20.0R
        Me.sldHCBrightAve.Measurement = 11.0R
        Me.sldHCBrightAve.MinValue = 0.0R
        Me.sldHCBrightAve.Name = "sldHCBrightAve"
        Me.sldHCBrightAve.PushMargin = 500
        Me.sldHCBrightAve.Size = New System.Drawing.Size(288, 70)
        Me.sldHCBrightAve.SliderStyle = FZ_CustomControl.ARRAYSTYLE.RIGHT
        Me.sldHCBrightAve.SmallChange = 0.01R
        Me.sldHCBrightAve.StopChangeEvent = True
        Me.sldHCBrightAve.TabIndex = 89
        Me.sldHCBrightAve.TabStop = False
        Me.sldHCBrightAve.Text = "SliderSet2"
        Me.sldHCBrightAve.TextIdent = "HCBrightAve:"
        Me.sldHCBrightAve.TickFrequency = 1.0R
        Me.sldHCBrightAve.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.sldHCBrightAve.Title = "明度平均："
        Me.sldHCBrightAve.TrackBarOnly = False
        Me.sldHCBrightAve.TransparentBackground = True
        Me.sldHCBrightAve.UnitNo = -1
        '
        'colSet
        '
        Me.colSet.B = 0
        Me.colSet.ColorRangeSupport = False
        Me.colSet.CompactMode = True
        Me.colSet.DataIdent = ""
        Me.colSet.DataIdent_B = "colorB1"
        Me.colSet.DataIdent_G = "colorG1"
        Me.colSet.DataIdent_GB = ""
        Me.colSet.DataIdent_GG = ""
        Me.colSet.DataIdent_GR = ""
        Me.colSet.DataIdent_R = "colorR1"
        Me.colSet.DataType = FZ_CustomControl.DATATYPE.STAGE
        Me.colSet.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.colSet.G = 0
        Me.colSet.GB = 0
        Me.colSet.GG = 0
        Me.colSet.GR = 0
        Me.colSet.ImageWindow = Me.imgMain
        Me.colSet.Location = New System.Drawing.Point(40, 114)
        Me.colSet.Name = "colSet"
        Me.colSet.R = 0
        Me.colSet.RefreshWindow = Me.imgMain
        Me.colSet.Size = New System.Drawing.Size(225, 175)
        Me.colSet.StopChangeEvent = True
        Me.colSet.TabIndex = 84
        Me.colSet.TextIdent = ""
        Me.colSet.TransparentBackground = True
        Me.colSet.UnitNo = -1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.grpSelectSet)
        Me.TabPage1.Controls.Add(Me.zoomMain)
        Me.TabPage1.Controls.Add(Me.btnHelp)
        Me.TabPage1.Controls.Add(Me.btnCancel)
        Me.TabPage1.Controls.Add(Me.btnOK)
        Me.TabPage1.Controls.Add(Me.imgMain)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1016, 701)
        Me.TabPage1.Tag = ""
        Me.TabPage1.Text = "カメラ設定 "
        '
        'grpSelectSet
        '
        Me.grpSelectSet.Controls.Add(Me.cmbCameraNo)
        Me.grpSelectSet.Controls.Add(Me.lblCameraNo)
        Me.grpSelectSet.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpSelectSet.FrameWidth = 2
        Me.grpSelectSet.Location = New System.Drawing.Point(13, 15)
        Me.grpSelectSet.Name = "grpSelectSet"
        Me.grpSelectSet.Size = New System.Drawing.Size(341, 54)
        Me.grpSelectSet.TextIdent = ""
        Me.grpSelectSet.TitleColor = System.Drawing.Color.Black
        Me.grpSelectSet.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpSelectSet.TitleText = "選択設定"
        Me.grpSelectSet.TransparentBackground = False
        '
        'cmbCameraNo
        '
        Me.cmbCameraNo.DataIdent = ""
        Me.cmbCameraNo.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.cmbCameraNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbCameraNo.Location = New System.Drawing.Point(174, 19)
        Me.cmbCameraNo.Name = "cmbCameraNo"
        Me.cmbCameraNo.Size = New System.Drawing.Size(147, 20)
        Me.cmbCameraNo.TabIndex = 2
        Me.cmbCameraNo.UnitNo = -1
        '
        'lblCameraNo
        '
        Me.lblCameraNo.DataIdent = ""
        Me.lblCameraNo.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblCameraNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCameraNo.Location = New System.Drawing.Point(13, 22)
        Me.lblCameraNo.Name = "lblCameraNo"
        Me.lblCameraNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCameraNo.Size = New System.Drawing.Size(100, 17)
        Me.lblCameraNo.StopChangeEvent = True
        Me.lblCameraNo.TabIndex = 0
        Me.lblCameraNo.Text = "カメラNo : "
        Me.lblCameraNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCameraNo.TextIdent = ""
        Me.lblCameraNo.TransparentBackground = True
        Me.lblCameraNo.UnitNo = -1
        '
        'zoomMain
        '
        Me.zoomMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.zoomMain.DataIdent = ""
        Me.zoomMain.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.zoomMain.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.zoomMain.ImageWindow = Me.imgMain
        Me.zoomMain.Location = New System.Drawing.Point(373, 505)
        Me.zoomMain.Name = "zoomMain"
        Me.zoomMain.Size = New System.Drawing.Size(290, 130)
        Me.zoomMain.StopChangeEvent = True
        Me.zoomMain.TabIndex = 43
        Me.zoomMain.TextIdent = ""
        Me.zoomMain.TransparentBackground = True
        Me.zoomMain.UnitNo = -1
        '
        'btnHelp
        '
        Me.btnHelp.BorderColor = System.Drawing.Color.Empty
        Me.btnHelp.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnHelp.DataIdent = ""
        Me.btnHelp.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.btnHelp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnHelp.Location = New System.Drawing.Point(3, 659)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(80, 40)
        Me.btnHelp.StopChangeEvent = True
        Me.btnHelp.TabIndex = 40
        Me.btnHelp.Text = "ヘルプ"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHelp.TextIdent = "Help"
        Me.btnHelp.TransparentBackground = False
        Me.btnHelp.UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Location = New System.Drawing.Point(287, 659)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 42
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = "Cancel"
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Location = New System.Drawing.Point(201, 659)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 41
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = "OK"
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'tcNormal2
        '
        Me.tcNormal2.Controls.Add(Me.TabPage1)
        Me.tcNormal2.Controls.Add(Me.TabPage2)
        Me.tcNormal2.Controls.Add(Me.TabBright)
        Me.tcNormal2.Controls.Add(Me.TabPage3)
        Me.tcNormal2.Controls.Add(Me.TabPage4)
        Me.tcNormal2.Controls.Add(Me.TabPage5)
        Me.tcNormal2.Controls.Add(Me.TabPage7)
        Me.tcNormal2.Controls.Add(Me.TabPage6)
        Me.tcNormal2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.tcNormal2.Location = New System.Drawing.Point(0, 16)
        Me.tcNormal2.Name = "tcNormal2"
        Me.tcNormal2.SelectedIndex = 0
        Me.tcNormal2.Size = New System.Drawing.Size(1024, 728)
        Me.tcNormal2.TabIndex = 40
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.grppnlImageSetF)
        Me.TabPage7.Controls.Add(Me.grppnlFigureSetF)
        Me.TabPage7.Location = New System.Drawing.Point(4, 23)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(1016, 701)
        Me.TabPage7.Text = "レンズ調整"
        '
        'grppnlImageSetF
        '
        Me.grppnlImageSetF.FrameColor = System.Drawing.SystemColors.Control
        Me.grppnlImageSetF.FrameWidth = 0
        Me.grppnlImageSetF.Location = New System.Drawing.Point(0, 0)
        Me.grppnlImageSetF.Name = "grppnlImageSetF"
        Me.grppnlImageSetF.Size = New System.Drawing.Size(369, 585)
        Me.grppnlImageSetF.TextIdent = ""
        Me.grppnlImageSetF.TitleColor = System.Drawing.SystemColors.Control
        Me.grppnlImageSetF.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grppnlImageSetF.TitleText = ""
        Me.grppnlImageSetF.TransparentBackground = False
        '
        'grppnlFigureSetF
        '
        Me.grppnlFigureSetF.FrameColor = System.Drawing.SystemColors.Control
        Me.grppnlFigureSetF.FrameWidth = 0
        Me.grppnlFigureSetF.Location = New System.Drawing.Point(3, 0)
        Me.grppnlFigureSetF.Name = "grppnlFigureSetF"
        Me.grppnlFigureSetF.Size = New System.Drawing.Size(369, 585)
        Me.grppnlFigureSetF.TextIdent = ""
        Me.grppnlFigureSetF.TitleColor = System.Drawing.SystemColors.Control
        Me.grppnlFigureSetF.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grppnlFigureSetF.TitleText = ""
        Me.grppnlFigureSetF.TransparentBackground = True
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.grpFocusModelSet)
        Me.TabPage6.Controls.Add(Me.grpLightModelSet)
        Me.TabPage6.Controls.Add(Me.grpCameraModelSetFHV)
        Me.TabPage6.Controls.Add(Me.grpCameraModelSet)
        Me.TabPage6.Location = New System.Drawing.Point(4, 23)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1016, 701)
        Me.TabPage6.Text = "カメラ選択"
        '
        'grpFocusModelSet
        '
        Me.grpFocusModelSet.Controls.Add(Me.cmbLensModel)
        Me.grpFocusModelSet.Controls.Add(Me.FocusNonCont)
        Me.grpFocusModelSet.Controls.Add(Me.FocusSerial)
        Me.grpFocusModelSet.Controls.Add(Me.FocusType)
        Me.grpFocusModelSet.Controls.Add(Me.FocusTitel)
        Me.grpFocusModelSet.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpFocusModelSet.FrameWidth = 2
        Me.grpFocusModelSet.Location = New System.Drawing.Point(13, 353)
        Me.grpFocusModelSet.Name = "grpFocusModelSet"
        Me.grpFocusModelSet.Size = New System.Drawing.Size(341, 100)
        Me.grpFocusModelSet.TextIdent = ""
        Me.grpFocusModelSet.TitleColor = System.Drawing.Color.Black
        Me.grpFocusModelSet.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpFocusModelSet.TitleText = "フォーカス機種"
        Me.grpFocusModelSet.TransparentBackground = False
        '
        'cmbLensModel
        '
        Me.cmbLensModel.DataIdent = "lensModelInfo0"
        Me.cmbLensModel.DataType = FZ_CustomControl.DATATYPE.SUB
        Me.cmbLensModel.Location = New System.Drawing.Point(148, 24)
        Me.cmbLensModel.Name = "cmbLensModel"
        Me.cmbLensModel.Size = New System.Drawing.Size(152, 23)
        Me.cmbLensModel.TabIndex = 10
        Me.cmbLensModel.TabStop = False
        Me.cmbLensModel.UnitNo = -1
        '
        'FocusNonCont
        '
        Me.FocusNonCont.DataIdent = ""
        Me.FocusNonCont.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.FocusNonCont.Location = New System.Drawing.Point(71, 46)
        Me.FocusNonCont.Name = "FocusNonCont"
        Me.FocusNonCont.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FocusNonCont.Size = New System.Drawing.Size(267, 24)
        Me.FocusNonCont.StopChangeEvent = True
        Me.FocusNonCont.TabIndex = 9
        Me.FocusNonCont.Text = "調整可能なレンズが接続されていません"
        Me.FocusNonCont.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.FocusNonCont.TextIdent = ""
        Me.FocusNonCont.TransparentBackground = True
        Me.FocusNonCont.UnitNo = -1
        Me.FocusNonCont.Visible = False
        '
        'FocusSerial
        '
        Me.FocusSerial.DataIdent = ""
        Me.FocusSerial.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.FocusSerial.Location = New System.Drawing.Point(71, 71)
        Me.FocusSerial.Name = "FocusSerial"
        Me.FocusSerial.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FocusSerial.Size = New System.Drawing.Size(202, 26)
        Me.FocusSerial.StopChangeEvent = True
        Me.FocusSerial.TabIndex = 8
        Me.FocusSerial.Text = "SerialNo.  012345XY"
        Me.FocusSerial.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.FocusSerial.TextIdent = ""
        Me.FocusSerial.TransparentBackground = True
        Me.FocusSerial.UnitNo = -1
        '
        'FocusType
        '
        Me.FocusType.DataIdent = ""
        Me.FocusType.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.FocusType.Location = New System.Drawing.Point(71, 46)
        Me.FocusType.Name = "FocusType"
        Me.FocusType.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FocusType.Size = New System.Drawing.Size(188, 24)
        Me.FocusType.StopChangeEvent = True
        Me.FocusType.TabIndex = 1
        Me.FocusType.Text = "LabelEx6"
        Me.FocusType.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.FocusType.TextIdent = ""
        Me.FocusType.TransparentBackground = True
        Me.FocusType.UnitNo = -1
        '
        'FocusTitel
        '
        Me.FocusTitel.DataIdent = ""
        Me.FocusTitel.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.FocusTitel.Location = New System.Drawing.Point(19, 24)
        Me.FocusTitel.Name = "FocusTitel"
        Me.FocusTitel.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.FocusTitel.Size = New System.Drawing.Size(74, 24)
        Me.FocusTitel.StopChangeEvent = True
        Me.FocusTitel.TabIndex = 0
        Me.FocusTitel.Text = "型式："
        Me.FocusTitel.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.FocusTitel.TextIdent = ""
        Me.FocusTitel.TransparentBackground = True
        Me.FocusTitel.UnitNo = -1
        '
        'grpLightModelSet
        '
        Me.grpLightModelSet.Controls.Add(Me.cmbInternalLightModel)
        Me.grpLightModelSet.Controls.Add(Me.LightSerialIn)
        Me.grpLightModelSet.Controls.Add(Me.LightTypeIn)
        Me.grpLightModelSet.Controls.Add(Me.LightTypeOut)
        Me.grpLightModelSet.Controls.Add(Me.LabelEx6)
        Me.grpLightModelSet.Controls.Add(Me.LabelEx7)
        Me.grpLightModelSet.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpLightModelSet.FrameWidth = 2
        Me.grpLightModelSet.Location = New System.Drawing.Point(13, 255)
        Me.grpLightModelSet.Name = "grpLightModelSet"
        Me.grpLightModelSet.Size = New System.Drawing.Size(341, 92)
        Me.grpLightModelSet.TextIdent = ""
        Me.grpLightModelSet.TitleColor = System.Drawing.Color.Black
        Me.grpLightModelSet.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpLightModelSet.TitleText = "照明機種"
        Me.grpLightModelSet.TransparentBackground = False
        '
        'cmbInternalLightModel
        '
        Me.cmbInternalLightModel.DataIdent = "internalLightModelInfo0"
        Me.cmbInternalLightModel.DataType = FZ_CustomControl.DATATYPE.SUB
        Me.cmbInternalLightModel.Location = New System.Drawing.Point(148, 20)
        Me.cmbInternalLightModel.Name = "cmbInternalLightModel"
        Me.cmbInternalLightModel.Size = New System.Drawing.Size(152, 23)
        Me.cmbInternalLightModel.TabIndex = 7
        Me.cmbInternalLightModel.TabStop = False
        Me.cmbInternalLightModel.UnitNo = -1
        '
        'LightSerialIn
        '
        Me.LightSerialIn.DataIdent = ""
        Me.LightSerialIn.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.LightSerialIn.Location = New System.Drawing.Point(71, 64)
        Me.LightSerialIn.Name = "LightSerialIn"
        Me.LightSerialIn.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LightSerialIn.Size = New System.Drawing.Size(202, 24)
        Me.LightSerialIn.StopChangeEvent = True
        Me.LightSerialIn.TabIndex = 6
        Me.LightSerialIn.Text = "SerialNo.  012345XY"
        Me.LightSerialIn.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LightSerialIn.TextIdent = ""
        Me.LightSerialIn.TransparentBackground = True
        Me.LightSerialIn.UnitNo = -1
        '
        'LightTypeIn
        '
        Me.LightTypeIn.DataIdent = ""
        Me.LightTypeIn.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.LightTypeIn.Location = New System.Drawing.Point(71, 40)
        Me.LightTypeIn.Name = "LightTypeIn"
        Me.LightTypeIn.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LightTypeIn.Size = New System.Drawing.Size(242, 26)
        Me.LightTypeIn.StopChangeEvent = True
        Me.LightTypeIn.TabIndex = 5
        Me.LightTypeIn.Text = "LabelEx5"
        Me.LightTypeIn.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LightTypeIn.TextIdent = ""
        Me.LightTypeIn.TransparentBackground = True
        Me.LightTypeIn.UnitNo = -1
        '
        'LightTypeOut
        '
        Me.LightTypeOut.DataIdent = ""
        Me.LightTypeOut.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.LightTypeOut.Location = New System.Drawing.Point(107, 94)
        Me.LightTypeOut.Name = "LightTypeOut"
        Me.LightTypeOut.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LightTypeOut.Size = New System.Drawing.Size(217, 26)
        Me.LightTypeOut.StopChangeEvent = True
        Me.LightTypeOut.TabIndex = 4
        Me.LightTypeOut.Text = "LabelEx5"
        Me.LightTypeOut.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LightTypeOut.TextIdent = ""
        Me.LightTypeOut.TransparentBackground = True
        Me.LightTypeOut.UnitNo = -1
        Me.LightTypeOut.Visible = False
        '
        'LabelEx6
        '
        Me.LabelEx6.DataIdent = ""
        Me.LabelEx6.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.LabelEx6.Location = New System.Drawing.Point(19, 94)
        Me.LabelEx6.Name = "LabelEx6"
        Me.LabelEx6.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx6.Size = New System.Drawing.Size(74, 24)
        Me.LabelEx6.StopChangeEvent = True
        Me.LabelEx6.TabIndex = 3
        Me.LabelEx6.Text = "型式："
        Me.LabelEx6.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx6.TextIdent = ""
        Me.LabelEx6.TransparentBackground = True
        Me.LabelEx6.UnitNo = -1
        Me.LabelEx6.Visible = False
        '
        'LabelEx7
        '
        Me.LabelEx7.DataIdent = ""
        Me.LabelEx7.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.LabelEx7.Location = New System.Drawing.Point(19, 20)
        Me.LabelEx7.Name = "LabelEx7"
        Me.LabelEx7.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx7.Size = New System.Drawing.Size(80, 26)
        Me.LabelEx7.StopChangeEvent = True
        Me.LabelEx7.TabIndex = 0
        Me.LabelEx7.Text = "型式："
        Me.LabelEx7.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx7.TextIdent = ""
        Me.LabelEx7.TransparentBackground = True
        Me.LabelEx7.UnitNo = -1
        '
        'grpCameraModelSetFHV
        '
        Me.grpCameraModelSetFHV.Controls.Add(Me.lblCameraSerial)
        Me.grpCameraModelSetFHV.Controls.Add(Me.cmbCameraModel)
        Me.grpCameraModelSetFHV.Controls.Add(Me.CameraType)
        Me.grpCameraModelSetFHV.Controls.Add(Me.LabelEx8)
        Me.grpCameraModelSetFHV.Controls.Add(Me.LabelEx9)
        Me.grpCameraModelSetFHV.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpCameraModelSetFHV.FrameWidth = 2
        Me.grpCameraModelSetFHV.Location = New System.Drawing.Point(13, 141)
        Me.grpCameraModelSetFHV.Name = "grpCameraModelSetFHV"
        Me.grpCameraModelSetFHV.Size = New System.Drawing.Size(341, 108)
        Me.grpCameraModelSetFHV.TextIdent = ""
        Me.grpCameraModelSetFHV.TitleColor = System.Drawing.Color.Black
        Me.grpCameraModelSetFHV.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpCameraModelSetFHV.TitleText = "カメラ機種"
        Me.grpCameraModelSetFHV.TransparentBackground = False
        '
        'lblCameraSerial
        '
        Me.lblCameraSerial.DataIdent = ""
        Me.lblCameraSerial.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblCameraSerial.Location = New System.Drawing.Point(71, 80)
        Me.lblCameraSerial.Name = "lblCameraSerial"
        Me.lblCameraSerial.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCameraSerial.Size = New System.Drawing.Size(202, 25)
        Me.lblCameraSerial.StopChangeEvent = True
        Me.lblCameraSerial.TabIndex = 8
        Me.lblCameraSerial.Text = "SerialNo.  012345XY"
        Me.lblCameraSerial.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCameraSerial.TextIdent = ""
        Me.lblCameraSerial.TransparentBackground = True
        Me.lblCameraSerial.UnitNo = -1
        '
        'cmbCameraModel
        '
        Me.cmbCameraModel.DataIdent = "cameraModel0"
        Me.cmbCameraModel.DataType = FZ_CustomControl.DATATYPE.SUB
        Me.cmbCameraModel.Location = New System.Drawing.Point(148, 30)
        Me.cmbCameraModel.Name = "cmbCameraModel"
        Me.cmbCameraModel.Size = New System.Drawing.Size(152, 23)
        Me.cmbCameraModel.TabIndex = 11
        Me.cmbCameraModel.TabStop = False
        Me.cmbCameraModel.UnitNo = -1
        '
        'CameraType
        '
        Me.CameraType.DataIdent = ""
        Me.CameraType.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.CameraType.Location = New System.Drawing.Point(71, 49)
        Me.CameraType.Name = "CameraType"
        Me.CameraType.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.CameraType.Size = New System.Drawing.Size(199, 26)
        Me.CameraType.StopChangeEvent = True
        Me.CameraType.TabIndex = 10
        Me.CameraType.Text = "CAMERA　TYPE"
        Me.CameraType.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.CameraType.TextIdent = ""
        Me.CameraType.TransparentBackground = True
        Me.CameraType.UnitNo = -1
        '
        'LabelEx8
        '
        Me.LabelEx8.DataIdent = ""
        Me.LabelEx8.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.LabelEx8.Location = New System.Drawing.Point(19, 30)
        Me.LabelEx8.Name = "LabelEx8"
        Me.LabelEx8.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx8.Size = New System.Drawing.Size(101, 20)
        Me.LabelEx8.StopChangeEvent = True
        Me.LabelEx8.TabIndex = 9
        Me.LabelEx8.Text = "カメラ："
        Me.LabelEx8.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx8.TextIdent = ""
        Me.LabelEx8.TransparentBackground = True
        Me.LabelEx8.UnitNo = -1
        '
        'LabelEx9
        '
        Me.LabelEx9.DataIdent = ""
        Me.LabelEx9.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.LabelEx9.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx9.ForeColor = System.Drawing.Color.Red
        Me.LabelEx9.Location = New System.Drawing.Point(9, 84)
        Me.LabelEx9.Name = "LabelEx9"
        Me.LabelEx9.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx9.Size = New System.Drawing.Size(315, 50)
        Me.LabelEx9.StopChangeEvent = True
        Me.LabelEx9.TabIndex = 8
        Me.LabelEx9.Text = "カメラ機種変更警告"
        Me.LabelEx9.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx9.TextIdent = ""
        Me.LabelEx9.TransparentBackground = True
        Me.LabelEx9.UnitNo = -1
        Me.LabelEx9.Visible = False
        '
        'grpCameraModelSet
        '
        Me.grpCameraModelSet.Controls.Add(Me.lblCameraModelSelectWarnMsg)
        Me.grpCameraModelSet.Controls.Add(Me.ctlCameraModelSelect0)
        Me.grpCameraModelSet.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpCameraModelSet.FrameWidth = 2
        Me.grpCameraModelSet.Location = New System.Drawing.Point(13, 15)
        Me.grpCameraModelSet.Name = "grpCameraModelSet"
        Me.grpCameraModelSet.Size = New System.Drawing.Size(341, 120)
        Me.grpCameraModelSet.TextIdent = ""
        Me.grpCameraModelSet.TitleColor = System.Drawing.Color.Black
        Me.grpCameraModelSet.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpCameraModelSet.TitleText = "カメラ機種設定"
        Me.grpCameraModelSet.TransparentBackground = False
        '
        'lblCameraModelSelectWarnMsg
        '
        Me.lblCameraModelSelectWarnMsg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblCameraModelSelectWarnMsg.DataIdent = ""
        Me.lblCameraModelSelectWarnMsg.DataType = FZ_CustomControl.DATATYPE.NOTDATA
        Me.lblCameraModelSelectWarnMsg.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCameraModelSelectWarnMsg.ForeColor = System.Drawing.Color.Red
        Me.lblCameraModelSelectWarnMsg.Location = New System.Drawing.Point(9, 61)
        Me.lblCameraModelSelectWarnMsg.Name = "lblCameraModelSelectWarnMsg"
        Me.lblCameraModelSelectWarnMsg.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCameraModelSelectWarnMsg.Size = New System.Drawing.Size(315, 50)
        Me.lblCameraModelSelectWarnMsg.StopChangeEvent = True
        Me.lblCameraModelSelectWarnMsg.TabIndex = 8
        Me.lblCameraModelSelectWarnMsg.Text = "カメラ機種変更警告"
        Me.lblCameraModelSelectWarnMsg.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCameraModelSelectWarnMsg.TextIdent = ""
        Me.lblCameraModelSelectWarnMsg.TransparentBackground = True
        Me.lblCameraModelSelectWarnMsg.UnitNo = -1
        '
        'ctlCameraModelSelect0
        '
        Me.ctlCameraModelSelect0.Location = New System.Drawing.Point(9, 23)
        Me.ctlCameraModelSelect0.Name = "ctlCameraModelSelect0"
        Me.ctlCameraModelSelect0.Size = New System.Drawing.Size(315, 20)
        Me.ctlCameraModelSelect0.TabIndex = 0
        '
        'CameraModelSelectBox2
        '
        Me.CameraModelSelectBox2.Location = New System.Drawing.Point(9, 23)
        Me.CameraModelSelectBox2.Name = "CameraModelSelectBox2"
        Me.CameraModelSelectBox2.Size = New System.Drawing.Size(315, 20)
        Me.CameraModelSelectBox2.TabIndex = 0
        Me.CameraModelSelectBox2.Visible = False
        '
        'NormalForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1022, 743)
        Me.ControlBox = False
        Me.Controls.Add(Me.tcNormal2)
        Me.Controls.Add(Me.tsbNormal2)
        Me.Name = "NormalForm"
        Me.TabPage5.ResumeLayout(False)
        Me.grpDispImage.ResumeLayout(False)
        Me.grpCalib.ResumeLayout(False)
        Me.grpPointSet.ResumeLayout(False)
        Me.GroupPanel6.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.grppnlImageSetI.ResumeLayout(False)
        Me.GroupPanel9.ResumeLayout(False)
        Me.grppnlFigureSetI.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.grpLenSet3.ResumeLayout(False)
        Me.grppnlImageSetC.ResumeLayout(False)
        Me.grpLenSet2.ResumeLayout(False)
        Me.grpLightSelect.ResumeLayout(False)
        Me.TabBright.ResumeLayout(False)
        Me.grppnlAdjustBright.ResumeLayout(False)
        Me.grpPnlAdjustBright2.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupPanel1.ResumeLayout(False)
        Me.grppnlCombineSetting.ResumeLayout(False)
        Me.grppnlCombineState.ResumeLayout(False)
        Me.grppnlBrightRange.ResumeLayout(False)
        Me.pnlHDRMode.ResumeLayout(False)
        Me.pnlHCMode.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.grpSelectSet.ResumeLayout(False)
        Me.tcNormal2.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.grpFocusModelSet.ResumeLayout(False)
        Me.grpLightModelSet.ResumeLayout(False)
        Me.grpCameraModelSetFHV.ResumeLayout(False)
        Me.grpCameraModelSet.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
