Partial Public Class CustomDesignForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    '''<summary>
    '''デザイナ サポートに必要なメソッドです。このメソッドの内容を 
    '''コード エディタで変更しないでください。
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CustomDesignForm))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.pnlParamBase = New System.Windows.Forms.Panel
        Me.pnlMacroCommand = New System.Windows.Forms.Panel
        Me.btnMacroEditor = New FZ_CustomControl.ImageButton
        Me.skbBtnMacroCommand = New FZ_CustomControl.SoftKeyboard
        Me.lblMacroCommand = New FZ_CustomControl.LabelEx
        Me.pnlDialogResult = New System.Windows.Forms.Panel
        Me.lblDialogResult = New FZ_CustomControl.LabelEx
        Me.numDialogResultValue = New FZ_CustomControl.NumericBox
        Me.pnlBtnData = New System.Windows.Forms.Panel
        Me.lblBtnData = New FZ_CustomControl.LabelEx
        Me.skbBtnData = New FZ_CustomControl.SoftKeyboard
        Me.pnlVariable = New System.Windows.Forms.Panel
        Me.pnlDialogId = New FZ_CustomControl.GroupPanel
        Me.btnDialogIdVar = New FZ_CustomControl.ImageButton
        Me.cmbTargetDialogID = New FZ_CustomControl.ComboBoxEx
        Me.txtDialogIdVar = New System.Windows.Forms.TextBox
        Me.lblTargetDialogID = New FZ_CustomControl.LabelEx
        Me.lblDialogIdVar = New FZ_CustomControl.LabelEx
        Me.pnlPicBox = New System.Windows.Forms.Panel
        Me.btnPicBoxFilePath = New FZ_CustomControl.ImageButton
        Me.cmbPicBoxSizeMode = New FZ_CustomControl.ComboBoxEx
        Me.lblPicBoxSizeMode = New FZ_CustomControl.LabelEx
        Me.skbPicBoxFilePath = New FZ_CustomControl.SoftKeyboard
        Me.lblPicBoxFilePath = New FZ_CustomControl.LabelEx
        Me.pnlEvent = New System.Windows.Forms.Panel
        Me.cmbEvent = New FZ_CustomControl.ComboBoxEx
        Me.lblEvent = New FZ_CustomControl.LabelEx
        Me.pnlMaxMin = New System.Windows.Forms.Panel
        Me.lblDigitNum = New FZ_CustomControl.LabelEx
        Me.numDigitNum = New FZ_CustomControl.NumericBox
        Me.lblMaxValue = New FZ_CustomControl.LabelEx
        Me.numMinValue = New FZ_CustomControl.NumericBox
        Me.numMaxValue = New FZ_CustomControl.NumericBox
        Me.lblMinValue = New FZ_CustomControl.LabelEx
        Me.pnlRdoValue = New System.Windows.Forms.Panel
        Me.numRdoValue = New FZ_CustomControl.NumericBox
        Me.lblRdoValue = New FZ_CustomControl.LabelEx
        Me.pnlItemSet = New System.Windows.Forms.Panel
        Me.btnItemSetting = New FZ_CustomControl.ImageButton
        Me.picBoxResize = New System.Windows.Forms.PictureBox
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.grpProperty = New FZ_CustomControl.GroupPanel
        Me.numPositionY = New FZ_CustomControl.NumericBox
        Me.numPositionX = New FZ_CustomControl.NumericBox
        Me.skbItemTitle = New FZ_CustomControl.SoftKeyboard
        Me.lblDisplayPositionXY = New FZ_CustomControl.LabelEx
        Me.lblItemID = New FZ_CustomControl.LabelEx
        Me.lblItemTitle = New FZ_CustomControl.LabelEx
        Me.grpItemList = New FZ_CustomControl.GroupPanel
        Me.listItem = New System.Windows.Forms.ListView
        Me.clmItemID = New System.Windows.Forms.ColumnHeader
        Me.clmItemKind = New System.Windows.Forms.ColumnHeader
        Me.pnlItemEditButtons = New System.Windows.Forms.Panel
        Me.btnDown = New FZ_CustomControl.ImageButton
        Me.btnAdd = New FZ_CustomControl.ImageButton
        Me.btnUp = New FZ_CustomControl.ImageButton
        Me.btnCopy = New FZ_CustomControl.ImageButton
        Me.btnDelete = New FZ_CustomControl.ImageButton
        Me.btnPaste = New FZ_CustomControl.ImageButton
        Me.btnGrid = New FZ_CustomControl.ImageButton
        Me.btnOffsetH = New FZ_CustomControl.ImageButton
        Me.btnOffsetV = New FZ_CustomControl.ImageButton
        Me.btnBottom = New FZ_CustomControl.ImageButton
        Me.btnTop = New FZ_CustomControl.ImageButton
        Me.btnRight = New FZ_CustomControl.ImageButton
        Me.btnLeft = New FZ_CustomControl.ImageButton
        Me.btnPreview = New FZ_CustomControl.ImageButton
        Me.pnlPosButtons = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        Me.pnlParamBase.SuspendLayout()
        Me.pnlMacroCommand.SuspendLayout()
        Me.pnlDialogResult.SuspendLayout()
        Me.pnlBtnData.SuspendLayout()
        Me.pnlVariable.SuspendLayout()
        Me.pnlDialogId.SuspendLayout()
        Me.pnlPicBox.SuspendLayout()
        Me.pnlEvent.SuspendLayout()
        Me.pnlMaxMin.SuspendLayout()
        Me.pnlRdoValue.SuspendLayout()
        Me.pnlItemSet.SuspendLayout()
        CType(Me.picBoxResize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpProperty.SuspendLayout()
        Me.grpItemList.SuspendLayout()
        Me.pnlItemEditButtons.SuspendLayout()
        Me.pnlPosButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoScrollMargin = New System.Drawing.Size(24, 24)
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.Controls.Add(Me.pnlParamBase)
        Me.Panel1.Controls.Add(Me.picBoxResize)
        Me.Panel1.Controls.Add(Me.TabControl)
        Me.Panel1.Location = New System.Drawing.Point(374, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(628, 629)
        Me.Panel1.TabIndex = 111
        '
        'pnlParamBase
        '
        Me.pnlParamBase.Controls.Add(Me.pnlMacroCommand)
        Me.pnlParamBase.Controls.Add(Me.pnlDialogResult)
        Me.pnlParamBase.Controls.Add(Me.pnlBtnData)
        Me.pnlParamBase.Controls.Add(Me.pnlVariable)
        Me.pnlParamBase.Controls.Add(Me.pnlPicBox)
        Me.pnlParamBase.Controls.Add(Me.pnlEvent)
        Me.pnlParamBase.Controls.Add(Me.pnlMaxMin)
        Me.pnlParamBase.Controls.Add(Me.pnlRdoValue)
        Me.pnlParamBase.Controls.Add(Me.pnlItemSet)
        Me.pnlParamBase.Location = New System.Drawing.Point(152, 8)
        Me.pnlParamBase.Name = "pnlParamBase"
        Me.pnlParamBase.Size = New System.Drawing.Size(356, 492)
        Me.pnlParamBase.TabIndex = 0
        '
        'pnlMacroCommand
        '
        Me.pnlMacroCommand.Controls.Add(Me.btnMacroEditor)
        Me.pnlMacroCommand.Controls.Add(Me.skbBtnMacroCommand)
        Me.pnlMacroCommand.Controls.Add(Me.lblMacroCommand)
        Me.pnlMacroCommand.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMacroCommand.Location = New System.Drawing.Point(0, 409)
        Me.pnlMacroCommand.Name = "pnlMacroCommand"
        Me.pnlMacroCommand.Size = New System.Drawing.Size(356, 41)
        Me.pnlMacroCommand.TabIndex = 0
        '
        'btnMacroEditor
        '
        Me.btnMacroEditor.BorderColor = System.Drawing.Color.Empty
        Me.btnMacroEditor.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnMacroEditor.DataIdent = ""
        Me.btnMacroEditor.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.btnMacroEditor.DropDownMenu = Nothing
        Me.btnMacroEditor.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnMacroEditor.Icon = CType(resources.GetObject("btnMacroEditor.Icon"), System.Drawing.Image)
        Me.btnMacroEditor.IconDisabled = Nothing
        Me.btnMacroEditor.ImageDisabled = Nothing
        Me.btnMacroEditor.ImageEnabledOFF = Nothing
        Me.btnMacroEditor.ImageEnabledON = Nothing
        Me.btnMacroEditor.Location = New System.Drawing.Point(323, 51)
        Me.btnMacroEditor.Name = "btnMacroEditor"
        Me.btnMacroEditor.RefreshWindow = Nothing
        Me.btnMacroEditor.Size = New System.Drawing.Size(20, 20)
        Me.btnMacroEditor.StopChangeEvent = True
        Me.btnMacroEditor.TabIndex = 120
        Me.btnMacroEditor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMacroEditor.TextIdent = ""
        Me.btnMacroEditor.TransparentBackground = True
        Me.btnMacroEditor.UnitNo = -1
        Me.btnMacroEditor.Visible = False
        '
        'skbBtnMacroCommand
        '
        Me.skbBtnMacroCommand.Caption = " "
        Me.skbBtnMacroCommand.DataIdent = ""
        Me.skbBtnMacroCommand.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.skbBtnMacroCommand.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.skbBtnMacroCommand.ForFileName = False
        Me.skbBtnMacroCommand.JapaneseEnabled = True
        Me.skbBtnMacroCommand.Location = New System.Drawing.Point(160, 12)
        Me.skbBtnMacroCommand.MaxLength = 256
        Me.skbBtnMacroCommand.MinLength = 0
        Me.skbBtnMacroCommand.MultiLine = False
        Me.skbBtnMacroCommand.Name = "skbBtnMacroCommand"
        Me.skbBtnMacroCommand.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbBtnMacroCommand.ReadOnly = False
        Me.skbBtnMacroCommand.RefreshWindow = Nothing
        Me.skbBtnMacroCommand.Size = New System.Drawing.Size(183, 20)
        Me.skbBtnMacroCommand.StopChangeEvent = True
        Me.skbBtnMacroCommand.TabIndex = 111
        Me.skbBtnMacroCommand.TabStop = False
        Me.skbBtnMacroCommand.TextIdent = ""
        Me.skbBtnMacroCommand.TextIdentCaption = ""
        Me.skbBtnMacroCommand.TextString = ""
        Me.skbBtnMacroCommand.TransparentBackground = False
        Me.skbBtnMacroCommand.UnitNo = -1
        '
        'lblMacroCommand
        '
        Me.lblMacroCommand.DataIdent = ""
        Me.lblMacroCommand.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.lblMacroCommand.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblMacroCommand.Location = New System.Drawing.Point(17, 16)
        Me.lblMacroCommand.Name = "lblMacroCommand"
        Me.lblMacroCommand.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMacroCommand.RefreshWindow = Nothing
        Me.lblMacroCommand.Size = New System.Drawing.Size(125, 16)
        Me.lblMacroCommand.StopChangeEvent = True
        Me.lblMacroCommand.TabIndex = 109
        Me.lblMacroCommand.Text = "マクロコマンド : "
        Me.lblMacroCommand.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMacroCommand.TextIdent = ""
        Me.lblMacroCommand.TransparentBackground = True
        Me.lblMacroCommand.UnitNo = -1
        '
        'pnlDialogResult
        '
        Me.pnlDialogResult.Controls.Add(Me.lblDialogResult)
        Me.pnlDialogResult.Controls.Add(Me.numDialogResultValue)
        Me.pnlDialogResult.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDialogResult.Location = New System.Drawing.Point(0, 374)
        Me.pnlDialogResult.Name = "pnlDialogResult"
        Me.pnlDialogResult.Size = New System.Drawing.Size(356, 35)
        Me.pnlDialogResult.TabIndex = 7
        '
        'lblDialogResult
        '
        Me.lblDialogResult.DataIdent = ""
        Me.lblDialogResult.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.lblDialogResult.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDialogResult.Location = New System.Drawing.Point(17, 11)
        Me.lblDialogResult.Name = "lblDialogResult"
        Me.lblDialogResult.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDialogResult.RefreshWindow = Nothing
        Me.lblDialogResult.Size = New System.Drawing.Size(125, 16)
        Me.lblDialogResult.StopChangeEvent = True
        Me.lblDialogResult.TabIndex = 110
        Me.lblDialogResult.Text = "終了コード : "
        Me.lblDialogResult.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDialogResult.TextIdent = ""
        Me.lblDialogResult.TransparentBackground = True
        Me.lblDialogResult.UnitNo = -1
        '
        'numDialogResultValue
        '
        Me.numDialogResultValue.BackColor = System.Drawing.Color.White
        Me.numDialogResultValue.DataIdent = ""
        Me.numDialogResultValue.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.numDialogResultValue.DecimalDigits = 0
        Me.numDialogResultValue.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numDialogResultValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.numDialogResultValue.Location = New System.Drawing.Point(160, 9)
        Me.numDialogResultValue.MaxValue = 9999999.0!
        Me.numDialogResultValue.Measurement = 0
        Me.numDialogResultValue.MinValue = -1.0!
        Me.numDialogResultValue.Name = "numDialogResultValue"
        Me.numDialogResultValue.RefreshWindow = Nothing
        Me.numDialogResultValue.Size = New System.Drawing.Size(183, 20)
        Me.numDialogResultValue.StopChangeEvent = True
        Me.numDialogResultValue.TabIndex = 111
        Me.numDialogResultValue.TextIdent = ""
        Me.numDialogResultValue.TransparentBackground = False
        Me.numDialogResultValue.UnitNo = -1
        Me.numDialogResultValue.Value = 0
        '
        'pnlBtnData
        '
        Me.pnlBtnData.Controls.Add(Me.lblBtnData)
        Me.pnlBtnData.Controls.Add(Me.skbBtnData)
        Me.pnlBtnData.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlBtnData.Location = New System.Drawing.Point(0, 341)
        Me.pnlBtnData.Name = "pnlBtnData"
        Me.pnlBtnData.Size = New System.Drawing.Size(356, 33)
        Me.pnlBtnData.TabIndex = 8
        '
        'lblBtnData
        '
        Me.lblBtnData.DataIdent = ""
        Me.lblBtnData.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.lblBtnData.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblBtnData.Location = New System.Drawing.Point(17, 6)
        Me.lblBtnData.Name = "lblBtnData"
        Me.lblBtnData.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblBtnData.RefreshWindow = Nothing
        Me.lblBtnData.Size = New System.Drawing.Size(125, 16)
        Me.lblBtnData.StopChangeEvent = True
        Me.lblBtnData.TabIndex = 110
        Me.lblBtnData.Text = "設定値 : "
        Me.lblBtnData.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblBtnData.TextIdent = ""
        Me.lblBtnData.TransparentBackground = True
        Me.lblBtnData.UnitNo = -1
        '
        'skbBtnData
        '
        Me.skbBtnData.Caption = " "
        Me.skbBtnData.DataIdent = ""
        Me.skbBtnData.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.skbBtnData.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.skbBtnData.ForFileName = False
        Me.skbBtnData.JapaneseEnabled = True
        Me.skbBtnData.Location = New System.Drawing.Point(160, 4)
        Me.skbBtnData.MaxLength = 32
        Me.skbBtnData.MinLength = 0
        Me.skbBtnData.MultiLine = False
        Me.skbBtnData.Name = "skbBtnData"
        Me.skbBtnData.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbBtnData.ReadOnly = False
        Me.skbBtnData.RefreshWindow = Nothing
        Me.skbBtnData.Size = New System.Drawing.Size(183, 20)
        Me.skbBtnData.StopChangeEvent = True
        Me.skbBtnData.TabIndex = 104
        Me.skbBtnData.TabStop = False
        Me.skbBtnData.TextIdent = ""
        Me.skbBtnData.TextIdentCaption = ""
        Me.skbBtnData.TextString = ""
        Me.skbBtnData.TransparentBackground = False
        Me.skbBtnData.UnitNo = -1
        '
        'pnlVariable
        '
        Me.pnlVariable.Controls.Add(Me.pnlDialogId)
        Me.pnlVariable.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVariable.Location = New System.Drawing.Point(0, 270)
        Me.pnlVariable.Name = "pnlVariable"
        Me.pnlVariable.Size = New System.Drawing.Size(356, 71)
        Me.pnlVariable.TabIndex = 6
        '
        'pnlDialogId
        '
        Me.pnlDialogId.Controls.Add(Me.btnDialogIdVar)
        Me.pnlDialogId.Controls.Add(Me.cmbTargetDialogID)
        Me.pnlDialogId.Controls.Add(Me.txtDialogIdVar)
        Me.pnlDialogId.Controls.Add(Me.lblTargetDialogID)
        Me.pnlDialogId.Controls.Add(Me.lblDialogIdVar)
        Me.pnlDialogId.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlDialogId.FrameWidth = 2
        Me.pnlDialogId.Location = New System.Drawing.Point(4, 6)
        Me.pnlDialogId.Name = "pnlDialogId"
        Me.pnlDialogId.Size = New System.Drawing.Size(344, 62)
        Me.pnlDialogId.TabIndex = 0
        Me.pnlDialogId.TextIdent = ""
        Me.pnlDialogId.TitleColor = System.Drawing.Color.Black
        Me.pnlDialogId.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.pnlDialogId.TitleText = ""
        Me.pnlDialogId.TransparentBackground = False
        '
        'btnDialogIdVar
        '
        Me.btnDialogIdVar.BorderColor = System.Drawing.Color.Empty
        Me.btnDialogIdVar.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnDialogIdVar.DataIdent = ""
        Me.btnDialogIdVar.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.btnDialogIdVar.DropDownMenu = Nothing
        Me.btnDialogIdVar.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.btnDialogIdVar.Icon = Nothing
        Me.btnDialogIdVar.IconDisabled = Nothing
        Me.btnDialogIdVar.ImageDisabled = Nothing
        Me.btnDialogIdVar.ImageEnabledOFF = Nothing
        Me.btnDialogIdVar.ImageEnabledON = Nothing
        Me.btnDialogIdVar.Location = New System.Drawing.Point(319, 34)
        Me.btnDialogIdVar.Name = "btnDialogIdVar"
        Me.btnDialogIdVar.RefreshWindow = Nothing
        Me.btnDialogIdVar.Size = New System.Drawing.Size(20, 20)
        Me.btnDialogIdVar.StopChangeEvent = True
        Me.btnDialogIdVar.TabIndex = 112
        Me.btnDialogIdVar.Text = "..."
        Me.btnDialogIdVar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDialogIdVar.TextIdent = ""
        Me.btnDialogIdVar.TransparentBackground = True
        Me.btnDialogIdVar.UnitNo = -1
        '
        'cmbTargetDialogID
        '
        Me.cmbTargetDialogID.DataIdent = ""
        Me.cmbTargetDialogID.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.cmbTargetDialogID.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbTargetDialogID.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cmbTargetDialogID.Location = New System.Drawing.Point(156, 8)
        Me.cmbTargetDialogID.Name = "cmbTargetDialogID"
        Me.cmbTargetDialogID.RefreshWindow = Nothing
        Me.cmbTargetDialogID.Size = New System.Drawing.Size(183, 21)
        Me.cmbTargetDialogID.TabIndex = 98
        Me.cmbTargetDialogID.UnitNo = -1
        '
        'txtDialogIdVar
        '
        Me.txtDialogIdVar.BackColor = System.Drawing.Color.White
        Me.txtDialogIdVar.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.txtDialogIdVar.Location = New System.Drawing.Point(156, 34)
        Me.txtDialogIdVar.Name = "txtDialogIdVar"
        Me.txtDialogIdVar.ReadOnly = True
        Me.txtDialogIdVar.Size = New System.Drawing.Size(163, 21)
        Me.txtDialogIdVar.TabIndex = 111
        Me.txtDialogIdVar.Text = "aaaa"
        '
        'lblTargetDialogID
        '
        Me.lblTargetDialogID.DataIdent = ""
        Me.lblTargetDialogID.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.lblTargetDialogID.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblTargetDialogID.Location = New System.Drawing.Point(7, 12)
        Me.lblTargetDialogID.Name = "lblTargetDialogID"
        Me.lblTargetDialogID.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTargetDialogID.RefreshWindow = Nothing
        Me.lblTargetDialogID.Size = New System.Drawing.Size(144, 16)
        Me.lblTargetDialogID.StopChangeEvent = True
        Me.lblTargetDialogID.TabIndex = 100
        Me.lblTargetDialogID.Text = "対象ダイアログID : "
        Me.lblTargetDialogID.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTargetDialogID.TextIdent = ""
        Me.lblTargetDialogID.TransparentBackground = True
        Me.lblTargetDialogID.UnitNo = -1
        '
        'lblDialogIdVar
        '
        Me.lblDialogIdVar.DataIdent = ""
        Me.lblDialogIdVar.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.lblDialogIdVar.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDialogIdVar.Location = New System.Drawing.Point(6, 36)
        Me.lblDialogIdVar.Name = "lblDialogIdVar"
        Me.lblDialogIdVar.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDialogIdVar.RefreshWindow = Nothing
        Me.lblDialogIdVar.Size = New System.Drawing.Size(144, 16)
        Me.lblDialogIdVar.StopChangeEvent = True
        Me.lblDialogIdVar.TabIndex = 100
        Me.lblDialogIdVar.Text = "変数 : "
        Me.lblDialogIdVar.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDialogIdVar.TextIdent = ""
        Me.lblDialogIdVar.TransparentBackground = True
        Me.lblDialogIdVar.UnitNo = -1
        '
        'pnlPicBox
        '
        Me.pnlPicBox.Controls.Add(Me.btnPicBoxFilePath)
        Me.pnlPicBox.Controls.Add(Me.cmbPicBoxSizeMode)
        Me.pnlPicBox.Controls.Add(Me.lblPicBoxSizeMode)
        Me.pnlPicBox.Controls.Add(Me.skbPicBoxFilePath)
        Me.pnlPicBox.Controls.Add(Me.lblPicBoxFilePath)
        Me.pnlPicBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlPicBox.Location = New System.Drawing.Point(0, 197)
        Me.pnlPicBox.Name = "pnlPicBox"
        Me.pnlPicBox.Size = New System.Drawing.Size(356, 73)
        Me.pnlPicBox.TabIndex = 5
        '
        'btnPicBoxFilePath
        '
        Me.btnPicBoxFilePath.BorderColor = System.Drawing.Color.Empty
        Me.btnPicBoxFilePath.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnPicBoxFilePath.DataIdent = ""
        Me.btnPicBoxFilePath.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.btnPicBoxFilePath.DropDownMenu = Nothing
        Me.btnPicBoxFilePath.Font = New System.Drawing.Font("ＭＳ ゴシック", 8.0!)
        Me.btnPicBoxFilePath.Icon = Nothing
        Me.btnPicBoxFilePath.IconDisabled = Nothing
        Me.btnPicBoxFilePath.ImageDisabled = Nothing
        Me.btnPicBoxFilePath.ImageEnabledOFF = Nothing
        Me.btnPicBoxFilePath.ImageEnabledON = Nothing
        Me.btnPicBoxFilePath.Location = New System.Drawing.Point(323, 12)
        Me.btnPicBoxFilePath.Name = "btnPicBoxFilePath"
        Me.btnPicBoxFilePath.RefreshWindow = Nothing
        Me.btnPicBoxFilePath.Size = New System.Drawing.Size(20, 20)
        Me.btnPicBoxFilePath.StopChangeEvent = True
        Me.btnPicBoxFilePath.TabIndex = 114
        Me.btnPicBoxFilePath.Text = "..."
        Me.btnPicBoxFilePath.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPicBoxFilePath.TextIdent = ""
        Me.btnPicBoxFilePath.TransparentBackground = True
        Me.btnPicBoxFilePath.UnitNo = -1
        '
        'cmbPicBoxSizeMode
        '
        Me.cmbPicBoxSizeMode.DataIdent = ""
        Me.cmbPicBoxSizeMode.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.cmbPicBoxSizeMode.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbPicBoxSizeMode.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cmbPicBoxSizeMode.Items.AddRange(New Object() {"Normal", "StretchImage", "CenterImage", "Zoom"})
        Me.cmbPicBoxSizeMode.Location = New System.Drawing.Point(160, 43)
        Me.cmbPicBoxSizeMode.Name = "cmbPicBoxSizeMode"
        Me.cmbPicBoxSizeMode.RefreshWindow = Nothing
        Me.cmbPicBoxSizeMode.Size = New System.Drawing.Size(183, 21)
        Me.cmbPicBoxSizeMode.TabIndex = 113
        Me.cmbPicBoxSizeMode.UnitNo = -1
        '
        'lblPicBoxSizeMode
        '
        Me.lblPicBoxSizeMode.DataIdent = ""
        Me.lblPicBoxSizeMode.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.lblPicBoxSizeMode.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblPicBoxSizeMode.Location = New System.Drawing.Point(17, 48)
        Me.lblPicBoxSizeMode.Name = "lblPicBoxSizeMode"
        Me.lblPicBoxSizeMode.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblPicBoxSizeMode.RefreshWindow = Nothing
        Me.lblPicBoxSizeMode.Size = New System.Drawing.Size(125, 16)
        Me.lblPicBoxSizeMode.StopChangeEvent = True
        Me.lblPicBoxSizeMode.TabIndex = 112
        Me.lblPicBoxSizeMode.Text = "モード : "
        Me.lblPicBoxSizeMode.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPicBoxSizeMode.TextIdent = ""
        Me.lblPicBoxSizeMode.TransparentBackground = True
        Me.lblPicBoxSizeMode.UnitNo = -1
        '
        'skbPicBoxFilePath
        '
        Me.skbPicBoxFilePath.Caption = " "
        Me.skbPicBoxFilePath.DataIdent = ""
        Me.skbPicBoxFilePath.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.skbPicBoxFilePath.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.skbPicBoxFilePath.ForFileName = False
        Me.skbPicBoxFilePath.JapaneseEnabled = True
        Me.skbPicBoxFilePath.Location = New System.Drawing.Point(160, 12)
        Me.skbPicBoxFilePath.MaxLength = 256
        Me.skbPicBoxFilePath.MinLength = 0
        Me.skbPicBoxFilePath.MultiLine = False
        Me.skbPicBoxFilePath.Name = "skbPicBoxFilePath"
        Me.skbPicBoxFilePath.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbPicBoxFilePath.ReadOnly = False
        Me.skbPicBoxFilePath.RefreshWindow = Nothing
        Me.skbPicBoxFilePath.Size = New System.Drawing.Size(183, 20)
        Me.skbPicBoxFilePath.StopChangeEvent = True
        Me.skbPicBoxFilePath.TabIndex = 111
        Me.skbPicBoxFilePath.TabStop = False
        Me.skbPicBoxFilePath.TextIdent = ""
        Me.skbPicBoxFilePath.TextIdentCaption = ""
        Me.skbPicBoxFilePath.TextString = ""
        Me.skbPicBoxFilePath.TransparentBackground = False
        Me.skbPicBoxFilePath.UnitNo = -1
        '
        'lblPicBoxFilePath
        '
        Me.lblPicBoxFilePath.DataIdent = ""
        Me.lblPicBoxFilePath.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.lblPicBoxFilePath.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblPicBoxFilePath.Location = New System.Drawing.Point(17, 16)
        Me.lblPicBoxFilePath.Name = "lblPicBoxFilePath"
        Me.lblPicBoxFilePath.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblPicBoxFilePath.RefreshWindow = Nothing
        Me.lblPicBoxFilePath.Size = New System.Drawing.Size(125, 16)
        Me.lblPicBoxFilePath.StopChangeEvent = True
        Me.lblPicBoxFilePath.TabIndex = 109
        Me.lblPicBoxFilePath.Text = "ファイルパス : "
        Me.lblPicBoxFilePath.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPicBoxFilePath.TextIdent = ""
        Me.lblPicBoxFilePath.TransparentBackground = True
        Me.lblPicBoxFilePath.UnitNo = -1
        '
        'pnlEvent
        '
        Me.pnlEvent.Controls.Add(Me.cmbEvent)
        Me.pnlEvent.Controls.Add(Me.lblEvent)
        Me.pnlEvent.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlEvent.Location = New System.Drawing.Point(0, 160)
        Me.pnlEvent.Name = "pnlEvent"
        Me.pnlEvent.Size = New System.Drawing.Size(356, 37)
        Me.pnlEvent.TabIndex = 1
        '
        'cmbEvent
        '
        Me.cmbEvent.DataIdent = ""
        Me.cmbEvent.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.cmbEvent.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbEvent.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cmbEvent.Items.AddRange(New Object() {"OK", "キャンセル", "新規ダイアログ呼出", "適用してダイアログ切替", "キャンセルしてダイアログ切替", "適用", "元に戻す", "データ設定"})
        Me.cmbEvent.Location = New System.Drawing.Point(160, 8)
        Me.cmbEvent.MaxDropDownItems = 10
        Me.cmbEvent.Name = "cmbEvent"
        Me.cmbEvent.RefreshWindow = Nothing
        Me.cmbEvent.Size = New System.Drawing.Size(183, 21)
        Me.cmbEvent.TabIndex = 97
        Me.cmbEvent.UnitNo = -1
        '
        'lblEvent
        '
        Me.lblEvent.DataIdent = ""
        Me.lblEvent.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.lblEvent.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblEvent.Location = New System.Drawing.Point(17, 12)
        Me.lblEvent.Name = "lblEvent"
        Me.lblEvent.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblEvent.RefreshWindow = Nothing
        Me.lblEvent.Size = New System.Drawing.Size(125, 16)
        Me.lblEvent.StopChangeEvent = True
        Me.lblEvent.TabIndex = 99
        Me.lblEvent.Text = "イベント : "
        Me.lblEvent.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblEvent.TextIdent = ""
        Me.lblEvent.TransparentBackground = True
        Me.lblEvent.UnitNo = -1
        '
        'pnlMaxMin
        '
        Me.pnlMaxMin.Controls.Add(Me.lblDigitNum)
        Me.pnlMaxMin.Controls.Add(Me.numDigitNum)
        Me.pnlMaxMin.Controls.Add(Me.lblMaxValue)
        Me.pnlMaxMin.Controls.Add(Me.numMinValue)
        Me.pnlMaxMin.Controls.Add(Me.numMaxValue)
        Me.pnlMaxMin.Controls.Add(Me.lblMinValue)
        Me.pnlMaxMin.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMaxMin.Location = New System.Drawing.Point(0, 72)
        Me.pnlMaxMin.Name = "pnlMaxMin"
        Me.pnlMaxMin.Size = New System.Drawing.Size(356, 88)
        Me.pnlMaxMin.TabIndex = 2
        '
        'lblDigitNum
        '
        Me.lblDigitNum.DataIdent = ""
        Me.lblDigitNum.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.lblDigitNum.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDigitNum.Location = New System.Drawing.Point(17, 12)
        Me.lblDigitNum.Name = "lblDigitNum"
        Me.lblDigitNum.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDigitNum.RefreshWindow = Nothing
        Me.lblDigitNum.Size = New System.Drawing.Size(125, 16)
        Me.lblDigitNum.StopChangeEvent = True
        Me.lblDigitNum.TabIndex = 98
        Me.lblDigitNum.Text = "小数点以下の桁数 : "
        Me.lblDigitNum.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDigitNum.TextIdent = ""
        Me.lblDigitNum.TransparentBackground = True
        Me.lblDigitNum.UnitNo = -1
        '
        'numDigitNum
        '
        Me.numDigitNum.BackColor = System.Drawing.Color.White
        Me.numDigitNum.DataIdent = ""
        Me.numDigitNum.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.numDigitNum.DecimalDigits = 0
        Me.numDigitNum.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numDigitNum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.numDigitNum.Location = New System.Drawing.Point(160, 8)
        Me.numDigitNum.MaxValue = 4.0!
        Me.numDigitNum.Measurement = 4
        Me.numDigitNum.MinValue = 0
        Me.numDigitNum.Name = "numDigitNum"
        Me.numDigitNum.RefreshWindow = Nothing
        Me.numDigitNum.Size = New System.Drawing.Size(183, 20)
        Me.numDigitNum.StopChangeEvent = True
        Me.numDigitNum.TabIndex = 104
        Me.numDigitNum.TextIdent = ""
        Me.numDigitNum.TransparentBackground = False
        Me.numDigitNum.UnitNo = -1
        Me.numDigitNum.Value = 4
        '
        'lblMaxValue
        '
        Me.lblMaxValue.DataIdent = ""
        Me.lblMaxValue.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.lblMaxValue.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblMaxValue.Location = New System.Drawing.Point(17, 38)
        Me.lblMaxValue.Name = "lblMaxValue"
        Me.lblMaxValue.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMaxValue.RefreshWindow = Nothing
        Me.lblMaxValue.Size = New System.Drawing.Size(125, 16)
        Me.lblMaxValue.StopChangeEvent = True
        Me.lblMaxValue.TabIndex = 94
        Me.lblMaxValue.Text = "最大値 : "
        Me.lblMaxValue.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMaxValue.TextIdent = ""
        Me.lblMaxValue.TransparentBackground = True
        Me.lblMaxValue.UnitNo = -1
        '
        'numMinValue
        '
        Me.numMinValue.BackColor = System.Drawing.Color.White
        Me.numMinValue.DataIdent = ""
        Me.numMinValue.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.numMinValue.DecimalDigits = 4
        Me.numMinValue.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numMinValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.numMinValue.Location = New System.Drawing.Point(160, 60)
        Me.numMinValue.MaxValue = 999999.9999R
        Me.numMinValue.Measurement = -999999.9999R
        Me.numMinValue.MinValue = -999999.9999R
        Me.numMinValue.Name = "numMinValue"
        Me.numMinValue.RefreshWindow = Nothing
        Me.numMinValue.Size = New System.Drawing.Size(183, 20)
        Me.numMinValue.StopChangeEvent = True
        Me.numMinValue.TabIndex = 107
        Me.numMinValue.TextIdent = ""
        Me.numMinValue.TransparentBackground = False
        Me.numMinValue.UnitNo = -1
        Me.numMinValue.Value = -999999.9999R
        '
        'numMaxValue
        '
        Me.numMaxValue.BackColor = System.Drawing.Color.White
        Me.numMaxValue.DataIdent = ""
        Me.numMaxValue.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.numMaxValue.DecimalDigits = 4
        Me.numMaxValue.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numMaxValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.numMaxValue.Location = New System.Drawing.Point(160, 34)
        Me.numMaxValue.MaxValue = 999999.9999R
        Me.numMaxValue.Measurement = 999999.9999R
        Me.numMaxValue.MinValue = -999999.9999R
        Me.numMaxValue.Name = "numMaxValue"
        Me.numMaxValue.RefreshWindow = Nothing
        Me.numMaxValue.Size = New System.Drawing.Size(183, 20)
        Me.numMaxValue.StopChangeEvent = True
        Me.numMaxValue.TabIndex = 105
        Me.numMaxValue.TextIdent = ""
        Me.numMaxValue.TransparentBackground = False
        Me.numMaxValue.UnitNo = -1
        Me.numMaxValue.Value = 999999.9999R
        '
        'lblMinValue
        '
        Me.lblMinValue.DataIdent = ""
        Me.lblMinValue.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.lblMinValue.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblMinValue.Location = New System.Drawing.Point(17, 64)
        Me.lblMinValue.Name = "lblMinValue"
        Me.lblMinValue.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMinValue.RefreshWindow = Nothing
        Me.lblMinValue.Size = New System.Drawing.Size(125, 16)
        Me.lblMinValue.StopChangeEvent = True
        Me.lblMinValue.TabIndex = 106
        Me.lblMinValue.Text = "最小値 : "
        Me.lblMinValue.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMinValue.TextIdent = ""
        Me.lblMinValue.TransparentBackground = True
        Me.lblMinValue.UnitNo = -1
        '
        'pnlRdoValue
        '
        Me.pnlRdoValue.Controls.Add(Me.numRdoValue)
        Me.pnlRdoValue.Controls.Add(Me.lblRdoValue)
        Me.pnlRdoValue.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlRdoValue.Location = New System.Drawing.Point(0, 32)
        Me.pnlRdoValue.Name = "pnlRdoValue"
        Me.pnlRdoValue.Size = New System.Drawing.Size(356, 40)
        Me.pnlRdoValue.TabIndex = 3
        '
        'numRdoValue
        '
        Me.numRdoValue.BackColor = System.Drawing.Color.White
        Me.numRdoValue.DataIdent = ""
        Me.numRdoValue.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.numRdoValue.DecimalDigits = 0
        Me.numRdoValue.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numRdoValue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.numRdoValue.Location = New System.Drawing.Point(160, 8)
        Me.numRdoValue.MaxValue = 9999999.0!
        Me.numRdoValue.Measurement = 0
        Me.numRdoValue.MinValue = -1.0!
        Me.numRdoValue.Name = "numRdoValue"
        Me.numRdoValue.RefreshWindow = Nothing
        Me.numRdoValue.Size = New System.Drawing.Size(183, 20)
        Me.numRdoValue.StopChangeEvent = True
        Me.numRdoValue.TabIndex = 108
        Me.numRdoValue.TextIdent = ""
        Me.numRdoValue.TransparentBackground = False
        Me.numRdoValue.UnitNo = -1
        Me.numRdoValue.Value = 0
        '
        'lblRdoValue
        '
        Me.lblRdoValue.DataIdent = ""
        Me.lblRdoValue.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.lblRdoValue.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblRdoValue.Location = New System.Drawing.Point(17, 12)
        Me.lblRdoValue.Name = "lblRdoValue"
        Me.lblRdoValue.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblRdoValue.RefreshWindow = Nothing
        Me.lblRdoValue.Size = New System.Drawing.Size(125, 16)
        Me.lblRdoValue.StopChangeEvent = True
        Me.lblRdoValue.TabIndex = 109
        Me.lblRdoValue.Text = "設定値 : "
        Me.lblRdoValue.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblRdoValue.TextIdent = ""
        Me.lblRdoValue.TransparentBackground = True
        Me.lblRdoValue.UnitNo = -1
        '
        'pnlItemSet
        '
        Me.pnlItemSet.Controls.Add(Me.btnItemSetting)
        Me.pnlItemSet.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlItemSet.Location = New System.Drawing.Point(0, 0)
        Me.pnlItemSet.Name = "pnlItemSet"
        Me.pnlItemSet.Size = New System.Drawing.Size(356, 32)
        Me.pnlItemSet.TabIndex = 4
        '
        'btnItemSetting
        '
        Me.btnItemSetting.BorderColor = System.Drawing.Color.Empty
        Me.btnItemSetting.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnItemSetting.DataIdent = ""
        Me.btnItemSetting.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.btnItemSetting.DropDownMenu = Nothing
        Me.btnItemSetting.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnItemSetting.Icon = Nothing
        Me.btnItemSetting.IconDisabled = Nothing
        Me.btnItemSetting.ImageDisabled = Nothing
        Me.btnItemSetting.ImageEnabledOFF = Nothing
        Me.btnItemSetting.ImageEnabledON = Nothing
        Me.btnItemSetting.Location = New System.Drawing.Point(160, 6)
        Me.btnItemSetting.Name = "btnItemSetting"
        Me.btnItemSetting.RefreshWindow = Nothing
        Me.btnItemSetting.Size = New System.Drawing.Size(183, 20)
        Me.btnItemSetting.StopChangeEvent = True
        Me.btnItemSetting.TabIndex = 110
        Me.btnItemSetting.Text = "アイテム設定"
        Me.btnItemSetting.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnItemSetting.TextIdent = ""
        Me.btnItemSetting.TransparentBackground = False
        Me.btnItemSetting.UnitNo = -1
        '
        'picBoxResize
        '
        Me.picBoxResize.BackColor = System.Drawing.Color.LightSlateGray
        Me.picBoxResize.Location = New System.Drawing.Point(103, 68)
        Me.picBoxResize.Name = "picBoxResize"
        Me.picBoxResize.Size = New System.Drawing.Size(23, 22)
        Me.picBoxResize.TabIndex = 1
        Me.picBoxResize.TabStop = False
        '
        'TabControl
        '
        Me.TabControl.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.TabControl.Location = New System.Drawing.Point(27, 17)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(85, 55)
        Me.TabControl.TabIndex = 3
        '
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = Nothing
        Me.btnCancel.ImageEnabledOFF = Nothing
        Me.btnCancel.ImageEnabledON = Nothing
        Me.btnCancel.Location = New System.Drawing.Point(922, 647)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 95
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = Nothing
        Me.btnOK.ImageEnabledOFF = Nothing
        Me.btnOK.ImageEnabledON = Nothing
        Me.btnOK.Location = New System.Drawing.Point(463, 2)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 94
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'grpProperty
        '
        Me.grpProperty.Controls.Add(Me.numPositionY)
        Me.grpProperty.Controls.Add(Me.numPositionX)
        Me.grpProperty.Controls.Add(Me.skbItemTitle)
        Me.grpProperty.Controls.Add(Me.lblDisplayPositionXY)
        Me.grpProperty.Controls.Add(Me.lblItemID)
        Me.grpProperty.Controls.Add(Me.lblItemTitle)
        Me.grpProperty.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpProperty.FrameWidth = 0
        Me.grpProperty.Location = New System.Drawing.Point(12, 320)
        Me.grpProperty.Name = "grpProperty"
        Me.grpProperty.Size = New System.Drawing.Size(356, 440)
        Me.grpProperty.TabIndex = 108
        Me.grpProperty.TextIdent = ""
        Me.grpProperty.TitleColor = System.Drawing.Color.Black
        Me.grpProperty.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpProperty.TitleText = ""
        Me.grpProperty.TransparentBackground = False
        '
        'numPositionY
        '
        Me.numPositionY.BackColor = System.Drawing.Color.White
        Me.numPositionY.DataIdent = ""
        Me.numPositionY.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.numPositionY.DecimalDigits = 0
        Me.numPositionY.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numPositionY.ForeColor = System.Drawing.Color.Black
        Me.numPositionY.Location = New System.Drawing.Point(253, 56)
        Me.numPositionY.MaxValue = 1080.0!
        Me.numPositionY.Measurement = 0
        Me.numPositionY.MinValue = 0
        Me.numPositionY.Name = "numPositionY"
        Me.numPositionY.RefreshWindow = Nothing
        Me.numPositionY.Size = New System.Drawing.Size(90, 20)
        Me.numPositionY.StopChangeEvent = True
        Me.numPositionY.TabIndex = 103
        Me.numPositionY.TextIdent = ""
        Me.numPositionY.TransparentBackground = False
        Me.numPositionY.UnitNo = -1
        Me.numPositionY.Value = 0
        '
        'numPositionX
        '
        Me.numPositionX.BackColor = System.Drawing.Color.White
        Me.numPositionX.DataIdent = ""
        Me.numPositionX.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.numPositionX.DecimalDigits = 0
        Me.numPositionX.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numPositionX.ForeColor = System.Drawing.Color.Black
        Me.numPositionX.Location = New System.Drawing.Point(160, 56)
        Me.numPositionX.MaxValue = 1920.0!
        Me.numPositionX.Measurement = 0
        Me.numPositionX.MinValue = 0
        Me.numPositionX.Name = "numPositionX"
        Me.numPositionX.RefreshWindow = Nothing
        Me.numPositionX.Size = New System.Drawing.Size(90, 20)
        Me.numPositionX.StopChangeEvent = True
        Me.numPositionX.TabIndex = 102
        Me.numPositionX.TextIdent = ""
        Me.numPositionX.TransparentBackground = False
        Me.numPositionX.UnitNo = -1
        Me.numPositionX.Value = 0
        '
        'skbItemTitle
        '
        Me.skbItemTitle.Caption = " "
        Me.skbItemTitle.DataIdent = ""
        Me.skbItemTitle.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.skbItemTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.skbItemTitle.ForFileName = False
        Me.skbItemTitle.JapaneseEnabled = True
        Me.skbItemTitle.Location = New System.Drawing.Point(160, 32)
        Me.skbItemTitle.MaxLength = 1024
        Me.skbItemTitle.MinLength = 0
        Me.skbItemTitle.MultiLine = False
        Me.skbItemTitle.Name = "skbItemTitle"
        Me.skbItemTitle.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbItemTitle.ReadOnly = False
        Me.skbItemTitle.RefreshWindow = Nothing
        Me.skbItemTitle.Size = New System.Drawing.Size(183, 20)
        Me.skbItemTitle.StopChangeEvent = True
        Me.skbItemTitle.TabIndex = 100
        Me.skbItemTitle.TabStop = False
        Me.skbItemTitle.TextIdent = ""
        Me.skbItemTitle.TextIdentCaption = ""
        Me.skbItemTitle.TextString = ""
        Me.skbItemTitle.TransparentBackground = False
        Me.skbItemTitle.UnitNo = -1
        '
        'lblDisplayPositionXY
        '
        Me.lblDisplayPositionXY.DataIdent = ""
        Me.lblDisplayPositionXY.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.lblDisplayPositionXY.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDisplayPositionXY.Location = New System.Drawing.Point(17, 60)
        Me.lblDisplayPositionXY.Name = "lblDisplayPositionXY"
        Me.lblDisplayPositionXY.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDisplayPositionXY.RefreshWindow = Nothing
        Me.lblDisplayPositionXY.Size = New System.Drawing.Size(125, 16)
        Me.lblDisplayPositionXY.StopChangeEvent = True
        Me.lblDisplayPositionXY.TabIndex = 89
        Me.lblDisplayPositionXY.Text = "表示位置XY : "
        Me.lblDisplayPositionXY.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDisplayPositionXY.TextIdent = ""
        Me.lblDisplayPositionXY.TransparentBackground = True
        Me.lblDisplayPositionXY.UnitNo = -1
        '
        'lblItemID
        '
        Me.lblItemID.DataIdent = ""
        Me.lblItemID.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.lblItemID.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblItemID.Location = New System.Drawing.Point(17, 8)
        Me.lblItemID.Name = "lblItemID"
        Me.lblItemID.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblItemID.RefreshWindow = Nothing
        Me.lblItemID.Size = New System.Drawing.Size(327, 17)
        Me.lblItemID.StopChangeEvent = True
        Me.lblItemID.TabIndex = 53
        Me.lblItemID.Text = "アイテムID"
        Me.lblItemID.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblItemID.TextIdent = ""
        Me.lblItemID.TransparentBackground = True
        Me.lblItemID.UnitNo = -1
        '
        'lblItemTitle
        '
        Me.lblItemTitle.DataIdent = ""
        Me.lblItemTitle.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.lblItemTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblItemTitle.Location = New System.Drawing.Point(17, 36)
        Me.lblItemTitle.Name = "lblItemTitle"
        Me.lblItemTitle.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblItemTitle.RefreshWindow = Nothing
        Me.lblItemTitle.Size = New System.Drawing.Size(125, 16)
        Me.lblItemTitle.StopChangeEvent = True
        Me.lblItemTitle.TabIndex = 51
        Me.lblItemTitle.Text = "タイトル : "
        Me.lblItemTitle.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblItemTitle.TextIdent = ""
        Me.lblItemTitle.TransparentBackground = True
        Me.lblItemTitle.UnitNo = -1
        '
        'grpItemList
        '
        Me.grpItemList.Controls.Add(Me.listItem)
        Me.grpItemList.Controls.Add(Me.pnlItemEditButtons)
        Me.grpItemList.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpItemList.FrameWidth = 2
        Me.grpItemList.Location = New System.Drawing.Point(12, 12)
        Me.grpItemList.Name = "grpItemList"
        Me.grpItemList.Size = New System.Drawing.Size(356, 310)
        Me.grpItemList.TabIndex = 109
        Me.grpItemList.TextIdent = ""
        Me.grpItemList.TitleColor = System.Drawing.Color.Black
        Me.grpItemList.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpItemList.TitleText = ""
        Me.grpItemList.TransparentBackground = False
        '
        'listItem
        '
        Me.listItem.CheckBoxes = True
        Me.listItem.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmItemID, Me.clmItemKind})
        Me.listItem.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.listItem.FullRowSelect = True
        Me.listItem.Location = New System.Drawing.Point(20, 12)
        Me.listItem.Name = "listItem"
        Me.listItem.Size = New System.Drawing.Size(314, 244)
        Me.listItem.TabIndex = 13
        Me.listItem.UseCompatibleStateImageBehavior = False
        Me.listItem.View = System.Windows.Forms.View.Details
        '
        'clmItemID
        '
        Me.clmItemID.Text = "ID"
        Me.clmItemID.Width = 47
        '
        'clmItemKind
        '
        Me.clmItemKind.Text = "アイテム種別"
        Me.clmItemKind.Width = 260
        '
        'pnlItemEditButtons
        '
        Me.pnlItemEditButtons.Controls.Add(Me.btnDown)
        Me.pnlItemEditButtons.Controls.Add(Me.btnAdd)
        Me.pnlItemEditButtons.Controls.Add(Me.btnUp)
        Me.pnlItemEditButtons.Controls.Add(Me.btnCopy)
        Me.pnlItemEditButtons.Controls.Add(Me.btnDelete)
        Me.pnlItemEditButtons.Controls.Add(Me.btnPaste)
        Me.pnlItemEditButtons.Location = New System.Drawing.Point(15, 259)
        Me.pnlItemEditButtons.Name = "pnlItemEditButtons"
        Me.pnlItemEditButtons.Size = New System.Drawing.Size(320, 45)
        Me.pnlItemEditButtons.TabIndex = 20
        '
        'btnDown
        '
        Me.btnDown.BorderColor = System.Drawing.Color.Gray
        Me.btnDown.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnDown.DataIdent = ""
        Me.btnDown.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.btnDown.DropDownMenu = Nothing
        Me.btnDown.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnDown.Icon = CType(resources.GetObject("btnDown.Icon"), System.Drawing.Image)
        Me.btnDown.IconDisabled = CType(resources.GetObject("btnDown.IconDisabled"), System.Drawing.Image)
        Me.btnDown.ImageDisabled = Nothing
        Me.btnDown.ImageEnabledOFF = Nothing
        Me.btnDown.ImageEnabledON = Nothing
        Me.btnDown.Location = New System.Drawing.Point(245, 3)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.RefreshWindow = Nothing
        Me.btnDown.Size = New System.Drawing.Size(40, 40)
        Me.btnDown.StopChangeEvent = True
        Me.btnDown.TabIndex = 19
        Me.btnDown.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDown.TextIdent = ""
        Me.btnDown.TransparentBackground = False
        Me.btnDown.UnitNo = -1
        '
        'btnAdd
        '
        Me.btnAdd.BorderColor = System.Drawing.Color.Gray
        Me.btnAdd.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnAdd.DataIdent = ""
        Me.btnAdd.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.btnAdd.DropDownMenu = Nothing
        Me.btnAdd.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnAdd.Icon = CType(resources.GetObject("btnAdd.Icon"), System.Drawing.Image)
        Me.btnAdd.IconDisabled = CType(resources.GetObject("btnAdd.IconDisabled"), System.Drawing.Image)
        Me.btnAdd.ImageDisabled = Nothing
        Me.btnAdd.ImageEnabledOFF = Nothing
        Me.btnAdd.ImageEnabledON = Nothing
        Me.btnAdd.Location = New System.Drawing.Point(5, 3)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.RefreshWindow = Nothing
        Me.btnAdd.Size = New System.Drawing.Size(40, 40)
        Me.btnAdd.StopChangeEvent = True
        Me.btnAdd.TabIndex = 14
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAdd.TextIdent = ""
        Me.btnAdd.TransparentBackground = False
        Me.btnAdd.UnitNo = -1
        '
        'btnUp
        '
        Me.btnUp.BorderColor = System.Drawing.Color.Gray
        Me.btnUp.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnUp.DataIdent = ""
        Me.btnUp.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.btnUp.DropDownMenu = Nothing
        Me.btnUp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnUp.Icon = CType(resources.GetObject("btnUp.Icon"), System.Drawing.Image)
        Me.btnUp.IconDisabled = CType(resources.GetObject("btnUp.IconDisabled"), System.Drawing.Image)
        Me.btnUp.ImageDisabled = Nothing
        Me.btnUp.ImageEnabledOFF = Nothing
        Me.btnUp.ImageEnabledON = Nothing
        Me.btnUp.Location = New System.Drawing.Point(205, 3)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.RefreshWindow = Nothing
        Me.btnUp.Size = New System.Drawing.Size(40, 40)
        Me.btnUp.StopChangeEvent = True
        Me.btnUp.TabIndex = 18
        Me.btnUp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnUp.TextIdent = ""
        Me.btnUp.TransparentBackground = False
        Me.btnUp.UnitNo = -1
        '
        'btnCopy
        '
        Me.btnCopy.BorderColor = System.Drawing.Color.Gray
        Me.btnCopy.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnCopy.DataIdent = ""
        Me.btnCopy.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.btnCopy.DropDownMenu = Nothing
        Me.btnCopy.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnCopy.Icon = CType(resources.GetObject("btnCopy.Icon"), System.Drawing.Image)
        Me.btnCopy.IconDisabled = CType(resources.GetObject("btnCopy.IconDisabled"), System.Drawing.Image)
        Me.btnCopy.ImageDisabled = Nothing
        Me.btnCopy.ImageEnabledOFF = Nothing
        Me.btnCopy.ImageEnabledON = Nothing
        Me.btnCopy.Location = New System.Drawing.Point(45, 3)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.RefreshWindow = Nothing
        Me.btnCopy.Size = New System.Drawing.Size(40, 40)
        Me.btnCopy.StopChangeEvent = True
        Me.btnCopy.TabIndex = 15
        Me.btnCopy.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCopy.TextIdent = ""
        Me.btnCopy.TransparentBackground = False
        Me.btnCopy.UnitNo = -1
        '
        'btnDelete
        '
        Me.btnDelete.BorderColor = System.Drawing.Color.Gray
        Me.btnDelete.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnDelete.DataIdent = ""
        Me.btnDelete.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.btnDelete.DropDownMenu = Nothing
        Me.btnDelete.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnDelete.Icon = CType(resources.GetObject("btnDelete.Icon"), System.Drawing.Image)
        Me.btnDelete.IconDisabled = CType(resources.GetObject("btnDelete.IconDisabled"), System.Drawing.Image)
        Me.btnDelete.ImageDisabled = Nothing
        Me.btnDelete.ImageEnabledOFF = Nothing
        Me.btnDelete.ImageEnabledON = Nothing
        Me.btnDelete.Location = New System.Drawing.Point(125, 3)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.RefreshWindow = Nothing
        Me.btnDelete.Size = New System.Drawing.Size(40, 40)
        Me.btnDelete.StopChangeEvent = True
        Me.btnDelete.TabIndex = 17
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDelete.TextIdent = ""
        Me.btnDelete.TransparentBackground = False
        Me.btnDelete.UnitNo = -1
        '
        'btnPaste
        '
        Me.btnPaste.BorderColor = System.Drawing.Color.Gray
        Me.btnPaste.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnPaste.DataIdent = ""
        Me.btnPaste.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.btnPaste.DropDownMenu = Nothing
        Me.btnPaste.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnPaste.Icon = CType(resources.GetObject("btnPaste.Icon"), System.Drawing.Image)
        Me.btnPaste.IconDisabled = CType(resources.GetObject("btnPaste.IconDisabled"), System.Drawing.Image)
        Me.btnPaste.ImageDisabled = Nothing
        Me.btnPaste.ImageEnabledOFF = Nothing
        Me.btnPaste.ImageEnabledON = Nothing
        Me.btnPaste.Location = New System.Drawing.Point(85, 3)
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.RefreshWindow = Nothing
        Me.btnPaste.Size = New System.Drawing.Size(40, 40)
        Me.btnPaste.StopChangeEvent = True
        Me.btnPaste.TabIndex = 16
        Me.btnPaste.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPaste.TextIdent = ""
        Me.btnPaste.TransparentBackground = False
        Me.btnPaste.UnitNo = -1
        '
        'btnGrid
        '
        Me.btnGrid.BorderColor = System.Drawing.Color.Empty
        Me.btnGrid.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnGrid.DataIdent = ""
        Me.btnGrid.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.btnGrid.DropDownMenu = Nothing
        Me.btnGrid.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnGrid.Icon = CType(resources.GetObject("btnGrid.Icon"), System.Drawing.Image)
        Me.btnGrid.IconDisabled = Nothing
        Me.btnGrid.ImageDisabled = Nothing
        Me.btnGrid.ImageEnabledOFF = Nothing
        Me.btnGrid.ImageEnabledON = Nothing
        Me.btnGrid.Location = New System.Drawing.Point(3, 3)
        Me.btnGrid.Name = "btnGrid"
        Me.btnGrid.RefreshWindow = Nothing
        Me.btnGrid.Size = New System.Drawing.Size(40, 40)
        Me.btnGrid.StopChangeEvent = True
        Me.btnGrid.TabIndex = 107
        Me.btnGrid.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGrid.TextIdent = ""
        Me.btnGrid.TransparentBackground = True
        Me.btnGrid.UnitNo = -1
        '
        'btnOffsetH
        '
        Me.btnOffsetH.BorderColor = System.Drawing.Color.Gray
        Me.btnOffsetH.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnOffsetH.DataIdent = ""
        Me.btnOffsetH.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.btnOffsetH.DropDownMenu = Nothing
        Me.btnOffsetH.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnOffsetH.Icon = CType(resources.GetObject("btnOffsetH.Icon"), System.Drawing.Image)
        Me.btnOffsetH.IconDisabled = CType(resources.GetObject("btnOffsetH.IconDisabled"), System.Drawing.Image)
        Me.btnOffsetH.ImageDisabled = Nothing
        Me.btnOffsetH.ImageEnabledOFF = Nothing
        Me.btnOffsetH.ImageEnabledON = Nothing
        Me.btnOffsetH.Location = New System.Drawing.Point(259, 2)
        Me.btnOffsetH.Name = "btnOffsetH"
        Me.btnOffsetH.RefreshWindow = Nothing
        Me.btnOffsetH.Size = New System.Drawing.Size(40, 40)
        Me.btnOffsetH.StopChangeEvent = True
        Me.btnOffsetH.TabIndex = 102
        Me.btnOffsetH.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOffsetH.TextIdent = ""
        Me.btnOffsetH.TransparentBackground = False
        Me.btnOffsetH.UnitNo = -1
        '
        'btnOffsetV
        '
        Me.btnOffsetV.BorderColor = System.Drawing.Color.Gray
        Me.btnOffsetV.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnOffsetV.DataIdent = ""
        Me.btnOffsetV.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.btnOffsetV.DropDownMenu = Nothing
        Me.btnOffsetV.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnOffsetV.Icon = CType(resources.GetObject("btnOffsetV.Icon"), System.Drawing.Image)
        Me.btnOffsetV.IconDisabled = CType(resources.GetObject("btnOffsetV.IconDisabled"), System.Drawing.Image)
        Me.btnOffsetV.ImageDisabled = Nothing
        Me.btnOffsetV.ImageEnabledOFF = Nothing
        Me.btnOffsetV.ImageEnabledON = Nothing
        Me.btnOffsetV.Location = New System.Drawing.Point(219, 2)
        Me.btnOffsetV.Name = "btnOffsetV"
        Me.btnOffsetV.RefreshWindow = Nothing
        Me.btnOffsetV.Size = New System.Drawing.Size(40, 40)
        Me.btnOffsetV.StopChangeEvent = True
        Me.btnOffsetV.TabIndex = 101
        Me.btnOffsetV.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOffsetV.TextIdent = ""
        Me.btnOffsetV.TransparentBackground = False
        Me.btnOffsetV.UnitNo = -1
        '
        'btnBottom
        '
        Me.btnBottom.BorderColor = System.Drawing.Color.Gray
        Me.btnBottom.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnBottom.DataIdent = ""
        Me.btnBottom.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.btnBottom.DropDownMenu = Nothing
        Me.btnBottom.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnBottom.Icon = CType(resources.GetObject("btnBottom.Icon"), System.Drawing.Image)
        Me.btnBottom.IconDisabled = CType(resources.GetObject("btnBottom.IconDisabled"), System.Drawing.Image)
        Me.btnBottom.ImageDisabled = Nothing
        Me.btnBottom.ImageEnabledOFF = Nothing
        Me.btnBottom.ImageEnabledON = Nothing
        Me.btnBottom.Location = New System.Drawing.Point(171, 2)
        Me.btnBottom.Name = "btnBottom"
        Me.btnBottom.RefreshWindow = Nothing
        Me.btnBottom.Size = New System.Drawing.Size(40, 40)
        Me.btnBottom.StopChangeEvent = True
        Me.btnBottom.TabIndex = 100
        Me.btnBottom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnBottom.TextIdent = ""
        Me.btnBottom.TransparentBackground = False
        Me.btnBottom.UnitNo = -1
        '
        'btnTop
        '
        Me.btnTop.BorderColor = System.Drawing.Color.Gray
        Me.btnTop.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnTop.DataIdent = ""
        Me.btnTop.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.btnTop.DropDownMenu = Nothing
        Me.btnTop.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnTop.Icon = CType(resources.GetObject("btnTop.Icon"), System.Drawing.Image)
        Me.btnTop.IconDisabled = CType(resources.GetObject("btnTop.IconDisabled"), System.Drawing.Image)
        Me.btnTop.ImageDisabled = Nothing
        Me.btnTop.ImageEnabledOFF = Nothing
        Me.btnTop.ImageEnabledON = Nothing
        Me.btnTop.Location = New System.Drawing.Point(131, 2)
        Me.btnTop.Name = "btnTop"
        Me.btnTop.RefreshWindow = Nothing
        Me.btnTop.Size = New System.Drawing.Size(40, 40)
        Me.btnTop.StopChangeEvent = True
        Me.btnTop.TabIndex = 99
        Me.btnTop.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnTop.TextIdent = ""
        Me.btnTop.TransparentBackground = False
        Me.btnTop.UnitNo = -1
        '
        'btnRight
        '
        Me.btnRight.BorderColor = System.Drawing.Color.Gray
        Me.btnRight.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnRight.DataIdent = ""
        Me.btnRight.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.btnRight.DropDownMenu = Nothing
        Me.btnRight.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnRight.Icon = CType(resources.GetObject("btnRight.Icon"), System.Drawing.Image)
        Me.btnRight.IconDisabled = CType(resources.GetObject("btnRight.IconDisabled"), System.Drawing.Image)
        Me.btnRight.ImageDisabled = Nothing
        Me.btnRight.ImageEnabledOFF = Nothing
        Me.btnRight.ImageEnabledON = Nothing
        Me.btnRight.Location = New System.Drawing.Point(91, 2)
        Me.btnRight.Name = "btnRight"
        Me.btnRight.RefreshWindow = Nothing
        Me.btnRight.Size = New System.Drawing.Size(40, 40)
        Me.btnRight.StopChangeEvent = True
        Me.btnRight.TabIndex = 98
        Me.btnRight.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRight.TextIdent = ""
        Me.btnRight.TransparentBackground = False
        Me.btnRight.UnitNo = -1
        '
        'btnLeft
        '
        Me.btnLeft.BorderColor = System.Drawing.Color.Gray
        Me.btnLeft.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnLeft.DataIdent = ""
        Me.btnLeft.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.btnLeft.DropDownMenu = Nothing
        Me.btnLeft.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnLeft.Icon = CType(resources.GetObject("btnLeft.Icon"), System.Drawing.Image)
        Me.btnLeft.IconDisabled = CType(resources.GetObject("btnLeft.IconDisabled"), System.Drawing.Image)
        Me.btnLeft.ImageDisabled = Nothing
        Me.btnLeft.ImageEnabledOFF = Nothing
        Me.btnLeft.ImageEnabledON = Nothing
        Me.btnLeft.Location = New System.Drawing.Point(51, 2)
        Me.btnLeft.Name = "btnLeft"
        Me.btnLeft.RefreshWindow = Nothing
        Me.btnLeft.Size = New System.Drawing.Size(40, 40)
        Me.btnLeft.StopChangeEvent = True
        Me.btnLeft.TabIndex = 97
        Me.btnLeft.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnLeft.TextIdent = ""
        Me.btnLeft.TransparentBackground = False
        Me.btnLeft.UnitNo = -1
        '
        'btnPreview
        '
        Me.btnPreview.BorderColor = System.Drawing.Color.Gray
        Me.btnPreview.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnPreview.DataIdent = ""
        Me.btnPreview.DataType = FZ_CustomControl.DATATYPE.DATA_BITNORMAL
        Me.btnPreview.DropDownMenu = Nothing
        Me.btnPreview.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnPreview.Icon = CType(resources.GetObject("btnPreview.Icon"), System.Drawing.Image)
        Me.btnPreview.IconDisabled = CType(resources.GetObject("btnPreview.IconDisabled"), System.Drawing.Image)
        Me.btnPreview.ImageDisabled = Nothing
        Me.btnPreview.ImageEnabledOFF = Nothing
        Me.btnPreview.ImageEnabledON = Nothing
        Me.btnPreview.Location = New System.Drawing.Point(374, 693)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.RefreshWindow = Nothing
        Me.btnPreview.Size = New System.Drawing.Size(40, 40)
        Me.btnPreview.StopChangeEvent = True
        Me.btnPreview.TabIndex = 96
        Me.btnPreview.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPreview.TextIdent = ""
        Me.btnPreview.TransparentBackground = False
        Me.btnPreview.UnitNo = -1
        '
        'pnlPosButtons
        '
        Me.pnlPosButtons.Controls.Add(Me.btnGrid)
        Me.pnlPosButtons.Controls.Add(Me.btnOffsetH)
        Me.pnlPosButtons.Controls.Add(Me.btnOK)
        Me.pnlPosButtons.Controls.Add(Me.btnOffsetV)
        Me.pnlPosButtons.Controls.Add(Me.btnLeft)
        Me.pnlPosButtons.Controls.Add(Me.btnBottom)
        Me.pnlPosButtons.Controls.Add(Me.btnRight)
        Me.pnlPosButtons.Controls.Add(Me.btnTop)
        Me.pnlPosButtons.Location = New System.Drawing.Point(374, 645)
        Me.pnlPosButtons.Name = "pnlPosButtons"
        Me.pnlPosButtons.Size = New System.Drawing.Size(546, 46)
        Me.pnlPosButtons.TabIndex = 112
        '
        'CustomDesignForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpProperty)
        Me.Controls.Add(Me.grpItemList)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlPosButtons)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CustomDesignForm"
        Me.Text = "ダイアログ編集"
        Me.Panel1.ResumeLayout(False)
        Me.pnlParamBase.ResumeLayout(False)
        Me.pnlMacroCommand.ResumeLayout(False)
        Me.pnlDialogResult.ResumeLayout(False)
        Me.pnlBtnData.ResumeLayout(False)
        Me.pnlVariable.ResumeLayout(False)
        Me.pnlDialogId.ResumeLayout(False)
        Me.pnlDialogId.PerformLayout()
        Me.pnlPicBox.ResumeLayout(False)
        Me.pnlEvent.ResumeLayout(False)
        Me.pnlMaxMin.ResumeLayout(False)
        Me.pnlRdoValue.ResumeLayout(False)
        Me.pnlItemSet.ResumeLayout(False)
        CType(Me.picBoxResize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpProperty.ResumeLayout(False)
        Me.grpItemList.ResumeLayout(False)
        Me.pnlItemEditButtons.ResumeLayout(False)
        Me.pnlPosButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
