Option Strict Off
Option Explicit On

Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm

#Region "Windows フォーム デザイナによって生成されたコード "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NormalForm))
        Me.tsbNormal = New FZ_CustomControl.TabSwitchButtons
        Me.tcNormal = New System.Windows.Forms.TabControl
        Me.tabMenu0 = New System.Windows.Forms.TabPage
        Me.grpDefaultPanel = New FZ_CustomControl.GroupPanel
        Me.grpDispSet = New FZ_CustomControl.GroupPanel
        Me.cmbMeasDispColor = New FZ_CustomControl.ComboBoxEx
        Me.cmbRefDispColor = New FZ_CustomControl.ComboBoxEx
        Me.chkMeasDisp = New FZ_CustomControl.CheckBoxEx
        Me.imgMain = New FZ_CustomControl.SetupImageWindow
        Me.chkRefDisp = New FZ_CustomControl.CheckBoxEx
        Me.chkConvDisp = New FZ_CustomControl.CheckBoxEx
        Me.grpMeasPosition = New FZ_CustomControl.GroupPanel
        Me.rbMeasPosO = New FZ_CustomControl.RadioButtonEx
        Me.rbMeasPosF = New FZ_CustomControl.RadioButtonEx
        Me.btnMeasPosEdit = New FZ_CustomControl.ImageButton
        Me.lblMeasSetMethod = New FZ_CustomControl.LabelEx
        Me.lvMeasurePos = New System.Windows.Forms.ListView
        Me.grpSettingMethod = New FZ_CustomControl.GroupPanel
        Me.grpCorrection = New FZ_CustomControl.GroupPanel
        Me.rdoOn = New FZ_CustomControl.RadioButtonEx
        Me.lblCorrection = New FZ_CustomControl.LabelEx
        Me.rdoOff = New FZ_CustomControl.RadioButtonEx
        Me.grpTargetImage = New FZ_CustomControl.GroupPanel
        Me.rdoImage = New FZ_CustomControl.RadioButtonEx
        Me.lblTargetImage = New FZ_CustomControl.LabelEx
        Me.rdoCamera = New FZ_CustomControl.RadioButtonEx
        Me.cmbSettingMethod = New FZ_CustomControl.ComboBoxEx
        Me.lblSettingMethod = New FZ_CustomControl.LabelEx
        Me.grpReferencePosition = New FZ_CustomControl.GroupPanel
        Me.rbRefPosO = New FZ_CustomControl.RadioButtonEx
        Me.rbRefPosF = New FZ_CustomControl.RadioButtonEx
        Me.btnRefPosEdit = New FZ_CustomControl.ImageButton
        Me.lblRefSetMethod = New FZ_CustomControl.LabelEx
        Me.lvReferencePos = New System.Windows.Forms.ListView
        Me.grpMeasPosEdit = New FZ_CustomControl.GroupPanel
        Me.grpMeasPosEditFig = New FZ_CustomControl.GroupPanel
        Me.valMeasPosY = New FZ_CustomControl.ValueSetControl
        Me.valMeasPosX = New FZ_CustomControl.ValueSetControl
        Me.btnMeasPosClose = New FZ_CustomControl.ImageButton
        Me.grpMeasPosEditIn = New FZ_CustomControl.GroupPanel
        Me.lblMeasSetNoVal = New FZ_CustomControl.LabelEx
        Me.lblMeasureY = New FZ_CustomControl.LabelEx
        Me.lblMeasureX = New FZ_CustomControl.LabelEx
        Me.cbMeasPosY = New FZ_CustomControl.CalculationBox
        Me.cbMeasPosX = New FZ_CustomControl.CalculationBox
        Me.lblMeasSetNo = New FZ_CustomControl.LabelEx
        Me.grpRefPosEdit = New FZ_CustomControl.GroupPanel
        Me.btnRefPosClose = New FZ_CustomControl.ImageButton
        Me.grpRefPosEditIn = New FZ_CustomControl.GroupPanel
        Me.lblRefSetNoVal = New FZ_CustomControl.LabelEx
        Me.lblReferenceY = New FZ_CustomControl.LabelEx
        Me.lblReferenceX = New FZ_CustomControl.LabelEx
        Me.cbRefPosY = New FZ_CustomControl.CalculationBox
        Me.cbRefPosX = New FZ_CustomControl.CalculationBox
        Me.lblStdSetNo = New FZ_CustomControl.LabelEx
        Me.grpRefPosEditFig = New FZ_CustomControl.GroupPanel
        Me.valRefPosY = New FZ_CustomControl.ValueSetControl
        Me.valRefPosX = New FZ_CustomControl.ValueSetControl
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.zoomMain = New FZ_CustomControl.ZoomBrowser
        Me.tabMenu1 = New System.Windows.Forms.TabPage
        Me.figsetSetting = New FZ_CustomControl.FigureSetControl
        Me.tcNormal.SuspendLayout()
        Me.tabMenu0.SuspendLayout()
        Me.grpDefaultPanel.SuspendLayout()
        Me.grpDispSet.SuspendLayout()
        Me.grpMeasPosition.SuspendLayout()
        Me.grpSettingMethod.SuspendLayout()
        Me.grpCorrection.SuspendLayout()
        Me.grpTargetImage.SuspendLayout()
        Me.grpReferencePosition.SuspendLayout()
        Me.grpMeasPosEdit.SuspendLayout()
        Me.grpMeasPosEditFig.SuspendLayout()
        Me.grpMeasPosEditIn.SuspendLayout()
        Me.grpRefPosEdit.SuspendLayout()
        Me.grpRefPosEditIn.SuspendLayout()
        Me.grpRefPosEditFig.SuspendLayout()
        Me.tabMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsbNormal
        '
        Me.tsbNormal.ButtonImageDisabled = CType(resources.GetObject("tsbNormal.ButtonImageDisabled"), System.Drawing.Image)
        Me.tsbNormal.ButtonImageOFF = CType(resources.GetObject("tsbNormal.ButtonImageOFF"), System.Drawing.Image)
        Me.tsbNormal.ButtonImageON = CType(resources.GetObject("tsbNormal.ButtonImageON"), System.Drawing.Image)
        Me.tsbNormal.ButtonWidth = 120
        Me.tsbNormal.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular)
        Me.tsbNormal.Location = New System.Drawing.Point(0, 0)
        Me.tsbNormal.Name = "tsbNormal"
        Me.tsbNormal.Size = New System.Drawing.Size(1024, 40)
        Me.tsbNormal.TabControl = Nothing
        Me.tsbNormal.TabIndex = 0
        '
        'tcNormal
        '
        Me.tcNormal.Controls.Add(Me.tabMenu0)
        Me.tcNormal.Controls.Add(Me.tabMenu1)
        Me.tcNormal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.tcNormal.Location = New System.Drawing.Point(0, 16)
        Me.tcNormal.Name = "tcNormal"
        Me.tcNormal.SelectedIndex = 0
        Me.tcNormal.Size = New System.Drawing.Size(1024, 728)
        Me.tcNormal.TabIndex = 1
        '
        'tabMenu0
        '
        Me.tabMenu0.Controls.Add(Me.grpDefaultPanel)
        Me.tabMenu0.Controls.Add(Me.grpMeasPosEdit)
        Me.tabMenu0.Controls.Add(Me.grpRefPosEdit)
        Me.tabMenu0.Controls.Add(Me.btnCancel)
        Me.tabMenu0.Controls.Add(Me.btnOK)
        Me.tabMenu0.Controls.Add(Me.zoomMain)
        Me.tabMenu0.Controls.Add(Me.imgMain)
        Me.tabMenu0.Location = New System.Drawing.Point(4, 23)
        Me.tabMenu0.Name = "tabMenu0"
        Me.tabMenu0.Size = New System.Drawing.Size(1016, 701)
        Me.tabMenu0.Text = "Conv. Method"
        '
        'grpDefaultPanel
        '
        Me.grpDefaultPanel.Controls.Add(Me.grpDispSet)
        Me.grpDefaultPanel.Controls.Add(Me.grpMeasPosition)
        Me.grpDefaultPanel.Controls.Add(Me.grpSettingMethod)
        Me.grpDefaultPanel.Controls.Add(Me.grpReferencePosition)
        Me.grpDefaultPanel.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpDefaultPanel.FrameWidth = 0
        Me.grpDefaultPanel.Location = New System.Drawing.Point(3, 10)
        Me.grpDefaultPanel.Name = "grpDefaultPanel"
        Me.grpDefaultPanel.Size = New System.Drawing.Size(363, 631)
        Me.grpDefaultPanel.TextIdent = ""
        Me.grpDefaultPanel.TitleColor = System.Drawing.Color.Black
        Me.grpDefaultPanel.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpDefaultPanel.TitleText = ""
        Me.grpDefaultPanel.TransparentBackground = False
        '
        'grpDispSet
        '
        Me.grpDispSet.Controls.Add(Me.cmbMeasDispColor)
        Me.grpDispSet.Controls.Add(Me.cmbRefDispColor)
        Me.grpDispSet.Controls.Add(Me.chkMeasDisp)
        Me.grpDispSet.Controls.Add(Me.chkRefDisp)
        Me.grpDispSet.Controls.Add(Me.chkConvDisp)
        Me.grpDispSet.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpDispSet.FrameWidth = 2
        Me.grpDispSet.Location = New System.Drawing.Point(10, 521)
        Me.grpDispSet.Name = "grpDispSet"
        Me.grpDispSet.Size = New System.Drawing.Size(341, 102)
        Me.grpDispSet.TextIdent = "DispSetting"
        Me.grpDispSet.TitleColor = System.Drawing.Color.Black
        Me.grpDispSet.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpDispSet.TitleText = "Display setting"
        Me.grpDispSet.TransparentBackground = False
        '
        'cmbMeasDispColor
        '
        Me.cmbMeasDispColor.DataIdent = "measureDispColor"
        Me.cmbMeasDispColor.DataType = FZ_CustomControl.DATATYPE.INT
        Me.cmbMeasDispColor.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbMeasDispColor.Location = New System.Drawing.Point(210, 73)
        Me.cmbMeasDispColor.Name = "cmbMeasDispColor"
        Me.cmbMeasDispColor.RefreshWindow = Nothing
        Me.cmbMeasDispColor.Size = New System.Drawing.Size(120, 20)
        Me.cmbMeasDispColor.TabIndex = 4
        Me.cmbMeasDispColor.UnitNo = -1
        '
        'cmbRefDispColor
        '
        Me.cmbRefDispColor.DataIdent = "referenceDispColor"
        Me.cmbRefDispColor.DataType = FZ_CustomControl.DATATYPE.INT
        Me.cmbRefDispColor.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbRefDispColor.Location = New System.Drawing.Point(210, 47)
        Me.cmbRefDispColor.Name = "cmbRefDispColor"
        Me.cmbRefDispColor.RefreshWindow = Nothing
        Me.cmbRefDispColor.Size = New System.Drawing.Size(120, 20)
        Me.cmbRefDispColor.TabIndex = 3
        Me.cmbRefDispColor.UnitNo = -1
        '
        'chkMeasDisp
        '
        Me.chkMeasDisp.DataIdent = "measureDisp"
        Me.chkMeasDisp.DataType = FZ_CustomControl.DATATYPE.INT
        Me.chkMeasDisp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkMeasDisp.Location = New System.Drawing.Point(9, 73)
        Me.chkMeasDisp.Name = "chkMeasDisp"
        Me.chkMeasDisp.RefreshWindow = Me.imgMain
        Me.chkMeasDisp.Size = New System.Drawing.Size(140, 20)
        Me.chkMeasDisp.TabIndex = 2
        Me.chkMeasDisp.Text = "Measure pos."
        Me.chkMeasDisp.TextIdent = "MeasureDisp"
        Me.chkMeasDisp.UnitNo = -1
        Me.chkMeasDisp.ValueOff = 0
        Me.chkMeasDisp.ValueOn = 1
        '
        'imgMain
        '
        Me.imgMain.BackColor = System.Drawing.Color.Black
        Me.imgMain.DrawColor = System.Drawing.Color.Green
        Me.imgMain.DrawWidth = 2
        Me.imgMain.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular)
        Me.imgMain.FrameColor = System.Drawing.Color.LightBlue
        Me.imgMain.FrameVisible = False
        Me.imgMain.FrameWidth = CType(2, UInteger)
        Me.imgMain.Image = Nothing
        Me.imgMain.ImageGraphic = Nothing
        Me.imgMain.Location = New System.Drawing.Point(373, 15)
        Me.imgMain.magnification = 1
        Me.imgMain.Name = "imgMain"
        Me.imgMain.origin = New System.Drawing.Point(0, 0)
        Me.imgMain.Size = New System.Drawing.Size(640, 480)
        Me.imgMain.subNo = 0
        Me.imgMain.TabIndex = 0
        Me.imgMain.throughDisp = False
        Me.imgMain.TransparentBackground = True
        Me.imgMain.unitNo = -1
        Me.imgMain.ZoomPosX = 0
        Me.imgMain.ZoomPosY = 0
        Me.imgMain.ZoomRate = 100
        '
        'chkRefDisp
        '
        Me.chkRefDisp.DataIdent = "referenceDisp"
        Me.chkRefDisp.DataType = FZ_CustomControl.DATATYPE.INT
        Me.chkRefDisp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkRefDisp.Location = New System.Drawing.Point(9, 47)
        Me.chkRefDisp.Name = "chkRefDisp"
        Me.chkRefDisp.RefreshWindow = Me.imgMain
        Me.chkRefDisp.Size = New System.Drawing.Size(140, 20)
        Me.chkRefDisp.TabIndex = 1
        Me.chkRefDisp.Text = "Reference pos."
        Me.chkRefDisp.TextIdent = "ReferenceDisp"
        Me.chkRefDisp.UnitNo = -1
        Me.chkRefDisp.ValueOff = 0
        Me.chkRefDisp.ValueOn = 1
        '
        'chkConvDisp
        '
        Me.chkConvDisp.DataIdent = "convertImageDisp"
        Me.chkConvDisp.DataType = FZ_CustomControl.DATATYPE.INT
        Me.chkConvDisp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkConvDisp.Location = New System.Drawing.Point(9, 21)
        Me.chkConvDisp.Name = "chkConvDisp"
        Me.chkConvDisp.RefreshWindow = Me.imgMain
        Me.chkConvDisp.Size = New System.Drawing.Size(200, 20)
        Me.chkConvDisp.TabIndex = 0
        Me.chkConvDisp.Text = "Conversion image"
        Me.chkConvDisp.TextIdent = "ConversionDisp"
        Me.chkConvDisp.UnitNo = -1
        Me.chkConvDisp.ValueOff = 0
        Me.chkConvDisp.ValueOn = 1
        '
        'grpMeasPosition
        '
        Me.grpMeasPosition.Controls.Add(Me.rbMeasPosO)
        Me.grpMeasPosition.Controls.Add(Me.rbMeasPosF)
        Me.grpMeasPosition.Controls.Add(Me.btnMeasPosEdit)
        Me.grpMeasPosition.Controls.Add(Me.lblMeasSetMethod)
        Me.grpMeasPosition.Controls.Add(Me.lvMeasurePos)
        Me.grpMeasPosition.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpMeasPosition.FrameWidth = 2
        Me.grpMeasPosition.Location = New System.Drawing.Point(10, 344)
        Me.grpMeasPosition.Name = "grpMeasPosition"
        Me.grpMeasPosition.Size = New System.Drawing.Size(341, 171)
        Me.grpMeasPosition.TextIdent = "MeasPosition"
        Me.grpMeasPosition.TitleColor = System.Drawing.Color.Black
        Me.grpMeasPosition.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpMeasPosition.TitleText = "Measure position"
        Me.grpMeasPosition.TransparentBackground = False
        '
        'rbMeasPosO
        '
        Me.rbMeasPosO.DataIdent = "measPosSetMethod"
        Me.rbMeasPosO.DataType = FZ_CustomControl.DATATYPE.DwordHex
        Me.rbMeasPosO.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rbMeasPosO.Location = New System.Drawing.Point(242, 118)
        Me.rbMeasPosO.Name = "rbMeasPosO"
        Me.rbMeasPosO.RefreshWindow = Nothing
        Me.rbMeasPosO.Size = New System.Drawing.Size(87, 20)
        Me.rbMeasPosO.TabIndex = 57
        Me.rbMeasPosO.TabStop = False
        Me.rbMeasPosO.Text = "Operation"
        Me.rbMeasPosO.TextIdent = "OpeSetting"
        Me.rbMeasPosO.TransparentBackground = True
        Me.rbMeasPosO.UnitNo = -1
        Me.rbMeasPosO.Value = 1
        '
        'rbMeasPosF
        '
        Me.rbMeasPosF.Checked = True
        Me.rbMeasPosF.DataIdent = "measPosSetMethod"
        Me.rbMeasPosF.DataType = FZ_CustomControl.DATATYPE.DwordHex
        Me.rbMeasPosF.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rbMeasPosF.Location = New System.Drawing.Point(148, 118)
        Me.rbMeasPosF.Name = "rbMeasPosF"
        Me.rbMeasPosF.RefreshWindow = Nothing
        Me.rbMeasPosF.Size = New System.Drawing.Size(87, 20)
        Me.rbMeasPosF.TabIndex = 56
        Me.rbMeasPosF.TabStop = False
        Me.rbMeasPosF.Text = "Figure"
        Me.rbMeasPosF.TextIdent = "FixSetting"
        Me.rbMeasPosF.TransparentBackground = True
        Me.rbMeasPosF.UnitNo = -1
        Me.rbMeasPosF.Value = 0
        '
        'btnMeasPosEdit
        '
        Me.btnMeasPosEdit.BorderColor = System.Drawing.Color.Empty
        Me.btnMeasPosEdit.ButtonStyle = FZ_CustomControl.ButtonStyle.TextStyle
        Me.btnMeasPosEdit.DataIdent = "setDataMeasSet"
        Me.btnMeasPosEdit.DataType = FZ_CustomControl.DATATYPE.DwordHex
        Me.btnMeasPosEdit.DropDownMenu = Nothing
        Me.btnMeasPosEdit.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnMeasPosEdit.Icon = Nothing
        Me.btnMeasPosEdit.IconDisabled = Nothing
        Me.btnMeasPosEdit.ImageDisabled = Nothing
        Me.btnMeasPosEdit.ImageEnabledOFF = Nothing
        Me.btnMeasPosEdit.ImageEnabledON = Nothing
        Me.btnMeasPosEdit.Location = New System.Drawing.Point(230, 140)
        Me.btnMeasPosEdit.Name = "btnMeasPosEdit"
        Me.btnMeasPosEdit.RefreshWindow = Nothing
        Me.btnMeasPosEdit.Size = New System.Drawing.Size(94, 24)
        Me.btnMeasPosEdit.StopChangeEvent = True
        Me.btnMeasPosEdit.TabIndex = 55
        Me.btnMeasPosEdit.Text = "Edit"
        Me.btnMeasPosEdit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMeasPosEdit.TextIdent = "EditBtn"
        Me.btnMeasPosEdit.TransparentBackground = False
        Me.btnMeasPosEdit.UnitNo = -1
        '
        'lblMeasSetMethod
        '
        Me.lblMeasSetMethod.DataIdent = ""
        Me.lblMeasSetMethod.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblMeasSetMethod.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblMeasSetMethod.Location = New System.Drawing.Point(10, 120)
        Me.lblMeasSetMethod.Name = "lblMeasSetMethod"
        Me.lblMeasSetMethod.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMeasSetMethod.RefreshWindow = Nothing
        Me.lblMeasSetMethod.Size = New System.Drawing.Size(123, 16)
        Me.lblMeasSetMethod.StopChangeEvent = True
        Me.lblMeasSetMethod.TabIndex = 52
        Me.lblMeasSetMethod.Text = "Setting method : "
        Me.lblMeasSetMethod.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMeasSetMethod.TextIdent = "SettingMethod"
        Me.lblMeasSetMethod.TransparentBackground = True
        Me.lblMeasSetMethod.UnitNo = -1
        '
        'lvMeasurePos
        '
        Me.lvMeasurePos.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lvMeasurePos.FullRowSelect = True
        Me.lvMeasurePos.Location = New System.Drawing.Point(8, 23)
        Me.lvMeasurePos.Name = "lvMeasurePos"
        Me.lvMeasurePos.Size = New System.Drawing.Size(325, 90)
        Me.lvMeasurePos.TabIndex = 6
        Me.lvMeasurePos.View = System.Windows.Forms.View.Details
        '
        'grpSettingMethod
        '
        Me.grpSettingMethod.Controls.Add(Me.grpCorrection)
        Me.grpSettingMethod.Controls.Add(Me.grpTargetImage)
        Me.grpSettingMethod.Controls.Add(Me.cmbSettingMethod)
        Me.grpSettingMethod.Controls.Add(Me.lblSettingMethod)
        Me.grpSettingMethod.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpSettingMethod.FrameWidth = 2
        Me.grpSettingMethod.Location = New System.Drawing.Point(10, 5)
        Me.grpSettingMethod.Name = "grpSettingMethod"
        Me.grpSettingMethod.Size = New System.Drawing.Size(341, 156)
        Me.grpSettingMethod.TextIdent = "SettingParam"
        Me.grpSettingMethod.TitleColor = System.Drawing.Color.Black
        Me.grpSettingMethod.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpSettingMethod.TitleText = "Setting"
        Me.grpSettingMethod.TransparentBackground = False
        '
        'grpCorrection
        '
        Me.grpCorrection.Controls.Add(Me.rdoOn)
        Me.grpCorrection.Controls.Add(Me.lblCorrection)
        Me.grpCorrection.Controls.Add(Me.rdoOff)
        Me.grpCorrection.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpCorrection.FrameWidth = 0
        Me.grpCorrection.Location = New System.Drawing.Point(4, 101)
        Me.grpCorrection.Name = "grpCorrection"
        Me.grpCorrection.Size = New System.Drawing.Size(325, 48)
        Me.grpCorrection.TextIdent = ""
        Me.grpCorrection.TitleColor = System.Drawing.Color.Black
        Me.grpCorrection.TitleFont = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpCorrection.TitleText = ""
        Me.grpCorrection.TransparentBackground = False
        '
        'rdoOn
        '
        Me.rdoOn.DataIdent = "compensation"
        Me.rdoOn.DataType = FZ_CustomControl.DATATYPE.INT
        Me.rdoOn.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoOn.Location = New System.Drawing.Point(199, 21)
        Me.rdoOn.Name = "rdoOn"
        Me.rdoOn.RefreshWindow = Me.imgMain
        Me.rdoOn.Size = New System.Drawing.Size(94, 22)
        Me.rdoOn.TabIndex = 5
        Me.rdoOn.TabStop = False
        Me.rdoOn.Text = "Bilinear"
        Me.rdoOn.TextIdent = "Bilinear"
        Me.rdoOn.TransparentBackground = True
        Me.rdoOn.UnitNo = -1
        Me.rdoOn.Value = 1
        '
        'lblCorrection
        '
        Me.lblCorrection.DataIdent = ""
        Me.lblCorrection.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblCorrection.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCorrection.Location = New System.Drawing.Point(6, 3)
        Me.lblCorrection.Name = "lblCorrection"
        Me.lblCorrection.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCorrection.RefreshWindow = Nothing
        Me.lblCorrection.Size = New System.Drawing.Size(132, 16)
        Me.lblCorrection.StopChangeEvent = True
        Me.lblCorrection.TabIndex = 3
        Me.lblCorrection.Text = "Interpolation :"
        Me.lblCorrection.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCorrection.TextIdent = "Correction"
        Me.lblCorrection.TransparentBackground = True
        Me.lblCorrection.UnitNo = -1
        '
        'rdoOff
        '
        Me.rdoOff.Checked = True
        Me.rdoOff.DataIdent = "compensation"
        Me.rdoOff.DataType = FZ_CustomControl.DATATYPE.INT
        Me.rdoOff.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoOff.Location = New System.Drawing.Point(25, 21)
        Me.rdoOff.Name = "rdoOff"
        Me.rdoOff.RefreshWindow = Me.imgMain
        Me.rdoOff.Size = New System.Drawing.Size(116, 22)
        Me.rdoOff.TabIndex = 4
        Me.rdoOff.TabStop = False
        Me.rdoOff.Text = "None"
        Me.rdoOff.TextIdent = "NoInterpol"
        Me.rdoOff.TransparentBackground = True
        Me.rdoOff.UnitNo = -1
        Me.rdoOff.Value = 0
        '
        'grpTargetImage
        '
        Me.grpTargetImage.Controls.Add(Me.rdoImage)
        Me.grpTargetImage.Controls.Add(Me.lblTargetImage)
        Me.grpTargetImage.Controls.Add(Me.rdoCamera)
        Me.grpTargetImage.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpTargetImage.FrameWidth = 0
        Me.grpTargetImage.Location = New System.Drawing.Point(4, 52)
        Me.grpTargetImage.Name = "grpTargetImage"
        Me.grpTargetImage.Size = New System.Drawing.Size(325, 48)
        Me.grpTargetImage.TextIdent = ""
        Me.grpTargetImage.TitleColor = System.Drawing.Color.Black
        Me.grpTargetImage.TitleFont = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpTargetImage.TitleText = ""
        Me.grpTargetImage.TransparentBackground = False
        '
        'rdoImage
        '
        Me.rdoImage.DataIdent = "targetImage"
        Me.rdoImage.DataType = FZ_CustomControl.DATATYPE.INT
        Me.rdoImage.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoImage.Location = New System.Drawing.Point(199, 21)
        Me.rdoImage.Name = "rdoImage"
        Me.rdoImage.RefreshWindow = Me.imgMain
        Me.rdoImage.Size = New System.Drawing.Size(119, 22)
        Me.rdoImage.TabIndex = 5
        Me.rdoImage.TabStop = False
        Me.rdoImage.Text = "Prev image"
        Me.rdoImage.TextIdent = "JustTranImage"
        Me.rdoImage.TransparentBackground = True
        Me.rdoImage.UnitNo = -1
        Me.rdoImage.Value = 1
        '
        'lblTargetImage
        '
        Me.lblTargetImage.DataIdent = ""
        Me.lblTargetImage.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblTargetImage.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTargetImage.Location = New System.Drawing.Point(6, 3)
        Me.lblTargetImage.Name = "lblTargetImage"
        Me.lblTargetImage.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTargetImage.RefreshWindow = Nothing
        Me.lblTargetImage.Size = New System.Drawing.Size(132, 16)
        Me.lblTargetImage.StopChangeEvent = True
        Me.lblTargetImage.TabIndex = 3
        Me.lblTargetImage.Text = "Source image :"
        Me.lblTargetImage.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTargetImage.TextIdent = "TargetImage"
        Me.lblTargetImage.TransparentBackground = True
        Me.lblTargetImage.UnitNo = -1
        '
        'rdoCamera
        '
        Me.rdoCamera.Checked = True
        Me.rdoCamera.DataIdent = "targetImage"
        Me.rdoCamera.DataType = FZ_CustomControl.DATATYPE.INT
        Me.rdoCamera.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoCamera.Location = New System.Drawing.Point(25, 21)
        Me.rdoCamera.Name = "rdoCamera"
        Me.rdoCamera.RefreshWindow = Me.imgMain
        Me.rdoCamera.Size = New System.Drawing.Size(134, 22)
        Me.rdoCamera.TabIndex = 4
        Me.rdoCamera.TabStop = False
        Me.rdoCamera.Text = "Camera image"
        Me.rdoCamera.TextIdent = "CameraImage"
        Me.rdoCamera.TransparentBackground = True
        Me.rdoCamera.UnitNo = -1
        Me.rdoCamera.Value = 0
        '
        'cmbSettingMethod
        '
        Me.cmbSettingMethod.DataIdent = "setupMode"
        Me.cmbSettingMethod.DataType = FZ_CustomControl.DATATYPE.INT
        Me.cmbSettingMethod.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbSettingMethod.Location = New System.Drawing.Point(160, 22)
        Me.cmbSettingMethod.Name = "cmbSettingMethod"
        Me.cmbSettingMethod.RefreshWindow = Nothing
        Me.cmbSettingMethod.Size = New System.Drawing.Size(170, 20)
        Me.cmbSettingMethod.TabIndex = 1
        Me.cmbSettingMethod.UnitNo = -1
        '
        'lblSettingMethod
        '
        Me.lblSettingMethod.DataIdent = ""
        Me.lblSettingMethod.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblSettingMethod.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblSettingMethod.Location = New System.Drawing.Point(9, 26)
        Me.lblSettingMethod.Name = "lblSettingMethod"
        Me.lblSettingMethod.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSettingMethod.RefreshWindow = Nothing
        Me.lblSettingMethod.Size = New System.Drawing.Size(120, 16)
        Me.lblSettingMethod.StopChangeEvent = True
        Me.lblSettingMethod.TabIndex = 0
        Me.lblSettingMethod.Text = "Method :"
        Me.lblSettingMethod.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSettingMethod.TextIdent = "ConversionMethod2"
        Me.lblSettingMethod.TransparentBackground = True
        Me.lblSettingMethod.UnitNo = -1
        '
        'grpReferencePosition
        '
        Me.grpReferencePosition.Controls.Add(Me.rbRefPosO)
        Me.grpReferencePosition.Controls.Add(Me.rbRefPosF)
        Me.grpReferencePosition.Controls.Add(Me.btnRefPosEdit)
        Me.grpReferencePosition.Controls.Add(Me.lblRefSetMethod)
        Me.grpReferencePosition.Controls.Add(Me.lvReferencePos)
        Me.grpReferencePosition.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpReferencePosition.FrameWidth = 2
        Me.grpReferencePosition.Location = New System.Drawing.Point(10, 167)
        Me.grpReferencePosition.Name = "grpReferencePosition"
        Me.grpReferencePosition.Size = New System.Drawing.Size(341, 171)
        Me.grpReferencePosition.TextIdent = "RefPosition"
        Me.grpReferencePosition.TitleColor = System.Drawing.Color.Black
        Me.grpReferencePosition.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpReferencePosition.TitleText = "Reference position"
        Me.grpReferencePosition.TransparentBackground = False
        '
        'rbRefPosO
        '
        Me.rbRefPosO.DataIdent = "refPosSetMethod"
        Me.rbRefPosO.DataType = FZ_CustomControl.DATATYPE.DwordHex
        Me.rbRefPosO.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rbRefPosO.Location = New System.Drawing.Point(242, 118)
        Me.rbRefPosO.Name = "rbRefPosO"
        Me.rbRefPosO.RefreshWindow = Nothing
        Me.rbRefPosO.Size = New System.Drawing.Size(87, 20)
        Me.rbRefPosO.TabIndex = 53
        Me.rbRefPosO.TabStop = False
        Me.rbRefPosO.Text = "Operation"
        Me.rbRefPosO.TextIdent = "OpeSetting"
        Me.rbRefPosO.TransparentBackground = True
        Me.rbRefPosO.UnitNo = -1
        Me.rbRefPosO.Value = 1
        '
        'rbRefPosF
        '
        Me.rbRefPosF.Checked = True
        Me.rbRefPosF.DataIdent = "refPosSetMethod"
        Me.rbRefPosF.DataType = FZ_CustomControl.DATATYPE.DwordHex
        Me.rbRefPosF.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rbRefPosF.Location = New System.Drawing.Point(148, 118)
        Me.rbRefPosF.Name = "rbRefPosF"
        Me.rbRefPosF.RefreshWindow = Nothing
        Me.rbRefPosF.Size = New System.Drawing.Size(87, 20)
        Me.rbRefPosF.TabIndex = 52
        Me.rbRefPosF.TabStop = False
        Me.rbRefPosF.Text = "Figure"
        Me.rbRefPosF.TextIdent = "FixSetting"
        Me.rbRefPosF.TransparentBackground = True
        Me.rbRefPosF.UnitNo = -1
        Me.rbRefPosF.Value = 0
        '
        'btnRefPosEdit
        '
        Me.btnRefPosEdit.BorderColor = System.Drawing.Color.Empty
        Me.btnRefPosEdit.ButtonStyle = FZ_CustomControl.ButtonStyle.TextStyle
        Me.btnRefPosEdit.DataIdent = "setDataRefSet"
        Me.btnRefPosEdit.DataType = FZ_CustomControl.DATATYPE.DwordHex
        Me.btnRefPosEdit.DropDownMenu = Nothing
        Me.btnRefPosEdit.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnRefPosEdit.Icon = Nothing
        Me.btnRefPosEdit.IconDisabled = Nothing
        Me.btnRefPosEdit.ImageDisabled = Nothing
        Me.btnRefPosEdit.ImageEnabledOFF = Nothing
        Me.btnRefPosEdit.ImageEnabledON = Nothing
        Me.btnRefPosEdit.Location = New System.Drawing.Point(230, 140)
        Me.btnRefPosEdit.Name = "btnRefPosEdit"
        Me.btnRefPosEdit.RefreshWindow = Nothing
        Me.btnRefPosEdit.Size = New System.Drawing.Size(94, 24)
        Me.btnRefPosEdit.StopChangeEvent = True
        Me.btnRefPosEdit.TabIndex = 51
        Me.btnRefPosEdit.Text = "Edit"
        Me.btnRefPosEdit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRefPosEdit.TextIdent = "EditBtn"
        Me.btnRefPosEdit.TransparentBackground = False
        Me.btnRefPosEdit.UnitNo = -1
        '
        'lblRefSetMethod
        '
        Me.lblRefSetMethod.DataIdent = ""
        Me.lblRefSetMethod.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblRefSetMethod.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblRefSetMethod.Location = New System.Drawing.Point(9, 120)
        Me.lblRefSetMethod.Name = "lblRefSetMethod"
        Me.lblRefSetMethod.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblRefSetMethod.RefreshWindow = Nothing
        Me.lblRefSetMethod.Size = New System.Drawing.Size(123, 16)
        Me.lblRefSetMethod.StopChangeEvent = True
        Me.lblRefSetMethod.TabIndex = 48
        Me.lblRefSetMethod.Text = "Setting method : "
        Me.lblRefSetMethod.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblRefSetMethod.TextIdent = "SettingMethod"
        Me.lblRefSetMethod.TransparentBackground = True
        Me.lblRefSetMethod.UnitNo = -1
        '
        'lvReferencePos
        '
        Me.lvReferencePos.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lvReferencePos.FullRowSelect = True
        Me.lvReferencePos.Location = New System.Drawing.Point(8, 23)
        Me.lvReferencePos.Name = "lvReferencePos"
        Me.lvReferencePos.Size = New System.Drawing.Size(325, 90)
        Me.lvReferencePos.TabIndex = 6
        Me.lvReferencePos.View = System.Windows.Forms.View.Details
        '
        'grpMeasPosEdit
        '
        Me.grpMeasPosEdit.Controls.Add(Me.grpMeasPosEditFig)
        Me.grpMeasPosEdit.Controls.Add(Me.btnMeasPosClose)
        Me.grpMeasPosEdit.Controls.Add(Me.grpMeasPosEditIn)
        Me.grpMeasPosEdit.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpMeasPosEdit.FrameWidth = 2
        Me.grpMeasPosEdit.Location = New System.Drawing.Point(390, 253)
        Me.grpMeasPosEdit.Name = "grpMeasPosEdit"
        Me.grpMeasPosEdit.Size = New System.Drawing.Size(341, 230)
        Me.grpMeasPosEdit.TextIdent = "MeasPosition"
        Me.grpMeasPosEdit.TitleColor = System.Drawing.Color.Black
        Me.grpMeasPosEdit.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpMeasPosEdit.TitleText = "Measure position"
        Me.grpMeasPosEdit.TransparentBackground = False
        Me.grpMeasPosEdit.Visible = False
        '
        'grpMeasPosEditFig
        '
        Me.grpMeasPosEditFig.Controls.Add(Me.valMeasPosY)
        Me.grpMeasPosEditFig.Controls.Add(Me.valMeasPosX)
        Me.grpMeasPosEditFig.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpMeasPosEditFig.FrameWidth = 0
        Me.grpMeasPosEditFig.Location = New System.Drawing.Point(9, 110)
        Me.grpMeasPosEditFig.Name = "grpMeasPosEditFig"
        Me.grpMeasPosEditFig.Size = New System.Drawing.Size(325, 83)
        Me.grpMeasPosEditFig.TextIdent = ""
        Me.grpMeasPosEditFig.TitleColor = System.Drawing.Color.Black
        Me.grpMeasPosEditFig.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpMeasPosEditFig.TitleText = ""
        Me.grpMeasPosEditFig.TransparentBackground = False
        '
        'valMeasPosY
        '
        Me.valMeasPosY.AdjustMode = FZ_CustomControl.ARRAYSTYLE.DECIMAL
        Me.valMeasPosY.DataIdent = "setDataMeasY0"
        Me.valMeasPosY.DataType = FZ_CustomControl.DATATYPE.DwordHex
        Me.valMeasPosY.DecimalDigits = 0
        Me.valMeasPosY.Interval = 100
        Me.valMeasPosY.Location = New System.Drawing.Point(146, 53)
        Me.valMeasPosY.MaxValue = 99999
        Me.valMeasPosY.MinValue = -99999
        Me.valMeasPosY.Name = "valMeasPosY"
        Me.valMeasPosY.PushChange = 1
        Me.valMeasPosY.PushMargin = 500
        Me.valMeasPosY.RefreshWindow = Me.imgMain
        Me.valMeasPosY.Size = New System.Drawing.Size(174, 25)
        Me.valMeasPosY.StopChangeEvent = True
        Me.valMeasPosY.TabIndex = 3
        Me.valMeasPosY.TextIdent = ""
        Me.valMeasPosY.TransparentBackground = True
        Me.valMeasPosY.UnitNo = -1
        Me.valMeasPosY.Value = 0
        '
        'valMeasPosX
        '
        Me.valMeasPosX.AdjustMode = FZ_CustomControl.ARRAYSTYLE.DECIMAL
        Me.valMeasPosX.DataIdent = "setDataMeasX0"
        Me.valMeasPosX.DataType = FZ_CustomControl.DATATYPE.DwordHex
        Me.valMeasPosX.DecimalDigits = 0
        Me.valMeasPosX.Interval = 100
        Me.valMeasPosX.Location = New System.Drawing.Point(146, 27)
        Me.valMeasPosX.MaxValue = 99999
        Me.valMeasPosX.MinValue = -99999
        Me.valMeasPosX.Name = "valMeasPosX"
        Me.valMeasPosX.PushChange = 1
        Me.valMeasPosX.PushMargin = 500
        Me.valMeasPosX.RefreshWindow = Me.imgMain
        Me.valMeasPosX.Size = New System.Drawing.Size(174, 25)
        Me.valMeasPosX.StopChangeEvent = True
        Me.valMeasPosX.TabIndex = 2
        Me.valMeasPosX.TextIdent = ""
        Me.valMeasPosX.TransparentBackground = True
        Me.valMeasPosX.UnitNo = -1
        Me.valMeasPosX.Value = 0
        '
        'btnMeasPosClose
        '
        Me.btnMeasPosClose.BorderColor = System.Drawing.Color.Empty
        Me.btnMeasPosClose.ButtonStyle = FZ_CustomControl.ButtonStyle.TextStyle
        Me.btnMeasPosClose.DataIdent = "setDataMeasClose"
        Me.btnMeasPosClose.DataType = FZ_CustomControl.DATATYPE.DwordHex
        Me.btnMeasPosClose.DropDownMenu = Nothing
        Me.btnMeasPosClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnMeasPosClose.Icon = Nothing
        Me.btnMeasPosClose.IconDisabled = Nothing
        Me.btnMeasPosClose.ImageDisabled = Nothing
        Me.btnMeasPosClose.ImageEnabledOFF = Nothing
        Me.btnMeasPosClose.ImageEnabledON = Nothing
        Me.btnMeasPosClose.Location = New System.Drawing.Point(230, 196)
        Me.btnMeasPosClose.Name = "btnMeasPosClose"
        Me.btnMeasPosClose.RefreshWindow = Nothing
        Me.btnMeasPosClose.Size = New System.Drawing.Size(94, 24)
        Me.btnMeasPosClose.StopChangeEvent = True
        Me.btnMeasPosClose.TabIndex = 47
        Me.btnMeasPosClose.Text = "Close"
        Me.btnMeasPosClose.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMeasPosClose.TextIdent = "CloseBtn"
        Me.btnMeasPosClose.TransparentBackground = False
        Me.btnMeasPosClose.UnitNo = -1
        '
        'grpMeasPosEditIn
        '
        Me.grpMeasPosEditIn.Controls.Add(Me.lblMeasSetNoVal)
        Me.grpMeasPosEditIn.Controls.Add(Me.lblMeasureY)
        Me.grpMeasPosEditIn.Controls.Add(Me.lblMeasureX)
        Me.grpMeasPosEditIn.Controls.Add(Me.cbMeasPosY)
        Me.grpMeasPosEditIn.Controls.Add(Me.cbMeasPosX)
        Me.grpMeasPosEditIn.Controls.Add(Me.lblMeasSetNo)
        Me.grpMeasPosEditIn.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpMeasPosEditIn.FrameWidth = 0
        Me.grpMeasPosEditIn.Location = New System.Drawing.Point(9, 110)
        Me.grpMeasPosEditIn.Name = "grpMeasPosEditIn"
        Me.grpMeasPosEditIn.Size = New System.Drawing.Size(325, 83)
        Me.grpMeasPosEditIn.TextIdent = ""
        Me.grpMeasPosEditIn.TitleColor = System.Drawing.Color.Black
        Me.grpMeasPosEditIn.TitleFont = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpMeasPosEditIn.TitleText = ""
        Me.grpMeasPosEditIn.TransparentBackground = False
        '
        'lblMeasSetNoVal
        '
        Me.lblMeasSetNoVal.DataIdent = ""
        Me.lblMeasSetNoVal.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblMeasSetNoVal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblMeasSetNoVal.Location = New System.Drawing.Point(92, 4)
        Me.lblMeasSetNoVal.Name = "lblMeasSetNoVal"
        Me.lblMeasSetNoVal.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMeasSetNoVal.RefreshWindow = Nothing
        Me.lblMeasSetNoVal.Size = New System.Drawing.Size(117, 16)
        Me.lblMeasSetNoVal.StopChangeEvent = True
        Me.lblMeasSetNoVal.TabIndex = 41
        Me.lblMeasSetNoVal.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMeasSetNoVal.TextIdent = ""
        Me.lblMeasSetNoVal.TransparentBackground = True
        Me.lblMeasSetNoVal.UnitNo = -1
        '
        'lblMeasureY
        '
        Me.lblMeasureY.DataIdent = ""
        Me.lblMeasureY.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblMeasureY.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblMeasureY.Location = New System.Drawing.Point(4, 55)
        Me.lblMeasureY.Name = "lblMeasureY"
        Me.lblMeasureY.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMeasureY.RefreshWindow = Nothing
        Me.lblMeasureY.Size = New System.Drawing.Size(123, 16)
        Me.lblMeasureY.StopChangeEvent = True
        Me.lblMeasureY.TabIndex = 39
        Me.lblMeasureY.Text = "Measure Y : "
        Me.lblMeasureY.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMeasureY.TextIdent = "MeasureY"
        Me.lblMeasureY.TransparentBackground = True
        Me.lblMeasureY.UnitNo = -1
        '
        'lblMeasureX
        '
        Me.lblMeasureX.DataIdent = ""
        Me.lblMeasureX.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblMeasureX.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblMeasureX.Location = New System.Drawing.Point(4, 29)
        Me.lblMeasureX.Name = "lblMeasureX"
        Me.lblMeasureX.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMeasureX.RefreshWindow = Nothing
        Me.lblMeasureX.Size = New System.Drawing.Size(123, 16)
        Me.lblMeasureX.StopChangeEvent = True
        Me.lblMeasureX.TabIndex = 38
        Me.lblMeasureX.Text = "Measure X : "
        Me.lblMeasureX.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMeasureX.TextIdent = "MeasureX"
        Me.lblMeasureX.TransparentBackground = True
        Me.lblMeasureX.UnitNo = -1
        '
        'cbMeasPosY
        '
        Me.cbMeasPosY.CalculateStr = ""
        Me.cbMeasPosY.DataIdent = "setDataMeasY0"
        Me.cbMeasPosY.DataType = FZ_CustomControl.DATATYPE.DwordHex
        Me.cbMeasPosY.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cbMeasPosY.Location = New System.Drawing.Point(146, 53)
        Me.cbMeasPosY.MaxLength = 256
        Me.cbMeasPosY.Name = "cbMeasPosY"
        Me.cbMeasPosY.RefreshWindow = Nothing
        Me.cbMeasPosY.Size = New System.Drawing.Size(174, 20)
        Me.cbMeasPosY.StopChangeEvent = True
        Me.cbMeasPosY.TabIndex = 37
        Me.cbMeasPosY.TextIdent = ""
        Me.cbMeasPosY.TransparentBackground = False
        Me.cbMeasPosY.UnitNo = -1
        '
        'cbMeasPosX
        '
        Me.cbMeasPosX.CalculateStr = ""
        Me.cbMeasPosX.DataIdent = "setDataMeasX0"
        Me.cbMeasPosX.DataType = FZ_CustomControl.DATATYPE.DwordHex
        Me.cbMeasPosX.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cbMeasPosX.Location = New System.Drawing.Point(146, 27)
        Me.cbMeasPosX.MaxLength = 256
        Me.cbMeasPosX.Name = "cbMeasPosX"
        Me.cbMeasPosX.RefreshWindow = Nothing
        Me.cbMeasPosX.Size = New System.Drawing.Size(174, 20)
        Me.cbMeasPosX.StopChangeEvent = True
        Me.cbMeasPosX.TabIndex = 36
        Me.cbMeasPosX.TextIdent = ""
        Me.cbMeasPosX.TransparentBackground = False
        Me.cbMeasPosX.UnitNo = -1
        '
        'lblMeasSetNo
        '
        Me.lblMeasSetNo.DataIdent = ""
        Me.lblMeasSetNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblMeasSetNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblMeasSetNo.Location = New System.Drawing.Point(4, 4)
        Me.lblMeasSetNo.Name = "lblMeasSetNo"
        Me.lblMeasSetNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMeasSetNo.RefreshWindow = Nothing
        Me.lblMeasSetNo.Size = New System.Drawing.Size(100, 16)
        Me.lblMeasSetNo.StopChangeEvent = True
        Me.lblMeasSetNo.TabIndex = 35
        Me.lblMeasSetNo.Text = "Setting No."
        Me.lblMeasSetNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMeasSetNo.TextIdent = "SettingNo"
        Me.lblMeasSetNo.TransparentBackground = True
        Me.lblMeasSetNo.UnitNo = -1
        '
        'grpRefPosEdit
        '
        Me.grpRefPosEdit.Controls.Add(Me.btnRefPosClose)
        Me.grpRefPosEdit.Controls.Add(Me.grpRefPosEditIn)
        Me.grpRefPosEdit.Controls.Add(Me.grpRefPosEditFig)
        Me.grpRefPosEdit.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpRefPosEdit.FrameWidth = 2
        Me.grpRefPosEdit.Location = New System.Drawing.Point(390, 15)
        Me.grpRefPosEdit.Name = "grpRefPosEdit"
        Me.grpRefPosEdit.Size = New System.Drawing.Size(341, 230)
        Me.grpRefPosEdit.TextIdent = "RefPosition"
        Me.grpRefPosEdit.TitleColor = System.Drawing.Color.Black
        Me.grpRefPosEdit.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpRefPosEdit.TitleText = "Reference position"
        Me.grpRefPosEdit.TransparentBackground = False
        Me.grpRefPosEdit.Visible = False
        '
        'btnRefPosClose
        '
        Me.btnRefPosClose.BorderColor = System.Drawing.Color.Empty
        Me.btnRefPosClose.ButtonStyle = FZ_CustomControl.ButtonStyle.TextStyle
        Me.btnRefPosClose.DataIdent = "setDataRefClose"
        Me.btnRefPosClose.DataType = FZ_CustomControl.DATATYPE.DwordHex
        Me.btnRefPosClose.DropDownMenu = Nothing
        Me.btnRefPosClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnRefPosClose.Icon = Nothing
        Me.btnRefPosClose.IconDisabled = Nothing
        Me.btnRefPosClose.ImageDisabled = Nothing
        Me.btnRefPosClose.ImageEnabledOFF = Nothing
        Me.btnRefPosClose.ImageEnabledON = Nothing
        Me.btnRefPosClose.Location = New System.Drawing.Point(230, 196)
        Me.btnRefPosClose.Name = "btnRefPosClose"
        Me.btnRefPosClose.RefreshWindow = Nothing
        Me.btnRefPosClose.Size = New System.Drawing.Size(94, 24)
        Me.btnRefPosClose.StopChangeEvent = True
        Me.btnRefPosClose.TabIndex = 47
        Me.btnRefPosClose.Text = "Close"
        Me.btnRefPosClose.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRefPosClose.TextIdent = "CloseBtn"
        Me.btnRefPosClose.TransparentBackground = False
        Me.btnRefPosClose.UnitNo = -1
        '
        'grpRefPosEditIn
        '
        Me.grpRefPosEditIn.Controls.Add(Me.lblRefSetNoVal)
        Me.grpRefPosEditIn.Controls.Add(Me.lblReferenceY)
        Me.grpRefPosEditIn.Controls.Add(Me.lblReferenceX)
        Me.grpRefPosEditIn.Controls.Add(Me.cbRefPosY)
        Me.grpRefPosEditIn.Controls.Add(Me.cbRefPosX)
        Me.grpRefPosEditIn.Controls.Add(Me.lblStdSetNo)
        Me.grpRefPosEditIn.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpRefPosEditIn.FrameWidth = 0
        Me.grpRefPosEditIn.Location = New System.Drawing.Point(9, 110)
        Me.grpRefPosEditIn.Name = "grpRefPosEditIn"
        Me.grpRefPosEditIn.Size = New System.Drawing.Size(325, 83)
        Me.grpRefPosEditIn.TextIdent = ""
        Me.grpRefPosEditIn.TitleColor = System.Drawing.Color.Black
        Me.grpRefPosEditIn.TitleFont = New System.Drawing.Font("MS UI Gothic", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpRefPosEditIn.TitleText = ""
        Me.grpRefPosEditIn.TransparentBackground = False
        '
        'lblRefSetNoVal
        '
        Me.lblRefSetNoVal.DataIdent = ""
        Me.lblRefSetNoVal.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblRefSetNoVal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblRefSetNoVal.Location = New System.Drawing.Point(92, 4)
        Me.lblRefSetNoVal.Name = "lblRefSetNoVal"
        Me.lblRefSetNoVal.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblRefSetNoVal.RefreshWindow = Nothing
        Me.lblRefSetNoVal.Size = New System.Drawing.Size(117, 16)
        Me.lblRefSetNoVal.StopChangeEvent = True
        Me.lblRefSetNoVal.TabIndex = 40
        Me.lblRefSetNoVal.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblRefSetNoVal.TextIdent = ""
        Me.lblRefSetNoVal.TransparentBackground = True
        Me.lblRefSetNoVal.UnitNo = -1
        '
        'lblReferenceY
        '
        Me.lblReferenceY.DataIdent = ""
        Me.lblReferenceY.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblReferenceY.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblReferenceY.Location = New System.Drawing.Point(4, 55)
        Me.lblReferenceY.Name = "lblReferenceY"
        Me.lblReferenceY.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblReferenceY.RefreshWindow = Nothing
        Me.lblReferenceY.Size = New System.Drawing.Size(123, 16)
        Me.lblReferenceY.StopChangeEvent = True
        Me.lblReferenceY.TabIndex = 39
        Me.lblReferenceY.Text = "Reference Y : "
        Me.lblReferenceY.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblReferenceY.TextIdent = "ReferenceY"
        Me.lblReferenceY.TransparentBackground = True
        Me.lblReferenceY.UnitNo = -1
        '
        'lblReferenceX
        '
        Me.lblReferenceX.DataIdent = ""
        Me.lblReferenceX.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblReferenceX.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblReferenceX.Location = New System.Drawing.Point(4, 29)
        Me.lblReferenceX.Name = "lblReferenceX"
        Me.lblReferenceX.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblReferenceX.RefreshWindow = Nothing
        Me.lblReferenceX.Size = New System.Drawing.Size(123, 16)
        Me.lblReferenceX.StopChangeEvent = True
        Me.lblReferenceX.TabIndex = 38
        Me.lblReferenceX.Text = "Reference X : "
        Me.lblReferenceX.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblReferenceX.TextIdent = "ReferenceX"
        Me.lblReferenceX.TransparentBackground = True
        Me.lblReferenceX.UnitNo = -1
        '
        'cbRefPosY
        '
        Me.cbRefPosY.CalculateStr = ""
        Me.cbRefPosY.DataIdent = "setDataRefY0"
        Me.cbRefPosY.DataType = FZ_CustomControl.DATATYPE.DwordHex
        Me.cbRefPosY.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cbRefPosY.Location = New System.Drawing.Point(146, 53)
        Me.cbRefPosY.MaxLength = 256
        Me.cbRefPosY.Name = "cbRefPosY"
        Me.cbRefPosY.RefreshWindow = Nothing
        Me.cbRefPosY.Size = New System.Drawing.Size(174, 20)
        Me.cbRefPosY.StopChangeEvent = True
        Me.cbRefPosY.TabIndex = 37
        Me.cbRefPosY.TextIdent = ""
        Me.cbRefPosY.TransparentBackground = False
        Me.cbRefPosY.UnitNo = -1
        '
        'cbRefPosX
        '
        Me.cbRefPosX.CalculateStr = ""
        Me.cbRefPosX.DataIdent = "setDataRefX0"
        Me.cbRefPosX.DataType = FZ_CustomControl.DATATYPE.DwordHex
        Me.cbRefPosX.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cbRefPosX.Location = New System.Drawing.Point(146, 27)
        Me.cbRefPosX.MaxLength = 256
        Me.cbRefPosX.Name = "cbRefPosX"
        Me.cbRefPosX.RefreshWindow = Me.imgMain
        Me.cbRefPosX.Size = New System.Drawing.Size(174, 20)
        Me.cbRefPosX.StopChangeEvent = True
        Me.cbRefPosX.TabIndex = 36
        Me.cbRefPosX.TextIdent = ""
        Me.cbRefPosX.TransparentBackground = False
        Me.cbRefPosX.UnitNo = -1
        '
        'lblStdSetNo
        '
        Me.lblStdSetNo.DataIdent = ""
        Me.lblStdSetNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblStdSetNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblStdSetNo.Location = New System.Drawing.Point(4, 4)
        Me.lblStdSetNo.Name = "lblStdSetNo"
        Me.lblStdSetNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblStdSetNo.RefreshWindow = Nothing
        Me.lblStdSetNo.Size = New System.Drawing.Size(100, 16)
        Me.lblStdSetNo.StopChangeEvent = True
        Me.lblStdSetNo.TabIndex = 35
        Me.lblStdSetNo.Text = "Setting No."
        Me.lblStdSetNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblStdSetNo.TextIdent = "SettingNo"
        Me.lblStdSetNo.TransparentBackground = True
        Me.lblStdSetNo.UnitNo = -1
        '
        'grpRefPosEditFig
        '
        Me.grpRefPosEditFig.Controls.Add(Me.valRefPosY)
        Me.grpRefPosEditFig.Controls.Add(Me.valRefPosX)
        Me.grpRefPosEditFig.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpRefPosEditFig.FrameWidth = 0
        Me.grpRefPosEditFig.Location = New System.Drawing.Point(9, 110)
        Me.grpRefPosEditFig.Name = "grpRefPosEditFig"
        Me.grpRefPosEditFig.Size = New System.Drawing.Size(325, 83)
        Me.grpRefPosEditFig.TextIdent = ""
        Me.grpRefPosEditFig.TitleColor = System.Drawing.Color.Black
        Me.grpRefPosEditFig.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpRefPosEditFig.TitleText = ""
        Me.grpRefPosEditFig.TransparentBackground = False
        '
        'valRefPosY
        '
        Me.valRefPosY.AdjustMode = FZ_CustomControl.ARRAYSTYLE.DECIMAL
        Me.valRefPosY.DataIdent = "setDataRefY0"
        Me.valRefPosY.DataType = FZ_CustomControl.DATATYPE.DwordHex
        Me.valRefPosY.DecimalDigits = 0
        Me.valRefPosY.Interval = 100
        Me.valRefPosY.Location = New System.Drawing.Point(146, 53)
        Me.valRefPosY.MaxValue = 99999
        Me.valRefPosY.MinValue = -99999
        Me.valRefPosY.Name = "valRefPosY"
        Me.valRefPosY.PushChange = 1
        Me.valRefPosY.PushMargin = 500
        Me.valRefPosY.RefreshWindow = Me.imgMain
        Me.valRefPosY.Size = New System.Drawing.Size(174, 25)
        Me.valRefPosY.StopChangeEvent = True
        Me.valRefPosY.TabIndex = 1
        Me.valRefPosY.TextIdent = ""
        Me.valRefPosY.TransparentBackground = True
        Me.valRefPosY.UnitNo = -1
        Me.valRefPosY.Value = 0
        '
        'valRefPosX
        '
        Me.valRefPosX.AdjustMode = FZ_CustomControl.ARRAYSTYLE.DECIMAL
        Me.valRefPosX.DataIdent = "setDataRefX0"
        Me.valRefPosX.DataType = FZ_CustomControl.DATATYPE.DwordHex
        Me.valRefPosX.DecimalDigits = 0
        Me.valRefPosX.Interval = 100
        Me.valRefPosX.Location = New System.Drawing.Point(146, 27)
        Me.valRefPosX.MaxValue = 99999
        Me.valRefPosX.MinValue = -99999
        Me.valRefPosX.Name = "valRefPosX"
        Me.valRefPosX.PushChange = 1
        Me.valRefPosX.PushMargin = 500
        Me.valRefPosX.RefreshWindow = Me.imgMain
        Me.valRefPosX.Size = New System.Drawing.Size(174, 25)
        Me.valRefPosX.StopChangeEvent = True
        Me.valRefPosX.TabIndex = 0
        Me.valRefPosX.TextIdent = ""
        Me.valRefPosX.TransparentBackground = True
        Me.valRefPosX.UnitNo = -1
        Me.valRefPosX.Value = 0
        '
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.TextStyle
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = Nothing
        Me.btnCancel.ImageEnabledOFF = Nothing
        Me.btnCancel.ImageEnabledON = Nothing
        Me.btnCancel.Location = New System.Drawing.Point(287, 659)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = "Cancel"
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.TextStyle
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = Nothing
        Me.btnOK.ImageEnabledOFF = Nothing
        Me.btnOK.ImageEnabledON = Nothing
        Me.btnOK.Location = New System.Drawing.Point(201, 659)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = "OK"
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'zoomMain
        '
        Me.zoomMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.zoomMain.DataIdent = ""
        Me.zoomMain.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.zoomMain.ImageWindow = Me.imgMain
        Me.zoomMain.Location = New System.Drawing.Point(373, 505)
        Me.zoomMain.Name = "zoomMain"
        Me.zoomMain.RefreshWindow = Nothing
        Me.zoomMain.Size = New System.Drawing.Size(290, 130)
        Me.zoomMain.StopChangeEvent = True
        Me.zoomMain.TabIndex = 1
        Me.zoomMain.TextIdent = ""
        Me.zoomMain.TransparentBackground = True
        Me.zoomMain.UnitNo = -1
        '
        'tabMenu1
        '
        Me.tabMenu1.Controls.Add(Me.figsetSetting)
        Me.tabMenu1.Location = New System.Drawing.Point(4, 23)
        Me.tabMenu1.Name = "tabMenu1"
        Me.tabMenu1.Size = New System.Drawing.Size(1016, 701)
        Me.tabMenu1.Text = "Region setting"
        '
        'figsetSetting
        '
        Me.figsetSetting.CautionMessage = "図形登録してください"
        Me.figsetSetting.CautionMessageFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Bold)
        Me.figsetSetting.CircleMode = FZ_CustomControl.CircleMode.AnyCircle
        Me.figsetSetting.DataIdent = "areaFigure"
        Me.figsetSetting.DataIdentNum_Figure = 0
        Me.figsetSetting.DataType = FZ_CustomControl.DATATYPE.INT
        Me.figsetSetting.DeleteDisable = False
        Me.figsetSetting.FigureKind = FZ_CustomControl.FigureKindFlags.All
        Me.figsetSetting.FigureMax = 1
        Me.figsetSetting.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.figsetSetting.ImageWindow = Me.imgMain
        Me.figsetSetting.LineArrowMode = False
        Me.figsetSetting.Location = New System.Drawing.Point(13, 15)
        Me.figsetSetting.Name = "figsetSetting"
        Me.figsetSetting.NotOnlyFigureEnabled = False
        Me.figsetSetting.OrNotEnabled = False
        Me.figsetSetting.RefreshWindow = Nothing
        Me.figsetSetting.SelectedIndex = 0
        Me.figsetSetting.Size = New System.Drawing.Size(320, 420)
        Me.figsetSetting.StopChangeEvent = True
        Me.figsetSetting.TabIndex = 7
        Me.figsetSetting.TextIdent = ""
        Me.figsetSetting.TransparentBackground = True
        Me.figsetSetting.UnitNo = -1
        Me.figsetSetting.UnregisteredMessage = "#FullScreen"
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
        Me.tabMenu0.ResumeLayout(False)
        Me.grpDefaultPanel.ResumeLayout(False)
        Me.grpDispSet.ResumeLayout(False)
        Me.grpMeasPosition.ResumeLayout(False)
        Me.grpSettingMethod.ResumeLayout(False)
        Me.grpCorrection.ResumeLayout(False)
        Me.grpTargetImage.ResumeLayout(False)
        Me.grpReferencePosition.ResumeLayout(False)
        Me.grpMeasPosEdit.ResumeLayout(False)
        Me.grpMeasPosEditFig.ResumeLayout(False)
        Me.grpMeasPosEditIn.ResumeLayout(False)
        Me.grpRefPosEdit.ResumeLayout(False)
        Me.grpRefPosEditIn.ResumeLayout(False)
        Me.grpRefPosEditFig.ResumeLayout(False)
        Me.tabMenu1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
