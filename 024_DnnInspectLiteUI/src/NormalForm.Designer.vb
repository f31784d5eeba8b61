Partial Class NormalForm
    Inherits ProcItemForm.ProcItemForm

    '注: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NormalForm))
        Me.cbColorSpecification = New FZ_CustomControl.CheckBoxEx()
        Me.LabelEx3 = New FZ_CustomControl.LabelEx()
        Me.rdoColorIN = New FZ_CustomControl.RadioButtonEx()
        Me.imgMain = New FZ_CustomControl.SetupImageWindow()
        Me.rdoColorOUT = New FZ_CustomControl.RadioButtonEx()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.tabLoggingImages = New System.Windows.Forms.TabPage()
        Me.lblOKCnt = New FZ_CustomControl.LabelEx()
        Me.lblNGCnt = New FZ_CustomControl.LabelEx()
        Me.btnLogImgFinish = New FZ_CustomControl.ImageButton()
        Me.grpLoggingImage = New FZ_CustomControl.GroupPanel()
        Me.btnDeleteLogImages = New FZ_CustomControl.ImageButton()
        Me.ImageFolderBrowser = New FZ_CustomControl.FolderBrowser()
        Me.rdoLoggingFiles = New FZ_CustomControl.RadioButtonEx()
        Me.rdoLoggingImages = New FZ_CustomControl.RadioButtonEx()
        Me.listLoggingImages = New System.Windows.Forms.ListBox()
        Me.btnLogImg2OK = New FZ_CustomControl.ImageButton()
        Me.btnLogImg2NG = New FZ_CustomControl.ImageButton()
        Me.grpMeasure = New FZ_CustomControl.GroupPanel()
        Me.lblScore = New FZ_CustomControl.LabelEx()
        Me.valScoreThresh = New FZ_CustomControl.ValueSetControl()
        Me.lblScoreThresh = New FZ_CustomControl.LabelEx()
        Me.tabTrainTest = New System.Windows.Forms.TabPage()
        Me.btnDeleteImages = New FZ_CustomControl.ImageButton()
        Me.btnToNG = New FZ_CustomControl.ImageButton()
        Me.btnToOK = New FZ_CustomControl.ImageButton()
        Me.valDefRotInc = New FZ_CustomControl.ValueSetControl()
        Me.grpNGImages = New FZ_CustomControl.GroupPanel()
        Me.btmDelNGimg = New FZ_CustomControl.ImageButton()
        Me.ListViewNGImages = New System.Windows.Forms.ListView()
        Me.ngColHead = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ngColTraintest = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ngColFilename = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ngColMaxScore = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ngColNgScore = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ngColNonNgScore = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ngColDefs = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ngColPredDefs = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ngColDefKindMiss = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ngColContourDist = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.valDefRotRgn = New FZ_CustomControl.ValueSetControl()
        Me.chkDefYflip = New FZ_CustomControl.CheckBoxEx()
        Me.PanelBasicSetting = New System.Windows.Forms.Panel()
        Me.tmpFolderBrowser = New FZ_CustomControl.FolderBrowser()
        Me.chkTrainFrmUI = New FZ_CustomControl.CheckBoxEx()
        Me.lblTmpDir = New FZ_CustomControl.LabelEx()
        Me.lblDefFlip = New FZ_CustomControl.LabelEx()
        Me.grpOKImages = New FZ_CustomControl.GroupPanel()
        Me.btnDelOKImg = New FZ_CustomControl.ImageButton()
        Me.ListViewOKImages = New System.Windows.Forms.ListView()
        Me.okColHead = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.okColTrainTest = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.okColFilename = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.okColScore = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.okColDefs = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.okColPredDefs = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnCancel = New FZ_CustomControl.ImageButton()
        Me.chkDefXflip = New FZ_CustomControl.CheckBoxEx()
        Me.btnOK = New FZ_CustomControl.ImageButton()
        Me.chkDispScoreImage = New FZ_CustomControl.CheckBoxEx()
        Me.TrainTab = New System.Windows.Forms.TabControl()
        Me.TabBasic = New System.Windows.Forms.TabPage()
        Me.btnDispResult = New FZ_CustomControl.ImageButton()
        Me.BtnActiveLearn = New FZ_CustomControl.ImageButton()
        Me.TabDetail0 = New System.Windows.Forms.TabPage()
        Me.cmbReduction = New System.Windows.Forms.ComboBox()
        Me.chkFneMode = New FZ_CustomControl.CheckBoxEx()
        Me.panelDetailParam = New System.Windows.Forms.Panel()
        Me.comboNgTrainMode = New System.Windows.Forms.ComboBox()
        Me.chkBGYflip = New FZ_CustomControl.CheckBoxEx()
        Me.chkBGXflip = New FZ_CustomControl.CheckBoxEx()
        Me.lblBGflip = New FZ_CustomControl.LabelEx()
        Me.lblDefOrientation = New FZ_CustomControl.LabelEx()
        Me.comboRotate = New System.Windows.Forms.ComboBox()
        Me.valDefKindThresh = New FZ_CustomControl.ValueSetControl()
        Me.lblDefKindThresh = New FZ_CustomControl.LabelEx()
        Me.TabWindow = New System.Windows.Forms.TabPage()
        Me.panelWin = New System.Windows.Forms.Panel()
        Me.lblSplY = New FZ_CustomControl.LabelEx()
        Me.chkTrainWnd = New FZ_CustomControl.CheckBoxEx()
        Me.valSplY = New FZ_CustomControl.ValueSetControl()
        Me.LabelEx5 = New FZ_CustomControl.LabelEx()
        Me.lblSplX = New FZ_CustomControl.LabelEx()
        Me.lblWin = New FZ_CustomControl.LabelEx()
        Me.valSplX = New FZ_CustomControl.ValueSetControl()
        Me.valwinH = New FZ_CustomControl.ValueSetControl()
        Me.lblInspect = New FZ_CustomControl.LabelEx()
        Me.lblWinW = New FZ_CustomControl.LabelEx()
        Me.labeResBG = New FZ_CustomControl.LabelEx()
        Me.valWinW = New FZ_CustomControl.ValueSetControl()
        Me.lblSplDef = New FZ_CustomControl.LabelEx()
        Me.valSplNGX = New FZ_CustomControl.ValueSetControl()
        Me.lblSplOKX = New FZ_CustomControl.LabelEx()
        Me.lblSplNGX = New FZ_CustomControl.LabelEx()
        Me.valSplOKX = New FZ_CustomControl.ValueSetControl()
        Me.valSplOKY = New FZ_CustomControl.ValueSetControl()
        Me.valSplNGY = New FZ_CustomControl.ValueSetControl()
        Me.lblSplNGY = New FZ_CustomControl.LabelEx()
        Me.lblSplOKY = New FZ_CustomControl.LabelEx()
        Me.panelWindParam = New System.Windows.Forms.Panel()
        Me.tabAnnotation = New System.Windows.Forms.TabPage()
        Me.btnAnnotFinish = New FZ_CustomControl.ImageButton()
        Me.btnCheckFiles = New FZ_CustomControl.ImageButton()
        Me.grpPixelAnnotation = New FZ_CustomControl.GroupPanel()
        Me.skAnnotDefKindName = New FZ_CustomControl.SoftKeyboard()
        Me.btnUndo = New FZ_CustomControl.ImageButton()
        Me.lblAnntClassName = New FZ_CustomControl.LabelEx()
        Me.rdoAnnotFill = New System.Windows.Forms.RadioButton()
        Me.rdoAnnotEdit = New System.Windows.Forms.RadioButton()
        Me.lblAnntClass = New FZ_CustomControl.LabelEx()
        Me.labelAnnotExpress = New FZ_CustomControl.LabelEx()
        Me.valAnnotClass = New FZ_CustomControl.ValueSetControl()
        Me.lblAnnotPenSize = New FZ_CustomControl.LabelEx()
        Me.valAnnotEditSize = New FZ_CustomControl.ValueSetControl()
        Me.chkShowAnnotImg = New FZ_CustomControl.CheckBoxEx()
        Me.tabFigureSet = New System.Windows.Forms.TabPage()
        Me.txtGuidance = New FZ_CustomControl.TextBoxEx()
        Me.GroupPanelFigure = New FZ_CustomControl.GroupPanel()
        Me.figureset = New FZ_CustomControl.FigureSetControl()
        Me.ZoomMain = New FZ_CustomControl.ZoomBrowser()
        Me.tcNormal = New System.Windows.Forms.TabControl()
        Me.tsbNormal = New FZ_CustomControl.TabSwitchButtons()
        Me.tabLoggingImages.SuspendLayout()
        Me.grpLoggingImage.SuspendLayout()
        Me.grpMeasure.SuspendLayout()
        Me.tabTrainTest.SuspendLayout()
        Me.grpNGImages.SuspendLayout()
        Me.PanelBasicSetting.SuspendLayout()
        Me.grpOKImages.SuspendLayout()
        Me.TrainTab.SuspendLayout()
        Me.TabBasic.SuspendLayout()
        Me.TabDetail0.SuspendLayout()
        Me.panelDetailParam.SuspendLayout()
        Me.TabWindow.SuspendLayout()
        Me.panelWin.SuspendLayout()
        Me.tabAnnotation.SuspendLayout()
        Me.grpPixelAnnotation.SuspendLayout()
        Me.tabFigureSet.SuspendLayout()
        Me.GroupPanelFigure.SuspendLayout()
        Me.tcNormal.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbColorSpecification
        '
        Me.cbColorSpecification.DataIdent = ""
        Me.cbColorSpecification.DataType = FZ_CustomControl.DATATYPE.REAL
        Me.cbColorSpecification.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cbColorSpecification.Location = New System.Drawing.Point(15, 16)
        Me.cbColorSpecification.Name = "cbColorSpecification"
        Me.cbColorSpecification.RefreshWindow = Nothing
        Me.cbColorSpecification.Size = New System.Drawing.Size(189, 21)
        Me.cbColorSpecification.TabIndex = 1
        Me.cbColorSpecification.Text = "Edge color specification     "
        Me.cbColorSpecification.TextIdent = ""
        Me.cbColorSpecification.UnitNo = -1
        Me.cbColorSpecification.ValueOff = 0
        Me.cbColorSpecification.ValueOn = 1
        '
        'LabelEx3
        '
        Me.LabelEx3.BackColor = System.Drawing.SystemColors.Control
        Me.LabelEx3.DataIdent = ""
        Me.LabelEx3.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.LabelEx3.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.LabelEx3.Location = New System.Drawing.Point(30, 437)
        Me.LabelEx3.Name = "LabelEx3"
        Me.LabelEx3.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx3.RefreshWindow = Nothing
        Me.LabelEx3.Size = New System.Drawing.Size(200, 17)
        Me.LabelEx3.StopChangeEvent = True
        Me.LabelEx3.TabIndex = 2
        Me.LabelEx3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx3.TextIdent = ""
        Me.LabelEx3.TransparentBackground = True
        Me.LabelEx3.UnitNo = -1
        '
        'rdoColorIN
        '
        Me.rdoColorIN.Checked = True
        Me.rdoColorIN.DataIdent = ""
        Me.rdoColorIN.DataType = FZ_CustomControl.DATATYPE.REAL
        Me.rdoColorIN.Location = New System.Drawing.Point(35, 469)
        Me.rdoColorIN.Name = "rdoColorIN"
        Me.rdoColorIN.RefreshWindow = Me.imgMain
        Me.rdoColorIN.Size = New System.Drawing.Size(78, 21)
        Me.rdoColorIN.TabIndex = 3
        Me.rdoColorIN.TabStop = True
        Me.rdoColorIN.Text = "Color IN "
        Me.rdoColorIN.TextIdent = ""
        Me.rdoColorIN.TransparentBackground = True
        Me.rdoColorIN.UnitNo = -1
        Me.rdoColorIN.Value = 0
        '
        'imgMain
        '
        Me.imgMain.BackColor = System.Drawing.Color.Black
        Me.imgMain.DrawColor = System.Drawing.Color.Green
        Me.imgMain.DrawWidth = 2
        Me.imgMain.FrameColor = System.Drawing.Color.LightBlue
        Me.imgMain.FrameVisible = False
        Me.imgMain.FrameWidth = CType(2, UInteger)
        Me.imgMain.Image = Nothing
        Me.imgMain.ImageGraphic = Nothing
        Me.imgMain.Location = New System.Drawing.Point(368, 5)
        Me.imgMain.magnification = 1.0R
        Me.imgMain.Margin = New System.Windows.Forms.Padding(5)
        Me.imgMain.Name = "imgMain"
        Me.imgMain.origin = New System.Drawing.Point(0, 0)
        Me.imgMain.Size = New System.Drawing.Size(640, 480)
        Me.imgMain.subNo = 0
        Me.imgMain.TabIndex = 17
        Me.imgMain.throughDisp = False
        Me.imgMain.TransparentBackground = True
        Me.imgMain.unitNo = -1
        Me.imgMain.ZoomPosX = 0
        Me.imgMain.ZoomPosY = 0
        Me.imgMain.ZoomRate = 100.0R
        '
        'rdoColorOUT
        '
        Me.rdoColorOUT.DataIdent = ""
        Me.rdoColorOUT.DataType = FZ_CustomControl.DATATYPE.REAL
        Me.rdoColorOUT.Location = New System.Drawing.Point(148, 469)
        Me.rdoColorOUT.Name = "rdoColorOUT"
        Me.rdoColorOUT.RefreshWindow = Me.imgMain
        Me.rdoColorOUT.Size = New System.Drawing.Size(92, 21)
        Me.rdoColorOUT.TabIndex = 4
        Me.rdoColorOUT.Text = "Color OUT"
        Me.rdoColorOUT.TextIdent = ""
        Me.rdoColorOUT.TransparentBackground = True
        Me.rdoColorOUT.UnitNo = -1
        Me.rdoColorOUT.Value = 1
        '
        'tabLoggingImages
        '
        Me.tabLoggingImages.BackColor = System.Drawing.Color.Transparent
        Me.tabLoggingImages.Controls.Add(Me.lblOKCnt)
        Me.tabLoggingImages.Controls.Add(Me.lblNGCnt)
        Me.tabLoggingImages.Controls.Add(Me.btnLogImgFinish)
        Me.tabLoggingImages.Controls.Add(Me.grpLoggingImage)
        Me.tabLoggingImages.Controls.Add(Me.grpMeasure)
        Me.tabLoggingImages.Location = New System.Drawing.Point(4, 23)
        Me.tabLoggingImages.Name = "tabLoggingImages"
        Me.tabLoggingImages.Size = New System.Drawing.Size(1016, 701)
        Me.tabLoggingImages.TabIndex = 3
        Me.tabLoggingImages.Tag = ""
        Me.tabLoggingImages.Text = "LoggingImages"
        Me.tabLoggingImages.UseVisualStyleBackColor = True
        '
        'lblOKCnt
        '
        Me.lblOKCnt.BackColor = System.Drawing.Color.Transparent
        Me.lblOKCnt.DataIdent = ""
        Me.lblOKCnt.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.lblOKCnt.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblOKCnt.Location = New System.Drawing.Point(188, 619)
        Me.lblOKCnt.Name = "lblOKCnt"
        Me.lblOKCnt.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblOKCnt.RefreshWindow = Nothing
        Me.lblOKCnt.Size = New System.Drawing.Size(170, 20)
        Me.lblOKCnt.StopChangeEvent = True
        Me.lblOKCnt.TabIndex = 69
        Me.lblOKCnt.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblOKCnt.TextIdent = ""
        Me.lblOKCnt.TransparentBackground = True
        Me.lblOKCnt.UnitNo = -1
        '
        'lblNGCnt
        '
        Me.lblNGCnt.BackColor = System.Drawing.Color.Transparent
        Me.lblNGCnt.DataIdent = ""
        Me.lblNGCnt.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.lblNGCnt.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblNGCnt.Location = New System.Drawing.Point(12, 618)
        Me.lblNGCnt.Name = "lblNGCnt"
        Me.lblNGCnt.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblNGCnt.RefreshWindow = Nothing
        Me.lblNGCnt.Size = New System.Drawing.Size(170, 21)
        Me.lblNGCnt.StopChangeEvent = True
        Me.lblNGCnt.TabIndex = 68
        Me.lblNGCnt.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNGCnt.TextIdent = ""
        Me.lblNGCnt.TransparentBackground = True
        Me.lblNGCnt.UnitNo = -1
        '
        'btnLogImgFinish
        '
        Me.btnLogImgFinish.BorderColor = System.Drawing.Color.Black
        Me.btnLogImgFinish.ButtonStyle = FZ_CustomControl.ButtonStyle.GroupHead
        Me.btnLogImgFinish.DataIdent = ""
        Me.btnLogImgFinish.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.btnLogImgFinish.DropDownMenu = Nothing
        Me.btnLogImgFinish.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnLogImgFinish.Icon = Nothing
        Me.btnLogImgFinish.IconDisabled = Nothing
        Me.btnLogImgFinish.ImageDisabled = Nothing
        Me.btnLogImgFinish.ImageEnabledOFF = Nothing
        Me.btnLogImgFinish.ImageEnabledON = Nothing
        Me.btnLogImgFinish.Location = New System.Drawing.Point(683, 499)
        Me.btnLogImgFinish.Name = "btnLogImgFinish"
        Me.btnLogImgFinish.RefreshWindow = Nothing
        Me.btnLogImgFinish.Size = New System.Drawing.Size(306, 113)
        Me.btnLogImgFinish.StopChangeEvent = True
        Me.btnLogImgFinish.TabIndex = 71
        Me.btnLogImgFinish.Text = "Finish"
        Me.btnLogImgFinish.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnLogImgFinish.TextIdent = ""
        Me.btnLogImgFinish.TransparentBackground = True
        Me.btnLogImgFinish.UnitNo = -1
        '
        'grpLoggingImage
        '
        Me.grpLoggingImage.Controls.Add(Me.btnDeleteLogImages)
        Me.grpLoggingImage.Controls.Add(Me.ImageFolderBrowser)
        Me.grpLoggingImage.Controls.Add(Me.rdoLoggingFiles)
        Me.grpLoggingImage.Controls.Add(Me.rdoLoggingImages)
        Me.grpLoggingImage.Controls.Add(Me.listLoggingImages)
        Me.grpLoggingImage.Controls.Add(Me.btnLogImg2OK)
        Me.grpLoggingImage.Controls.Add(Me.btnLogImg2NG)
        Me.grpLoggingImage.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpLoggingImage.FrameWidth = 2
        Me.grpLoggingImage.Location = New System.Drawing.Point(3, 63)
        Me.grpLoggingImage.Name = "grpLoggingImage"
        Me.grpLoggingImage.Size = New System.Drawing.Size(364, 549)
        Me.grpLoggingImage.TabIndex = 67
        Me.grpLoggingImage.TextIdent = ""
        Me.grpLoggingImage.TitleColor = System.Drawing.Color.Black
        Me.grpLoggingImage.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpLoggingImage.TitleText = "Logging images"
        Me.grpLoggingImage.TransparentBackground = False
        '
        'btnDeleteLogImages
        '
        Me.btnDeleteLogImages.BorderColor = System.Drawing.Color.Empty
        Me.btnDeleteLogImages.ButtonStyle = FZ_CustomControl.ButtonStyle.GroupHead
        Me.btnDeleteLogImages.DataIdent = ""
        Me.btnDeleteLogImages.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.btnDeleteLogImages.DropDownMenu = Nothing
        Me.btnDeleteLogImages.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnDeleteLogImages.Icon = Nothing
        Me.btnDeleteLogImages.IconDisabled = Nothing
        Me.btnDeleteLogImages.ImageDisabled = Nothing
        Me.btnDeleteLogImages.ImageEnabledOFF = Nothing
        Me.btnDeleteLogImages.ImageEnabledON = Nothing
        Me.btnDeleteLogImages.Location = New System.Drawing.Point(9, 516)
        Me.btnDeleteLogImages.Name = "btnDeleteLogImages"
        Me.btnDeleteLogImages.RefreshWindow = Nothing
        Me.btnDeleteLogImages.Size = New System.Drawing.Size(170, 25)
        Me.btnDeleteLogImages.StopChangeEvent = True
        Me.btnDeleteLogImages.TabIndex = 97
        Me.btnDeleteLogImages.Text = "delete images"
        Me.btnDeleteLogImages.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDeleteLogImages.TextIdent = ""
        Me.btnDeleteLogImages.TransparentBackground = False
        Me.btnDeleteLogImages.UnitNo = -1
        '
        'ImageFolderBrowser
        '
        Me.ImageFolderBrowser.ConnectionSelectEnable = False
        Me.ImageFolderBrowser.DataIdent = ""
        Me.ImageFolderBrowser.DataType = FZ_CustomControl.DATATYPE.REAL
        Me.ImageFolderBrowser.ExSupportFolder = New String() {"RAMDisk"}
        Me.ImageFolderBrowser.FolderName = ""
        Me.ImageFolderBrowser.IsImageFolder = True
        Me.ImageFolderBrowser.IsLocalPC = True
        Me.ImageFolderBrowser.IsMemFolder = True
        Me.ImageFolderBrowser.IsUSBMemory = True
        Me.ImageFolderBrowser.Location = New System.Drawing.Point(9, 50)
        Me.ImageFolderBrowser.Name = "ImageFolderBrowser"
        Me.ImageFolderBrowser.PathTypesToDisplay = 0
        Me.ImageFolderBrowser.RefreshWindow = Nothing
        Me.ImageFolderBrowser.RootFolder = ".\"
        Me.ImageFolderBrowser.ShowQuickAccess = True
        Me.ImageFolderBrowser.Size = New System.Drawing.Size(347, 20)
        Me.ImageFolderBrowser.StopChangeEvent = True
        Me.ImageFolderBrowser.TabIndex = 69
        Me.ImageFolderBrowser.Text = "FolderBrowser1"
        Me.ImageFolderBrowser.TextIdent = ""
        Me.ImageFolderBrowser.TransparentBackground = True
        Me.ImageFolderBrowser.UnitNo = -1
        Me.ImageFolderBrowser.VisibleNewFolder = True
        Me.ImageFolderBrowser.ZeroPaddingIgnored = True
        '
        'rdoLoggingFiles
        '
        Me.rdoLoggingFiles.Checked = True
        Me.rdoLoggingFiles.DataIdent = "useLogFiles"
        Me.rdoLoggingFiles.DataType = FZ_CustomControl.DATATYPE.REAL
        Me.rdoLoggingFiles.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.rdoLoggingFiles.Location = New System.Drawing.Point(185, 24)
        Me.rdoLoggingFiles.Name = "rdoLoggingFiles"
        Me.rdoLoggingFiles.RefreshWindow = Nothing
        Me.rdoLoggingFiles.Size = New System.Drawing.Size(164, 18)
        Me.rdoLoggingFiles.TabIndex = 70
        Me.rdoLoggingFiles.TabStop = True
        Me.rdoLoggingFiles.Text = "Logging file"
        Me.rdoLoggingFiles.TextIdent = ""
        Me.rdoLoggingFiles.TransparentBackground = True
        Me.rdoLoggingFiles.UnitNo = -1
        Me.rdoLoggingFiles.Value = 1
        '
        'rdoLoggingImages
        '
        Me.rdoLoggingImages.DataIdent = "useLogFiles"
        Me.rdoLoggingImages.DataType = FZ_CustomControl.DATATYPE.REAL
        Me.rdoLoggingImages.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.rdoLoggingImages.Location = New System.Drawing.Point(9, 24)
        Me.rdoLoggingImages.Name = "rdoLoggingImages"
        Me.rdoLoggingImages.RefreshWindow = Nothing
        Me.rdoLoggingImages.Size = New System.Drawing.Size(170, 18)
        Me.rdoLoggingImages.TabIndex = 69
        Me.rdoLoggingImages.Text = "Logging image"
        Me.rdoLoggingImages.TextIdent = ""
        Me.rdoLoggingImages.TransparentBackground = True
        Me.rdoLoggingImages.UnitNo = -1
        Me.rdoLoggingImages.Value = 0
        '
        'listLoggingImages
        '
        Me.listLoggingImages.FormattingEnabled = True
        Me.listLoggingImages.Location = New System.Drawing.Point(9, 76)
        Me.listLoggingImages.Name = "listLoggingImages"
        Me.listLoggingImages.Size = New System.Drawing.Size(347, 381)
        Me.listLoggingImages.TabIndex = 63
        '
        'btnLogImg2OK
        '
        Me.btnLogImg2OK.BorderColor = System.Drawing.Color.Black
        Me.btnLogImg2OK.ButtonStyle = FZ_CustomControl.ButtonStyle.GroupHead
        Me.btnLogImg2OK.DataIdent = ""
        Me.btnLogImg2OK.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.btnLogImg2OK.DropDownMenu = Nothing
        Me.btnLogImg2OK.Enabled = False
        Me.btnLogImg2OK.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnLogImg2OK.Icon = Nothing
        Me.btnLogImg2OK.IconDisabled = Nothing
        Me.btnLogImg2OK.ImageDisabled = Nothing
        Me.btnLogImg2OK.ImageEnabledOFF = Nothing
        Me.btnLogImg2OK.ImageEnabledON = Nothing
        Me.btnLogImg2OK.Location = New System.Drawing.Point(186, 465)
        Me.btnLogImg2OK.Name = "btnLogImg2OK"
        Me.btnLogImg2OK.RefreshWindow = Nothing
        Me.btnLogImg2OK.Size = New System.Drawing.Size(170, 40)
        Me.btnLogImg2OK.StopChangeEvent = True
        Me.btnLogImg2OK.TabIndex = 66
        Me.btnLogImg2OK.Text = "Store this to OK folder"
        Me.btnLogImg2OK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnLogImg2OK.TextIdent = ""
        Me.btnLogImg2OK.TransparentBackground = True
        Me.btnLogImg2OK.UnitNo = -1
        '
        'btnLogImg2NG
        '
        Me.btnLogImg2NG.BorderColor = System.Drawing.Color.Black
        Me.btnLogImg2NG.ButtonStyle = FZ_CustomControl.ButtonStyle.GroupHead
        Me.btnLogImg2NG.DataIdent = ""
        Me.btnLogImg2NG.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.btnLogImg2NG.DropDownMenu = Nothing
        Me.btnLogImg2NG.Enabled = False
        Me.btnLogImg2NG.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnLogImg2NG.Icon = Nothing
        Me.btnLogImg2NG.IconDisabled = Nothing
        Me.btnLogImg2NG.ImageDisabled = Nothing
        Me.btnLogImg2NG.ImageEnabledOFF = Nothing
        Me.btnLogImg2NG.ImageEnabledON = Nothing
        Me.btnLogImg2NG.Location = New System.Drawing.Point(9, 465)
        Me.btnLogImg2NG.Name = "btnLogImg2NG"
        Me.btnLogImg2NG.RefreshWindow = Nothing
        Me.btnLogImg2NG.Size = New System.Drawing.Size(170, 40)
        Me.btnLogImg2NG.StopChangeEvent = True
        Me.btnLogImg2NG.TabIndex = 65
        Me.btnLogImg2NG.Text = "Store this to NG folder"
        Me.btnLogImg2NG.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnLogImg2NG.TextIdent = ""
        Me.btnLogImg2NG.TransparentBackground = True
        Me.btnLogImg2NG.UnitNo = -1
        '
        'grpMeasure
        '
        Me.grpMeasure.Controls.Add(Me.lblScore)
        Me.grpMeasure.Controls.Add(Me.valScoreThresh)
        Me.grpMeasure.Controls.Add(Me.lblScoreThresh)
        Me.grpMeasure.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpMeasure.FrameWidth = 2
        Me.grpMeasure.Location = New System.Drawing.Point(625, 412)
        Me.grpMeasure.Name = "grpMeasure"
        Me.grpMeasure.Size = New System.Drawing.Size(364, 69)
        Me.grpMeasure.TabIndex = 60
        Me.grpMeasure.TextIdent = ""
        Me.grpMeasure.TitleColor = System.Drawing.Color.Black
        Me.grpMeasure.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpMeasure.TitleText = "Measurement parameters"
        Me.grpMeasure.TransparentBackground = False
        Me.grpMeasure.Visible = False
        '
        'lblScore
        '
        Me.lblScore.BackColor = System.Drawing.Color.Transparent
        Me.lblScore.DataIdent = "score"
        Me.lblScore.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.lblScore.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblScore.Location = New System.Drawing.Point(34, 36)
        Me.lblScore.Name = "lblScore"
        Me.lblScore.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblScore.RefreshWindow = Nothing
        Me.lblScore.Size = New System.Drawing.Size(150, 20)
        Me.lblScore.StopChangeEvent = True
        Me.lblScore.TabIndex = 62
        Me.lblScore.Text = "Def. score thresh:"
        Me.lblScore.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblScore.TextIdent = ""
        Me.lblScore.TransparentBackground = True
        Me.lblScore.UnitNo = -1
        '
        'valScoreThresh
        '
        Me.valScoreThresh.AdjustMode = FZ_CustomControl.ARRAYSTYLE.NONE
        Me.valScoreThresh.BackColor = System.Drawing.Color.Transparent
        Me.valScoreThresh.DataIdent = "scoreThresh"
        Me.valScoreThresh.DataType = FZ_CustomControl.DATATYPE.REAL
        Me.valScoreThresh.DecimalDigits = 3
        Me.valScoreThresh.Interval = 1
        Me.valScoreThresh.Location = New System.Drawing.Point(190, 31)
        Me.valScoreThresh.MaxValue = 999.0R
        Me.valScoreThresh.MinValue = -999.0R
        Me.valScoreThresh.Name = "valScoreThresh"
        Me.valScoreThresh.PushChange = 0.1R
        Me.valScoreThresh.PushMargin = 500
        Me.valScoreThresh.RefreshWindow = Me.imgMain
        Me.valScoreThresh.Size = New System.Drawing.Size(140, 25)
        Me.valScoreThresh.StopChangeEvent = True
        Me.valScoreThresh.TabIndex = 28
        Me.valScoreThresh.Text = "ValueSetControl1"
        Me.valScoreThresh.TextIdent = ""
        Me.valScoreThresh.TransparentBackground = True
        Me.valScoreThresh.UnitNo = -1
        Me.valScoreThresh.Value = 1.0R
        '
        'lblScoreThresh
        '
        Me.lblScoreThresh.BackColor = System.Drawing.Color.Transparent
        Me.lblScoreThresh.DataIdent = ""
        Me.lblScoreThresh.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.lblScoreThresh.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblScoreThresh.Location = New System.Drawing.Point(9, 19)
        Me.lblScoreThresh.Name = "lblScoreThresh"
        Me.lblScoreThresh.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblScoreThresh.RefreshWindow = Nothing
        Me.lblScoreThresh.Size = New System.Drawing.Size(162, 20)
        Me.lblScoreThresh.StopChangeEvent = True
        Me.lblScoreThresh.TabIndex = 27
        Me.lblScoreThresh.Text = "Def. score thresh:"
        Me.lblScoreThresh.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblScoreThresh.TextIdent = ""
        Me.lblScoreThresh.TransparentBackground = True
        Me.lblScoreThresh.UnitNo = -1
        '
        'tabTrainTest
        '
        Me.tabTrainTest.BackColor = System.Drawing.Color.Transparent
        Me.tabTrainTest.Controls.Add(Me.btnDeleteImages)
        Me.tabTrainTest.Controls.Add(Me.btnToNG)
        Me.tabTrainTest.Controls.Add(Me.btnToOK)
        Me.tabTrainTest.Controls.Add(Me.valDefRotInc)
        Me.tabTrainTest.Controls.Add(Me.grpNGImages)
        Me.tabTrainTest.Controls.Add(Me.valDefRotRgn)
        Me.tabTrainTest.Controls.Add(Me.chkDefYflip)
        Me.tabTrainTest.Controls.Add(Me.PanelBasicSetting)
        Me.tabTrainTest.Controls.Add(Me.lblDefFlip)
        Me.tabTrainTest.Controls.Add(Me.grpOKImages)
        Me.tabTrainTest.Controls.Add(Me.btnCancel)
        Me.tabTrainTest.Controls.Add(Me.chkDefXflip)
        Me.tabTrainTest.Controls.Add(Me.btnOK)
        Me.tabTrainTest.Controls.Add(Me.chkDispScoreImage)
        Me.tabTrainTest.Controls.Add(Me.TrainTab)
        Me.tabTrainTest.Location = New System.Drawing.Point(4, 23)
        Me.tabTrainTest.Name = "tabTrainTest"
        Me.tabTrainTest.Size = New System.Drawing.Size(1016, 701)
        Me.tabTrainTest.TabIndex = 1
        Me.tabTrainTest.Tag = ""
        Me.tabTrainTest.Text = "Learning"
        Me.tabTrainTest.UseVisualStyleBackColor = True
        '
        'btnDeleteImages
        '
        Me.btnDeleteImages.BorderColor = System.Drawing.Color.Empty
        Me.btnDeleteImages.ButtonStyle = FZ_CustomControl.ButtonStyle.GroupHead
        Me.btnDeleteImages.DataIdent = ""
        Me.btnDeleteImages.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.btnDeleteImages.DropDownMenu = Nothing
        Me.btnDeleteImages.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnDeleteImages.Icon = Nothing
        Me.btnDeleteImages.IconDisabled = Nothing
        Me.btnDeleteImages.ImageDisabled = Nothing
        Me.btnDeleteImages.ImageEnabledOFF = Nothing
        Me.btnDeleteImages.ImageEnabledON = Nothing
        Me.btnDeleteImages.Location = New System.Drawing.Point(9, 629)
        Me.btnDeleteImages.Name = "btnDeleteImages"
        Me.btnDeleteImages.RefreshWindow = Nothing
        Me.btnDeleteImages.Size = New System.Drawing.Size(175, 25)
        Me.btnDeleteImages.StopChangeEvent = True
        Me.btnDeleteImages.TabIndex = 96
        Me.btnDeleteImages.Text = "delete images"
        Me.btnDeleteImages.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDeleteImages.TextIdent = ""
        Me.btnDeleteImages.TransparentBackground = False
        Me.btnDeleteImages.UnitNo = -1
        '
        'btnToNG
        '
        Me.btnToNG.BorderColor = System.Drawing.Color.Empty
        Me.btnToNG.ButtonStyle = FZ_CustomControl.ButtonStyle.GroupHead
        Me.btnToNG.DataIdent = ""
        Me.btnToNG.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.btnToNG.DropDownMenu = Nothing
        Me.btnToNG.Enabled = False
        Me.btnToNG.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnToNG.Icon = Nothing
        Me.btnToNG.IconDisabled = Nothing
        Me.btnToNG.ImageDisabled = Nothing
        Me.btnToNG.ImageEnabledOFF = Nothing
        Me.btnToNG.ImageEnabledON = Nothing
        Me.btnToNG.Location = New System.Drawing.Point(373, 590)
        Me.btnToNG.Name = "btnToNG"
        Me.btnToNG.RefreshWindow = Nothing
        Me.btnToNG.Size = New System.Drawing.Size(172, 24)
        Me.btnToNG.StopChangeEvent = True
        Me.btnToNG.TabIndex = 93
        Me.btnToNG.Text = "to NG"
        Me.btnToNG.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnToNG.TextIdent = ""
        Me.btnToNG.TransparentBackground = False
        Me.btnToNG.UnitNo = -1
        Me.btnToNG.Visible = False
        '
        'btnToOK
        '
        Me.btnToOK.BorderColor = System.Drawing.Color.Empty
        Me.btnToOK.ButtonStyle = FZ_CustomControl.ButtonStyle.GroupHead
        Me.btnToOK.DataIdent = ""
        Me.btnToOK.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.btnToOK.DropDownMenu = Nothing
        Me.btnToOK.Enabled = False
        Me.btnToOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnToOK.Icon = Nothing
        Me.btnToOK.IconDisabled = Nothing
        Me.btnToOK.ImageDisabled = Nothing
        Me.btnToOK.ImageEnabledOFF = Nothing
        Me.btnToOK.ImageEnabledON = Nothing
        Me.btnToOK.Location = New System.Drawing.Point(376, 303)
        Me.btnToOK.Name = "btnToOK"
        Me.btnToOK.RefreshWindow = Nothing
        Me.btnToOK.Size = New System.Drawing.Size(171, 24)
        Me.btnToOK.StopChangeEvent = True
        Me.btnToOK.TabIndex = 91
        Me.btnToOK.Text = "to OK"
        Me.btnToOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnToOK.TextIdent = ""
        Me.btnToOK.TransparentBackground = False
        Me.btnToOK.UnitNo = -1
        Me.btnToOK.Visible = False
        '
        'valDefRotInc
        '
        Me.valDefRotInc.AdjustMode = FZ_CustomControl.ARRAYSTYLE.NONE
        Me.valDefRotInc.BackColor = System.Drawing.Color.Transparent
        Me.valDefRotInc.DataIdent = "aug_param_def_rotInc"
        Me.valDefRotInc.DataType = FZ_CustomControl.DATATYPE.REAL
        Me.valDefRotInc.DecimalDigits = 0
        Me.valDefRotInc.Interval = 1
        Me.valDefRotInc.Location = New System.Drawing.Point(884, 451)
        Me.valDefRotInc.MaxValue = 90.0R
        Me.valDefRotInc.MinValue = 0.0R
        Me.valDefRotInc.Name = "valDefRotInc"
        Me.valDefRotInc.PushChange = 5.0R
        Me.valDefRotInc.PushMargin = 500
        Me.valDefRotInc.RefreshWindow = Nothing
        Me.valDefRotInc.Size = New System.Drawing.Size(100, 25)
        Me.valDefRotInc.StopChangeEvent = True
        Me.valDefRotInc.TabIndex = 42
        Me.valDefRotInc.Text = "ValueSetControl1"
        Me.valDefRotInc.TextIdent = ""
        Me.valDefRotInc.TransparentBackground = True
        Me.valDefRotInc.UnitNo = -1
        Me.valDefRotInc.Value = 1.0R
        Me.valDefRotInc.Visible = False
        '
        'grpNGImages
        '
        Me.grpNGImages.Controls.Add(Me.btmDelNGimg)
        Me.grpNGImages.Controls.Add(Me.ListViewNGImages)
        Me.grpNGImages.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpNGImages.FrameWidth = 2
        Me.grpNGImages.Location = New System.Drawing.Point(3, 63)
        Me.grpNGImages.Name = "grpNGImages"
        Me.grpNGImages.Size = New System.Drawing.Size(364, 274)
        Me.grpNGImages.TabIndex = 93
        Me.grpNGImages.TextIdent = ""
        Me.grpNGImages.TitleColor = System.Drawing.Color.Black
        Me.grpNGImages.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpNGImages.TitleText = "NG Images"
        Me.grpNGImages.TransparentBackground = False
        '
        'btmDelNGimg
        '
        Me.btmDelNGimg.BorderColor = System.Drawing.Color.Empty
        Me.btmDelNGimg.ButtonStyle = FZ_CustomControl.ButtonStyle.GroupHead
        Me.btmDelNGimg.DataIdent = ""
        Me.btmDelNGimg.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.btmDelNGimg.DropDownMenu = Nothing
        Me.btmDelNGimg.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btmDelNGimg.Icon = Nothing
        Me.btmDelNGimg.IconDisabled = Nothing
        Me.btmDelNGimg.ImageDisabled = Nothing
        Me.btmDelNGimg.ImageEnabledOFF = Nothing
        Me.btmDelNGimg.ImageEnabledON = Nothing
        Me.btmDelNGimg.Location = New System.Drawing.Point(6, 242)
        Me.btmDelNGimg.Name = "btmDelNGimg"
        Me.btmDelNGimg.RefreshWindow = Nothing
        Me.btmDelNGimg.Size = New System.Drawing.Size(350, 24)
        Me.btmDelNGimg.StopChangeEvent = True
        Me.btmDelNGimg.TabIndex = 92
        Me.btmDelNGimg.Text = "to Log"
        Me.btmDelNGimg.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btmDelNGimg.TextIdent = ""
        Me.btmDelNGimg.TransparentBackground = False
        Me.btmDelNGimg.UnitNo = -1
        '
        'ListViewNGImages
        '
        Me.ListViewNGImages.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ngColHead, Me.ngColTraintest, Me.ngColFilename, Me.ngColMaxScore, Me.ngColNgScore, Me.ngColNonNgScore, Me.ngColDefs, Me.ngColPredDefs, Me.ngColDefKindMiss, Me.ngColContourDist})
        Me.ListViewNGImages.FullRowSelect = True
        Me.ListViewNGImages.GridLines = True
        Me.ListViewNGImages.HideSelection = False
        Me.ListViewNGImages.Location = New System.Drawing.Point(6, 25)
        Me.ListViewNGImages.Name = "ListViewNGImages"
        Me.ListViewNGImages.Size = New System.Drawing.Size(350, 211)
        Me.ListViewNGImages.TabIndex = 0
        Me.ListViewNGImages.UseCompatibleStateImageBehavior = False
        Me.ListViewNGImages.View = System.Windows.Forms.View.Details
        '
        'ngColHead
        '
        Me.ngColHead.Width = 1
        '
        'ngColTraintest
        '
        Me.ngColTraintest.Text = ""
        Me.ngColTraintest.Width = 15
        '
        'ngColFilename
        '
        Me.ngColFilename.Text = "Image file"
        Me.ngColFilename.Width = 230
        '
        'ngColMaxScore
        '
        Me.ngColMaxScore.Text = "Score"
        Me.ngColMaxScore.Width = 90
        '
        'ngColNgScore
        '
        Me.ngColNgScore.Text = "FgScr"
        Me.ngColNgScore.Width = 90
        '
        'ngColNonNgScore
        '
        Me.ngColNonNgScore.Text = ""
        Me.ngColNonNgScore.Width = 90
        '
        'ngColDefs
        '
        Me.ngColDefs.Text = "AC"
        Me.ngColDefs.Width = 90
        '
        'ngColPredDefs
        '
        Me.ngColPredDefs.Text = "PC"
        Me.ngColPredDefs.Width = 90
        '
        'ngColDefKindMiss
        '
        Me.ngColDefKindMiss.Text = ""
        Me.ngColDefKindMiss.Width = 0
        '
        'ngColContourDist
        '
        Me.ngColContourDist.Text = "Seg"
        Me.ngColContourDist.Width = 0
        '
        'valDefRotRgn
        '
        Me.valDefRotRgn.AdjustMode = FZ_CustomControl.ARRAYSTYLE.NONE
        Me.valDefRotRgn.BackColor = System.Drawing.Color.Transparent
        Me.valDefRotRgn.DataIdent = "aug_param_def_rotRgn"
        Me.valDefRotRgn.DataType = FZ_CustomControl.DATATYPE.REAL
        Me.valDefRotRgn.DecimalDigits = 0
        Me.valDefRotRgn.Interval = 1
        Me.valDefRotRgn.Location = New System.Drawing.Point(777, 451)
        Me.valDefRotRgn.MaxValue = 90.0R
        Me.valDefRotRgn.MinValue = 0.0R
        Me.valDefRotRgn.Name = "valDefRotRgn"
        Me.valDefRotRgn.PushChange = 5.0R
        Me.valDefRotRgn.PushMargin = 500
        Me.valDefRotRgn.RefreshWindow = Nothing
        Me.valDefRotRgn.Size = New System.Drawing.Size(100, 25)
        Me.valDefRotRgn.StopChangeEvent = True
        Me.valDefRotRgn.TabIndex = 41
        Me.valDefRotRgn.Text = "ValueSetControl1"
        Me.valDefRotRgn.TextIdent = ""
        Me.valDefRotRgn.TransparentBackground = True
        Me.valDefRotRgn.UnitNo = -1
        Me.valDefRotRgn.Value = 1.0R
        Me.valDefRotRgn.Visible = False
        '
        'chkDefYflip
        '
        Me.chkDefYflip.AutoSize = True
        Me.chkDefYflip.DataIdent = "aug_param_def_Yflip"
        Me.chkDefYflip.DataType = FZ_CustomControl.DATATYPE.REAL
        Me.chkDefYflip.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.chkDefYflip.Location = New System.Drawing.Point(908, 427)
        Me.chkDefYflip.Name = "chkDefYflip"
        Me.chkDefYflip.RefreshWindow = Nothing
        Me.chkDefYflip.Size = New System.Drawing.Size(82, 18)
        Me.chkDefYflip.TabIndex = 26
        Me.chkDefYflip.Text = "Vertical"
        Me.chkDefYflip.TextIdent = ""
        Me.chkDefYflip.UnitNo = -1
        Me.chkDefYflip.UseVisualStyleBackColor = True
        Me.chkDefYflip.ValueOff = 0
        Me.chkDefYflip.ValueOn = 1
        Me.chkDefYflip.Visible = False
        '
        'PanelBasicSetting
        '
        Me.PanelBasicSetting.BackColor = System.Drawing.Color.LightGray
        Me.PanelBasicSetting.Controls.Add(Me.tmpFolderBrowser)
        Me.PanelBasicSetting.Controls.Add(Me.chkTrainFrmUI)
        Me.PanelBasicSetting.Controls.Add(Me.lblTmpDir)
        Me.PanelBasicSetting.Location = New System.Drawing.Point(326, 651)
        Me.PanelBasicSetting.Name = "PanelBasicSetting"
        Me.PanelBasicSetting.Size = New System.Drawing.Size(313, 47)
        Me.PanelBasicSetting.TabIndex = 74
        Me.PanelBasicSetting.Visible = False
        '
        'tmpFolderBrowser
        '
        Me.tmpFolderBrowser.ConnectionSelectEnable = False
        Me.tmpFolderBrowser.DataIdent = "tmpDirPath"
        Me.tmpFolderBrowser.DataType = FZ_CustomControl.DATATYPE.REAL
        Me.tmpFolderBrowser.ExSupportFolder = New String() {"RAMDisk"}
        Me.tmpFolderBrowser.FolderName = ""
        Me.tmpFolderBrowser.IsImageFolder = True
        Me.tmpFolderBrowser.IsLocalPC = True
        Me.tmpFolderBrowser.IsMemFolder = True
        Me.tmpFolderBrowser.IsUSBMemory = True
        Me.tmpFolderBrowser.Location = New System.Drawing.Point(66, 3)
        Me.tmpFolderBrowser.Name = "tmpFolderBrowser"
        Me.tmpFolderBrowser.PathTypesToDisplay = 0
        Me.tmpFolderBrowser.RefreshWindow = Nothing
        Me.tmpFolderBrowser.RootFolder = ".\"
        Me.tmpFolderBrowser.ShowQuickAccess = True
        Me.tmpFolderBrowser.Size = New System.Drawing.Size(235, 20)
        Me.tmpFolderBrowser.StopChangeEvent = True
        Me.tmpFolderBrowser.TabIndex = 64
        Me.tmpFolderBrowser.Text = "FolderBrowser1"
        Me.tmpFolderBrowser.TextIdent = ""
        Me.tmpFolderBrowser.TransparentBackground = True
        Me.tmpFolderBrowser.UnitNo = -1
        Me.tmpFolderBrowser.VisibleNewFolder = True
        '
        'chkTrainFrmUI
        '
        Me.chkTrainFrmUI.AutoSize = True
        Me.chkTrainFrmUI.DataIdent = "startLearnProcFrmmUI"
        Me.chkTrainFrmUI.DataType = FZ_CustomControl.DATATYPE.REAL
        Me.chkTrainFrmUI.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.chkTrainFrmUI.Location = New System.Drawing.Point(13, 29)
        Me.chkTrainFrmUI.Name = "chkTrainFrmUI"
        Me.chkTrainFrmUI.RefreshWindow = Nothing
        Me.chkTrainFrmUI.Size = New System.Drawing.Size(173, 18)
        Me.chkTrainFrmUI.TabIndex = 76
        Me.chkTrainFrmUI.Text = "Learning on remote PC"
        Me.chkTrainFrmUI.TextIdent = ""
        Me.chkTrainFrmUI.UnitNo = -1
        Me.chkTrainFrmUI.UseVisualStyleBackColor = True
        Me.chkTrainFrmUI.ValueOff = 0
        Me.chkTrainFrmUI.ValueOn = 1
        Me.chkTrainFrmUI.Visible = False
        '
        'lblTmpDir
        '
        Me.lblTmpDir.BackColor = System.Drawing.Color.Transparent
        Me.lblTmpDir.DataIdent = ""
        Me.lblTmpDir.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.lblTmpDir.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblTmpDir.Location = New System.Drawing.Point(3, 3)
        Me.lblTmpDir.Name = "lblTmpDir"
        Me.lblTmpDir.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTmpDir.RefreshWindow = Nothing
        Me.lblTmpDir.Size = New System.Drawing.Size(80, 20)
        Me.lblTmpDir.StopChangeEvent = True
        Me.lblTmpDir.TabIndex = 65
        Me.lblTmpDir.Text = "Tmp dir."
        Me.lblTmpDir.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTmpDir.TextIdent = ""
        Me.lblTmpDir.TransparentBackground = True
        Me.lblTmpDir.UnitNo = -1
        '
        'lblDefFlip
        '
        Me.lblDefFlip.BackColor = System.Drawing.Color.Transparent
        Me.lblDefFlip.DataIdent = ""
        Me.lblDefFlip.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.lblDefFlip.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDefFlip.Location = New System.Drawing.Point(673, 427)
        Me.lblDefFlip.Name = "lblDefFlip"
        Me.lblDefFlip.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDefFlip.RefreshWindow = Nothing
        Me.lblDefFlip.Size = New System.Drawing.Size(101, 20)
        Me.lblDefFlip.StopChangeEvent = True
        Me.lblDefFlip.TabIndex = 27
        Me.lblDefFlip.Text = "Defect filip"
        Me.lblDefFlip.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDefFlip.TextIdent = ""
        Me.lblDefFlip.TransparentBackground = True
        Me.lblDefFlip.UnitNo = -1
        Me.lblDefFlip.Visible = False
        '
        'grpOKImages
        '
        Me.grpOKImages.Controls.Add(Me.btnDelOKImg)
        Me.grpOKImages.Controls.Add(Me.ListViewOKImages)
        Me.grpOKImages.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpOKImages.FrameWidth = 2
        Me.grpOKImages.Location = New System.Drawing.Point(3, 340)
        Me.grpOKImages.Name = "grpOKImages"
        Me.grpOKImages.Size = New System.Drawing.Size(364, 281)
        Me.grpOKImages.TabIndex = 92
        Me.grpOKImages.TextIdent = ""
        Me.grpOKImages.TitleColor = System.Drawing.Color.Black
        Me.grpOKImages.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpOKImages.TitleText = "OK Images"
        Me.grpOKImages.TransparentBackground = False
        '
        'btnDelOKImg
        '
        Me.btnDelOKImg.BorderColor = System.Drawing.Color.Empty
        Me.btnDelOKImg.ButtonStyle = FZ_CustomControl.ButtonStyle.GroupHead
        Me.btnDelOKImg.DataIdent = ""
        Me.btnDelOKImg.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.btnDelOKImg.DropDownMenu = Nothing
        Me.btnDelOKImg.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnDelOKImg.Icon = Nothing
        Me.btnDelOKImg.IconDisabled = Nothing
        Me.btnDelOKImg.ImageDisabled = Nothing
        Me.btnDelOKImg.ImageEnabledOFF = Nothing
        Me.btnDelOKImg.ImageEnabledON = Nothing
        Me.btnDelOKImg.Location = New System.Drawing.Point(6, 250)
        Me.btnDelOKImg.Name = "btnDelOKImg"
        Me.btnDelOKImg.RefreshWindow = Nothing
        Me.btnDelOKImg.Size = New System.Drawing.Size(350, 24)
        Me.btnDelOKImg.StopChangeEvent = True
        Me.btnDelOKImg.TabIndex = 94
        Me.btnDelOKImg.Text = "to Log"
        Me.btnDelOKImg.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDelOKImg.TextIdent = ""
        Me.btnDelOKImg.TransparentBackground = False
        Me.btnDelOKImg.UnitNo = -1
        '
        'ListViewOKImages
        '
        Me.ListViewOKImages.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.okColHead, Me.okColTrainTest, Me.okColFilename, Me.okColScore, Me.okColDefs, Me.okColPredDefs})
        Me.ListViewOKImages.FullRowSelect = True
        Me.ListViewOKImages.GridLines = True
        Me.ListViewOKImages.HideSelection = False
        Me.ListViewOKImages.Location = New System.Drawing.Point(6, 25)
        Me.ListViewOKImages.Name = "ListViewOKImages"
        Me.ListViewOKImages.Size = New System.Drawing.Size(350, 219)
        Me.ListViewOKImages.TabIndex = 1
        Me.ListViewOKImages.UseCompatibleStateImageBehavior = False
        Me.ListViewOKImages.View = System.Windows.Forms.View.Details
        '
        'okColHead
        '
        Me.okColHead.Width = 1
        '
        'okColTrainTest
        '
        Me.okColTrainTest.Text = ""
        Me.okColTrainTest.Width = 15
        '
        'okColFilename
        '
        Me.okColFilename.Text = "Image file"
        Me.okColFilename.Width = 230
        '
        'okColScore
        '
        Me.okColScore.Text = "Score"
        Me.okColScore.Width = 90
        '
        'okColDefs
        '
        Me.okColDefs.Text = "AC"
        Me.okColDefs.Width = 0
        '
        'okColPredDefs
        '
        Me.okColPredDefs.Text = "PC"
        Me.okColPredDefs.Width = 0
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel.BorderColor = System.Drawing.Color.Black
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.GroupHead
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = Nothing
        Me.btnCancel.ImageEnabledOFF = Nothing
        Me.btnCancel.ImageEnabledON = Nothing
        Me.btnCancel.Location = New System.Drawing.Point(645, 661)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(174, 37)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 76
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        Me.btnCancel.Visible = False
        '
        'chkDefXflip
        '
        Me.chkDefXflip.AutoSize = True
        Me.chkDefXflip.DataIdent = "aug_param_def_Xflip"
        Me.chkDefXflip.DataType = FZ_CustomControl.DATATYPE.REAL
        Me.chkDefXflip.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.chkDefXflip.Location = New System.Drawing.Point(809, 427)
        Me.chkDefXflip.Name = "chkDefXflip"
        Me.chkDefXflip.RefreshWindow = Nothing
        Me.chkDefXflip.Size = New System.Drawing.Size(96, 18)
        Me.chkDefXflip.TabIndex = 25
        Me.chkDefXflip.Text = "Horizontal"
        Me.chkDefXflip.TextIdent = ""
        Me.chkDefXflip.UnitNo = -1
        Me.chkDefXflip.UseVisualStyleBackColor = True
        Me.chkDefXflip.ValueOff = 0
        Me.chkDefXflip.ValueOn = 1
        Me.chkDefXflip.Visible = False
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.Transparent
        Me.btnOK.BorderColor = System.Drawing.Color.Black
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.GroupHead
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = Nothing
        Me.btnOK.ImageEnabledOFF = Nothing
        Me.btnOK.ImageEnabledON = Nothing
        Me.btnOK.Location = New System.Drawing.Point(825, 661)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(174, 37)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 75
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'chkDispScoreImage
        '
        Me.chkDispScoreImage.AutoSize = True
        Me.chkDispScoreImage.Checked = True
        Me.chkDispScoreImage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDispScoreImage.DataIdent = ""
        Me.chkDispScoreImage.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.chkDispScoreImage.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.chkDispScoreImage.Location = New System.Drawing.Point(376, 629)
        Me.chkDispScoreImage.Name = "chkDispScoreImage"
        Me.chkDispScoreImage.RefreshWindow = Nothing
        Me.chkDispScoreImage.Size = New System.Drawing.Size(145, 18)
        Me.chkDispScoreImage.TabIndex = 73
        Me.chkDispScoreImage.Text = "Show segmentation"
        Me.chkDispScoreImage.TextIdent = ""
        Me.chkDispScoreImage.UnitNo = -1
        Me.chkDispScoreImage.UseVisualStyleBackColor = True
        Me.chkDispScoreImage.ValueOff = 0
        Me.chkDispScoreImage.ValueOn = 1
        '
        'TrainTab
        '
        Me.TrainTab.Controls.Add(Me.TabBasic)
        Me.TrainTab.Controls.Add(Me.TabDetail0)
        Me.TrainTab.Controls.Add(Me.TabWindow)
        Me.TrainTab.Location = New System.Drawing.Point(669, 495)
        Me.TrainTab.Name = "TrainTab"
        Me.TrainTab.SelectedIndex = 0
        Me.TrainTab.Size = New System.Drawing.Size(334, 160)
        Me.TrainTab.TabIndex = 63
        '
        'TabBasic
        '
        Me.TabBasic.Controls.Add(Me.btnDispResult)
        Me.TabBasic.Controls.Add(Me.BtnActiveLearn)
        Me.TabBasic.Location = New System.Drawing.Point(4, 23)
        Me.TabBasic.Name = "TabBasic"
        Me.TabBasic.Padding = New System.Windows.Forms.Padding(3)
        Me.TabBasic.Size = New System.Drawing.Size(326, 133)
        Me.TabBasic.TabIndex = 0
        Me.TabBasic.UseVisualStyleBackColor = True
        '
        'btnDispResult
        '
        Me.btnDispResult.BorderColor = System.Drawing.Color.Empty
        Me.btnDispResult.ButtonStyle = FZ_CustomControl.ButtonStyle.GroupHead
        Me.btnDispResult.DataIdent = ""
        Me.btnDispResult.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.btnDispResult.DropDownMenu = Nothing
        Me.btnDispResult.Enabled = False
        Me.btnDispResult.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnDispResult.Icon = Nothing
        Me.btnDispResult.IconDisabled = Nothing
        Me.btnDispResult.ImageDisabled = Nothing
        Me.btnDispResult.ImageEnabledOFF = Nothing
        Me.btnDispResult.ImageEnabledON = Nothing
        Me.btnDispResult.Location = New System.Drawing.Point(9, 101)
        Me.btnDispResult.Name = "btnDispResult"
        Me.btnDispResult.RefreshWindow = Nothing
        Me.btnDispResult.Size = New System.Drawing.Size(306, 29)
        Me.btnDispResult.StopChangeEvent = True
        Me.btnDispResult.TabIndex = 76
        Me.btnDispResult.Text = "Show result"
        Me.btnDispResult.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDispResult.TextIdent = ""
        Me.btnDispResult.TransparentBackground = True
        Me.btnDispResult.UnitNo = -1
        '
        'BtnActiveLearn
        '
        Me.BtnActiveLearn.BorderColor = System.Drawing.Color.Black
        Me.BtnActiveLearn.ButtonStyle = FZ_CustomControl.ButtonStyle.GroupHead
        Me.BtnActiveLearn.DataIdent = ""
        Me.BtnActiveLearn.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.BtnActiveLearn.DropDownMenu = Nothing
        Me.BtnActiveLearn.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BtnActiveLearn.Icon = Nothing
        Me.BtnActiveLearn.IconDisabled = Nothing
        Me.BtnActiveLearn.ImageDisabled = Nothing
        Me.BtnActiveLearn.ImageEnabledOFF = Nothing
        Me.BtnActiveLearn.ImageEnabledON = Nothing
        Me.BtnActiveLearn.Location = New System.Drawing.Point(9, 4)
        Me.BtnActiveLearn.Name = "BtnActiveLearn"
        Me.BtnActiveLearn.RefreshWindow = Nothing
        Me.BtnActiveLearn.Size = New System.Drawing.Size(306, 95)
        Me.BtnActiveLearn.StopChangeEvent = True
        Me.BtnActiveLearn.TabIndex = 75
        Me.BtnActiveLearn.Text = "Learning"
        Me.BtnActiveLearn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnActiveLearn.TextIdent = ""
        Me.BtnActiveLearn.TransparentBackground = True
        Me.BtnActiveLearn.UnitNo = -1
        '
        'TabDetail0
        '
        Me.TabDetail0.Controls.Add(Me.cmbReduction)
        Me.TabDetail0.Controls.Add(Me.chkFneMode)
        Me.TabDetail0.Controls.Add(Me.panelDetailParam)
        Me.TabDetail0.Location = New System.Drawing.Point(4, 22)
        Me.TabDetail0.Name = "TabDetail0"
        Me.TabDetail0.Size = New System.Drawing.Size(326, 134)
        Me.TabDetail0.TabIndex = 2
        Me.TabDetail0.UseVisualStyleBackColor = True
        '
        'cmbReduction
        '
        Me.cmbReduction.FormattingEnabled = True
        Me.cmbReduction.Items.AddRange(New Object() {"Fast", "High Resolution"})
        Me.cmbReduction.Location = New System.Drawing.Point(4, 6)
        Me.cmbReduction.Name = "cmbReduction"
        Me.cmbReduction.Size = New System.Drawing.Size(308, 21)
        Me.cmbReduction.TabIndex = 79
        '
        'chkFneMode
        '
        Me.chkFneMode.AutoSize = True
        Me.chkFneMode.DataIdent = "fineMode"
        Me.chkFneMode.DataType = FZ_CustomControl.DATATYPE.REAL
        Me.chkFneMode.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.chkFneMode.Location = New System.Drawing.Point(4, 31)
        Me.chkFneMode.Name = "chkFneMode"
        Me.chkFneMode.RefreshWindow = Nothing
        Me.chkFneMode.Size = New System.Drawing.Size(110, 18)
        Me.chkFneMode.TabIndex = 75
        Me.chkFneMode.Text = "Segmentation"
        Me.chkFneMode.TextIdent = ""
        Me.chkFneMode.UnitNo = -1
        Me.chkFneMode.UseVisualStyleBackColor = True
        Me.chkFneMode.ValueOff = 0
        Me.chkFneMode.ValueOn = 1
        '
        'panelDetailParam
        '
        Me.panelDetailParam.BackColor = System.Drawing.Color.LightGray
        Me.panelDetailParam.Controls.Add(Me.comboNgTrainMode)
        Me.panelDetailParam.Controls.Add(Me.chkBGYflip)
        Me.panelDetailParam.Controls.Add(Me.chkBGXflip)
        Me.panelDetailParam.Controls.Add(Me.lblBGflip)
        Me.panelDetailParam.Controls.Add(Me.lblDefOrientation)
        Me.panelDetailParam.Controls.Add(Me.comboRotate)
        Me.panelDetailParam.Controls.Add(Me.valDefKindThresh)
        Me.panelDetailParam.Controls.Add(Me.lblDefKindThresh)
        Me.panelDetailParam.Location = New System.Drawing.Point(5, 50)
        Me.panelDetailParam.Name = "panelDetailParam"
        Me.panelDetailParam.Size = New System.Drawing.Size(318, 90)
        Me.panelDetailParam.TabIndex = 74
        Me.panelDetailParam.Visible = False
        '
        'comboNgTrainMode
        '
        Me.comboNgTrainMode.FormattingEnabled = True
        Me.comboNgTrainMode.Items.AddRange(New Object() {"No rotating", "180 deg rotating", "90 deg filpping"})
        Me.comboNgTrainMode.Location = New System.Drawing.Point(3, 62)
        Me.comboNgTrainMode.Name = "comboNgTrainMode"
        Me.comboNgTrainMode.Size = New System.Drawing.Size(304, 21)
        Me.comboNgTrainMode.TabIndex = 78
        '
        'chkBGYflip
        '
        Me.chkBGYflip.AutoSize = True
        Me.chkBGYflip.DataIdent = "aug_param_Yflip"
        Me.chkBGYflip.DataType = FZ_CustomControl.DATATYPE.REAL
        Me.chkBGYflip.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.chkBGYflip.Location = New System.Drawing.Point(230, 22)
        Me.chkBGYflip.Name = "chkBGYflip"
        Me.chkBGYflip.RefreshWindow = Nothing
        Me.chkBGYflip.Size = New System.Drawing.Size(89, 18)
        Me.chkBGYflip.TabIndex = 67
        Me.chkBGYflip.Text = "Vertical "
        Me.chkBGYflip.TextIdent = ""
        Me.chkBGYflip.UnitNo = -1
        Me.chkBGYflip.UseVisualStyleBackColor = True
        Me.chkBGYflip.ValueOff = 0
        Me.chkBGYflip.ValueOn = 1
        '
        'chkBGXflip
        '
        Me.chkBGXflip.AutoSize = True
        Me.chkBGXflip.DataIdent = "aug_param_Xflip"
        Me.chkBGXflip.DataType = FZ_CustomControl.DATATYPE.REAL
        Me.chkBGXflip.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.chkBGXflip.Location = New System.Drawing.Point(137, 23)
        Me.chkBGXflip.Name = "chkBGXflip"
        Me.chkBGXflip.RefreshWindow = Nothing
        Me.chkBGXflip.Size = New System.Drawing.Size(103, 18)
        Me.chkBGXflip.TabIndex = 66
        Me.chkBGXflip.Text = "Horizontal "
        Me.chkBGXflip.TextIdent = ""
        Me.chkBGXflip.UnitNo = -1
        Me.chkBGXflip.UseVisualStyleBackColor = True
        Me.chkBGXflip.ValueOff = 0
        Me.chkBGXflip.ValueOn = 1
        '
        'lblBGflip
        '
        Me.lblBGflip.BackColor = System.Drawing.Color.Transparent
        Me.lblBGflip.DataIdent = ""
        Me.lblBGflip.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.lblBGflip.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblBGflip.Location = New System.Drawing.Point(2, 23)
        Me.lblBGflip.Name = "lblBGflip"
        Me.lblBGflip.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblBGflip.RefreshWindow = Nothing
        Me.lblBGflip.Size = New System.Drawing.Size(100, 20)
        Me.lblBGflip.StopChangeEvent = True
        Me.lblBGflip.TabIndex = 68
        Me.lblBGflip.Text = "BG flip"
        Me.lblBGflip.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblBGflip.TextIdent = ""
        Me.lblBGflip.TransparentBackground = True
        Me.lblBGflip.UnitNo = -1
        '
        'lblDefOrientation
        '
        Me.lblDefOrientation.BackColor = System.Drawing.Color.Transparent
        Me.lblDefOrientation.DataIdent = ""
        Me.lblDefOrientation.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.lblDefOrientation.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDefOrientation.Location = New System.Drawing.Point(0, 3)
        Me.lblDefOrientation.Name = "lblDefOrientation"
        Me.lblDefOrientation.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDefOrientation.RefreshWindow = Nothing
        Me.lblDefOrientation.Size = New System.Drawing.Size(138, 20)
        Me.lblDefOrientation.StopChangeEvent = True
        Me.lblDefOrientation.TabIndex = 76
        Me.lblDefOrientation.Text = "Defect orientation:"
        Me.lblDefOrientation.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDefOrientation.TextIdent = ""
        Me.lblDefOrientation.TransparentBackground = True
        Me.lblDefOrientation.UnitNo = -1
        '
        'comboRotate
        '
        Me.comboRotate.FormattingEnabled = True
        Me.comboRotate.Items.AddRange(New Object() {"No rotating", "180 deg rotating", "90 deg filpping"})
        Me.comboRotate.Location = New System.Drawing.Point(144, 1)
        Me.comboRotate.Name = "comboRotate"
        Me.comboRotate.Size = New System.Drawing.Size(173, 21)
        Me.comboRotate.TabIndex = 77
        '
        'valDefKindThresh
        '
        Me.valDefKindThresh.AdjustMode = FZ_CustomControl.ARRAYSTYLE.NONE
        Me.valDefKindThresh.BackColor = System.Drawing.Color.Transparent
        Me.valDefKindThresh.DataIdent = "activeLearnDefKindDWAThresh"
        Me.valDefKindThresh.DataType = FZ_CustomControl.DATATYPE.REAL
        Me.valDefKindThresh.DecimalDigits = 3
        Me.valDefKindThresh.Interval = 1
        Me.valDefKindThresh.Location = New System.Drawing.Point(192, 38)
        Me.valDefKindThresh.MaxValue = 1.0R
        Me.valDefKindThresh.MinValue = 0.0R
        Me.valDefKindThresh.Name = "valDefKindThresh"
        Me.valDefKindThresh.PushChange = 0.1R
        Me.valDefKindThresh.PushMargin = 500
        Me.valDefKindThresh.RefreshWindow = Nothing
        Me.valDefKindThresh.Size = New System.Drawing.Size(123, 25)
        Me.valDefKindThresh.StopChangeEvent = True
        Me.valDefKindThresh.TabIndex = 84
        Me.valDefKindThresh.Text = "ValueSetControl1"
        Me.valDefKindThresh.TextIdent = ""
        Me.valDefKindThresh.TransparentBackground = True
        Me.valDefKindThresh.UnitNo = -1
        Me.valDefKindThresh.Value = 1.0R
        '
        'lblDefKindThresh
        '
        Me.lblDefKindThresh.BackColor = System.Drawing.Color.Transparent
        Me.lblDefKindThresh.DataIdent = ""
        Me.lblDefKindThresh.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.lblDefKindThresh.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDefKindThresh.Location = New System.Drawing.Point(2, 41)
        Me.lblDefKindThresh.Name = "lblDefKindThresh"
        Me.lblDefKindThresh.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDefKindThresh.RefreshWindow = Nothing
        Me.lblDefKindThresh.Size = New System.Drawing.Size(190, 20)
        Me.lblDefKindThresh.StopChangeEvent = True
        Me.lblDefKindThresh.TabIndex = 83
        Me.lblDefKindThresh.Text = "Defect extraction rate"
        Me.lblDefKindThresh.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDefKindThresh.TextIdent = ""
        Me.lblDefKindThresh.TransparentBackground = True
        Me.lblDefKindThresh.UnitNo = -1
        '
        'TabWindow
        '
        Me.TabWindow.Controls.Add(Me.panelWin)
        Me.TabWindow.Controls.Add(Me.panelWindParam)
        Me.TabWindow.Location = New System.Drawing.Point(4, 22)
        Me.TabWindow.Name = "TabWindow"
        Me.TabWindow.Padding = New System.Windows.Forms.Padding(3)
        Me.TabWindow.Size = New System.Drawing.Size(326, 134)
        Me.TabWindow.TabIndex = 1
        Me.TabWindow.UseVisualStyleBackColor = True
        '
        'panelWin
        '
        Me.panelWin.BackColor = System.Drawing.Color.LightGray
        Me.panelWin.Controls.Add(Me.lblSplY)
        Me.panelWin.Controls.Add(Me.chkTrainWnd)
        Me.panelWin.Controls.Add(Me.valSplY)
        Me.panelWin.Controls.Add(Me.LabelEx5)
        Me.panelWin.Controls.Add(Me.lblSplX)
        Me.panelWin.Controls.Add(Me.lblWin)
        Me.panelWin.Controls.Add(Me.valSplX)
        Me.panelWin.Controls.Add(Me.valwinH)
        Me.panelWin.Controls.Add(Me.lblInspect)
        Me.panelWin.Controls.Add(Me.lblWinW)
        Me.panelWin.Controls.Add(Me.labeResBG)
        Me.panelWin.Controls.Add(Me.valWinW)
        Me.panelWin.Controls.Add(Me.lblSplDef)
        Me.panelWin.Controls.Add(Me.valSplNGX)
        Me.panelWin.Controls.Add(Me.lblSplOKX)
        Me.panelWin.Controls.Add(Me.lblSplNGX)
        Me.panelWin.Controls.Add(Me.valSplOKX)
        Me.panelWin.Controls.Add(Me.valSplOKY)
        Me.panelWin.Controls.Add(Me.valSplNGY)
        Me.panelWin.Controls.Add(Me.lblSplNGY)
        Me.panelWin.Controls.Add(Me.lblSplOKY)
        Me.panelWin.Location = New System.Drawing.Point(3, 4)
        Me.panelWin.Name = "panelWin"
        Me.panelWin.Size = New System.Drawing.Size(319, 125)
        Me.panelWin.TabIndex = 74
        Me.panelWin.Visible = False
        '
        'lblSplY
        '
        Me.lblSplY.BackColor = System.Drawing.Color.Transparent
        Me.lblSplY.DataIdent = ""
        Me.lblSplY.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.lblSplY.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblSplY.Location = New System.Drawing.Point(195, 101)
        Me.lblSplY.Name = "lblSplY"
        Me.lblSplY.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSplY.RefreshWindow = Nothing
        Me.lblSplY.Size = New System.Drawing.Size(11, 20)
        Me.lblSplY.StopChangeEvent = True
        Me.lblSplY.TabIndex = 78
        Me.lblSplY.Text = "Y"
        Me.lblSplY.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSplY.TextIdent = ""
        Me.lblSplY.TransparentBackground = True
        Me.lblSplY.UnitNo = -1
        '
        'chkTrainWnd
        '
        Me.chkTrainWnd.AutoSize = True
        Me.chkTrainWnd.Checked = True
        Me.chkTrainWnd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTrainWnd.DataIdent = "setWinsizeAuto"
        Me.chkTrainWnd.DataType = FZ_CustomControl.DATATYPE.REAL
        Me.chkTrainWnd.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.chkTrainWnd.Location = New System.Drawing.Point(264, 1)
        Me.chkTrainWnd.Name = "chkTrainWnd"
        Me.chkTrainWnd.RefreshWindow = Nothing
        Me.chkTrainWnd.Size = New System.Drawing.Size(54, 18)
        Me.chkTrainWnd.TabIndex = 67
        Me.chkTrainWnd.Text = "Auto"
        Me.chkTrainWnd.TextIdent = ""
        Me.chkTrainWnd.UnitNo = -1
        Me.chkTrainWnd.UseVisualStyleBackColor = True
        Me.chkTrainWnd.ValueOff = 0
        Me.chkTrainWnd.ValueOn = 1
        '
        'valSplY
        '
        Me.valSplY.AdjustMode = FZ_CustomControl.ARRAYSTYLE.NONE
        Me.valSplY.BackColor = System.Drawing.Color.Transparent
        Me.valSplY.DataIdent = "inspectResolutionY"
        Me.valSplY.DataType = FZ_CustomControl.DATATYPE.REAL
        Me.valSplY.DecimalDigits = 0
        Me.valSplY.Enabled = False
        Me.valSplY.Interval = 16
        Me.valSplY.Location = New System.Drawing.Point(213, 96)
        Me.valSplY.MaxValue = 128.0R
        Me.valSplY.MinValue = 16.0R
        Me.valSplY.Name = "valSplY"
        Me.valSplY.PushChange = 16.0R
        Me.valSplY.PushMargin = 500
        Me.valSplY.RefreshWindow = Me.imgMain
        Me.valSplY.Size = New System.Drawing.Size(105, 25)
        Me.valSplY.StopChangeEvent = True
        Me.valSplY.TabIndex = 77
        Me.valSplY.Text = "ValueSetControl2"
        Me.valSplY.TextIdent = ""
        Me.valSplY.TransparentBackground = True
        Me.valSplY.UnitNo = -1
        Me.valSplY.Value = 32.0R
        '
        'LabelEx5
        '
        Me.LabelEx5.BackColor = System.Drawing.Color.Transparent
        Me.LabelEx5.DataIdent = ""
        Me.LabelEx5.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.LabelEx5.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.LabelEx5.Location = New System.Drawing.Point(168, 24)
        Me.LabelEx5.Name = "LabelEx5"
        Me.LabelEx5.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx5.RefreshWindow = Nothing
        Me.LabelEx5.Size = New System.Drawing.Size(47, 20)
        Me.LabelEx5.StopChangeEvent = True
        Me.LabelEx5.TabIndex = 31
        Me.LabelEx5.Text = "Height"
        Me.LabelEx5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx5.TextIdent = ""
        Me.LabelEx5.TransparentBackground = True
        Me.LabelEx5.UnitNo = -1
        '
        'lblSplX
        '
        Me.lblSplX.BackColor = System.Drawing.Color.Transparent
        Me.lblSplX.DataIdent = ""
        Me.lblSplX.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.lblSplX.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblSplX.Location = New System.Drawing.Point(59, 101)
        Me.lblSplX.Name = "lblSplX"
        Me.lblSplX.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSplX.RefreshWindow = Nothing
        Me.lblSplX.Size = New System.Drawing.Size(10, 20)
        Me.lblSplX.StopChangeEvent = True
        Me.lblSplX.TabIndex = 76
        Me.lblSplX.Text = "X"
        Me.lblSplX.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSplX.TextIdent = ""
        Me.lblSplX.TransparentBackground = True
        Me.lblSplX.UnitNo = -1
        '
        'lblWin
        '
        Me.lblWin.BackColor = System.Drawing.Color.Transparent
        Me.lblWin.DataIdent = ""
        Me.lblWin.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.lblWin.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblWin.Location = New System.Drawing.Point(5, 2)
        Me.lblWin.Name = "lblWin"
        Me.lblWin.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblWin.RefreshWindow = Nothing
        Me.lblWin.Size = New System.Drawing.Size(162, 20)
        Me.lblWin.StopChangeEvent = True
        Me.lblWin.TabIndex = 27
        Me.lblWin.Text = "Window size :"
        Me.lblWin.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblWin.TextIdent = ""
        Me.lblWin.TransparentBackground = True
        Me.lblWin.UnitNo = -1
        '
        'valSplX
        '
        Me.valSplX.AdjustMode = FZ_CustomControl.ARRAYSTYLE.NONE
        Me.valSplX.BackColor = System.Drawing.Color.Transparent
        Me.valSplX.DataIdent = "inspectResolutionX"
        Me.valSplX.DataType = FZ_CustomControl.DATATYPE.REAL
        Me.valSplX.DecimalDigits = 0
        Me.valSplX.Enabled = False
        Me.valSplX.Interval = 16
        Me.valSplX.Location = New System.Drawing.Point(78, 97)
        Me.valSplX.MaxValue = 128.0R
        Me.valSplX.MinValue = 16.0R
        Me.valSplX.Name = "valSplX"
        Me.valSplX.PushChange = 16.0R
        Me.valSplX.PushMargin = 500
        Me.valSplX.RefreshWindow = Me.imgMain
        Me.valSplX.Size = New System.Drawing.Size(105, 25)
        Me.valSplX.StopChangeEvent = True
        Me.valSplX.TabIndex = 75
        Me.valSplX.Text = "ValueSetControl2"
        Me.valSplX.TextIdent = ""
        Me.valSplX.TransparentBackground = True
        Me.valSplX.UnitNo = -1
        Me.valSplX.Value = 32.0R
        '
        'valwinH
        '
        Me.valwinH.AdjustMode = FZ_CustomControl.ARRAYSTYLE.NONE
        Me.valwinH.BackColor = System.Drawing.Color.Transparent
        Me.valwinH.DataIdent = "winH"
        Me.valwinH.DataType = FZ_CustomControl.DATATYPE.REAL
        Me.valwinH.DecimalDigits = 0
        Me.valwinH.Enabled = False
        Me.valwinH.Interval = 32
        Me.valwinH.Location = New System.Drawing.Point(214, 19)
        Me.valwinH.MaxValue = 512.0R
        Me.valwinH.MinValue = 32.0R
        Me.valwinH.Name = "valwinH"
        Me.valwinH.PushChange = 32.0R
        Me.valwinH.PushMargin = 500
        Me.valwinH.RefreshWindow = Nothing
        Me.valwinH.Size = New System.Drawing.Size(105, 25)
        Me.valwinH.StopChangeEvent = True
        Me.valwinH.TabIndex = 30
        Me.valwinH.Text = "ValueSetControl2"
        Me.valwinH.TextIdent = ""
        Me.valwinH.TransparentBackground = True
        Me.valwinH.UnitNo = -1
        Me.valwinH.Value = 32.0R
        '
        'lblInspect
        '
        Me.lblInspect.BackColor = System.Drawing.Color.Transparent
        Me.lblInspect.DataIdent = ""
        Me.lblInspect.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.lblInspect.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblInspect.Location = New System.Drawing.Point(5, 99)
        Me.lblInspect.Name = "lblInspect"
        Me.lblInspect.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblInspect.RefreshWindow = Nothing
        Me.lblInspect.Size = New System.Drawing.Size(50, 20)
        Me.lblInspect.StopChangeEvent = True
        Me.lblInspect.TabIndex = 74
        Me.lblInspect.Text = "inspect"
        Me.lblInspect.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblInspect.TextIdent = ""
        Me.lblInspect.TransparentBackground = True
        Me.lblInspect.UnitNo = -1
        '
        'lblWinW
        '
        Me.lblWinW.BackColor = System.Drawing.Color.Transparent
        Me.lblWinW.DataIdent = ""
        Me.lblWinW.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.lblWinW.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblWinW.Location = New System.Drawing.Point(13, 24)
        Me.lblWinW.Name = "lblWinW"
        Me.lblWinW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblWinW.RefreshWindow = Nothing
        Me.lblWinW.Size = New System.Drawing.Size(47, 20)
        Me.lblWinW.StopChangeEvent = True
        Me.lblWinW.TabIndex = 29
        Me.lblWinW.Text = "Width"
        Me.lblWinW.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblWinW.TextIdent = ""
        Me.lblWinW.TransparentBackground = True
        Me.lblWinW.UnitNo = -1
        '
        'labeResBG
        '
        Me.labeResBG.BackColor = System.Drawing.Color.Transparent
        Me.labeResBG.DataIdent = ""
        Me.labeResBG.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.labeResBG.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.labeResBG.Location = New System.Drawing.Point(5, 75)
        Me.labeResBG.Name = "labeResBG"
        Me.labeResBG.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.labeResBG.RefreshWindow = Nothing
        Me.labeResBG.Size = New System.Drawing.Size(50, 20)
        Me.labeResBG.StopChangeEvent = True
        Me.labeResBG.TabIndex = 69
        Me.labeResBG.Text = "B.G."
        Me.labeResBG.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.labeResBG.TextIdent = ""
        Me.labeResBG.TransparentBackground = True
        Me.labeResBG.UnitNo = -1
        '
        'valWinW
        '
        Me.valWinW.AdjustMode = FZ_CustomControl.ARRAYSTYLE.NONE
        Me.valWinW.BackColor = System.Drawing.Color.Transparent
        Me.valWinW.DataIdent = "winW"
        Me.valWinW.DataType = FZ_CustomControl.DATATYPE.REAL
        Me.valWinW.DecimalDigits = 0
        Me.valWinW.Enabled = False
        Me.valWinW.Interval = 32
        Me.valWinW.Location = New System.Drawing.Point(59, 19)
        Me.valWinW.MaxValue = 512.0R
        Me.valWinW.MinValue = 32.0R
        Me.valWinW.Name = "valWinW"
        Me.valWinW.PushChange = 32.0R
        Me.valWinW.PushMargin = 500
        Me.valWinW.RefreshWindow = Nothing
        Me.valWinW.Size = New System.Drawing.Size(105, 25)
        Me.valWinW.StopChangeEvent = True
        Me.valWinW.TabIndex = 28
        Me.valWinW.Text = "ValueSetControl2"
        Me.valWinW.TextIdent = ""
        Me.valWinW.TransparentBackground = True
        Me.valWinW.UnitNo = -1
        Me.valWinW.Value = 32.0R
        '
        'lblSplDef
        '
        Me.lblSplDef.BackColor = System.Drawing.Color.Transparent
        Me.lblSplDef.DataIdent = ""
        Me.lblSplDef.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.lblSplDef.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblSplDef.Location = New System.Drawing.Point(5, 49)
        Me.lblSplDef.Name = "lblSplDef"
        Me.lblSplDef.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSplDef.RefreshWindow = Nothing
        Me.lblSplDef.Size = New System.Drawing.Size(50, 20)
        Me.lblSplDef.StopChangeEvent = True
        Me.lblSplDef.TabIndex = 68
        Me.lblSplDef.Text = "defect"
        Me.lblSplDef.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSplDef.TextIdent = ""
        Me.lblSplDef.TransparentBackground = True
        Me.lblSplDef.UnitNo = -1
        '
        'valSplNGX
        '
        Me.valSplNGX.AdjustMode = FZ_CustomControl.ARRAYSTYLE.NONE
        Me.valSplNGX.BackColor = System.Drawing.Color.Transparent
        Me.valSplNGX.DataIdent = "trainNGResolutionX"
        Me.valSplNGX.DataType = FZ_CustomControl.DATATYPE.REAL
        Me.valSplNGX.DecimalDigits = 0
        Me.valSplNGX.Enabled = False
        Me.valSplNGX.Interval = 4
        Me.valSplNGX.Location = New System.Drawing.Point(78, 44)
        Me.valSplNGX.MaxValue = 128.0R
        Me.valSplNGX.MinValue = 4.0R
        Me.valSplNGX.Name = "valSplNGX"
        Me.valSplNGX.PushChange = 4.0R
        Me.valSplNGX.PushMargin = 500
        Me.valSplNGX.RefreshWindow = Nothing
        Me.valSplNGX.Size = New System.Drawing.Size(105, 25)
        Me.valSplNGX.StopChangeEvent = True
        Me.valSplNGX.TabIndex = 32
        Me.valSplNGX.Text = "ValueSetControl2"
        Me.valSplNGX.TextIdent = ""
        Me.valSplNGX.TransparentBackground = True
        Me.valSplNGX.UnitNo = -1
        Me.valSplNGX.Value = 32.0R
        '
        'lblSplOKX
        '
        Me.lblSplOKX.BackColor = System.Drawing.Color.Transparent
        Me.lblSplOKX.DataIdent = ""
        Me.lblSplOKX.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.lblSplOKX.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblSplOKX.Location = New System.Drawing.Point(59, 76)
        Me.lblSplOKX.Name = "lblSplOKX"
        Me.lblSplOKX.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSplOKX.RefreshWindow = Nothing
        Me.lblSplOKX.Size = New System.Drawing.Size(12, 20)
        Me.lblSplOKX.StopChangeEvent = True
        Me.lblSplOKX.TabIndex = 38
        Me.lblSplOKX.Text = "X"
        Me.lblSplOKX.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSplOKX.TextIdent = ""
        Me.lblSplOKX.TransparentBackground = True
        Me.lblSplOKX.UnitNo = -1
        '
        'lblSplNGX
        '
        Me.lblSplNGX.BackColor = System.Drawing.Color.Transparent
        Me.lblSplNGX.DataIdent = ""
        Me.lblSplNGX.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.lblSplNGX.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblSplNGX.Location = New System.Drawing.Point(59, 49)
        Me.lblSplNGX.Name = "lblSplNGX"
        Me.lblSplNGX.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSplNGX.RefreshWindow = Nothing
        Me.lblSplNGX.Size = New System.Drawing.Size(18, 20)
        Me.lblSplNGX.StopChangeEvent = True
        Me.lblSplNGX.TabIndex = 33
        Me.lblSplNGX.Text = "X"
        Me.lblSplNGX.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSplNGX.TextIdent = ""
        Me.lblSplNGX.TransparentBackground = True
        Me.lblSplNGX.UnitNo = -1
        '
        'valSplOKX
        '
        Me.valSplOKX.AdjustMode = FZ_CustomControl.ARRAYSTYLE.NONE
        Me.valSplOKX.BackColor = System.Drawing.Color.Transparent
        Me.valSplOKX.DataIdent = "trainOKResolutionX"
        Me.valSplOKX.DataType = FZ_CustomControl.DATATYPE.REAL
        Me.valSplOKX.DecimalDigits = 0
        Me.valSplOKX.Enabled = False
        Me.valSplOKX.Interval = 8
        Me.valSplOKX.Location = New System.Drawing.Point(78, 70)
        Me.valSplOKX.MaxValue = 128.0R
        Me.valSplOKX.MinValue = 8.0R
        Me.valSplOKX.Name = "valSplOKX"
        Me.valSplOKX.PushChange = 8.0R
        Me.valSplOKX.PushMargin = 500
        Me.valSplOKX.RefreshWindow = Nothing
        Me.valSplOKX.Size = New System.Drawing.Size(105, 25)
        Me.valSplOKX.StopChangeEvent = True
        Me.valSplOKX.TabIndex = 37
        Me.valSplOKX.Text = "ValueSetControl2"
        Me.valSplOKX.TextIdent = ""
        Me.valSplOKX.TransparentBackground = True
        Me.valSplOKX.UnitNo = -1
        Me.valSplOKX.Value = 32.0R
        '
        'valSplOKY
        '
        Me.valSplOKY.AdjustMode = FZ_CustomControl.ARRAYSTYLE.NONE
        Me.valSplOKY.BackColor = System.Drawing.Color.Transparent
        Me.valSplOKY.DataIdent = "trainOKResolutionY"
        Me.valSplOKY.DataType = FZ_CustomControl.DATATYPE.REAL
        Me.valSplOKY.DecimalDigits = 0
        Me.valSplOKY.Enabled = False
        Me.valSplOKY.Interval = 8
        Me.valSplOKY.Location = New System.Drawing.Point(213, 70)
        Me.valSplOKY.MaxValue = 128.0R
        Me.valSplOKY.MinValue = 8.0R
        Me.valSplOKY.Name = "valSplOKY"
        Me.valSplOKY.PushChange = 8.0R
        Me.valSplOKY.PushMargin = 500
        Me.valSplOKY.RefreshWindow = Nothing
        Me.valSplOKY.Size = New System.Drawing.Size(105, 25)
        Me.valSplOKY.StopChangeEvent = True
        Me.valSplOKY.TabIndex = 39
        Me.valSplOKY.Text = "ValueSetControl2"
        Me.valSplOKY.TextIdent = ""
        Me.valSplOKY.TransparentBackground = True
        Me.valSplOKY.UnitNo = -1
        Me.valSplOKY.Value = 32.0R
        '
        'valSplNGY
        '
        Me.valSplNGY.AdjustMode = FZ_CustomControl.ARRAYSTYLE.NONE
        Me.valSplNGY.BackColor = System.Drawing.Color.Transparent
        Me.valSplNGY.DataIdent = "trainNGResolutionY"
        Me.valSplNGY.DataType = FZ_CustomControl.DATATYPE.REAL
        Me.valSplNGY.DecimalDigits = 0
        Me.valSplNGY.Enabled = False
        Me.valSplNGY.Interval = 4
        Me.valSplNGY.Location = New System.Drawing.Point(213, 45)
        Me.valSplNGY.MaxValue = 128.0R
        Me.valSplNGY.MinValue = 4.0R
        Me.valSplNGY.Name = "valSplNGY"
        Me.valSplNGY.PushChange = 4.0R
        Me.valSplNGY.PushMargin = 500
        Me.valSplNGY.RefreshWindow = Nothing
        Me.valSplNGY.Size = New System.Drawing.Size(105, 25)
        Me.valSplNGY.StopChangeEvent = True
        Me.valSplNGY.TabIndex = 34
        Me.valSplNGY.Text = "ValueSetControl2"
        Me.valSplNGY.TextIdent = ""
        Me.valSplNGY.TransparentBackground = True
        Me.valSplNGY.UnitNo = -1
        Me.valSplNGY.Value = 32.0R
        '
        'lblSplNGY
        '
        Me.lblSplNGY.BackColor = System.Drawing.Color.Transparent
        Me.lblSplNGY.DataIdent = ""
        Me.lblSplNGY.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.lblSplNGY.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblSplNGY.Location = New System.Drawing.Point(195, 48)
        Me.lblSplNGY.Name = "lblSplNGY"
        Me.lblSplNGY.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSplNGY.RefreshWindow = Nothing
        Me.lblSplNGY.Size = New System.Drawing.Size(18, 20)
        Me.lblSplNGY.StopChangeEvent = True
        Me.lblSplNGY.TabIndex = 35
        Me.lblSplNGY.Text = "Y"
        Me.lblSplNGY.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSplNGY.TextIdent = ""
        Me.lblSplNGY.TransparentBackground = True
        Me.lblSplNGY.UnitNo = -1
        '
        'lblSplOKY
        '
        Me.lblSplOKY.BackColor = System.Drawing.Color.Transparent
        Me.lblSplOKY.DataIdent = ""
        Me.lblSplOKY.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.lblSplOKY.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblSplOKY.Location = New System.Drawing.Point(195, 75)
        Me.lblSplOKY.Name = "lblSplOKY"
        Me.lblSplOKY.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSplOKY.RefreshWindow = Nothing
        Me.lblSplOKY.Size = New System.Drawing.Size(18, 20)
        Me.lblSplOKY.StopChangeEvent = True
        Me.lblSplOKY.TabIndex = 40
        Me.lblSplOKY.Text = "Y"
        Me.lblSplOKY.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSplOKY.TextIdent = ""
        Me.lblSplOKY.TransparentBackground = True
        Me.lblSplOKY.UnitNo = -1
        '
        'panelWindParam
        '
        Me.panelWindParam.Location = New System.Drawing.Point(6, 7)
        Me.panelWindParam.Name = "panelWindParam"
        Me.panelWindParam.Size = New System.Drawing.Size(314, 169)
        Me.panelWindParam.TabIndex = 74
        Me.panelWindParam.Visible = False
        '
        'tabAnnotation
        '
        Me.tabAnnotation.Controls.Add(Me.btnAnnotFinish)
        Me.tabAnnotation.Controls.Add(Me.btnCheckFiles)
        Me.tabAnnotation.Controls.Add(Me.grpPixelAnnotation)
        Me.tabAnnotation.Controls.Add(Me.chkShowAnnotImg)
        Me.tabAnnotation.Location = New System.Drawing.Point(4, 23)
        Me.tabAnnotation.Name = "tabAnnotation"
        Me.tabAnnotation.Size = New System.Drawing.Size(1016, 701)
        Me.tabAnnotation.TabIndex = 6
        Me.tabAnnotation.Text = "Annotation"
        Me.tabAnnotation.UseVisualStyleBackColor = True
        '
        'btnAnnotFinish
        '
        Me.btnAnnotFinish.BorderColor = System.Drawing.Color.Black
        Me.btnAnnotFinish.ButtonStyle = FZ_CustomControl.ButtonStyle.GroupHead
        Me.btnAnnotFinish.DataIdent = ""
        Me.btnAnnotFinish.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.btnAnnotFinish.DropDownMenu = Nothing
        Me.btnAnnotFinish.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnAnnotFinish.Icon = Nothing
        Me.btnAnnotFinish.IconDisabled = Nothing
        Me.btnAnnotFinish.ImageDisabled = Nothing
        Me.btnAnnotFinish.ImageEnabledOFF = Nothing
        Me.btnAnnotFinish.ImageEnabledON = Nothing
        Me.btnAnnotFinish.Location = New System.Drawing.Point(683, 510)
        Me.btnAnnotFinish.Name = "btnAnnotFinish"
        Me.btnAnnotFinish.RefreshWindow = Nothing
        Me.btnAnnotFinish.Size = New System.Drawing.Size(306, 107)
        Me.btnAnnotFinish.StopChangeEvent = True
        Me.btnAnnotFinish.TabIndex = 92
        Me.btnAnnotFinish.Text = "Finish"
        Me.btnAnnotFinish.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAnnotFinish.TextIdent = ""
        Me.btnAnnotFinish.TransparentBackground = False
        Me.btnAnnotFinish.UnitNo = -1
        '
        'btnCheckFiles
        '
        Me.btnCheckFiles.BorderColor = System.Drawing.Color.Empty
        Me.btnCheckFiles.ButtonStyle = FZ_CustomControl.ButtonStyle.GroupHead
        Me.btnCheckFiles.DataIdent = ""
        Me.btnCheckFiles.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.btnCheckFiles.DropDownMenu = Nothing
        Me.btnCheckFiles.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnCheckFiles.Icon = Nothing
        Me.btnCheckFiles.IconDisabled = Nothing
        Me.btnCheckFiles.ImageDisabled = Nothing
        Me.btnCheckFiles.ImageEnabledOFF = Nothing
        Me.btnCheckFiles.ImageEnabledON = Nothing
        Me.btnCheckFiles.Location = New System.Drawing.Point(376, 653)
        Me.btnCheckFiles.Name = "btnCheckFiles"
        Me.btnCheckFiles.RefreshWindow = Nothing
        Me.btnCheckFiles.Size = New System.Drawing.Size(167, 24)
        Me.btnCheckFiles.StopChangeEvent = True
        Me.btnCheckFiles.TabIndex = 90
        Me.btnCheckFiles.Text = "Replace image dir."
        Me.btnCheckFiles.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCheckFiles.TextIdent = ""
        Me.btnCheckFiles.TransparentBackground = False
        Me.btnCheckFiles.UnitNo = -1
        Me.btnCheckFiles.Visible = False
        '
        'grpPixelAnnotation
        '
        Me.grpPixelAnnotation.Controls.Add(Me.skAnnotDefKindName)
        Me.grpPixelAnnotation.Controls.Add(Me.btnUndo)
        Me.grpPixelAnnotation.Controls.Add(Me.lblAnntClassName)
        Me.grpPixelAnnotation.Controls.Add(Me.rdoAnnotFill)
        Me.grpPixelAnnotation.Controls.Add(Me.rdoAnnotEdit)
        Me.grpPixelAnnotation.Controls.Add(Me.lblAnntClass)
        Me.grpPixelAnnotation.Controls.Add(Me.labelAnnotExpress)
        Me.grpPixelAnnotation.Controls.Add(Me.valAnnotClass)
        Me.grpPixelAnnotation.Controls.Add(Me.lblAnnotPenSize)
        Me.grpPixelAnnotation.Controls.Add(Me.valAnnotEditSize)
        Me.grpPixelAnnotation.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpPixelAnnotation.FrameWidth = 2
        Me.grpPixelAnnotation.Location = New System.Drawing.Point(8, 344)
        Me.grpPixelAnnotation.Name = "grpPixelAnnotation"
        Me.grpPixelAnnotation.Size = New System.Drawing.Size(349, 244)
        Me.grpPixelAnnotation.TabIndex = 18
        Me.grpPixelAnnotation.TextIdent = ""
        Me.grpPixelAnnotation.TitleColor = System.Drawing.Color.Black
        Me.grpPixelAnnotation.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpPixelAnnotation.TitleText = "Annotation"
        Me.grpPixelAnnotation.TransparentBackground = False
        '
        'skAnnotDefKindName
        '
        Me.skAnnotDefKindName.Caption = ""
        Me.skAnnotDefKindName.DataIdent = ""
        Me.skAnnotDefKindName.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.skAnnotDefKindName.ForFileName = False
        Me.skAnnotDefKindName.JapaneseEnabled = True
        Me.skAnnotDefKindName.Location = New System.Drawing.Point(111, 215)
        Me.skAnnotDefKindName.MaxLength = 255
        Me.skAnnotDefKindName.MinLength = 0
        Me.skAnnotDefKindName.MultiLine = False
        Me.skAnnotDefKindName.Name = "skAnnotDefKindName"
        Me.skAnnotDefKindName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skAnnotDefKindName.ReadOnly = False
        Me.skAnnotDefKindName.RefreshWindow = Nothing
        Me.skAnnotDefKindName.Size = New System.Drawing.Size(228, 20)
        Me.skAnnotDefKindName.StopChangeEvent = True
        Me.skAnnotDefKindName.TabIndex = 88
        Me.skAnnotDefKindName.TextIdent = ""
        Me.skAnnotDefKindName.TextIdentCaption = ""
        Me.skAnnotDefKindName.TextString = ""
        Me.skAnnotDefKindName.TransparentBackground = True
        Me.skAnnotDefKindName.UnitNo = -1
        '
        'btnUndo
        '
        Me.btnUndo.BorderColor = System.Drawing.Color.Empty
        Me.btnUndo.ButtonStyle = FZ_CustomControl.ButtonStyle.GroupHead
        Me.btnUndo.DataIdent = ""
        Me.btnUndo.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.btnUndo.DropDownMenu = Nothing
        Me.btnUndo.Enabled = False
        Me.btnUndo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnUndo.Icon = Nothing
        Me.btnUndo.IconDisabled = Nothing
        Me.btnUndo.ImageDisabled = Nothing
        Me.btnUndo.ImageEnabledOFF = Nothing
        Me.btnUndo.ImageEnabledON = Nothing
        Me.btnUndo.Location = New System.Drawing.Point(240, 74)
        Me.btnUndo.Name = "btnUndo"
        Me.btnUndo.RefreshWindow = Nothing
        Me.btnUndo.Size = New System.Drawing.Size(83, 24)
        Me.btnUndo.StopChangeEvent = True
        Me.btnUndo.TabIndex = 89
        Me.btnUndo.Text = "Undo"
        Me.btnUndo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnUndo.TextIdent = ""
        Me.btnUndo.TransparentBackground = False
        Me.btnUndo.UnitNo = -1
        '
        'lblAnntClassName
        '
        Me.lblAnntClassName.BackColor = System.Drawing.Color.Transparent
        Me.lblAnntClassName.DataIdent = ""
        Me.lblAnntClassName.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.lblAnntClassName.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblAnntClassName.Location = New System.Drawing.Point(8, 216)
        Me.lblAnntClassName.Name = "lblAnntClassName"
        Me.lblAnntClassName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAnntClassName.RefreshWindow = Nothing
        Me.lblAnntClassName.Size = New System.Drawing.Size(97, 20)
        Me.lblAnntClassName.StopChangeEvent = True
        Me.lblAnntClassName.TabIndex = 28
        Me.lblAnntClassName.Text = "class"
        Me.lblAnntClassName.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAnntClassName.TextIdent = ""
        Me.lblAnntClassName.TransparentBackground = True
        Me.lblAnntClassName.UnitNo = -1
        '
        'rdoAnnotFill
        '
        Me.rdoAnnotFill.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoAnnotFill.AutoSize = True
        Me.rdoAnnotFill.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rdoAnnotFill.Image = CType(resources.GetObject("rdoAnnotFill.Image"), System.Drawing.Image)
        Me.rdoAnnotFill.Location = New System.Drawing.Point(137, 74)
        Me.rdoAnnotFill.Name = "rdoAnnotFill"
        Me.rdoAnnotFill.Size = New System.Drawing.Size(86, 86)
        Me.rdoAnnotFill.TabIndex = 26
        Me.rdoAnnotFill.TabStop = True
        Me.rdoAnnotFill.UseVisualStyleBackColor = True
        '
        'rdoAnnotEdit
        '
        Me.rdoAnnotEdit.Appearance = System.Windows.Forms.Appearance.Button
        Me.rdoAnnotEdit.AutoSize = True
        Me.rdoAnnotEdit.BackColor = System.Drawing.Color.SteelBlue
        Me.rdoAnnotEdit.Checked = True
        Me.rdoAnnotEdit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.rdoAnnotEdit.Image = CType(resources.GetObject("rdoAnnotEdit.Image"), System.Drawing.Image)
        Me.rdoAnnotEdit.Location = New System.Drawing.Point(33, 74)
        Me.rdoAnnotEdit.Name = "rdoAnnotEdit"
        Me.rdoAnnotEdit.Size = New System.Drawing.Size(86, 86)
        Me.rdoAnnotEdit.TabIndex = 25
        Me.rdoAnnotEdit.TabStop = True
        Me.rdoAnnotEdit.UseVisualStyleBackColor = False
        '
        'lblAnntClass
        '
        Me.lblAnntClass.BackColor = System.Drawing.Color.Transparent
        Me.lblAnntClass.DataIdent = ""
        Me.lblAnntClass.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.lblAnntClass.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblAnntClass.Location = New System.Drawing.Point(8, 195)
        Me.lblAnntClass.Name = "lblAnntClass"
        Me.lblAnntClass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAnntClass.RefreshWindow = Nothing
        Me.lblAnntClass.Size = New System.Drawing.Size(97, 20)
        Me.lblAnntClass.StopChangeEvent = True
        Me.lblAnntClass.TabIndex = 24
        Me.lblAnntClass.Text = "class"
        Me.lblAnntClass.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAnntClass.TextIdent = ""
        Me.lblAnntClass.TransparentBackground = True
        Me.lblAnntClass.UnitNo = -1
        '
        'labelAnnotExpress
        '
        Me.labelAnnotExpress.BackColor = System.Drawing.Color.Transparent
        Me.labelAnnotExpress.DataIdent = ""
        Me.labelAnnotExpress.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.labelAnnotExpress.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.labelAnnotExpress.Location = New System.Drawing.Point(58, 28)
        Me.labelAnnotExpress.Name = "labelAnnotExpress"
        Me.labelAnnotExpress.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.labelAnnotExpress.RefreshWindow = Nothing
        Me.labelAnnotExpress.Size = New System.Drawing.Size(219, 37)
        Me.labelAnnotExpress.StopChangeEvent = True
        Me.labelAnnotExpress.TabIndex = 14
        Me.labelAnnotExpress.Text = "Add: Left drag       Erase: Right drag"
        Me.labelAnnotExpress.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.labelAnnotExpress.TextIdent = ""
        Me.labelAnnotExpress.TransparentBackground = True
        Me.labelAnnotExpress.UnitNo = -1
        '
        'valAnnotClass
        '
        Me.valAnnotClass.AdjustMode = FZ_CustomControl.ARRAYSTYLE.NONE
        Me.valAnnotClass.BackColor = System.Drawing.Color.Transparent
        Me.valAnnotClass.DataIdent = ""
        Me.valAnnotClass.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.valAnnotClass.DecimalDigits = 0
        Me.valAnnotClass.Interval = 1
        Me.valAnnotClass.Location = New System.Drawing.Point(111, 190)
        Me.valAnnotClass.MaxValue = 3.0R
        Me.valAnnotClass.MinValue = 0.0R
        Me.valAnnotClass.Name = "valAnnotClass"
        Me.valAnnotClass.PushChange = 1.0R
        Me.valAnnotClass.PushMargin = 500
        Me.valAnnotClass.RefreshWindow = Me.imgMain
        Me.valAnnotClass.Size = New System.Drawing.Size(116, 25)
        Me.valAnnotClass.StopChangeEvent = True
        Me.valAnnotClass.TabIndex = 23
        Me.valAnnotClass.Text = "ValueSetControl1"
        Me.valAnnotClass.TextIdent = ""
        Me.valAnnotClass.TransparentBackground = True
        Me.valAnnotClass.UnitNo = -1
        Me.valAnnotClass.Value = 0.0R
        '
        'lblAnnotPenSize
        '
        Me.lblAnnotPenSize.BackColor = System.Drawing.Color.Transparent
        Me.lblAnnotPenSize.DataIdent = ""
        Me.lblAnnotPenSize.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.lblAnnotPenSize.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblAnnotPenSize.Location = New System.Drawing.Point(8, 171)
        Me.lblAnnotPenSize.Name = "lblAnnotPenSize"
        Me.lblAnnotPenSize.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAnnotPenSize.RefreshWindow = Nothing
        Me.lblAnnotPenSize.Size = New System.Drawing.Size(97, 20)
        Me.lblAnnotPenSize.StopChangeEvent = True
        Me.lblAnnotPenSize.TabIndex = 1
        Me.lblAnnotPenSize.Text = "Pen size"
        Me.lblAnnotPenSize.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAnnotPenSize.TextIdent = ""
        Me.lblAnnotPenSize.TransparentBackground = True
        Me.lblAnnotPenSize.UnitNo = -1
        '
        'valAnnotEditSize
        '
        Me.valAnnotEditSize.AdjustMode = FZ_CustomControl.ARRAYSTYLE.NONE
        Me.valAnnotEditSize.BackColor = System.Drawing.Color.Transparent
        Me.valAnnotEditSize.DataIdent = "penSize"
        Me.valAnnotEditSize.DataType = FZ_CustomControl.DATATYPE.REAL
        Me.valAnnotEditSize.DecimalDigits = 0
        Me.valAnnotEditSize.Interval = 1
        Me.valAnnotEditSize.Location = New System.Drawing.Point(111, 166)
        Me.valAnnotEditSize.MaxValue = 200.0R
        Me.valAnnotEditSize.MinValue = 10.0R
        Me.valAnnotEditSize.Name = "valAnnotEditSize"
        Me.valAnnotEditSize.PushChange = 5.0R
        Me.valAnnotEditSize.PushMargin = 500
        Me.valAnnotEditSize.RefreshWindow = Nothing
        Me.valAnnotEditSize.Size = New System.Drawing.Size(116, 25)
        Me.valAnnotEditSize.StopChangeEvent = True
        Me.valAnnotEditSize.TabIndex = 0
        Me.valAnnotEditSize.Text = "ValueSetControl1"
        Me.valAnnotEditSize.TextIdent = ""
        Me.valAnnotEditSize.TransparentBackground = True
        Me.valAnnotEditSize.UnitNo = -1
        Me.valAnnotEditSize.Value = 10.0R
        '
        'chkShowAnnotImg
        '
        Me.chkShowAnnotImg.AutoSize = True
        Me.chkShowAnnotImg.Checked = True
        Me.chkShowAnnotImg.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowAnnotImg.DataIdent = ""
        Me.chkShowAnnotImg.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.chkShowAnnotImg.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.chkShowAnnotImg.Location = New System.Drawing.Point(376, 629)
        Me.chkShowAnnotImg.Name = "chkShowAnnotImg"
        Me.chkShowAnnotImg.RefreshWindow = Nothing
        Me.chkShowAnnotImg.Size = New System.Drawing.Size(131, 18)
        Me.chkShowAnnotImg.TabIndex = 17
        Me.chkShowAnnotImg.Text = "Show annotation"
        Me.chkShowAnnotImg.TextIdent = ""
        Me.chkShowAnnotImg.UnitNo = -1
        Me.chkShowAnnotImg.UseVisualStyleBackColor = True
        Me.chkShowAnnotImg.ValueOff = 0
        Me.chkShowAnnotImg.ValueOn = 1
        '
        'tabFigureSet
        '
        Me.tabFigureSet.BackColor = System.Drawing.Color.Transparent
        Me.tabFigureSet.Controls.Add(Me.txtGuidance)
        Me.tabFigureSet.Controls.Add(Me.GroupPanelFigure)
        Me.tabFigureSet.Controls.Add(Me.imgMain)
        Me.tabFigureSet.Controls.Add(Me.ZoomMain)
        Me.tabFigureSet.Location = New System.Drawing.Point(4, 23)
        Me.tabFigureSet.Name = "tabFigureSet"
        Me.tabFigureSet.Size = New System.Drawing.Size(1016, 701)
        Me.tabFigureSet.TabIndex = 0
        Me.tabFigureSet.Text = "Region setting"
        Me.tabFigureSet.UseVisualStyleBackColor = True
        '
        'txtGuidance
        '
        Me.txtGuidance.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGuidance.DataIdent = ""
        Me.txtGuidance.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.txtGuidance.DoSubClass = False
        Me.txtGuidance.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtGuidance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGuidance.HideSelection = False
        Me.txtGuidance.Location = New System.Drawing.Point(3, 17)
        Me.txtGuidance.Multiline = True
        Me.txtGuidance.Name = "txtGuidance"
        Me.txtGuidance.ReadOnly = True
        Me.txtGuidance.RefreshWindow = Nothing
        Me.txtGuidance.ShortcutsEnabled = False
        Me.txtGuidance.Size = New System.Drawing.Size(357, 40)
        Me.txtGuidance.TabIndex = 78
        Me.txtGuidance.TextIdent = ""
        Me.txtGuidance.UnitNo = -1
        '
        'GroupPanelFigure
        '
        Me.GroupPanelFigure.Controls.Add(Me.figureset)
        Me.GroupPanelFigure.FrameColor = System.Drawing.Color.RoyalBlue
        Me.GroupPanelFigure.FrameWidth = 2
        Me.GroupPanelFigure.Location = New System.Drawing.Point(3, 63)
        Me.GroupPanelFigure.Name = "GroupPanelFigure"
        Me.GroupPanelFigure.Size = New System.Drawing.Size(359, 508)
        Me.GroupPanelFigure.TabIndex = 22
        Me.GroupPanelFigure.TextIdent = ""
        Me.GroupPanelFigure.TitleColor = System.Drawing.Color.Black
        Me.GroupPanelFigure.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.GroupPanelFigure.TitleText = "Measurment resion"
        Me.GroupPanelFigure.TransparentBackground = False
        '
        'figureset
        '
        Me.figureset.BackColor = System.Drawing.Color.Transparent
        Me.figureset.CautionMessage = ""
        Me.figureset.CautionMessageFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Bold)
        Me.figureset.CircleMode = 0
        Me.figureset.DataIdent = ""
        Me.figureset.DataIdentNum_Figure = 0
        Me.figureset.DataType = FZ_CustomControl.DATATYPE.REAL
        Me.figureset.DeleteDisable = False
        Me.figureset.ExclusionMode = True
        Me.figureset.FigureKind = 0
        Me.figureset.FigureMax = 8
        Me.figureset.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.figureset.ImageWindow = Me.imgMain
        Me.figureset.LineArrowMode = True
        Me.figureset.Location = New System.Drawing.Point(17, 22)
        Me.figureset.Name = "figureset"
        Me.figureset.NotOnlyFigureEnabled = False
        Me.figureset.OrNotEnabled = True
        Me.figureset.RefreshWindow = Nothing
        Me.figureset.SelectedIndex = 0
        Me.figureset.Size = New System.Drawing.Size(320, 420)
        Me.figureset.StopChangeEvent = True
        Me.figureset.TabIndex = 1
        Me.figureset.TextIdent = ""
        Me.figureset.TransparentBackground = True
        Me.figureset.UnitNo = -1
        '
        'ZoomMain
        '
        Me.ZoomMain.BackColor = System.Drawing.Color.Transparent
        Me.ZoomMain.DataIdent = ""
        Me.ZoomMain.DataType = FZ_CustomControl.DATATYPE.[INTEGER]
        Me.ZoomMain.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.ZoomMain.ImageWindow = Me.imgMain
        Me.ZoomMain.Location = New System.Drawing.Point(368, 499)
        Me.ZoomMain.Name = "ZoomMain"
        Me.ZoomMain.RefreshWindow = Nothing
        Me.ZoomMain.Size = New System.Drawing.Size(290, 130)
        Me.ZoomMain.StopChangeEvent = True
        Me.ZoomMain.TabIndex = 18
        Me.ZoomMain.TextIdent = ""
        Me.ZoomMain.TransparentBackground = True
        Me.ZoomMain.UnitNo = -1
        '
        'tcNormal
        '
        Me.tcNormal.Controls.Add(Me.tabFigureSet)
        Me.tcNormal.Controls.Add(Me.tabLoggingImages)
        Me.tcNormal.Controls.Add(Me.tabAnnotation)
        Me.tcNormal.Controls.Add(Me.tabTrainTest)
        Me.tcNormal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.tcNormal.Location = New System.Drawing.Point(0, 3)
        Me.tcNormal.Name = "tcNormal"
        Me.tcNormal.SelectedIndex = 0
        Me.tcNormal.Size = New System.Drawing.Size(1024, 728)
        Me.tcNormal.TabIndex = 1
        '
        'tsbNormal
        '
        Me.tsbNormal.ButtonImageDisabled = CType(resources.GetObject("tsbNormal.ButtonImageDisabled"), System.Drawing.Image)
        Me.tsbNormal.ButtonImageOFF = CType(resources.GetObject("tsbNormal.ButtonImageOFF"), System.Drawing.Image)
        Me.tsbNormal.ButtonImageON = CType(resources.GetObject("tsbNormal.ButtonImageON"), System.Drawing.Image)
        Me.tsbNormal.Location = New System.Drawing.Point(0, 0)
        Me.tsbNormal.Margin = New System.Windows.Forms.Padding(4)
        Me.tsbNormal.Name = "tsbNormal"
        Me.tsbNormal.Size = New System.Drawing.Size(1024, 40)
        Me.tsbNormal.TabControl = Nothing
        Me.tsbNormal.TabIndex = 0
        '
        'NormalForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1022, 743)
        Me.ControlBox = False
        Me.Controls.Add(Me.tcNormal)
        Me.Controls.Add(Me.tsbNormal)
        Me.Name = "NormalForm"
        Me.tabLoggingImages.ResumeLayout(False)
        Me.grpLoggingImage.ResumeLayout(False)
        Me.grpMeasure.ResumeLayout(False)
        Me.tabTrainTest.ResumeLayout(False)
        Me.tabTrainTest.PerformLayout()
        Me.grpNGImages.ResumeLayout(False)
        Me.PanelBasicSetting.ResumeLayout(False)
        Me.PanelBasicSetting.PerformLayout()
        Me.grpOKImages.ResumeLayout(False)
        Me.TrainTab.ResumeLayout(False)
        Me.TabBasic.ResumeLayout(False)
        Me.TabDetail0.ResumeLayout(False)
        Me.TabDetail0.PerformLayout()
        Me.panelDetailParam.ResumeLayout(False)
        Me.panelDetailParam.PerformLayout()
        Me.TabWindow.ResumeLayout(False)
        Me.panelWin.ResumeLayout(False)
        Me.panelWin.PerformLayout()
        Me.tabAnnotation.ResumeLayout(False)
        Me.tabAnnotation.PerformLayout()
        Me.grpPixelAnnotation.ResumeLayout(False)
        Me.grpPixelAnnotation.PerformLayout()
        Me.tabFigureSet.ResumeLayout(False)
        Me.tabFigureSet.PerformLayout()
        Me.GroupPanelFigure.ResumeLayout(False)
        Me.tcNormal.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
