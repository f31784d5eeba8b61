Partial Class NormalForm
    Inherits ProcItemForm.ProcItemForm

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NormalForm))
        Me.tsbNormal = New FZ_CustomControl.TabSwitchButtons
        Me.tcNormal = New System.Windows.Forms.TabControl
        Me.tabMenu2 = New System.Windows.Forms.TabPage
        Me.grpCalcTiming = New FZ_CustomControl.GroupPanel
        Me.rdoOnlyOne = New FZ_CustomControl.RadioButtonEx
        Me.rdoAllways = New FZ_CustomControl.RadioButtonEx
        Me.grpSaveDataNum = New FZ_CustomControl.GroupPanel
        Me.vscMaxData = New FZ_CustomControl.ValueSetControl
        Me.imgMain = New FZ_CustomControl.SetupImageWindow
        Me.tabMenu3 = New System.Windows.Forms.TabPage
        Me.grpCalcDataSetting = New FZ_CustomControl.GroupPanel
        Me.lblCulcResult = New FZ_CustomControl.LabelEx
        Me.lblTitleCulcResult = New FZ_CustomControl.LabelEx
        Me.chkViewCmt = New FZ_CustomControl.CheckBoxEx
        Me.calclistSet = New FZ_CustomControl.CalculationList
        Me.tabMenu1 = New System.Windows.Forms.TabPage
        Me.grpMeasureData = New FZ_CustomControl.GroupPanel
        Me.lblResultDataNum = New FZ_CustomControl.LabelEx
        Me.lblMin = New FZ_CustomControl.LabelEx
        Me.lblMax = New FZ_CustomControl.LabelEx
        Me.lblTitleResultDataNum = New FZ_CustomControl.LabelEx
        Me.lblTitleMin = New FZ_CustomControl.LabelEx
        Me.lblTitleMax = New FZ_CustomControl.LabelEx
        Me.lblmsg = New FZ_CustomControl.LabelEx
        Me.grpDispAreaSetting = New FZ_CustomControl.GroupPanel
        Me.limGraphArea = New FZ_CustomControl.LimitBox
        Me.btnAreaDwnL = New FZ_CustomControl.ImageButton
        Me.btnAreaDwnR = New FZ_CustomControl.ImageButton
        Me.sldAreaMin = New FZ_CustomControl.SliderSet
        Me.btnAreaUpL = New FZ_CustomControl.ImageButton
        Me.btnAreaUpR = New FZ_CustomControl.ImageButton
        Me.sldAreaMax = New FZ_CustomControl.SliderSet
        Me.btnSizeUp = New FZ_CustomControl.ImageButton
        Me.btnMoveUp = New FZ_CustomControl.ImageButton
        Me.btnGlaphAuto = New FZ_CustomControl.ImageButton
        Me.btnSizeDown = New FZ_CustomControl.ImageButton
        Me.btnMoveDown = New FZ_CustomControl.ImageButton
        Me.numButton = New FZ_CustomControl.NumericBox
        Me.lblMoveVolume = New FZ_CustomControl.LabelEx
        Me.lblZoom = New FZ_CustomControl.LabelEx
        Me.lblMove = New FZ_CustomControl.LabelEx
        Me.grpJudgeArea = New FZ_CustomControl.GroupPanel
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.btnDataAuto = New FZ_CustomControl.ImageButton
        Me.limJudgeArea = New FZ_CustomControl.LimitBox
        Me.btnWarningLowL = New FZ_CustomControl.ImageButton
        Me.btnWarningLowR = New FZ_CustomControl.ImageButton
        Me.sldWarningMin = New FZ_CustomControl.SliderSet
        Me.btnWarningUpL = New FZ_CustomControl.ImageButton
        Me.btnWarningUpR = New FZ_CustomControl.ImageButton
        Me.sldWarningMax = New FZ_CustomControl.SliderSet
        Me.lblDatadisplay = New FZ_CustomControl.GroupPanel
        Me.lblDataNo = New FZ_CustomControl.LabelEx
        Me.lblCommentValue = New FZ_CustomControl.LabelEx
        Me.lblCalcValue = New FZ_CustomControl.LabelEx
        Me.lblComment = New FZ_CustomControl.LabelEx
        Me.lblCalculation = New FZ_CustomControl.LabelEx
        Me.valDataNo = New FZ_CustomControl.ValueSetControl
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.tabMenu4 = New System.Windows.Forms.TabPage
        Me.grpTotalJudge = New FZ_CustomControl.GroupPanel
        Me.rdoUndo = New FZ_CustomControl.RadioButtonEx
        Me.rdoDo = New FZ_CustomControl.RadioButtonEx
        Me.ValueSetControl1 = New FZ_CustomControl.ValueSetControl
        Me.timGlaphMax = New System.Windows.Forms.Timer
        Me.tcNormal.SuspendLayout()
        Me.tabMenu2.SuspendLayout()
        Me.grpCalcTiming.SuspendLayout()
        Me.grpSaveDataNum.SuspendLayout()
        Me.tabMenu3.SuspendLayout()
        Me.grpCalcDataSetting.SuspendLayout()
        Me.tabMenu1.SuspendLayout()
        Me.grpMeasureData.SuspendLayout()
        Me.grpDispAreaSetting.SuspendLayout()
        Me.grpJudgeArea.SuspendLayout()
        Me.lblDatadisplay.SuspendLayout()
        Me.tabMenu4.SuspendLayout()
        Me.grpTotalJudge.SuspendLayout()
        Me.SuspendLayout()
        '
        'tsbNormal
        '
        Me.tsbNormal.ButtonImageDisabled = CType(resources.GetObject("tsbNormal.ButtonImageDisabled"), System.Drawing.Image)
        Me.tsbNormal.ButtonImageOFF = CType(resources.GetObject("tsbNormal.ButtonImageOFF"), System.Drawing.Image)
        Me.tsbNormal.ButtonImageON = CType(resources.GetObject("tsbNormal.ButtonImageON"), System.Drawing.Image)
        Me.tsbNormal.ButtonWidth = 140
        Me.tsbNormal.Location = New System.Drawing.Point(0, 0)
        Me.tsbNormal.Name = "tsbNormal"
        Me.tsbNormal.Size = New System.Drawing.Size(1024, 40)
        Me.tsbNormal.TabControl = Nothing
        Me.tsbNormal.TabIndex = 0
        '
        'tcNormal
        '
        Me.tcNormal.Controls.Add(Me.tabMenu2)
        Me.tcNormal.Controls.Add(Me.tabMenu3)
        Me.tcNormal.Controls.Add(Me.tabMenu1)
        Me.tcNormal.Controls.Add(Me.tabMenu4)
        Me.tcNormal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.tcNormal.Location = New System.Drawing.Point(0, 16)
        Me.tcNormal.Name = "tcNormal"
        Me.tcNormal.SelectedIndex = 0
        Me.tcNormal.Size = New System.Drawing.Size(1024, 728)
        Me.tcNormal.TabIndex = 1
        '
        'tabMenu2
        '
        Me.tabMenu2.Controls.Add(Me.grpCalcTiming)
        Me.tabMenu2.Controls.Add(Me.grpSaveDataNum)
        Me.tabMenu2.Location = New System.Drawing.Point(4, 23)
        Me.tabMenu2.Name = "tabMenu2"
        Me.tabMenu2.Size = New System.Drawing.Size(1016, 701)
        Me.tabMenu2.Text = "統計パラメータ"
        '
        'grpCalcTiming
        '
        Me.grpCalcTiming.Controls.Add(Me.rdoOnlyOne)
        Me.grpCalcTiming.Controls.Add(Me.rdoAllways)
        Me.grpCalcTiming.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpCalcTiming.FrameWidth = 2
        Me.grpCalcTiming.Location = New System.Drawing.Point(13, 90)
        Me.grpCalcTiming.Name = "grpCalcTiming"
        Me.grpCalcTiming.Size = New System.Drawing.Size(341, 95)
        Me.grpCalcTiming.TextIdent = "grpCalcTiming"
        Me.grpCalcTiming.TitleColor = System.Drawing.Color.Black
        Me.grpCalcTiming.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpCalcTiming.TitleText = "演算タイミング"
        Me.grpCalcTiming.TransparentBackground = False
        '
        'rdoOnlyOne
        '
        Me.rdoOnlyOne.DataIdent = "calcTiming"
        Me.rdoOnlyOne.DataType = FZ_CustomControl.DATATYPE.TYPE_DWORD
        Me.rdoOnlyOne.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoOnlyOne.Location = New System.Drawing.Point(15, 60)
        Me.rdoOnlyOne.Name = "rdoOnlyOne"
        Me.rdoOnlyOne.RefreshWindow = Nothing
        Me.rdoOnlyOne.Size = New System.Drawing.Size(275, 23)
        Me.rdoOnlyOne.TabIndex = 12
        Me.rdoOnlyOne.TabStop = False
        Me.rdoOnlyOne.Text = "データ最大数と一致した時のみ"
        Me.rdoOnlyOne.TextIdent = "rdoOnlyOne"
        Me.rdoOnlyOne.TransparentBackground = True
        Me.rdoOnlyOne.UnitNo = -1
        Me.rdoOnlyOne.Value = 1
        '
        'rdoAllways
        '
        Me.rdoAllways.Checked = True
        Me.rdoAllways.DataIdent = "calcTiming"
        Me.rdoAllways.DataType = FZ_CustomControl.DATATYPE.TYPE_DWORD
        Me.rdoAllways.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoAllways.Location = New System.Drawing.Point(15, 30)
        Me.rdoAllways.Name = "rdoAllways"
        Me.rdoAllways.RefreshWindow = Nothing
        Me.rdoAllways.Size = New System.Drawing.Size(275, 23)
        Me.rdoAllways.TabIndex = 11
        Me.rdoAllways.TabStop = False
        Me.rdoAllways.Text = "毎回"
        Me.rdoAllways.TextIdent = "rdoAllways"
        Me.rdoAllways.TransparentBackground = True
        Me.rdoAllways.UnitNo = -1
        Me.rdoAllways.Value = 0
        '
        'grpSaveDataNum
        '
        Me.grpSaveDataNum.Controls.Add(Me.vscMaxData)
        Me.grpSaveDataNum.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpSaveDataNum.FrameWidth = 2
        Me.grpSaveDataNum.Location = New System.Drawing.Point(13, 15)
        Me.grpSaveDataNum.Name = "grpSaveDataNum"
        Me.grpSaveDataNum.Size = New System.Drawing.Size(341, 60)
        Me.grpSaveDataNum.TextIdent = "grpSaveDataNum"
        Me.grpSaveDataNum.TitleColor = System.Drawing.Color.Black
        Me.grpSaveDataNum.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpSaveDataNum.TitleText = "データ最大数"
        Me.grpSaveDataNum.TransparentBackground = False
        '
        'vscMaxData
        '
        Me.vscMaxData.AdjustMode = FZ_CustomControl.ARRAYSTYLE.ARRAY_AND
        Me.vscMaxData.DataIdent = "saveDataNum"
        Me.vscMaxData.DataType = FZ_CustomControl.DATATYPE.TYPE_DWORD
        Me.vscMaxData.DecimalDigits = 0
        Me.vscMaxData.Interval = 100
        Me.vscMaxData.Location = New System.Drawing.Point(185, 20)
        Me.vscMaxData.MaxValue = 100
        Me.vscMaxData.MinValue = CType(1, Double)
        Me.vscMaxData.Name = "vscMaxData"
        Me.vscMaxData.PushChange = 1
        Me.vscMaxData.PushMargin = 500
        Me.vscMaxData.RefreshWindow = Me.imgMain
        Me.vscMaxData.Size = New System.Drawing.Size(139, 25)
        Me.vscMaxData.StopChangeEvent = True
        Me.vscMaxData.TabIndex = 0
        Me.vscMaxData.Text = "ValueSetControl1"
        Me.vscMaxData.TextIdent = ""
        Me.vscMaxData.TransparentBackground = True
        Me.vscMaxData.UnitNo = -1
        Me.vscMaxData.Value = 3
        '
        'imgMain
        '
        Me.imgMain.BackColor = System.Drawing.Color.Black
        Me.imgMain.DrawColor = System.Drawing.Color.Green
        Me.imgMain.DrawWidth = 2
        Me.imgMain.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.imgMain.FrameColor = System.Drawing.Color.LightBlue
        Me.imgMain.FrameVisible = False
        Me.imgMain.FrameWidth = CType(2, UInt32)
        Me.imgMain.Image = Nothing
        Me.imgMain.ImageGraphic = Nothing
        Me.imgMain.Location = New System.Drawing.Point(373, 15)
        Me.imgMain.magnification = 1
        Me.imgMain.Name = "imgMain"
        Me.imgMain.origin = New System.Drawing.Point(0, 0)
        Me.imgMain.Size = New System.Drawing.Size(640, 480)
        Me.imgMain.subNo = 0
        Me.imgMain.TabIndex = 10
        Me.imgMain.throughDisp = False
        Me.imgMain.TransparentBackground = True
        Me.imgMain.unitNo = -1
        Me.imgMain.ZoomPosX = 0
        Me.imgMain.ZoomPosY = 0
        Me.imgMain.ZoomRate = 100
        '
        'tabMenu3
        '
        Me.tabMenu3.Controls.Add(Me.grpCalcDataSetting)
        Me.tabMenu3.Location = New System.Drawing.Point(4, 23)
        Me.tabMenu3.Name = "tabMenu3"
        Me.tabMenu3.Size = New System.Drawing.Size(1016, 701)
        Me.tabMenu3.Text = "データ設定"
        '
        'grpCalcDataSetting
        '
        Me.grpCalcDataSetting.Controls.Add(Me.lblCulcResult)
        Me.grpCalcDataSetting.Controls.Add(Me.lblTitleCulcResult)
        Me.grpCalcDataSetting.Controls.Add(Me.chkViewCmt)
        Me.grpCalcDataSetting.Controls.Add(Me.calclistSet)
        Me.grpCalcDataSetting.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpCalcDataSetting.FrameWidth = 2
        Me.grpCalcDataSetting.Location = New System.Drawing.Point(18, 42)
        Me.grpCalcDataSetting.Name = "grpCalcDataSetting"
        Me.grpCalcDataSetting.Size = New System.Drawing.Size(984, 476)
        Me.grpCalcDataSetting.TextIdent = "grpCalcDataSetting"
        Me.grpCalcDataSetting.TitleColor = System.Drawing.SystemColors.WindowText
        Me.grpCalcDataSetting.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpCalcDataSetting.TitleText = "データ設定"
        Me.grpCalcDataSetting.TransparentBackground = False
        '
        'lblCulcResult
        '
        Me.lblCulcResult.DataIdent = ""
        Me.lblCulcResult.DataType = FZ_CustomControl.DATATYPE.TYPE_BYTE
        Me.lblCulcResult.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCulcResult.Location = New System.Drawing.Point(652, 361)
        Me.lblCulcResult.Name = "lblCulcResult"
        Me.lblCulcResult.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCulcResult.RefreshWindow = Nothing
        Me.lblCulcResult.Size = New System.Drawing.Size(200, 16)
        Me.lblCulcResult.StopChangeEvent = True
        Me.lblCulcResult.TabIndex = 15
        Me.lblCulcResult.Text = "lblCulcResult"
        Me.lblCulcResult.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCulcResult.TextIdent = ""
        Me.lblCulcResult.TransparentBackground = True
        Me.lblCulcResult.UnitNo = -1
        '
        'lblTitleCulcResult
        '
        Me.lblTitleCulcResult.DataIdent = ""
        Me.lblTitleCulcResult.DataType = FZ_CustomControl.DATATYPE.TYPE_BYTE
        Me.lblTitleCulcResult.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTitleCulcResult.Location = New System.Drawing.Point(537, 361)
        Me.lblTitleCulcResult.Name = "lblTitleCulcResult"
        Me.lblTitleCulcResult.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTitleCulcResult.RefreshWindow = Nothing
        Me.lblTitleCulcResult.Size = New System.Drawing.Size(121, 21)
        Me.lblTitleCulcResult.StopChangeEvent = True
        Me.lblTitleCulcResult.TabIndex = 14
        Me.lblTitleCulcResult.Text = "現在の演算結果："
        Me.lblTitleCulcResult.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTitleCulcResult.TextIdent = "lblTitleCulcResult"
        Me.lblTitleCulcResult.TransparentBackground = True
        Me.lblTitleCulcResult.UnitNo = -1
        '
        'chkViewCmt
        '
        Me.chkViewCmt.DataIdent = "commentView"
        Me.chkViewCmt.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.chkViewCmt.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkViewCmt.Location = New System.Drawing.Point(185, 243)
        Me.chkViewCmt.Name = "chkViewCmt"
        Me.chkViewCmt.RefreshWindow = Nothing
        Me.chkViewCmt.Size = New System.Drawing.Size(181, 22)
        Me.chkViewCmt.TabIndex = 13
        Me.chkViewCmt.Text = "コメントを表示する"
        Me.chkViewCmt.TextIdent = "CommentView"
        Me.chkViewCmt.UnitNo = -1
        Me.chkViewCmt.ValueOff = 0
        Me.chkViewCmt.ValueOn = 1
        '
        'calclistSet
        '
        Me.calclistSet.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.calclistSet.CalculateCount = 8
        Me.calclistSet.CommentEnabled = False
        Me.calclistSet.DataIdent = ""
        Me.calclistSet.DataIdentHeader_Calc = "dataExpression"
        Me.calclistSet.DataIdentHeader_Comment = "comment"
        Me.calclistSet.DataIdentHeader_JdgLow = ""
        Me.calclistSet.DataIdentHeader_JdgUpp = ""
        Me.calclistSet.DataIdentHeader_Result = "resultValue"
        Me.calclistSet.DataType = FZ_CustomControl.DATATYPE.TYPE_DWORD
        Me.calclistSet.DecimalDigits = 4
        Me.calclistSet.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.calclistSet.JudgeEnabled = False
        Me.calclistSet.Location = New System.Drawing.Point(18, 30)
        Me.calclistSet.MaxLengthCalculate = 256
        Me.calclistSet.MaxLengthComment = 1000
        Me.calclistSet.Name = "calclistSet"
        Me.calclistSet.RefreshWindow = Nothing
        Me.calclistSet.SelectedIndex = 0
        Me.calclistSet.Size = New System.Drawing.Size(944, 402)
        Me.calclistSet.StopChangeEvent = True
        Me.calclistSet.TabIndex = 12
        Me.calclistSet.TextIdent = ""
        Me.calclistSet.TransparentBackground = True
        Me.calclistSet.UnitNo = -1
        '
        'tabMenu1
        '
        Me.tabMenu1.Controls.Add(Me.grpMeasureData)
        Me.tabMenu1.Controls.Add(Me.lblmsg)
        Me.tabMenu1.Controls.Add(Me.grpDispAreaSetting)
        Me.tabMenu1.Controls.Add(Me.imgMain)
        Me.tabMenu1.Controls.Add(Me.grpJudgeArea)
        Me.tabMenu1.Controls.Add(Me.lblDatadisplay)
        Me.tabMenu1.Controls.Add(Me.btnCancel)
        Me.tabMenu1.Controls.Add(Me.btnOK)
        Me.tabMenu1.Location = New System.Drawing.Point(4, 23)
        Me.tabMenu1.Name = "tabMenu1"
        Me.tabMenu1.Size = New System.Drawing.Size(1016, 701)
        Me.tabMenu1.Text = "データ表示"
        '
        'grpMeasureData
        '
        Me.grpMeasureData.Controls.Add(Me.lblResultDataNum)
        Me.grpMeasureData.Controls.Add(Me.lblMin)
        Me.grpMeasureData.Controls.Add(Me.lblMax)
        Me.grpMeasureData.Controls.Add(Me.lblTitleResultDataNum)
        Me.grpMeasureData.Controls.Add(Me.lblTitleMin)
        Me.grpMeasureData.Controls.Add(Me.lblTitleMax)
        Me.grpMeasureData.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpMeasureData.FrameWidth = 2
        Me.grpMeasureData.Location = New System.Drawing.Point(729, 513)
        Me.grpMeasureData.Name = "grpMeasureData"
        Me.grpMeasureData.Size = New System.Drawing.Size(284, 85)
        Me.grpMeasureData.TextIdent = "grpMeasureData"
        Me.grpMeasureData.TitleColor = System.Drawing.SystemColors.WindowText
        Me.grpMeasureData.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpMeasureData.TitleText = "処理データ情報"
        Me.grpMeasureData.TransparentBackground = False
        '
        'lblResultDataNum
        '
        Me.lblResultDataNum.DataIdent = ""
        Me.lblResultDataNum.DataType = FZ_CustomControl.DATATYPE.TYPE_BYTE
        Me.lblResultDataNum.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblResultDataNum.Location = New System.Drawing.Point(129, 52)
        Me.lblResultDataNum.Name = "lblResultDataNum"
        Me.lblResultDataNum.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblResultDataNum.RefreshWindow = Nothing
        Me.lblResultDataNum.Size = New System.Drawing.Size(105, 13)
        Me.lblResultDataNum.StopChangeEvent = True
        Me.lblResultDataNum.TabIndex = 24
        Me.lblResultDataNum.Text = "0"
        Me.lblResultDataNum.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblResultDataNum.TextIdent = ""
        Me.lblResultDataNum.TransparentBackground = True
        Me.lblResultDataNum.UnitNo = -1
        '
        'lblMin
        '
        Me.lblMin.DataIdent = ""
        Me.lblMin.DataType = FZ_CustomControl.DATATYPE.TYPE_BYTE
        Me.lblMin.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblMin.Location = New System.Drawing.Point(129, 36)
        Me.lblMin.Name = "lblMin"
        Me.lblMin.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMin.RefreshWindow = Nothing
        Me.lblMin.Size = New System.Drawing.Size(105, 13)
        Me.lblMin.StopChangeEvent = True
        Me.lblMin.TabIndex = 23
        Me.lblMin.Text = "0.0000"
        Me.lblMin.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblMin.TextIdent = ""
        Me.lblMin.TransparentBackground = True
        Me.lblMin.UnitNo = -1
        '
        'lblMax
        '
        Me.lblMax.DataIdent = ""
        Me.lblMax.DataType = FZ_CustomControl.DATATYPE.TYPE_BYTE
        Me.lblMax.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblMax.Location = New System.Drawing.Point(129, 20)
        Me.lblMax.Name = "lblMax"
        Me.lblMax.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMax.RefreshWindow = Nothing
        Me.lblMax.Size = New System.Drawing.Size(105, 13)
        Me.lblMax.StopChangeEvent = True
        Me.lblMax.TabIndex = 22
        Me.lblMax.Text = "0.0000"
        Me.lblMax.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblMax.TextIdent = ""
        Me.lblMax.TransparentBackground = True
        Me.lblMax.UnitNo = -1
        '
        'lblTitleResultDataNum
        '
        Me.lblTitleResultDataNum.DataIdent = ""
        Me.lblTitleResultDataNum.DataType = FZ_CustomControl.DATATYPE.TYPE_BYTE
        Me.lblTitleResultDataNum.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTitleResultDataNum.Location = New System.Drawing.Point(13, 52)
        Me.lblTitleResultDataNum.Name = "lblTitleResultDataNum"
        Me.lblTitleResultDataNum.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTitleResultDataNum.RefreshWindow = Nothing
        Me.lblTitleResultDataNum.Size = New System.Drawing.Size(110, 15)
        Me.lblTitleResultDataNum.StopChangeEvent = True
        Me.lblTitleResultDataNum.TabIndex = 16
        Me.lblTitleResultDataNum.Text = "有効データ数 :"
        Me.lblTitleResultDataNum.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTitleResultDataNum.TextIdent = "lblTitleResultDataNum"
        Me.lblTitleResultDataNum.TransparentBackground = True
        Me.lblTitleResultDataNum.UnitNo = -1
        '
        'lblTitleMin
        '
        Me.lblTitleMin.DataIdent = ""
        Me.lblTitleMin.DataType = FZ_CustomControl.DATATYPE.TYPE_BYTE
        Me.lblTitleMin.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTitleMin.Location = New System.Drawing.Point(13, 36)
        Me.lblTitleMin.Name = "lblTitleMin"
        Me.lblTitleMin.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTitleMin.RefreshWindow = Nothing
        Me.lblTitleMin.Size = New System.Drawing.Size(110, 15)
        Me.lblTitleMin.StopChangeEvent = True
        Me.lblTitleMin.TabIndex = 15
        Me.lblTitleMin.Text = "最小値 :"
        Me.lblTitleMin.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTitleMin.TextIdent = "lblTitleMin"
        Me.lblTitleMin.TransparentBackground = True
        Me.lblTitleMin.UnitNo = -1
        '
        'lblTitleMax
        '
        Me.lblTitleMax.DataIdent = ""
        Me.lblTitleMax.DataType = FZ_CustomControl.DATATYPE.TYPE_BYTE
        Me.lblTitleMax.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTitleMax.Location = New System.Drawing.Point(13, 20)
        Me.lblTitleMax.Name = "lblTitleMax"
        Me.lblTitleMax.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTitleMax.RefreshWindow = Nothing
        Me.lblTitleMax.Size = New System.Drawing.Size(110, 15)
        Me.lblTitleMax.StopChangeEvent = True
        Me.lblTitleMax.TabIndex = 14
        Me.lblTitleMax.Text = "最大値 :"
        Me.lblTitleMax.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTitleMax.TextIdent = "lblTitleMax"
        Me.lblTitleMax.TransparentBackground = True
        Me.lblTitleMax.UnitNo = -1
        '
        'lblmsg
        '
        Me.lblmsg.DataIdent = ""
        Me.lblmsg.DataType = FZ_CustomControl.DATATYPE.TYPE_BYTE
        Me.lblmsg.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblmsg.Location = New System.Drawing.Point(22, 632)
        Me.lblmsg.Name = "lblmsg"
        Me.lblmsg.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblmsg.RefreshWindow = Nothing
        Me.lblmsg.Size = New System.Drawing.Size(332, 20)
        Me.lblmsg.StopChangeEvent = True
        Me.lblmsg.TabIndex = 42
        Me.lblmsg.Text = "2回以上計測してから実行してください"
        Me.lblmsg.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblmsg.TextIdent = "lblmsg"
        Me.lblmsg.TransparentBackground = True
        Me.lblmsg.UnitNo = -1
        Me.lblmsg.Visible = False
        '
        'grpDispAreaSetting
        '
        Me.grpDispAreaSetting.Controls.Add(Me.limGraphArea)
        Me.grpDispAreaSetting.Controls.Add(Me.btnAreaDwnL)
        Me.grpDispAreaSetting.Controls.Add(Me.btnAreaDwnR)
        Me.grpDispAreaSetting.Controls.Add(Me.sldAreaMin)
        Me.grpDispAreaSetting.Controls.Add(Me.btnAreaUpL)
        Me.grpDispAreaSetting.Controls.Add(Me.btnAreaUpR)
        Me.grpDispAreaSetting.Controls.Add(Me.sldAreaMax)
        Me.grpDispAreaSetting.Controls.Add(Me.btnSizeUp)
        Me.grpDispAreaSetting.Controls.Add(Me.btnMoveUp)
        Me.grpDispAreaSetting.Controls.Add(Me.btnGlaphAuto)
        Me.grpDispAreaSetting.Controls.Add(Me.btnSizeDown)
        Me.grpDispAreaSetting.Controls.Add(Me.btnMoveDown)
        Me.grpDispAreaSetting.Controls.Add(Me.numButton)
        Me.grpDispAreaSetting.Controls.Add(Me.lblMoveVolume)
        Me.grpDispAreaSetting.Controls.Add(Me.lblZoom)
        Me.grpDispAreaSetting.Controls.Add(Me.lblMove)
        Me.grpDispAreaSetting.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpDispAreaSetting.FrameWidth = 2
        Me.grpDispAreaSetting.Location = New System.Drawing.Point(13, 165)
        Me.grpDispAreaSetting.Name = "grpDispAreaSetting"
        Me.grpDispAreaSetting.Size = New System.Drawing.Size(341, 277)
        Me.grpDispAreaSetting.TextIdent = "grpDispAreaSetting"
        Me.grpDispAreaSetting.TitleColor = System.Drawing.SystemColors.WindowText
        Me.grpDispAreaSetting.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpDispAreaSetting.TitleText = "グラフ表示範囲変更"
        Me.grpDispAreaSetting.TransparentBackground = False
        '
        'limGraphArea
        '
        Me.limGraphArea.ArrayMode = FZ_CustomControl.ARRAYSTYLE.ARRAY_AND
        Me.limGraphArea.DataIdent = ""
        Me.limGraphArea.DataIdentLow = "minVertical0"
        Me.limGraphArea.DataIdentUpp = "maxVertical0"
        Me.limGraphArea.DataType = FZ_CustomControl.DATATYPE.TYPE_DWORD
        Me.limGraphArea.DecimalDigits = 4
        Me.limGraphArea.Location = New System.Drawing.Point(35, 27)
        Me.limGraphArea.LowValue = -9999999.999R
        Me.limGraphArea.MaxValue = 999999999.9999R
        Me.limGraphArea.MinValue = -999999999.9999R
        Me.limGraphArea.Name = "limGraphArea"
        Me.limGraphArea.RefreshWindow = Nothing
        Me.limGraphArea.Size = New System.Drawing.Size(272, 20)
        Me.limGraphArea.StopChangeEvent = True
        Me.limGraphArea.TabIndex = 41
        Me.limGraphArea.Text = "LimitBox2"
        Me.limGraphArea.TextIdent = ""
        Me.limGraphArea.TransparentBackground = True
        Me.limGraphArea.UnitNo = -1
        Me.limGraphArea.UppValue = 999999999.9999R
        '
        'btnAreaDwnL
        '
        Me.btnAreaDwnL.BorderColor = System.Drawing.Color.Empty
        Me.btnAreaDwnL.ButtonStyle = FZ_CustomControl.ButtonStyle.Blue
        Me.btnAreaDwnL.DataIdent = "areaDwnL"
        Me.btnAreaDwnL.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.btnAreaDwnL.DropDownMenu = Nothing
        Me.btnAreaDwnL.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnAreaDwnL.Icon = Nothing
        Me.btnAreaDwnL.IconDisabled = Nothing
        Me.btnAreaDwnL.ImageDisabled = Nothing
        Me.btnAreaDwnL.ImageEnabledOFF = Nothing
        Me.btnAreaDwnL.ImageEnabledON = Nothing
        Me.btnAreaDwnL.Location = New System.Drawing.Point(35, 98)
        Me.btnAreaDwnL.Name = "btnAreaDwnL"
        Me.btnAreaDwnL.RefreshWindow = Nothing
        Me.btnAreaDwnL.Size = New System.Drawing.Size(27, 25)
        Me.btnAreaDwnL.StopChangeEvent = True
        Me.btnAreaDwnL.TabIndex = 40
        Me.btnAreaDwnL.Text = "<"
        Me.btnAreaDwnL.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAreaDwnL.TextIdent = ""
        Me.btnAreaDwnL.TransparentBackground = False
        Me.btnAreaDwnL.UnitNo = -1
        '
        'btnAreaDwnR
        '
        Me.btnAreaDwnR.BorderColor = System.Drawing.Color.Empty
        Me.btnAreaDwnR.ButtonStyle = FZ_CustomControl.ButtonStyle.Blue
        Me.btnAreaDwnR.DataIdent = "areaDwnR"
        Me.btnAreaDwnR.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.btnAreaDwnR.DropDownMenu = Nothing
        Me.btnAreaDwnR.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnAreaDwnR.Icon = Nothing
        Me.btnAreaDwnR.IconDisabled = Nothing
        Me.btnAreaDwnR.ImageDisabled = Nothing
        Me.btnAreaDwnR.ImageEnabledOFF = Nothing
        Me.btnAreaDwnR.ImageEnabledON = Nothing
        Me.btnAreaDwnR.Location = New System.Drawing.Point(280, 98)
        Me.btnAreaDwnR.Name = "btnAreaDwnR"
        Me.btnAreaDwnR.RefreshWindow = Nothing
        Me.btnAreaDwnR.Size = New System.Drawing.Size(27, 25)
        Me.btnAreaDwnR.StopChangeEvent = True
        Me.btnAreaDwnR.TabIndex = 39
        Me.btnAreaDwnR.Text = ">"
        Me.btnAreaDwnR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAreaDwnR.TextIdent = ""
        Me.btnAreaDwnR.TransparentBackground = False
        Me.btnAreaDwnR.UnitNo = -1
        '
        'sldAreaMin
        '
        Me.sldAreaMin.DataIdent = "areaMin"
        Me.sldAreaMin.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.sldAreaMin.DecimalDigits = 4
        Me.sldAreaMin.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.sldAreaMin.Interval = 10
        Me.sldAreaMin.LargeChange = CType(1, Double)
        Me.sldAreaMin.Location = New System.Drawing.Point(35, 98)
        Me.sldAreaMin.MaxValue = 100
        Me.sldAreaMin.Measurement = CType(0, Double)
        Me.sldAreaMin.MinValue = CType(0, Double)
        Me.sldAreaMin.Name = "sldAreaMin"
        Me.sldAreaMin.PushMargin = 500
        Me.sldAreaMin.RefreshWindow = Me.imgMain
        Me.sldAreaMin.Size = New System.Drawing.Size(271, 45)
        Me.sldAreaMin.SliderStyle = FZ_CustomControl.ARRAYSTYLE.ARRAY_OR
        Me.sldAreaMin.SmallChange = CType(1, Double)
        Me.sldAreaMin.StopChangeEvent = True
        Me.sldAreaMin.TabIndex = 38
        Me.sldAreaMin.TabStop = False
        Me.sldAreaMin.TextIdent = ""
        Me.sldAreaMin.TickFrequency = CType(10, Double)
        Me.sldAreaMin.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.sldAreaMin.Title = ""
        Me.sldAreaMin.TrackBarOnly = True
        Me.sldAreaMin.TransparentBackground = True
        Me.sldAreaMin.UnitNo = -1
        '
        'btnAreaUpL
        '
        Me.btnAreaUpL.BorderColor = System.Drawing.Color.Empty
        Me.btnAreaUpL.ButtonStyle = FZ_CustomControl.ButtonStyle.Blue
        Me.btnAreaUpL.DataIdent = "areaUpL"
        Me.btnAreaUpL.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.btnAreaUpL.DropDownMenu = Nothing
        Me.btnAreaUpL.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnAreaUpL.Icon = Nothing
        Me.btnAreaUpL.IconDisabled = Nothing
        Me.btnAreaUpL.ImageDisabled = Nothing
        Me.btnAreaUpL.ImageEnabledOFF = Nothing
        Me.btnAreaUpL.ImageEnabledON = Nothing
        Me.btnAreaUpL.Location = New System.Drawing.Point(35, 56)
        Me.btnAreaUpL.Name = "btnAreaUpL"
        Me.btnAreaUpL.RefreshWindow = Nothing
        Me.btnAreaUpL.Size = New System.Drawing.Size(27, 25)
        Me.btnAreaUpL.StopChangeEvent = True
        Me.btnAreaUpL.TabIndex = 37
        Me.btnAreaUpL.Text = "<"
        Me.btnAreaUpL.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAreaUpL.TextIdent = ""
        Me.btnAreaUpL.TransparentBackground = False
        Me.btnAreaUpL.UnitNo = -1
        '
        'btnAreaUpR
        '
        Me.btnAreaUpR.BorderColor = System.Drawing.Color.Empty
        Me.btnAreaUpR.ButtonStyle = FZ_CustomControl.ButtonStyle.Blue
        Me.btnAreaUpR.DataIdent = "areaUpR"
        Me.btnAreaUpR.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.btnAreaUpR.DropDownMenu = Nothing
        Me.btnAreaUpR.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnAreaUpR.Icon = Nothing
        Me.btnAreaUpR.IconDisabled = Nothing
        Me.btnAreaUpR.ImageDisabled = Nothing
        Me.btnAreaUpR.ImageEnabledOFF = Nothing
        Me.btnAreaUpR.ImageEnabledON = Nothing
        Me.btnAreaUpR.Location = New System.Drawing.Point(280, 56)
        Me.btnAreaUpR.Name = "btnAreaUpR"
        Me.btnAreaUpR.RefreshWindow = Nothing
        Me.btnAreaUpR.Size = New System.Drawing.Size(27, 25)
        Me.btnAreaUpR.StopChangeEvent = True
        Me.btnAreaUpR.TabIndex = 36
        Me.btnAreaUpR.Text = ">"
        Me.btnAreaUpR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAreaUpR.TextIdent = ""
        Me.btnAreaUpR.TransparentBackground = False
        Me.btnAreaUpR.UnitNo = -1
        '
        'sldAreaMax
        '
        Me.sldAreaMax.DataIdent = "areaMax"
        Me.sldAreaMax.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.sldAreaMax.DecimalDigits = 4
        Me.sldAreaMax.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.sldAreaMax.Interval = 10
        Me.sldAreaMax.LargeChange = CType(1, Double)
        Me.sldAreaMax.Location = New System.Drawing.Point(35, 56)
        Me.sldAreaMax.MaxValue = 100
        Me.sldAreaMax.Measurement = CType(0, Double)
        Me.sldAreaMax.MinValue = CType(0, Double)
        Me.sldAreaMax.Name = "sldAreaMax"
        Me.sldAreaMax.PushMargin = 500
        Me.sldAreaMax.RefreshWindow = Me.imgMain
        Me.sldAreaMax.Size = New System.Drawing.Size(271, 45)
        Me.sldAreaMax.SliderStyle = FZ_CustomControl.ARRAYSTYLE.ARRAY_OR
        Me.sldAreaMax.SmallChange = CType(1, Double)
        Me.sldAreaMax.StopChangeEvent = True
        Me.sldAreaMax.TabIndex = 35
        Me.sldAreaMax.TabStop = False
        Me.sldAreaMax.TextIdent = ""
        Me.sldAreaMax.TickFrequency = CType(10, Double)
        Me.sldAreaMax.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.sldAreaMax.Title = ""
        Me.sldAreaMax.TrackBarOnly = True
        Me.sldAreaMax.TransparentBackground = True
        Me.sldAreaMax.UnitNo = -1
        '
        'btnSizeUp
        '
        Me.btnSizeUp.BorderColor = System.Drawing.Color.Empty
        Me.btnSizeUp.ButtonStyle = FZ_CustomControl.ButtonStyle.Blue
        Me.btnSizeUp.DataIdent = "sizeUp"
        Me.btnSizeUp.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.btnSizeUp.DropDownMenu = Nothing
        Me.btnSizeUp.Icon = Nothing
        Me.btnSizeUp.IconDisabled = Nothing
        Me.btnSizeUp.ImageDisabled = Nothing
        Me.btnSizeUp.ImageEnabledOFF = Nothing
        Me.btnSizeUp.ImageEnabledON = Nothing
        Me.btnSizeUp.Location = New System.Drawing.Point(256, 147)
        Me.btnSizeUp.Name = "btnSizeUp"
        Me.btnSizeUp.RefreshWindow = Nothing
        Me.btnSizeUp.Size = New System.Drawing.Size(30, 30)
        Me.btnSizeUp.StopChangeEvent = True
        Me.btnSizeUp.TabIndex = 5
        Me.btnSizeUp.Text = "↑"
        Me.btnSizeUp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSizeUp.TextIdent = ""
        Me.btnSizeUp.TransparentBackground = False
        Me.btnSizeUp.UnitNo = -1
        '
        'btnMoveUp
        '
        Me.btnMoveUp.BorderColor = System.Drawing.Color.Empty
        Me.btnMoveUp.ButtonStyle = FZ_CustomControl.ButtonStyle.Blue
        Me.btnMoveUp.DataIdent = "moveUp"
        Me.btnMoveUp.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.btnMoveUp.DropDownMenu = Nothing
        Me.btnMoveUp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnMoveUp.Icon = Nothing
        Me.btnMoveUp.IconDisabled = Nothing
        Me.btnMoveUp.ImageDisabled = Nothing
        Me.btnMoveUp.ImageEnabledOFF = Nothing
        Me.btnMoveUp.ImageEnabledON = Nothing
        Me.btnMoveUp.Location = New System.Drawing.Point(108, 147)
        Me.btnMoveUp.Name = "btnMoveUp"
        Me.btnMoveUp.RefreshWindow = Nothing
        Me.btnMoveUp.Size = New System.Drawing.Size(30, 30)
        Me.btnMoveUp.StopChangeEvent = True
        Me.btnMoveUp.TabIndex = 3
        Me.btnMoveUp.Text = "↑"
        Me.btnMoveUp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMoveUp.TextIdent = ""
        Me.btnMoveUp.TransparentBackground = False
        Me.btnMoveUp.UnitNo = -1
        '
        'btnGlaphAuto
        '
        Me.btnGlaphAuto.BorderColor = System.Drawing.Color.Empty
        Me.btnGlaphAuto.ButtonStyle = FZ_CustomControl.ButtonStyle.Blue
        Me.btnGlaphAuto.DataIdent = "glaphAuto"
        Me.btnGlaphAuto.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.btnGlaphAuto.DropDownMenu = Nothing
        Me.btnGlaphAuto.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnGlaphAuto.Icon = Nothing
        Me.btnGlaphAuto.IconDisabled = Nothing
        Me.btnGlaphAuto.ImageDisabled = Nothing
        Me.btnGlaphAuto.ImageEnabledOFF = Nothing
        Me.btnGlaphAuto.ImageEnabledON = Nothing
        Me.btnGlaphAuto.Location = New System.Drawing.Point(193, 242)
        Me.btnGlaphAuto.Name = "btnGlaphAuto"
        Me.btnGlaphAuto.RefreshWindow = Nothing
        Me.btnGlaphAuto.Size = New System.Drawing.Size(114, 25)
        Me.btnGlaphAuto.StopChangeEvent = True
        Me.btnGlaphAuto.TabIndex = 30
        Me.btnGlaphAuto.Text = "デフォルト範囲"
        Me.btnGlaphAuto.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGlaphAuto.TextIdent = "btnGlaphAuto"
        Me.btnGlaphAuto.TransparentBackground = False
        Me.btnGlaphAuto.UnitNo = -1
        '
        'btnSizeDown
        '
        Me.btnSizeDown.BorderColor = System.Drawing.Color.Empty
        Me.btnSizeDown.ButtonStyle = FZ_CustomControl.ButtonStyle.Blue
        Me.btnSizeDown.DataIdent = "sizeDown"
        Me.btnSizeDown.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.btnSizeDown.DropDownMenu = Nothing
        Me.btnSizeDown.Icon = Nothing
        Me.btnSizeDown.IconDisabled = Nothing
        Me.btnSizeDown.ImageDisabled = Nothing
        Me.btnSizeDown.ImageEnabledOFF = Nothing
        Me.btnSizeDown.ImageEnabledON = Nothing
        Me.btnSizeDown.Location = New System.Drawing.Point(256, 180)
        Me.btnSizeDown.Name = "btnSizeDown"
        Me.btnSizeDown.RefreshWindow = Nothing
        Me.btnSizeDown.Size = New System.Drawing.Size(30, 30)
        Me.btnSizeDown.StopChangeEvent = True
        Me.btnSizeDown.TabIndex = 6
        Me.btnSizeDown.Text = "↓"
        Me.btnSizeDown.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSizeDown.TextIdent = ""
        Me.btnSizeDown.TransparentBackground = False
        Me.btnSizeDown.UnitNo = -1
        '
        'btnMoveDown
        '
        Me.btnMoveDown.BorderColor = System.Drawing.Color.Empty
        Me.btnMoveDown.ButtonStyle = FZ_CustomControl.ButtonStyle.Blue
        Me.btnMoveDown.DataIdent = "moveDown"
        Me.btnMoveDown.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.btnMoveDown.DropDownMenu = Nothing
        Me.btnMoveDown.Icon = Nothing
        Me.btnMoveDown.IconDisabled = Nothing
        Me.btnMoveDown.ImageDisabled = Nothing
        Me.btnMoveDown.ImageEnabledOFF = Nothing
        Me.btnMoveDown.ImageEnabledON = Nothing
        Me.btnMoveDown.Location = New System.Drawing.Point(108, 180)
        Me.btnMoveDown.Name = "btnMoveDown"
        Me.btnMoveDown.RefreshWindow = Nothing
        Me.btnMoveDown.Size = New System.Drawing.Size(30, 30)
        Me.btnMoveDown.StopChangeEvent = True
        Me.btnMoveDown.TabIndex = 4
        Me.btnMoveDown.Text = "↓"
        Me.btnMoveDown.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMoveDown.TextIdent = ""
        Me.btnMoveDown.TransparentBackground = False
        Me.btnMoveDown.UnitNo = -1
        '
        'numButton
        '
        Me.numButton.BackColor = System.Drawing.SystemColors.Window
        Me.numButton.DataIdent = "unitVertical0"
        Me.numButton.DataType = FZ_CustomControl.DATATYPE.TYPE_DWORD
        Me.numButton.DecimalDigits = 4
        Me.numButton.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numButton.Location = New System.Drawing.Point(169, 216)
        Me.numButton.MaxValue = 1000000
        Me.numButton.Measurement = CType(10, Double)
        Me.numButton.MinValue = CType(1, Double)
        Me.numButton.Name = "numButton"
        Me.numButton.RefreshWindow = Nothing
        Me.numButton.Size = New System.Drawing.Size(138, 20)
        Me.numButton.StopChangeEvent = True
        Me.numButton.TabIndex = 7
        Me.numButton.TextIdent = ""
        Me.numButton.TransparentBackground = False
        Me.numButton.UnitNo = -1
        Me.numButton.Value = 10
        '
        'lblMoveVolume
        '
        Me.lblMoveVolume.DataIdent = ""
        Me.lblMoveVolume.DataType = FZ_CustomControl.DATATYPE.TYPE_BYTE
        Me.lblMoveVolume.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblMoveVolume.Location = New System.Drawing.Point(32, 217)
        Me.lblMoveVolume.Name = "lblMoveVolume"
        Me.lblMoveVolume.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMoveVolume.RefreshWindow = Nothing
        Me.lblMoveVolume.Size = New System.Drawing.Size(139, 20)
        Me.lblMoveVolume.StopChangeEvent = True
        Me.lblMoveVolume.TabIndex = 15
        Me.lblMoveVolume.Text = "上下ボタン変化量："
        Me.lblMoveVolume.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMoveVolume.TextIdent = "lblMoveVolume"
        Me.lblMoveVolume.TransparentBackground = True
        Me.lblMoveVolume.UnitNo = -1
        '
        'lblZoom
        '
        Me.lblZoom.DataIdent = ""
        Me.lblZoom.DataType = FZ_CustomControl.DATATYPE.TYPE_BYTE
        Me.lblZoom.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblZoom.Location = New System.Drawing.Point(172, 174)
        Me.lblZoom.Name = "lblZoom"
        Me.lblZoom.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblZoom.RefreshWindow = Nothing
        Me.lblZoom.Size = New System.Drawing.Size(80, 20)
        Me.lblZoom.StopChangeEvent = True
        Me.lblZoom.TabIndex = 10
        Me.lblZoom.Text = "拡大縮小："
        Me.lblZoom.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblZoom.TextIdent = "lblZoom"
        Me.lblZoom.TransparentBackground = True
        Me.lblZoom.UnitNo = -1
        '
        'lblMove
        '
        Me.lblMove.DataIdent = ""
        Me.lblMove.DataType = FZ_CustomControl.DATATYPE.TYPE_BYTE
        Me.lblMove.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblMove.Location = New System.Drawing.Point(32, 174)
        Me.lblMove.Name = "lblMove"
        Me.lblMove.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMove.RefreshWindow = Nothing
        Me.lblMove.Size = New System.Drawing.Size(62, 20)
        Me.lblMove.StopChangeEvent = True
        Me.lblMove.TabIndex = 9
        Me.lblMove.Text = "移動："
        Me.lblMove.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMove.TextIdent = "lblMove"
        Me.lblMove.TransparentBackground = True
        Me.lblMove.UnitNo = -1
        '
        'grpJudgeArea
        '
        Me.grpJudgeArea.Controls.Add(Me.PictureBox4)
        Me.grpJudgeArea.Controls.Add(Me.btnDataAuto)
        Me.grpJudgeArea.Controls.Add(Me.limJudgeArea)
        Me.grpJudgeArea.Controls.Add(Me.btnWarningLowL)
        Me.grpJudgeArea.Controls.Add(Me.btnWarningLowR)
        Me.grpJudgeArea.Controls.Add(Me.sldWarningMin)
        Me.grpJudgeArea.Controls.Add(Me.btnWarningUpL)
        Me.grpJudgeArea.Controls.Add(Me.btnWarningUpR)
        Me.grpJudgeArea.Controls.Add(Me.sldWarningMax)
        Me.grpJudgeArea.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpJudgeArea.FrameWidth = 2
        Me.grpJudgeArea.Location = New System.Drawing.Point(13, 448)
        Me.grpJudgeArea.Name = "grpJudgeArea"
        Me.grpJudgeArea.Size = New System.Drawing.Size(341, 178)
        Me.grpJudgeArea.TextIdent = "grpJudgeArea"
        Me.grpJudgeArea.TitleColor = System.Drawing.SystemColors.WindowText
        Me.grpJudgeArea.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpJudgeArea.TitleText = "判定範囲"
        Me.grpJudgeArea.TransparentBackground = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Red
        Me.PictureBox4.Location = New System.Drawing.Point(96, 151)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(77, 4)
        '
        'btnDataAuto
        '
        Me.btnDataAuto.BorderColor = System.Drawing.Color.Empty
        Me.btnDataAuto.ButtonStyle = FZ_CustomControl.ButtonStyle.Blue
        Me.btnDataAuto.DataIdent = "dataAuto"
        Me.btnDataAuto.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.btnDataAuto.DropDownMenu = Nothing
        Me.btnDataAuto.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnDataAuto.Icon = Nothing
        Me.btnDataAuto.IconDisabled = Nothing
        Me.btnDataAuto.ImageDisabled = Nothing
        Me.btnDataAuto.ImageEnabledOFF = Nothing
        Me.btnDataAuto.ImageEnabledON = Nothing
        Me.btnDataAuto.Location = New System.Drawing.Point(193, 142)
        Me.btnDataAuto.Name = "btnDataAuto"
        Me.btnDataAuto.RefreshWindow = Nothing
        Me.btnDataAuto.Size = New System.Drawing.Size(114, 25)
        Me.btnDataAuto.StopChangeEvent = True
        Me.btnDataAuto.TabIndex = 42
        Me.btnDataAuto.Text = "デフォルト範囲"
        Me.btnDataAuto.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDataAuto.TextIdent = "btndataAuto"
        Me.btnDataAuto.TransparentBackground = False
        Me.btnDataAuto.UnitNo = -1
        '
        'limJudgeArea
        '
        Me.limJudgeArea.ArrayMode = FZ_CustomControl.ARRAYSTYLE.ARRAY_AND
        Me.limJudgeArea.DataIdent = ""
        Me.limJudgeArea.DataIdentLow = "lowerJudge0"
        Me.limJudgeArea.DataIdentUpp = "upperJudge0"
        Me.limJudgeArea.DataType = FZ_CustomControl.DATATYPE.TYPE_DWORD
        Me.limJudgeArea.DecimalDigits = 4
        Me.limJudgeArea.Location = New System.Drawing.Point(35, 30)
        Me.limJudgeArea.LowValue = -9999999.999R
        Me.limJudgeArea.MaxValue = 999999999.9999R
        Me.limJudgeArea.MinValue = -999999999.9999R
        Me.limJudgeArea.Name = "limJudgeArea"
        Me.limJudgeArea.RefreshWindow = Nothing
        Me.limJudgeArea.Size = New System.Drawing.Size(272, 20)
        Me.limJudgeArea.StopChangeEvent = True
        Me.limJudgeArea.TabIndex = 34
        Me.limJudgeArea.Text = "LimitBox1"
        Me.limJudgeArea.TextIdent = ""
        Me.limJudgeArea.TransparentBackground = True
        Me.limJudgeArea.UnitNo = -1
        Me.limJudgeArea.UppValue = 999999999.9999R
        '
        'btnWarningLowL
        '
        Me.btnWarningLowL.BorderColor = System.Drawing.Color.Empty
        Me.btnWarningLowL.ButtonStyle = FZ_CustomControl.ButtonStyle.Blue
        Me.btnWarningLowL.DataIdent = "warningLowL"
        Me.btnWarningLowL.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.btnWarningLowL.DropDownMenu = Nothing
        Me.btnWarningLowL.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnWarningLowL.Icon = Nothing
        Me.btnWarningLowL.IconDisabled = Nothing
        Me.btnWarningLowL.ImageDisabled = Nothing
        Me.btnWarningLowL.ImageEnabledOFF = Nothing
        Me.btnWarningLowL.ImageEnabledON = Nothing
        Me.btnWarningLowL.Location = New System.Drawing.Point(35, 96)
        Me.btnWarningLowL.Name = "btnWarningLowL"
        Me.btnWarningLowL.RefreshWindow = Nothing
        Me.btnWarningLowL.Size = New System.Drawing.Size(27, 25)
        Me.btnWarningLowL.StopChangeEvent = True
        Me.btnWarningLowL.TabIndex = 33
        Me.btnWarningLowL.Text = "<"
        Me.btnWarningLowL.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnWarningLowL.TextIdent = ""
        Me.btnWarningLowL.TransparentBackground = False
        Me.btnWarningLowL.UnitNo = -1
        '
        'btnWarningLowR
        '
        Me.btnWarningLowR.BorderColor = System.Drawing.Color.Empty
        Me.btnWarningLowR.ButtonStyle = FZ_CustomControl.ButtonStyle.Blue
        Me.btnWarningLowR.DataIdent = "warningLowR"
        Me.btnWarningLowR.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.btnWarningLowR.DropDownMenu = Nothing
        Me.btnWarningLowR.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnWarningLowR.Icon = Nothing
        Me.btnWarningLowR.IconDisabled = Nothing
        Me.btnWarningLowR.ImageDisabled = Nothing
        Me.btnWarningLowR.ImageEnabledOFF = Nothing
        Me.btnWarningLowR.ImageEnabledON = Nothing
        Me.btnWarningLowR.Location = New System.Drawing.Point(280, 96)
        Me.btnWarningLowR.Name = "btnWarningLowR"
        Me.btnWarningLowR.RefreshWindow = Nothing
        Me.btnWarningLowR.Size = New System.Drawing.Size(27, 25)
        Me.btnWarningLowR.StopChangeEvent = True
        Me.btnWarningLowR.TabIndex = 32
        Me.btnWarningLowR.Text = ">"
        Me.btnWarningLowR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnWarningLowR.TextIdent = ""
        Me.btnWarningLowR.TransparentBackground = False
        Me.btnWarningLowR.UnitNo = -1
        '
        'sldWarningMin
        '
        Me.sldWarningMin.DataIdent = "warningMin"
        Me.sldWarningMin.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.sldWarningMin.DecimalDigits = 4
        Me.sldWarningMin.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.sldWarningMin.Interval = 10
        Me.sldWarningMin.LargeChange = CType(1, Double)
        Me.sldWarningMin.Location = New System.Drawing.Point(35, 96)
        Me.sldWarningMin.MaxValue = 100
        Me.sldWarningMin.Measurement = CType(0, Double)
        Me.sldWarningMin.MinValue = CType(0, Double)
        Me.sldWarningMin.Name = "sldWarningMin"
        Me.sldWarningMin.PushMargin = 500
        Me.sldWarningMin.RefreshWindow = Me.imgMain
        Me.sldWarningMin.Size = New System.Drawing.Size(271, 45)
        Me.sldWarningMin.SliderStyle = FZ_CustomControl.ARRAYSTYLE.ARRAY_OR
        Me.sldWarningMin.SmallChange = CType(1, Double)
        Me.sldWarningMin.StopChangeEvent = True
        Me.sldWarningMin.TabIndex = 31
        Me.sldWarningMin.TabStop = False
        Me.sldWarningMin.TextIdent = ""
        Me.sldWarningMin.TickFrequency = CType(10, Double)
        Me.sldWarningMin.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.sldWarningMin.Title = ""
        Me.sldWarningMin.TrackBarOnly = True
        Me.sldWarningMin.TransparentBackground = True
        Me.sldWarningMin.UnitNo = -1
        '
        'btnWarningUpL
        '
        Me.btnWarningUpL.BorderColor = System.Drawing.Color.Empty
        Me.btnWarningUpL.ButtonStyle = FZ_CustomControl.ButtonStyle.Blue
        Me.btnWarningUpL.DataIdent = "warningUpL"
        Me.btnWarningUpL.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.btnWarningUpL.DropDownMenu = Nothing
        Me.btnWarningUpL.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnWarningUpL.Icon = Nothing
        Me.btnWarningUpL.IconDisabled = Nothing
        Me.btnWarningUpL.ImageDisabled = Nothing
        Me.btnWarningUpL.ImageEnabledOFF = Nothing
        Me.btnWarningUpL.ImageEnabledON = Nothing
        Me.btnWarningUpL.Location = New System.Drawing.Point(35, 55)
        Me.btnWarningUpL.Name = "btnWarningUpL"
        Me.btnWarningUpL.RefreshWindow = Nothing
        Me.btnWarningUpL.Size = New System.Drawing.Size(27, 25)
        Me.btnWarningUpL.StopChangeEvent = True
        Me.btnWarningUpL.TabIndex = 30
        Me.btnWarningUpL.Text = "<"
        Me.btnWarningUpL.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnWarningUpL.TextIdent = ""
        Me.btnWarningUpL.TransparentBackground = False
        Me.btnWarningUpL.UnitNo = -1
        '
        'btnWarningUpR
        '
        Me.btnWarningUpR.BorderColor = System.Drawing.Color.Empty
        Me.btnWarningUpR.ButtonStyle = FZ_CustomControl.ButtonStyle.Blue
        Me.btnWarningUpR.DataIdent = "warningUpR"
        Me.btnWarningUpR.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.btnWarningUpR.DropDownMenu = Nothing
        Me.btnWarningUpR.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnWarningUpR.Icon = Nothing
        Me.btnWarningUpR.IconDisabled = Nothing
        Me.btnWarningUpR.ImageDisabled = Nothing
        Me.btnWarningUpR.ImageEnabledOFF = Nothing
        Me.btnWarningUpR.ImageEnabledON = Nothing
        Me.btnWarningUpR.Location = New System.Drawing.Point(280, 55)
        Me.btnWarningUpR.Name = "btnWarningUpR"
        Me.btnWarningUpR.RefreshWindow = Nothing
        Me.btnWarningUpR.Size = New System.Drawing.Size(27, 25)
        Me.btnWarningUpR.StopChangeEvent = True
        Me.btnWarningUpR.TabIndex = 29
        Me.btnWarningUpR.Text = ">"
        Me.btnWarningUpR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnWarningUpR.TextIdent = ""
        Me.btnWarningUpR.TransparentBackground = False
        Me.btnWarningUpR.UnitNo = -1
        '
        'sldWarningMax
        '
        Me.sldWarningMax.DataIdent = "warningMax"
        Me.sldWarningMax.DataType = FZ_CustomControl.DATATYPE.TYPE_STRING
        Me.sldWarningMax.DecimalDigits = 4
        Me.sldWarningMax.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.sldWarningMax.Interval = 10
        Me.sldWarningMax.LargeChange = CType(1, Double)
        Me.sldWarningMax.Location = New System.Drawing.Point(35, 55)
        Me.sldWarningMax.MaxValue = 100
        Me.sldWarningMax.Measurement = CType(0, Double)
        Me.sldWarningMax.MinValue = CType(0, Double)
        Me.sldWarningMax.Name = "sldWarningMax"
        Me.sldWarningMax.PushMargin = 500
        Me.sldWarningMax.RefreshWindow = Me.imgMain
        Me.sldWarningMax.Size = New System.Drawing.Size(271, 45)
        Me.sldWarningMax.SliderStyle = FZ_CustomControl.ARRAYSTYLE.ARRAY_OR
        Me.sldWarningMax.SmallChange = CType(1, Double)
        Me.sldWarningMax.StopChangeEvent = True
        Me.sldWarningMax.TabIndex = 28
        Me.sldWarningMax.TabStop = False
        Me.sldWarningMax.TextIdent = ""
        Me.sldWarningMax.TickFrequency = CType(10, Double)
        Me.sldWarningMax.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.sldWarningMax.Title = ""
        Me.sldWarningMax.TrackBarOnly = True
        Me.sldWarningMax.TransparentBackground = True
        Me.sldWarningMax.UnitNo = -1
        '
        'lblDatadisplay
        '
        Me.lblDatadisplay.Controls.Add(Me.lblDataNo)
        Me.lblDatadisplay.Controls.Add(Me.lblCommentValue)
        Me.lblDatadisplay.Controls.Add(Me.lblCalcValue)
        Me.lblDatadisplay.Controls.Add(Me.lblComment)
        Me.lblDatadisplay.Controls.Add(Me.lblCalculation)
        Me.lblDatadisplay.Controls.Add(Me.valDataNo)
        Me.lblDatadisplay.FrameColor = System.Drawing.Color.RoyalBlue
        Me.lblDatadisplay.FrameWidth = 2
        Me.lblDatadisplay.Location = New System.Drawing.Point(13, 15)
        Me.lblDatadisplay.Name = "lblDatadisplay"
        Me.lblDatadisplay.Size = New System.Drawing.Size(341, 144)
        Me.lblDatadisplay.TextIdent = "Datadisplay"
        Me.lblDatadisplay.TitleColor = System.Drawing.Color.Black
        Me.lblDatadisplay.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblDatadisplay.TitleText = "データ表示"
        Me.lblDatadisplay.TransparentBackground = False
        '
        'lblDataNo
        '
        Me.lblDataNo.DataIdent = ""
        Me.lblDataNo.DataType = FZ_CustomControl.DATATYPE.TYPE_BYTE
        Me.lblDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblDataNo.Location = New System.Drawing.Point(14, 38)
        Me.lblDataNo.Name = "lblDataNo"
        Me.lblDataNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDataNo.RefreshWindow = Nothing
        Me.lblDataNo.Size = New System.Drawing.Size(80, 20)
        Me.lblDataNo.StopChangeEvent = True
        Me.lblDataNo.TabIndex = 16
        Me.lblDataNo.Text = "データ番号 :"
        Me.lblDataNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDataNo.TextIdent = "lblDataNo"
        Me.lblDataNo.TransparentBackground = True
        Me.lblDataNo.UnitNo = -1
        '
        'lblCommentValue
        '
        Me.lblCommentValue.DataIdent = ""
        Me.lblCommentValue.DataType = FZ_CustomControl.DATATYPE.TYPE_BYTE
        Me.lblCommentValue.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCommentValue.Location = New System.Drawing.Point(112, 107)
        Me.lblCommentValue.Name = "lblCommentValue"
        Me.lblCommentValue.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCommentValue.RefreshWindow = Nothing
        Me.lblCommentValue.Size = New System.Drawing.Size(216, 20)
        Me.lblCommentValue.StopChangeEvent = True
        Me.lblCommentValue.TabIndex = 14
        Me.lblCommentValue.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCommentValue.TextIdent = ""
        Me.lblCommentValue.TransparentBackground = True
        Me.lblCommentValue.UnitNo = -1
        '
        'lblCalcValue
        '
        Me.lblCalcValue.DataIdent = ""
        Me.lblCalcValue.DataType = FZ_CustomControl.DATATYPE.TYPE_BYTE
        Me.lblCalcValue.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCalcValue.Location = New System.Drawing.Point(112, 76)
        Me.lblCalcValue.Name = "lblCalcValue"
        Me.lblCalcValue.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCalcValue.RefreshWindow = Nothing
        Me.lblCalcValue.Size = New System.Drawing.Size(216, 20)
        Me.lblCalcValue.StopChangeEvent = True
        Me.lblCalcValue.TabIndex = 15
        Me.lblCalcValue.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCalcValue.TextIdent = ""
        Me.lblCalcValue.TransparentBackground = True
        Me.lblCalcValue.UnitNo = -1
        '
        'lblComment
        '
        Me.lblComment.DataIdent = ""
        Me.lblComment.DataType = FZ_CustomControl.DATATYPE.TYPE_BYTE
        Me.lblComment.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblComment.Location = New System.Drawing.Point(13, 107)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblComment.RefreshWindow = Nothing
        Me.lblComment.Size = New System.Drawing.Size(80, 20)
        Me.lblComment.StopChangeEvent = True
        Me.lblComment.TabIndex = 12
        Me.lblComment.Text = "コメント :"
        Me.lblComment.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblComment.TextIdent = "lblComment"
        Me.lblComment.TransparentBackground = True
        Me.lblComment.UnitNo = -1
        '
        'lblCalculation
        '
        Me.lblCalculation.DataIdent = ""
        Me.lblCalculation.DataType = FZ_CustomControl.DATATYPE.TYPE_BYTE
        Me.lblCalculation.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCalculation.Location = New System.Drawing.Point(13, 76)
        Me.lblCalculation.Name = "lblCalculation"
        Me.lblCalculation.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCalculation.RefreshWindow = Nothing
        Me.lblCalculation.Size = New System.Drawing.Size(80, 20)
        Me.lblCalculation.StopChangeEvent = True
        Me.lblCalculation.TabIndex = 13
        Me.lblCalculation.Text = "演算式 :"
        Me.lblCalculation.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCalculation.TextIdent = "lblCalculation"
        Me.lblCalculation.TransparentBackground = True
        Me.lblCalculation.UnitNo = -1
        '
        'valDataNo
        '
        Me.valDataNo.AdjustMode = FZ_CustomControl.ARRAYSTYLE.ARRAY_AND
        Me.valDataNo.DataIdent = "dataNo"
        Me.valDataNo.DataType = FZ_CustomControl.DATATYPE.TYPE_DWORD
        Me.valDataNo.DecimalDigits = 0
        Me.valDataNo.Interval = 100
        Me.valDataNo.Location = New System.Drawing.Point(113, 33)
        Me.valDataNo.MaxValue = 7
        Me.valDataNo.MinValue = 0
        Me.valDataNo.Name = "valDataNo"
        Me.valDataNo.PushChange = 1
        Me.valDataNo.PushMargin = 500
        Me.valDataNo.RefreshWindow = Nothing
        Me.valDataNo.Size = New System.Drawing.Size(194, 25)
        Me.valDataNo.StopChangeEvent = True
        Me.valDataNo.TabIndex = 0
        Me.valDataNo.Text = "ValueSetControl1"
        Me.valDataNo.TextIdent = ""
        Me.valDataNo.TransparentBackground = True
        Me.valDataNo.UnitNo = -1
        Me.valDataNo.Value = 0
        '
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.Blue
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.TYPE_BYTE
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(287, 659)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = "Cancel"
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.Blue
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.TYPE_BYTE
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
        Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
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
        'tabMenu4
        '
        Me.tabMenu4.Controls.Add(Me.grpTotalJudge)
        Me.tabMenu4.Location = New System.Drawing.Point(4, 23)
        Me.tabMenu4.Name = "tabMenu4"
        Me.tabMenu4.Size = New System.Drawing.Size(1016, 701)
        Me.tabMenu4.Text = "出力パラメータ"
        '
        'grpTotalJudge
        '
        Me.grpTotalJudge.Controls.Add(Me.rdoUndo)
        Me.grpTotalJudge.Controls.Add(Me.rdoDo)
        Me.grpTotalJudge.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpTotalJudge.FrameWidth = 2
        Me.grpTotalJudge.Location = New System.Drawing.Point(13, 15)
        Me.grpTotalJudge.Name = "grpTotalJudge"
        Me.grpTotalJudge.Size = New System.Drawing.Size(341, 74)
        Me.grpTotalJudge.TextIdent = "grpTotalJudge"
        Me.grpTotalJudge.TitleColor = System.Drawing.Color.Black
        Me.grpTotalJudge.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpTotalJudge.TitleText = "総合判定反映"
        Me.grpTotalJudge.TransparentBackground = False
        '
        'rdoUndo
        '
        Me.rdoUndo.Checked = True
        Me.rdoUndo.DataIdent = "overallJudge"
        Me.rdoUndo.DataType = FZ_CustomControl.DATATYPE.TYPE_DWORD
        Me.rdoUndo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoUndo.Location = New System.Drawing.Point(199, 34)
        Me.rdoUndo.Name = "rdoUndo"
        Me.rdoUndo.RefreshWindow = Nothing
        Me.rdoUndo.Size = New System.Drawing.Size(91, 23)
        Me.rdoUndo.TabIndex = 12
        Me.rdoUndo.TabStop = False
        Me.rdoUndo.Text = "しない"
        Me.rdoUndo.TextIdent = "rdoOFF"
        Me.rdoUndo.TransparentBackground = True
        Me.rdoUndo.UnitNo = -1
        Me.rdoUndo.Value = 1
        '
        'rdoDo
        '
        Me.rdoDo.Checked = True
        Me.rdoDo.DataIdent = "overallJudge"
        Me.rdoDo.DataType = FZ_CustomControl.DATATYPE.TYPE_DWORD
        Me.rdoDo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoDo.Location = New System.Drawing.Point(15, 34)
        Me.rdoDo.Name = "rdoDo"
        Me.rdoDo.RefreshWindow = Nothing
        Me.rdoDo.Size = New System.Drawing.Size(66, 23)
        Me.rdoDo.TabIndex = 11
        Me.rdoDo.TabStop = False
        Me.rdoDo.Text = "する"
        Me.rdoDo.TextIdent = "rdoON"
        Me.rdoDo.TransparentBackground = True
        Me.rdoDo.UnitNo = -1
        Me.rdoDo.Value = 0
        '
        'ValueSetControl1
        '
        Me.ValueSetControl1.AdjustMode = FZ_CustomControl.ARRAYSTYLE.ARRAY_AND
        Me.ValueSetControl1.DataIdent = ""
        Me.ValueSetControl1.DataType = FZ_CustomControl.DATATYPE.TYPE_BYTE
        Me.ValueSetControl1.DecimalDigits = 0
        Me.ValueSetControl1.Interval = 100
        Me.ValueSetControl1.Location = New System.Drawing.Point(185, 20)
        Me.ValueSetControl1.MaxValue = 100
        Me.ValueSetControl1.MinValue = 0
        Me.ValueSetControl1.Name = "ValueSetControl1"
        Me.ValueSetControl1.PushChange = 1
        Me.ValueSetControl1.PushMargin = 500
        Me.ValueSetControl1.RefreshWindow = Nothing
        Me.ValueSetControl1.Size = New System.Drawing.Size(139, 25)
        Me.ValueSetControl1.StopChangeEvent = True
        Me.ValueSetControl1.TabIndex = 0
        Me.ValueSetControl1.Text = "ValueSetControl1"
        Me.ValueSetControl1.TextIdent = ""
        Me.ValueSetControl1.TransparentBackground = True
        Me.ValueSetControl1.UnitNo = -1
        Me.ValueSetControl1.Value = 0
        '
        'timGlaphMax
        '
        Me.timGlaphMax.Interval = 500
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
        Me.tabMenu2.ResumeLayout(False)
        Me.grpCalcTiming.ResumeLayout(False)
        Me.grpSaveDataNum.ResumeLayout(False)
        Me.tabMenu3.ResumeLayout(False)
        Me.grpCalcDataSetting.ResumeLayout(False)
        Me.tabMenu1.ResumeLayout(False)
        Me.grpMeasureData.ResumeLayout(False)
        Me.grpDispAreaSetting.ResumeLayout(False)
        Me.grpJudgeArea.ResumeLayout(False)
        Me.lblDatadisplay.ResumeLayout(False)
        Me.tabMenu4.ResumeLayout(False)
        Me.grpTotalJudge.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
