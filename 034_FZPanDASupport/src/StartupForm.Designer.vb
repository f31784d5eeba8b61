<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StartupForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StartupForm))
        Me.pnlScene = New FZ_CustomControl.GroupPanel
        Me.chkSelectScene = New System.Windows.Forms.CheckBox
        Me.cmbScene = New FZ_CustomControl.ComboBoxEx
        Me.cmbSceneGroup = New FZ_CustomControl.SceneGroupComboBox
        Me.lblScene = New FZ_CustomControl.LabelEx
        Me.lblSceneGroup = New FZ_CustomControl.LabelEx
        Me.pnlScreen = New FZ_CustomControl.GroupPanel
        Me.rdoOperation = New System.Windows.Forms.RadioButton
        Me.rdoRegulation = New System.Windows.Forms.RadioButton
        Me.btnHelp = New FZ_CustomControl.ImageButton
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.pnlManager = New FZ_CustomControl.GroupPanel
        Me.rdoManagerClose = New System.Windows.Forms.RadioButton
        Me.rdoManagerOpen = New System.Windows.Forms.RadioButton
        Me.pnlOperationPriority = New FZ_CustomControl.GroupPanel
        Me.rdoMenuOperationPriority = New System.Windows.Forms.RadioButton
        Me.rdoMeasureResultPriority = New System.Windows.Forms.RadioButton
        Me.pnlMeasureInit = New FZ_CustomControl.GroupPanel
        Me.rdoMeasureDrawingPriority = New System.Windows.Forms.RadioButton
        Me.rdoMeasureTriggerPriority = New System.Windows.Forms.RadioButton
        Me.pnlCommunicationModule = New FZ_CustomControl.GroupPanel
        Me.cmbModuleFieldbus = New FZ_CustomControl.ComboBoxEx
        Me.LabelEx6 = New FZ_CustomControl.LabelEx
        Me.cmbModuleParallel = New FZ_CustomControl.ComboBoxEx
        Me.cmbModuleEther = New FZ_CustomControl.ComboBoxEx
        Me.cmbModuleSerial = New FZ_CustomControl.ComboBoxEx
        Me.LabelEx3 = New FZ_CustomControl.LabelEx
        Me.LabelEx2 = New FZ_CustomControl.LabelEx
        Me.LabelEx1 = New FZ_CustomControl.LabelEx
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupPanel1 = New FZ_CustomControl.GroupPanel
        Me.ComboBoxEx1 = New FZ_CustomControl.ComboBoxEx
        Me.cmbOperationMode = New FZ_CustomControl.ComboBoxEx
        Me.LabelEx4 = New FZ_CustomControl.LabelEx
        Me.LabelEx5 = New FZ_CustomControl.LabelEx
        Me.TabSwitchButtons1 = New FZ_CustomControl.TabSwitchButtons
        Me.cmbModuleRemote = New FZ_CustomControl.ComboBoxEx
        Me.LabelEx7 = New FZ_CustomControl.LabelEx
        Me.pnlScene.SuspendLayout()
        Me.pnlScreen.SuspendLayout()
        Me.pnlManager.SuspendLayout()
        Me.pnlOperationPriority.SuspendLayout()
        Me.pnlMeasureInit.SuspendLayout()
        Me.pnlCommunicationModule.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlScene
        '
        Me.pnlScene.Controls.Add(Me.chkSelectScene)
        Me.pnlScene.Controls.Add(Me.cmbScene)
        Me.pnlScene.Controls.Add(Me.cmbSceneGroup)
        Me.pnlScene.Controls.Add(Me.lblScene)
        Me.pnlScene.Controls.Add(Me.lblSceneGroup)
        Me.pnlScene.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlScene.FrameWidth = 2
        Me.pnlScene.Location = New System.Drawing.Point(13, 20)
        Me.pnlScene.Name = "pnlScene"
        Me.pnlScene.Size = New System.Drawing.Size(458, 130)
        Me.pnlScene.TextIdent = ""
        Me.pnlScene.TitleColor = System.Drawing.Color.Black
        Me.pnlScene.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlScene.TitleText = "Scene"
        Me.pnlScene.TransparentBackground = False
        '
        'chkSelectScene
        '
        Me.chkSelectScene.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkSelectScene.Location = New System.Drawing.Point(14, 29)
        Me.chkSelectScene.Name = "chkSelectScene"
        Me.chkSelectScene.Size = New System.Drawing.Size(374, 20)
        Me.chkSelectScene.TabIndex = 4
        Me.chkSelectScene.Text = "CheckBox1"
        '
        'cmbScene
        '
        Me.cmbScene.DataIdent = ""
        Me.cmbScene.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.cmbScene.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbScene.Location = New System.Drawing.Point(167, 81)
        Me.cmbScene.Name = "cmbScene"
        Me.cmbScene.RefreshWindow = Nothing
        Me.cmbScene.Size = New System.Drawing.Size(280, 20)
        Me.cmbScene.TabIndex = 3
        Me.cmbScene.UnitNo = -1
        '
        'cmbSceneGroup
        '
        Me.cmbSceneGroup.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbSceneGroup.Location = New System.Drawing.Point(167, 55)
        Me.cmbSceneGroup.Name = "cmbSceneGroup"
        Me.cmbSceneGroup.Size = New System.Drawing.Size(280, 20)
        Me.cmbSceneGroup.TabIndex = 2
        '
        'lblScene
        '
        Me.lblScene.DataIdent = ""
        Me.lblScene.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.lblScene.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblScene.Location = New System.Drawing.Point(20, 81)
        Me.lblScene.Name = "lblScene"
        Me.lblScene.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblScene.RefreshWindow = Nothing
        Me.lblScene.Size = New System.Drawing.Size(150, 20)
        Me.lblScene.StopChangeEvent = True
        Me.lblScene.TabIndex = 1
        Me.lblScene.Text = "Scene"
        Me.lblScene.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblScene.TextIdent = ""
        Me.lblScene.TransparentBackground = True
        Me.lblScene.UnitNo = -1
        '
        'lblSceneGroup
        '
        Me.lblSceneGroup.DataIdent = ""
        Me.lblSceneGroup.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.lblSceneGroup.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblSceneGroup.Location = New System.Drawing.Point(20, 59)
        Me.lblSceneGroup.Name = "lblSceneGroup"
        Me.lblSceneGroup.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSceneGroup.RefreshWindow = Nothing
        Me.lblSceneGroup.Size = New System.Drawing.Size(150, 20)
        Me.lblSceneGroup.StopChangeEvent = True
        Me.lblSceneGroup.TabIndex = 0
        Me.lblSceneGroup.Text = "Scene Group"
        Me.lblSceneGroup.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSceneGroup.TextIdent = ""
        Me.lblSceneGroup.TransparentBackground = True
        Me.lblSceneGroup.UnitNo = -1
        '
        'pnlScreen
        '
        Me.pnlScreen.Controls.Add(Me.rdoOperation)
        Me.pnlScreen.Controls.Add(Me.rdoRegulation)
        Me.pnlScreen.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlScreen.FrameWidth = 2
        Me.pnlScreen.Location = New System.Drawing.Point(13, 155)
        Me.pnlScreen.Name = "pnlScreen"
        Me.pnlScreen.Size = New System.Drawing.Size(458, 80)
        Me.pnlScreen.TextIdent = ""
        Me.pnlScreen.TitleColor = System.Drawing.Color.Black
        Me.pnlScreen.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlScreen.TitleText = "Screen"
        Me.pnlScreen.TransparentBackground = False
        '
        'rdoOperation
        '
        Me.rdoOperation.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoOperation.Location = New System.Drawing.Point(20, 50)
        Me.rdoOperation.Name = "rdoOperation"
        Me.rdoOperation.Size = New System.Drawing.Size(250, 21)
        Me.rdoOperation.TabIndex = 1
        Me.rdoOperation.TabStop = False
        Me.rdoOperation.Text = "Operation"
        '
        'rdoRegulation
        '
        Me.rdoRegulation.Checked = True
        Me.rdoRegulation.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoRegulation.Location = New System.Drawing.Point(20, 25)
        Me.rdoRegulation.Name = "rdoRegulation"
        Me.rdoRegulation.Size = New System.Drawing.Size(250, 21)
        Me.rdoRegulation.TabIndex = 0
        Me.rdoRegulation.Text = "Regulation"
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.BorderColor = System.Drawing.Color.Empty
        Me.btnHelp.ButtonStyle = FZ_CustomControl.ButtonStyle.Toggle
        Me.btnHelp.DataIdent = ""
        Me.btnHelp.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.btnHelp.DropDownMenu = Nothing
        Me.btnHelp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnHelp.Icon = Nothing
        Me.btnHelp.IconDisabled = Nothing
        Me.btnHelp.ImageDisabled = CType(resources.GetObject("btnHelp.ImageDisabled"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledOFF = CType(resources.GetObject("btnHelp.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledON = CType(resources.GetObject("btnHelp.ImageEnabledON"), System.Drawing.Image)
        Me.btnHelp.Location = New System.Drawing.Point(20, 570)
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
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.Toggle
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(408, 572)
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
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.Toggle
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
        Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(322, 572)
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
        'pnlManager
        '
        Me.pnlManager.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlManager.Controls.Add(Me.rdoManagerClose)
        Me.pnlManager.Controls.Add(Me.rdoManagerOpen)
        Me.pnlManager.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlManager.FrameWidth = 2
        Me.pnlManager.Location = New System.Drawing.Point(13, 240)
        Me.pnlManager.Name = "pnlManager"
        Me.pnlManager.Size = New System.Drawing.Size(458, 80)
        Me.pnlManager.TextIdent = ""
        Me.pnlManager.TitleColor = System.Drawing.Color.Black
        Me.pnlManager.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlManager.TitleText = "Measure Manager Bar"
        Me.pnlManager.TransparentBackground = False
        '
        'rdoManagerClose
        '
        Me.rdoManagerClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoManagerClose.Location = New System.Drawing.Point(20, 50)
        Me.rdoManagerClose.Name = "rdoManagerClose"
        Me.rdoManagerClose.Size = New System.Drawing.Size(250, 21)
        Me.rdoManagerClose.TabIndex = 1
        Me.rdoManagerClose.TabStop = False
        Me.rdoManagerClose.Text = "Close"
        '
        'rdoManagerOpen
        '
        Me.rdoManagerOpen.Checked = True
        Me.rdoManagerOpen.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoManagerOpen.Location = New System.Drawing.Point(20, 25)
        Me.rdoManagerOpen.Name = "rdoManagerOpen"
        Me.rdoManagerOpen.Size = New System.Drawing.Size(250, 21)
        Me.rdoManagerOpen.TabIndex = 0
        Me.rdoManagerOpen.Text = "Open"
        '
        'pnlOperationPriority
        '
        Me.pnlOperationPriority.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlOperationPriority.Controls.Add(Me.rdoMenuOperationPriority)
        Me.pnlOperationPriority.Controls.Add(Me.rdoMeasureResultPriority)
        Me.pnlOperationPriority.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlOperationPriority.FrameWidth = 2
        Me.pnlOperationPriority.Location = New System.Drawing.Point(13, 326)
        Me.pnlOperationPriority.Name = "pnlOperationPriority"
        Me.pnlOperationPriority.Size = New System.Drawing.Size(458, 80)
        Me.pnlOperationPriority.TextIdent = ""
        Me.pnlOperationPriority.TitleColor = System.Drawing.Color.Black
        Me.pnlOperationPriority.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlOperationPriority.TitleText = "Operation Priority"
        Me.pnlOperationPriority.TransparentBackground = False
        '
        'rdoMenuOperationPriority
        '
        Me.rdoMenuOperationPriority.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoMenuOperationPriority.Location = New System.Drawing.Point(20, 52)
        Me.rdoMenuOperationPriority.Name = "rdoMenuOperationPriority"
        Me.rdoMenuOperationPriority.Size = New System.Drawing.Size(250, 21)
        Me.rdoMenuOperationPriority.TabIndex = 1
        Me.rdoMenuOperationPriority.TabStop = False
        Me.rdoMenuOperationPriority.Text = "Menu operation priority"
        '
        'rdoMeasureResultPriority
        '
        Me.rdoMeasureResultPriority.Checked = True
        Me.rdoMeasureResultPriority.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoMeasureResultPriority.Location = New System.Drawing.Point(20, 25)
        Me.rdoMeasureResultPriority.Name = "rdoMeasureResultPriority"
        Me.rdoMeasureResultPriority.Size = New System.Drawing.Size(250, 21)
        Me.rdoMeasureResultPriority.TabIndex = 0
        Me.rdoMeasureResultPriority.Text = "Measure result priority"
        '
        'pnlMeasureInit
        '
        Me.pnlMeasureInit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pnlMeasureInit.Controls.Add(Me.rdoMeasureDrawingPriority)
        Me.pnlMeasureInit.Controls.Add(Me.rdoMeasureTriggerPriority)
        Me.pnlMeasureInit.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlMeasureInit.FrameWidth = 2
        Me.pnlMeasureInit.Location = New System.Drawing.Point(13, 413)
        Me.pnlMeasureInit.Name = "pnlMeasureInit"
        Me.pnlMeasureInit.Size = New System.Drawing.Size(458, 80)
        Me.pnlMeasureInit.TextIdent = ""
        Me.pnlMeasureInit.TitleColor = System.Drawing.Color.Black
        Me.pnlMeasureInit.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlMeasureInit.TitleText = "Measure Init Priority"
        Me.pnlMeasureInit.TransparentBackground = False
        '
        'rdoMeasureDrawingPriority
        '
        Me.rdoMeasureDrawingPriority.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoMeasureDrawingPriority.Location = New System.Drawing.Point(20, 52)
        Me.rdoMeasureDrawingPriority.Name = "rdoMeasureDrawingPriority"
        Me.rdoMeasureDrawingPriority.Size = New System.Drawing.Size(427, 21)
        Me.rdoMeasureDrawingPriority.TabIndex = 1
        Me.rdoMeasureDrawingPriority.TabStop = False
        Me.rdoMeasureDrawingPriority.Text = "Processing of re-drawing on screen priority"
        '
        'rdoMeasureTriggerPriority
        '
        Me.rdoMeasureTriggerPriority.Checked = True
        Me.rdoMeasureTriggerPriority.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoMeasureTriggerPriority.Location = New System.Drawing.Point(20, 25)
        Me.rdoMeasureTriggerPriority.Name = "rdoMeasureTriggerPriority"
        Me.rdoMeasureTriggerPriority.Size = New System.Drawing.Size(427, 21)
        Me.rdoMeasureTriggerPriority.TabIndex = 0
        Me.rdoMeasureTriggerPriority.Text = "Measure trigger priority"
        '
        'pnlCommunicationModule
        '
        Me.pnlCommunicationModule.Controls.Add(Me.LabelEx7)
        Me.pnlCommunicationModule.Controls.Add(Me.cmbModuleRemote)
        Me.pnlCommunicationModule.Controls.Add(Me.cmbModuleFieldbus)
        Me.pnlCommunicationModule.Controls.Add(Me.LabelEx6)
        Me.pnlCommunicationModule.Controls.Add(Me.cmbModuleParallel)
        Me.pnlCommunicationModule.Controls.Add(Me.cmbModuleEther)
        Me.pnlCommunicationModule.Controls.Add(Me.cmbModuleSerial)
        Me.pnlCommunicationModule.Controls.Add(Me.LabelEx3)
        Me.pnlCommunicationModule.Controls.Add(Me.LabelEx2)
        Me.pnlCommunicationModule.Controls.Add(Me.LabelEx1)
        Me.pnlCommunicationModule.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlCommunicationModule.FrameWidth = 2
        Me.pnlCommunicationModule.Location = New System.Drawing.Point(13, 20)
        Me.pnlCommunicationModule.Name = "pnlCommunicationModule"
        Me.pnlCommunicationModule.Size = New System.Drawing.Size(458, 176)
        Me.pnlCommunicationModule.TextIdent = "StartupCommModuleTitle"
        Me.pnlCommunicationModule.TitleColor = System.Drawing.Color.Black
        Me.pnlCommunicationModule.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlCommunicationModule.TitleText = "Communication Module"
        Me.pnlCommunicationModule.TransparentBackground = False
        '
        'cmbModuleFieldbus
        '
        Me.cmbModuleFieldbus.DataIdent = ""
        Me.cmbModuleFieldbus.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.cmbModuleFieldbus.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbModuleFieldbus.Location = New System.Drawing.Point(186, 107)
        Me.cmbModuleFieldbus.Name = "cmbModuleFieldbus"
        Me.cmbModuleFieldbus.RefreshWindow = Nothing
        Me.cmbModuleFieldbus.Size = New System.Drawing.Size(261, 20)
        Me.cmbModuleFieldbus.TabIndex = 11
        Me.cmbModuleFieldbus.TabStop = False
        Me.cmbModuleFieldbus.UnitNo = -1
        '
        'LabelEx6
        '
        Me.LabelEx6.DataIdent = ""
        Me.LabelEx6.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.LabelEx6.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx6.Location = New System.Drawing.Point(14, 107)
        Me.LabelEx6.Name = "LabelEx6"
        Me.LabelEx6.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx6.RefreshWindow = Nothing
        Me.LabelEx6.Size = New System.Drawing.Size(166, 20)
        Me.LabelEx6.StopChangeEvent = True
        Me.LabelEx6.TabIndex = 10
        Me.LabelEx6.Text = "Fieldbus"
        Me.LabelEx6.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx6.TextIdent = "StartupCommModuleFieldbusTitle"
        Me.LabelEx6.TransparentBackground = True
        Me.LabelEx6.UnitNo = -1
        '
        'cmbModuleParallel
        '
        Me.cmbModuleParallel.DataIdent = ""
        Me.cmbModuleParallel.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.cmbModuleParallel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbModuleParallel.Location = New System.Drawing.Point(186, 81)
        Me.cmbModuleParallel.Name = "cmbModuleParallel"
        Me.cmbModuleParallel.RefreshWindow = Nothing
        Me.cmbModuleParallel.Size = New System.Drawing.Size(261, 20)
        Me.cmbModuleParallel.TabIndex = 9
        Me.cmbModuleParallel.TabStop = False
        Me.cmbModuleParallel.UnitNo = -1
        '
        'cmbModuleEther
        '
        Me.cmbModuleEther.DataIdent = ""
        Me.cmbModuleEther.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.cmbModuleEther.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbModuleEther.Location = New System.Drawing.Point(186, 29)
        Me.cmbModuleEther.Name = "cmbModuleEther"
        Me.cmbModuleEther.RefreshWindow = Nothing
        Me.cmbModuleEther.Size = New System.Drawing.Size(261, 20)
        Me.cmbModuleEther.TabIndex = 8
        Me.cmbModuleEther.TabStop = False
        Me.cmbModuleEther.UnitNo = -1
        '
        'cmbModuleSerial
        '
        Me.cmbModuleSerial.DataIdent = ""
        Me.cmbModuleSerial.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.cmbModuleSerial.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbModuleSerial.Location = New System.Drawing.Point(186, 55)
        Me.cmbModuleSerial.Name = "cmbModuleSerial"
        Me.cmbModuleSerial.RefreshWindow = Nothing
        Me.cmbModuleSerial.Size = New System.Drawing.Size(261, 20)
        Me.cmbModuleSerial.TabIndex = 5
        Me.cmbModuleSerial.TabStop = False
        Me.cmbModuleSerial.UnitNo = -1
        '
        'LabelEx3
        '
        Me.LabelEx3.DataIdent = ""
        Me.LabelEx3.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.LabelEx3.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx3.Location = New System.Drawing.Point(14, 81)
        Me.LabelEx3.Name = "LabelEx3"
        Me.LabelEx3.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx3.RefreshWindow = Nothing
        Me.LabelEx3.Size = New System.Drawing.Size(166, 20)
        Me.LabelEx3.StopChangeEvent = True
        Me.LabelEx3.TabIndex = 7
        Me.LabelEx3.Text = "Parallel"
        Me.LabelEx3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx3.TextIdent = "StartupCommModuleParallelTitle"
        Me.LabelEx3.TransparentBackground = True
        Me.LabelEx3.UnitNo = -1
        '
        'LabelEx2
        '
        Me.LabelEx2.DataIdent = ""
        Me.LabelEx2.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.LabelEx2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx2.Location = New System.Drawing.Point(14, 29)
        Me.LabelEx2.Name = "LabelEx2"
        Me.LabelEx2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx2.RefreshWindow = Nothing
        Me.LabelEx2.Size = New System.Drawing.Size(166, 20)
        Me.LabelEx2.StopChangeEvent = True
        Me.LabelEx2.TabIndex = 6
        Me.LabelEx2.Text = "EtherNet "
        Me.LabelEx2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx2.TextIdent = "StartupCommModuleEtherTitle"
        Me.LabelEx2.TransparentBackground = True
        Me.LabelEx2.UnitNo = -1
        '
        'LabelEx1
        '
        Me.LabelEx1.DataIdent = ""
        Me.LabelEx1.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.LabelEx1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx1.Location = New System.Drawing.Point(14, 55)
        Me.LabelEx1.Name = "LabelEx1"
        Me.LabelEx1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx1.RefreshWindow = Nothing
        Me.LabelEx1.Size = New System.Drawing.Size(166, 20)
        Me.LabelEx1.StopChangeEvent = True
        Me.LabelEx1.TabIndex = 5
        Me.LabelEx1.Text = "Serial(RS-232C/422)"
        Me.LabelEx1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx1.TextIdent = "StartupCommModuleSerialTitle"
        Me.LabelEx1.TransparentBackground = True
        Me.LabelEx1.UnitNo = -1
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(-2, 16)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(510, 536)
        Me.TabControl1.TabIndex = 10
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.pnlScene)
        Me.TabPage1.Controls.Add(Me.pnlScreen)
        Me.TabPage1.Controls.Add(Me.pnlMeasureInit)
        Me.TabPage1.Controls.Add(Me.pnlManager)
        Me.TabPage1.Controls.Add(Me.pnlOperationPriority)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(502, 507)
        Me.TabPage1.Text = "一般"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.pnlCommunicationModule)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(502, 507)
        Me.TabPage2.Text = "通信モジュール"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupPanel1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(502, 507)
        Me.TabPage3.Text = "動作モード"
        '
        'GroupPanel1
        '
        Me.GroupPanel1.Controls.Add(Me.ComboBoxEx1)
        Me.GroupPanel1.Controls.Add(Me.cmbOperationMode)
        Me.GroupPanel1.Controls.Add(Me.LabelEx4)
        Me.GroupPanel1.Controls.Add(Me.LabelEx5)
        Me.GroupPanel1.FrameColor = System.Drawing.Color.RoyalBlue
        Me.GroupPanel1.FrameWidth = 2
        Me.GroupPanel1.Location = New System.Drawing.Point(13, 20)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(458, 130)
        Me.GroupPanel1.TextIdent = "OpModeTitle"
        Me.GroupPanel1.TitleColor = System.Drawing.Color.Black
        Me.GroupPanel1.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.GroupPanel1.TitleText = "動作モード設定"
        Me.GroupPanel1.TransparentBackground = False
        '
        'ComboBoxEx1
        '
        Me.ComboBoxEx1.DataIdent = ""
        Me.ComboBoxEx1.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.ComboBoxEx1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.ComboBoxEx1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.ComboBoxEx1.Items.Add("通常表示")
        Me.ComboBoxEx1.Items.Add("並べて表示")
        Me.ComboBoxEx1.Location = New System.Drawing.Point(167, 55)
        Me.ComboBoxEx1.Name = "ComboBoxEx1"
        Me.ComboBoxEx1.RefreshWindow = Nothing
        Me.ComboBoxEx1.Size = New System.Drawing.Size(280, 20)
        Me.ComboBoxEx1.TabIndex = 3
        Me.ComboBoxEx1.UnitNo = -1
        Me.ComboBoxEx1.Visible = False
        '
        'cmbOperationMode
        '
        Me.cmbOperationMode.DataIdent = ""
        Me.cmbOperationMode.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.cmbOperationMode.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbOperationMode.Location = New System.Drawing.Point(167, 29)
        Me.cmbOperationMode.Name = "cmbOperationMode"
        Me.cmbOperationMode.RefreshWindow = Nothing
        Me.cmbOperationMode.Size = New System.Drawing.Size(280, 20)
        Me.cmbOperationMode.TabIndex = 2
        Me.cmbOperationMode.UnitNo = -1
        '
        'LabelEx4
        '
        Me.LabelEx4.DataIdent = ""
        Me.LabelEx4.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.LabelEx4.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx4.Location = New System.Drawing.Point(14, 55)
        Me.LabelEx4.Name = "LabelEx4"
        Me.LabelEx4.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx4.RefreshWindow = Nothing
        Me.LabelEx4.Size = New System.Drawing.Size(150, 20)
        Me.LabelEx4.StopChangeEvent = True
        Me.LabelEx4.TabIndex = 1
        Me.LabelEx4.Text = "メイン画面"
        Me.LabelEx4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx4.TextIdent = ""
        Me.LabelEx4.TransparentBackground = True
        Me.LabelEx4.UnitNo = -1
        Me.LabelEx4.Visible = False
        '
        'LabelEx5
        '
        Me.LabelEx5.DataIdent = ""
        Me.LabelEx5.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.LabelEx5.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx5.Location = New System.Drawing.Point(14, 29)
        Me.LabelEx5.Name = "LabelEx5"
        Me.LabelEx5.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx5.RefreshWindow = Nothing
        Me.LabelEx5.Size = New System.Drawing.Size(150, 20)
        Me.LabelEx5.StopChangeEvent = True
        Me.LabelEx5.TabIndex = 0
        Me.LabelEx5.Text = "動作モード"
        Me.LabelEx5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx5.TextIdent = "OpMode"
        Me.LabelEx5.TransparentBackground = True
        Me.LabelEx5.UnitNo = -1
        '
        'TabSwitchButtons1
        '
        Me.TabSwitchButtons1.ButtonImageDisabled = CType(resources.GetObject("TabSwitchButtons1.ButtonImageDisabled"), System.Drawing.Image)
        Me.TabSwitchButtons1.ButtonImageOFF = CType(resources.GetObject("TabSwitchButtons1.ButtonImageOFF"), System.Drawing.Image)
        Me.TabSwitchButtons1.ButtonImageON = CType(resources.GetObject("TabSwitchButtons1.ButtonImageON"), System.Drawing.Image)
        Me.TabSwitchButtons1.ButtonWidth = 120
        Me.TabSwitchButtons1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular)
        Me.TabSwitchButtons1.Location = New System.Drawing.Point(0, 0)
        Me.TabSwitchButtons1.Name = "TabSwitchButtons1"
        Me.TabSwitchButtons1.Size = New System.Drawing.Size(506, 40)
        Me.TabSwitchButtons1.TabControl = Nothing
        Me.TabSwitchButtons1.TabIndex = 11
        '
        'cmbModuleRemote
        '
        Me.cmbModuleRemote.DataIdent = ""
        Me.cmbModuleRemote.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.cmbModuleRemote.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbModuleRemote.Location = New System.Drawing.Point(186, 133)
        Me.cmbModuleRemote.Name = "cmbModuleRemote"
        Me.cmbModuleRemote.RefreshWindow = Nothing
        Me.cmbModuleRemote.Size = New System.Drawing.Size(261, 20)
        Me.cmbModuleRemote.TabIndex = 12
        Me.cmbModuleRemote.TabStop = False
        Me.cmbModuleRemote.UnitNo = -1
        '
        'LabelEx7
        '
        Me.LabelEx7.DataIdent = ""
        Me.LabelEx7.DataType = FZ_CustomControl.DATATYPE.STRING
        Me.LabelEx7.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx7.Location = New System.Drawing.Point(14, 133)
        Me.LabelEx7.Name = "LabelEx7"
        Me.LabelEx7.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx7.RefreshWindow = Nothing
        Me.LabelEx7.Size = New System.Drawing.Size(166, 20)
        Me.LabelEx7.StopChangeEvent = True
        Me.LabelEx7.TabIndex = 13
        Me.LabelEx7.Text = "Remote"
        Me.LabelEx7.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx7.TextIdent = "StartupCommModuleRemoteTitle"
        Me.LabelEx7.TransparentBackground = True
        Me.LabelEx7.UnitNo = -1
        '
        'StartupForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(506, 625)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.TabSwitchButtons1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "StartupForm"
        Me.Text = "StartupForm"
        Me.pnlScene.ResumeLayout(False)
        Me.pnlScreen.ResumeLayout(False)
        Me.pnlManager.ResumeLayout(False)
        Me.pnlOperationPriority.ResumeLayout(False)
        Me.pnlMeasureInit.ResumeLayout(False)
        Me.pnlCommunicationModule.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlScene As FZ_CustomControl.GroupPanel
    Friend WithEvents pnlScreen As FZ_CustomControl.GroupPanel
    Friend WithEvents btnHelp As FZ_CustomControl.ImageButton
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents lblScene As FZ_CustomControl.LabelEx
    Friend WithEvents lblSceneGroup As FZ_CustomControl.LabelEx
    Friend WithEvents cmbScene As FZ_CustomControl.ComboBoxEx
    Friend WithEvents cmbSceneGroup As FZ_CustomControl.SceneGroupComboBox
    Friend WithEvents rdoOperation As System.Windows.Forms.RadioButton
    Friend WithEvents rdoRegulation As System.Windows.Forms.RadioButton
    Friend WithEvents chkSelectScene As System.Windows.Forms.CheckBox
    Friend WithEvents pnlManager As FZ_CustomControl.GroupPanel
    Friend WithEvents rdoManagerClose As System.Windows.Forms.RadioButton
    Friend WithEvents rdoManagerOpen As System.Windows.Forms.RadioButton
    Friend WithEvents pnlOperationPriority As FZ_CustomControl.GroupPanel
    Friend WithEvents rdoMenuOperationPriority As System.Windows.Forms.RadioButton
    Friend WithEvents rdoMeasureResultPriority As System.Windows.Forms.RadioButton
    Friend WithEvents pnlMeasureInit As FZ_CustomControl.GroupPanel
    Friend WithEvents rdoMeasureDrawingPriority As System.Windows.Forms.RadioButton
    Friend WithEvents rdoMeasureTriggerPriority As System.Windows.Forms.RadioButton
    Friend WithEvents pnlCommunicationModule As FZ_CustomControl.GroupPanel
    Friend WithEvents cmbModuleParallel As FZ_CustomControl.ComboBoxEx
    Friend WithEvents cmbModuleEther As FZ_CustomControl.ComboBoxEx
    Friend WithEvents cmbModuleSerial As FZ_CustomControl.ComboBoxEx
    Friend WithEvents LabelEx3 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx2 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx1 As FZ_CustomControl.LabelEx
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupPanel1 As FZ_CustomControl.GroupPanel
    Friend WithEvents ComboBoxEx1 As FZ_CustomControl.ComboBoxEx
    Friend WithEvents cmbOperationMode As FZ_CustomControl.ComboBoxEx
    Friend WithEvents LabelEx4 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx5 As FZ_CustomControl.LabelEx
    Friend WithEvents TabSwitchButtons1 As FZ_CustomControl.TabSwitchButtons
    Friend WithEvents cmbModuleFieldbus As FZ_CustomControl.ComboBoxEx
    Friend WithEvents LabelEx6 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx7 As FZ_CustomControl.LabelEx
    Friend WithEvents cmbModuleRemote As FZ_CustomControl.ComboBoxEx
End Class
