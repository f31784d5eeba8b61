Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm
    '--------------------------------------------------------------------------------
    '　機能：デザイナの初期化
    '　引数
    '　　　：なし
    '　戻値：なし
    '--------------------------------------------------------------------------------
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NormalForm))
        Me.tcNormal = New System.Windows.Forms.TabControl
        Me.tabDisplay = New System.Windows.Forms.TabPage
        Me.chkDispAll = New FZ_CustomControl.CheckBoxEx
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.zoomMain = New FZ_CustomControl.ZoomBrowser
        Me.imgMain = New FZ_CustomControl.SetupImageWindow
        Me.pnlText = New FZ_CustomControl.GroupPanel
        Me.lblS07 = New FZ_CustomControl.LabelEx
        Me.chkStringCut = New FZ_CustomControl.CheckBoxEx
        Me.lmtStringCut = New FZ_CustomControl.LimitBox
        Me.cmbUnitString = New FZ_CustomControl.ComboBoxEx
        Me.cmbStrUnit = New FZ_CustomControl.UnitComboBox
        Me.lblS06 = New FZ_CustomControl.LabelEx
        Me.lblS05 = New FZ_CustomControl.LabelEx
        Me.cmbSmallNumber = New FZ_CustomControl.ComboBoxEx
        Me.cmbInteger = New FZ_CustomControl.ComboBoxEx
        Me.btnDetail = New FZ_CustomControl.ImageButton
        Me.lblS02 = New FZ_CustomControl.LabelEx
        Me.lbJudge = New FZ_CustomControl.LimitBox
        Me.skStringNG = New FZ_CustomControl.SoftKeyboard
        Me.skStringOK = New FZ_CustomControl.SoftKeyboard
        Me.lblS04 = New FZ_CustomControl.LabelEx
        Me.lblS03 = New FZ_CustomControl.LabelEx
        Me.lblS01 = New FZ_CustomControl.LabelEx
        Me.rbCalculate = New FZ_CustomControl.RadioButtonEx
        Me.rbNumeric = New FZ_CustomControl.RadioButtonEx
        Me.btnPanelSTitle = New FZ_CustomControl.ImageButton
        Me.btnPanelSCancel = New FZ_CustomControl.ImageButton
        Me.btnPanelSOK = New FZ_CustomControl.ImageButton
        Me.txtValTY = New FZ_CustomControl.LabelEx
        Me.txtValTX = New FZ_CustomControl.LabelEx
        Me.lblTxtPosX = New FZ_CustomControl.LabelEx
        Me.clbT1 = New FZ_CustomControl.CalculationBox
        Me.clbT2 = New FZ_CustomControl.CalculationBox
        Me.skString = New FZ_CustomControl.SoftKeyboard
        Me.clbJudge = New FZ_CustomControl.CalculationBox
        Me.clbProcItem = New FZ_CustomControl.UnitComboBox
        Me.LabelEx12 = New FZ_CustomControl.LabelEx
        Me.tssText = New FZ_CustomControl.TextStyleSet
        Me.cmbDate = New FZ_CustomControl.ComboBoxEx
        Me.clbValue = New FZ_CustomControl.CalculationBox
        Me.stsPosition = New FZ_CustomControl.StandardSet
        Me.pnlFigSetting = New FZ_CustomControl.GroupPanel
        Me.figsetSetting = New FZ_CustomControl.FigureSetControl
        Me.pnlFigure = New FZ_CustomControl.GroupPanel
        Me.cmbUnitGraphic = New FZ_CustomControl.ComboBoxEx
        Me.valSubNo = New FZ_CustomControl.ValueSetControl
        Me.lblSubNo = New FZ_CustomControl.LabelEx
        Me.lblProcName = New FZ_CustomControl.LabelEx
        Me.btnDetailF = New FZ_CustomControl.ImageButton
        Me.cmbDisplaySet = New FZ_CustomControl.ComboBoxEx
        Me.pnlScale = New FZ_CustomControl.GroupPanel
        Me.vallength = New FZ_CustomControl.ValueSetControl
        Me.valInterval = New FZ_CustomControl.ValueSetControl
        Me.rdoPix = New FZ_CustomControl.RadioButtonEx
        Me.rdoCalib = New FZ_CustomControl.RadioButtonEx
        Me.lblUnit = New FZ_CustomControl.LabelEx
        Me.lbllength = New FZ_CustomControl.LabelEx
        Me.lblInterval = New FZ_CustomControl.LabelEx
        Me.chkScaleFlag = New FZ_CustomControl.CheckBoxEx
        Me.pnlFigCursor = New FZ_CustomControl.GroupPanel
        Me.stsCursor = New FZ_CustomControl.StandardSet
        Me.LabelEx14 = New FZ_CustomControl.LabelEx
        Me.pnlFigEdit = New FZ_CustomControl.GroupPanel
        Me.btnPanelFEdit = New FZ_CustomControl.ImageButton
        Me.LabelEx13 = New FZ_CustomControl.LabelEx
        Me.rbCalculateF = New FZ_CustomControl.RadioButtonEx
        Me.rbNumericF = New FZ_CustomControl.RadioButtonEx
        Me.txtValF6 = New FZ_CustomControl.LabelEx
        Me.lblF6 = New FZ_CustomControl.LabelEx
        Me.clbF6 = New FZ_CustomControl.CalculationBox
        Me.txtValF5 = New FZ_CustomControl.LabelEx
        Me.lblF5 = New FZ_CustomControl.LabelEx
        Me.clbF5 = New FZ_CustomControl.CalculationBox
        Me.btnPanelFTitle = New FZ_CustomControl.ImageButton
        Me.btnPanelFCancel = New FZ_CustomControl.ImageButton
        Me.btnPanelFOK = New FZ_CustomControl.ImageButton
        Me.displaySetF = New FZ_CustomControl.DisplaySet
        Me.txtValF4 = New FZ_CustomControl.LabelEx
        Me.lblF4 = New FZ_CustomControl.LabelEx
        Me.clbF4 = New FZ_CustomControl.CalculationBox
        Me.txtValF3 = New FZ_CustomControl.LabelEx
        Me.lblF3 = New FZ_CustomControl.LabelEx
        Me.clbF3 = New FZ_CustomControl.CalculationBox
        Me.txtValF2 = New FZ_CustomControl.LabelEx
        Me.lblF2 = New FZ_CustomControl.LabelEx
        Me.clbF2 = New FZ_CustomControl.CalculationBox
        Me.txtValF1 = New FZ_CustomControl.LabelEx
        Me.lblF1 = New FZ_CustomControl.LabelEx
        Me.clbF1 = New FZ_CustomControl.CalculationBox
        Me.pnlView = New FZ_CustomControl.GroupPanel
        Me.btnCopy = New FZ_CustomControl.ImageButton
        Me.btnPaste = New FZ_CustomControl.ImageButton
        Me.btnClear = New FZ_CustomControl.ImageButton
        Me.btnAdd = New FZ_CustomControl.ImageButton
        Me.btnEdit = New FZ_CustomControl.ImageButton
        Me.listDisplay = New System.Windows.Forms.ListView
        Me.clmItem = New System.Windows.Forms.ColumnHeader
        Me.clmTitle = New System.Windows.Forms.ColumnHeader
        Me.grpCond = New FZ_CustomControl.GroupPanel
        Me.lblJudgeCond = New FZ_CustomControl.LabelEx
        Me.rdoOKDisp = New FZ_CustomControl.RadioButtonEx
        Me.lblMeasVal = New FZ_CustomControl.LabelEx
        Me.lblJudgEequation = New FZ_CustomControl.LabelEx
        Me.limitJudge = New FZ_CustomControl.LimitBox
        Me.lblMessure = New FZ_CustomControl.LabelEx
        Me.rdoNGDisp = New FZ_CustomControl.RadioButtonEx
        Me.clbJudgeDisp = New FZ_CustomControl.CalculationBox
        Me.rdoAlwaysDisp = New FZ_CustomControl.RadioButtonEx
        Me.lblDispCond = New FZ_CustomControl.LabelEx
        Me.tsbNormal = New FZ_CustomControl.TabSwitchButtons
        Me.tcNormal.SuspendLayout()
        Me.tabDisplay.SuspendLayout()
        Me.pnlText.SuspendLayout()
        Me.pnlFigSetting.SuspendLayout()
        Me.pnlFigure.SuspendLayout()
        Me.pnlScale.SuspendLayout()
        Me.pnlFigCursor.SuspendLayout()
        Me.pnlFigEdit.SuspendLayout()
        Me.pnlView.SuspendLayout()
        Me.grpCond.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcNormal
        '
        Me.tcNormal.Controls.Add(Me.tabDisplay)
        Me.tcNormal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.tcNormal.Location = New System.Drawing.Point(0, 16)
        Me.tcNormal.Name = "tcNormal"
        Me.tcNormal.SelectedIndex = 0
        Me.tcNormal.Size = New System.Drawing.Size(1024, 728)
        Me.tcNormal.TabIndex = 1
        '
        'tabDisplay
        '
        Me.tabDisplay.Controls.Add(Me.chkDispAll)
        Me.tabDisplay.Controls.Add(Me.btnCancel)
        Me.tabDisplay.Controls.Add(Me.btnOK)
        Me.tabDisplay.Controls.Add(Me.zoomMain)
        Me.tabDisplay.Controls.Add(Me.imgMain)
        Me.tabDisplay.Controls.Add(Me.pnlText)
        Me.tabDisplay.Controls.Add(Me.pnlFigSetting)
        Me.tabDisplay.Controls.Add(Me.pnlFigure)
        Me.tabDisplay.Controls.Add(Me.pnlView)
        Me.tabDisplay.Controls.Add(Me.grpCond)
        Me.tabDisplay.Location = New System.Drawing.Point(4, 23)
        Me.tabDisplay.Name = "tabDisplay"
        Me.tabDisplay.Size = New System.Drawing.Size(1016, 701)
        Me.tabDisplay.Text = "結果表示"
        '
        'chkDispAll
        '
        Me.chkDispAll.DataIdent = ""
        Me.chkDispAll.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.chkDispAll.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkDispAll.Location = New System.Drawing.Point(3, 616)
        Me.chkDispAll.Name = "chkDispAll"
        Me.chkDispAll.RefreshWindow = Nothing
        Me.chkDispAll.Size = New System.Drawing.Size(194, 21)
        Me.chkDispAll.TabIndex = 8
        Me.chkDispAll.Text = "全ての設定項目を表示する"
        Me.chkDispAll.TextIdent = ""
        Me.chkDispAll.UnitNo = -1
        Me.chkDispAll.ValueOff = 0
        Me.chkDispAll.ValueOn = 1
        Me.chkDispAll.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.FlatStyle
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE._NODATA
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
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.FlatStyle
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE._NODATA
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
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'zoomMain
        '
        Me.zoomMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.zoomMain.DataIdent = ""
        Me.zoomMain.DataType = FZ_CustomControl.DATATYPE._NODATA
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
        Me.imgMain.magnification = 1.0R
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
        Me.imgMain.ZoomRate = 100.0R
        '
        'pnlText
        '
        Me.pnlText.Controls.Add(Me.lblS07)
        Me.pnlText.Controls.Add(Me.chkStringCut)
        Me.pnlText.Controls.Add(Me.lmtStringCut)
        Me.pnlText.Controls.Add(Me.cmbUnitString)
        Me.pnlText.Controls.Add(Me.cmbStrUnit)
        Me.pnlText.Controls.Add(Me.lblS06)
        Me.pnlText.Controls.Add(Me.lblS05)
        Me.pnlText.Controls.Add(Me.cmbSmallNumber)
        Me.pnlText.Controls.Add(Me.cmbInteger)
        Me.pnlText.Controls.Add(Me.btnDetail)
        Me.pnlText.Controls.Add(Me.lblS02)
        Me.pnlText.Controls.Add(Me.lbJudge)
        Me.pnlText.Controls.Add(Me.skStringNG)
        Me.pnlText.Controls.Add(Me.skStringOK)
        Me.pnlText.Controls.Add(Me.lblS04)
        Me.pnlText.Controls.Add(Me.lblS03)
        Me.pnlText.Controls.Add(Me.lblS01)
        Me.pnlText.Controls.Add(Me.rbCalculate)
        Me.pnlText.Controls.Add(Me.rbNumeric)
        Me.pnlText.Controls.Add(Me.btnPanelSTitle)
        Me.pnlText.Controls.Add(Me.btnPanelSCancel)
        Me.pnlText.Controls.Add(Me.btnPanelSOK)
        Me.pnlText.Controls.Add(Me.txtValTY)
        Me.pnlText.Controls.Add(Me.txtValTX)
        Me.pnlText.Controls.Add(Me.lblTxtPosX)
        Me.pnlText.Controls.Add(Me.clbT1)
        Me.pnlText.Controls.Add(Me.clbT2)
        Me.pnlText.Controls.Add(Me.skString)
        Me.pnlText.Controls.Add(Me.clbJudge)
        Me.pnlText.Controls.Add(Me.clbProcItem)
        Me.pnlText.Controls.Add(Me.LabelEx12)
        Me.pnlText.Controls.Add(Me.tssText)
        Me.pnlText.Controls.Add(Me.cmbDate)
        Me.pnlText.Controls.Add(Me.clbValue)
        Me.pnlText.Controls.Add(Me.stsPosition)
        Me.pnlText.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlText.FrameWidth = 2
        Me.pnlText.Location = New System.Drawing.Point(3, 15)
        Me.pnlText.Name = "pnlText"
        Me.pnlText.Size = New System.Drawing.Size(364, 600)
        Me.pnlText.TextIdent = ""
        Me.pnlText.TitleColor = System.Drawing.Color.Black
        Me.pnlText.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlText.TitleText = "任意文字表示"
        Me.pnlText.TransparentBackground = True
        '
        'lblS07
        '
        Me.lblS07.DataIdent = ""
        Me.lblS07.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.lblS07.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblS07.Location = New System.Drawing.Point(9, 190)
        Me.lblS07.Name = "lblS07"
        Me.lblS07.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblS07.RefreshWindow = Nothing
        Me.lblS07.Size = New System.Drawing.Size(138, 20)
        Me.lblS07.StopChangeEvent = True
        Me.lblS07.TabIndex = 56
        Me.lblS07.Text = "表示文字列 : "
        Me.lblS07.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblS07.TextIdent = ""
        Me.lblS07.TransparentBackground = True
        Me.lblS07.UnitNo = -1
        '
        'chkStringCut
        '
        Me.chkStringCut.DataIdent = "strRange_00"
        Me.chkStringCut.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.chkStringCut.Location = New System.Drawing.Point(9, 217)
        Me.chkStringCut.Name = "chkStringCut"
        Me.chkStringCut.RefreshWindow = Nothing
        Me.chkStringCut.Size = New System.Drawing.Size(200, 21)
        Me.chkStringCut.TabIndex = 55
        Me.chkStringCut.Text = "表示範囲を指定する"
        Me.chkStringCut.TextIdent = ""
        Me.chkStringCut.UnitNo = -1
        Me.chkStringCut.ValueOff = 0
        Me.chkStringCut.ValueOn = 1
        '
        'lmtStringCut
        '
        Me.lmtStringCut.ArrayMode = FZ_CustomControl.ARRAYSTYLE.NOTSUPPORT
        Me.lmtStringCut.DataIdent = ""
        Me.lmtStringCut.DataIdentLow = "strlenLow_00"
        Me.lmtStringCut.DataIdentUpp = "strlenUpper_00"
        Me.lmtStringCut.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.lmtStringCut.DecimalDigits = 0
        Me.lmtStringCut.Location = New System.Drawing.Point(168, 243)
        Me.lmtStringCut.LowValue = 1
        Me.lmtStringCut.MaxValue = 3200
        Me.lmtStringCut.MinValue = 1
        Me.lmtStringCut.Name = "lmtStringCut"
        Me.lmtStringCut.RefreshWindow = Nothing
        Me.lmtStringCut.Size = New System.Drawing.Size(180, 20)
        Me.lmtStringCut.StopChangeEvent = True
        Me.lmtStringCut.TabIndex = 54
        Me.lmtStringCut.TextIdent = ""
        Me.lmtStringCut.TransparentBackground = True
        Me.lmtStringCut.UnitNo = -1
        Me.lmtStringCut.UppValue = 3200
        '
        'cmbUnitString
        '
        Me.cmbUnitString.DataIdent = "stringIdent_00"
        Me.cmbUnitString.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.cmbUnitString.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbUnitString.Location = New System.Drawing.Point(150, 188)
        Me.cmbUnitString.Name = "cmbUnitString"
        Me.cmbUnitString.RefreshWindow = Nothing
        Me.cmbUnitString.Size = New System.Drawing.Size(200, 20)
        Me.cmbUnitString.TabIndex = 53
        Me.cmbUnitString.UnitNo = -1
        '
        'cmbStrUnit
        '
        Me.cmbStrUnit.DataIdent = "unitNo_00"
        Me.cmbStrUnit.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.cmbStrUnit.FilterCategories = Nothing
        Me.cmbStrUnit.FilterCategory = 0
        Me.cmbStrUnit.FilterItemName = "2DCode|Barcode|CharacterInspect|2dcrV400|CharacterRecognition|BarcodeCC|2dcr2"
        Me.cmbStrUnit.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbStrUnit.ItemNo = -1
        Me.cmbStrUnit.Location = New System.Drawing.Point(150, 162)
        Me.cmbStrUnit.MaxUnitNo = -1
        Me.cmbStrUnit.MinUnitNo = -1
        Me.cmbStrUnit.Name = "cmbStrUnit"
        Me.cmbStrUnit.NothingString = "なし"
        Me.cmbStrUnit.RefreshEnabled = True
        Me.cmbStrUnit.RefreshWindow = Nothing
        Me.cmbStrUnit.Size = New System.Drawing.Size(200, 20)
        Me.cmbStrUnit.StopChangeEvent = True
        Me.cmbStrUnit.SupportNothing = True
        Me.cmbStrUnit.TabIndex = 52
        Me.cmbStrUnit.TextIdent = ""
        Me.cmbStrUnit.TransparentBackground = True
        Me.cmbStrUnit.UnitNo = -1
        '
        'lblS06
        '
        Me.lblS06.DataIdent = ""
        Me.lblS06.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.lblS06.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblS06.Location = New System.Drawing.Point(329, 228)
        Me.lblS06.Name = "lblS06"
        Me.lblS06.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblS06.RefreshWindow = Nothing
        Me.lblS06.Size = New System.Drawing.Size(32, 16)
        Me.lblS06.StopChangeEvent = True
        Me.lblS06.TabIndex = 51
        Me.lblS06.Text = "桁"
        Me.lblS06.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblS06.TextIdent = ""
        Me.lblS06.TransparentBackground = True
        Me.lblS06.UnitNo = -1
        '
        'lblS05
        '
        Me.lblS05.DataIdent = ""
        Me.lblS05.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.lblS05.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblS05.Location = New System.Drawing.Point(329, 194)
        Me.lblS05.Name = "lblS05"
        Me.lblS05.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblS05.RefreshWindow = Nothing
        Me.lblS05.Size = New System.Drawing.Size(32, 16)
        Me.lblS05.StopChangeEvent = True
        Me.lblS05.TabIndex = 50
        Me.lblS05.Text = "桁"
        Me.lblS05.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblS05.TextIdent = ""
        Me.lblS05.TransparentBackground = True
        Me.lblS05.UnitNo = -1
        '
        'cmbSmallNumber
        '
        Me.cmbSmallNumber.DataIdent = "decimalDigit_00"
        Me.cmbSmallNumber.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.cmbSmallNumber.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbSmallNumber.Items.Add("0")
        Me.cmbSmallNumber.Items.Add("1")
        Me.cmbSmallNumber.Items.Add("2")
        Me.cmbSmallNumber.Items.Add("3")
        Me.cmbSmallNumber.Items.Add("4")
        Me.cmbSmallNumber.Location = New System.Drawing.Point(276, 224)
        Me.cmbSmallNumber.Name = "cmbSmallNumber"
        Me.cmbSmallNumber.RefreshWindow = Nothing
        Me.cmbSmallNumber.Size = New System.Drawing.Size(53, 20)
        Me.cmbSmallNumber.TabIndex = 49
        Me.cmbSmallNumber.UnitNo = -1
        '
        'cmbInteger
        '
        Me.cmbInteger.DataIdent = "integerDigit_00"
        Me.cmbInteger.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.cmbInteger.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbInteger.Items.Add("1")
        Me.cmbInteger.Items.Add("2")
        Me.cmbInteger.Items.Add("3")
        Me.cmbInteger.Items.Add("4")
        Me.cmbInteger.Items.Add("5")
        Me.cmbInteger.Items.Add("6")
        Me.cmbInteger.Items.Add("7")
        Me.cmbInteger.Items.Add("8")
        Me.cmbInteger.Items.Add("9")
        Me.cmbInteger.Items.Add("10")
        Me.cmbInteger.Location = New System.Drawing.Point(276, 190)
        Me.cmbInteger.Name = "cmbInteger"
        Me.cmbInteger.RefreshWindow = Nothing
        Me.cmbInteger.Size = New System.Drawing.Size(53, 20)
        Me.cmbInteger.TabIndex = 48
        Me.cmbInteger.UnitNo = -1
        '
        'btnDetail
        '
        Me.btnDetail.BorderColor = System.Drawing.Color.Empty
        Me.btnDetail.ButtonStyle = FZ_CustomControl.ButtonStyle.FlatStyle
        Me.btnDetail.DataIdent = ""
        Me.btnDetail.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.btnDetail.DropDownMenu = Nothing
        Me.btnDetail.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnDetail.Icon = Nothing
        Me.btnDetail.IconDisabled = Nothing
        Me.btnDetail.ImageDisabled = Nothing
        Me.btnDetail.ImageEnabledOFF = Nothing
        Me.btnDetail.ImageEnabledON = Nothing
        Me.btnDetail.Location = New System.Drawing.Point(276, 465)
        Me.btnDetail.Name = "btnDetail"
        Me.btnDetail.RefreshWindow = Nothing
        Me.btnDetail.Size = New System.Drawing.Size(80, 40)
        Me.btnDetail.StopChangeEvent = True
        Me.btnDetail.TabIndex = 45
        Me.btnDetail.Text = "詳細設定"
        Me.btnDetail.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDetail.TextIdent = ""
        Me.btnDetail.TransparentBackground = False
        Me.btnDetail.UnitNo = -1
        '
        'lblS02
        '
        Me.lblS02.DataIdent = ""
        Me.lblS02.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.lblS02.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblS02.Location = New System.Drawing.Point(9, 190)
        Me.lblS02.Name = "lblS02"
        Me.lblS02.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblS02.RefreshWindow = Nothing
        Me.lblS02.Size = New System.Drawing.Size(108, 20)
        Me.lblS02.StopChangeEvent = True
        Me.lblS02.TabIndex = 43
        Me.lblS02.Text = "判定条件 : "
        Me.lblS02.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblS02.TextIdent = ""
        Me.lblS02.TransparentBackground = True
        Me.lblS02.UnitNo = -1
        '
        'lbJudge
        '
        Me.lbJudge.ArrayMode = FZ_CustomControl.ARRAYSTYLE.NOTSUPPORT
        Me.lbJudge.DataIdent = ""
        Me.lbJudge.DataIdentLow = "judgeLow_00"
        Me.lbJudge.DataIdentUpp = "judgeUpp_00"
        Me.lbJudge.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.lbJudge.DecimalDigits = 4
        Me.lbJudge.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lbJudge.Location = New System.Drawing.Point(89, 190)
        Me.lbJudge.LowValue = -9999999.999R
        Me.lbJudge.MaxValue = 999999999.9999R
        Me.lbJudge.MinValue = -999999999.9999R
        Me.lbJudge.Name = "lbJudge"
        Me.lbJudge.RefreshWindow = Nothing
        Me.lbJudge.Size = New System.Drawing.Size(269, 20)
        Me.lbJudge.StopChangeEvent = True
        Me.lbJudge.TabIndex = 42
        Me.lbJudge.TextIdent = ""
        Me.lbJudge.TransparentBackground = True
        Me.lbJudge.UnitNo = -1
        Me.lbJudge.UppValue = 999999999.9999R
        '
        'skStringNG
        '
        Me.skStringNG.Caption = "設定文字"
        Me.skStringNG.DataIdent = "stringNG_00"
        Me.skStringNG.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.skStringNG.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.skStringNG.ForFileName = False
        Me.skStringNG.JapaneseEnabled = True
        Me.skStringNG.Location = New System.Drawing.Point(130, 246)
        Me.skStringNG.MaxLength = 1000
        Me.skStringNG.MinLength = 0
        Me.skStringNG.MultiLine = False
        Me.skStringNG.Name = "skStringNG"
        Me.skStringNG.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skStringNG.ReadOnly = False
        Me.skStringNG.RefreshWindow = Nothing
        Me.skStringNG.Size = New System.Drawing.Size(227, 20)
        Me.skStringNG.StopChangeEvent = True
        Me.skStringNG.TabIndex = 41
        Me.skStringNG.TextIdent = ""
        Me.skStringNG.TextIdentCaption = ""
        Me.skStringNG.TextString = ""
        Me.skStringNG.TransparentBackground = True
        Me.skStringNG.UnitNo = -1
        '
        'skStringOK
        '
        Me.skStringOK.Caption = "設定文字"
        Me.skStringOK.DataIdent = "stringOK_00"
        Me.skStringOK.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.skStringOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.skStringOK.ForFileName = False
        Me.skStringOK.JapaneseEnabled = True
        Me.skStringOK.Location = New System.Drawing.Point(130, 220)
        Me.skStringOK.MaxLength = 1000
        Me.skStringOK.MinLength = 0
        Me.skStringOK.MultiLine = False
        Me.skStringOK.Name = "skStringOK"
        Me.skStringOK.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skStringOK.ReadOnly = False
        Me.skStringOK.RefreshWindow = Nothing
        Me.skStringOK.Size = New System.Drawing.Size(227, 20)
        Me.skStringOK.StopChangeEvent = True
        Me.skStringOK.TabIndex = 40
        Me.skStringOK.TextIdent = ""
        Me.skStringOK.TextIdentCaption = ""
        Me.skStringOK.TextString = ""
        Me.skStringOK.TransparentBackground = True
        Me.skStringOK.UnitNo = -1
        '
        'lblS04
        '
        Me.lblS04.DataIdent = ""
        Me.lblS04.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.lblS04.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblS04.Location = New System.Drawing.Point(9, 246)
        Me.lblS04.Name = "lblS04"
        Me.lblS04.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblS04.RefreshWindow = Nothing
        Me.lblS04.Size = New System.Drawing.Size(108, 16)
        Me.lblS04.StopChangeEvent = True
        Me.lblS04.TabIndex = 39
        Me.lblS04.Text = "NG文字 : "
        Me.lblS04.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblS04.TextIdent = ""
        Me.lblS04.TransparentBackground = True
        Me.lblS04.UnitNo = -1
        '
        'lblS03
        '
        Me.lblS03.DataIdent = ""
        Me.lblS03.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.lblS03.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblS03.Location = New System.Drawing.Point(9, 224)
        Me.lblS03.Name = "lblS03"
        Me.lblS03.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblS03.RefreshWindow = Nothing
        Me.lblS03.Size = New System.Drawing.Size(108, 20)
        Me.lblS03.StopChangeEvent = True
        Me.lblS03.TabIndex = 38
        Me.lblS03.Text = "OK文字 : "
        Me.lblS03.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblS03.TextIdent = ""
        Me.lblS03.TransparentBackground = True
        Me.lblS03.UnitNo = -1
        '
        'lblS01
        '
        Me.lblS01.DataIdent = ""
        Me.lblS01.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.lblS01.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblS01.Location = New System.Drawing.Point(9, 165)
        Me.lblS01.Name = "lblS01"
        Me.lblS01.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblS01.RefreshWindow = Nothing
        Me.lblS01.Size = New System.Drawing.Size(91, 19)
        Me.lblS01.StopChangeEvent = True
        Me.lblS01.TabIndex = 33
        Me.lblS01.Text = "設定文字 : "
        Me.lblS01.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblS01.TextIdent = ""
        Me.lblS01.TransparentBackground = True
        Me.lblS01.UnitNo = -1
        '
        'rbCalculate
        '
        Me.rbCalculate.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rbCalculate.Location = New System.Drawing.Point(259, 26)
        Me.rbCalculate.Name = "rbCalculate"
        Me.rbCalculate.Size = New System.Drawing.Size(87, 20)
        Me.rbCalculate.TabIndex = 29
        Me.rbCalculate.TabStop = False
        Me.rbCalculate.Text = "演算指定"
        Me.rbCalculate.DataType = FZ_CustomControl.DATATYPE.INTEGER
        '
        'rbNumeric
        '
        Me.rbNumeric.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rbNumeric.Location = New System.Drawing.Point(147, 26)
        Me.rbNumeric.Name = "rbNumeric"
        Me.rbNumeric.Size = New System.Drawing.Size(87, 20)
        Me.rbNumeric.TabIndex = 28
        Me.rbNumeric.Text = "数値指定"
        Me.rbNumeric.DataType = FZ_CustomControl.DATATYPE.INTEGER
        '
        'btnPanelSTitle
        '
        Me.btnPanelSTitle.BorderColor = System.Drawing.Color.Empty
        Me.btnPanelSTitle.ButtonStyle = FZ_CustomControl.ButtonStyle.FlatStyle
        Me.btnPanelSTitle.DataIdent = "title_00"
        Me.btnPanelSTitle.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.btnPanelSTitle.DropDownMenu = Nothing
        Me.btnPanelSTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnPanelSTitle.Icon = Nothing
        Me.btnPanelSTitle.IconDisabled = Nothing
        Me.btnPanelSTitle.ImageDisabled = Nothing
        Me.btnPanelSTitle.ImageEnabledOFF = Nothing
        Me.btnPanelSTitle.ImageEnabledON = Nothing
        Me.btnPanelSTitle.Location = New System.Drawing.Point(9, 541)
        Me.btnPanelSTitle.Name = "btnPanelSTitle"
        Me.btnPanelSTitle.RefreshWindow = Nothing
        Me.btnPanelSTitle.Size = New System.Drawing.Size(120, 40)
        Me.btnPanelSTitle.StopChangeEvent = True
        Me.btnPanelSTitle.TabIndex = 21
        Me.btnPanelSTitle.Text = "タイトル変更"
        Me.btnPanelSTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPanelSTitle.TextIdent = ""
        Me.btnPanelSTitle.TransparentBackground = False
        Me.btnPanelSTitle.UnitNo = -1
        '
        'btnPanelSCancel
        '
        Me.btnPanelSCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnPanelSCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.FlatStyle
        Me.btnPanelSCancel.DataIdent = ""
        Me.btnPanelSCancel.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.btnPanelSCancel.DropDownMenu = Nothing
        Me.btnPanelSCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnPanelSCancel.Icon = Nothing
        Me.btnPanelSCancel.IconDisabled = Nothing
        Me.btnPanelSCancel.ImageDisabled = Nothing
        Me.btnPanelSCancel.ImageEnabledOFF = Nothing
        Me.btnPanelSCancel.ImageEnabledON = Nothing
        Me.btnPanelSCancel.Location = New System.Drawing.Point(276, 541)
        Me.btnPanelSCancel.Name = "btnPanelSCancel"
        Me.btnPanelSCancel.RefreshWindow = Nothing
        Me.btnPanelSCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnPanelSCancel.StopChangeEvent = True
        Me.btnPanelSCancel.TabIndex = 20
        Me.btnPanelSCancel.Text = "キャンセル"
        Me.btnPanelSCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPanelSCancel.TextIdent = ""
        Me.btnPanelSCancel.TransparentBackground = False
        Me.btnPanelSCancel.UnitNo = -1
        '
        'btnPanelSOK
        '
        Me.btnPanelSOK.BorderColor = System.Drawing.Color.Empty
        Me.btnPanelSOK.ButtonStyle = FZ_CustomControl.ButtonStyle.FlatStyle
        Me.btnPanelSOK.DataIdent = ""
        Me.btnPanelSOK.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.btnPanelSOK.DropDownMenu = Nothing
        Me.btnPanelSOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnPanelSOK.Icon = Nothing
        Me.btnPanelSOK.IconDisabled = Nothing
        Me.btnPanelSOK.ImageDisabled = Nothing
        Me.btnPanelSOK.ImageEnabledOFF = Nothing
        Me.btnPanelSOK.ImageEnabledON = Nothing
        Me.btnPanelSOK.Location = New System.Drawing.Point(190, 541)
        Me.btnPanelSOK.Name = "btnPanelSOK"
        Me.btnPanelSOK.RefreshWindow = Nothing
        Me.btnPanelSOK.Size = New System.Drawing.Size(80, 40)
        Me.btnPanelSOK.StopChangeEvent = True
        Me.btnPanelSOK.TabIndex = 19
        Me.btnPanelSOK.Text = "OK"
        Me.btnPanelSOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPanelSOK.TextIdent = ""
        Me.btnPanelSOK.TransparentBackground = False
        Me.btnPanelSOK.UnitNo = -1
        '
        'txtValTY
        '
        Me.txtValTY.DataIdent = ""
        Me.txtValTY.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.txtValTY.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.txtValTY.Location = New System.Drawing.Point(91, 94)
        Me.txtValTY.Name = "txtValTY"
        Me.txtValTY.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtValTY.RefreshWindow = Nothing
        Me.txtValTY.Size = New System.Drawing.Size(90, 16)
        Me.txtValTY.StopChangeEvent = True
        Me.txtValTY.TabIndex = 14
        Me.txtValTY.Text = "0.000"
        Me.txtValTY.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.txtValTY.TextIdent = ""
        Me.txtValTY.TransparentBackground = True
        Me.txtValTY.UnitNo = -1
        '
        'txtValTX
        '
        Me.txtValTX.DataIdent = ""
        Me.txtValTX.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.txtValTX.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.txtValTX.Location = New System.Drawing.Point(91, 58)
        Me.txtValTX.Name = "txtValTX"
        Me.txtValTX.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtValTX.RefreshWindow = Nothing
        Me.txtValTX.Size = New System.Drawing.Size(90, 16)
        Me.txtValTX.StopChangeEvent = True
        Me.txtValTX.TabIndex = 11
        Me.txtValTX.Text = "0.000"
        Me.txtValTX.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.txtValTX.TextIdent = ""
        Me.txtValTX.TransparentBackground = True
        Me.txtValTX.UnitNo = -1
        '
        'lblTxtPosX
        '
        Me.lblTxtPosX.DataIdent = ""
        Me.lblTxtPosX.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.lblTxtPosX.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTxtPosX.Location = New System.Drawing.Point(9, 58)
        Me.lblTxtPosX.Name = "lblTxtPosX"
        Me.lblTxtPosX.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTxtPosX.RefreshWindow = Nothing
        Me.lblTxtPosX.Size = New System.Drawing.Size(106, 16)
        Me.lblTxtPosX.StopChangeEvent = True
        Me.lblTxtPosX.TabIndex = 10
        Me.lblTxtPosX.Text = "表示座標 : "
        Me.lblTxtPosX.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTxtPosX.TextIdent = ""
        Me.lblTxtPosX.TransparentBackground = True
        Me.lblTxtPosX.UnitNo = -1
        '
        'clbT1
        '
        Me.clbT1.CalculateStr = ""
        Me.clbT1.DataIdent = "positionX_00"
        Me.clbT1.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.clbT1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.clbT1.Location = New System.Drawing.Point(190, 56)
        Me.clbT1.MaxLength = 256
        Me.clbT1.Name = "clbT1"
        Me.clbT1.RefreshWindow = Nothing
        Me.clbT1.Size = New System.Drawing.Size(160, 20)
        Me.clbT1.StopChangeEvent = True
        Me.clbT1.TabIndex = 9
        Me.clbT1.TextIdent = ""
        Me.clbT1.TransparentBackground = True
        Me.clbT1.UnitNo = -1
        '
        'clbT2
        '
        Me.clbT2.CalculateStr = ""
        Me.clbT2.DataIdent = "positionY_00"
        Me.clbT2.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.clbT2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.clbT2.Location = New System.Drawing.Point(190, 92)
        Me.clbT2.MaxLength = 256
        Me.clbT2.Name = "clbT2"
        Me.clbT2.RefreshWindow = Nothing
        Me.clbT2.Size = New System.Drawing.Size(160, 20)
        Me.clbT2.StopChangeEvent = True
        Me.clbT2.TabIndex = 12
        Me.clbT2.TextIdent = ""
        Me.clbT2.TransparentBackground = True
        Me.clbT2.UnitNo = -1
        '
        'skString
        '
        Me.skString.Caption = "設定文字"
        Me.skString.DataIdent = "setString_00"
        Me.skString.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.skString.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.skString.ForFileName = False
        Me.skString.JapaneseEnabled = True
        Me.skString.Location = New System.Drawing.Point(130, 162)
        Me.skString.MaxLength = 1000
        Me.skString.MinLength = 0
        Me.skString.MultiLine = False
        Me.skString.Name = "skString"
        Me.skString.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skString.ReadOnly = False
        Me.skString.RefreshWindow = Nothing
        Me.skString.Size = New System.Drawing.Size(227, 20)
        Me.skString.StopChangeEvent = True
        Me.skString.TabIndex = 34
        Me.skString.TextIdent = ""
        Me.skString.TextIdentCaption = ""
        Me.skString.TextString = ""
        Me.skString.TransparentBackground = True
        Me.skString.UnitNo = -1
        '
        'clbJudge
        '
        Me.clbJudge.CalculateStr = ""
        Me.clbJudge.DataIdent = "calcJudge_00"
        Me.clbJudge.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.clbJudge.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.clbJudge.Location = New System.Drawing.Point(130, 162)
        Me.clbJudge.MaxLength = 256
        Me.clbJudge.Name = "clbJudge"
        Me.clbJudge.RefreshWindow = Nothing
        Me.clbJudge.Size = New System.Drawing.Size(227, 20)
        Me.clbJudge.StopChangeEvent = True
        Me.clbJudge.TabIndex = 37
        Me.clbJudge.TextIdent = ""
        Me.clbJudge.TransparentBackground = True
        Me.clbJudge.UnitNo = -1
        '
        'clbProcItem
        '
        Me.clbProcItem.DataIdent = "unitNo_00"
        Me.clbProcItem.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.clbProcItem.FilterCategories = Nothing
        Me.clbProcItem.FilterCategory = 0
        Me.clbProcItem.FilterItemName = ""
        Me.clbProcItem.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.clbProcItem.ItemNo = -1
        Me.clbProcItem.Location = New System.Drawing.Point(130, 162)
        Me.clbProcItem.MaxUnitNo = 9999
        Me.clbProcItem.MinUnitNo = 0
        Me.clbProcItem.Name = "clbProcItem"
        Me.clbProcItem.NothingString = "<なし>"
        Me.clbProcItem.RefreshEnabled = True
        Me.clbProcItem.RefreshWindow = Nothing
        Me.clbProcItem.Size = New System.Drawing.Size(228, 20)
        Me.clbProcItem.StopChangeEvent = True
        Me.clbProcItem.SupportNothing = False
        Me.clbProcItem.TabIndex = 47
        Me.clbProcItem.Text = "UnitComboBox1"
        Me.clbProcItem.TextIdent = ""
        Me.clbProcItem.TransparentBackground = True
        Me.clbProcItem.UnitNo = -1
        '
        'LabelEx12
        '
        Me.LabelEx12.DataIdent = ""
        Me.LabelEx12.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.LabelEx12.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx12.Location = New System.Drawing.Point(9, 28)
        Me.LabelEx12.Name = "LabelEx12"
        Me.LabelEx12.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx12.RefreshWindow = Nothing
        Me.LabelEx12.Size = New System.Drawing.Size(123, 16)
        Me.LabelEx12.StopChangeEvent = True
        Me.LabelEx12.TabIndex = 7
        Me.LabelEx12.Text = "Display position : "
        Me.LabelEx12.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx12.TextIdent = ""
        Me.LabelEx12.TransparentBackground = True
        Me.LabelEx12.UnitNo = -1
        '
        'tssText
        '
        Me.tssText.ColorB = CType(255, Byte)
        Me.tssText.ColorG = CType(255, Byte)
        Me.tssText.ColorR = CType(255, Byte)
        Me.tssText.EnableColor = True
        Me.tssText.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.tssText.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.tssText.JudgementString = ""
        Me.tssText.Location = New System.Drawing.Point(5, 22)
        Me.tssText.LowJudgement = -9999999.999R
        Me.tssText.Name = "tssText"
        Me.tssText.Size = New System.Drawing.Size(355, 417)
        Me.tssText.TabIndex = 46
        Me.tssText.TextAlign = FZ_CustomControl.TextAlign.CENTER
        Me.tssText.TextAngle = 0
        Me.tssText.TextBold = False
        Me.tssText.TextColor = -1
        Me.tssText.TextItalic = False
        Me.tssText.TextSize = 24
        Me.tssText.TextStrikeOut = False
        Me.tssText.TextUnderLine = False
        Me.tssText.TransparentBackground = True
        Me.tssText.UppJudgement = 9999999.999R
        '
        'cmbDate
        '
        Me.cmbDate.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbDate.Location = New System.Drawing.Point(123, 162)
        Me.cmbDate.Name = "cmbDate"
        Me.cmbDate.Size = New System.Drawing.Size(228, 20)
        Me.cmbDate.TabIndex = 44
        Me.cmbDate.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.cmbDate.DataIdent = "typeDate_00"
        '
        'clbValue
        '
        Me.clbValue.CalculateStr = ""
        Me.clbValue.DataIdent = "calcValue_00"
        Me.clbValue.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.clbValue.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.clbValue.Location = New System.Drawing.Point(130, 162)
        Me.clbValue.MaxLength = 256
        Me.clbValue.Name = "clbValue"
        Me.clbValue.RefreshWindow = Nothing
        Me.clbValue.Size = New System.Drawing.Size(227, 20)
        Me.clbValue.StopChangeEvent = True
        Me.clbValue.TabIndex = 36
        Me.clbValue.TextIdent = ""
        Me.clbValue.TransparentBackground = True
        Me.clbValue.UnitNo = -1
        '
        'stsPosition
        '
        Me.stsPosition.DataIdent = ""
        Me.stsPosition.DataIdentPosX = "positionXMid_00"
        Me.stsPosition.DataIdentPosY = "positionYMid_00"
        Me.stsPosition.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.stsPosition.DecimalDigits = 0
        Me.stsPosition.ImageWindow = Me.imgMain
        Me.stsPosition.Interval = 20
        Me.stsPosition.Location = New System.Drawing.Point(91, 56)
        Me.stsPosition.MaxX = 99999
        Me.stsPosition.MaxY = 99999
        Me.stsPosition.MinX = 0
        Me.stsPosition.MinY = 0
        Me.stsPosition.Name = "stsPosition"
        Me.stsPosition.Position = New System.Drawing.Point(320, 240)
        Me.stsPosition.PositionX = 320
        Me.stsPosition.PositionY = 240
        Me.stsPosition.PushChange = 1.0R
        Me.stsPosition.PushMargin = 500
        Me.stsPosition.RefreshWindow = Nothing
        Me.stsPosition.Size = New System.Drawing.Size(258, 90)
        Me.stsPosition.StopChangeEvent = True
        Me.stsPosition.TabIndex = 35
        Me.stsPosition.Text = "StandardSet1"
        Me.stsPosition.TextIdent = ""
        Me.stsPosition.TransparentBackground = True
        Me.stsPosition.UnitNo = -1
        '
        'pnlFigSetting
        '
        Me.pnlFigSetting.Controls.Add(Me.figsetSetting)
        Me.pnlFigSetting.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlFigSetting.FrameWidth = 0
        Me.pnlFigSetting.Location = New System.Drawing.Point(3, 15)
        Me.pnlFigSetting.Name = "pnlFigSetting"
        Me.pnlFigSetting.Size = New System.Drawing.Size(364, 640)
        Me.pnlFigSetting.TextIdent = ""
        Me.pnlFigSetting.TitleColor = System.Drawing.Color.Black
        Me.pnlFigSetting.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlFigSetting.TitleText = ""
        Me.pnlFigSetting.TransparentBackground = True
        '
        'figsetSetting
        '
        Me.figsetSetting.CautionMessage = ""
        Me.figsetSetting.CautionMessageFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Bold)
        Me.figsetSetting.CircleMode = FZ_CustomControl.CIRCLEMODE.CENTER_RADIUS
        Me.figsetSetting.DataIdent = "ResultSettingNN"
        Me.figsetSetting.DataIdentNum_Figure = -1
        Me.figsetSetting.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.figsetSetting.DeleteDisable = True
        Me.figsetSetting.FigureKind = FZ_CustomControl.FIGUREKIND.POINT
        Me.figsetSetting.FigureMax = 1
        Me.figsetSetting.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.figsetSetting.ImageWindow = Nothing
        Me.figsetSetting.LineArrowMode = False
        Me.figsetSetting.Location = New System.Drawing.Point(12, 50)
        Me.figsetSetting.Name = "figsetSetting"
        Me.figsetSetting.NotOnlyFigureEnabled = False
        Me.figsetSetting.OrNotEnabled = False
        Me.figsetSetting.RefreshWindow = Nothing
        Me.figsetSetting.SelectedIndex = 0
        Me.figsetSetting.Size = New System.Drawing.Size(320, 420)
        Me.figsetSetting.StopChangeEvent = True
        Me.figsetSetting.TabIndex = 56
        Me.figsetSetting.TextIdent = ""
        Me.figsetSetting.TransparentBackground = True
        Me.figsetSetting.UnitNo = -1
        '
        'pnlFigure
        '
        Me.pnlFigure.Controls.Add(Me.cmbUnitGraphic)
        Me.pnlFigure.Controls.Add(Me.valSubNo)
        Me.pnlFigure.Controls.Add(Me.lblSubNo)
        Me.pnlFigure.Controls.Add(Me.lblProcName)
        Me.pnlFigure.Controls.Add(Me.btnDetailF)
        Me.pnlFigure.Controls.Add(Me.cmbDisplaySet)
        Me.pnlFigure.Controls.Add(Me.pnlScale)
        Me.pnlFigure.Controls.Add(Me.pnlFigCursor)
        Me.pnlFigure.Controls.Add(Me.pnlFigEdit)
        Me.pnlFigure.Controls.Add(Me.LabelEx13)
        Me.pnlFigure.Controls.Add(Me.rbCalculateF)
        Me.pnlFigure.Controls.Add(Me.rbNumericF)
        Me.pnlFigure.Controls.Add(Me.txtValF6)
        Me.pnlFigure.Controls.Add(Me.lblF6)
        Me.pnlFigure.Controls.Add(Me.clbF6)
        Me.pnlFigure.Controls.Add(Me.txtValF5)
        Me.pnlFigure.Controls.Add(Me.lblF5)
        Me.pnlFigure.Controls.Add(Me.clbF5)
        Me.pnlFigure.Controls.Add(Me.btnPanelFTitle)
        Me.pnlFigure.Controls.Add(Me.btnPanelFCancel)
        Me.pnlFigure.Controls.Add(Me.btnPanelFOK)
        Me.pnlFigure.Controls.Add(Me.displaySetF)
        Me.pnlFigure.Controls.Add(Me.txtValF4)
        Me.pnlFigure.Controls.Add(Me.lblF4)
        Me.pnlFigure.Controls.Add(Me.clbF4)
        Me.pnlFigure.Controls.Add(Me.txtValF3)
        Me.pnlFigure.Controls.Add(Me.lblF3)
        Me.pnlFigure.Controls.Add(Me.clbF3)
        Me.pnlFigure.Controls.Add(Me.txtValF2)
        Me.pnlFigure.Controls.Add(Me.lblF2)
        Me.pnlFigure.Controls.Add(Me.clbF2)
        Me.pnlFigure.Controls.Add(Me.txtValF1)
        Me.pnlFigure.Controls.Add(Me.lblF1)
        Me.pnlFigure.Controls.Add(Me.clbF1)
        Me.pnlFigure.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlFigure.FrameWidth = 2
        Me.pnlFigure.Location = New System.Drawing.Point(3, 15)
        Me.pnlFigure.Name = "pnlFigure"
        Me.pnlFigure.Size = New System.Drawing.Size(364, 600)
        Me.pnlFigure.TextIdent = ""
        Me.pnlFigure.TitleColor = System.Drawing.Color.Black
        Me.pnlFigure.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlFigure.TitleText = "長方形表示"
        Me.pnlFigure.TransparentBackground = True
        '
        'cmbUnitGraphic
        '
        Me.cmbUnitGraphic.DataIdent = "unitNo_00"
        Me.cmbUnitGraphic.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.cmbUnitGraphic.Items.Add("数値指定")
        Me.cmbUnitGraphic.Items.Add("演算指定")
        Me.cmbUnitGraphic.Items.Add("カメラ中心")
        Me.cmbUnitGraphic.Location = New System.Drawing.Point(132, 23)
        Me.cmbUnitGraphic.Name = "cmbUnitGraphic"
        Me.cmbUnitGraphic.RefreshWindow = Me.imgMain
        Me.cmbUnitGraphic.Size = New System.Drawing.Size(220, 23)
        Me.cmbUnitGraphic.TabIndex = 297
        Me.cmbUnitGraphic.UnitNo = -1
        Me.cmbUnitGraphic.Visible = False
        '
        'valSubNo
        '
        Me.valSubNo.AdjustMode = FZ_CustomControl.ARRAYSTYLE.NOTSUPPORT
        Me.valSubNo.DataIdent = "subNo_00"
        Me.valSubNo.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.valSubNo.DecimalDigits = 0
        Me.valSubNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.valSubNo.Interval = 100
        Me.valSubNo.Location = New System.Drawing.Point(132, 53)
        Me.valSubNo.MaxValue = 99.0R
        Me.valSubNo.MinValue = -1.0R
        Me.valSubNo.Name = "valSubNo"
        Me.valSubNo.PushChange = 1.0R
        Me.valSubNo.PushMargin = 500
        Me.valSubNo.RefreshWindow = Me.imgMain
        Me.valSubNo.Size = New System.Drawing.Size(160, 25)
        Me.valSubNo.StopChangeEvent = True
        Me.valSubNo.TabIndex = 273
        Me.valSubNo.Text = "valOffset"
        Me.valSubNo.TextIdent = ""
        Me.valSubNo.TransparentBackground = True
        Me.valSubNo.UnitNo = -1
        Me.valSubNo.Value = 0.0R
        Me.valSubNo.Visible = False
        '
        'lblSubNo
        '
        Me.lblSubNo.DataIdent = ""
        Me.lblSubNo.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.lblSubNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblSubNo.Location = New System.Drawing.Point(12, 58)
        Me.lblSubNo.Name = "lblSubNo"
        Me.lblSubNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSubNo.RefreshWindow = Nothing
        Me.lblSubNo.Size = New System.Drawing.Size(113, 16)
        Me.lblSubNo.StopChangeEvent = True
        Me.lblSubNo.TabIndex = 284
        Me.lblSubNo.Text = "サブ番号 :"
        Me.lblSubNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSubNo.TextIdent = ""
        Me.lblSubNo.TransparentBackground = True
        Me.lblSubNo.UnitNo = -1
        Me.lblSubNo.Visible = False
        '
        'lblProcName
        '
        Me.lblProcName.DataIdent = ""
        Me.lblProcName.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.lblProcName.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblProcName.Location = New System.Drawing.Point(12, 28)
        Me.lblProcName.Name = "lblProcName"
        Me.lblProcName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblProcName.RefreshWindow = Nothing
        Me.lblProcName.Size = New System.Drawing.Size(113, 16)
        Me.lblProcName.StopChangeEvent = True
        Me.lblProcName.TabIndex = 283
        Me.lblProcName.Text = "処理項目 :"
        Me.lblProcName.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblProcName.TextIdent = ""
        Me.lblProcName.TransparentBackground = True
        Me.lblProcName.UnitNo = -1
        Me.lblProcName.Visible = False
        '
        'btnDetailF
        '
        Me.btnDetailF.BorderColor = System.Drawing.Color.Empty
        Me.btnDetailF.ButtonStyle = FZ_CustomControl.ButtonStyle.FlatStyle
        Me.btnDetailF.DataIdent = ""
        Me.btnDetailF.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.btnDetailF.DropDownMenu = Nothing
        Me.btnDetailF.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnDetailF.Icon = Nothing
        Me.btnDetailF.IconDisabled = Nothing
        Me.btnDetailF.ImageDisabled = Nothing
        Me.btnDetailF.ImageEnabledOFF = Nothing
        Me.btnDetailF.ImageEnabledON = Nothing
        Me.btnDetailF.Location = New System.Drawing.Point(276, 465)
        Me.btnDetailF.Name = "btnDetailF"
        Me.btnDetailF.RefreshWindow = Nothing
        Me.btnDetailF.Size = New System.Drawing.Size(80, 40)
        Me.btnDetailF.StopChangeEvent = True
        Me.btnDetailF.TabIndex = 52
        Me.btnDetailF.Text = "詳細設定"
        Me.btnDetailF.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDetailF.TextIdent = ""
        Me.btnDetailF.TransparentBackground = False
        Me.btnDetailF.UnitNo = -1
        '
        'cmbDisplaySet
        '
        Me.cmbDisplaySet.DataIdent = "type_00"
        Me.cmbDisplaySet.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.cmbDisplaySet.Items.Add("数値指定")
        Me.cmbDisplaySet.Items.Add("演算指定")
        Me.cmbDisplaySet.Items.Add("カメラ中心")
        Me.cmbDisplaySet.Location = New System.Drawing.Point(132, 23)
        Me.cmbDisplaySet.Name = "cmbDisplaySet"
        Me.cmbDisplaySet.RefreshWindow = Me.imgMain
        Me.cmbDisplaySet.Size = New System.Drawing.Size(220, 23)
        Me.cmbDisplaySet.TabIndex = 279
        Me.cmbDisplaySet.UnitNo = -1
        '
        'pnlScale
        '
        Me.pnlScale.Controls.Add(Me.vallength)
        Me.pnlScale.Controls.Add(Me.valInterval)
        Me.pnlScale.Controls.Add(Me.rdoPix)
        Me.pnlScale.Controls.Add(Me.rdoCalib)
        Me.pnlScale.Controls.Add(Me.lblUnit)
        Me.pnlScale.Controls.Add(Me.lbllength)
        Me.pnlScale.Controls.Add(Me.lblInterval)
        Me.pnlScale.Controls.Add(Me.chkScaleFlag)
        Me.pnlScale.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlScale.FrameWidth = 0
        Me.pnlScale.Location = New System.Drawing.Point(8, 140)
        Me.pnlScale.Name = "pnlScale"
        Me.pnlScale.Size = New System.Drawing.Size(343, 120)
        Me.pnlScale.TextIdent = ""
        Me.pnlScale.TitleColor = System.Drawing.Color.Black
        Me.pnlScale.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlScale.TitleText = ""
        Me.pnlScale.TransparentBackground = True
        '
        'vallength
        '
        Me.vallength.AdjustMode = FZ_CustomControl.ARRAYSTYLE.NOTSUPPORT
        Me.vallength.DataIdent = "scaleLength_00"
        Me.vallength.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.vallength.DecimalDigits = 4
        Me.vallength.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.vallength.Interval = 100
        Me.vallength.Location = New System.Drawing.Point(110, 93)
        Me.vallength.MaxValue = 9999.9999R
        Me.vallength.MinValue = 0.0R
        Me.vallength.Name = "vallength"
        Me.vallength.PushChange = 1.0R
        Me.vallength.PushMargin = 500
        Me.vallength.RefreshWindow = Me.imgMain
        Me.vallength.Size = New System.Drawing.Size(160, 25)
        Me.vallength.StopChangeEvent = True
        Me.vallength.TabIndex = 272
        Me.vallength.Text = "ValueSetControl2"
        Me.vallength.TextIdent = ""
        Me.vallength.TransparentBackground = True
        Me.vallength.UnitNo = -1
        Me.vallength.Value = 0.0R
        '
        'valInterval
        '
        Me.valInterval.AdjustMode = FZ_CustomControl.ARRAYSTYLE.NOTSUPPORT
        Me.valInterval.DataIdent = "scaleInterval_00"
        Me.valInterval.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.valInterval.DecimalDigits = 4
        Me.valInterval.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.valInterval.Interval = 100
        Me.valInterval.Location = New System.Drawing.Point(110, 67)
        Me.valInterval.MaxValue = 9999.9999R
        Me.valInterval.MinValue = 0.0R
        Me.valInterval.Name = "valInterval"
        Me.valInterval.PushChange = 1.0R
        Me.valInterval.PushMargin = 500
        Me.valInterval.RefreshWindow = Me.imgMain
        Me.valInterval.Size = New System.Drawing.Size(160, 25)
        Me.valInterval.StopChangeEvent = True
        Me.valInterval.TabIndex = 271
        Me.valInterval.Text = "valOffset"
        Me.valInterval.TextIdent = ""
        Me.valInterval.TransparentBackground = True
        Me.valInterval.UnitNo = -1
        Me.valInterval.Value = 0.0R
        '
        'rdoPix
        '
        Me.rdoPix.DataIdent = "scaleUnit_00"
        Me.rdoPix.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.rdoPix.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoPix.Location = New System.Drawing.Point(110, 45)
        Me.rdoPix.Name = "rdoPix"
        Me.rdoPix.RefreshWindow = Me.imgMain
        Me.rdoPix.Size = New System.Drawing.Size(220, 21)
        Me.rdoPix.TabIndex = 270
        Me.rdoPix.TabStop = False
        Me.rdoPix.Text = "ピクセル"
        Me.rdoPix.TextIdent = "rdoPix"
        Me.rdoPix.TransparentBackground = True
        Me.rdoPix.UnitNo = -1
        Me.rdoPix.Value = -9999
        '
        'rdoCalib
        '
        Me.rdoCalib.Checked = True
        Me.rdoCalib.DataIdent = "scaleUnit_00"
        Me.rdoCalib.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.rdoCalib.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoCalib.Location = New System.Drawing.Point(110, 22)
        Me.rdoCalib.Name = "rdoCalib"
        Me.rdoCalib.RefreshWindow = Me.imgMain
        Me.rdoCalib.Size = New System.Drawing.Size(220, 21)
        Me.rdoCalib.TabIndex = 269
        Me.rdoCalib.Text = "キャリブレーションパラメータ"
        Me.rdoCalib.TextIdent = "rdoCalib"
        Me.rdoCalib.TransparentBackground = True
        Me.rdoCalib.UnitNo = -1
        Me.rdoCalib.Value = -9999
        '
        'lblUnit
        '
        Me.lblUnit.DataIdent = ""
        Me.lblUnit.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.lblUnit.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblUnit.Location = New System.Drawing.Point(8, 26)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblUnit.RefreshWindow = Nothing
        Me.lblUnit.Size = New System.Drawing.Size(97, 19)
        Me.lblUnit.StopChangeEvent = True
        Me.lblUnit.TabIndex = 268
        Me.lblUnit.Text = "単位："
        Me.lblUnit.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblUnit.TextIdent = "lblUnit"
        Me.lblUnit.TransparentBackground = True
        Me.lblUnit.UnitNo = -1
        '
        'lbllength
        '
        Me.lbllength.DataIdent = ""
        Me.lbllength.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.lbllength.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lbllength.Location = New System.Drawing.Point(8, 99)
        Me.lbllength.Name = "lbllength"
        Me.lbllength.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lbllength.RefreshWindow = Nothing
        Me.lbllength.Size = New System.Drawing.Size(97, 19)
        Me.lbllength.StopChangeEvent = True
        Me.lbllength.TabIndex = 267
        Me.lbllength.Text = "線長："
        Me.lbllength.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lbllength.TextIdent = "lbllength"
        Me.lbllength.TransparentBackground = True
        Me.lbllength.UnitNo = -1
        '
        'lblInterval
        '
        Me.lblInterval.DataIdent = ""
        Me.lblInterval.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.lblInterval.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblInterval.Location = New System.Drawing.Point(8, 73)
        Me.lblInterval.Name = "lblInterval"
        Me.lblInterval.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblInterval.RefreshWindow = Nothing
        Me.lblInterval.Size = New System.Drawing.Size(97, 19)
        Me.lblInterval.StopChangeEvent = True
        Me.lblInterval.TabIndex = 266
        Me.lblInterval.Text = "間隔："
        Me.lblInterval.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblInterval.TextIdent = "lblInterval"
        Me.lblInterval.TransparentBackground = True
        Me.lblInterval.UnitNo = -1
        '
        'chkScaleFlag
        '
        Me.chkScaleFlag.DataIdent = "dispScale_00"
        Me.chkScaleFlag.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.chkScaleFlag.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkScaleFlag.Location = New System.Drawing.Point(6, 3)
        Me.chkScaleFlag.Name = "chkScaleFlag"
        Me.chkScaleFlag.RefreshWindow = Me.imgMain
        Me.chkScaleFlag.Size = New System.Drawing.Size(113, 21)
        Me.chkScaleFlag.TabIndex = 262
        Me.chkScaleFlag.Text = "目盛表示："
        Me.chkScaleFlag.TextIdent = "chkScaleFlag"
        Me.chkScaleFlag.UnitNo = -1
        Me.chkScaleFlag.ValueOff = 0
        Me.chkScaleFlag.ValueOn = 1
        '
        'pnlFigCursor
        '
        Me.pnlFigCursor.Controls.Add(Me.stsCursor)
        Me.pnlFigCursor.Controls.Add(Me.LabelEx14)
        Me.pnlFigCursor.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlFigCursor.FrameWidth = 0
        Me.pnlFigCursor.Location = New System.Drawing.Point(9, 50)
        Me.pnlFigCursor.Name = "pnlFigCursor"
        Me.pnlFigCursor.Size = New System.Drawing.Size(343, 172)
        Me.pnlFigCursor.TextIdent = ""
        Me.pnlFigCursor.TitleColor = System.Drawing.Color.Black
        Me.pnlFigCursor.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlFigCursor.TitleText = ""
        Me.pnlFigCursor.TransparentBackground = True
        '
        'stsCursor
        '
        Me.stsCursor.DataIdent = ""
        Me.stsCursor.DataIdentPosX = "positionXMid_00"
        Me.stsCursor.DataIdentPosY = "positionYMid_00"
        Me.stsCursor.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.stsCursor.DecimalDigits = 0
        Me.stsCursor.ImageWindow = Me.imgMain
        Me.stsCursor.Interval = 20
        Me.stsCursor.Location = New System.Drawing.Point(85, 0)
        Me.stsCursor.MaxX = 99999
        Me.stsCursor.MaxY = 99999
        Me.stsCursor.MinX = 0
        Me.stsCursor.MinY = 0
        Me.stsCursor.Name = "stsCursor"
        Me.stsCursor.Position = New System.Drawing.Point(0, 0)
        Me.stsCursor.PositionX = 0
        Me.stsCursor.PositionY = 0
        Me.stsCursor.PushChange = 1.0R
        Me.stsCursor.PushMargin = 500
        Me.stsCursor.RefreshWindow = Nothing
        Me.stsCursor.Size = New System.Drawing.Size(258, 90)
        Me.stsCursor.StopChangeEvent = True
        Me.stsCursor.TabIndex = 35
        Me.stsCursor.TextIdent = ""
        Me.stsCursor.TransparentBackground = True
        Me.stsCursor.UnitNo = -1
        '
        'LabelEx14
        '
        Me.LabelEx14.DataIdent = ""
        Me.LabelEx14.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.LabelEx14.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx14.Location = New System.Drawing.Point(3, 2)
        Me.LabelEx14.Name = "LabelEx14"
        Me.LabelEx14.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx14.RefreshWindow = Nothing
        Me.LabelEx14.Size = New System.Drawing.Size(106, 16)
        Me.LabelEx14.StopChangeEvent = True
        Me.LabelEx14.TabIndex = 55
        Me.LabelEx14.Text = "中心座標 : "
        Me.LabelEx14.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx14.TextIdent = ""
        Me.LabelEx14.TransparentBackground = True
        Me.LabelEx14.UnitNo = -1
        '
        'pnlFigEdit
        '
        Me.pnlFigEdit.Controls.Add(Me.btnPanelFEdit)
        Me.pnlFigEdit.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlFigEdit.FrameWidth = 0
        Me.pnlFigEdit.Location = New System.Drawing.Point(9, 52)
        Me.pnlFigEdit.Name = "pnlFigEdit"
        Me.pnlFigEdit.Size = New System.Drawing.Size(343, 170)
        Me.pnlFigEdit.TextIdent = ""
        Me.pnlFigEdit.TitleColor = System.Drawing.Color.Black
        Me.pnlFigEdit.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlFigEdit.TitleText = ""
        Me.pnlFigEdit.TransparentBackground = True
        '
        'btnPanelFEdit
        '
        Me.btnPanelFEdit.BorderColor = System.Drawing.Color.Empty
        Me.btnPanelFEdit.ButtonStyle = FZ_CustomControl.ButtonStyle.FlatStyle
        Me.btnPanelFEdit.DataIdent = "fig_00"
        Me.btnPanelFEdit.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.btnPanelFEdit.DropDownMenu = Nothing
        Me.btnPanelFEdit.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnPanelFEdit.Icon = Nothing
        Me.btnPanelFEdit.IconDisabled = Nothing
        Me.btnPanelFEdit.ImageDisabled = Nothing
        Me.btnPanelFEdit.ImageEnabledOFF = Nothing
        Me.btnPanelFEdit.ImageEnabledON = Nothing
        Me.btnPanelFEdit.Location = New System.Drawing.Point(250, 10)
        Me.btnPanelFEdit.Name = "btnPanelFEdit"
        Me.btnPanelFEdit.RefreshWindow = Nothing
        Me.btnPanelFEdit.Size = New System.Drawing.Size(80, 40)
        Me.btnPanelFEdit.StopChangeEvent = True
        Me.btnPanelFEdit.TabIndex = 46
        Me.btnPanelFEdit.Text = "編集"
        Me.btnPanelFEdit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPanelFEdit.TextIdent = ""
        Me.btnPanelFEdit.TransparentBackground = False
        Me.btnPanelFEdit.UnitNo = -1
        '
        'LabelEx13
        '
        Me.LabelEx13.DataIdent = ""
        Me.LabelEx13.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.LabelEx13.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx13.Location = New System.Drawing.Point(12, 28)
        Me.LabelEx13.Name = "LabelEx13"
        Me.LabelEx13.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx13.RefreshWindow = Nothing
        Me.LabelEx13.Size = New System.Drawing.Size(123, 16)
        Me.LabelEx13.StopChangeEvent = True
        Me.LabelEx13.TabIndex = 54
        Me.LabelEx13.Text = "表示位置 : "
        Me.LabelEx13.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx13.TextIdent = ""
        Me.LabelEx13.TransparentBackground = True
        Me.LabelEx13.UnitNo = -1
        '
        'rbCalculateF
        '
        Me.rbCalculateF.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rbCalculateF.Location = New System.Drawing.Point(259, 26)
        Me.rbCalculateF.Name = "rbCalculateF"
        Me.rbCalculateF.Size = New System.Drawing.Size(87, 20)
        Me.rbCalculateF.TabIndex = 53
        Me.rbCalculateF.TabStop = False
        Me.rbCalculateF.Text = "演算指定"
        Me.rbCalculateF.DataType = FZ_CustomControl.DATATYPE.INTEGER
        '
        'rbNumericF
        '
        Me.rbNumericF.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rbNumericF.Location = New System.Drawing.Point(134, 26)
        Me.rbNumericF.Name = "rbNumericF"
        Me.rbNumericF.Size = New System.Drawing.Size(87, 20)
        Me.rbNumericF.TabIndex = 52
        Me.rbNumericF.Text = "図形指定"
        Me.rbNumericF.DataType = FZ_CustomControl.DATATYPE.INTEGER
        '
        'txtValF6
        '
        Me.txtValF6.DataIdent = ""
        Me.txtValF6.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.txtValF6.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.txtValF6.Location = New System.Drawing.Point(91, 194)
        Me.txtValF6.Name = "txtValF6"
        Me.txtValF6.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtValF6.RefreshWindow = Nothing
        Me.txtValF6.Size = New System.Drawing.Size(90, 16)
        Me.txtValF6.StopChangeEvent = True
        Me.txtValF6.TabIndex = 27
        Me.txtValF6.Text = "0.000"
        Me.txtValF6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.txtValF6.TextIdent = ""
        Me.txtValF6.TransparentBackground = True
        Me.txtValF6.UnitNo = -1
        '
        'lblF6
        '
        Me.lblF6.DataIdent = ""
        Me.lblF6.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.lblF6.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblF6.Location = New System.Drawing.Point(12, 194)
        Me.lblF6.Name = "lblF6"
        Me.lblF6.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblF6.RefreshWindow = Nothing
        Me.lblF6.Size = New System.Drawing.Size(135, 16)
        Me.lblF6.StopChangeEvent = True
        Me.lblF6.TabIndex = 26
        Me.lblF6.Text = "右下座標Y : "
        Me.lblF6.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblF6.TextIdent = ""
        Me.lblF6.TransparentBackground = True
        Me.lblF6.UnitNo = -1
        '
        'clbF6
        '
        Me.clbF6.CalculateStr = ""
        Me.clbF6.DataIdent = ""
        Me.clbF6.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.clbF6.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.clbF6.Location = New System.Drawing.Point(190, 192)
        Me.clbF6.MaxLength = 256
        Me.clbF6.Name = "clbF6"
        Me.clbF6.RefreshWindow = Nothing
        Me.clbF6.Size = New System.Drawing.Size(160, 20)
        Me.clbF6.StopChangeEvent = True
        Me.clbF6.TabIndex = 25
        Me.clbF6.TextIdent = ""
        Me.clbF6.TransparentBackground = True
        Me.clbF6.UnitNo = -1
        '
        'txtValF5
        '
        Me.txtValF5.DataIdent = ""
        Me.txtValF5.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.txtValF5.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.txtValF5.Location = New System.Drawing.Point(100, 166)
        Me.txtValF5.Name = "txtValF5"
        Me.txtValF5.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtValF5.RefreshWindow = Nothing
        Me.txtValF5.Size = New System.Drawing.Size(81, 16)
        Me.txtValF5.StopChangeEvent = True
        Me.txtValF5.TabIndex = 24
        Me.txtValF5.Text = "0.000"
        Me.txtValF5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.txtValF5.TextIdent = ""
        Me.txtValF5.TransparentBackground = True
        Me.txtValF5.UnitNo = -1
        '
        'lblF5
        '
        Me.lblF5.DataIdent = ""
        Me.lblF5.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.lblF5.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblF5.Location = New System.Drawing.Point(12, 166)
        Me.lblF5.Name = "lblF5"
        Me.lblF5.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblF5.RefreshWindow = Nothing
        Me.lblF5.Size = New System.Drawing.Size(135, 16)
        Me.lblF5.StopChangeEvent = True
        Me.lblF5.TabIndex = 23
        Me.lblF5.Text = "右下座標Y : "
        Me.lblF5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblF5.TextIdent = ""
        Me.lblF5.TransparentBackground = True
        Me.lblF5.UnitNo = -1
        '
        'clbF5
        '
        Me.clbF5.CalculateStr = ""
        Me.clbF5.DataIdent = ""
        Me.clbF5.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.clbF5.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.clbF5.Location = New System.Drawing.Point(190, 164)
        Me.clbF5.MaxLength = 256
        Me.clbF5.Name = "clbF5"
        Me.clbF5.RefreshWindow = Nothing
        Me.clbF5.Size = New System.Drawing.Size(160, 20)
        Me.clbF5.StopChangeEvent = True
        Me.clbF5.TabIndex = 22
        Me.clbF5.TextIdent = ""
        Me.clbF5.TransparentBackground = True
        Me.clbF5.UnitNo = -1
        '
        'btnPanelFTitle
        '
        Me.btnPanelFTitle.BorderColor = System.Drawing.Color.Empty
        Me.btnPanelFTitle.ButtonStyle = FZ_CustomControl.ButtonStyle.FlatStyle
        Me.btnPanelFTitle.DataIdent = "title_00"
        Me.btnPanelFTitle.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.btnPanelFTitle.DropDownMenu = Nothing
        Me.btnPanelFTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnPanelFTitle.Icon = Nothing
        Me.btnPanelFTitle.IconDisabled = Nothing
        Me.btnPanelFTitle.ImageDisabled = Nothing
        Me.btnPanelFTitle.ImageEnabledOFF = Nothing
        Me.btnPanelFTitle.ImageEnabledON = Nothing
        Me.btnPanelFTitle.Location = New System.Drawing.Point(9, 541)
        Me.btnPanelFTitle.Name = "btnPanelFTitle"
        Me.btnPanelFTitle.RefreshWindow = Nothing
        Me.btnPanelFTitle.Size = New System.Drawing.Size(120, 40)
        Me.btnPanelFTitle.StopChangeEvent = True
        Me.btnPanelFTitle.TabIndex = 21
        Me.btnPanelFTitle.Text = "タイトル変更"
        Me.btnPanelFTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPanelFTitle.TextIdent = ""
        Me.btnPanelFTitle.TransparentBackground = False
        Me.btnPanelFTitle.UnitNo = -1
        '
        'btnPanelFCancel
        '
        Me.btnPanelFCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnPanelFCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.FlatStyle
        Me.btnPanelFCancel.DataIdent = ""
        Me.btnPanelFCancel.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.btnPanelFCancel.DropDownMenu = Nothing
        Me.btnPanelFCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnPanelFCancel.Icon = Nothing
        Me.btnPanelFCancel.IconDisabled = Nothing
        Me.btnPanelFCancel.ImageDisabled = Nothing
        Me.btnPanelFCancel.ImageEnabledOFF = Nothing
        Me.btnPanelFCancel.ImageEnabledON = Nothing
        Me.btnPanelFCancel.Location = New System.Drawing.Point(276, 541)
        Me.btnPanelFCancel.Name = "btnPanelFCancel"
        Me.btnPanelFCancel.RefreshWindow = Nothing
        Me.btnPanelFCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnPanelFCancel.StopChangeEvent = True
        Me.btnPanelFCancel.TabIndex = 20
        Me.btnPanelFCancel.Text = "キャンセル"
        Me.btnPanelFCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPanelFCancel.TextIdent = ""
        Me.btnPanelFCancel.TransparentBackground = False
        Me.btnPanelFCancel.UnitNo = -1
        '
        'btnPanelFOK
        '
        Me.btnPanelFOK.BorderColor = System.Drawing.Color.Empty
        Me.btnPanelFOK.ButtonStyle = FZ_CustomControl.ButtonStyle.FlatStyle
        Me.btnPanelFOK.DataIdent = ""
        Me.btnPanelFOK.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.btnPanelFOK.DropDownMenu = Nothing
        Me.btnPanelFOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnPanelFOK.Icon = Nothing
        Me.btnPanelFOK.IconDisabled = Nothing
        Me.btnPanelFOK.ImageDisabled = Nothing
        Me.btnPanelFOK.ImageEnabledOFF = Nothing
        Me.btnPanelFOK.ImageEnabledON = Nothing
        Me.btnPanelFOK.Location = New System.Drawing.Point(190, 541)
        Me.btnPanelFOK.Name = "btnPanelFOK"
        Me.btnPanelFOK.RefreshWindow = Nothing
        Me.btnPanelFOK.Size = New System.Drawing.Size(80, 40)
        Me.btnPanelFOK.StopChangeEvent = True
        Me.btnPanelFOK.TabIndex = 19
        Me.btnPanelFOK.Text = "OK"
        Me.btnPanelFOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPanelFOK.TextIdent = ""
        Me.btnPanelFOK.TransparentBackground = False
        Me.btnPanelFOK.UnitNo = -1
        '
        'displaySetF
        '
        Me.displaySetF.ColorB = CType(255, Byte)
        Me.displaySetF.ColorG = CType(255, Byte)
        Me.displaySetF.ColorR = CType(255, Byte)
        Me.displaySetF.DataIdent = "style_00"
        Me.displaySetF.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.displaySetF.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.displaySetF.JudgementString = ""
        Me.displaySetF.LineColor = -1
        Me.displaySetF.LineStyle = -1
        Me.displaySetF.LineStyleEnabled = True
        Me.displaySetF.LineWidth = 1
        Me.displaySetF.LineWidthMax = 10
        Me.displaySetF.Location = New System.Drawing.Point(12, 23)
        Me.displaySetF.LowJudgement = -9999999.999R
        Me.displaySetF.Name = "displaySetF"
        Me.displaySetF.RefreshWindow = Nothing
        Me.displaySetF.Size = New System.Drawing.Size(340, 305)
        Me.displaySetF.StopChangeEvent = True
        Me.displaySetF.TabIndex = 18
        Me.displaySetF.TextIdent = ""
        Me.displaySetF.TransparentBackground = True
        Me.displaySetF.UnitNo = -1
        Me.displaySetF.UppJudgement = 9999999.999R
        '
        'txtValF4
        '
        Me.txtValF4.DataIdent = ""
        Me.txtValF4.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.txtValF4.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.txtValF4.Location = New System.Drawing.Point(91, 138)
        Me.txtValF4.Name = "txtValF4"
        Me.txtValF4.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtValF4.RefreshWindow = Nothing
        Me.txtValF4.Size = New System.Drawing.Size(90, 16)
        Me.txtValF4.StopChangeEvent = True
        Me.txtValF4.TabIndex = 17
        Me.txtValF4.Text = "0.000"
        Me.txtValF4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.txtValF4.TextIdent = ""
        Me.txtValF4.TransparentBackground = True
        Me.txtValF4.UnitNo = -1
        '
        'lblF4
        '
        Me.lblF4.DataIdent = ""
        Me.lblF4.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.lblF4.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblF4.Location = New System.Drawing.Point(12, 138)
        Me.lblF4.Name = "lblF4"
        Me.lblF4.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblF4.RefreshWindow = Nothing
        Me.lblF4.Size = New System.Drawing.Size(124, 16)
        Me.lblF4.StopChangeEvent = True
        Me.lblF4.TabIndex = 16
        Me.lblF4.Text = "右下座標Y : "
        Me.lblF4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblF4.TextIdent = ""
        Me.lblF4.TransparentBackground = True
        Me.lblF4.UnitNo = -1
        '
        'clbF4
        '
        Me.clbF4.CalculateStr = ""
        Me.clbF4.DataIdent = "calcstr3Box_00"
        Me.clbF4.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.clbF4.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.clbF4.Location = New System.Drawing.Point(190, 136)
        Me.clbF4.MaxLength = 256
        Me.clbF4.Name = "clbF4"
        Me.clbF4.RefreshWindow = Nothing
        Me.clbF4.Size = New System.Drawing.Size(160, 20)
        Me.clbF4.StopChangeEvent = True
        Me.clbF4.TabIndex = 15
        Me.clbF4.TextIdent = ""
        Me.clbF4.TransparentBackground = True
        Me.clbF4.UnitNo = -1
        '
        'txtValF3
        '
        Me.txtValF3.DataIdent = ""
        Me.txtValF3.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.txtValF3.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.txtValF3.Location = New System.Drawing.Point(91, 110)
        Me.txtValF3.Name = "txtValF3"
        Me.txtValF3.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtValF3.RefreshWindow = Nothing
        Me.txtValF3.Size = New System.Drawing.Size(90, 16)
        Me.txtValF3.StopChangeEvent = True
        Me.txtValF3.TabIndex = 14
        Me.txtValF3.Text = "0.000"
        Me.txtValF3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.txtValF3.TextIdent = ""
        Me.txtValF3.TransparentBackground = True
        Me.txtValF3.UnitNo = -1
        '
        'lblF3
        '
        Me.lblF3.DataIdent = ""
        Me.lblF3.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.lblF3.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblF3.Location = New System.Drawing.Point(12, 110)
        Me.lblF3.Name = "lblF3"
        Me.lblF3.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblF3.RefreshWindow = Nothing
        Me.lblF3.Size = New System.Drawing.Size(152, 16)
        Me.lblF3.StopChangeEvent = True
        Me.lblF3.TabIndex = 13
        Me.lblF3.Text = "右下座標X : "
        Me.lblF3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblF3.TextIdent = ""
        Me.lblF3.TransparentBackground = True
        Me.lblF3.UnitNo = -1
        '
        'clbF3
        '
        Me.clbF3.CalculateStr = ""
        Me.clbF3.DataIdent = "calcstr2Box_00"
        Me.clbF3.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.clbF3.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.clbF3.Location = New System.Drawing.Point(190, 108)
        Me.clbF3.MaxLength = 256
        Me.clbF3.Name = "clbF3"
        Me.clbF3.RefreshWindow = Nothing
        Me.clbF3.Size = New System.Drawing.Size(160, 20)
        Me.clbF3.StopChangeEvent = True
        Me.clbF3.TabIndex = 12
        Me.clbF3.TextIdent = ""
        Me.clbF3.TransparentBackground = True
        Me.clbF3.UnitNo = -1
        '
        'txtValF2
        '
        Me.txtValF2.DataIdent = ""
        Me.txtValF2.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.txtValF2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.txtValF2.Location = New System.Drawing.Point(91, 82)
        Me.txtValF2.Name = "txtValF2"
        Me.txtValF2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtValF2.RefreshWindow = Nothing
        Me.txtValF2.Size = New System.Drawing.Size(90, 16)
        Me.txtValF2.StopChangeEvent = True
        Me.txtValF2.TabIndex = 11
        Me.txtValF2.Text = "0.000"
        Me.txtValF2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.txtValF2.TextIdent = ""
        Me.txtValF2.TransparentBackground = True
        Me.txtValF2.UnitNo = -1
        '
        'lblF2
        '
        Me.lblF2.DataIdent = ""
        Me.lblF2.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.lblF2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblF2.Location = New System.Drawing.Point(12, 82)
        Me.lblF2.Name = "lblF2"
        Me.lblF2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblF2.RefreshWindow = Nothing
        Me.lblF2.Size = New System.Drawing.Size(108, 16)
        Me.lblF2.StopChangeEvent = True
        Me.lblF2.TabIndex = 10
        Me.lblF2.Text = "左上座標Y : "
        Me.lblF2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblF2.TextIdent = ""
        Me.lblF2.TransparentBackground = True
        Me.lblF2.UnitNo = -1
        '
        'clbF2
        '
        Me.clbF2.CalculateStr = ""
        Me.clbF2.DataIdent = "calcstr1Box_00"
        Me.clbF2.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.clbF2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.clbF2.Location = New System.Drawing.Point(190, 80)
        Me.clbF2.MaxLength = 256
        Me.clbF2.Name = "clbF2"
        Me.clbF2.RefreshWindow = Nothing
        Me.clbF2.Size = New System.Drawing.Size(160, 20)
        Me.clbF2.StopChangeEvent = True
        Me.clbF2.TabIndex = 9
        Me.clbF2.TextIdent = ""
        Me.clbF2.TransparentBackground = True
        Me.clbF2.UnitNo = -1
        '
        'txtValF1
        '
        Me.txtValF1.DataIdent = ""
        Me.txtValF1.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.txtValF1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.txtValF1.Location = New System.Drawing.Point(91, 54)
        Me.txtValF1.Name = "txtValF1"
        Me.txtValF1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtValF1.RefreshWindow = Nothing
        Me.txtValF1.Size = New System.Drawing.Size(90, 16)
        Me.txtValF1.StopChangeEvent = True
        Me.txtValF1.TabIndex = 8
        Me.txtValF1.Text = "0.000"
        Me.txtValF1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.txtValF1.TextIdent = ""
        Me.txtValF1.TransparentBackground = True
        Me.txtValF1.UnitNo = -1
        '
        'lblF1
        '
        Me.lblF1.DataIdent = ""
        Me.lblF1.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.lblF1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblF1.Location = New System.Drawing.Point(12, 54)
        Me.lblF1.Name = "lblF1"
        Me.lblF1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblF1.RefreshWindow = Nothing
        Me.lblF1.Size = New System.Drawing.Size(106, 16)
        Me.lblF1.StopChangeEvent = True
        Me.lblF1.TabIndex = 7
        Me.lblF1.Text = "左上座標X : "
        Me.lblF1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblF1.TextIdent = ""
        Me.lblF1.TransparentBackground = True
        Me.lblF1.UnitNo = -1
        '
        'clbF1
        '
        Me.clbF1.CalculateStr = ""
        Me.clbF1.DataIdent = "calcstr0Box_00"
        Me.clbF1.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.clbF1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.clbF1.Location = New System.Drawing.Point(190, 52)
        Me.clbF1.MaxLength = 256
        Me.clbF1.Name = "clbF1"
        Me.clbF1.RefreshWindow = Nothing
        Me.clbF1.Size = New System.Drawing.Size(160, 20)
        Me.clbF1.StopChangeEvent = True
        Me.clbF1.TabIndex = 6
        Me.clbF1.TextIdent = ""
        Me.clbF1.TransparentBackground = True
        Me.clbF1.UnitNo = -1
        '
        'pnlView
        '
        Me.pnlView.Controls.Add(Me.btnCopy)
        Me.pnlView.Controls.Add(Me.btnPaste)
        Me.pnlView.Controls.Add(Me.btnClear)
        Me.pnlView.Controls.Add(Me.btnAdd)
        Me.pnlView.Controls.Add(Me.btnEdit)
        Me.pnlView.Controls.Add(Me.listDisplay)
        Me.pnlView.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlView.FrameWidth = 2
        Me.pnlView.Location = New System.Drawing.Point(3, 15)
        Me.pnlView.Name = "pnlView"
        Me.pnlView.Size = New System.Drawing.Size(364, 600)
        Me.pnlView.TextIdent = ""
        Me.pnlView.TitleColor = System.Drawing.Color.Black
        Me.pnlView.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlView.TitleText = "結果表示一覧"
        Me.pnlView.TransparentBackground = True
        Me.pnlView.Visible = False
        '
        'btnCopy
        '
        Me.btnCopy.BorderColor = System.Drawing.Color.Empty
        Me.btnCopy.ButtonStyle = FZ_CustomControl.ButtonStyle.FlatStyle
        Me.btnCopy.DataIdent = "ResultSetting_00"
        Me.btnCopy.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.btnCopy.DropDownMenu = Nothing
        Me.btnCopy.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCopy.Icon = Nothing
        Me.btnCopy.IconDisabled = Nothing
        Me.btnCopy.ImageDisabled = Nothing
        Me.btnCopy.ImageEnabledOFF = Nothing
        Me.btnCopy.ImageEnabledON = Nothing
        Me.btnCopy.Location = New System.Drawing.Point(179, 553)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.RefreshWindow = Nothing
        Me.btnCopy.Size = New System.Drawing.Size(80, 40)
        Me.btnCopy.StopChangeEvent = True
        Me.btnCopy.TabIndex = 11
        Me.btnCopy.Text = "コピー"
        Me.btnCopy.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCopy.TextIdent = ""
        Me.btnCopy.TransparentBackground = False
        Me.btnCopy.UnitNo = -1
        '
        'btnPaste
        '
        Me.btnPaste.BorderColor = System.Drawing.Color.Empty
        Me.btnPaste.ButtonStyle = FZ_CustomControl.ButtonStyle.FlatStyle
        Me.btnPaste.DataIdent = "ResultSetting_00"
        Me.btnPaste.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.btnPaste.DropDownMenu = Nothing
        Me.btnPaste.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnPaste.Icon = Nothing
        Me.btnPaste.IconDisabled = Nothing
        Me.btnPaste.ImageDisabled = Nothing
        Me.btnPaste.ImageEnabledOFF = Nothing
        Me.btnPaste.ImageEnabledON = Nothing
        Me.btnPaste.Location = New System.Drawing.Point(265, 553)
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.RefreshWindow = Nothing
        Me.btnPaste.Size = New System.Drawing.Size(80, 40)
        Me.btnPaste.StopChangeEvent = True
        Me.btnPaste.TabIndex = 10
        Me.btnPaste.Text = "ペースト"
        Me.btnPaste.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPaste.TextIdent = ""
        Me.btnPaste.TransparentBackground = False
        Me.btnPaste.UnitNo = -1
        '
        'btnClear
        '
        Me.btnClear.BorderColor = System.Drawing.Color.Empty
        Me.btnClear.ButtonStyle = FZ_CustomControl.ButtonStyle.FlatStyle
        Me.btnClear.DataIdent = "ResultSetting_00"
        Me.btnClear.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.btnClear.DropDownMenu = Nothing
        Me.btnClear.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnClear.Icon = Nothing
        Me.btnClear.IconDisabled = Nothing
        Me.btnClear.ImageDisabled = Nothing
        Me.btnClear.ImageEnabledOFF = Nothing
        Me.btnClear.ImageEnabledON = Nothing
        Me.btnClear.Location = New System.Drawing.Point(265, 507)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.RefreshWindow = Nothing
        Me.btnClear.Size = New System.Drawing.Size(80, 40)
        Me.btnClear.StopChangeEvent = True
        Me.btnClear.TabIndex = 9
        Me.btnClear.Text = "削除"
        Me.btnClear.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClear.TextIdent = ""
        Me.btnClear.TransparentBackground = False
        Me.btnClear.UnitNo = -1
        '
        'btnAdd
        '
        Me.btnAdd.BorderColor = System.Drawing.Color.Empty
        Me.btnAdd.ButtonStyle = FZ_CustomControl.ButtonStyle.FlatStyle
        Me.btnAdd.DataIdent = "ResultSetting_00"
        Me.btnAdd.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.btnAdd.DropDownMenu = Nothing
        Me.btnAdd.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnAdd.Icon = Nothing
        Me.btnAdd.IconDisabled = Nothing
        Me.btnAdd.ImageDisabled = Nothing
        Me.btnAdd.ImageEnabledOFF = Nothing
        Me.btnAdd.ImageEnabledON = Nothing
        Me.btnAdd.Location = New System.Drawing.Point(13, 507)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.RefreshWindow = Nothing
        Me.btnAdd.Size = New System.Drawing.Size(120, 40)
        Me.btnAdd.StopChangeEvent = True
        Me.btnAdd.TabIndex = 7
        Me.btnAdd.Text = "追加"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAdd.TextIdent = ""
        Me.btnAdd.TransparentBackground = False
        Me.btnAdd.UnitNo = -1
        '
        'btnEdit
        '
        Me.btnEdit.BorderColor = System.Drawing.Color.Empty
        Me.btnEdit.ButtonStyle = FZ_CustomControl.ButtonStyle.FlatStyle
        Me.btnEdit.DataIdent = "ResultSetting_00"
        Me.btnEdit.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.btnEdit.DropDownMenu = Nothing
        Me.btnEdit.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnEdit.Icon = Nothing
        Me.btnEdit.IconDisabled = Nothing
        Me.btnEdit.ImageDisabled = Nothing
        Me.btnEdit.ImageEnabledOFF = Nothing
        Me.btnEdit.ImageEnabledON = Nothing
        Me.btnEdit.Location = New System.Drawing.Point(139, 507)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.RefreshWindow = Nothing
        Me.btnEdit.Size = New System.Drawing.Size(120, 40)
        Me.btnEdit.StopChangeEvent = True
        Me.btnEdit.TabIndex = 5
        Me.btnEdit.Text = "編集"
        Me.btnEdit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEdit.TextIdent = ""
        Me.btnEdit.TransparentBackground = False
        Me.btnEdit.UnitNo = -1
        '
        'listDisplay
        '
        Me.listDisplay.Columns.Add(Me.clmItem)
        Me.listDisplay.Columns.Add(Me.clmTitle)
        Me.listDisplay.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.listDisplay.FullRowSelect = True
        Me.listDisplay.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.listDisplay.Location = New System.Drawing.Point(13, 27)
        Me.listDisplay.Name = "listDisplay"
        Me.listDisplay.Size = New System.Drawing.Size(338, 474)
        Me.listDisplay.TabIndex = 0
        Me.listDisplay.View = System.Windows.Forms.View.Details
        '
        'clmItem
        '
        Me.clmItem.Text = "項目名"
        Me.clmItem.Width = 150
        '
        'clmTitle
        '
        Me.clmTitle.Text = "タイトル"
        Me.clmTitle.Width = 150
        '
        'grpCond
        '
        Me.grpCond.Controls.Add(Me.lblJudgeCond)
        Me.grpCond.Controls.Add(Me.rdoOKDisp)
        Me.grpCond.Controls.Add(Me.lblMeasVal)
        Me.grpCond.Controls.Add(Me.lblJudgEequation)
        Me.grpCond.Controls.Add(Me.limitJudge)
        Me.grpCond.Controls.Add(Me.lblMessure)
        Me.grpCond.Controls.Add(Me.rdoNGDisp)
        Me.grpCond.Controls.Add(Me.clbJudgeDisp)
        Me.grpCond.Controls.Add(Me.rdoAlwaysDisp)
        Me.grpCond.Controls.Add(Me.lblDispCond)
        Me.grpCond.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpCond.FrameWidth = 2
        Me.grpCond.Location = New System.Drawing.Point(9, 273)
        Me.grpCond.Name = "grpCond"
        Me.grpCond.Size = New System.Drawing.Size(343, 183)
        Me.grpCond.TextIdent = "grpCond"
        Me.grpCond.TitleColor = System.Drawing.Color.Black
        Me.grpCond.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpCond.TitleText = "表示条件"
        Me.grpCond.TransparentBackground = False
        '
        'lblJudgeCond
        '
        Me.lblJudgeCond.DataIdent = ""
        Me.lblJudgeCond.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.lblJudgeCond.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblJudgeCond.Location = New System.Drawing.Point(9, 128)
        Me.lblJudgeCond.Name = "lblJudgeCond"
        Me.lblJudgeCond.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblJudgeCond.RefreshWindow = Nothing
        Me.lblJudgeCond.Size = New System.Drawing.Size(72, 16)
        Me.lblJudgeCond.StopChangeEvent = True
        Me.lblJudgeCond.TabIndex = 34
        Me.lblJudgeCond.Text = "判定条件 :"
        Me.lblJudgeCond.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblJudgeCond.TextIdent = "JudgeCond"
        Me.lblJudgeCond.TransparentBackground = True
        Me.lblJudgeCond.UnitNo = -1
        '
        'rdoOKDisp
        '
        Me.rdoOKDisp.DataIdent = "dispType_00"
        Me.rdoOKDisp.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.rdoOKDisp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoOKDisp.Location = New System.Drawing.Point(181, 36)
        Me.rdoOKDisp.Name = "rdoOKDisp"
        Me.rdoOKDisp.RefreshWindow = Nothing
        Me.rdoOKDisp.Size = New System.Drawing.Size(154, 21)
        Me.rdoOKDisp.TabIndex = 36
        Me.rdoOKDisp.Text = "OK時のみ表示する"
        Me.rdoOKDisp.TextIdent = "rdoOKDisp"
        Me.rdoOKDisp.TransparentBackground = True
        Me.rdoOKDisp.UnitNo = -1
        Me.rdoOKDisp.Value = 1
        '
        'lblMeasVal
        '
        Me.lblMeasVal.DataIdent = ""
        Me.lblMeasVal.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.lblMeasVal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblMeasVal.Location = New System.Drawing.Point(188, 104)
        Me.lblMeasVal.Name = "lblMeasVal"
        Me.lblMeasVal.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMeasVal.RefreshWindow = Nothing
        Me.lblMeasVal.Size = New System.Drawing.Size(138, 16)
        Me.lblMeasVal.StopChangeEvent = True
        Me.lblMeasVal.TabIndex = 32
        Me.lblMeasVal.Text = "0"
        Me.lblMeasVal.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMeasVal.TextIdent = ""
        Me.lblMeasVal.TransparentBackground = True
        Me.lblMeasVal.UnitNo = -1
        '
        'lblJudgEequation
        '
        Me.lblJudgEequation.DataIdent = ""
        Me.lblJudgEequation.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.lblJudgEequation.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblJudgEequation.Location = New System.Drawing.Point(9, 80)
        Me.lblJudgEequation.Name = "lblJudgEequation"
        Me.lblJudgEequation.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblJudgEequation.RefreshWindow = Nothing
        Me.lblJudgEequation.Size = New System.Drawing.Size(94, 16)
        Me.lblJudgEequation.StopChangeEvent = True
        Me.lblJudgEequation.TabIndex = 33
        Me.lblJudgEequation.Text = "判定式 :"
        Me.lblJudgEequation.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblJudgEequation.TextIdent = "lblJudgExp"
        Me.lblJudgEequation.TransparentBackground = True
        Me.lblJudgEequation.UnitNo = -1
        '
        'limitJudge
        '
        Me.limitJudge.ArrayMode = FZ_CustomControl.ARRAYSTYLE.NOTSUPPORT
        Me.limitJudge.DataIdent = ""
        Me.limitJudge.DataIdentLow = "judgeDispLow_00"
        Me.limitJudge.DataIdentUpp = "judgeDispUpp_00"
        Me.limitJudge.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.limitJudge.DecimalDigits = 4
        Me.limitJudge.Location = New System.Drawing.Point(37, 152)
        Me.limitJudge.LowValue = -9999999.999R
        Me.limitJudge.MaxValue = 999999999.9999R
        Me.limitJudge.MinValue = -999999999.9999R
        Me.limitJudge.Name = "limitJudge"
        Me.limitJudge.RefreshWindow = Nothing
        Me.limitJudge.Size = New System.Drawing.Size(293, 20)
        Me.limitJudge.StopChangeEvent = True
        Me.limitJudge.TabIndex = 0
        Me.limitJudge.Text = "LimitBox1"
        Me.limitJudge.TextIdent = ""
        Me.limitJudge.TransparentBackground = True
        Me.limitJudge.UnitNo = -1
        Me.limitJudge.UppValue = 999999999.9999R
        '
        'lblMessure
        '
        Me.lblMessure.DataIdent = ""
        Me.lblMessure.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.lblMessure.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblMessure.Location = New System.Drawing.Point(9, 104)
        Me.lblMessure.Name = "lblMessure"
        Me.lblMessure.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMessure.RefreshWindow = Nothing
        Me.lblMessure.Size = New System.Drawing.Size(122, 16)
        Me.lblMessure.StopChangeEvent = True
        Me.lblMessure.TabIndex = 31
        Me.lblMessure.Text = "計測値 :"
        Me.lblMessure.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMessure.TextIdent = "Messure"
        Me.lblMessure.TransparentBackground = True
        Me.lblMessure.UnitNo = -1
        '
        'rdoNGDisp
        '
        Me.rdoNGDisp.DataIdent = "dispType_00"
        Me.rdoNGDisp.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.rdoNGDisp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoNGDisp.Location = New System.Drawing.Point(181, 55)
        Me.rdoNGDisp.Name = "rdoNGDisp"
        Me.rdoNGDisp.RefreshWindow = Nothing
        Me.rdoNGDisp.Size = New System.Drawing.Size(142, 21)
        Me.rdoNGDisp.TabIndex = 35
        Me.rdoNGDisp.Text = "NG時のみ表示する"
        Me.rdoNGDisp.TextIdent = "rdoNGDisp"
        Me.rdoNGDisp.TransparentBackground = True
        Me.rdoNGDisp.UnitNo = -1
        Me.rdoNGDisp.Value = 2
        '
        'clbJudgeDisp
        '
        Me.clbJudgeDisp.CalculateStr = ""
        Me.clbJudgeDisp.DataIdent = "judgeDispStr_00"
        Me.clbJudgeDisp.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.clbJudgeDisp.Location = New System.Drawing.Point(109, 80)
        Me.clbJudgeDisp.MaxLength = 256
        Me.clbJudgeDisp.Name = "clbJudgeDisp"
        Me.clbJudgeDisp.RefreshWindow = Nothing
        Me.clbJudgeDisp.Size = New System.Drawing.Size(221, 20)
        Me.clbJudgeDisp.StopChangeEvent = True
        Me.clbJudgeDisp.TabIndex = 1
        Me.clbJudgeDisp.Text = "CalculationBox1"
        Me.clbJudgeDisp.TextIdent = ""
        Me.clbJudgeDisp.TransparentBackground = True
        Me.clbJudgeDisp.UnitNo = -1
        '
        'rdoAlwaysDisp
        '
        Me.rdoAlwaysDisp.DataIdent = "dispType_00"
        Me.rdoAlwaysDisp.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.rdoAlwaysDisp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoAlwaysDisp.Location = New System.Drawing.Point(181, 18)
        Me.rdoAlwaysDisp.Name = "rdoAlwaysDisp"
        Me.rdoAlwaysDisp.RefreshWindow = Nothing
        Me.rdoAlwaysDisp.Size = New System.Drawing.Size(108, 21)
        Me.rdoAlwaysDisp.TabIndex = 34
        Me.rdoAlwaysDisp.Text = "常に表示する"
        Me.rdoAlwaysDisp.TextIdent = "rdoAlwaysDisp"
        Me.rdoAlwaysDisp.TransparentBackground = True
        Me.rdoAlwaysDisp.UnitNo = -1
        Me.rdoAlwaysDisp.Value = 0
        '
        'lblDispCond
        '
        Me.lblDispCond.DataIdent = ""
        Me.lblDispCond.DataType = FZ_CustomControl.DATATYPE._NODATA
        Me.lblDispCond.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblDispCond.Location = New System.Drawing.Point(9, 24)
        Me.lblDispCond.Name = "lblDispCond"
        Me.lblDispCond.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDispCond.RefreshWindow = Nothing
        Me.lblDispCond.Size = New System.Drawing.Size(139, 16)
        Me.lblDispCond.StopChangeEvent = True
        Me.lblDispCond.TabIndex = 30
        Me.lblDispCond.Text = "表示条件 : "
        Me.lblDispCond.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDispCond.TextIdent = "lblDispCond"
        Me.lblDispCond.TransparentBackground = True
        Me.lblDispCond.UnitNo = -1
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
        Me.tabDisplay.ResumeLayout(False)
        Me.pnlText.ResumeLayout(False)
        Me.pnlFigSetting.ResumeLayout(False)
        Me.pnlFigure.ResumeLayout(False)
        Me.pnlScale.ResumeLayout(False)
        Me.pnlFigCursor.ResumeLayout(False)
        Me.pnlFigEdit.ResumeLayout(False)
        Me.pnlView.ResumeLayout(False)
        Me.grpCond.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
