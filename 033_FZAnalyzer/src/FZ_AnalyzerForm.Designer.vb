Partial Class FZ_AnalyzerForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    '注意: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem
        Dim ListViewItem10 As System.Windows.Forms.ListViewItem
        Dim ListViewItem11 As System.Windows.Forms.ListViewItem
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem
        Dim ListViewItem12 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem13 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem14 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem15 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem16 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem17 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem18 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem19 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        ListViewItem8 = New System.Windows.Forms.ListViewItem
        ListViewItem9 = New System.Windows.Forms.ListViewItem
        ListViewItem10 = New System.Windows.Forms.ListViewItem
        ListViewItem11 = New System.Windows.Forms.ListViewItem
        ListViewItem6 = New System.Windows.Forms.ListViewItem
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FZ_AnalyzerForm))
        Me.PanelSettingArea = New System.Windows.Forms.Panel
        Me.GroupPanel3 = New FZ_CustomControl.GroupPanel
        Me.lblPreJudge = New FZ_CustomControl.LabelEx
        Me.btnSendOK = New FZ_CustomControl.ImageButton
        Me.btnSetupOnSelectImage = New FZ_CustomControl.ImageButton
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnSetupOnBaseImage = New FZ_CustomControl.ImageButton
        Me.lblTiltleRemeasData_Image = New FZ_CustomControl.LabelEx
        Me.btnSendNG = New FZ_CustomControl.ImageButton
        Me.lblRemeasIndexTitle = New FZ_CustomControl.LabelEx
        Me.numDataIndex = New FZ_CustomControl.ValueSetControl
        Me.lblMeasureingFileName = New FZ_CustomControl.LabelEx
        Me.GroupPanel2 = New FZ_CustomControl.GroupPanel
        Me.btnCSVSave = New FZ_CustomControl.ImageButton
        Me.GroupPanel1 = New FZ_CustomControl.GroupPanel
        Me.LabelImagePath = New FZ_CustomControl.LabelEx
        Me.grpFolderInfo = New FZ_CustomControl.GroupPanel
        Me.lblTiltleImageCountOK = New FZ_CustomControl.LabelEx
        Me.lblTiltleImageCountNG = New FZ_CustomControl.LabelEx
        Me.lblImageCountUC = New FZ_CustomControl.LabelEx
        Me.lblTiltleImageCountUC = New FZ_CustomControl.LabelEx
        Me.lblImageCountNG = New FZ_CustomControl.LabelEx
        Me.lblImageCountOK = New FZ_CustomControl.LabelEx
        Me.btnReMeasureAll = New FZ_CustomControl.ImageButton
        Me.PanelImageSetting = New System.Windows.Forms.Panel
        Me.rdImageLogging = New System.Windows.Forms.RadioButton
        Me.foldImagePath = New FZ_CustomControl.FolderBrowser
        Me.rdImageFile = New System.Windows.Forms.RadioButton
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.PanelImageAdjust = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnHelp = New FZ_CustomControl.ImageButton
        Me.btnClose = New FZ_CustomControl.ImageButton
        Me.cmbUnit = New System.Windows.Forms.ComboBox
        Me.lblValue = New FZ_CustomControl.LabelEx
        Me.lblValueTitle = New FZ_CustomControl.LabelEx
        Me.lblTiltleRemeasData = New FZ_CustomControl.LabelEx
        Me.lblRemeasData_ScnGrp = New FZ_CustomControl.LabelEx
        Me.lblRemeasData_Scn = New FZ_CustomControl.LabelEx
        Me.lblTiltleRemeasData_ScnGrp = New FZ_CustomControl.LabelEx
        Me.lblTiltleRemeasData_Scn = New FZ_CustomControl.LabelEx
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.labelDisplayRate = New FZ_CustomControl.LabelEx
        Me.cmbData = New System.Windows.Forms.ComboBox
        Me.cmbMagnification = New System.Windows.Forms.ComboBox
        Me.vScrGraph = New System.Windows.Forms.VScrollBar
        Me.gpRemeasImgInfo = New FZ_CustomControl.GroupPanel
        Me.ListViewFlow = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ListViewUnit = New System.Windows.Forms.ListView
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ListViewData = New System.Windows.Forms.ListView
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.hScrGraph = New System.Windows.Forms.HScrollBar
        Me.btnImagePageNext = New FZ_CustomControl.ImageButton
        Me.lblImagePageNo = New FZ_CustomControl.LabelEx
        Me.btnImagePagePrev = New FZ_CustomControl.ImageButton
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.progressMeasureProc = New System.Windows.Forms.ProgressBar
        Me.TabSwitchButtons1 = New FZ_CustomControl.TabSwitchButtons
        Me.PanelInfo = New System.Windows.Forms.Panel
        Me.txtBoxRemeasData_Image = New FZ_CustomControl.TextBoxEx
        Me.pictGraph = New FZ_Analyzer.pictCustom
        Me.PanelSettingArea.SuspendLayout()
        Me.GroupPanel3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        Me.PanelImageSetting.SuspendLayout()
        Me.grpFolderInfo.SuspendLayout()
        Me.PanelImageAdjust.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.gpRemeasImgInfo.SuspendLayout()
        Me.PanelInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelSettingArea
        '
        Me.PanelSettingArea.Controls.Add(Me.GroupPanel1)
        Me.PanelSettingArea.Controls.Add(Me.Panel6)
        Me.PanelSettingArea.Controls.Add(Me.PanelImageAdjust)
        Me.PanelSettingArea.Location = New System.Drawing.Point(727, 0)
        Me.PanelSettingArea.Name = "PanelSettingArea"
        Me.PanelSettingArea.Size = New System.Drawing.Size(295, 743)
        Me.PanelSettingArea.Tag = "再計測対象画像"
        '
        'GroupPanel3
        '
        Me.GroupPanel3.Controls.Add(Me.lblPreJudge)
        Me.GroupPanel3.Controls.Add(Me.btnSendOK)
        Me.GroupPanel3.Controls.Add(Me.btnSetupOnSelectImage)
        Me.GroupPanel3.Controls.Add(Me.Panel3)
        Me.GroupPanel3.Controls.Add(Me.btnSetupOnBaseImage)
        Me.GroupPanel3.Controls.Add(Me.lblTiltleRemeasData_Image)
        Me.GroupPanel3.Controls.Add(Me.btnSendNG)
        Me.GroupPanel3.Controls.Add(Me.lblRemeasIndexTitle)
        Me.GroupPanel3.Controls.Add(Me.numDataIndex)
        Me.GroupPanel3.Controls.Add(Me.lblMeasureingFileName)
        Me.GroupPanel3.FrameColor = System.Drawing.Color.RoyalBlue
        Me.GroupPanel3.FrameWidth = 2
        Me.GroupPanel3.Location = New System.Drawing.Point(6, 75)
        Me.GroupPanel3.Name = "GroupPanel3"
        Me.GroupPanel3.Size = New System.Drawing.Size(283, 340)
        Me.GroupPanel3.TextIdent = "RemeasureImage"
        Me.GroupPanel3.TitleColor = System.Drawing.Color.Black
        Me.GroupPanel3.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.GroupPanel3.TitleText = "再計測画像"
        Me.GroupPanel3.TransparentBackground = False
        '
        'lblPreJudge
        '
        Me.lblPreJudge.DataIdent = ""
        Me.lblPreJudge.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.lblPreJudge.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblPreJudge.Location = New System.Drawing.Point(134, 18)
        Me.lblPreJudge.Name = "lblPreJudge"
        Me.lblPreJudge.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblPreJudge.RefreshWindow = Nothing
        Me.lblPreJudge.Size = New System.Drawing.Size(139, 16)
        Me.lblPreJudge.StopChangeEvent = True
        Me.lblPreJudge.TabIndex = 67
        Me.lblPreJudge.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPreJudge.TextIdent = ""
        Me.lblPreJudge.TransparentBackground = True
        Me.lblPreJudge.UnitNo = -1
        '
        'btnSendOK
        '
        Me.btnSendOK.BorderColor = System.Drawing.Color.Empty
        Me.btnSendOK.ButtonStyle = FZ_CustomControl.ButtonStyle.BUTTON
        Me.btnSendOK.DataIdent = ""
        Me.btnSendOK.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.btnSendOK.DropDownMenu = Nothing
        Me.btnSendOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnSendOK.Icon = Nothing
        Me.btnSendOK.IconDisabled = Nothing
        Me.btnSendOK.ImageDisabled = Nothing
        Me.btnSendOK.ImageEnabledOFF = Nothing
        Me.btnSendOK.ImageEnabledON = Nothing
        Me.btnSendOK.Location = New System.Drawing.Point(10, 273)
        Me.btnSendOK.Name = "btnSendOK"
        Me.btnSendOK.RefreshWindow = Nothing
        Me.btnSendOK.Size = New System.Drawing.Size(130, 30)
        Me.btnSendOK.StopChangeEvent = True
        Me.btnSendOK.TabIndex = 30
        Me.btnSendOK.Text = "-> OK"
        Me.btnSendOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSendOK.TextIdent = "SendOK"
        Me.btnSendOK.TransparentBackground = True
        Me.btnSendOK.UnitNo = -1
        '
        'btnSetupOnSelectImage
        '
        Me.btnSetupOnSelectImage.BorderColor = System.Drawing.Color.Empty
        Me.btnSetupOnSelectImage.ButtonStyle = FZ_CustomControl.ButtonStyle.BUTTON
        Me.btnSetupOnSelectImage.DataIdent = ""
        Me.btnSetupOnSelectImage.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.btnSetupOnSelectImage.DropDownMenu = Nothing
        Me.btnSetupOnSelectImage.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnSetupOnSelectImage.Icon = Nothing
        Me.btnSetupOnSelectImage.IconDisabled = Nothing
        Me.btnSetupOnSelectImage.ImageDisabled = Nothing
        Me.btnSetupOnSelectImage.ImageEnabledOFF = Nothing
        Me.btnSetupOnSelectImage.ImageEnabledON = Nothing
        Me.btnSetupOnSelectImage.Location = New System.Drawing.Point(146, 305)
        Me.btnSetupOnSelectImage.Name = "btnSetupOnSelectImage"
        Me.btnSetupOnSelectImage.RefreshWindow = Nothing
        Me.btnSetupOnSelectImage.Size = New System.Drawing.Size(130, 30)
        Me.btnSetupOnSelectImage.StopChangeEvent = True
        Me.btnSetupOnSelectImage.TabIndex = 55
        Me.btnSetupOnSelectImage.Text = "選択画像で調整"
        Me.btnSetupOnSelectImage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSetupOnSelectImage.TextIdent = "SetOnSelectImage"
        Me.btnSetupOnSelectImage.TransparentBackground = True
        Me.btnSetupOnSelectImage.UnitNo = -1
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Black
        Me.Panel3.Controls.Add(Me.PictureBox1)
        Me.Panel3.Location = New System.Drawing.Point(13, 77)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(254, 191)
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(5, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(244, 183)
        '
        'btnSetupOnBaseImage
        '
        Me.btnSetupOnBaseImage.BorderColor = System.Drawing.Color.Empty
        Me.btnSetupOnBaseImage.ButtonStyle = FZ_CustomControl.ButtonStyle.BUTTON
        Me.btnSetupOnBaseImage.DataIdent = ""
        Me.btnSetupOnBaseImage.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.btnSetupOnBaseImage.DropDownMenu = Nothing
        Me.btnSetupOnBaseImage.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnSetupOnBaseImage.Icon = Nothing
        Me.btnSetupOnBaseImage.IconDisabled = Nothing
        Me.btnSetupOnBaseImage.ImageDisabled = Nothing
        Me.btnSetupOnBaseImage.ImageEnabledOFF = Nothing
        Me.btnSetupOnBaseImage.ImageEnabledON = Nothing
        Me.btnSetupOnBaseImage.Location = New System.Drawing.Point(10, 305)
        Me.btnSetupOnBaseImage.Name = "btnSetupOnBaseImage"
        Me.btnSetupOnBaseImage.RefreshWindow = Nothing
        Me.btnSetupOnBaseImage.Size = New System.Drawing.Size(130, 30)
        Me.btnSetupOnBaseImage.StopChangeEvent = True
        Me.btnSetupOnBaseImage.TabIndex = 47
        Me.btnSetupOnBaseImage.Text = "基準画像で調整"
        Me.btnSetupOnBaseImage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSetupOnBaseImage.TextIdent = "SetOnBaseImage"
        Me.btnSetupOnBaseImage.TransparentBackground = True
        Me.btnSetupOnBaseImage.UnitNo = -1
        '
        'lblTiltleRemeasData_Image
        '
        Me.lblTiltleRemeasData_Image.DataIdent = ""
        Me.lblTiltleRemeasData_Image.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.lblTiltleRemeasData_Image.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTiltleRemeasData_Image.Location = New System.Drawing.Point(12, 19)
        Me.lblTiltleRemeasData_Image.Name = "lblTiltleRemeasData_Image"
        Me.lblTiltleRemeasData_Image.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTiltleRemeasData_Image.RefreshWindow = Nothing
        Me.lblTiltleRemeasData_Image.Size = New System.Drawing.Size(117, 16)
        Me.lblTiltleRemeasData_Image.StopChangeEvent = True
        Me.lblTiltleRemeasData_Image.TabIndex = 5
        Me.lblTiltleRemeasData_Image.Text = "Target Image :"
        Me.lblTiltleRemeasData_Image.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTiltleRemeasData_Image.TextIdent = "Target"
        Me.lblTiltleRemeasData_Image.TransparentBackground = True
        Me.lblTiltleRemeasData_Image.UnitNo = -1
        '
        'btnSendNG
        '
        Me.btnSendNG.BorderColor = System.Drawing.Color.Empty
        Me.btnSendNG.ButtonStyle = FZ_CustomControl.ButtonStyle.BUTTON
        Me.btnSendNG.DataIdent = ""
        Me.btnSendNG.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.btnSendNG.DropDownMenu = Nothing
        Me.btnSendNG.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnSendNG.Icon = Nothing
        Me.btnSendNG.IconDisabled = Nothing
        Me.btnSendNG.ImageDisabled = Nothing
        Me.btnSendNG.ImageEnabledOFF = Nothing
        Me.btnSendNG.ImageEnabledON = Nothing
        Me.btnSendNG.Location = New System.Drawing.Point(146, 273)
        Me.btnSendNG.Name = "btnSendNG"
        Me.btnSendNG.RefreshWindow = Nothing
        Me.btnSendNG.Size = New System.Drawing.Size(130, 30)
        Me.btnSendNG.StopChangeEvent = True
        Me.btnSendNG.TabIndex = 66
        Me.btnSendNG.Text = "-> NG"
        Me.btnSendNG.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSendNG.TextIdent = "SendNG"
        Me.btnSendNG.TransparentBackground = True
        Me.btnSendNG.UnitNo = -1
        '
        'lblRemeasIndexTitle
        '
        Me.lblRemeasIndexTitle.DataIdent = ""
        Me.lblRemeasIndexTitle.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.lblRemeasIndexTitle.Location = New System.Drawing.Point(22, 54)
        Me.lblRemeasIndexTitle.Name = "lblRemeasIndexTitle"
        Me.lblRemeasIndexTitle.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblRemeasIndexTitle.RefreshWindow = Nothing
        Me.lblRemeasIndexTitle.Size = New System.Drawing.Size(90, 20)
        Me.lblRemeasIndexTitle.StopChangeEvent = True
        Me.lblRemeasIndexTitle.TabIndex = 57
        Me.lblRemeasIndexTitle.Text = "再計測番号 :"
        Me.lblRemeasIndexTitle.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblRemeasIndexTitle.TextIdent = "Index"
        Me.lblRemeasIndexTitle.TransparentBackground = True
        Me.lblRemeasIndexTitle.UnitNo = -1
        '
        'numDataIndex
        '
        Me.numDataIndex.AdjustMode = FZ_CustomControl.ARRAYSTYLE.MODE_NUMUPDOWN
        Me.numDataIndex.DataIdent = ""
        Me.numDataIndex.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.numDataIndex.DecimalDigits = 0
        Me.numDataIndex.Interval = 100
        Me.numDataIndex.Location = New System.Drawing.Point(118, 50)
        Me.numDataIndex.MaxValue = CType(0, Double)
        Me.numDataIndex.MinValue = CType(0, Double)
        Me.numDataIndex.Name = "numDataIndex"
        Me.numDataIndex.PushChange = CType(1, Double)
        Me.numDataIndex.PushMargin = 500
        Me.numDataIndex.RefreshWindow = Nothing
        Me.numDataIndex.Size = New System.Drawing.Size(155, 25)
        Me.numDataIndex.StopChangeEvent = True
        Me.numDataIndex.TabIndex = 15
        Me.numDataIndex.Text = "ValueSetControl1"
        Me.numDataIndex.TextIdent = ""
        Me.numDataIndex.TransparentBackground = True
        Me.numDataIndex.UnitNo = -1
        Me.numDataIndex.Value = CType(0, Double)
        '
        'lblMeasureingFileName
        '
        Me.lblMeasureingFileName.DataIdent = ""
        Me.lblMeasureingFileName.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.lblMeasureingFileName.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblMeasureingFileName.Location = New System.Drawing.Point(15, 34)
        Me.lblMeasureingFileName.Name = "lblMeasureingFileName"
        Me.lblMeasureingFileName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMeasureingFileName.RefreshWindow = Nothing
        Me.lblMeasureingFileName.Size = New System.Drawing.Size(257, 22)
        Me.lblMeasureingFileName.StopChangeEvent = True
        Me.lblMeasureingFileName.TabIndex = 58
        Me.lblMeasureingFileName.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblMeasureingFileName.TextIdent = ""
        Me.lblMeasureingFileName.TransparentBackground = True
        Me.lblMeasureingFileName.UnitNo = -1
        '
        'GroupPanel2
        '
        Me.GroupPanel2.Controls.Add(Me.btnCSVSave)
        Me.GroupPanel2.FrameColor = System.Drawing.Color.RoyalBlue
        Me.GroupPanel2.FrameWidth = 2
        Me.GroupPanel2.Location = New System.Drawing.Point(3, 1)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(286, 70)
        Me.GroupPanel2.TextIdent = "SAVEDATA"
        Me.GroupPanel2.TitleColor = System.Drawing.Color.Black
        Me.GroupPanel2.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.GroupPanel2.TitleText = "データ保存"
        Me.GroupPanel2.TransparentBackground = False
        '
        'btnCSVSave
        '
        Me.btnCSVSave.BorderColor = System.Drawing.Color.Empty
        Me.btnCSVSave.ButtonStyle = FZ_CustomControl.ButtonStyle.BUTTON
        Me.btnCSVSave.DataIdent = ""
        Me.btnCSVSave.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.btnCSVSave.DropDownMenu = Nothing
        Me.btnCSVSave.Enabled = False
        Me.btnCSVSave.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCSVSave.Icon = Nothing
        Me.btnCSVSave.IconDisabled = Nothing
        Me.btnCSVSave.ImageDisabled = Nothing
        Me.btnCSVSave.ImageEnabledOFF = Nothing
        Me.btnCSVSave.ImageEnabledON = Nothing
        Me.btnCSVSave.Location = New System.Drawing.Point(6, 20)
        Me.btnCSVSave.Name = "btnCSVSave"
        Me.btnCSVSave.RefreshWindow = Nothing
        Me.btnCSVSave.Size = New System.Drawing.Size(275, 42)
        Me.btnCSVSave.StopChangeEvent = True
        Me.btnCSVSave.TabIndex = 0
        Me.btnCSVSave.Text = "CSVデータ保存"
        Me.btnCSVSave.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCSVSave.TextIdent = "CsvDataSave"
        Me.btnCSVSave.TransparentBackground = True
        Me.btnCSVSave.UnitNo = -1
        '
        'GroupPanel1
        '
        Me.GroupPanel1.Controls.Add(Me.btnReMeasureAll)
        Me.GroupPanel1.Controls.Add(Me.PanelImageSetting)
        Me.GroupPanel1.FrameColor = System.Drawing.Color.RoyalBlue
        Me.GroupPanel1.FrameWidth = 2
        Me.GroupPanel1.Location = New System.Drawing.Point(3, 1)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(286, 236)
        Me.GroupPanel1.TextIdent = "TargetImage"
        Me.GroupPanel1.TitleColor = System.Drawing.Color.Black
        Me.GroupPanel1.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.GroupPanel1.TitleText = "再計測対象画像"
        Me.GroupPanel1.TransparentBackground = False
        '
        'LabelImagePath
        '
        Me.LabelImagePath.DataIdent = ""
        Me.LabelImagePath.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.LabelImagePath.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelImagePath.Location = New System.Drawing.Point(14, 48)
        Me.LabelImagePath.Name = "LabelImagePath"
        Me.LabelImagePath.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelImagePath.RefreshWindow = Nothing
        Me.LabelImagePath.Size = New System.Drawing.Size(244, 19)
        Me.LabelImagePath.StopChangeEvent = True
        Me.LabelImagePath.TabIndex = 73
        Me.LabelImagePath.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelImagePath.TextIdent = ""
        Me.LabelImagePath.TransparentBackground = True
        Me.LabelImagePath.UnitNo = -1
        '
        'PanelImageSetting
        '
        Me.PanelImageSetting.Controls.Add(Me.grpFolderInfo)
        Me.PanelImageSetting.Controls.Add(Me.rdImageFile)
        Me.PanelImageSetting.Controls.Add(Me.rdImageLogging)
        Me.PanelImageSetting.Controls.Add(Me.LabelImagePath)
        Me.PanelImageSetting.Controls.Add(Me.foldImagePath)
        Me.PanelImageSetting.Location = New System.Drawing.Point(2, 20)
        Me.PanelImageSetting.Name = "PanelImageSetting"
        Me.PanelImageSetting.Size = New System.Drawing.Size(280, 165)
        '
        'grpFolderInfo
        '
        Me.grpFolderInfo.Controls.Add(Me.lblTiltleImageCountOK)
        Me.grpFolderInfo.Controls.Add(Me.lblTiltleImageCountNG)
        Me.grpFolderInfo.Controls.Add(Me.lblImageCountUC)
        Me.grpFolderInfo.Controls.Add(Me.lblTiltleImageCountUC)
        Me.grpFolderInfo.Controls.Add(Me.lblImageCountNG)
        Me.grpFolderInfo.Controls.Add(Me.lblImageCountOK)
        Me.grpFolderInfo.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpFolderInfo.FrameWidth = 2
        Me.grpFolderInfo.Location = New System.Drawing.Point(4, 74)
        Me.grpFolderInfo.Name = "grpFolderInfo"
        Me.grpFolderInfo.Size = New System.Drawing.Size(275, 88)
        Me.grpFolderInfo.TextIdent = ""
        Me.grpFolderInfo.TitleColor = System.Drawing.Color.Black
        Me.grpFolderInfo.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpFolderInfo.TitleText = "フォルダ情報"
        Me.grpFolderInfo.TransparentBackground = False
        '
        'lblTiltleImageCountOK
        '
        Me.lblTiltleImageCountOK.DataIdent = ""
        Me.lblTiltleImageCountOK.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.lblTiltleImageCountOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTiltleImageCountOK.Location = New System.Drawing.Point(18, 24)
        Me.lblTiltleImageCountOK.Name = "lblTiltleImageCountOK"
        Me.lblTiltleImageCountOK.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTiltleImageCountOK.RefreshWindow = Nothing
        Me.lblTiltleImageCountOK.Size = New System.Drawing.Size(107, 20)
        Me.lblTiltleImageCountOK.StopChangeEvent = True
        Me.lblTiltleImageCountOK.TabIndex = 72
        Me.lblTiltleImageCountOK.Text = "ＯＫ画像枚数"
        Me.lblTiltleImageCountOK.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTiltleImageCountOK.TextIdent = "OKImgCount"
        Me.lblTiltleImageCountOK.TransparentBackground = True
        Me.lblTiltleImageCountOK.UnitNo = -1
        '
        'lblTiltleImageCountNG
        '
        Me.lblTiltleImageCountNG.DataIdent = ""
        Me.lblTiltleImageCountNG.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.lblTiltleImageCountNG.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTiltleImageCountNG.Location = New System.Drawing.Point(17, 44)
        Me.lblTiltleImageCountNG.Name = "lblTiltleImageCountNG"
        Me.lblTiltleImageCountNG.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTiltleImageCountNG.RefreshWindow = Nothing
        Me.lblTiltleImageCountNG.Size = New System.Drawing.Size(107, 20)
        Me.lblTiltleImageCountNG.StopChangeEvent = True
        Me.lblTiltleImageCountNG.TabIndex = 71
        Me.lblTiltleImageCountNG.Text = "ＮＧ画像枚数"
        Me.lblTiltleImageCountNG.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTiltleImageCountNG.TextIdent = "NGImgCount"
        Me.lblTiltleImageCountNG.TransparentBackground = True
        Me.lblTiltleImageCountNG.UnitNo = -1
        '
        'lblImageCountUC
        '
        Me.lblImageCountUC.DataIdent = ""
        Me.lblImageCountUC.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.lblImageCountUC.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblImageCountUC.Location = New System.Drawing.Point(170, 64)
        Me.lblImageCountUC.Name = "lblImageCountUC"
        Me.lblImageCountUC.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblImageCountUC.RefreshWindow = Nothing
        Me.lblImageCountUC.Size = New System.Drawing.Size(57, 20)
        Me.lblImageCountUC.StopChangeEvent = True
        Me.lblImageCountUC.TabIndex = 67
        Me.lblImageCountUC.Text = "0"
        Me.lblImageCountUC.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblImageCountUC.TextIdent = ""
        Me.lblImageCountUC.TransparentBackground = True
        Me.lblImageCountUC.UnitNo = -1
        '
        'lblTiltleImageCountUC
        '
        Me.lblTiltleImageCountUC.DataIdent = ""
        Me.lblTiltleImageCountUC.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.lblTiltleImageCountUC.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTiltleImageCountUC.Location = New System.Drawing.Point(19, 64)
        Me.lblTiltleImageCountUC.Name = "lblTiltleImageCountUC"
        Me.lblTiltleImageCountUC.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTiltleImageCountUC.RefreshWindow = Nothing
        Me.lblTiltleImageCountUC.Size = New System.Drawing.Size(122, 20)
        Me.lblTiltleImageCountUC.StopChangeEvent = True
        Me.lblTiltleImageCountUC.TabIndex = 70
        Me.lblTiltleImageCountUC.Text = "未判定画像枚数"
        Me.lblTiltleImageCountUC.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTiltleImageCountUC.TextIdent = "UCImgCount"
        Me.lblTiltleImageCountUC.TransparentBackground = True
        Me.lblTiltleImageCountUC.UnitNo = -1
        '
        'lblImageCountNG
        '
        Me.lblImageCountNG.DataIdent = ""
        Me.lblImageCountNG.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.lblImageCountNG.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblImageCountNG.Location = New System.Drawing.Point(170, 44)
        Me.lblImageCountNG.Name = "lblImageCountNG"
        Me.lblImageCountNG.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblImageCountNG.RefreshWindow = Nothing
        Me.lblImageCountNG.Size = New System.Drawing.Size(57, 20)
        Me.lblImageCountNG.StopChangeEvent = True
        Me.lblImageCountNG.TabIndex = 68
        Me.lblImageCountNG.Text = "0"
        Me.lblImageCountNG.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblImageCountNG.TextIdent = ""
        Me.lblImageCountNG.TransparentBackground = True
        Me.lblImageCountNG.UnitNo = -1
        '
        'lblImageCountOK
        '
        Me.lblImageCountOK.DataIdent = ""
        Me.lblImageCountOK.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.lblImageCountOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblImageCountOK.Location = New System.Drawing.Point(170, 24)
        Me.lblImageCountOK.Name = "lblImageCountOK"
        Me.lblImageCountOK.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblImageCountOK.RefreshWindow = Nothing
        Me.lblImageCountOK.Size = New System.Drawing.Size(57, 20)
        Me.lblImageCountOK.StopChangeEvent = True
        Me.lblImageCountOK.TabIndex = 69
        Me.lblImageCountOK.Text = "0"
        Me.lblImageCountOK.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblImageCountOK.TextIdent = ""
        Me.lblImageCountOK.TransparentBackground = True
        Me.lblImageCountOK.UnitNo = -1
        '
        'btnReMeasureAll
        '
        Me.btnReMeasureAll.BorderColor = System.Drawing.Color.Empty
        Me.btnReMeasureAll.ButtonStyle = FZ_CustomControl.ButtonStyle.BUTTON
        Me.btnReMeasureAll.DataIdent = ""
        Me.btnReMeasureAll.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.btnReMeasureAll.DropDownMenu = Nothing
        Me.btnReMeasureAll.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnReMeasureAll.Icon = Nothing
        Me.btnReMeasureAll.IconDisabled = Nothing
        Me.btnReMeasureAll.ImageDisabled = Nothing
        Me.btnReMeasureAll.ImageEnabledOFF = Nothing
        Me.btnReMeasureAll.ImageEnabledON = Nothing
        Me.btnReMeasureAll.Location = New System.Drawing.Point(6, 186)
        Me.btnReMeasureAll.Name = "btnReMeasureAll"
        Me.btnReMeasureAll.RefreshWindow = Nothing
        Me.btnReMeasureAll.Size = New System.Drawing.Size(275, 42)
        Me.btnReMeasureAll.StopChangeEvent = True
        Me.btnReMeasureAll.TabIndex = 0
        Me.btnReMeasureAll.Text = "一括再計測実行"
        Me.btnReMeasureAll.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnReMeasureAll.TextIdent = "RemeasureExec"
        Me.btnReMeasureAll.TransparentBackground = True
        Me.btnReMeasureAll.UnitNo = -1
        '
        'rdImageLogging
        '
        Me.rdImageLogging.Checked = True
        Me.rdImageLogging.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdImageLogging.Location = New System.Drawing.Point(1, 1)
        Me.rdImageLogging.Name = "rdImageLogging"
        Me.rdImageLogging.Size = New System.Drawing.Size(193, 20)
        Me.rdImageLogging.TabIndex = 2
        Me.rdImageLogging.Text = "本体ロギング画像"
        '
        'foldImagePath
        '
        Me.foldImagePath.ConnectionSelectEnable = False
        Me.foldImagePath.DataIdent = ""
        Me.foldImagePath.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.foldImagePath.Enabled = False
        Me.foldImagePath.ExSupportFolder = New String() {"RAMDisk"}
        Me.foldImagePath.FolderName = "FolderBrowser"
        Me.foldImagePath.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.foldImagePath.IsImageFolder = True
        Me.foldImagePath.IsLocalPC = True
        Me.foldImagePath.IsMemFolder = True
        Me.foldImagePath.IsUSBMemory = True
        Me.foldImagePath.Location = New System.Drawing.Point(13, 48)
        Me.foldImagePath.Name = "foldImagePath"
        Me.foldImagePath.RefreshWindow = Nothing
        Me.foldImagePath.RootFolder = ".\"
        Me.foldImagePath.Size = New System.Drawing.Size(265, 20)
        Me.foldImagePath.StopChangeEvent = True
        Me.foldImagePath.TabIndex = 0
        Me.foldImagePath.TextIdent = ""
        Me.foldImagePath.TransparentBackground = True
        Me.foldImagePath.UnitNo = -1
        Me.foldImagePath.VisibleNewFolder = True
        '
        'rdImageFile
        '
        Me.rdImageFile.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdImageFile.Location = New System.Drawing.Point(1, 25)
        Me.rdImageFile.Name = "rdImageFile"
        Me.rdImageFile.Size = New System.Drawing.Size(138, 20)
        Me.rdImageFile.TabIndex = 3
        Me.rdImageFile.Text = "画像ファイル"
        '
        'Panel6
        '
        Me.Panel6.Location = New System.Drawing.Point(0, 706)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(295, 38)
        '
        'PanelImageAdjust
        '
        Me.PanelImageAdjust.Controls.Add(Me.GroupPanel2)
        Me.PanelImageAdjust.Controls.Add(Me.GroupPanel3)
        Me.PanelImageAdjust.Controls.Add(Me.Panel2)
        Me.PanelImageAdjust.Location = New System.Drawing.Point(0, 240)
        Me.PanelImageAdjust.Name = "PanelImageAdjust"
        Me.PanelImageAdjust.Size = New System.Drawing.Size(290, 460)
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnHelp)
        Me.Panel2.Controls.Add(Me.btnClose)
        Me.Panel2.Location = New System.Drawing.Point(0, 419)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(295, 47)
        '
        'btnHelp
        '
        Me.btnHelp.BorderColor = System.Drawing.Color.Empty
        Me.btnHelp.ButtonStyle = FZ_CustomControl.ButtonStyle.BUTTON
        Me.btnHelp.DataIdent = ""
        Me.btnHelp.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.btnHelp.DropDownMenu = Nothing
        Me.btnHelp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnHelp.Icon = Nothing
        Me.btnHelp.IconDisabled = Nothing
        Me.btnHelp.ImageDisabled = Nothing
        Me.btnHelp.ImageEnabledOFF = Nothing
        Me.btnHelp.ImageEnabledON = Nothing
        Me.btnHelp.Location = New System.Drawing.Point(16, 10)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.RefreshWindow = Nothing
        Me.btnHelp.Size = New System.Drawing.Size(80, 31)
        Me.btnHelp.StopChangeEvent = True
        Me.btnHelp.TabIndex = 67
        Me.btnHelp.Text = "Help"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHelp.TextIdent = "Help"
        Me.btnHelp.TransparentBackground = True
        Me.btnHelp.UnitNo = -1
        '
        'btnClose
        '
        Me.btnClose.BorderColor = System.Drawing.Color.Empty
        Me.btnClose.ButtonStyle = FZ_CustomControl.ButtonStyle.BUTTON
        Me.btnClose.DataIdent = ""
        Me.btnClose.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.btnClose.DropDownMenu = Nothing
        Me.btnClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnClose.Icon = Nothing
        Me.btnClose.IconDisabled = Nothing
        Me.btnClose.ImageDisabled = Nothing
        Me.btnClose.ImageEnabledOFF = Nothing
        Me.btnClose.ImageEnabledON = Nothing
        Me.btnClose.Location = New System.Drawing.Point(152, 9)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RefreshWindow = Nothing
        Me.btnClose.Size = New System.Drawing.Size(130, 32)
        Me.btnClose.StopChangeEvent = True
        Me.btnClose.TabIndex = 48
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.TextIdent = "Close"
        Me.btnClose.TransparentBackground = True
        Me.btnClose.UnitNo = -1
        '
        'cmbUnit
        '
        Me.cmbUnit.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbUnit.Location = New System.Drawing.Point(3, 8)
        Me.cmbUnit.Name = "cmbUnit"
        Me.cmbUnit.Size = New System.Drawing.Size(194, 20)
        Me.cmbUnit.TabIndex = 41
        '
        'lblValue
        '
        Me.lblValue.DataIdent = ""
        Me.lblValue.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.lblValue.Location = New System.Drawing.Point(291, 35)
        Me.lblValue.Name = "lblValue"
        Me.lblValue.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblValue.RefreshWindow = Nothing
        Me.lblValue.Size = New System.Drawing.Size(106, 21)
        Me.lblValue.StopChangeEvent = True
        Me.lblValue.TabIndex = 45
        Me.lblValue.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblValue.TextIdent = ""
        Me.lblValue.TransparentBackground = True
        Me.lblValue.UnitNo = -1
        '
        'lblValueTitle
        '
        Me.lblValueTitle.DataIdent = ""
        Me.lblValueTitle.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.lblValueTitle.Location = New System.Drawing.Point(152, 37)
        Me.lblValueTitle.Name = "lblValueTitle"
        Me.lblValueTitle.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblValueTitle.RefreshWindow = Nothing
        Me.lblValueTitle.Size = New System.Drawing.Size(133, 21)
        Me.lblValueTitle.StopChangeEvent = True
        Me.lblValueTitle.TabIndex = 46
        Me.lblValueTitle.Text = "計測値 :"
        Me.lblValueTitle.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblValueTitle.TextIdent = "MeasureData"
        Me.lblValueTitle.TransparentBackground = True
        Me.lblValueTitle.UnitNo = -1
        '
        'lblTiltleRemeasData
        '
        Me.lblTiltleRemeasData.DataIdent = ""
        Me.lblTiltleRemeasData.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.lblTiltleRemeasData.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTiltleRemeasData.Location = New System.Drawing.Point(0, 3)
        Me.lblTiltleRemeasData.Name = "lblTiltleRemeasData"
        Me.lblTiltleRemeasData.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTiltleRemeasData.RefreshWindow = Nothing
        Me.lblTiltleRemeasData.Size = New System.Drawing.Size(170, 20)
        Me.lblTiltleRemeasData.StopChangeEvent = True
        Me.lblTiltleRemeasData.TabIndex = 6
        Me.lblTiltleRemeasData.Text = "再計測実行データ"
        Me.lblTiltleRemeasData.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTiltleRemeasData.TextIdent = "RemeasureProfile"
        Me.lblTiltleRemeasData.TransparentBackground = True
        Me.lblTiltleRemeasData.UnitNo = -1
        '
        'lblRemeasData_ScnGrp
        '
        Me.lblRemeasData_ScnGrp.DataIdent = ""
        Me.lblRemeasData_ScnGrp.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.lblRemeasData_ScnGrp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblRemeasData_ScnGrp.Location = New System.Drawing.Point(123, 3)
        Me.lblRemeasData_ScnGrp.Name = "lblRemeasData_ScnGrp"
        Me.lblRemeasData_ScnGrp.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblRemeasData_ScnGrp.RefreshWindow = Nothing
        Me.lblRemeasData_ScnGrp.Size = New System.Drawing.Size(149, 20)
        Me.lblRemeasData_ScnGrp.StopChangeEvent = True
        Me.lblRemeasData_ScnGrp.TabIndex = 1
        Me.lblRemeasData_ScnGrp.Text = "-"
        Me.lblRemeasData_ScnGrp.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblRemeasData_ScnGrp.TextIdent = ""
        Me.lblRemeasData_ScnGrp.TransparentBackground = True
        Me.lblRemeasData_ScnGrp.UnitNo = -1
        '
        'lblRemeasData_Scn
        '
        Me.lblRemeasData_Scn.DataIdent = ""
        Me.lblRemeasData_Scn.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.lblRemeasData_Scn.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblRemeasData_Scn.Location = New System.Drawing.Point(123, 23)
        Me.lblRemeasData_Scn.Name = "lblRemeasData_Scn"
        Me.lblRemeasData_Scn.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblRemeasData_Scn.RefreshWindow = Nothing
        Me.lblRemeasData_Scn.Size = New System.Drawing.Size(149, 20)
        Me.lblRemeasData_Scn.StopChangeEvent = True
        Me.lblRemeasData_Scn.TabIndex = 2
        Me.lblRemeasData_Scn.Text = "-"
        Me.lblRemeasData_Scn.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblRemeasData_Scn.TextIdent = ""
        Me.lblRemeasData_Scn.TransparentBackground = True
        Me.lblRemeasData_Scn.UnitNo = -1
        '
        'lblTiltleRemeasData_ScnGrp
        '
        Me.lblTiltleRemeasData_ScnGrp.DataIdent = ""
        Me.lblTiltleRemeasData_ScnGrp.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.lblTiltleRemeasData_ScnGrp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTiltleRemeasData_ScnGrp.Location = New System.Drawing.Point(-1, 3)
        Me.lblTiltleRemeasData_ScnGrp.Name = "lblTiltleRemeasData_ScnGrp"
        Me.lblTiltleRemeasData_ScnGrp.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTiltleRemeasData_ScnGrp.RefreshWindow = Nothing
        Me.lblTiltleRemeasData_ScnGrp.Size = New System.Drawing.Size(114, 20)
        Me.lblTiltleRemeasData_ScnGrp.StopChangeEvent = True
        Me.lblTiltleRemeasData_ScnGrp.TabIndex = 3
        Me.lblTiltleRemeasData_ScnGrp.Text = "シーングループ"
        Me.lblTiltleRemeasData_ScnGrp.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTiltleRemeasData_ScnGrp.TextIdent = ""
        Me.lblTiltleRemeasData_ScnGrp.TransparentBackground = True
        Me.lblTiltleRemeasData_ScnGrp.UnitNo = -1
        '
        'lblTiltleRemeasData_Scn
        '
        Me.lblTiltleRemeasData_Scn.DataIdent = ""
        Me.lblTiltleRemeasData_Scn.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.lblTiltleRemeasData_Scn.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTiltleRemeasData_Scn.Location = New System.Drawing.Point(0, 23)
        Me.lblTiltleRemeasData_Scn.Name = "lblTiltleRemeasData_Scn"
        Me.lblTiltleRemeasData_Scn.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTiltleRemeasData_Scn.RefreshWindow = Nothing
        Me.lblTiltleRemeasData_Scn.Size = New System.Drawing.Size(107, 20)
        Me.lblTiltleRemeasData_Scn.StopChangeEvent = True
        Me.lblTiltleRemeasData_Scn.TabIndex = 4
        Me.lblTiltleRemeasData_Scn.Text = "シーン"
        Me.lblTiltleRemeasData_Scn.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTiltleRemeasData_Scn.TextIdent = ""
        Me.lblTiltleRemeasData_Scn.TransparentBackground = True
        Me.lblTiltleRemeasData_Scn.UnitNo = -1
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.TabControl1.Location = New System.Drawing.Point(0, 76)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(726, 663)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.btnImagePageNext)
        Me.TabPage1.Controls.Add(Me.lblImagePageNo)
        Me.TabPage1.Controls.Add(Me.btnImagePagePrev)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(718, 636)
        Me.TabPage1.Text = "ユニット一覧"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.labelDisplayRate)
        Me.Panel1.Controls.Add(Me.lblValue)
        Me.Panel1.Controls.Add(Me.cmbUnit)
        Me.Panel1.Controls.Add(Me.cmbData)
        Me.Panel1.Controls.Add(Me.pictGraph)
        Me.Panel1.Controls.Add(Me.cmbMagnification)
        Me.Panel1.Controls.Add(Me.lblValueTitle)
        Me.Panel1.Controls.Add(Me.vScrGraph)
        Me.Panel1.Controls.Add(Me.gpRemeasImgInfo)
        Me.Panel1.Controls.Add(Me.hScrGraph)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(715, 633)
        '
        'labelDisplayRate
        '
        Me.labelDisplayRate.DataIdent = ""
        Me.labelDisplayRate.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.labelDisplayRate.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.labelDisplayRate.Location = New System.Drawing.Point(3, 119)
        Me.labelDisplayRate.Name = "labelDisplayRate"
        Me.labelDisplayRate.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.labelDisplayRate.RefreshWindow = Nothing
        Me.labelDisplayRate.Size = New System.Drawing.Size(119, 20)
        Me.labelDisplayRate.StopChangeEvent = True
        Me.labelDisplayRate.TabIndex = 69
        Me.labelDisplayRate.Text = "Magnification :"
        Me.labelDisplayRate.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.labelDisplayRate.TextIdent = "DisplayRate"
        Me.labelDisplayRate.TransparentBackground = True
        Me.labelDisplayRate.UnitNo = -1
        '
        'cmbData
        '
        Me.cmbData.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cmbData.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbData.Location = New System.Drawing.Point(203, 8)
        Me.cmbData.Name = "cmbData"
        Me.cmbData.Size = New System.Drawing.Size(194, 20)
        Me.cmbData.TabIndex = 65
        '
        'cmbMagnification
        '
        Me.cmbMagnification.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cmbMagnification.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbMagnification.Items.Add("x1")
        Me.cmbMagnification.Items.Add("x2")
        Me.cmbMagnification.Items.Add("x3")
        Me.cmbMagnification.Items.Add("x5")
        Me.cmbMagnification.Items.Add("x10")
        Me.cmbMagnification.Items.Add("x15")
        Me.cmbMagnification.Items.Add("x20")
        Me.cmbMagnification.Location = New System.Drawing.Point(128, 118)
        Me.cmbMagnification.Name = "cmbMagnification"
        Me.cmbMagnification.Size = New System.Drawing.Size(56, 20)
        Me.cmbMagnification.TabIndex = 23
        '
        'vScrGraph
        '
        Me.vScrGraph.LargeChange = 20
        Me.vScrGraph.Location = New System.Drawing.Point(700, 208)
        Me.vScrGraph.Name = "vScrGraph"
        Me.vScrGraph.Size = New System.Drawing.Size(15, 220)
        Me.vScrGraph.TabIndex = 38
        '
        'gpRemeasImgInfo
        '
        Me.gpRemeasImgInfo.Controls.Add(Me.ListViewFlow)
        Me.gpRemeasImgInfo.Controls.Add(Me.ListViewUnit)
        Me.gpRemeasImgInfo.Controls.Add(Me.ListViewData)
        Me.gpRemeasImgInfo.FrameColor = System.Drawing.Color.RoyalBlue
        Me.gpRemeasImgInfo.FrameWidth = 2
        Me.gpRemeasImgInfo.Location = New System.Drawing.Point(410, 4)
        Me.gpRemeasImgInfo.Name = "gpRemeasImgInfo"
        Me.gpRemeasImgInfo.Size = New System.Drawing.Size(304, 134)
        Me.gpRemeasImgInfo.TextIdent = "MeasureDataTitle"
        Me.gpRemeasImgInfo.TitleColor = System.Drawing.Color.Black
        Me.gpRemeasImgInfo.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.gpRemeasImgInfo.TitleText = "計測済み画像"
        Me.gpRemeasImgInfo.TransparentBackground = False
        '
        'ListViewFlow
        '
        Me.ListViewFlow.Columns.Add(Me.ColumnHeader1)
        Me.ListViewFlow.Columns.Add(Me.ColumnHeader2)
        Me.ListViewFlow.Columns.Add(Me.ColumnHeader3)
        Me.ListViewFlow.Columns.Add(Me.ColumnHeader4)
        Me.ListViewFlow.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        ListViewItem7.Text = "OK画像"
        ListViewItem7.SubItems.Add("")
        ListViewItem7.SubItems.Add("")
        ListViewItem7.SubItems.Add("")
        ListViewItem12.Text = "NG画像"
        ListViewItem12.SubItems.Add("")
        ListViewItem12.SubItems.Add("")
        ListViewItem12.SubItems.Add("")
        ListViewItem13.Text = "合計"
        ListViewItem13.SubItems.Add("")
        ListViewItem13.SubItems.Add("")
        ListViewItem13.SubItems.Add("")
        ListViewItem14.Text = "未判定画像"
        ListViewItem14.SubItems.Add("")
        ListViewItem14.SubItems.Add("")
        ListViewItem14.SubItems.Add("")
        Me.ListViewFlow.Items.Add(ListViewItem7)
        Me.ListViewFlow.Items.Add(ListViewItem12)
        Me.ListViewFlow.Items.Add(ListViewItem13)
        Me.ListViewFlow.Items.Add(ListViewItem14)
        Me.ListViewFlow.Location = New System.Drawing.Point(7, 20)
        Me.ListViewFlow.Name = "ListViewFlow"
        Me.ListViewFlow.Size = New System.Drawing.Size(286, 108)
        Me.ListViewFlow.TabIndex = 87
        Me.ListViewFlow.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 105
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "OK数"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 48
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "NG数"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader3.Width = 45
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "正解率"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Width = 82
        '
        'ListViewUnit
        '
        Me.ListViewUnit.Columns.Add(Me.ColumnHeader5)
        Me.ListViewUnit.Columns.Add(Me.ColumnHeader6)
        Me.ListViewUnit.Columns.Add(Me.ColumnHeader7)
        Me.ListViewUnit.Columns.Add(Me.ColumnHeader8)
        Me.ListViewUnit.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        ListViewItem15.Text = "OK画像"
        ListViewItem15.SubItems.Add("")
        ListViewItem15.SubItems.Add("")
        ListViewItem15.SubItems.Add("")
        ListViewItem16.Text = "NG画像"
        ListViewItem16.SubItems.Add("")
        ListViewItem16.SubItems.Add("")
        ListViewItem16.SubItems.Add("")
        ListViewItem17.Text = "合計"
        ListViewItem17.SubItems.Add("")
        ListViewItem17.SubItems.Add("")
        ListViewItem17.SubItems.Add("")
        ListViewItem18.Text = "未判定画像"
        ListViewItem18.SubItems.Add("")
        ListViewItem18.SubItems.Add("")
        ListViewItem18.SubItems.Add("")
        Me.ListViewUnit.Items.Add(ListViewItem15)
        Me.ListViewUnit.Items.Add(ListViewItem16)
        Me.ListViewUnit.Items.Add(ListViewItem17)
        Me.ListViewUnit.Items.Add(ListViewItem18)
        Me.ListViewUnit.Location = New System.Drawing.Point(7, 20)
        Me.ListViewUnit.Name = "ListViewUnit"
        Me.ListViewUnit.Size = New System.Drawing.Size(286, 108)
        Me.ListViewUnit.TabIndex = 88
        Me.ListViewUnit.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = ""
        Me.ColumnHeader5.Width = 104
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "OK数"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader6.Width = 47
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "NG数"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader7.Width = 46
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "正解率"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader8.Width = 83
        '
        'ListViewData
        '
        Me.ListViewData.Columns.Add(Me.ColumnHeader9)
        Me.ListViewData.Columns.Add(Me.ColumnHeader10)
        Me.ListViewData.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        ListViewItem19.Text = "最大値"
        ListViewItem19.SubItems.Add("")
        ListViewItem8.Text = "最小値"
        ListViewItem8.SubItems.Add("")
        ListViewItem9.Text = "標準偏差(σ)"
        ListViewItem9.SubItems.Add("")
        ListViewItem10.Text = "平均値+３σ"
        ListViewItem10.SubItems.Add("")
        ListViewItem11.Text = "平均値"
        ListViewItem11.SubItems.Add("")
        ListViewItem6.Text = "平均値-３σ"
        ListViewItem6.SubItems.Add("")
        Me.ListViewData.Items.Add(ListViewItem19)
        Me.ListViewData.Items.Add(ListViewItem8)
        Me.ListViewData.Items.Add(ListViewItem9)
        Me.ListViewData.Items.Add(ListViewItem10)
        Me.ListViewData.Items.Add(ListViewItem11)
        Me.ListViewData.Items.Add(ListViewItem6)
        Me.ListViewData.Location = New System.Drawing.Point(7, 20)
        Me.ListViewData.Name = "ListViewData"
        Me.ListViewData.Size = New System.Drawing.Size(286, 108)
        Me.ListViewData.TabIndex = 89
        Me.ListViewData.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = ""
        Me.ColumnHeader9.Width = 138
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Value"
        Me.ColumnHeader10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader10.Width = 122
        '
        'hScrGraph
        '
        Me.hScrGraph.Location = New System.Drawing.Point(115, 354)
        Me.hScrGraph.Name = "hScrGraph"
        Me.hScrGraph.Size = New System.Drawing.Size(271, 15)
        Me.hScrGraph.TabIndex = 39
        '
        'btnImagePageNext
        '
        Me.btnImagePageNext.BorderColor = System.Drawing.Color.Empty
        Me.btnImagePageNext.ButtonStyle = FZ_CustomControl.ButtonStyle.BUTTON
        Me.btnImagePageNext.DataIdent = ""
        Me.btnImagePageNext.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.btnImagePageNext.DropDownMenu = Nothing
        Me.btnImagePageNext.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnImagePageNext.Icon = Nothing
        Me.btnImagePageNext.IconDisabled = Nothing
        Me.btnImagePageNext.ImageDisabled = Nothing
        Me.btnImagePageNext.ImageEnabledOFF = Nothing
        Me.btnImagePageNext.ImageEnabledON = Nothing
        Me.btnImagePageNext.Location = New System.Drawing.Point(654, 655)
        Me.btnImagePageNext.Name = "btnImagePageNext"
        Me.btnImagePageNext.RefreshWindow = Nothing
        Me.btnImagePageNext.Size = New System.Drawing.Size(40, 20)
        Me.btnImagePageNext.StopChangeEvent = True
        Me.btnImagePageNext.TabIndex = 62
        Me.btnImagePageNext.Text = ">>"
        Me.btnImagePageNext.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnImagePageNext.TextIdent = ""
        Me.btnImagePageNext.TransparentBackground = True
        Me.btnImagePageNext.UnitNo = -1
        '
        'lblImagePageNo
        '
        Me.lblImagePageNo.DataIdent = ""
        Me.lblImagePageNo.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.lblImagePageNo.Location = New System.Drawing.Point(590, 657)
        Me.lblImagePageNo.Name = "lblImagePageNo"
        Me.lblImagePageNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblImagePageNo.RefreshWindow = Nothing
        Me.lblImagePageNo.Size = New System.Drawing.Size(58, 21)
        Me.lblImagePageNo.StopChangeEvent = True
        Me.lblImagePageNo.TabIndex = 63
        Me.lblImagePageNo.Text = "- / -"
        Me.lblImagePageNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblImagePageNo.TextIdent = ""
        Me.lblImagePageNo.TransparentBackground = True
        Me.lblImagePageNo.UnitNo = -1
        '
        'btnImagePagePrev
        '
        Me.btnImagePagePrev.BorderColor = System.Drawing.Color.Empty
        Me.btnImagePagePrev.ButtonStyle = FZ_CustomControl.ButtonStyle.BUTTON
        Me.btnImagePagePrev.DataIdent = ""
        Me.btnImagePagePrev.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.btnImagePagePrev.DropDownMenu = Nothing
        Me.btnImagePagePrev.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnImagePagePrev.Icon = Nothing
        Me.btnImagePagePrev.IconDisabled = Nothing
        Me.btnImagePagePrev.ImageDisabled = Nothing
        Me.btnImagePagePrev.ImageEnabledOFF = Nothing
        Me.btnImagePagePrev.ImageEnabledON = Nothing
        Me.btnImagePagePrev.Location = New System.Drawing.Point(534, 655)
        Me.btnImagePagePrev.Name = "btnImagePagePrev"
        Me.btnImagePagePrev.RefreshWindow = Nothing
        Me.btnImagePagePrev.Size = New System.Drawing.Size(40, 20)
        Me.btnImagePagePrev.StopChangeEvent = True
        Me.btnImagePagePrev.TabIndex = 61
        Me.btnImagePagePrev.Text = "<<"
        Me.btnImagePagePrev.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnImagePagePrev.TextIdent = ""
        Me.btnImagePagePrev.TransparentBackground = True
        Me.btnImagePagePrev.UnitNo = -1
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 23)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(718, 636)
        Me.TabPage2.Text = "ユニット詳細"
        '
        'TabPage3
        '
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(718, 636)
        Me.TabPage3.Text = "データ詳細"
        '
        'progressMeasureProc
        '
        Me.progressMeasureProc.Location = New System.Drawing.Point(4, 730)
        Me.progressMeasureProc.Name = "progressMeasureProc"
        Me.progressMeasureProc.Size = New System.Drawing.Size(715, 10)
        Me.progressMeasureProc.Visible = False
        '
        'TabSwitchButtons1
        '
        Me.TabSwitchButtons1.ButtonImageDisabled = CType(resources.GetObject("TabSwitchButtons1.ButtonImageDisabled"), System.Drawing.Image)
        Me.TabSwitchButtons1.ButtonImageOFF = CType(resources.GetObject("TabSwitchButtons1.ButtonImageOFF"), System.Drawing.Image)
        Me.TabSwitchButtons1.ButtonImageON = CType(resources.GetObject("TabSwitchButtons1.ButtonImageON"), System.Drawing.Image)
        Me.TabSwitchButtons1.ButtonWidth = 120
        Me.TabSwitchButtons1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular)
        Me.TabSwitchButtons1.Location = New System.Drawing.Point(0, 48)
        Me.TabSwitchButtons1.Name = "TabSwitchButtons1"
        Me.TabSwitchButtons1.Size = New System.Drawing.Size(726, 49)
        Me.TabSwitchButtons1.TabControl = Nothing
        Me.TabSwitchButtons1.TabIndex = 63
        '
        'PanelInfo
        '
        Me.PanelInfo.Controls.Add(Me.lblRemeasData_ScnGrp)
        Me.PanelInfo.Controls.Add(Me.lblTiltleRemeasData_ScnGrp)
        Me.PanelInfo.Controls.Add(Me.lblRemeasData_Scn)
        Me.PanelInfo.Controls.Add(Me.lblTiltleRemeasData_Scn)
        Me.PanelInfo.Location = New System.Drawing.Point(446, 1)
        Me.PanelInfo.Name = "PanelInfo"
        Me.PanelInfo.Size = New System.Drawing.Size(278, 44)
        '
        'txtBoxRemeasData_Image
        '
        Me.txtBoxRemeasData_Image.BackColor = System.Drawing.SystemColors.Control
        Me.txtBoxRemeasData_Image.DataIdent = ""
        Me.txtBoxRemeasData_Image.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.txtBoxRemeasData_Image.DoSubClass = False
        Me.txtBoxRemeasData_Image.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular)
        Me.txtBoxRemeasData_Image.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtBoxRemeasData_Image.Location = New System.Drawing.Point(2, 21)
        Me.txtBoxRemeasData_Image.Name = "txtBoxRemeasData_Image"
        Me.txtBoxRemeasData_Image.RefreshWindow = Nothing
        Me.txtBoxRemeasData_Image.Size = New System.Drawing.Size(437, 18)
        Me.txtBoxRemeasData_Image.TabIndex = 64
        Me.txtBoxRemeasData_Image.Text = "--"
        Me.txtBoxRemeasData_Image.TextIdent = ""
        Me.txtBoxRemeasData_Image.UnitNo = -1
        '
        'pictGraph
        '
        Me.pictGraph.BackColor = System.Drawing.Color.White
        Me.pictGraph.Location = New System.Drawing.Point(0, 144)
        Me.pictGraph.Name = "pictGraph"
        Me.pictGraph.Size = New System.Drawing.Size(715, 490)
        '
        'FZ_AnalyzerForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1022, 743)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtBoxRemeasData_Image)
        Me.Controls.Add(Me.progressMeasureProc)
        Me.Controls.Add(Me.PanelInfo)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.PanelSettingArea)
        Me.Controls.Add(Me.lblTiltleRemeasData)
        Me.Controls.Add(Me.TabSwitchButtons1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FZ_AnalyzerForm"
        Me.Text = "FZ-Analyze"
        Me.PanelSettingArea.ResumeLayout(False)
        Me.GroupPanel3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.GroupPanel2.ResumeLayout(False)
        Me.GroupPanel1.ResumeLayout(False)
        Me.PanelImageSetting.ResumeLayout(False)
        Me.grpFolderInfo.ResumeLayout(False)
        Me.PanelImageAdjust.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.gpRemeasImgInfo.ResumeLayout(False)
        Me.PanelInfo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
