<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LoggingSettingForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LoggingSettingForm))
        Me.pnlImgLogging = New FZ_CustomControl.GroupPanel
        Me.pnlMeasureMode = New FZ_CustomControl.GroupPanel
        Me.rdoMeasurePriority = New System.Windows.Forms.RadioButton
        Me.rdoLoggingPriority = New System.Windows.Forms.RadioButton
        Me.rdoImgCaseNG = New System.Windows.Forms.RadioButton
        Me.rdoImgSaveAll = New System.Windows.Forms.RadioButton
        Me.rdoImgNotSave = New System.Windows.Forms.RadioButton
        Me.pnlImgSaveIn = New FZ_CustomControl.GroupPanel
        Me.skbImagePrefix = New FZ_CustomControl.SoftKeyboard2
        Me.lblImagePrefix = New FZ_CustomControl.LabelEx
        Me.chkSwitchJudge = New System.Windows.Forms.CheckBox
        Me.chkSwitchScn = New System.Windows.Forms.CheckBox
        Me.rdoSaveFile = New System.Windows.Forms.RadioButton
        Me.rdoSaveMem = New System.Windows.Forms.RadioButton
        Me.fldImagePath = New FZ_CustomControl.FolderBrowser
        Me.lblImageFolder = New FZ_CustomControl.LabelEx
        Me.pnlDataLogging = New FZ_CustomControl.GroupPanel
        Me.fldDataPath = New FZ_CustomControl.FolderBrowser
        Me.lblDataFolder = New FZ_CustomControl.LabelEx
        Me.rdoDataCaseNG = New System.Windows.Forms.RadioButton
        Me.rdoDataSaveAll = New System.Windows.Forms.RadioButton
        Me.rdoDataNotSave = New System.Windows.Forms.RadioButton
        Me.pnlDataSaveIn = New FZ_CustomControl.GroupPanel
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnHelp = New FZ_CustomControl.ImageButton
        Me.pnlImgLogging.SuspendLayout()
        Me.pnlMeasureMode.SuspendLayout()
        Me.pnlImgSaveIn.SuspendLayout()
        Me.pnlDataLogging.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlImgLogging
        '
        Me.pnlImgLogging.Controls.Add(Me.pnlMeasureMode)
        Me.pnlImgLogging.Controls.Add(Me.rdoImgCaseNG)
        Me.pnlImgLogging.Controls.Add(Me.rdoImgSaveAll)
        Me.pnlImgLogging.Controls.Add(Me.rdoImgNotSave)
        Me.pnlImgLogging.Controls.Add(Me.pnlImgSaveIn)
        Me.pnlImgLogging.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlImgLogging.FrameWidth = 2
        Me.pnlImgLogging.Location = New System.Drawing.Point(20, 8)
        Me.pnlImgLogging.Name = "pnlImgLogging"
        Me.pnlImgLogging.Size = New System.Drawing.Size(480, 350)
        Me.pnlImgLogging.TextIdent = ""
        Me.pnlImgLogging.TitleColor = System.Drawing.Color.Black
        Me.pnlImgLogging.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlImgLogging.TitleText = "ImageLogging"
        Me.pnlImgLogging.TransparentBackground = False
        '
        'pnlMeasureMode
        '
        Me.pnlMeasureMode.Controls.Add(Me.rdoMeasurePriority)
        Me.pnlMeasureMode.Controls.Add(Me.rdoLoggingPriority)
        Me.pnlMeasureMode.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlMeasureMode.FrameWidth = 2
        Me.pnlMeasureMode.Location = New System.Drawing.Point(6, 263)
        Me.pnlMeasureMode.Name = "pnlMeasureMode"
        Me.pnlMeasureMode.Size = New System.Drawing.Size(468, 79)
        Me.pnlMeasureMode.TextIdent = ""
        Me.pnlMeasureMode.TitleColor = System.Drawing.Color.Black
        Me.pnlMeasureMode.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlMeasureMode.TitleText = "MeasureMode"
        Me.pnlMeasureMode.TransparentBackground = False
        '
        'rdoMeasurePriority
        '
        Me.rdoMeasurePriority.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoMeasurePriority.Location = New System.Drawing.Point(14, 48)
        Me.rdoMeasurePriority.Name = "rdoMeasurePriority"
        Me.rdoMeasurePriority.Size = New System.Drawing.Size(289, 20)
        Me.rdoMeasurePriority.TabIndex = 3
        Me.rdoMeasurePriority.Tag = ""
        Me.rdoMeasurePriority.Text = "Measure Priority"
        '
        'rdoLoggingPriority
        '
        Me.rdoLoggingPriority.Checked = True
        Me.rdoLoggingPriority.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoLoggingPriority.Location = New System.Drawing.Point(14, 25)
        Me.rdoLoggingPriority.Name = "rdoLoggingPriority"
        Me.rdoLoggingPriority.Size = New System.Drawing.Size(210, 20)
        Me.rdoLoggingPriority.TabIndex = 1
        Me.rdoLoggingPriority.Text = "Logging priority"
        '
        'rdoImgCaseNG
        '
        Me.rdoImgCaseNG.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoImgCaseNG.Location = New System.Drawing.Point(20, 45)
        Me.rdoImgCaseNG.Name = "rdoImgCaseNG"
        Me.rdoImgCaseNG.Size = New System.Drawing.Size(362, 20)
        Me.rdoImgCaseNG.TabIndex = 2
        Me.rdoImgCaseNG.Text = "Save in case of NG"
        '
        'rdoImgSaveAll
        '
        Me.rdoImgSaveAll.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoImgSaveAll.Location = New System.Drawing.Point(20, 68)
        Me.rdoImgSaveAll.Name = "rdoImgSaveAll"
        Me.rdoImgSaveAll.Size = New System.Drawing.Size(349, 20)
        Me.rdoImgSaveAll.TabIndex = 1
        Me.rdoImgSaveAll.Text = "Save all"
        '
        'rdoImgNotSave
        '
        Me.rdoImgNotSave.Checked = True
        Me.rdoImgNotSave.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoImgNotSave.Location = New System.Drawing.Point(20, 23)
        Me.rdoImgNotSave.Name = "rdoImgNotSave"
        Me.rdoImgNotSave.Size = New System.Drawing.Size(362, 20)
        Me.rdoImgNotSave.TabIndex = 0
        Me.rdoImgNotSave.Text = "Do not save"
        '
        'pnlImgSaveIn
        '
        Me.pnlImgSaveIn.Controls.Add(Me.skbImagePrefix)
        Me.pnlImgSaveIn.Controls.Add(Me.lblImagePrefix)
        Me.pnlImgSaveIn.Controls.Add(Me.chkSwitchJudge)
        Me.pnlImgSaveIn.Controls.Add(Me.chkSwitchScn)
        Me.pnlImgSaveIn.Controls.Add(Me.rdoSaveFile)
        Me.pnlImgSaveIn.Controls.Add(Me.rdoSaveMem)
        Me.pnlImgSaveIn.Controls.Add(Me.fldImagePath)
        Me.pnlImgSaveIn.Controls.Add(Me.lblImageFolder)
        Me.pnlImgSaveIn.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlImgSaveIn.FrameWidth = 2
        Me.pnlImgSaveIn.Location = New System.Drawing.Point(6, 93)
        Me.pnlImgSaveIn.Name = "pnlImgSaveIn"
        Me.pnlImgSaveIn.Size = New System.Drawing.Size(468, 165)
        Me.pnlImgSaveIn.TextIdent = ""
        Me.pnlImgSaveIn.TitleColor = System.Drawing.Color.Black
        Me.pnlImgSaveIn.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlImgSaveIn.TitleText = "Save in"
        Me.pnlImgSaveIn.TransparentBackground = False
        '
        'skbImagePrefix
        '
        Me.skbImagePrefix.Caption = " "
        Me.skbImagePrefix.DataIdent = ""
        Me.skbImagePrefix.DataType = FZ_CustomControl.DATATYPE.ALPHANUMERIC
        Me.skbImagePrefix.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.skbImagePrefix.ForFileName = False
        Me.skbImagePrefix.JapaneseEnabled = True
        Me.skbImagePrefix.Location = New System.Drawing.Point(139, 92)
        Me.skbImagePrefix.MaxLength = 32
        Me.skbImagePrefix.MinLength = 0
        Me.skbImagePrefix.MultiLine = False
        Me.skbImagePrefix.Name = "skbImagePrefix"
        Me.skbImagePrefix.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbImagePrefix.ReadOnly = False
        Me.skbImagePrefix.RefreshWindow = Nothing
        Me.skbImagePrefix.Size = New System.Drawing.Size(319, 20)
        Me.skbImagePrefix.StopChangeEvent = True
        Me.skbImagePrefix.TabIndex = 9
        Me.skbImagePrefix.Text = "SoftKeyboard1"
        Me.skbImagePrefix.TextIdent = ""
        Me.skbImagePrefix.TextIdentCaption = ""
        Me.skbImagePrefix.TextString = ""
        Me.skbImagePrefix.TransparentBackground = False
        Me.skbImagePrefix.UnitNo = -1
        '
        'lblImagePrefix
        '
        Me.lblImagePrefix.DataIdent = ""
        Me.lblImagePrefix.DataType = FZ_CustomControl.DATATYPE.ALPHANUMERIC
        Me.lblImagePrefix.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblImagePrefix.Location = New System.Drawing.Point(30, 95)
        Me.lblImagePrefix.Name = "lblImagePrefix"
        Me.lblImagePrefix.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblImagePrefix.RefreshWindow = Nothing
        Me.lblImagePrefix.Size = New System.Drawing.Size(103, 20)
        Me.lblImagePrefix.StopChangeEvent = True
        Me.lblImagePrefix.TabIndex = 8
        Me.lblImagePrefix.Text = "Prefix"
        Me.lblImagePrefix.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblImagePrefix.TextIdent = ""
        Me.lblImagePrefix.TransparentBackground = True
        Me.lblImagePrefix.UnitNo = -1
        '
        'chkSwitchJudge
        '
        Me.chkSwitchJudge.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkSwitchJudge.Location = New System.Drawing.Point(30, 136)
        Me.chkSwitchJudge.Name = "chkSwitchJudge"
        Me.chkSwitchJudge.Size = New System.Drawing.Size(305, 20)
        Me.chkSwitchJudge.TabIndex = 7
        Me.chkSwitchJudge.Text = "Switch save folder by measurement judge"
        '
        'chkSwitchScn
        '
        Me.chkSwitchScn.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkSwitchScn.Location = New System.Drawing.Point(30, 117)
        Me.chkSwitchScn.Name = "chkSwitchScn"
        Me.chkSwitchScn.Size = New System.Drawing.Size(333, 20)
        Me.chkSwitchScn.TabIndex = 6
        Me.chkSwitchScn.Text = "Switch save folder by scene change"
        '
        'rdoSaveFile
        '
        Me.rdoSaveFile.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoSaveFile.Location = New System.Drawing.Point(14, 44)
        Me.rdoSaveFile.Name = "rdoSaveFile"
        Me.rdoSaveFile.Size = New System.Drawing.Size(321, 20)
        Me.rdoSaveFile.TabIndex = 5
        Me.rdoSaveFile.TabStop = False
        Me.rdoSaveFile.Text = "Save file"
        '
        'rdoSaveMem
        '
        Me.rdoSaveMem.Checked = True
        Me.rdoSaveMem.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoSaveMem.Location = New System.Drawing.Point(14, 22)
        Me.rdoSaveMem.Name = "rdoSaveMem"
        Me.rdoSaveMem.Size = New System.Drawing.Size(321, 20)
        Me.rdoSaveMem.TabIndex = 4
        Me.rdoSaveMem.Text = "Save in system memory"
        '
        'fldImagePath
        '
        Me.fldImagePath.ConnectionSelectEnable = False
        Me.fldImagePath.DataIdent = ""
        Me.fldImagePath.DataType = FZ_CustomControl.DATATYPE.ALPHANUMERIC
        Me.fldImagePath.ExSupportFolder = New String() {"RAMDisk"}
        Me.fldImagePath.FolderName = "\RAMDisk\"
        Me.fldImagePath.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.fldImagePath.IsImageFolder = False
        Me.fldImagePath.IsLocalPC = False
        Me.fldImagePath.IsMemFolder = False
        Me.fldImagePath.IsUSBMemory = True
        Me.fldImagePath.Location = New System.Drawing.Point(139, 68)
        Me.fldImagePath.Name = "fldImagePath"
        Me.fldImagePath.RefreshWindow = Nothing
        Me.fldImagePath.RootFolder = "\"
        Me.fldImagePath.Size = New System.Drawing.Size(319, 20)
        Me.fldImagePath.StopChangeEvent = True
        Me.fldImagePath.TabIndex = 3
        Me.fldImagePath.TextIdent = ""
        Me.fldImagePath.TransparentBackground = False
        Me.fldImagePath.UnitNo = -1
        Me.fldImagePath.VisibleNewFolder = True
        '
        'lblImageFolder
        '
        Me.lblImageFolder.DataIdent = ""
        Me.lblImageFolder.DataType = FZ_CustomControl.DATATYPE.ALPHANUMERIC
        Me.lblImageFolder.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblImageFolder.Location = New System.Drawing.Point(30, 71)
        Me.lblImageFolder.Name = "lblImageFolder"
        Me.lblImageFolder.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblImageFolder.RefreshWindow = Nothing
        Me.lblImageFolder.Size = New System.Drawing.Size(103, 20)
        Me.lblImageFolder.StopChangeEvent = True
        Me.lblImageFolder.TabIndex = 2
        Me.lblImageFolder.Text = "Folder name"
        Me.lblImageFolder.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblImageFolder.TextIdent = ""
        Me.lblImageFolder.TransparentBackground = True
        Me.lblImageFolder.UnitNo = -1
        '
        'pnlDataLogging
        '
        Me.pnlDataLogging.Controls.Add(Me.fldDataPath)
        Me.pnlDataLogging.Controls.Add(Me.lblDataFolder)
        Me.pnlDataLogging.Controls.Add(Me.rdoDataCaseNG)
        Me.pnlDataLogging.Controls.Add(Me.rdoDataSaveAll)
        Me.pnlDataLogging.Controls.Add(Me.rdoDataNotSave)
        Me.pnlDataLogging.Controls.Add(Me.pnlDataSaveIn)
        Me.pnlDataLogging.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlDataLogging.FrameWidth = 2
        Me.pnlDataLogging.Location = New System.Drawing.Point(20, 367)
        Me.pnlDataLogging.Name = "pnlDataLogging"
        Me.pnlDataLogging.Size = New System.Drawing.Size(480, 161)
        Me.pnlDataLogging.TextIdent = ""
        Me.pnlDataLogging.TitleColor = System.Drawing.Color.Black
        Me.pnlDataLogging.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlDataLogging.TitleText = "DataLogging"
        Me.pnlDataLogging.TransparentBackground = False
        '
        'fldDataPath
        '
        Me.fldDataPath.ConnectionSelectEnable = False
        Me.fldDataPath.DataIdent = ""
        Me.fldDataPath.DataType = FZ_CustomControl.DATATYPE.ALPHANUMERIC
        Me.fldDataPath.ExSupportFolder = New String() {"RAMDisk"}
        Me.fldDataPath.FolderName = "\RAMDisk\"
        Me.fldDataPath.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.fldDataPath.IsImageFolder = False
        Me.fldDataPath.IsLocalPC = False
        Me.fldDataPath.IsMemFolder = False
        Me.fldDataPath.IsUSBMemory = True
        Me.fldDataPath.Location = New System.Drawing.Point(124, 119)
        Me.fldDataPath.Name = "fldDataPath"
        Me.fldDataPath.RefreshWindow = Nothing
        Me.fldDataPath.RootFolder = "\"
        Me.fldDataPath.Size = New System.Drawing.Size(340, 20)
        Me.fldDataPath.StopChangeEvent = True
        Me.fldDataPath.TabIndex = 5
        Me.fldDataPath.TextIdent = ""
        Me.fldDataPath.TransparentBackground = False
        Me.fldDataPath.UnitNo = -1
        Me.fldDataPath.VisibleNewFolder = True
        '
        'lblDataFolder
        '
        Me.lblDataFolder.DataIdent = ""
        Me.lblDataFolder.DataType = FZ_CustomControl.DATATYPE.ALPHANUMERIC
        Me.lblDataFolder.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblDataFolder.Location = New System.Drawing.Point(17, 121)
        Me.lblDataFolder.Name = "lblDataFolder"
        Me.lblDataFolder.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDataFolder.RefreshWindow = Nothing
        Me.lblDataFolder.Size = New System.Drawing.Size(101, 20)
        Me.lblDataFolder.StopChangeEvent = True
        Me.lblDataFolder.TabIndex = 4
        Me.lblDataFolder.Text = "Folder name"
        Me.lblDataFolder.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDataFolder.TextIdent = ""
        Me.lblDataFolder.TransparentBackground = True
        Me.lblDataFolder.UnitNo = -1
        '
        'rdoDataCaseNG
        '
        Me.rdoDataCaseNG.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoDataCaseNG.Location = New System.Drawing.Point(20, 45)
        Me.rdoDataCaseNG.Name = "rdoDataCaseNG"
        Me.rdoDataCaseNG.Size = New System.Drawing.Size(210, 20)
        Me.rdoDataCaseNG.TabIndex = 3
        Me.rdoDataCaseNG.Text = "Save in case of NG"
        '
        'rdoDataSaveAll
        '
        Me.rdoDataSaveAll.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoDataSaveAll.Location = New System.Drawing.Point(20, 67)
        Me.rdoDataSaveAll.Name = "rdoDataSaveAll"
        Me.rdoDataSaveAll.Size = New System.Drawing.Size(210, 20)
        Me.rdoDataSaveAll.TabIndex = 2
        Me.rdoDataSaveAll.Text = "Save all"
        '
        'rdoDataNotSave
        '
        Me.rdoDataNotSave.Checked = True
        Me.rdoDataNotSave.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoDataNotSave.Location = New System.Drawing.Point(20, 23)
        Me.rdoDataNotSave.Name = "rdoDataNotSave"
        Me.rdoDataNotSave.Size = New System.Drawing.Size(210, 20)
        Me.rdoDataNotSave.TabIndex = 1
        Me.rdoDataNotSave.Text = "Do not save"
        '
        'pnlDataSaveIn
        '
        Me.pnlDataSaveIn.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlDataSaveIn.FrameWidth = 2
        Me.pnlDataSaveIn.Location = New System.Drawing.Point(6, 94)
        Me.pnlDataSaveIn.Name = "pnlDataSaveIn"
        Me.pnlDataSaveIn.Size = New System.Drawing.Size(468, 59)
        Me.pnlDataSaveIn.TextIdent = ""
        Me.pnlDataSaveIn.TitleColor = System.Drawing.Color.Black
        Me.pnlDataSaveIn.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlDataSaveIn.TitleText = "Save in"
        Me.pnlDataSaveIn.TransparentBackground = False
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.ChccButtonStyle
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.ALPHANUMERIC
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
        Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(322, 537)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.ChccButtonStyle
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.ALPHANUMERIC
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(420, 537)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.BorderColor = System.Drawing.Color.Empty
        Me.btnHelp.ButtonStyle = FZ_CustomControl.ButtonStyle.ChccButtonStyle
        Me.btnHelp.DataIdent = ""
        Me.btnHelp.DataType = FZ_CustomControl.DATATYPE.ALPHANUMERIC
        Me.btnHelp.DropDownMenu = Nothing
        Me.btnHelp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnHelp.Icon = Nothing
        Me.btnHelp.IconDisabled = Nothing
        Me.btnHelp.ImageDisabled = CType(resources.GetObject("btnHelp.ImageDisabled"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledOFF = CType(resources.GetObject("btnHelp.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledON = CType(resources.GetObject("btnHelp.ImageEnabledON"), System.Drawing.Image)
        Me.btnHelp.Location = New System.Drawing.Point(20, 537)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.RefreshWindow = Nothing
        Me.btnHelp.Size = New System.Drawing.Size(80, 40)
        Me.btnHelp.StopChangeEvent = True
        Me.btnHelp.TabIndex = 7
        Me.btnHelp.Text = "Help"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHelp.TextIdent = ""
        Me.btnHelp.TransparentBackground = False
        Me.btnHelp.UnitNo = -1
        '
        'LoggingSettingForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(518, 586)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.pnlDataLogging)
        Me.Controls.Add(Me.pnlImgLogging)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LoggingSettingForm"
        Me.Text = "LoggingSettingForm"
        Me.pnlImgLogging.ResumeLayout(False)
        Me.pnlMeasureMode.ResumeLayout(False)
        Me.pnlImgSaveIn.ResumeLayout(False)
        Me.pnlDataLogging.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlImgLogging As FZ_CustomControl.GroupPanel
    Friend WithEvents pnlDataLogging As FZ_CustomControl.GroupPanel
    Friend WithEvents rdoImgCaseNG As System.Windows.Forms.RadioButton
    Friend WithEvents rdoImgSaveAll As System.Windows.Forms.RadioButton
    Friend WithEvents rdoImgNotSave As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDataCaseNG As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDataSaveAll As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDataNotSave As System.Windows.Forms.RadioButton
    Friend WithEvents lblImageFolder As FZ_CustomControl.LabelEx
    Friend WithEvents fldImagePath As FZ_CustomControl.FolderBrowser
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnHelp As FZ_CustomControl.ImageButton
    Friend WithEvents fldDataPath As FZ_CustomControl.FolderBrowser
    Friend WithEvents lblDataFolder As FZ_CustomControl.LabelEx
    Friend WithEvents pnlMeasureMode As FZ_CustomControl.GroupPanel
    Friend WithEvents rdoMeasurePriority As System.Windows.Forms.RadioButton
    Friend WithEvents rdoLoggingPriority As System.Windows.Forms.RadioButton
    Friend WithEvents pnlImgSaveIn As FZ_CustomControl.GroupPanel
    Friend WithEvents rdoSaveFile As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSaveMem As System.Windows.Forms.RadioButton
    Friend WithEvents pnlDataSaveIn As FZ_CustomControl.GroupPanel
    Friend WithEvents skbImagePrefix As FZ_CustomControl.SoftKeyboard2
    Friend WithEvents lblImagePrefix As FZ_CustomControl.LabelEx
    Friend WithEvents chkSwitchJudge As System.Windows.Forms.CheckBox
    Friend WithEvents chkSwitchScn As System.Windows.Forms.CheckBox
End Class
