Partial Public Class NormalForm
	Inherits ProcItemForm.ProcItemForm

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
        Me.lblNGCnt = New FZ_CustomControl.LabelEx()
        Me.btnLogImgFinish = New FZ_CustomControl.ImageButton()
        Me.grpLoggingImage = New FZ_CustomControl.GroupPanel()
        Me.btnCls7 = New FZ_CustomControl.ImageButton()
        Me.btnCls6 = New FZ_CustomControl.ImageButton()
        Me.btnCls5 = New FZ_CustomControl.ImageButton()
        Me.btnCls4 = New FZ_CustomControl.ImageButton()
        Me.btnCls3 = New FZ_CustomControl.ImageButton()
        Me.btnCls2 = New FZ_CustomControl.ImageButton()
        Me.btnCls1 = New FZ_CustomControl.ImageButton()
        Me.btnCls0 = New FZ_CustomControl.ImageButton()
        Me.btnDeleteLogImages = New FZ_CustomControl.ImageButton()
        Me.ImageFolderBrowser = New FZ_CustomControl.FolderBrowser()
        Me.rdoLoggingFiles = New FZ_CustomControl.RadioButtonEx()
        Me.rdoLoggingImages = New FZ_CustomControl.RadioButtonEx()
        Me.listLoggingImages = New System.Windows.Forms.ListBox()
        Me.tabTrainTest = New System.Windows.Forms.TabPage()
        Me.btnDeleteImages = New FZ_CustomControl.ImageButton()
        Me.grpNGImages = New FZ_CustomControl.GroupPanel()
        Me.btmDelNGimg = New FZ_CustomControl.ImageButton()
        Me.ListViewNGImages = New System.Windows.Forms.ListView()
        Me.ngColHead = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ngColTraintest = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ngColFilename = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ngColDefs = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ngColPredDefs = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.ngColDefKindMiss = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.gtDefKindScore = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.predDefKindScore = CType(New System.Windows.Forms.ColumnHeader(),System.Windows.Forms.ColumnHeader)
        Me.PanelBasicSetting = New System.Windows.Forms.Panel()
        Me.tmpFolderBrowser = New FZ_CustomControl.FolderBrowser()
        Me.chkTrainFrmUI = New FZ_CustomControl.CheckBoxEx()
        Me.lblTmpDir = New FZ_CustomControl.LabelEx()
        Me.btnCancel = New FZ_CustomControl.ImageButton()
        Me.btnOK = New FZ_CustomControl.ImageButton()
        Me.chkDispScoreImage = New FZ_CustomControl.CheckBoxEx()
        Me.TrainTab = New System.Windows.Forms.TabControl()
        Me.TabBasic = New System.Windows.Forms.TabPage()
        Me.btnDispResult = New FZ_CustomControl.ImageButton()
        Me.BtnActiveLearn = New FZ_CustomControl.ImageButton()
        Me.TabDetail0 = New System.Windows.Forms.TabPage()
        Me.chkTrainAllImages = New FZ_CustomControl.CheckBoxEx()
        Me.cmbReduction = New System.Windows.Forms.ComboBox()
        Me.panelDetailParam = New System.Windows.Forms.Panel()
        Me.chkBGYflip = New FZ_CustomControl.CheckBoxEx()
        Me.chkBGXflip = New FZ_CustomControl.CheckBoxEx()
        Me.lblBGflip = New FZ_CustomControl.LabelEx()
        Me.lblDefFlip = New FZ_CustomControl.LabelEx()
        Me.chkDefYflip = New FZ_CustomControl.CheckBoxEx()
        Me.valDefKindThresh = New FZ_CustomControl.ValueSetControl()
        Me.lblDefKindThresh = New FZ_CustomControl.LabelEx()
        Me.chkDefXflip = New FZ_CustomControl.CheckBoxEx()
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
        Me.skAnnotDefKindName = New FZ_CustomControl.SoftKeyboard()
        Me.lblAnntClassName = New FZ_CustomControl.LabelEx()
        Me.chkShowAnnotImg = New FZ_CustomControl.CheckBoxEx()
        Me.valAnnotClass = New FZ_CustomControl.ValueSetControl()
        Me.lblAnntClass = New FZ_CustomControl.LabelEx()
        Me.tabFigureSet = New System.Windows.Forms.TabPage()
        Me.txtGuidance = New FZ_CustomControl.TextBoxEx()
        Me.GroupPanelFigure = New FZ_CustomControl.GroupPanel()
        Me.figureset = New FZ_CustomControl.FigureSetControl()
        Me.ZoomMain = New FZ_CustomControl.ZoomBrowser()
        Me.tcNormal = New System.Windows.Forms.TabControl()
        Me.tsbNormal = New FZ_CustomControl.TabSwitchButtons()
        Me.tabLoggingImages.SuspendLayout
        Me.grpLoggingImage.SuspendLayout
        Me.tabTrainTest.SuspendLayout
        Me.grpNGImages.SuspendLayout
        Me.PanelBasicSetting.SuspendLayout
        Me.TrainTab.SuspendLayout
        Me.TabBasic.SuspendLayout
        Me.TabDetail0.SuspendLayout
        Me.panelDetailParam.SuspendLayout
        Me.TabWindow.SuspendLayout
        Me.panelWin.SuspendLayout
        Me.tabAnnotation.SuspendLayout
        Me.tabFigureSet.SuspendLayout
        Me.GroupPanelFigure.SuspendLayout
        Me.tcNormal.SuspendLayout
        Me.SuspendLayout
        '
        'cbColorSpecification
        '
        Me.cbColorSpecification.DataIdent = ""
        Me.cbColorSpecification.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.cbColorSpecification.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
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
        Me.LabelEx3.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.LabelEx3.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.LabelEx3.Location = New System.Drawing.Point(30, 437)
        Me.LabelEx3.Name = "LabelEx3"
        Me.LabelEx3.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx3.RefreshWindow = Nothing
        Me.LabelEx3.Size = New System.Drawing.Size(200, 17)
        Me.LabelEx3.StopChangeEvent = true
        Me.LabelEx3.TabIndex = 2
        Me.LabelEx3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx3.TextIdent = ""
        Me.LabelEx3.TransparentBackground = true
        Me.LabelEx3.UnitNo = -1
        '
        'rdoColorIN
        '
        Me.rdoColorIN.Checked = true
        Me.rdoColorIN.DataIdent = ""
        Me.rdoColorIN.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.rdoColorIN.Location = New System.Drawing.Point(35, 469)
        Me.rdoColorIN.Name = "rdoColorIN"
        Me.rdoColorIN.RefreshWindow = Me.imgMain
        Me.rdoColorIN.Size = New System.Drawing.Size(78, 21)
        Me.rdoColorIN.TabIndex = 3
        Me.rdoColorIN.TabStop = true
        Me.rdoColorIN.Text = "Color IN "
        Me.rdoColorIN.TextIdent = ""
        Me.rdoColorIN.TransparentBackground = true
        Me.rdoColorIN.UnitNo = -1
        Me.rdoColorIN.Value = 0
        '
        'imgMain
        '
        Me.imgMain.BackColor = System.Drawing.Color.Black
        Me.imgMain.DrawColor = System.Drawing.Color.Green
        Me.imgMain.DrawWidth = 2
        Me.imgMain.FrameColor = System.Drawing.Color.LightBlue
        Me.imgMain.FrameVisible = false
        Me.imgMain.FrameWidth = CType(2,UInteger)
        Me.imgMain.Image = Nothing
        Me.imgMain.ImageGraphic = Nothing
        Me.imgMain.Location = New System.Drawing.Point(368, 5)
        Me.imgMain.magnification = 1
        Me.imgMain.Margin = New System.Windows.Forms.Padding(5)
        Me.imgMain.Name = "imgMain"
        Me.imgMain.origin = New System.Drawing.Point(0, 0)
        Me.imgMain.Size = New System.Drawing.Size(640, 480)
        Me.imgMain.subNo = 0
        Me.imgMain.TabIndex = 17
        Me.imgMain.throughDisp = false
        Me.imgMain.TransparentBackground = true
        Me.imgMain.unitNo = -1
        Me.imgMain.ZoomPosX = 0
        Me.imgMain.ZoomPosY = 0
        Me.imgMain.ZoomRate = 100
        '
        'rdoColorOUT
        '
        Me.rdoColorOUT.DataIdent = ""
        Me.rdoColorOUT.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.rdoColorOUT.Location = New System.Drawing.Point(148, 469)
        Me.rdoColorOUT.Name = "rdoColorOUT"
        Me.rdoColorOUT.RefreshWindow = Me.imgMain
        Me.rdoColorOUT.Size = New System.Drawing.Size(92, 21)
        Me.rdoColorOUT.TabIndex = 4
        Me.rdoColorOUT.Text = "Color OUT"
        Me.rdoColorOUT.TextIdent = ""
        Me.rdoColorOUT.TransparentBackground = true
        Me.rdoColorOUT.UnitNo = -1
        Me.rdoColorOUT.Value = 1
        '
        'tabLoggingImages
        '
        Me.tabLoggingImages.BackColor = System.Drawing.Color.Transparent
        Me.tabLoggingImages.Controls.Add(Me.lblNGCnt)
        Me.tabLoggingImages.Controls.Add(Me.btnLogImgFinish)
        Me.tabLoggingImages.Controls.Add(Me.grpLoggingImage)
        Me.tabLoggingImages.Location = New System.Drawing.Point(4, 23)
        Me.tabLoggingImages.Name = "tabLoggingImages"
        Me.tabLoggingImages.Size = New System.Drawing.Size(1016, 701)
        Me.tabLoggingImages.TabIndex = 3
        Me.tabLoggingImages.Tag = ""
        Me.tabLoggingImages.Text = "LoggingImages"
        Me.tabLoggingImages.UseVisualStyleBackColor = true
        '
        'lblNGCnt
        '
        Me.lblNGCnt.BackColor = System.Drawing.Color.Transparent
        Me.lblNGCnt.DataIdent = ""
        Me.lblNGCnt.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblNGCnt.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.lblNGCnt.Location = New System.Drawing.Point(12, 618)
        Me.lblNGCnt.Name = "lblNGCnt"
        Me.lblNGCnt.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblNGCnt.RefreshWindow = Nothing
        Me.lblNGCnt.Size = New System.Drawing.Size(170, 21)
        Me.lblNGCnt.StopChangeEvent = true
        Me.lblNGCnt.TabIndex = 68
        Me.lblNGCnt.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNGCnt.TextIdent = ""
        Me.lblNGCnt.TransparentBackground = true
        Me.lblNGCnt.UnitNo = -1
        '
        'btnLogImgFinish
        '
        Me.btnLogImgFinish.BorderColor = System.Drawing.Color.Black
        Me.btnLogImgFinish.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMAL
        Me.btnLogImgFinish.DataIdent = ""
        Me.btnLogImgFinish.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnLogImgFinish.DropDownMenu = Nothing
        Me.btnLogImgFinish.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.btnLogImgFinish.Icon = Nothing
        Me.btnLogImgFinish.IconDisabled = Nothing
        Me.btnLogImgFinish.ImageDisabled = Nothing
        Me.btnLogImgFinish.ImageEnabledOFF = Nothing
        Me.btnLogImgFinish.ImageEnabledON = Nothing
        Me.btnLogImgFinish.Location = New System.Drawing.Point(683, 499)
        Me.btnLogImgFinish.Name = "btnLogImgFinish"
        Me.btnLogImgFinish.RefreshWindow = Nothing
        Me.btnLogImgFinish.Size = New System.Drawing.Size(306, 113)
        Me.btnLogImgFinish.StopChangeEvent = true
        Me.btnLogImgFinish.TabIndex = 71
        Me.btnLogImgFinish.Text = "Finish"
        Me.btnLogImgFinish.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnLogImgFinish.TextIdent = ""
        Me.btnLogImgFinish.TransparentBackground = true
        Me.btnLogImgFinish.UnitNo = -1
        '
        'grpLoggingImage
        '
        Me.grpLoggingImage.Controls.Add(Me.btnCls7)
        Me.grpLoggingImage.Controls.Add(Me.btnCls6)
        Me.grpLoggingImage.Controls.Add(Me.btnCls5)
        Me.grpLoggingImage.Controls.Add(Me.btnCls4)
        Me.grpLoggingImage.Controls.Add(Me.btnCls3)
        Me.grpLoggingImage.Controls.Add(Me.btnCls2)
        Me.grpLoggingImage.Controls.Add(Me.btnCls1)
        Me.grpLoggingImage.Controls.Add(Me.btnCls0)
        Me.grpLoggingImage.Controls.Add(Me.btnDeleteLogImages)
        Me.grpLoggingImage.Controls.Add(Me.ImageFolderBrowser)
        Me.grpLoggingImage.Controls.Add(Me.rdoLoggingFiles)
        Me.grpLoggingImage.Controls.Add(Me.rdoLoggingImages)
        Me.grpLoggingImage.Controls.Add(Me.listLoggingImages)
        Me.grpLoggingImage.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpLoggingImage.FrameWidth = 2
        Me.grpLoggingImage.Location = New System.Drawing.Point(3, 63)
        Me.grpLoggingImage.Name = "grpLoggingImage"
        Me.grpLoggingImage.Size = New System.Drawing.Size(364, 549)
        Me.grpLoggingImage.TabIndex = 67
        Me.grpLoggingImage.TextIdent = ""
        Me.grpLoggingImage.TitleColor = System.Drawing.Color.Black
        Me.grpLoggingImage.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.grpLoggingImage.TitleText = "Logging images"
        Me.grpLoggingImage.TransparentBackground = false
        '
        'btnCls7
        '
        Me.btnCls7.BackColor = System.Drawing.Color.Transparent
        Me.btnCls7.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnCls7.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMAL
        Me.btnCls7.DataIdent = ""
        Me.btnCls7.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnCls7.DropDownMenu = Nothing
        Me.btnCls7.Enabled = false
        Me.btnCls7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.btnCls7.Icon = Nothing
        Me.btnCls7.IconDisabled = Nothing
        Me.btnCls7.ImageDisabled = Nothing
        Me.btnCls7.ImageEnabledOFF = Nothing
        Me.btnCls7.ImageEnabledON = Nothing
        Me.btnCls7.Location = New System.Drawing.Point(186, 472)
        Me.btnCls7.Name = "btnCls7"
        Me.btnCls7.RefreshWindow = Nothing
        Me.btnCls7.Size = New System.Drawing.Size(53, 40)
        Me.btnCls7.StopChangeEvent = true
        Me.btnCls7.TabIndex = 105
        Me.btnCls7.Text = "cls7"
        Me.btnCls7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCls7.TextIdent = ""
        Me.btnCls7.TransparentBackground = true
        Me.btnCls7.UnitNo = -1
        Me.btnCls7.Visible = false
        '
        'btnCls6
        '
        Me.btnCls6.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(128,Byte),Integer), CType(CType(128,Byte),Integer))
        Me.btnCls6.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMAL
        Me.btnCls6.DataIdent = ""
        Me.btnCls6.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnCls6.DropDownMenu = Nothing
        Me.btnCls6.Enabled = false
        Me.btnCls6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.btnCls6.Icon = Nothing
        Me.btnCls6.IconDisabled = Nothing
        Me.btnCls6.ImageDisabled = Nothing
        Me.btnCls6.ImageEnabledOFF = Nothing
        Me.btnCls6.ImageEnabledON = Nothing
        Me.btnCls6.Location = New System.Drawing.Point(127, 472)
        Me.btnCls6.Name = "btnCls6"
        Me.btnCls6.RefreshWindow = Nothing
        Me.btnCls6.Size = New System.Drawing.Size(53, 40)
        Me.btnCls6.StopChangeEvent = true
        Me.btnCls6.TabIndex = 104
        Me.btnCls6.Text = "cls6"
        Me.btnCls6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCls6.TextIdent = ""
        Me.btnCls6.TransparentBackground = true
        Me.btnCls6.UnitNo = -1
        Me.btnCls6.Visible = false
        '
        'btnCls5
        '
        Me.btnCls5.BorderColor = System.Drawing.Color.Magenta
        Me.btnCls5.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMAL
        Me.btnCls5.DataIdent = ""
        Me.btnCls5.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnCls5.DropDownMenu = Nothing
        Me.btnCls5.Enabled = false
        Me.btnCls5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.btnCls5.Icon = Nothing
        Me.btnCls5.IconDisabled = Nothing
        Me.btnCls5.ImageDisabled = Nothing
        Me.btnCls5.ImageEnabledOFF = Nothing
        Me.btnCls5.ImageEnabledON = Nothing
        Me.btnCls5.Location = New System.Drawing.Point(68, 472)
        Me.btnCls5.Name = "btnCls5"
        Me.btnCls5.RefreshWindow = Nothing
        Me.btnCls5.Size = New System.Drawing.Size(53, 40)
        Me.btnCls5.StopChangeEvent = true
        Me.btnCls5.TabIndex = 103
        Me.btnCls5.Text = "cls5"
        Me.btnCls5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCls5.TextIdent = ""
        Me.btnCls5.TransparentBackground = true
        Me.btnCls5.UnitNo = -1
        Me.btnCls5.Visible = false
        '
        'btnCls4
        '
        Me.btnCls4.BorderColor = System.Drawing.Color.Aqua
        Me.btnCls4.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMAL
        Me.btnCls4.DataIdent = ""
        Me.btnCls4.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnCls4.DropDownMenu = Nothing
        Me.btnCls4.Enabled = false
        Me.btnCls4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.btnCls4.Icon = Nothing
        Me.btnCls4.IconDisabled = Nothing
        Me.btnCls4.ImageDisabled = Nothing
        Me.btnCls4.ImageEnabledOFF = Nothing
        Me.btnCls4.ImageEnabledON = Nothing
        Me.btnCls4.Location = New System.Drawing.Point(9, 472)
        Me.btnCls4.Name = "btnCls4"
        Me.btnCls4.RefreshWindow = Nothing
        Me.btnCls4.Size = New System.Drawing.Size(53, 40)
        Me.btnCls4.StopChangeEvent = true
        Me.btnCls4.TabIndex = 102
        Me.btnCls4.Text = "cls4"
        Me.btnCls4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCls4.TextIdent = ""
        Me.btnCls4.TransparentBackground = true
        Me.btnCls4.UnitNo = -1
        Me.btnCls4.Visible = false
        '
        'btnCls3
        '
        Me.btnCls3.BorderColor = System.Drawing.Color.FromArgb(CType(CType(200,Byte),Integer), CType(CType(200,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.btnCls3.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMAL
        Me.btnCls3.DataIdent = ""
        Me.btnCls3.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnCls3.DropDownMenu = Nothing
        Me.btnCls3.Enabled = false
        Me.btnCls3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.btnCls3.Icon = Nothing
        Me.btnCls3.IconDisabled = Nothing
        Me.btnCls3.ImageDisabled = Nothing
        Me.btnCls3.ImageEnabledOFF = Nothing
        Me.btnCls3.ImageEnabledON = Nothing
        Me.btnCls3.Location = New System.Drawing.Point(186, 426)
        Me.btnCls3.Name = "btnCls3"
        Me.btnCls3.RefreshWindow = Nothing
        Me.btnCls3.Size = New System.Drawing.Size(53, 40)
        Me.btnCls3.StopChangeEvent = true
        Me.btnCls3.TabIndex = 101
        Me.btnCls3.Text = "cls3"
        Me.btnCls3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCls3.TextIdent = ""
        Me.btnCls3.TransparentBackground = true
        Me.btnCls3.UnitNo = -1
        Me.btnCls3.Visible = false
        '
        'btnCls2
        '
        Me.btnCls2.BorderColor = System.Drawing.Color.Blue
        Me.btnCls2.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMAL
        Me.btnCls2.DataIdent = ""
        Me.btnCls2.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnCls2.DropDownMenu = Nothing
        Me.btnCls2.Enabled = false
        Me.btnCls2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.btnCls2.Icon = Nothing
        Me.btnCls2.IconDisabled = Nothing
        Me.btnCls2.ImageDisabled = Nothing
        Me.btnCls2.ImageEnabledOFF = Nothing
        Me.btnCls2.ImageEnabledON = Nothing
        Me.btnCls2.Location = New System.Drawing.Point(127, 426)
        Me.btnCls2.Name = "btnCls2"
        Me.btnCls2.RefreshWindow = Nothing
        Me.btnCls2.Size = New System.Drawing.Size(53, 40)
        Me.btnCls2.StopChangeEvent = true
        Me.btnCls2.TabIndex = 100
        Me.btnCls2.Text = "non"
        Me.btnCls2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCls2.TextIdent = ""
        Me.btnCls2.TransparentBackground = true
        Me.btnCls2.UnitNo = -1
        '
        'btnCls1
        '
        Me.btnCls1.BorderColor = System.Drawing.Color.Red
        Me.btnCls1.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMAL
        Me.btnCls1.DataIdent = ""
        Me.btnCls1.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnCls1.DropDownMenu = Nothing
        Me.btnCls1.Enabled = false
        Me.btnCls1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.btnCls1.Icon = Nothing
        Me.btnCls1.IconDisabled = Nothing
        Me.btnCls1.ImageDisabled = Nothing
        Me.btnCls1.ImageEnabledOFF = Nothing
        Me.btnCls1.ImageEnabledON = Nothing
        Me.btnCls1.Location = New System.Drawing.Point(68, 426)
        Me.btnCls1.Name = "btnCls1"
        Me.btnCls1.RefreshWindow = Nothing
        Me.btnCls1.Size = New System.Drawing.Size(53, 40)
        Me.btnCls1.StopChangeEvent = true
        Me.btnCls1.TabIndex = 99
        Me.btnCls1.Text = "NG"
        Me.btnCls1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCls1.TextIdent = ""
        Me.btnCls1.TransparentBackground = true
        Me.btnCls1.UnitNo = -1
        '
        'btnCls0
        '
        Me.btnCls0.BackColor = System.Drawing.Color.Transparent
        Me.btnCls0.BorderColor = System.Drawing.Color.Lime
        Me.btnCls0.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMAL
        Me.btnCls0.DataIdent = ""
        Me.btnCls0.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnCls0.DropDownMenu = Nothing
        Me.btnCls0.Enabled = false
        Me.btnCls0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.btnCls0.Icon = Nothing
        Me.btnCls0.IconDisabled = Nothing
        Me.btnCls0.ImageDisabled = Nothing
        Me.btnCls0.ImageEnabledOFF = Nothing
        Me.btnCls0.ImageEnabledON = Nothing
        Me.btnCls0.Location = New System.Drawing.Point(9, 426)
        Me.btnCls0.Name = "btnCls0"
        Me.btnCls0.RefreshWindow = Nothing
        Me.btnCls0.Size = New System.Drawing.Size(53, 40)
        Me.btnCls0.StopChangeEvent = true
        Me.btnCls0.TabIndex = 98
        Me.btnCls0.Text = "OK"
        Me.btnCls0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCls0.TextIdent = ""
        Me.btnCls0.TransparentBackground = true
        Me.btnCls0.UnitNo = -1
        '
        'btnDeleteLogImages
        '
        Me.btnDeleteLogImages.BorderColor = System.Drawing.Color.Empty
        Me.btnDeleteLogImages.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMAL
        Me.btnDeleteLogImages.DataIdent = ""
        Me.btnDeleteLogImages.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnDeleteLogImages.DropDownMenu = Nothing
        Me.btnDeleteLogImages.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.btnDeleteLogImages.Icon = Nothing
        Me.btnDeleteLogImages.IconDisabled = Nothing
        Me.btnDeleteLogImages.ImageDisabled = Nothing
        Me.btnDeleteLogImages.ImageEnabledOFF = Nothing
        Me.btnDeleteLogImages.ImageEnabledON = Nothing
        Me.btnDeleteLogImages.Location = New System.Drawing.Point(9, 516)
        Me.btnDeleteLogImages.Name = "btnDeleteLogImages"
        Me.btnDeleteLogImages.RefreshWindow = Nothing
        Me.btnDeleteLogImages.Size = New System.Drawing.Size(170, 25)
        Me.btnDeleteLogImages.StopChangeEvent = true
        Me.btnDeleteLogImages.TabIndex = 97
        Me.btnDeleteLogImages.Text = "delete images"
        Me.btnDeleteLogImages.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDeleteLogImages.TextIdent = ""
        Me.btnDeleteLogImages.TransparentBackground = false
        Me.btnDeleteLogImages.UnitNo = -1
        '
        'ImageFolderBrowser
        '
        Me.ImageFolderBrowser.ConnectionSelectEnable = false
        Me.ImageFolderBrowser.DataIdent = ""
        Me.ImageFolderBrowser.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.ImageFolderBrowser.ExSupportFolder = New String() {"RAMDisk"}
        Me.ImageFolderBrowser.FolderName = ""
        Me.ImageFolderBrowser.IsImageFolder = true
        Me.ImageFolderBrowser.IsLocalPC = true
        Me.ImageFolderBrowser.IsMemFolder = true
        Me.ImageFolderBrowser.IsUSBMemory = true
        Me.ImageFolderBrowser.Location = New System.Drawing.Point(9, 50)
        Me.ImageFolderBrowser.Name = "ImageFolderBrowser"
        Me.ImageFolderBrowser.PathTypesToDisplay = FZ_CustomControl.NodeFilter.Files
        Me.ImageFolderBrowser.RefreshWindow = Nothing
        Me.ImageFolderBrowser.RootFolder = ".\"
        Me.ImageFolderBrowser.ShowQuickAccess = true
        Me.ImageFolderBrowser.Size = New System.Drawing.Size(347, 20)
        Me.ImageFolderBrowser.StopChangeEvent = true
        Me.ImageFolderBrowser.TabIndex = 69
        Me.ImageFolderBrowser.Text = "FolderBrowser1"
        Me.ImageFolderBrowser.TextIdent = ""
        Me.ImageFolderBrowser.TransparentBackground = true
        Me.ImageFolderBrowser.UnitNo = -1
        Me.ImageFolderBrowser.VisibleNewFolder = true
        Me.ImageFolderBrowser.ZeroPaddingIgnored = true
        '
        'rdoLoggingFiles
        '
        Me.rdoLoggingFiles.Checked = true
        Me.rdoLoggingFiles.DataIdent = "useLogFiles"
        Me.rdoLoggingFiles.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.rdoLoggingFiles.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.rdoLoggingFiles.Location = New System.Drawing.Point(185, 24)
        Me.rdoLoggingFiles.Name = "rdoLoggingFiles"
        Me.rdoLoggingFiles.RefreshWindow = Nothing
        Me.rdoLoggingFiles.Size = New System.Drawing.Size(164, 18)
        Me.rdoLoggingFiles.TabIndex = 70
        Me.rdoLoggingFiles.TabStop = true
        Me.rdoLoggingFiles.Text = "Logging file"
        Me.rdoLoggingFiles.TextIdent = ""
        Me.rdoLoggingFiles.TransparentBackground = true
        Me.rdoLoggingFiles.UnitNo = -1
        Me.rdoLoggingFiles.Value = 1
        '
        'rdoLoggingImages
        '
        Me.rdoLoggingImages.DataIdent = "useLogFiles"
        Me.rdoLoggingImages.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.rdoLoggingImages.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.rdoLoggingImages.Location = New System.Drawing.Point(9, 24)
        Me.rdoLoggingImages.Name = "rdoLoggingImages"
        Me.rdoLoggingImages.RefreshWindow = Nothing
        Me.rdoLoggingImages.Size = New System.Drawing.Size(170, 18)
        Me.rdoLoggingImages.TabIndex = 69
        Me.rdoLoggingImages.Text = "Logging image"
        Me.rdoLoggingImages.TextIdent = ""
        Me.rdoLoggingImages.TransparentBackground = true
        Me.rdoLoggingImages.UnitNo = -1
        Me.rdoLoggingImages.Value = 0
        '
        'listLoggingImages
        '
        Me.listLoggingImages.FormattingEnabled = true
        Me.listLoggingImages.Location = New System.Drawing.Point(9, 76)
        Me.listLoggingImages.Name = "listLoggingImages"
        Me.listLoggingImages.Size = New System.Drawing.Size(347, 316)
        Me.listLoggingImages.TabIndex = 63
        '
        'tabTrainTest
        '
        Me.tabTrainTest.BackColor = System.Drawing.Color.Transparent
        Me.tabTrainTest.Controls.Add(Me.btnDeleteImages)
        Me.tabTrainTest.Controls.Add(Me.grpNGImages)
        Me.tabTrainTest.Controls.Add(Me.PanelBasicSetting)
        Me.tabTrainTest.Controls.Add(Me.btnCancel)
        Me.tabTrainTest.Controls.Add(Me.btnOK)
        Me.tabTrainTest.Controls.Add(Me.chkDispScoreImage)
        Me.tabTrainTest.Controls.Add(Me.TrainTab)
        Me.tabTrainTest.Location = New System.Drawing.Point(4, 23)
        Me.tabTrainTest.Name = "tabTrainTest"
        Me.tabTrainTest.Size = New System.Drawing.Size(1016, 701)
        Me.tabTrainTest.TabIndex = 1
        Me.tabTrainTest.Tag = ""
        Me.tabTrainTest.Text = "Learning"
        Me.tabTrainTest.UseVisualStyleBackColor = true
        '
        'btnDeleteImages
        '
        Me.btnDeleteImages.BorderColor = System.Drawing.Color.Empty
        Me.btnDeleteImages.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMAL
        Me.btnDeleteImages.DataIdent = ""
        Me.btnDeleteImages.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnDeleteImages.DropDownMenu = Nothing
        Me.btnDeleteImages.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.btnDeleteImages.Icon = Nothing
        Me.btnDeleteImages.IconDisabled = Nothing
        Me.btnDeleteImages.ImageDisabled = Nothing
        Me.btnDeleteImages.ImageEnabledOFF = Nothing
        Me.btnDeleteImages.ImageEnabledON = Nothing
        Me.btnDeleteImages.Location = New System.Drawing.Point(9, 629)
        Me.btnDeleteImages.Name = "btnDeleteImages"
        Me.btnDeleteImages.RefreshWindow = Nothing
        Me.btnDeleteImages.Size = New System.Drawing.Size(175, 25)
        Me.btnDeleteImages.StopChangeEvent = true
        Me.btnDeleteImages.TabIndex = 96
        Me.btnDeleteImages.Text = "delete images"
        Me.btnDeleteImages.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDeleteImages.TextIdent = ""
        Me.btnDeleteImages.TransparentBackground = false
        Me.btnDeleteImages.UnitNo = -1
        '
        'grpNGImages
        '
        Me.grpNGImages.Controls.Add(Me.btmDelNGimg)
        Me.grpNGImages.Controls.Add(Me.ListViewNGImages)
        Me.grpNGImages.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpNGImages.FrameWidth = 2
        Me.grpNGImages.Location = New System.Drawing.Point(3, 63)
        Me.grpNGImages.Name = "grpNGImages"
        Me.grpNGImages.Size = New System.Drawing.Size(364, 523)
        Me.grpNGImages.TabIndex = 93
        Me.grpNGImages.TextIdent = ""
        Me.grpNGImages.TitleColor = System.Drawing.Color.Black
        Me.grpNGImages.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.grpNGImages.TitleText = "NG Images"
        Me.grpNGImages.TransparentBackground = false
        '
        'btmDelNGimg
        '
        Me.btmDelNGimg.BorderColor = System.Drawing.Color.Empty
        Me.btmDelNGimg.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMAL
        Me.btmDelNGimg.DataIdent = ""
        Me.btmDelNGimg.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btmDelNGimg.DropDownMenu = Nothing
        Me.btmDelNGimg.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.btmDelNGimg.Icon = Nothing
        Me.btmDelNGimg.IconDisabled = Nothing
        Me.btmDelNGimg.ImageDisabled = Nothing
        Me.btmDelNGimg.ImageEnabledOFF = Nothing
        Me.btmDelNGimg.ImageEnabledON = Nothing
        Me.btmDelNGimg.Location = New System.Drawing.Point(6, 486)
        Me.btmDelNGimg.Name = "btmDelNGimg"
        Me.btmDelNGimg.RefreshWindow = Nothing
        Me.btmDelNGimg.Size = New System.Drawing.Size(350, 24)
        Me.btmDelNGimg.StopChangeEvent = true
        Me.btmDelNGimg.TabIndex = 92
        Me.btmDelNGimg.Text = "to Log"
        Me.btmDelNGimg.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btmDelNGimg.TextIdent = ""
        Me.btmDelNGimg.TransparentBackground = false
        Me.btmDelNGimg.UnitNo = -1
        Me.btmDelNGimg.Visible = false
        '
        'ListViewNGImages
        '
        Me.ListViewNGImages.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ngColHead, Me.ngColTraintest, Me.ngColFilename, Me.ngColDefs, Me.ngColPredDefs, Me.ngColDefKindMiss, Me.gtDefKindScore, Me.predDefKindScore})
        Me.ListViewNGImages.FullRowSelect = true
        Me.ListViewNGImages.GridLines = true
        Me.ListViewNGImages.HideSelection = false
        Me.ListViewNGImages.Location = New System.Drawing.Point(6, 25)
        Me.ListViewNGImages.Name = "ListViewNGImages"
        Me.ListViewNGImages.Size = New System.Drawing.Size(350, 455)
        Me.ListViewNGImages.TabIndex = 0
        Me.ListViewNGImages.UseCompatibleStateImageBehavior = false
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
        'gtDefKindScore
        '
        Me.gtDefKindScore.Text = ""
        Me.gtDefKindScore.Width = 90
        '
        'predDefKindScore
        '
        Me.predDefKindScore.Text = ""
        Me.predDefKindScore.Width = 90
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
        Me.PanelBasicSetting.Visible = false
        '
        'tmpFolderBrowser
        '
        Me.tmpFolderBrowser.ConnectionSelectEnable = false
        Me.tmpFolderBrowser.DataIdent = "tmpDirPath"
        Me.tmpFolderBrowser.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.tmpFolderBrowser.ExSupportFolder = New String() {"RAMDisk"}
        Me.tmpFolderBrowser.FolderName = ""
        Me.tmpFolderBrowser.IsImageFolder = true
        Me.tmpFolderBrowser.IsLocalPC = true
        Me.tmpFolderBrowser.IsMemFolder = true
        Me.tmpFolderBrowser.IsUSBMemory = true
        Me.tmpFolderBrowser.Location = New System.Drawing.Point(66, 3)
        Me.tmpFolderBrowser.Name = "tmpFolderBrowser"
        Me.tmpFolderBrowser.PathTypesToDisplay = FZ_CustomControl.NodeFilter.Files
        Me.tmpFolderBrowser.RefreshWindow = Nothing
        Me.tmpFolderBrowser.RootFolder = ".\"
        Me.tmpFolderBrowser.ShowQuickAccess = true
        Me.tmpFolderBrowser.Size = New System.Drawing.Size(235, 20)
        Me.tmpFolderBrowser.StopChangeEvent = true
        Me.tmpFolderBrowser.TabIndex = 64
        Me.tmpFolderBrowser.Text = "FolderBrowser1"
        Me.tmpFolderBrowser.TextIdent = ""
        Me.tmpFolderBrowser.TransparentBackground = true
        Me.tmpFolderBrowser.UnitNo = -1
        Me.tmpFolderBrowser.VisibleNewFolder = true
        '
        'chkTrainFrmUI
        '
        Me.chkTrainFrmUI.AutoSize = true
        Me.chkTrainFrmUI.DataIdent = "startLearnProcFrmmUI"
        Me.chkTrainFrmUI.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.chkTrainFrmUI.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.chkTrainFrmUI.Location = New System.Drawing.Point(37, 26)
        Me.chkTrainFrmUI.Name = "chkTrainFrmUI"
        Me.chkTrainFrmUI.RefreshWindow = Nothing
        Me.chkTrainFrmUI.Size = New System.Drawing.Size(173, 18)
        Me.chkTrainFrmUI.TabIndex = 76
        Me.chkTrainFrmUI.Text = "Learning on remote PC"
        Me.chkTrainFrmUI.TextIdent = ""
        Me.chkTrainFrmUI.UnitNo = -1
        Me.chkTrainFrmUI.UseVisualStyleBackColor = true
        Me.chkTrainFrmUI.ValueOff = 0
        Me.chkTrainFrmUI.ValueOn = 1
        '
        'lblTmpDir
        '
        Me.lblTmpDir.BackColor = System.Drawing.Color.Transparent
        Me.lblTmpDir.DataIdent = ""
        Me.lblTmpDir.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblTmpDir.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.lblTmpDir.Location = New System.Drawing.Point(3, 3)
        Me.lblTmpDir.Name = "lblTmpDir"
        Me.lblTmpDir.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTmpDir.RefreshWindow = Nothing
        Me.lblTmpDir.Size = New System.Drawing.Size(80, 20)
        Me.lblTmpDir.StopChangeEvent = true
        Me.lblTmpDir.TabIndex = 65
        Me.lblTmpDir.Text = "Tmp dir."
        Me.lblTmpDir.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTmpDir.TextIdent = ""
        Me.lblTmpDir.TransparentBackground = true
        Me.lblTmpDir.UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel.BorderColor = System.Drawing.Color.Black
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMAL
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = Nothing
        Me.btnCancel.ImageEnabledOFF = Nothing
        Me.btnCancel.ImageEnabledON = Nothing
        Me.btnCancel.Location = New System.Drawing.Point(645, 661)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(174, 37)
        Me.btnCancel.StopChangeEvent = true
        Me.btnCancel.TabIndex = 76
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = false
        Me.btnCancel.UnitNo = -1
        Me.btnCancel.Visible = false
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.Transparent
        Me.btnOK.BorderColor = System.Drawing.Color.Black
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMAL
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = Nothing
        Me.btnOK.ImageEnabledOFF = Nothing
        Me.btnOK.ImageEnabledON = Nothing
        Me.btnOK.Location = New System.Drawing.Point(825, 661)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(174, 37)
        Me.btnOK.StopChangeEvent = true
        Me.btnOK.TabIndex = 75
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = false
        Me.btnOK.UnitNo = -1
        '
        'chkDispScoreImage
        '
        Me.chkDispScoreImage.AutoSize = true
        Me.chkDispScoreImage.Checked = true
        Me.chkDispScoreImage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDispScoreImage.DataIdent = ""
        Me.chkDispScoreImage.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.chkDispScoreImage.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.chkDispScoreImage.Location = New System.Drawing.Point(376, 629)
        Me.chkDispScoreImage.Name = "chkDispScoreImage"
        Me.chkDispScoreImage.RefreshWindow = Nothing
        Me.chkDispScoreImage.Size = New System.Drawing.Size(145, 18)
        Me.chkDispScoreImage.TabIndex = 73
        Me.chkDispScoreImage.Text = "Show segmentation"
        Me.chkDispScoreImage.TextIdent = ""
        Me.chkDispScoreImage.UnitNo = -1
        Me.chkDispScoreImage.UseVisualStyleBackColor = true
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
        Me.TabBasic.UseVisualStyleBackColor = true
        '
        'btnDispResult
        '
        Me.btnDispResult.BorderColor = System.Drawing.Color.Empty
        Me.btnDispResult.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMAL
        Me.btnDispResult.DataIdent = ""
        Me.btnDispResult.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnDispResult.DropDownMenu = Nothing
        Me.btnDispResult.Enabled = false
        Me.btnDispResult.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.btnDispResult.Icon = Nothing
        Me.btnDispResult.IconDisabled = Nothing
        Me.btnDispResult.ImageDisabled = Nothing
        Me.btnDispResult.ImageEnabledOFF = Nothing
        Me.btnDispResult.ImageEnabledON = Nothing
        Me.btnDispResult.Location = New System.Drawing.Point(9, 101)
        Me.btnDispResult.Name = "btnDispResult"
        Me.btnDispResult.RefreshWindow = Nothing
        Me.btnDispResult.Size = New System.Drawing.Size(306, 29)
        Me.btnDispResult.StopChangeEvent = true
        Me.btnDispResult.TabIndex = 76
        Me.btnDispResult.Text = "Show result"
        Me.btnDispResult.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDispResult.TextIdent = ""
        Me.btnDispResult.TransparentBackground = true
        Me.btnDispResult.UnitNo = -1
        '
        'BtnActiveLearn
        '
        Me.BtnActiveLearn.BorderColor = System.Drawing.Color.Black
        Me.BtnActiveLearn.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMAL
        Me.BtnActiveLearn.DataIdent = ""
        Me.BtnActiveLearn.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.BtnActiveLearn.DropDownMenu = Nothing
        Me.BtnActiveLearn.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.BtnActiveLearn.Icon = Nothing
        Me.BtnActiveLearn.IconDisabled = Nothing
        Me.BtnActiveLearn.ImageDisabled = Nothing
        Me.BtnActiveLearn.ImageEnabledOFF = Nothing
        Me.BtnActiveLearn.ImageEnabledON = Nothing
        Me.BtnActiveLearn.Location = New System.Drawing.Point(9, 4)
        Me.BtnActiveLearn.Name = "BtnActiveLearn"
        Me.BtnActiveLearn.RefreshWindow = Nothing
        Me.BtnActiveLearn.Size = New System.Drawing.Size(306, 95)
        Me.BtnActiveLearn.StopChangeEvent = true
        Me.BtnActiveLearn.TabIndex = 75
        Me.BtnActiveLearn.Text = "Learning"
        Me.BtnActiveLearn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnActiveLearn.TextIdent = ""
        Me.BtnActiveLearn.TransparentBackground = true
        Me.BtnActiveLearn.UnitNo = -1
        '
        'TabDetail0
        '
        Me.TabDetail0.Controls.Add(Me.chkTrainAllImages)
        Me.TabDetail0.Controls.Add(Me.cmbReduction)
        Me.TabDetail0.Controls.Add(Me.panelDetailParam)
        Me.TabDetail0.Location = New System.Drawing.Point(4, 22)
        Me.TabDetail0.Name = "TabDetail0"
        Me.TabDetail0.Size = New System.Drawing.Size(326, 134)
        Me.TabDetail0.TabIndex = 2
        Me.TabDetail0.UseVisualStyleBackColor = true
        '
        'chkTrainAllImages
        '
        Me.chkTrainAllImages.AutoSize = true
        Me.chkTrainAllImages.DataIdent = "trainAllImages"
        Me.chkTrainAllImages.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.chkTrainAllImages.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.chkTrainAllImages.Location = New System.Drawing.Point(4, 32)
        Me.chkTrainAllImages.Name = "chkTrainAllImages"
        Me.chkTrainAllImages.RefreshWindow = Nothing
        Me.chkTrainAllImages.Size = New System.Drawing.Size(138, 18)
        Me.chkTrainAllImages.TabIndex = 85
        Me.chkTrainAllImages.Text = "Train all images"
        Me.chkTrainAllImages.TextIdent = ""
        Me.chkTrainAllImages.UnitNo = -1
        Me.chkTrainAllImages.UseVisualStyleBackColor = true
        Me.chkTrainAllImages.ValueOff = 0
        Me.chkTrainAllImages.ValueOn = 1
        '
        'cmbReduction
        '
        Me.cmbReduction.FormattingEnabled = true
        Me.cmbReduction.Items.AddRange(New Object() {"Auto(128x128)", "Auto(64x64)", "Auto(256x256)", "1/8", "1/4"})
        Me.cmbReduction.Location = New System.Drawing.Point(4, 6)
        Me.cmbReduction.Name = "cmbReduction"
        Me.cmbReduction.Size = New System.Drawing.Size(308, 21)
        Me.cmbReduction.TabIndex = 79
        '
        'panelDetailParam
        '
        Me.panelDetailParam.BackColor = System.Drawing.Color.LightGray
        Me.panelDetailParam.Controls.Add(Me.chkBGYflip)
        Me.panelDetailParam.Controls.Add(Me.chkBGXflip)
        Me.panelDetailParam.Controls.Add(Me.lblBGflip)
        Me.panelDetailParam.Controls.Add(Me.lblDefFlip)
        Me.panelDetailParam.Controls.Add(Me.chkDefYflip)
        Me.panelDetailParam.Controls.Add(Me.valDefKindThresh)
        Me.panelDetailParam.Controls.Add(Me.lblDefKindThresh)
        Me.panelDetailParam.Controls.Add(Me.chkDefXflip)
        Me.panelDetailParam.Location = New System.Drawing.Point(3, 54)
        Me.panelDetailParam.Name = "panelDetailParam"
        Me.panelDetailParam.Size = New System.Drawing.Size(318, 79)
        Me.panelDetailParam.TabIndex = 74
        Me.panelDetailParam.Visible = false
        '
        'chkBGYflip
        '
        Me.chkBGYflip.AutoSize = true
        Me.chkBGYflip.DataIdent = "aug_param_Yflip"
        Me.chkBGYflip.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.chkBGYflip.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.chkBGYflip.Location = New System.Drawing.Point(230, 25)
        Me.chkBGYflip.Name = "chkBGYflip"
        Me.chkBGYflip.RefreshWindow = Nothing
        Me.chkBGYflip.Size = New System.Drawing.Size(89, 18)
        Me.chkBGYflip.TabIndex = 67
        Me.chkBGYflip.Text = "Vertical "
        Me.chkBGYflip.TextIdent = ""
        Me.chkBGYflip.UnitNo = -1
        Me.chkBGYflip.UseVisualStyleBackColor = true
        Me.chkBGYflip.ValueOff = 0
        Me.chkBGYflip.ValueOn = 1
        '
        'chkBGXflip
        '
        Me.chkBGXflip.AutoSize = true
        Me.chkBGXflip.DataIdent = "aug_param_Xflip"
        Me.chkBGXflip.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.chkBGXflip.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.chkBGXflip.Location = New System.Drawing.Point(137, 24)
        Me.chkBGXflip.Name = "chkBGXflip"
        Me.chkBGXflip.RefreshWindow = Nothing
        Me.chkBGXflip.Size = New System.Drawing.Size(103, 18)
        Me.chkBGXflip.TabIndex = 66
        Me.chkBGXflip.Text = "Horizontal "
        Me.chkBGXflip.TextIdent = ""
        Me.chkBGXflip.UnitNo = -1
        Me.chkBGXflip.UseVisualStyleBackColor = true
        Me.chkBGXflip.ValueOff = 0
        Me.chkBGXflip.ValueOn = 1
        '
        'lblBGflip
        '
        Me.lblBGflip.BackColor = System.Drawing.Color.Transparent
        Me.lblBGflip.DataIdent = ""
        Me.lblBGflip.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblBGflip.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.lblBGflip.Location = New System.Drawing.Point(4, 26)
        Me.lblBGflip.Name = "lblBGflip"
        Me.lblBGflip.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblBGflip.RefreshWindow = Nothing
        Me.lblBGflip.Size = New System.Drawing.Size(100, 20)
        Me.lblBGflip.StopChangeEvent = true
        Me.lblBGflip.TabIndex = 68
        Me.lblBGflip.Text = "BG flip"
        Me.lblBGflip.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblBGflip.TextIdent = ""
        Me.lblBGflip.TransparentBackground = true
        Me.lblBGflip.UnitNo = -1
        '
        'lblDefFlip
        '
        Me.lblDefFlip.BackColor = System.Drawing.Color.Transparent
        Me.lblDefFlip.DataIdent = ""
        Me.lblDefFlip.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblDefFlip.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.lblDefFlip.Location = New System.Drawing.Point(3, 3)
        Me.lblDefFlip.Name = "lblDefFlip"
        Me.lblDefFlip.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDefFlip.RefreshWindow = Nothing
        Me.lblDefFlip.Size = New System.Drawing.Size(101, 20)
        Me.lblDefFlip.StopChangeEvent = true
        Me.lblDefFlip.TabIndex = 27
        Me.lblDefFlip.Text = "Defect filip"
        Me.lblDefFlip.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDefFlip.TextIdent = ""
        Me.lblDefFlip.TransparentBackground = true
        Me.lblDefFlip.UnitNo = -1
        Me.lblDefFlip.Visible = false
        '
        'chkDefYflip
        '
        Me.chkDefYflip.AutoSize = true
        Me.chkDefYflip.DataIdent = "aug_param_def_Yflip"
        Me.chkDefYflip.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.chkDefYflip.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.chkDefYflip.Location = New System.Drawing.Point(230, 3)
        Me.chkDefYflip.Name = "chkDefYflip"
        Me.chkDefYflip.RefreshWindow = Nothing
        Me.chkDefYflip.Size = New System.Drawing.Size(33, 18)
        Me.chkDefYflip.TabIndex = 26
        Me.chkDefYflip.Text = "V"
        Me.chkDefYflip.TextIdent = ""
        Me.chkDefYflip.UnitNo = -1
        Me.chkDefYflip.UseVisualStyleBackColor = true
        Me.chkDefYflip.ValueOff = 0
        Me.chkDefYflip.ValueOn = 1
        '
        'valDefKindThresh
        '
        Me.valDefKindThresh.AdjustMode = FZ_CustomControl.ARRAYSTYLE.SYSTEM
        Me.valDefKindThresh.BackColor = System.Drawing.Color.Transparent
        Me.valDefKindThresh.DataIdent = "activeLearnDefKindDWAThresh"
        Me.valDefKindThresh.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.valDefKindThresh.DecimalDigits = 3
        Me.valDefKindThresh.Interval = 1
        Me.valDefKindThresh.Location = New System.Drawing.Point(192, 48)
        Me.valDefKindThresh.MaxValue = 1
        Me.valDefKindThresh.MinValue = 0
        Me.valDefKindThresh.Name = "valDefKindThresh"
        Me.valDefKindThresh.PushChange = 0.1R
        Me.valDefKindThresh.PushMargin = 500
        Me.valDefKindThresh.RefreshWindow = Nothing
        Me.valDefKindThresh.Size = New System.Drawing.Size(123, 25)
        Me.valDefKindThresh.StopChangeEvent = true
        Me.valDefKindThresh.TabIndex = 84
        Me.valDefKindThresh.Text = "ValueSetControl1"
        Me.valDefKindThresh.TextIdent = ""
        Me.valDefKindThresh.TransparentBackground = true
        Me.valDefKindThresh.UnitNo = -1
        Me.valDefKindThresh.Value = 1
        '
        'lblDefKindThresh
        '
        Me.lblDefKindThresh.BackColor = System.Drawing.Color.Transparent
        Me.lblDefKindThresh.DataIdent = ""
        Me.lblDefKindThresh.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblDefKindThresh.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.lblDefKindThresh.Location = New System.Drawing.Point(2, 50)
        Me.lblDefKindThresh.Name = "lblDefKindThresh"
        Me.lblDefKindThresh.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDefKindThresh.RefreshWindow = Nothing
        Me.lblDefKindThresh.Size = New System.Drawing.Size(190, 20)
        Me.lblDefKindThresh.StopChangeEvent = true
        Me.lblDefKindThresh.TabIndex = 83
        Me.lblDefKindThresh.Text = "target accuracy "
        Me.lblDefKindThresh.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDefKindThresh.TextIdent = ""
        Me.lblDefKindThresh.TransparentBackground = true
        Me.lblDefKindThresh.UnitNo = -1
        '
        'chkDefXflip
        '
        Me.chkDefXflip.AutoSize = true
        Me.chkDefXflip.DataIdent = "aug_param_def_Xflip"
        Me.chkDefXflip.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.chkDefXflip.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.chkDefXflip.Location = New System.Drawing.Point(137, 3)
        Me.chkDefXflip.Name = "chkDefXflip"
        Me.chkDefXflip.RefreshWindow = Nothing
        Me.chkDefXflip.Size = New System.Drawing.Size(33, 18)
        Me.chkDefXflip.TabIndex = 25
        Me.chkDefXflip.Text = "H"
        Me.chkDefXflip.TextIdent = ""
        Me.chkDefXflip.UnitNo = -1
        Me.chkDefXflip.UseVisualStyleBackColor = true
        Me.chkDefXflip.ValueOff = 0
        Me.chkDefXflip.ValueOn = 1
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
        Me.TabWindow.UseVisualStyleBackColor = true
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
        Me.panelWin.Visible = false
        '
        'lblSplY
        '
        Me.lblSplY.BackColor = System.Drawing.Color.Transparent
        Me.lblSplY.DataIdent = ""
        Me.lblSplY.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblSplY.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.lblSplY.Location = New System.Drawing.Point(195, 101)
        Me.lblSplY.Name = "lblSplY"
        Me.lblSplY.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSplY.RefreshWindow = Nothing
        Me.lblSplY.Size = New System.Drawing.Size(11, 20)
        Me.lblSplY.StopChangeEvent = true
        Me.lblSplY.TabIndex = 78
        Me.lblSplY.Text = "Y"
        Me.lblSplY.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSplY.TextIdent = ""
        Me.lblSplY.TransparentBackground = true
        Me.lblSplY.UnitNo = -1
        '
        'chkTrainWnd
        '
        Me.chkTrainWnd.AutoSize = true
        Me.chkTrainWnd.Checked = true
        Me.chkTrainWnd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTrainWnd.DataIdent = "setWinsizeAuto"
        Me.chkTrainWnd.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.chkTrainWnd.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.chkTrainWnd.Location = New System.Drawing.Point(264, 1)
        Me.chkTrainWnd.Name = "chkTrainWnd"
        Me.chkTrainWnd.RefreshWindow = Nothing
        Me.chkTrainWnd.Size = New System.Drawing.Size(54, 18)
        Me.chkTrainWnd.TabIndex = 67
        Me.chkTrainWnd.Text = "Auto"
        Me.chkTrainWnd.TextIdent = ""
        Me.chkTrainWnd.UnitNo = -1
        Me.chkTrainWnd.UseVisualStyleBackColor = true
        Me.chkTrainWnd.ValueOff = 0
        Me.chkTrainWnd.ValueOn = 1
        '
        'valSplY
        '
        Me.valSplY.AdjustMode = FZ_CustomControl.ARRAYSTYLE.SYSTEM
        Me.valSplY.BackColor = System.Drawing.Color.Transparent
        Me.valSplY.DataIdent = "inspectResolutionY"
        Me.valSplY.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.valSplY.DecimalDigits = 0
        Me.valSplY.Enabled = false
        Me.valSplY.Interval = 16
        Me.valSplY.Location = New System.Drawing.Point(213, 96)
        Me.valSplY.MaxValue = 128
        Me.valSplY.MinValue = 16
        Me.valSplY.Name = "valSplY"
        Me.valSplY.PushChange = 16R
        Me.valSplY.PushMargin = 500
        Me.valSplY.RefreshWindow = Me.imgMain
        Me.valSplY.Size = New System.Drawing.Size(105, 25)
        Me.valSplY.StopChangeEvent = true
        Me.valSplY.TabIndex = 77
        Me.valSplY.Text = "ValueSetControl2"
        Me.valSplY.TextIdent = ""
        Me.valSplY.TransparentBackground = true
        Me.valSplY.UnitNo = -1
        Me.valSplY.Value = 32
        '
        'LabelEx5
        '
        Me.LabelEx5.BackColor = System.Drawing.Color.Transparent
        Me.LabelEx5.DataIdent = ""
        Me.LabelEx5.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.LabelEx5.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.LabelEx5.Location = New System.Drawing.Point(168, 24)
        Me.LabelEx5.Name = "LabelEx5"
        Me.LabelEx5.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx5.RefreshWindow = Nothing
        Me.LabelEx5.Size = New System.Drawing.Size(47, 20)
        Me.LabelEx5.StopChangeEvent = true
        Me.LabelEx5.TabIndex = 31
        Me.LabelEx5.Text = "Height"
        Me.LabelEx5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx5.TextIdent = ""
        Me.LabelEx5.TransparentBackground = true
        Me.LabelEx5.UnitNo = -1
        '
        'lblSplX
        '
        Me.lblSplX.BackColor = System.Drawing.Color.Transparent
        Me.lblSplX.DataIdent = ""
        Me.lblSplX.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblSplX.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.lblSplX.Location = New System.Drawing.Point(59, 101)
        Me.lblSplX.Name = "lblSplX"
        Me.lblSplX.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSplX.RefreshWindow = Nothing
        Me.lblSplX.Size = New System.Drawing.Size(10, 20)
        Me.lblSplX.StopChangeEvent = true
        Me.lblSplX.TabIndex = 76
        Me.lblSplX.Text = "X"
        Me.lblSplX.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSplX.TextIdent = ""
        Me.lblSplX.TransparentBackground = true
        Me.lblSplX.UnitNo = -1
        '
        'lblWin
        '
        Me.lblWin.BackColor = System.Drawing.Color.Transparent
        Me.lblWin.DataIdent = ""
        Me.lblWin.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblWin.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.lblWin.Location = New System.Drawing.Point(5, 2)
        Me.lblWin.Name = "lblWin"
        Me.lblWin.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblWin.RefreshWindow = Nothing
        Me.lblWin.Size = New System.Drawing.Size(162, 20)
        Me.lblWin.StopChangeEvent = true
        Me.lblWin.TabIndex = 27
        Me.lblWin.Text = "Window size :"
        Me.lblWin.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblWin.TextIdent = ""
        Me.lblWin.TransparentBackground = true
        Me.lblWin.UnitNo = -1
        '
        'valSplX
        '
        Me.valSplX.AdjustMode = FZ_CustomControl.ARRAYSTYLE.SYSTEM
        Me.valSplX.BackColor = System.Drawing.Color.Transparent
        Me.valSplX.DataIdent = "inspectResolutionX"
        Me.valSplX.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.valSplX.DecimalDigits = 0
        Me.valSplX.Enabled = false
        Me.valSplX.Interval = 16
        Me.valSplX.Location = New System.Drawing.Point(78, 97)
        Me.valSplX.MaxValue = 128
        Me.valSplX.MinValue = 16
        Me.valSplX.Name = "valSplX"
        Me.valSplX.PushChange = 16R
        Me.valSplX.PushMargin = 500
        Me.valSplX.RefreshWindow = Me.imgMain
        Me.valSplX.Size = New System.Drawing.Size(105, 25)
        Me.valSplX.StopChangeEvent = true
        Me.valSplX.TabIndex = 75
        Me.valSplX.Text = "ValueSetControl2"
        Me.valSplX.TextIdent = ""
        Me.valSplX.TransparentBackground = true
        Me.valSplX.UnitNo = -1
        Me.valSplX.Value = 32
        '
        'valwinH
        '
        Me.valwinH.AdjustMode = FZ_CustomControl.ARRAYSTYLE.SYSTEM
        Me.valwinH.BackColor = System.Drawing.Color.Transparent
        Me.valwinH.DataIdent = "winH"
        Me.valwinH.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.valwinH.DecimalDigits = 0
        Me.valwinH.Enabled = false
        Me.valwinH.Interval = 32
        Me.valwinH.Location = New System.Drawing.Point(214, 19)
        Me.valwinH.MaxValue = 99999
        Me.valwinH.MinValue = 32
        Me.valwinH.Name = "valwinH"
        Me.valwinH.PushChange = 32R
        Me.valwinH.PushMargin = 500
        Me.valwinH.RefreshWindow = Nothing
        Me.valwinH.Size = New System.Drawing.Size(105, 25)
        Me.valwinH.StopChangeEvent = true
        Me.valwinH.TabIndex = 30
        Me.valwinH.Text = "ValueSetControl2"
        Me.valwinH.TextIdent = ""
        Me.valwinH.TransparentBackground = true
        Me.valwinH.UnitNo = -1
        Me.valwinH.Value = 32
        '
        'lblInspect
        '
        Me.lblInspect.BackColor = System.Drawing.Color.Transparent
        Me.lblInspect.DataIdent = ""
        Me.lblInspect.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblInspect.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.lblInspect.Location = New System.Drawing.Point(5, 99)
        Me.lblInspect.Name = "lblInspect"
        Me.lblInspect.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblInspect.RefreshWindow = Nothing
        Me.lblInspect.Size = New System.Drawing.Size(50, 20)
        Me.lblInspect.StopChangeEvent = true
        Me.lblInspect.TabIndex = 74
        Me.lblInspect.Text = "inspect"
        Me.lblInspect.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblInspect.TextIdent = ""
        Me.lblInspect.TransparentBackground = true
        Me.lblInspect.UnitNo = -1
        '
        'lblWinW
        '
        Me.lblWinW.BackColor = System.Drawing.Color.Transparent
        Me.lblWinW.DataIdent = ""
        Me.lblWinW.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblWinW.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.lblWinW.Location = New System.Drawing.Point(13, 24)
        Me.lblWinW.Name = "lblWinW"
        Me.lblWinW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblWinW.RefreshWindow = Nothing
        Me.lblWinW.Size = New System.Drawing.Size(47, 20)
        Me.lblWinW.StopChangeEvent = true
        Me.lblWinW.TabIndex = 29
        Me.lblWinW.Text = "Width"
        Me.lblWinW.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblWinW.TextIdent = ""
        Me.lblWinW.TransparentBackground = true
        Me.lblWinW.UnitNo = -1
        '
        'labeResBG
        '
        Me.labeResBG.BackColor = System.Drawing.Color.Transparent
        Me.labeResBG.DataIdent = ""
        Me.labeResBG.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.labeResBG.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.labeResBG.Location = New System.Drawing.Point(5, 75)
        Me.labeResBG.Name = "labeResBG"
        Me.labeResBG.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.labeResBG.RefreshWindow = Nothing
        Me.labeResBG.Size = New System.Drawing.Size(50, 20)
        Me.labeResBG.StopChangeEvent = true
        Me.labeResBG.TabIndex = 69
        Me.labeResBG.Text = "B.G."
        Me.labeResBG.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.labeResBG.TextIdent = ""
        Me.labeResBG.TransparentBackground = true
        Me.labeResBG.UnitNo = -1
        '
        'valWinW
        '
        Me.valWinW.AdjustMode = FZ_CustomControl.ARRAYSTYLE.SYSTEM
        Me.valWinW.BackColor = System.Drawing.Color.Transparent
        Me.valWinW.DataIdent = "winW"
        Me.valWinW.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.valWinW.DecimalDigits = 0
        Me.valWinW.Enabled = false
        Me.valWinW.Interval = 32
        Me.valWinW.Location = New System.Drawing.Point(59, 19)
        Me.valWinW.MaxValue = 99999
        Me.valWinW.MinValue = 32
        Me.valWinW.Name = "valWinW"
        Me.valWinW.PushChange = 32R
        Me.valWinW.PushMargin = 500
        Me.valWinW.RefreshWindow = Nothing
        Me.valWinW.Size = New System.Drawing.Size(105, 25)
        Me.valWinW.StopChangeEvent = true
        Me.valWinW.TabIndex = 28
        Me.valWinW.Text = "ValueSetControl2"
        Me.valWinW.TextIdent = ""
        Me.valWinW.TransparentBackground = true
        Me.valWinW.UnitNo = -1
        Me.valWinW.Value = 32
        '
        'lblSplDef
        '
        Me.lblSplDef.BackColor = System.Drawing.Color.Transparent
        Me.lblSplDef.DataIdent = ""
        Me.lblSplDef.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblSplDef.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.lblSplDef.Location = New System.Drawing.Point(5, 49)
        Me.lblSplDef.Name = "lblSplDef"
        Me.lblSplDef.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSplDef.RefreshWindow = Nothing
        Me.lblSplDef.Size = New System.Drawing.Size(50, 20)
        Me.lblSplDef.StopChangeEvent = true
        Me.lblSplDef.TabIndex = 68
        Me.lblSplDef.Text = "defect"
        Me.lblSplDef.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSplDef.TextIdent = ""
        Me.lblSplDef.TransparentBackground = true
        Me.lblSplDef.UnitNo = -1
        '
        'valSplNGX
        '
        Me.valSplNGX.AdjustMode = FZ_CustomControl.ARRAYSTYLE.SYSTEM
        Me.valSplNGX.BackColor = System.Drawing.Color.Transparent
        Me.valSplNGX.DataIdent = "trainNGResolutionX"
        Me.valSplNGX.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.valSplNGX.DecimalDigits = 0
        Me.valSplNGX.Enabled = false
        Me.valSplNGX.Interval = 4
        Me.valSplNGX.Location = New System.Drawing.Point(78, 44)
        Me.valSplNGX.MaxValue = 128
        Me.valSplNGX.MinValue = 4
        Me.valSplNGX.Name = "valSplNGX"
        Me.valSplNGX.PushChange = 4R
        Me.valSplNGX.PushMargin = 500
        Me.valSplNGX.RefreshWindow = Nothing
        Me.valSplNGX.Size = New System.Drawing.Size(105, 25)
        Me.valSplNGX.StopChangeEvent = true
        Me.valSplNGX.TabIndex = 32
        Me.valSplNGX.Text = "ValueSetControl2"
        Me.valSplNGX.TextIdent = ""
        Me.valSplNGX.TransparentBackground = true
        Me.valSplNGX.UnitNo = -1
        Me.valSplNGX.Value = 32
        '
        'lblSplOKX
        '
        Me.lblSplOKX.BackColor = System.Drawing.Color.Transparent
        Me.lblSplOKX.DataIdent = ""
        Me.lblSplOKX.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblSplOKX.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.lblSplOKX.Location = New System.Drawing.Point(59, 76)
        Me.lblSplOKX.Name = "lblSplOKX"
        Me.lblSplOKX.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSplOKX.RefreshWindow = Nothing
        Me.lblSplOKX.Size = New System.Drawing.Size(12, 20)
        Me.lblSplOKX.StopChangeEvent = true
        Me.lblSplOKX.TabIndex = 38
        Me.lblSplOKX.Text = "X"
        Me.lblSplOKX.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSplOKX.TextIdent = ""
        Me.lblSplOKX.TransparentBackground = true
        Me.lblSplOKX.UnitNo = -1
        '
        'lblSplNGX
        '
        Me.lblSplNGX.BackColor = System.Drawing.Color.Transparent
        Me.lblSplNGX.DataIdent = ""
        Me.lblSplNGX.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblSplNGX.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.lblSplNGX.Location = New System.Drawing.Point(59, 49)
        Me.lblSplNGX.Name = "lblSplNGX"
        Me.lblSplNGX.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSplNGX.RefreshWindow = Nothing
        Me.lblSplNGX.Size = New System.Drawing.Size(18, 20)
        Me.lblSplNGX.StopChangeEvent = true
        Me.lblSplNGX.TabIndex = 33
        Me.lblSplNGX.Text = "X"
        Me.lblSplNGX.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSplNGX.TextIdent = ""
        Me.lblSplNGX.TransparentBackground = true
        Me.lblSplNGX.UnitNo = -1
        '
        'valSplOKX
        '
        Me.valSplOKX.AdjustMode = FZ_CustomControl.ARRAYSTYLE.SYSTEM
        Me.valSplOKX.BackColor = System.Drawing.Color.Transparent
        Me.valSplOKX.DataIdent = "trainOKResolutionX"
        Me.valSplOKX.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.valSplOKX.DecimalDigits = 0
        Me.valSplOKX.Enabled = false
        Me.valSplOKX.Interval = 8
        Me.valSplOKX.Location = New System.Drawing.Point(78, 70)
        Me.valSplOKX.MaxValue = 128
        Me.valSplOKX.MinValue = 8
        Me.valSplOKX.Name = "valSplOKX"
        Me.valSplOKX.PushChange = 8R
        Me.valSplOKX.PushMargin = 500
        Me.valSplOKX.RefreshWindow = Nothing
        Me.valSplOKX.Size = New System.Drawing.Size(105, 25)
        Me.valSplOKX.StopChangeEvent = true
        Me.valSplOKX.TabIndex = 37
        Me.valSplOKX.Text = "ValueSetControl2"
        Me.valSplOKX.TextIdent = ""
        Me.valSplOKX.TransparentBackground = true
        Me.valSplOKX.UnitNo = -1
        Me.valSplOKX.Value = 32
        '
        'valSplOKY
        '
        Me.valSplOKY.AdjustMode = FZ_CustomControl.ARRAYSTYLE.SYSTEM
        Me.valSplOKY.BackColor = System.Drawing.Color.Transparent
        Me.valSplOKY.DataIdent = "trainOKResolutionY"
        Me.valSplOKY.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.valSplOKY.DecimalDigits = 0
        Me.valSplOKY.Enabled = false
        Me.valSplOKY.Interval = 8
        Me.valSplOKY.Location = New System.Drawing.Point(213, 70)
        Me.valSplOKY.MaxValue = 128
        Me.valSplOKY.MinValue = 8
        Me.valSplOKY.Name = "valSplOKY"
        Me.valSplOKY.PushChange = 8R
        Me.valSplOKY.PushMargin = 500
        Me.valSplOKY.RefreshWindow = Nothing
        Me.valSplOKY.Size = New System.Drawing.Size(105, 25)
        Me.valSplOKY.StopChangeEvent = true
        Me.valSplOKY.TabIndex = 39
        Me.valSplOKY.Text = "ValueSetControl2"
        Me.valSplOKY.TextIdent = ""
        Me.valSplOKY.TransparentBackground = true
        Me.valSplOKY.UnitNo = -1
        Me.valSplOKY.Value = 32
        '
        'valSplNGY
        '
        Me.valSplNGY.AdjustMode = FZ_CustomControl.ARRAYSTYLE.SYSTEM
        Me.valSplNGY.BackColor = System.Drawing.Color.Transparent
        Me.valSplNGY.DataIdent = "trainNGResolutionY"
        Me.valSplNGY.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.valSplNGY.DecimalDigits = 0
        Me.valSplNGY.Enabled = false
        Me.valSplNGY.Interval = 4
        Me.valSplNGY.Location = New System.Drawing.Point(213, 45)
        Me.valSplNGY.MaxValue = 128
        Me.valSplNGY.MinValue = 4
        Me.valSplNGY.Name = "valSplNGY"
        Me.valSplNGY.PushChange = 4R
        Me.valSplNGY.PushMargin = 500
        Me.valSplNGY.RefreshWindow = Nothing
        Me.valSplNGY.Size = New System.Drawing.Size(105, 25)
        Me.valSplNGY.StopChangeEvent = true
        Me.valSplNGY.TabIndex = 34
        Me.valSplNGY.Text = "ValueSetControl2"
        Me.valSplNGY.TextIdent = ""
        Me.valSplNGY.TransparentBackground = true
        Me.valSplNGY.UnitNo = -1
        Me.valSplNGY.Value = 32
        '
        'lblSplNGY
        '
        Me.lblSplNGY.BackColor = System.Drawing.Color.Transparent
        Me.lblSplNGY.DataIdent = ""
        Me.lblSplNGY.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblSplNGY.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.lblSplNGY.Location = New System.Drawing.Point(195, 48)
        Me.lblSplNGY.Name = "lblSplNGY"
        Me.lblSplNGY.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSplNGY.RefreshWindow = Nothing
        Me.lblSplNGY.Size = New System.Drawing.Size(18, 20)
        Me.lblSplNGY.StopChangeEvent = true
        Me.lblSplNGY.TabIndex = 35
        Me.lblSplNGY.Text = "Y"
        Me.lblSplNGY.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSplNGY.TextIdent = ""
        Me.lblSplNGY.TransparentBackground = true
        Me.lblSplNGY.UnitNo = -1
        '
        'lblSplOKY
        '
        Me.lblSplOKY.BackColor = System.Drawing.Color.Transparent
        Me.lblSplOKY.DataIdent = ""
        Me.lblSplOKY.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblSplOKY.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.lblSplOKY.Location = New System.Drawing.Point(195, 75)
        Me.lblSplOKY.Name = "lblSplOKY"
        Me.lblSplOKY.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSplOKY.RefreshWindow = Nothing
        Me.lblSplOKY.Size = New System.Drawing.Size(18, 20)
        Me.lblSplOKY.StopChangeEvent = true
        Me.lblSplOKY.TabIndex = 40
        Me.lblSplOKY.Text = "Y"
        Me.lblSplOKY.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSplOKY.TextIdent = ""
        Me.lblSplOKY.TransparentBackground = true
        Me.lblSplOKY.UnitNo = -1
        '
        'panelWindParam
        '
        Me.panelWindParam.Location = New System.Drawing.Point(6, 7)
        Me.panelWindParam.Name = "panelWindParam"
        Me.panelWindParam.Size = New System.Drawing.Size(314, 169)
        Me.panelWindParam.TabIndex = 74
        Me.panelWindParam.Visible = false
        '
        'tabAnnotation
        '
        Me.tabAnnotation.Controls.Add(Me.btnAnnotFinish)
        Me.tabAnnotation.Controls.Add(Me.skAnnotDefKindName)
        Me.tabAnnotation.Controls.Add(Me.lblAnntClassName)
        Me.tabAnnotation.Controls.Add(Me.chkShowAnnotImg)
        Me.tabAnnotation.Controls.Add(Me.valAnnotClass)
        Me.tabAnnotation.Controls.Add(Me.lblAnntClass)
        Me.tabAnnotation.Location = New System.Drawing.Point(4, 23)
        Me.tabAnnotation.Name = "tabAnnotation"
        Me.tabAnnotation.Size = New System.Drawing.Size(1016, 701)
        Me.tabAnnotation.TabIndex = 6
        Me.tabAnnotation.Text = "Annotation"
        Me.tabAnnotation.UseVisualStyleBackColor = true
        '
        'btnAnnotFinish
        '
        Me.btnAnnotFinish.BorderColor = System.Drawing.Color.Black
        Me.btnAnnotFinish.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMAL
        Me.btnAnnotFinish.DataIdent = ""
        Me.btnAnnotFinish.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnAnnotFinish.DropDownMenu = Nothing
        Me.btnAnnotFinish.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.btnAnnotFinish.Icon = Nothing
        Me.btnAnnotFinish.IconDisabled = Nothing
        Me.btnAnnotFinish.ImageDisabled = Nothing
        Me.btnAnnotFinish.ImageEnabledOFF = Nothing
        Me.btnAnnotFinish.ImageEnabledON = Nothing
        Me.btnAnnotFinish.Location = New System.Drawing.Point(683, 510)
        Me.btnAnnotFinish.Name = "btnAnnotFinish"
        Me.btnAnnotFinish.RefreshWindow = Nothing
        Me.btnAnnotFinish.Size = New System.Drawing.Size(306, 107)
        Me.btnAnnotFinish.StopChangeEvent = true
        Me.btnAnnotFinish.TabIndex = 92
        Me.btnAnnotFinish.Text = "Finish"
        Me.btnAnnotFinish.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAnnotFinish.TextIdent = ""
        Me.btnAnnotFinish.TransparentBackground = false
        Me.btnAnnotFinish.UnitNo = -1
        '
        'skAnnotDefKindName
        '
        Me.skAnnotDefKindName.Caption = ""
        Me.skAnnotDefKindName.DataIdent = ""
        Me.skAnnotDefKindName.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.skAnnotDefKindName.ForFileName = false
        Me.skAnnotDefKindName.JapaneseEnabled = true
        Me.skAnnotDefKindName.Location = New System.Drawing.Point(124, 629)
        Me.skAnnotDefKindName.MaxLength = 255
        Me.skAnnotDefKindName.MinLength = 0
        Me.skAnnotDefKindName.MultiLine = false
        Me.skAnnotDefKindName.Name = "skAnnotDefKindName"
        Me.skAnnotDefKindName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skAnnotDefKindName.ReadOnly = false
        Me.skAnnotDefKindName.RefreshWindow = Nothing
        Me.skAnnotDefKindName.Size = New System.Drawing.Size(228, 20)
        Me.skAnnotDefKindName.StopChangeEvent = true
        Me.skAnnotDefKindName.TabIndex = 88
        Me.skAnnotDefKindName.TextIdent = ""
        Me.skAnnotDefKindName.TextIdentCaption = ""
        Me.skAnnotDefKindName.TextString = ""
        Me.skAnnotDefKindName.TransparentBackground = true
        Me.skAnnotDefKindName.UnitNo = -1
        '
        'lblAnntClassName
        '
        Me.lblAnntClassName.BackColor = System.Drawing.Color.Transparent
        Me.lblAnntClassName.DataIdent = ""
        Me.lblAnntClassName.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblAnntClassName.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.lblAnntClassName.Location = New System.Drawing.Point(21, 629)
        Me.lblAnntClassName.Name = "lblAnntClassName"
        Me.lblAnntClassName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAnntClassName.RefreshWindow = Nothing
        Me.lblAnntClassName.Size = New System.Drawing.Size(97, 20)
        Me.lblAnntClassName.StopChangeEvent = true
        Me.lblAnntClassName.TabIndex = 28
        Me.lblAnntClassName.Text = "class"
        Me.lblAnntClassName.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAnntClassName.TextIdent = ""
        Me.lblAnntClassName.TransparentBackground = true
        Me.lblAnntClassName.UnitNo = -1
        '
        'chkShowAnnotImg
        '
        Me.chkShowAnnotImg.AutoSize = true
        Me.chkShowAnnotImg.Checked = true
        Me.chkShowAnnotImg.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowAnnotImg.DataIdent = ""
        Me.chkShowAnnotImg.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.chkShowAnnotImg.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.chkShowAnnotImg.Location = New System.Drawing.Point(376, 629)
        Me.chkShowAnnotImg.Name = "chkShowAnnotImg"
        Me.chkShowAnnotImg.RefreshWindow = Nothing
        Me.chkShowAnnotImg.Size = New System.Drawing.Size(131, 18)
        Me.chkShowAnnotImg.TabIndex = 17
        Me.chkShowAnnotImg.Text = "Show annotation"
        Me.chkShowAnnotImg.TextIdent = ""
        Me.chkShowAnnotImg.UnitNo = -1
        Me.chkShowAnnotImg.UseVisualStyleBackColor = true
        Me.chkShowAnnotImg.ValueOff = 0
        Me.chkShowAnnotImg.ValueOn = 1
        '
        'valAnnotClass
        '
        Me.valAnnotClass.AdjustMode = FZ_CustomControl.ARRAYSTYLE.SYSTEM
        Me.valAnnotClass.BackColor = System.Drawing.Color.Transparent
        Me.valAnnotClass.DataIdent = ""
        Me.valAnnotClass.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.valAnnotClass.DecimalDigits = 0
        Me.valAnnotClass.Interval = 1
        Me.valAnnotClass.Location = New System.Drawing.Point(124, 603)
        Me.valAnnotClass.MaxValue = 2
        Me.valAnnotClass.MinValue = 0
        Me.valAnnotClass.Name = "valAnnotClass"
        Me.valAnnotClass.PushChange = 1R
        Me.valAnnotClass.PushMargin = 500
        Me.valAnnotClass.RefreshWindow = Me.imgMain
        Me.valAnnotClass.Size = New System.Drawing.Size(116, 25)
        Me.valAnnotClass.StopChangeEvent = true
        Me.valAnnotClass.TabIndex = 23
        Me.valAnnotClass.Text = "ValueSetControl1"
        Me.valAnnotClass.TextIdent = ""
        Me.valAnnotClass.TransparentBackground = true
        Me.valAnnotClass.UnitNo = -1
        Me.valAnnotClass.Value = 0
        '
        'lblAnntClass
        '
        Me.lblAnntClass.BackColor = System.Drawing.Color.Transparent
        Me.lblAnntClass.DataIdent = ""
        Me.lblAnntClass.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblAnntClass.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.lblAnntClass.Location = New System.Drawing.Point(21, 603)
        Me.lblAnntClass.Name = "lblAnntClass"
        Me.lblAnntClass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAnntClass.RefreshWindow = Nothing
        Me.lblAnntClass.Size = New System.Drawing.Size(97, 20)
        Me.lblAnntClass.StopChangeEvent = true
        Me.lblAnntClass.TabIndex = 24
        Me.lblAnntClass.Text = "class"
        Me.lblAnntClass.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAnntClass.TextIdent = ""
        Me.lblAnntClass.TransparentBackground = true
        Me.lblAnntClass.UnitNo = -1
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
        Me.tabFigureSet.UseVisualStyleBackColor = true
        '
        'txtGuidance
        '
        Me.txtGuidance.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGuidance.DataIdent = ""
        Me.txtGuidance.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.txtGuidance.DoSubClass = false
        Me.txtGuidance.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128,Byte))
        Me.txtGuidance.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtGuidance.HideSelection = false
        Me.txtGuidance.Location = New System.Drawing.Point(3, 17)
        Me.txtGuidance.Multiline = true
        Me.txtGuidance.Name = "txtGuidance"
        Me.txtGuidance.ReadOnly = true
        Me.txtGuidance.RefreshWindow = Nothing
        Me.txtGuidance.ShortcutsEnabled = false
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
        Me.GroupPanelFigure.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.GroupPanelFigure.TitleText = "Measurment resion"
        Me.GroupPanelFigure.TransparentBackground = false
        '
        'figureset
        '
        Me.figureset.BackColor = System.Drawing.Color.Transparent
        Me.figureset.CautionMessage = ""
        Me.figureset.CautionMessageFont = New System.Drawing.Font("ＭＳ ゴシック", 10!, System.Drawing.FontStyle.Bold)
        Me.figureset.CircleMode = FZ_CustomControl.CIRCLEMODE.NORMAL
        Me.figureset.DataIdent = ""
        Me.figureset.DataIdentNum_Figure = 0
        Me.figureset.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.figureset.DeleteDisable = false
        Me.figureset.ExclusionMode = true
        Me.figureset.FigureKind = FZ_CustomControl.FIGUREKIND.REGION
        Me.figureset.FigureMax = 1
        Me.figureset.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.figureset.ImageWindow = Me.imgMain
        Me.figureset.LineArrowMode = false
        Me.figureset.Location = New System.Drawing.Point(17, 22)
        Me.figureset.Name = "figureset"
        Me.figureset.NotOnlyFigureEnabled = false
        Me.figureset.OrNotEnabled = false
        Me.figureset.RefreshWindow = Nothing
        Me.figureset.SelectedIndex = 0
        Me.figureset.Size = New System.Drawing.Size(320, 420)
        Me.figureset.StopChangeEvent = true
        Me.figureset.TabIndex = 1
        Me.figureset.TextIdent = ""
        Me.figureset.TransparentBackground = true
        Me.figureset.UnitNo = -1
        '
        'ZoomMain
        '
        Me.ZoomMain.BackColor = System.Drawing.Color.Transparent
        Me.ZoomMain.DataIdent = ""
        Me.ZoomMain.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.ZoomMain.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.ZoomMain.ImageWindow = Me.imgMain
        Me.ZoomMain.Location = New System.Drawing.Point(368, 499)
        Me.ZoomMain.Name = "ZoomMain"
        Me.ZoomMain.RefreshWindow = Nothing
        Me.ZoomMain.Size = New System.Drawing.Size(290, 130)
        Me.ZoomMain.StopChangeEvent = true
        Me.ZoomMain.TabIndex = 18
        Me.ZoomMain.TextIdent = ""
        Me.ZoomMain.TransparentBackground = true
        Me.ZoomMain.UnitNo = -1
        '
        'tcNormal
        '
        Me.tcNormal.Controls.Add(Me.tabFigureSet)
        Me.tcNormal.Controls.Add(Me.tabLoggingImages)
        Me.tcNormal.Controls.Add(Me.tabAnnotation)
        Me.tcNormal.Controls.Add(Me.tabTrainTest)
        Me.tcNormal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10!)
        Me.tcNormal.Location = New System.Drawing.Point(0, 3)
        Me.tcNormal.Name = "tcNormal"
        Me.tcNormal.SelectedIndex = 0
        Me.tcNormal.Size = New System.Drawing.Size(1024, 728)
        Me.tcNormal.TabIndex = 1
        '
        'tsbNormal
        '
        Me.tsbNormal.ButtonImageDisabled = CType(resources.GetObject("tsbNormal.ButtonImageDisabled"),System.Drawing.Image)
        Me.tsbNormal.ButtonImageOFF = CType(resources.GetObject("tsbNormal.ButtonImageOFF"),System.Drawing.Image)
        Me.tsbNormal.ButtonImageON = CType(resources.GetObject("tsbNormal.ButtonImageON"),System.Drawing.Image)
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
        Me.ControlBox = false
        Me.Controls.Add(Me.tcNormal)
        Me.Controls.Add(Me.tsbNormal)
        Me.Name = "NormalForm"
        Me.tabLoggingImages.ResumeLayout(false)
        Me.grpLoggingImage.ResumeLayout(false)
        Me.tabTrainTest.ResumeLayout(false)
        Me.tabTrainTest.PerformLayout
        Me.grpNGImages.ResumeLayout(false)
        Me.PanelBasicSetting.ResumeLayout(false)
        Me.PanelBasicSetting.PerformLayout
        Me.TrainTab.ResumeLayout(false)
        Me.TabBasic.ResumeLayout(false)
        Me.TabDetail0.ResumeLayout(false)
        Me.TabDetail0.PerformLayout
        Me.panelDetailParam.ResumeLayout(false)
        Me.panelDetailParam.PerformLayout
        Me.TabWindow.ResumeLayout(false)
        Me.panelWin.ResumeLayout(false)
        Me.panelWin.PerformLayout
        Me.tabAnnotation.ResumeLayout(false)
        Me.tabAnnotation.PerformLayout
        Me.tabFigureSet.ResumeLayout(false)
        Me.tabFigureSet.PerformLayout
        Me.GroupPanelFigure.ResumeLayout(false)
        Me.tcNormal.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
End Class
