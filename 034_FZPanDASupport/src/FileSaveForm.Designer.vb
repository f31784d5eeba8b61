<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FileSaveForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FileSaveForm))
        Me.tabFileSave = New System.Windows.Forms.TabControl
        Me.tabSetting = New System.Windows.Forms.TabPage
        Me.pnlSetDestination = New FZ_CustomControl.GroupPanel
        Me.dlgSettingFile = New FZ_CustomControl.FileDialog
        Me.lblSettingFile = New FZ_CustomControl.LabelEx
        Me.pnlSetTarget = New FZ_CustomControl.GroupPanel
        Me.cmbScene = New System.Windows.Forms.ComboBox
        Me.rdoBackup = New System.Windows.Forms.RadioButton
        Me.rdoSceneGroup = New System.Windows.Forms.RadioButton
        Me.rdoScene = New System.Windows.Forms.RadioButton
        Me.rdoSystem = New System.Windows.Forms.RadioButton
        Me.tabLogging = New System.Windows.Forms.TabPage
        Me.pnlLogDestination = New FZ_CustomControl.GroupPanel
        Me.fldLogFolder = New FZ_CustomControl.FolderBrowser
        Me.lblLogFolder = New FZ_CustomControl.LabelEx
        Me.pnlLogTarget = New FZ_CustomControl.GroupPanel
        Me.cmbLogging = New FZ_CustomControl.ComboBoxEx
        Me.rdoLogSelect = New System.Windows.Forms.RadioButton
        Me.rdoLogAll = New System.Windows.Forms.RadioButton
        Me.tabFile = New System.Windows.Forms.TabPage
        Me.pnlFileDestination = New FZ_CustomControl.GroupPanel
        Me.fldFileFolder = New FZ_CustomControl.FolderBrowser
        Me.lblFileFolder = New FZ_CustomControl.LabelEx
        Me.pnlFileTarget = New FZ_CustomControl.GroupPanel
        Me.fldFile = New FZ_CustomControl.FolderBrowser
        Me.dlgFile = New FZ_CustomControl.FileDialog
        Me.cmbFileExt = New FZ_CustomControl.ComboBoxEx
        Me.rdoFile = New System.Windows.Forms.RadioButton
        Me.chkDelete = New System.Windows.Forms.CheckBox
        Me.rdoFolder = New System.Windows.Forms.RadioButton
        Me.btnTabSwitch = New FZ_CustomControl.TabSwitchButtons
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnHelp = New FZ_CustomControl.ImageButton
        Me.tabFileSave.SuspendLayout()
        Me.tabSetting.SuspendLayout()
        Me.pnlSetDestination.SuspendLayout()
        Me.pnlSetTarget.SuspendLayout()
        Me.tabLogging.SuspendLayout()
        Me.pnlLogDestination.SuspendLayout()
        Me.pnlLogTarget.SuspendLayout()
        Me.tabFile.SuspendLayout()
        Me.pnlFileDestination.SuspendLayout()
        Me.pnlFileTarget.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabFileSave
        '
        Me.tabFileSave.Controls.Add(Me.tabSetting)
        Me.tabFileSave.Controls.Add(Me.tabLogging)
        Me.tabFileSave.Controls.Add(Me.tabFile)
        Me.tabFileSave.Location = New System.Drawing.Point(20, 29)
        Me.tabFileSave.Name = "tabFileSave"
        Me.tabFileSave.SelectedIndex = 0
        Me.tabFileSave.Size = New System.Drawing.Size(480, 340)
        Me.tabFileSave.TabIndex = 0
        '
        'tabSetting
        '
        Me.tabSetting.Controls.Add(Me.pnlSetDestination)
        Me.tabSetting.Controls.Add(Me.pnlSetTarget)
        Me.tabSetting.Location = New System.Drawing.Point(4, 25)
        Me.tabSetting.Name = "tabSetting"
        Me.tabSetting.Size = New System.Drawing.Size(472, 311)
        Me.tabSetting.Text = "Setting"
        '
        'pnlSetDestination
        '
        Me.pnlSetDestination.Controls.Add(Me.dlgSettingFile)
        Me.pnlSetDestination.Controls.Add(Me.lblSettingFile)
        Me.pnlSetDestination.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlSetDestination.FrameWidth = 2
        Me.pnlSetDestination.Location = New System.Drawing.Point(10, 200)
        Me.pnlSetDestination.Name = "pnlSetDestination"
        Me.pnlSetDestination.Size = New System.Drawing.Size(450, 70)
        Me.pnlSetDestination.TextIdent = ""
        Me.pnlSetDestination.TitleColor = System.Drawing.Color.Black
        Me.pnlSetDestination.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlSetDestination.TitleText = "Destination"
        Me.pnlSetDestination.TransparentBackground = False
        '
        'dlgSettingFile
        '
        Me.dlgSettingFile.DataIdent = ""
        Me.dlgSettingFile.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.dlgSettingFile.ExSupportFolder = New String() {"RAMDisk"}
        Me.dlgSettingFile.FileName = ""
        Me.dlgSettingFile.Filter = "画像ファイル|*.bmp|全てのファイル|*.*"
        Me.dlgSettingFile.FilterIndex = 0
        Me.dlgSettingFile.IsImage = False
        Me.dlgSettingFile.IsLocalPC = False
        Me.dlgSettingFile.IsMem = False
        Me.dlgSettingFile.IsUSBMemory = True
        Me.dlgSettingFile.Location = New System.Drawing.Point(130, 30)
        Me.dlgSettingFile.ModeOpen = False
        Me.dlgSettingFile.Name = "dlgSettingFile"
        Me.dlgSettingFile.PreviewEnabled = False
        Me.dlgSettingFile.RefreshWindow = Nothing
        Me.dlgSettingFile.RootFolder = "\"
        Me.dlgSettingFile.Size = New System.Drawing.Size(300, 20)
        Me.dlgSettingFile.StopChangeEvent = True
        Me.dlgSettingFile.TabIndex = 2
        Me.dlgSettingFile.TextIdent = ""
        Me.dlgSettingFile.TextIdentFilter = ""
        Me.dlgSettingFile.TransparentBackground = False
        Me.dlgSettingFile.UnitNo = -1
        '
        'lblSettingFile
        '
        Me.lblSettingFile.DataIdent = ""
        Me.lblSettingFile.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.lblSettingFile.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblSettingFile.Location = New System.Drawing.Point(20, 30)
        Me.lblSettingFile.Name = "lblSettingFile"
        Me.lblSettingFile.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSettingFile.RefreshWindow = Nothing
        Me.lblSettingFile.Size = New System.Drawing.Size(110, 20)
        Me.lblSettingFile.StopChangeEvent = True
        Me.lblSettingFile.TabIndex = 1
        Me.lblSettingFile.Text = "FileName"
        Me.lblSettingFile.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSettingFile.TextIdent = ""
        Me.lblSettingFile.TransparentBackground = True
        Me.lblSettingFile.UnitNo = -1
        '
        'pnlSetTarget
        '
        Me.pnlSetTarget.Controls.Add(Me.cmbScene)
        Me.pnlSetTarget.Controls.Add(Me.rdoBackup)
        Me.pnlSetTarget.Controls.Add(Me.rdoSceneGroup)
        Me.pnlSetTarget.Controls.Add(Me.rdoScene)
        Me.pnlSetTarget.Controls.Add(Me.rdoSystem)
        Me.pnlSetTarget.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlSetTarget.FrameWidth = 2
        Me.pnlSetTarget.Location = New System.Drawing.Point(10, 10)
        Me.pnlSetTarget.Name = "pnlSetTarget"
        Me.pnlSetTarget.Size = New System.Drawing.Size(450, 180)
        Me.pnlSetTarget.TextIdent = ""
        Me.pnlSetTarget.TitleColor = System.Drawing.Color.Black
        Me.pnlSetTarget.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlSetTarget.TitleText = "Target"
        Me.pnlSetTarget.TransparentBackground = False
        '
        'cmbScene
        '
        Me.cmbScene.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbScene.Location = New System.Drawing.Point(180, 30)
        Me.cmbScene.Name = "cmbScene"
        Me.cmbScene.Size = New System.Drawing.Size(250, 20)
        Me.cmbScene.TabIndex = 5
        '
        'rdoBackup
        '
        Me.rdoBackup.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoBackup.Location = New System.Drawing.Point(20, 135)
        Me.rdoBackup.Name = "rdoBackup"
        Me.rdoBackup.Size = New System.Drawing.Size(300, 20)
        Me.rdoBackup.TabIndex = 3
        Me.rdoBackup.TabStop = False
        Me.rdoBackup.Text = "BackupData"
        '
        'rdoSceneGroup
        '
        Me.rdoSceneGroup.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoSceneGroup.Location = New System.Drawing.Point(20, 65)
        Me.rdoSceneGroup.Name = "rdoSceneGroup"
        Me.rdoSceneGroup.Size = New System.Drawing.Size(300, 20)
        Me.rdoSceneGroup.TabIndex = 2
        Me.rdoSceneGroup.TabStop = False
        Me.rdoSceneGroup.Text = "ScenegroupData"
        '
        'rdoScene
        '
        Me.rdoScene.Checked = True
        Me.rdoScene.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoScene.Location = New System.Drawing.Point(20, 30)
        Me.rdoScene.Name = "rdoScene"
        Me.rdoScene.Size = New System.Drawing.Size(138, 20)
        Me.rdoScene.TabIndex = 1
        Me.rdoScene.Text = "SceneData"
        '
        'rdoSystem
        '
        Me.rdoSystem.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoSystem.Location = New System.Drawing.Point(20, 100)
        Me.rdoSystem.Name = "rdoSystem"
        Me.rdoSystem.Size = New System.Drawing.Size(300, 20)
        Me.rdoSystem.TabIndex = 0
        Me.rdoSystem.TabStop = False
        Me.rdoSystem.Text = "SystemData"
        '
        'tabLogging
        '
        Me.tabLogging.Controls.Add(Me.pnlLogDestination)
        Me.tabLogging.Controls.Add(Me.pnlLogTarget)
        Me.tabLogging.Location = New System.Drawing.Point(4, 25)
        Me.tabLogging.Name = "tabLogging"
        Me.tabLogging.Size = New System.Drawing.Size(472, 311)
        Me.tabLogging.Text = "Logging"
        '
        'pnlLogDestination
        '
        Me.pnlLogDestination.Controls.Add(Me.fldLogFolder)
        Me.pnlLogDestination.Controls.Add(Me.lblLogFolder)
        Me.pnlLogDestination.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlLogDestination.FrameWidth = 2
        Me.pnlLogDestination.Location = New System.Drawing.Point(10, 150)
        Me.pnlLogDestination.Name = "pnlLogDestination"
        Me.pnlLogDestination.Size = New System.Drawing.Size(450, 70)
        Me.pnlLogDestination.TextIdent = ""
        Me.pnlLogDestination.TitleColor = System.Drawing.Color.Black
        Me.pnlLogDestination.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlLogDestination.TitleText = "Destination"
        Me.pnlLogDestination.TransparentBackground = False
        '
        'fldLogFolder
        '
        Me.fldLogFolder.ConnectionSelectEnable = False
        Me.fldLogFolder.DataIdent = ""
        Me.fldLogFolder.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.fldLogFolder.ExSupportFolder = New String() {"RAMDisk"}
        Me.fldLogFolder.FolderName = ""
        Me.fldLogFolder.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.fldLogFolder.IsImageFolder = False
        Me.fldLogFolder.IsLocalPC = False
        Me.fldLogFolder.IsMemFolder = False
        Me.fldLogFolder.IsUSBMemory = True
        Me.fldLogFolder.Location = New System.Drawing.Point(130, 30)
        Me.fldLogFolder.Name = "fldLogFolder"
        Me.fldLogFolder.RefreshWindow = Nothing
        Me.fldLogFolder.RootFolder = "\"
        Me.fldLogFolder.Size = New System.Drawing.Size(300, 20)
        Me.fldLogFolder.StopChangeEvent = True
        Me.fldLogFolder.TabIndex = 2
        Me.fldLogFolder.TextIdent = ""
        Me.fldLogFolder.TransparentBackground = False
        Me.fldLogFolder.UnitNo = -1
        Me.fldLogFolder.VisibleNewFolder = True
        '
        'lblLogFolder
        '
        Me.lblLogFolder.DataIdent = ""
        Me.lblLogFolder.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.lblLogFolder.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblLogFolder.Location = New System.Drawing.Point(20, 30)
        Me.lblLogFolder.Name = "lblLogFolder"
        Me.lblLogFolder.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblLogFolder.RefreshWindow = Nothing
        Me.lblLogFolder.Size = New System.Drawing.Size(110, 20)
        Me.lblLogFolder.StopChangeEvent = True
        Me.lblLogFolder.TabIndex = 1
        Me.lblLogFolder.Text = "FolderName"
        Me.lblLogFolder.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblLogFolder.TextIdent = ""
        Me.lblLogFolder.TransparentBackground = True
        Me.lblLogFolder.UnitNo = -1
        '
        'pnlLogTarget
        '
        Me.pnlLogTarget.Controls.Add(Me.cmbLogging)
        Me.pnlLogTarget.Controls.Add(Me.rdoLogSelect)
        Me.pnlLogTarget.Controls.Add(Me.rdoLogAll)
        Me.pnlLogTarget.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlLogTarget.FrameWidth = 2
        Me.pnlLogTarget.Location = New System.Drawing.Point(10, 10)
        Me.pnlLogTarget.Name = "pnlLogTarget"
        Me.pnlLogTarget.Size = New System.Drawing.Size(450, 120)
        Me.pnlLogTarget.TextIdent = ""
        Me.pnlLogTarget.TitleColor = System.Drawing.Color.Black
        Me.pnlLogTarget.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlLogTarget.TitleText = "Target"
        Me.pnlLogTarget.TransparentBackground = False
        '
        'cmbLogging
        '
        Me.cmbLogging.DataIdent = ""
        Me.cmbLogging.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.cmbLogging.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbLogging.Location = New System.Drawing.Point(190, 65)
        Me.cmbLogging.Name = "cmbLogging"
        Me.cmbLogging.RefreshWindow = Nothing
        Me.cmbLogging.Size = New System.Drawing.Size(240, 20)
        Me.cmbLogging.TabIndex = 5
        Me.cmbLogging.UnitNo = -1
        '
        'rdoLogSelect
        '
        Me.rdoLogSelect.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoLogSelect.Location = New System.Drawing.Point(20, 65)
        Me.rdoLogSelect.Name = "rdoLogSelect"
        Me.rdoLogSelect.Size = New System.Drawing.Size(164, 20)
        Me.rdoLogSelect.TabIndex = 2
        Me.rdoLogSelect.TabStop = False
        Me.rdoLogSelect.Text = "LoggingImageSelect"
        '
        'rdoLogAll
        '
        Me.rdoLogAll.Checked = True
        Me.rdoLogAll.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoLogAll.Location = New System.Drawing.Point(20, 30)
        Me.rdoLogAll.Name = "rdoLogAll"
        Me.rdoLogAll.Size = New System.Drawing.Size(276, 20)
        Me.rdoLogAll.TabIndex = 1
        Me.rdoLogAll.Text = "AllLoggingImage"
        '
        'tabFile
        '
        Me.tabFile.Controls.Add(Me.pnlFileDestination)
        Me.tabFile.Controls.Add(Me.pnlFileTarget)
        Me.tabFile.Location = New System.Drawing.Point(4, 25)
        Me.tabFile.Name = "tabFile"
        Me.tabFile.Size = New System.Drawing.Size(472, 311)
        Me.tabFile.Text = "File"
        '
        'pnlFileDestination
        '
        Me.pnlFileDestination.Controls.Add(Me.fldFileFolder)
        Me.pnlFileDestination.Controls.Add(Me.lblFileFolder)
        Me.pnlFileDestination.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlFileDestination.FrameWidth = 2
        Me.pnlFileDestination.Location = New System.Drawing.Point(10, 200)
        Me.pnlFileDestination.Name = "pnlFileDestination"
        Me.pnlFileDestination.Size = New System.Drawing.Size(450, 70)
        Me.pnlFileDestination.TextIdent = ""
        Me.pnlFileDestination.TitleColor = System.Drawing.Color.Black
        Me.pnlFileDestination.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlFileDestination.TitleText = "Destination"
        Me.pnlFileDestination.TransparentBackground = False
        '
        'fldFileFolder
        '
        Me.fldFileFolder.ConnectionSelectEnable = False
        Me.fldFileFolder.DataIdent = ""
        Me.fldFileFolder.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.fldFileFolder.ExSupportFolder = New String() {"RAMDisk"}
        Me.fldFileFolder.FolderName = ""
        Me.fldFileFolder.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.fldFileFolder.IsImageFolder = False
        Me.fldFileFolder.IsLocalPC = False
        Me.fldFileFolder.IsMemFolder = False
        Me.fldFileFolder.IsUSBMemory = True
        Me.fldFileFolder.Location = New System.Drawing.Point(130, 30)
        Me.fldFileFolder.Name = "fldFileFolder"
        Me.fldFileFolder.RefreshWindow = Nothing
        Me.fldFileFolder.RootFolder = "\"
        Me.fldFileFolder.Size = New System.Drawing.Size(300, 20)
        Me.fldFileFolder.StopChangeEvent = True
        Me.fldFileFolder.TabIndex = 2
        Me.fldFileFolder.TextIdent = ""
        Me.fldFileFolder.TransparentBackground = False
        Me.fldFileFolder.UnitNo = -1
        Me.fldFileFolder.VisibleNewFolder = True
        '
        'lblFileFolder
        '
        Me.lblFileFolder.DataIdent = ""
        Me.lblFileFolder.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.lblFileFolder.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblFileFolder.Location = New System.Drawing.Point(20, 30)
        Me.lblFileFolder.Name = "lblFileFolder"
        Me.lblFileFolder.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblFileFolder.RefreshWindow = Nothing
        Me.lblFileFolder.Size = New System.Drawing.Size(110, 20)
        Me.lblFileFolder.StopChangeEvent = True
        Me.lblFileFolder.TabIndex = 1
        Me.lblFileFolder.Text = "FolderName"
        Me.lblFileFolder.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblFileFolder.TextIdent = ""
        Me.lblFileFolder.TransparentBackground = True
        Me.lblFileFolder.UnitNo = -1
        '
        'pnlFileTarget
        '
        Me.pnlFileTarget.Controls.Add(Me.fldFile)
        Me.pnlFileTarget.Controls.Add(Me.dlgFile)
        Me.pnlFileTarget.Controls.Add(Me.cmbFileExt)
        Me.pnlFileTarget.Controls.Add(Me.rdoFile)
        Me.pnlFileTarget.Controls.Add(Me.chkDelete)
        Me.pnlFileTarget.Controls.Add(Me.rdoFolder)
        Me.pnlFileTarget.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlFileTarget.FrameWidth = 2
        Me.pnlFileTarget.Location = New System.Drawing.Point(10, 10)
        Me.pnlFileTarget.Name = "pnlFileTarget"
        Me.pnlFileTarget.Size = New System.Drawing.Size(450, 180)
        Me.pnlFileTarget.TextIdent = ""
        Me.pnlFileTarget.TitleColor = System.Drawing.Color.Black
        Me.pnlFileTarget.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlFileTarget.TitleText = "Target"
        Me.pnlFileTarget.TransparentBackground = False
        '
        'fldFile
        '
        Me.fldFile.ConnectionSelectEnable = False
        Me.fldFile.DataIdent = ""
        Me.fldFile.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.fldFile.ExSupportFolder = New String() {"RAMDisk"}
        Me.fldFile.FolderName = ""
        Me.fldFile.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.fldFile.IsImageFolder = False
        Me.fldFile.IsLocalPC = False
        Me.fldFile.IsMemFolder = False
        Me.fldFile.IsUSBMemory = True
        Me.fldFile.Location = New System.Drawing.Point(180, 30)
        Me.fldFile.Name = "fldFile"
        Me.fldFile.RefreshWindow = Nothing
        Me.fldFile.RootFolder = "\"
        Me.fldFile.Size = New System.Drawing.Size(250, 20)
        Me.fldFile.StopChangeEvent = True
        Me.fldFile.TabIndex = 7
        Me.fldFile.TextIdent = ""
        Me.fldFile.TransparentBackground = False
        Me.fldFile.UnitNo = -1
        Me.fldFile.VisibleNewFolder = True
        '
        'dlgFile
        '
        Me.dlgFile.DataIdent = ""
        Me.dlgFile.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.dlgFile.ExSupportFolder = New String() {"RAMDisk"}
        Me.dlgFile.FileName = ""
        Me.dlgFile.Filter = "画像ファイル|*.bmp|全てのファイル|*.*"
        Me.dlgFile.FilterIndex = 0
        Me.dlgFile.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.dlgFile.IsImage = False
        Me.dlgFile.IsLocalPC = False
        Me.dlgFile.IsMem = False
        Me.dlgFile.IsUSBMemory = True
        Me.dlgFile.Location = New System.Drawing.Point(180, 100)
        Me.dlgFile.ModeOpen = False
        Me.dlgFile.Name = "dlgFile"
        Me.dlgFile.PreviewEnabled = False
        Me.dlgFile.RefreshWindow = Nothing
        Me.dlgFile.RootFolder = "\"
        Me.dlgFile.Size = New System.Drawing.Size(250, 20)
        Me.dlgFile.StopChangeEvent = True
        Me.dlgFile.TabIndex = 6
        Me.dlgFile.TextIdent = ""
        Me.dlgFile.TextIdentFilter = ""
        Me.dlgFile.TransparentBackground = False
        Me.dlgFile.UnitNo = -1
        '
        'cmbFileExt
        '
        Me.cmbFileExt.DataIdent = ""
        Me.cmbFileExt.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.cmbFileExt.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbFileExt.Location = New System.Drawing.Point(180, 65)
        Me.cmbFileExt.Name = "cmbFileExt"
        Me.cmbFileExt.RefreshWindow = Nothing
        Me.cmbFileExt.Size = New System.Drawing.Size(250, 20)
        Me.cmbFileExt.TabIndex = 5
        Me.cmbFileExt.UnitNo = -1
        '
        'rdoFile
        '
        Me.rdoFile.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoFile.Location = New System.Drawing.Point(20, 100)
        Me.rdoFile.Name = "rdoFile"
        Me.rdoFile.Size = New System.Drawing.Size(135, 20)
        Me.rdoFile.TabIndex = 3
        Me.rdoFile.TabStop = False
        Me.rdoFile.Text = "File"
        '
        'chkDelete
        '
        Me.chkDelete.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkDelete.Location = New System.Drawing.Point(20, 132)
        Me.chkDelete.Name = "chkDelete"
        Me.chkDelete.Size = New System.Drawing.Size(291, 20)
        Me.chkDelete.TabIndex = 1
        Me.chkDelete.Text = "Delete"
        '
        'rdoFolder
        '
        Me.rdoFolder.Checked = True
        Me.rdoFolder.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoFolder.Location = New System.Drawing.Point(20, 30)
        Me.rdoFolder.Name = "rdoFolder"
        Me.rdoFolder.Size = New System.Drawing.Size(150, 20)
        Me.rdoFolder.TabIndex = 0
        Me.rdoFolder.Text = "Folder"
        '
        'btnTabSwitch
        '
        Me.btnTabSwitch.ButtonImageDisabled = CType(resources.GetObject("btnTabSwitch.ButtonImageDisabled"), System.Drawing.Image)
        Me.btnTabSwitch.ButtonImageOFF = CType(resources.GetObject("btnTabSwitch.ButtonImageOFF"), System.Drawing.Image)
        Me.btnTabSwitch.ButtonImageON = CType(resources.GetObject("btnTabSwitch.ButtonImageON"), System.Drawing.Image)
        Me.btnTabSwitch.ButtonWidth = 160
        Me.btnTabSwitch.Location = New System.Drawing.Point(20, 21)
        Me.btnTabSwitch.Name = "btnTabSwitch"
        Me.btnTabSwitch.Size = New System.Drawing.Size(480, 35)
        Me.btnTabSwitch.TabControl = Nothing
        Me.btnTabSwitch.TabIndex = 4
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.IMAGE
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
        Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(330, 390)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 1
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
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.IMAGE
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(420, 390)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 2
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
        Me.btnHelp.ButtonStyle = FZ_CustomControl.ButtonStyle.IMAGE
        Me.btnHelp.DataIdent = ""
        Me.btnHelp.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.btnHelp.DropDownMenu = Nothing
        Me.btnHelp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnHelp.Icon = Nothing
        Me.btnHelp.IconDisabled = Nothing
        Me.btnHelp.ImageDisabled = CType(resources.GetObject("btnHelp.ImageDisabled"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledOFF = CType(resources.GetObject("btnHelp.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledON = CType(resources.GetObject("btnHelp.ImageEnabledON"), System.Drawing.Image)
        Me.btnHelp.Location = New System.Drawing.Point(20, 390)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.RefreshWindow = Nothing
        Me.btnHelp.Size = New System.Drawing.Size(80, 40)
        Me.btnHelp.StopChangeEvent = True
        Me.btnHelp.TabIndex = 3
        Me.btnHelp.Text = "Help"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHelp.TextIdent = ""
        Me.btnHelp.TransparentBackground = False
        Me.btnHelp.UnitNo = -1
        '
        'FileSaveForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(518, 445)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnTabSwitch)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.tabFileSave)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FileSaveForm"
        Me.Text = "FileSaveForm"
        Me.tabFileSave.ResumeLayout(False)
        Me.tabSetting.ResumeLayout(False)
        Me.pnlSetDestination.ResumeLayout(False)
        Me.pnlSetTarget.ResumeLayout(False)
        Me.tabLogging.ResumeLayout(False)
        Me.pnlLogDestination.ResumeLayout(False)
        Me.pnlLogTarget.ResumeLayout(False)
        Me.tabFile.ResumeLayout(False)
        Me.pnlFileDestination.ResumeLayout(False)
        Me.pnlFileTarget.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabFileSave As System.Windows.Forms.TabControl
    Friend WithEvents tabSetting As System.Windows.Forms.TabPage
    Friend WithEvents pnlSetDestination As FZ_CustomControl.GroupPanel
    Friend WithEvents pnlSetTarget As FZ_CustomControl.GroupPanel
    Friend WithEvents tabLogging As System.Windows.Forms.TabPage
    Friend WithEvents pnlLogDestination As FZ_CustomControl.GroupPanel
    Friend WithEvents pnlLogTarget As FZ_CustomControl.GroupPanel
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnHelp As FZ_CustomControl.ImageButton
    Friend WithEvents rdoLogSelect As System.Windows.Forms.RadioButton
    Friend WithEvents rdoLogAll As System.Windows.Forms.RadioButton
    Friend WithEvents lblLogFolder As FZ_CustomControl.LabelEx
    Friend WithEvents rdoBackup As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSceneGroup As System.Windows.Forms.RadioButton
    Friend WithEvents rdoScene As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSystem As System.Windows.Forms.RadioButton
    Friend WithEvents dlgSettingFile As FZ_CustomControl.FileDialog
    Friend WithEvents lblSettingFile As FZ_CustomControl.LabelEx
    Friend WithEvents cmbScene As System.Windows.Forms.ComboBox
    Friend WithEvents fldLogFolder As FZ_CustomControl.FolderBrowser
    Friend WithEvents btnTabSwitch As FZ_CustomControl.TabSwitchButtons
    Friend WithEvents cmbLogging As FZ_CustomControl.ComboBoxEx
    Friend WithEvents tabFile As System.Windows.Forms.TabPage
    Friend WithEvents pnlFileDestination As FZ_CustomControl.GroupPanel
    Friend WithEvents fldFileFolder As FZ_CustomControl.FolderBrowser
    Friend WithEvents lblFileFolder As FZ_CustomControl.LabelEx
    Friend WithEvents pnlFileTarget As FZ_CustomControl.GroupPanel
    Friend WithEvents rdoFile As System.Windows.Forms.RadioButton
    Friend WithEvents cmbFileExt As FZ_CustomControl.ComboBoxEx
    Friend WithEvents chkDelete As System.Windows.Forms.CheckBox
    Friend WithEvents rdoFolder As System.Windows.Forms.RadioButton
    Friend WithEvents dlgFile As FZ_CustomControl.FileDialog
    Friend WithEvents fldFile As FZ_CustomControl.FolderBrowser
End Class
