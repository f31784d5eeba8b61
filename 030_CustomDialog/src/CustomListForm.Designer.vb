Partial Class CustomListForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CustomListForm))
        Me.btnPreview = New FZ_CustomControl.ImageButton
        Me.picPreview = New FZ_CustomControl.ImagePanel
        Me.pnlBinarySet = New System.Windows.Forms.Panel
        Me.lblBinUpperDataNo = New FZ_CustomControl.LabelEx
        Me.btnBinReverseDataNo = New FZ_CustomControl.ImageButton
        Me.numBinUpperDataNo = New FZ_CustomControl.NumericBox
        Me.numBinReverseDataNo = New FZ_CustomControl.NumericBox
        Me.btnBinLowerDataNo = New FZ_CustomControl.ImageButton
        Me.lblBinReverseDataNo = New FZ_CustomControl.LabelEx
        Me.lblBinLowerDataNo = New FZ_CustomControl.LabelEx
        Me.btnBinUpperDataNo = New FZ_CustomControl.ImageButton
        Me.numBinLowerDataNo = New FZ_CustomControl.NumericBox
        Me.pnlPositionSet = New System.Windows.Forms.Panel
        Me.btnTargetPositionYDataNo = New FZ_CustomControl.ImageButton
        Me.lblTargetPositionXDataNo = New FZ_CustomControl.LabelEx
        Me.btnTargetPositionXDataNo = New FZ_CustomControl.ImageButton
        Me.numTargetPositionXDataNo = New FZ_CustomControl.NumericBox
        Me.numTargetPositionYDataNo = New FZ_CustomControl.NumericBox
        Me.lblTargetPositionYDataNo = New FZ_CustomControl.LabelEx
        Me.pnlRegionSet = New System.Windows.Forms.Panel
        Me.lblSettingTargetFigureNo = New FZ_CustomControl.LabelEx
        Me.cmbSettingTargetFigureNo = New FZ_CustomControl.ComboBoxEx
        Me.pnlCustom = New System.Windows.Forms.Panel
        Me.lblFormClosingEvent = New FZ_CustomControl.LabelEx
        Me.lblFormLoadEvent = New FZ_CustomControl.LabelEx
        Me.skbFormClosingEvent = New FZ_CustomControl.SoftKeyboard
        Me.skbFormLoadEvent = New FZ_CustomControl.SoftKeyboard
        Me.btnMacroProgramManager = New FZ_CustomControl.ImageButton
        Me.chkUseMacro = New FZ_CustomControl.CheckBoxEx
        Me.lblDialogWidth = New FZ_CustomControl.LabelEx
        Me.numDialogWidth = New FZ_CustomControl.NumericBox
        Me.lblDialogHeight = New FZ_CustomControl.LabelEx
        Me.numDialogHeight = New FZ_CustomControl.NumericBox
        Me.cmbMacroList = New FZ_CustomControl.ComboBoxEx
        Me.numDialogY = New FZ_CustomControl.NumericBox
        Me.numDialogX = New FZ_CustomControl.NumericBox
        Me.btnLocation = New FZ_CustomControl.ImageButton
        Me.lblDialogX = New FZ_CustomControl.LabelEx
        Me.lblDialogY = New FZ_CustomControl.LabelEx
        Me.pnlColorExtract = New System.Windows.Forms.Panel
        Me.lblColorGTargetDataNo = New FZ_CustomControl.LabelEx
        Me.lblColorRTargetDataNo = New FZ_CustomControl.LabelEx
        Me.lblColorBTargetDataNo = New FZ_CustomControl.LabelEx
        Me.lblScatteringRTargetDataNo = New FZ_CustomControl.LabelEx
        Me.btnScatteringBTargetDataNo = New FZ_CustomControl.ImageButton
        Me.lblScatteringGTargetDataNo = New FZ_CustomControl.LabelEx
        Me.btnScatteringGTargetDataNo = New FZ_CustomControl.ImageButton
        Me.lblScatteringBTargetDataNo = New FZ_CustomControl.LabelEx
        Me.btnScatteringRTargetDataNo = New FZ_CustomControl.ImageButton
        Me.numColorRTargetDataNo = New FZ_CustomControl.NumericBox
        Me.btnColorBTargetDataNo = New FZ_CustomControl.ImageButton
        Me.numColorGTargetDataNo = New FZ_CustomControl.NumericBox
        Me.btnColorGTargetDataNo = New FZ_CustomControl.ImageButton
        Me.numColorBTargetDataNo = New FZ_CustomControl.NumericBox
        Me.btnColorRTargetDataNo = New FZ_CustomControl.ImageButton
        Me.numScatteringRTargetDataNo = New FZ_CustomControl.NumericBox
        Me.numScatteringGTargetDataNo = New FZ_CustomControl.NumericBox
        Me.numScatteringBTargetDataNo = New FZ_CustomControl.NumericBox
        Me.grpDialogList = New FZ_CustomControl.GroupPanel
        Me.btnLoadSingle = New FZ_CustomControl.ImageButton
        Me.btnSaveSingle = New FZ_CustomControl.ImageButton
        Me.lblSelectedDialog = New FZ_CustomControl.LabelEx
        Me.cmbSelectedDialog = New FZ_CustomControl.ComboBoxEx
        Me.btnLoad = New FZ_CustomControl.ImageButton
        Me.btnSave = New FZ_CustomControl.ImageButton
        Me.btnEdit = New FZ_CustomControl.ImageButton
        Me.BtnFomat = New FZ_CustomControl.ImageButton
        Me.btnDelete = New FZ_CustomControl.ImageButton
        Me.btnPaste = New FZ_CustomControl.ImageButton
        Me.btnCopy = New FZ_CustomControl.ImageButton
        Me.btnAdd = New FZ_CustomControl.ImageButton
        Me.listDialog = New System.Windows.Forms.ListView
        Me.clmDialogID = New System.Windows.Forms.ColumnHeader
        Me.clmDialogTitle = New System.Windows.Forms.ColumnHeader
        Me.clmDialogKind = New System.Windows.Forms.ColumnHeader
        Me.clmDialogFileName = New System.Windows.Forms.ColumnHeader
        Me.grpProperty = New FZ_CustomControl.GroupPanel
        Me.lblDialogMode = New FZ_CustomControl.LabelEx
        Me.skbTargetUnitLabel = New FZ_CustomControl.SoftKeyboard
        Me.cmbDisplayTargetUnitNo = New FZ_CustomControl.ComboBoxEx
        Me.cmbDisplayTargetSceneNo = New FZ_CustomControl.ComboBoxEx
        Me.lblDialogKindName = New FZ_CustomControl.LabelEx
        Me.lblTargetUnitLabel = New FZ_CustomControl.LabelEx
        Me.lblDisplayTargetUnitNo = New FZ_CustomControl.LabelEx
        Me.lblDisplayTargetSceneNo = New FZ_CustomControl.LabelEx
        Me.lblDialogKind = New FZ_CustomControl.LabelEx
        Me.skbDialogTitle = New FZ_CustomControl.SoftKeyboard
        Me.lblDialogTitle = New FZ_CustomControl.LabelEx
        Me.skbDialogID = New FZ_CustomControl.SoftKeyboard
        Me.lblDialogID = New FZ_CustomControl.LabelEx
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.picPreview.SuspendLayout()
        Me.pnlBinarySet.SuspendLayout()
        Me.pnlPositionSet.SuspendLayout()
        Me.pnlRegionSet.SuspendLayout()
        Me.pnlCustom.SuspendLayout()
        Me.pnlColorExtract.SuspendLayout()
        Me.grpDialogList.SuspendLayout()
        Me.grpProperty.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnPreview
        '
        Me.btnPreview.BorderColor = System.Drawing.Color.Gray
        Me.btnPreview.ButtonStyle = FZ_CustomControl.ButtonStyle.OnOffSwitch
        Me.btnPreview.DataIdent = ""
        Me.btnPreview.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnPreview.DropDownMenu = Nothing
        Me.btnPreview.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnPreview.Icon = CType(resources.GetObject("btnPreview.Icon"), System.Drawing.Image)
        Me.btnPreview.IconDisabled = CType(resources.GetObject("btnPreview.IconDisabled"), System.Drawing.Image)
        Me.btnPreview.ImageDisabled = Nothing
        Me.btnPreview.ImageEnabledOFF = Nothing
        Me.btnPreview.ImageEnabledON = Nothing
        Me.btnPreview.Location = New System.Drawing.Point(318, 688)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.RefreshWindow = Nothing
        Me.btnPreview.Size = New System.Drawing.Size(40, 40)
        Me.btnPreview.StopChangeEvent = True
        Me.btnPreview.TabIndex = 48
        Me.btnPreview.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPreview.TextIdent = ""
        Me.btnPreview.TransparentBackground = True
        Me.btnPreview.UnitNo = -1
        '
        'picPreview
        '
        Me.picPreview.BorderColor = System.Drawing.Color.Empty
        Me.picPreview.Controls.Add(Me.pnlBinarySet)
        Me.picPreview.Controls.Add(Me.pnlPositionSet)
        Me.picPreview.Controls.Add(Me.pnlRegionSet)
        Me.picPreview.Controls.Add(Me.pnlCustom)
        Me.picPreview.ImageDrawMode = FZ_CustomControl.DrawMode.Normal
        Me.picPreview.Location = New System.Drawing.Point(440, 255)
        Me.picPreview.Name = "picPreview"
        Me.picPreview.PanelImage = Nothing
        Me.picPreview.Size = New System.Drawing.Size(565, 427)
        Me.picPreview.TabIndex = 108
        Me.picPreview.TransparentBackground = False
        '
        'pnlBinarySet
        '
        Me.pnlBinarySet.Controls.Add(Me.lblBinUpperDataNo)
        Me.pnlBinarySet.Controls.Add(Me.btnBinReverseDataNo)
        Me.pnlBinarySet.Controls.Add(Me.numBinUpperDataNo)
        Me.pnlBinarySet.Controls.Add(Me.numBinReverseDataNo)
        Me.pnlBinarySet.Controls.Add(Me.btnBinLowerDataNo)
        Me.pnlBinarySet.Controls.Add(Me.lblBinReverseDataNo)
        Me.pnlBinarySet.Controls.Add(Me.lblBinLowerDataNo)
        Me.pnlBinarySet.Controls.Add(Me.btnBinUpperDataNo)
        Me.pnlBinarySet.Controls.Add(Me.numBinLowerDataNo)
        Me.pnlBinarySet.Location = New System.Drawing.Point(8, 232)
        Me.pnlBinarySet.Name = "pnlBinarySet"
        Me.pnlBinarySet.Size = New System.Drawing.Size(410, 80)
        Me.pnlBinarySet.TabIndex = 0
        '
        'lblBinUpperDataNo
        '
        Me.lblBinUpperDataNo.DataIdent = ""
        Me.lblBinUpperDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblBinUpperDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblBinUpperDataNo.Location = New System.Drawing.Point(8, 8)
        Me.lblBinUpperDataNo.Name = "lblBinUpperDataNo"
        Me.lblBinUpperDataNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblBinUpperDataNo.RefreshWindow = Nothing
        Me.lblBinUpperDataNo.Size = New System.Drawing.Size(162, 16)
        Me.lblBinUpperDataNo.StopChangeEvent = True
        Me.lblBinUpperDataNo.TabIndex = 87
        Me.lblBinUpperDataNo.Text = "2値化上限値データ番号 :"
        Me.lblBinUpperDataNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblBinUpperDataNo.TextIdent = ""
        Me.lblBinUpperDataNo.TransparentBackground = True
        Me.lblBinUpperDataNo.UnitNo = -1
        '
        'btnBinReverseDataNo
        '
        Me.btnBinReverseDataNo.BorderColor = System.Drawing.Color.Empty
        Me.btnBinReverseDataNo.ButtonStyle = FZ_CustomControl.ButtonStyle.OnOffSwitch
        Me.btnBinReverseDataNo.DataIdent = ""
        Me.btnBinReverseDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnBinReverseDataNo.DropDownMenu = Nothing
        Me.btnBinReverseDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnBinReverseDataNo.Icon = Nothing
        Me.btnBinReverseDataNo.IconDisabled = Nothing
        Me.btnBinReverseDataNo.ImageDisabled = Nothing
        Me.btnBinReverseDataNo.ImageEnabledOFF = Nothing
        Me.btnBinReverseDataNo.ImageEnabledON = Nothing
        Me.btnBinReverseDataNo.Location = New System.Drawing.Point(288, 56)
        Me.btnBinReverseDataNo.Name = "btnBinReverseDataNo"
        Me.btnBinReverseDataNo.RefreshWindow = Nothing
        Me.btnBinReverseDataNo.Size = New System.Drawing.Size(120, 20)
        Me.btnBinReverseDataNo.StopChangeEvent = True
        Me.btnBinReverseDataNo.TabIndex = 110
        Me.btnBinReverseDataNo.Text = "データ参照"
        Me.btnBinReverseDataNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnBinReverseDataNo.TextIdent = ""
        Me.btnBinReverseDataNo.TransparentBackground = False
        Me.btnBinReverseDataNo.UnitNo = -1
        '
        'numBinUpperDataNo
        '
        Me.numBinUpperDataNo.BackColor = System.Drawing.Color.White
        Me.numBinUpperDataNo.DataIdent = ""
        Me.numBinUpperDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.numBinUpperDataNo.DecimalDigits = 0
        Me.numBinUpperDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numBinUpperDataNo.ForeColor = System.Drawing.Color.Black
        Me.numBinUpperDataNo.Location = New System.Drawing.Point(188, 4)
        Me.numBinUpperDataNo.MaxValue = 999999999.0R
        Me.numBinUpperDataNo.Measurement = -1.0R
        Me.numBinUpperDataNo.MinValue = -1.0R
        Me.numBinUpperDataNo.Name = "numBinUpperDataNo"
        Me.numBinUpperDataNo.RefreshWindow = Nothing
        Me.numBinUpperDataNo.Size = New System.Drawing.Size(94, 20)
        Me.numBinUpperDataNo.StopChangeEvent = True
        Me.numBinUpperDataNo.TabIndex = 92
        Me.numBinUpperDataNo.TextIdent = ""
        Me.numBinUpperDataNo.TransparentBackground = False
        Me.numBinUpperDataNo.UnitNo = -1
        Me.numBinUpperDataNo.Value = -1.0R
        '
        'numBinReverseDataNo
        '
        Me.numBinReverseDataNo.BackColor = System.Drawing.Color.White
        Me.numBinReverseDataNo.DataIdent = ""
        Me.numBinReverseDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.numBinReverseDataNo.DecimalDigits = 0
        Me.numBinReverseDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numBinReverseDataNo.ForeColor = System.Drawing.Color.Black
        Me.numBinReverseDataNo.Location = New System.Drawing.Point(188, 56)
        Me.numBinReverseDataNo.MaxValue = 999999999.0R
        Me.numBinReverseDataNo.Measurement = -1.0R
        Me.numBinReverseDataNo.MinValue = -1.0R
        Me.numBinReverseDataNo.Name = "numBinReverseDataNo"
        Me.numBinReverseDataNo.RefreshWindow = Nothing
        Me.numBinReverseDataNo.Size = New System.Drawing.Size(94, 20)
        Me.numBinReverseDataNo.StopChangeEvent = True
        Me.numBinReverseDataNo.TabIndex = 90
        Me.numBinReverseDataNo.TextIdent = ""
        Me.numBinReverseDataNo.TransparentBackground = False
        Me.numBinReverseDataNo.UnitNo = -1
        Me.numBinReverseDataNo.Value = -1.0R
        '
        'btnBinLowerDataNo
        '
        Me.btnBinLowerDataNo.BorderColor = System.Drawing.Color.Empty
        Me.btnBinLowerDataNo.ButtonStyle = FZ_CustomControl.ButtonStyle.OnOffSwitch
        Me.btnBinLowerDataNo.DataIdent = ""
        Me.btnBinLowerDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnBinLowerDataNo.DropDownMenu = Nothing
        Me.btnBinLowerDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnBinLowerDataNo.Icon = Nothing
        Me.btnBinLowerDataNo.IconDisabled = Nothing
        Me.btnBinLowerDataNo.ImageDisabled = Nothing
        Me.btnBinLowerDataNo.ImageEnabledOFF = Nothing
        Me.btnBinLowerDataNo.ImageEnabledON = Nothing
        Me.btnBinLowerDataNo.Location = New System.Drawing.Point(288, TITLE_HEIGHT)
        Me.btnBinLowerDataNo.Name = "btnBinLowerDataNo"
        Me.btnBinLowerDataNo.RefreshWindow = Nothing
        Me.btnBinLowerDataNo.Size = New System.Drawing.Size(120, 20)
        Me.btnBinLowerDataNo.StopChangeEvent = True
        Me.btnBinLowerDataNo.TabIndex = 109
        Me.btnBinLowerDataNo.Text = "データ参照"
        Me.btnBinLowerDataNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnBinLowerDataNo.TextIdent = ""
        Me.btnBinLowerDataNo.TransparentBackground = False
        Me.btnBinLowerDataNo.UnitNo = -1
        '
        'lblBinReverseDataNo
        '
        Me.lblBinReverseDataNo.DataIdent = ""
        Me.lblBinReverseDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblBinReverseDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblBinReverseDataNo.Location = New System.Drawing.Point(8, 60)
        Me.lblBinReverseDataNo.Name = "lblBinReverseDataNo"
        Me.lblBinReverseDataNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblBinReverseDataNo.RefreshWindow = Nothing
        Me.lblBinReverseDataNo.Size = New System.Drawing.Size(162, 16)
        Me.lblBinReverseDataNo.StopChangeEvent = True
        Me.lblBinReverseDataNo.TabIndex = 89
        Me.lblBinReverseDataNo.Text = "2値反転データ番号 :"
        Me.lblBinReverseDataNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblBinReverseDataNo.TextIdent = ""
        Me.lblBinReverseDataNo.TransparentBackground = True
        Me.lblBinReverseDataNo.UnitNo = -1
        '
        'lblBinLowerDataNo
        '
        Me.lblBinLowerDataNo.DataIdent = ""
        Me.lblBinLowerDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblBinLowerDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblBinLowerDataNo.Location = New System.Drawing.Point(8, 34)
        Me.lblBinLowerDataNo.Name = "lblBinLowerDataNo"
        Me.lblBinLowerDataNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblBinLowerDataNo.RefreshWindow = Nothing
        Me.lblBinLowerDataNo.Size = New System.Drawing.Size(162, 16)
        Me.lblBinLowerDataNo.StopChangeEvent = True
        Me.lblBinLowerDataNo.TabIndex = 88
        Me.lblBinLowerDataNo.Text = "2値化下限値データ番号 :"
        Me.lblBinLowerDataNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblBinLowerDataNo.TextIdent = ""
        Me.lblBinLowerDataNo.TransparentBackground = True
        Me.lblBinLowerDataNo.UnitNo = -1
        '
        'btnBinUpperDataNo
        '
        Me.btnBinUpperDataNo.BorderColor = System.Drawing.Color.Empty
        Me.btnBinUpperDataNo.ButtonStyle = FZ_CustomControl.ButtonStyle.OnOffSwitch
        Me.btnBinUpperDataNo.DataIdent = ""
        Me.btnBinUpperDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnBinUpperDataNo.DropDownMenu = Nothing
        Me.btnBinUpperDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnBinUpperDataNo.Icon = Nothing
        Me.btnBinUpperDataNo.IconDisabled = Nothing
        Me.btnBinUpperDataNo.ImageDisabled = Nothing
        Me.btnBinUpperDataNo.ImageEnabledOFF = Nothing
        Me.btnBinUpperDataNo.ImageEnabledON = Nothing
        Me.btnBinUpperDataNo.Location = New System.Drawing.Point(288, 4)
        Me.btnBinUpperDataNo.Name = "btnBinUpperDataNo"
        Me.btnBinUpperDataNo.RefreshWindow = Nothing
        Me.btnBinUpperDataNo.Size = New System.Drawing.Size(120, 20)
        Me.btnBinUpperDataNo.StopChangeEvent = True
        Me.btnBinUpperDataNo.TabIndex = 108
        Me.btnBinUpperDataNo.Text = "データ参照"
        Me.btnBinUpperDataNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnBinUpperDataNo.TextIdent = ""
        Me.btnBinUpperDataNo.TransparentBackground = False
        Me.btnBinUpperDataNo.UnitNo = -1
        '
        'numBinLowerDataNo
        '
        Me.numBinLowerDataNo.BackColor = System.Drawing.Color.White
        Me.numBinLowerDataNo.DataIdent = ""
        Me.numBinLowerDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.numBinLowerDataNo.DecimalDigits = 0
        Me.numBinLowerDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numBinLowerDataNo.ForeColor = System.Drawing.Color.Black
        Me.numBinLowerDataNo.Location = New System.Drawing.Point(188, TITLE_HEIGHT)
        Me.numBinLowerDataNo.MaxValue = 999999999.0R
        Me.numBinLowerDataNo.Measurement = -1.0R
        Me.numBinLowerDataNo.MinValue = -1.0R
        Me.numBinLowerDataNo.Name = "numBinLowerDataNo"
        Me.numBinLowerDataNo.RefreshWindow = Nothing
        Me.numBinLowerDataNo.Size = New System.Drawing.Size(94, 20)
        Me.numBinLowerDataNo.StopChangeEvent = True
        Me.numBinLowerDataNo.TabIndex = 91
        Me.numBinLowerDataNo.TextIdent = ""
        Me.numBinLowerDataNo.TransparentBackground = False
        Me.numBinLowerDataNo.UnitNo = -1
        Me.numBinLowerDataNo.Value = -1.0R
        '
        'pnlPositionSet
        '
        Me.pnlPositionSet.Controls.Add(Me.btnTargetPositionYDataNo)
        Me.pnlPositionSet.Controls.Add(Me.lblTargetPositionXDataNo)
        Me.pnlPositionSet.Controls.Add(Me.btnTargetPositionXDataNo)
        Me.pnlPositionSet.Controls.Add(Me.numTargetPositionXDataNo)
        Me.pnlPositionSet.Controls.Add(Me.numTargetPositionYDataNo)
        Me.pnlPositionSet.Controls.Add(Me.lblTargetPositionYDataNo)
        Me.pnlPositionSet.Location = New System.Drawing.Point(8, 360)
        Me.pnlPositionSet.Name = "pnlPositionSet"
        Me.pnlPositionSet.Size = New System.Drawing.Size(410, 56)
        Me.pnlPositionSet.TabIndex = 1
        '
        'btnTargetPositionYDataNo
        '
        Me.btnTargetPositionYDataNo.BorderColor = System.Drawing.Color.Empty
        Me.btnTargetPositionYDataNo.ButtonStyle = FZ_CustomControl.ButtonStyle.OnOffSwitch
        Me.btnTargetPositionYDataNo.DataIdent = ""
        Me.btnTargetPositionYDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnTargetPositionYDataNo.DropDownMenu = Nothing
        Me.btnTargetPositionYDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnTargetPositionYDataNo.Icon = Nothing
        Me.btnTargetPositionYDataNo.IconDisabled = Nothing
        Me.btnTargetPositionYDataNo.ImageDisabled = Nothing
        Me.btnTargetPositionYDataNo.ImageEnabledOFF = Nothing
        Me.btnTargetPositionYDataNo.ImageEnabledON = Nothing
        Me.btnTargetPositionYDataNo.Location = New System.Drawing.Point(288, TITLE_HEIGHT)
        Me.btnTargetPositionYDataNo.Name = "btnTargetPositionYDataNo"
        Me.btnTargetPositionYDataNo.RefreshWindow = Nothing
        Me.btnTargetPositionYDataNo.Size = New System.Drawing.Size(120, 20)
        Me.btnTargetPositionYDataNo.StopChangeEvent = True
        Me.btnTargetPositionYDataNo.TabIndex = 101
        Me.btnTargetPositionYDataNo.Text = "データ参照"
        Me.btnTargetPositionYDataNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnTargetPositionYDataNo.TextIdent = ""
        Me.btnTargetPositionYDataNo.TransparentBackground = False
        Me.btnTargetPositionYDataNo.UnitNo = -1
        '
        'lblTargetPositionXDataNo
        '
        Me.lblTargetPositionXDataNo.DataIdent = ""
        Me.lblTargetPositionXDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblTargetPositionXDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblTargetPositionXDataNo.Location = New System.Drawing.Point(8, 8)
        Me.lblTargetPositionXDataNo.Name = "lblTargetPositionXDataNo"
        Me.lblTargetPositionXDataNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTargetPositionXDataNo.RefreshWindow = Nothing
        Me.lblTargetPositionXDataNo.Size = New System.Drawing.Size(162, 16)
        Me.lblTargetPositionXDataNo.StopChangeEvent = True
        Me.lblTargetPositionXDataNo.TabIndex = 66
        Me.lblTargetPositionXDataNo.Text = "位置X対象データ番号 : "
        Me.lblTargetPositionXDataNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTargetPositionXDataNo.TextIdent = ""
        Me.lblTargetPositionXDataNo.TransparentBackground = True
        Me.lblTargetPositionXDataNo.UnitNo = -1
        '
        'btnTargetPositionXDataNo
        '
        Me.btnTargetPositionXDataNo.BorderColor = System.Drawing.Color.Empty
        Me.btnTargetPositionXDataNo.ButtonStyle = FZ_CustomControl.ButtonStyle.OnOffSwitch
        Me.btnTargetPositionXDataNo.DataIdent = ""
        Me.btnTargetPositionXDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnTargetPositionXDataNo.DropDownMenu = Nothing
        Me.btnTargetPositionXDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnTargetPositionXDataNo.Icon = Nothing
        Me.btnTargetPositionXDataNo.IconDisabled = Nothing
        Me.btnTargetPositionXDataNo.ImageDisabled = Nothing
        Me.btnTargetPositionXDataNo.ImageEnabledOFF = Nothing
        Me.btnTargetPositionXDataNo.ImageEnabledON = Nothing
        Me.btnTargetPositionXDataNo.Location = New System.Drawing.Point(288, 4)
        Me.btnTargetPositionXDataNo.Name = "btnTargetPositionXDataNo"
        Me.btnTargetPositionXDataNo.RefreshWindow = Nothing
        Me.btnTargetPositionXDataNo.Size = New System.Drawing.Size(120, 20)
        Me.btnTargetPositionXDataNo.StopChangeEvent = True
        Me.btnTargetPositionXDataNo.TabIndex = 100
        Me.btnTargetPositionXDataNo.Text = "データ参照"
        Me.btnTargetPositionXDataNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnTargetPositionXDataNo.TextIdent = ""
        Me.btnTargetPositionXDataNo.TransparentBackground = False
        Me.btnTargetPositionXDataNo.UnitNo = -1
        '
        'numTargetPositionXDataNo
        '
        Me.numTargetPositionXDataNo.BackColor = System.Drawing.Color.White
        Me.numTargetPositionXDataNo.DataIdent = ""
        Me.numTargetPositionXDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.numTargetPositionXDataNo.DecimalDigits = 0
        Me.numTargetPositionXDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numTargetPositionXDataNo.ForeColor = System.Drawing.Color.Black
        Me.numTargetPositionXDataNo.Location = New System.Drawing.Point(187, 4)
        Me.numTargetPositionXDataNo.MaxValue = 999999999.0R
        Me.numTargetPositionXDataNo.Measurement = -1.0R
        Me.numTargetPositionXDataNo.MinValue = -1.0R
        Me.numTargetPositionXDataNo.Name = "numTargetPositionXDataNo"
        Me.numTargetPositionXDataNo.RefreshWindow = Nothing
        Me.numTargetPositionXDataNo.Size = New System.Drawing.Size(94, 20)
        Me.numTargetPositionXDataNo.StopChangeEvent = True
        Me.numTargetPositionXDataNo.TabIndex = 67
        Me.numTargetPositionXDataNo.TextIdent = ""
        Me.numTargetPositionXDataNo.TransparentBackground = False
        Me.numTargetPositionXDataNo.UnitNo = -1
        Me.numTargetPositionXDataNo.Value = -1.0R
        '
        'numTargetPositionYDataNo
        '
        Me.numTargetPositionYDataNo.BackColor = System.Drawing.Color.White
        Me.numTargetPositionYDataNo.DataIdent = ""
        Me.numTargetPositionYDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.numTargetPositionYDataNo.DecimalDigits = 0
        Me.numTargetPositionYDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numTargetPositionYDataNo.ForeColor = System.Drawing.Color.Black
        Me.numTargetPositionYDataNo.Location = New System.Drawing.Point(187, TITLE_HEIGHT)
        Me.numTargetPositionYDataNo.MaxValue = 999999999.0R
        Me.numTargetPositionYDataNo.Measurement = -1.0R
        Me.numTargetPositionYDataNo.MinValue = -1.0R
        Me.numTargetPositionYDataNo.Name = "numTargetPositionYDataNo"
        Me.numTargetPositionYDataNo.RefreshWindow = Nothing
        Me.numTargetPositionYDataNo.Size = New System.Drawing.Size(94, 20)
        Me.numTargetPositionYDataNo.StopChangeEvent = True
        Me.numTargetPositionYDataNo.TabIndex = 69
        Me.numTargetPositionYDataNo.TextIdent = ""
        Me.numTargetPositionYDataNo.TransparentBackground = False
        Me.numTargetPositionYDataNo.UnitNo = -1
        Me.numTargetPositionYDataNo.Value = -1.0R
        '
        'lblTargetPositionYDataNo
        '
        Me.lblTargetPositionYDataNo.DataIdent = ""
        Me.lblTargetPositionYDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblTargetPositionYDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblTargetPositionYDataNo.Location = New System.Drawing.Point(8, 34)
        Me.lblTargetPositionYDataNo.Name = "lblTargetPositionYDataNo"
        Me.lblTargetPositionYDataNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTargetPositionYDataNo.RefreshWindow = Nothing
        Me.lblTargetPositionYDataNo.Size = New System.Drawing.Size(162, 16)
        Me.lblTargetPositionYDataNo.StopChangeEvent = True
        Me.lblTargetPositionYDataNo.TabIndex = 68
        Me.lblTargetPositionYDataNo.Text = "位置Y対象データ番号 : "
        Me.lblTargetPositionYDataNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTargetPositionYDataNo.TextIdent = ""
        Me.lblTargetPositionYDataNo.TransparentBackground = True
        Me.lblTargetPositionYDataNo.UnitNo = -1
        '
        'pnlRegionSet
        '
        Me.pnlRegionSet.Controls.Add(Me.lblSettingTargetFigureNo)
        Me.pnlRegionSet.Controls.Add(Me.cmbSettingTargetFigureNo)
        Me.pnlRegionSet.Location = New System.Drawing.Point(8, 320)
        Me.pnlRegionSet.Name = "pnlRegionSet"
        Me.pnlRegionSet.Size = New System.Drawing.Size(410, 32)
        Me.pnlRegionSet.TabIndex = 2
        '
        'lblSettingTargetFigureNo
        '
        Me.lblSettingTargetFigureNo.DataIdent = ""
        Me.lblSettingTargetFigureNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblSettingTargetFigureNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblSettingTargetFigureNo.Location = New System.Drawing.Point(8, 8)
        Me.lblSettingTargetFigureNo.Name = "lblSettingTargetFigureNo"
        Me.lblSettingTargetFigureNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSettingTargetFigureNo.RefreshWindow = Nothing
        Me.lblSettingTargetFigureNo.Size = New System.Drawing.Size(162, 16)
        Me.lblSettingTargetFigureNo.StopChangeEvent = True
        Me.lblSettingTargetFigureNo.TabIndex = 64
        Me.lblSettingTargetFigureNo.Text = "設定対象図形番号 : "
        Me.lblSettingTargetFigureNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSettingTargetFigureNo.TextIdent = ""
        Me.lblSettingTargetFigureNo.TransparentBackground = True
        Me.lblSettingTargetFigureNo.UnitNo = -1
        '
        'cmbSettingTargetFigureNo
        '
        Me.cmbSettingTargetFigureNo.DataIdent = ""
        Me.cmbSettingTargetFigureNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.cmbSettingTargetFigureNo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbSettingTargetFigureNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cmbSettingTargetFigureNo.Location = New System.Drawing.Point(187, 4)
        Me.cmbSettingTargetFigureNo.Name = "cmbSettingTargetFigureNo"
        Me.cmbSettingTargetFigureNo.RefreshWindow = Nothing
        Me.cmbSettingTargetFigureNo.Size = New System.Drawing.Size(220, 21)
        Me.cmbSettingTargetFigureNo.TabIndex = 93
        Me.cmbSettingTargetFigureNo.UnitNo = -1
        '
        'pnlCustom
        '
        Me.pnlCustom.Controls.Add(Me.lblFormClosingEvent)
        Me.pnlCustom.Controls.Add(Me.lblFormLoadEvent)
        Me.pnlCustom.Controls.Add(Me.skbFormClosingEvent)
        Me.pnlCustom.Controls.Add(Me.skbFormLoadEvent)
        Me.pnlCustom.Controls.Add(Me.btnMacroProgramManager)
        Me.pnlCustom.Controls.Add(Me.chkUseMacro)
        Me.pnlCustom.Controls.Add(Me.lblDialogWidth)
        Me.pnlCustom.Controls.Add(Me.numDialogWidth)
        Me.pnlCustom.Controls.Add(Me.lblDialogHeight)
        Me.pnlCustom.Controls.Add(Me.numDialogHeight)
        Me.pnlCustom.Controls.Add(Me.cmbMacroList)
        Me.pnlCustom.Location = New System.Drawing.Point(8, 16)
        Me.pnlCustom.Name = "pnlCustom"
        Me.pnlCustom.Size = New System.Drawing.Size(410, 191)
        Me.pnlCustom.TabIndex = 3
        '
        'lblFormClosingEvent
        '
        Me.lblFormClosingEvent.DataIdent = ""
        Me.lblFormClosingEvent.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblFormClosingEvent.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblFormClosingEvent.Location = New System.Drawing.Point(5, 127)
        Me.lblFormClosingEvent.Name = "lblFormClosingEvent"
        Me.lblFormClosingEvent.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblFormClosingEvent.RefreshWindow = Nothing
        Me.lblFormClosingEvent.Size = New System.Drawing.Size(178, 16)
        Me.lblFormClosingEvent.StopChangeEvent = True
        Me.lblFormClosingEvent.TabIndex = 123
        Me.lblFormClosingEvent.Text = "終了時イベント : "
        Me.lblFormClosingEvent.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblFormClosingEvent.TextIdent = ""
        Me.lblFormClosingEvent.TransparentBackground = True
        Me.lblFormClosingEvent.UnitNo = -1
        '
        'lblFormLoadEvent
        '
        Me.lblFormLoadEvent.DataIdent = ""
        Me.lblFormLoadEvent.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblFormLoadEvent.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblFormLoadEvent.Location = New System.Drawing.Point(5, 98)
        Me.lblFormLoadEvent.Name = "lblFormLoadEvent"
        Me.lblFormLoadEvent.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblFormLoadEvent.RefreshWindow = Nothing
        Me.lblFormLoadEvent.Size = New System.Drawing.Size(178, 16)
        Me.lblFormLoadEvent.StopChangeEvent = True
        Me.lblFormLoadEvent.TabIndex = 122
        Me.lblFormLoadEvent.Text = "起動時イベント : "
        Me.lblFormLoadEvent.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblFormLoadEvent.TextIdent = ""
        Me.lblFormLoadEvent.TransparentBackground = True
        Me.lblFormLoadEvent.UnitNo = -1
        '
        'skbFormClosingEvent
        '
        Me.skbFormClosingEvent.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.skbFormClosingEvent.Caption = " "
        Me.skbFormClosingEvent.DataIdent = ""
        Me.skbFormClosingEvent.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.skbFormClosingEvent.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.skbFormClosingEvent.ForFileName = False
        Me.skbFormClosingEvent.JapaneseEnabled = True
        Me.skbFormClosingEvent.Location = New System.Drawing.Point(187, 124)
        Me.skbFormClosingEvent.MaxLength = 1024
        Me.skbFormClosingEvent.MinLength = 0
        Me.skbFormClosingEvent.MultiLine = False
        Me.skbFormClosingEvent.Name = "skbFormClosingEvent"
        Me.skbFormClosingEvent.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbFormClosingEvent.ReadOnly = False
        Me.skbFormClosingEvent.RefreshWindow = Nothing
        Me.skbFormClosingEvent.Size = New System.Drawing.Size(220, 20)
        Me.skbFormClosingEvent.StopChangeEvent = True
        Me.skbFormClosingEvent.TabIndex = 121
        Me.skbFormClosingEvent.TabStop = False
        Me.skbFormClosingEvent.TextIdent = ""
        Me.skbFormClosingEvent.TextIdentCaption = ""
        Me.skbFormClosingEvent.TextString = ""
        Me.skbFormClosingEvent.TransparentBackground = False
        Me.skbFormClosingEvent.UnitNo = -1
        '
        'skbFormLoadEvent
        '
        Me.skbFormLoadEvent.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.skbFormLoadEvent.Caption = " "
        Me.skbFormLoadEvent.DataIdent = ""
        Me.skbFormLoadEvent.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.skbFormLoadEvent.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.skbFormLoadEvent.ForFileName = False
        Me.skbFormLoadEvent.JapaneseEnabled = True
        Me.skbFormLoadEvent.Location = New System.Drawing.Point(187, 94)
        Me.skbFormLoadEvent.MaxLength = 1024
        Me.skbFormLoadEvent.MinLength = 0
        Me.skbFormLoadEvent.MultiLine = False
        Me.skbFormLoadEvent.Name = "skbFormLoadEvent"
        Me.skbFormLoadEvent.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbFormLoadEvent.ReadOnly = False
        Me.skbFormLoadEvent.RefreshWindow = Nothing
        Me.skbFormLoadEvent.Size = New System.Drawing.Size(220, 20)
        Me.skbFormLoadEvent.StopChangeEvent = True
        Me.skbFormLoadEvent.TabIndex = 120
        Me.skbFormLoadEvent.TabStop = False
        Me.skbFormLoadEvent.TextIdent = ""
        Me.skbFormLoadEvent.TextIdentCaption = ""
        Me.skbFormLoadEvent.TextString = ""
        Me.skbFormLoadEvent.TransparentBackground = False
        Me.skbFormLoadEvent.UnitNo = -1
        '
        'btnMacroProgramManager
        '
        Me.btnMacroProgramManager.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMacroProgramManager.BorderColor = System.Drawing.Color.Empty
        Me.btnMacroProgramManager.ButtonStyle = FZ_CustomControl.ButtonStyle.OnOffSwitch
        Me.btnMacroProgramManager.DataIdent = ""
        Me.btnMacroProgramManager.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnMacroProgramManager.DropDownMenu = Nothing
        Me.btnMacroProgramManager.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnMacroProgramManager.Icon = CType(resources.GetObject("btnMacroProgramManager.Icon"), System.Drawing.Image)
        Me.btnMacroProgramManager.IconDisabled = Nothing
        Me.btnMacroProgramManager.ImageDisabled = Nothing
        Me.btnMacroProgramManager.ImageEnabledOFF = Nothing
        Me.btnMacroProgramManager.ImageEnabledON = Nothing
        Me.btnMacroProgramManager.Location = New System.Drawing.Point(379, 56)
        Me.btnMacroProgramManager.Name = "btnMacroProgramManager"
        Me.btnMacroProgramManager.RefreshWindow = Nothing
        Me.btnMacroProgramManager.Size = New System.Drawing.Size(28, 28)
        Me.btnMacroProgramManager.StopChangeEvent = True
        Me.btnMacroProgramManager.TabIndex = 119
        Me.btnMacroProgramManager.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMacroProgramManager.TextIdent = ""
        Me.btnMacroProgramManager.TransparentBackground = True
        Me.btnMacroProgramManager.UnitNo = -1
        '
        'chkUseMacro
        '
        Me.chkUseMacro.Checked = True
        Me.chkUseMacro.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUseMacro.DataIdent = ""
        Me.chkUseMacro.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.chkUseMacro.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.chkUseMacro.Location = New System.Drawing.Point(5, 59)
        Me.chkUseMacro.Name = "chkUseMacro"
        Me.chkUseMacro.RefreshWindow = Nothing
        Me.chkUseMacro.Size = New System.Drawing.Size(108, 21)
        Me.chkUseMacro.TabIndex = 117
        Me.chkUseMacro.Text = "マクロ ： "
        Me.chkUseMacro.TextIdent = ""
        Me.chkUseMacro.UnitNo = -1
        Me.chkUseMacro.ValueOff = 0
        Me.chkUseMacro.ValueOn = 1
        '
        'lblDialogWidth
        '
        Me.lblDialogWidth.DataIdent = ""
        Me.lblDialogWidth.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblDialogWidth.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDialogWidth.Location = New System.Drawing.Point(5, 8)
        Me.lblDialogWidth.Name = "lblDialogWidth"
        Me.lblDialogWidth.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDialogWidth.RefreshWindow = Nothing
        Me.lblDialogWidth.Size = New System.Drawing.Size(178, 16)
        Me.lblDialogWidth.StopChangeEvent = True
        Me.lblDialogWidth.TabIndex = 70
        Me.lblDialogWidth.Text = "ダイアログ幅 : "
        Me.lblDialogWidth.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDialogWidth.TextIdent = ""
        Me.lblDialogWidth.TransparentBackground = True
        Me.lblDialogWidth.UnitNo = -1
        '
        'numDialogWidth
        '
        Me.numDialogWidth.BackColor = System.Drawing.Color.White
        Me.numDialogWidth.DataIdent = ""
        Me.numDialogWidth.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.numDialogWidth.DecimalDigits = 0
        Me.numDialogWidth.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numDialogWidth.ForeColor = System.Drawing.Color.Black
        Me.numDialogWidth.Location = New System.Drawing.Point(187, 6)
        Me.numDialogWidth.MaxValue = 1920.0R
        Me.numDialogWidth.Measurement = 1024.0R
        Me.numDialogWidth.MinValue = 100.0R
        Me.numDialogWidth.Name = "numDialogWidth"
        Me.numDialogWidth.RefreshWindow = Nothing
        Me.numDialogWidth.Size = New System.Drawing.Size(220, 20)
        Me.numDialogWidth.StopChangeEvent = True
        Me.numDialogWidth.TabIndex = 71
        Me.numDialogWidth.TextIdent = ""
        Me.numDialogWidth.TransparentBackground = False
        Me.numDialogWidth.UnitNo = -1
        Me.numDialogWidth.Value = 1024.0R
        '
        'lblDialogHeight
        '
        Me.lblDialogHeight.DataIdent = ""
        Me.lblDialogHeight.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblDialogHeight.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDialogHeight.Location = New System.Drawing.Point(5, 32)
        Me.lblDialogHeight.Name = "lblDialogHeight"
        Me.lblDialogHeight.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDialogHeight.RefreshWindow = Nothing
        Me.lblDialogHeight.Size = New System.Drawing.Size(178, 16)
        Me.lblDialogHeight.StopChangeEvent = True
        Me.lblDialogHeight.TabIndex = 72
        Me.lblDialogHeight.Text = "ダイアログ高さ : "
        Me.lblDialogHeight.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDialogHeight.TextIdent = ""
        Me.lblDialogHeight.TransparentBackground = True
        Me.lblDialogHeight.UnitNo = -1
        '
        'numDialogHeight
        '
        Me.numDialogHeight.BackColor = System.Drawing.Color.White
        Me.numDialogHeight.DataIdent = ""
        Me.numDialogHeight.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.numDialogHeight.DecimalDigits = 0
        Me.numDialogHeight.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numDialogHeight.ForeColor = System.Drawing.Color.Black
        Me.numDialogHeight.Location = New System.Drawing.Point(187, TITLE_HEIGHT)
        Me.numDialogHeight.MaxValue = 1080.0R
        Me.numDialogHeight.Measurement = 768.0R
        Me.numDialogHeight.MinValue = 100.0R
        Me.numDialogHeight.Name = "numDialogHeight"
        Me.numDialogHeight.RefreshWindow = Nothing
        Me.numDialogHeight.Size = New System.Drawing.Size(220, 20)
        Me.numDialogHeight.StopChangeEvent = True
        Me.numDialogHeight.TabIndex = 73
        Me.numDialogHeight.TextIdent = ""
        Me.numDialogHeight.TransparentBackground = False
        Me.numDialogHeight.UnitNo = -1
        Me.numDialogHeight.Value = 768.0R
        '
        'cmbMacroList
        '
        Me.cmbMacroList.DataIdent = ""
        Me.cmbMacroList.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.cmbMacroList.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbMacroList.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cmbMacroList.Location = New System.Drawing.Point(187, 60)
        Me.cmbMacroList.Name = "cmbMacroList"
        Me.cmbMacroList.RefreshWindow = Nothing
        Me.cmbMacroList.Size = New System.Drawing.Size(186, 21)
        Me.cmbMacroList.TabIndex = 115
        Me.cmbMacroList.UnitNo = -1
        '
        'numDialogY
        '
        Me.numDialogY.BackColor = System.Drawing.Color.White
        Me.numDialogY.DataIdent = ""
        Me.numDialogY.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.numDialogY.DecimalDigits = 0
        Me.numDialogY.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numDialogY.ForeColor = System.Drawing.Color.Black
        Me.numDialogY.Location = New System.Drawing.Point(195, 192)
        Me.numDialogY.MaxValue = 9999999.0R
        Me.numDialogY.Measurement = 0.0R
        Me.numDialogY.MinValue = -9999999.0R
        Me.numDialogY.Name = "numDialogY"
        Me.numDialogY.RefreshWindow = Nothing
        Me.numDialogY.Size = New System.Drawing.Size(220, 20)
        Me.numDialogY.StopChangeEvent = True
        Me.numDialogY.TabIndex = 113
        Me.numDialogY.TextIdent = ""
        Me.numDialogY.TransparentBackground = False
        Me.numDialogY.UnitNo = -1
        Me.numDialogY.Value = 0.0R
        '
        'numDialogX
        '
        Me.numDialogX.BackColor = System.Drawing.Color.White
        Me.numDialogX.DataIdent = ""
        Me.numDialogX.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.numDialogX.DecimalDigits = 0
        Me.numDialogX.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numDialogX.ForeColor = System.Drawing.Color.Black
        Me.numDialogX.Location = New System.Drawing.Point(195, 166)
        Me.numDialogX.MaxValue = 9999999.0R
        Me.numDialogX.Measurement = 0.0R
        Me.numDialogX.MinValue = -9999999.0R
        Me.numDialogX.Name = "numDialogX"
        Me.numDialogX.RefreshWindow = Nothing
        Me.numDialogX.Size = New System.Drawing.Size(220, 20)
        Me.numDialogX.StopChangeEvent = True
        Me.numDialogX.TabIndex = 113
        Me.numDialogX.TextIdent = ""
        Me.numDialogX.TransparentBackground = False
        Me.numDialogX.UnitNo = -1
        Me.numDialogX.Value = 0.0R
        '
        'btnLocation
        '
        Me.btnLocation.BorderColor = System.Drawing.Color.Empty
        Me.btnLocation.ButtonStyle = FZ_CustomControl.ButtonStyle.OnOffSwitch
        Me.btnLocation.DataIdent = ""
        Me.btnLocation.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnLocation.DropDownMenu = Nothing
        Me.btnLocation.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnLocation.Icon = Nothing
        Me.btnLocation.IconDisabled = Nothing
        Me.btnLocation.ImageDisabled = Nothing
        Me.btnLocation.ImageEnabledOFF = Nothing
        Me.btnLocation.ImageEnabledON = Nothing
        Me.btnLocation.Location = New System.Drawing.Point(295, 218)
        Me.btnLocation.Name = "btnLocation"
        Me.btnLocation.RefreshWindow = Nothing
        Me.btnLocation.Size = New System.Drawing.Size(120, 20)
        Me.btnLocation.StopChangeEvent = True
        Me.btnLocation.TabIndex = 104
        Me.btnLocation.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnLocation.TextIdent = ""
        Me.btnLocation.TransparentBackground = False
        Me.btnLocation.UnitNo = -1
        '
        'lblDialogX
        '
        Me.lblDialogX.DataIdent = ""
        Me.lblDialogX.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblDialogX.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDialogX.Location = New System.Drawing.Point(15, 170)
        Me.lblDialogX.Name = "lblDialogX"
        Me.lblDialogX.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDialogX.RefreshWindow = Nothing
        Me.lblDialogX.Size = New System.Drawing.Size(178, 16)
        Me.lblDialogX.StopChangeEvent = True
        Me.lblDialogX.TabIndex = 57
        Me.lblDialogX.Text = "ダイアログ位置X："
        Me.lblDialogX.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDialogX.TextIdent = ""
        Me.lblDialogX.TransparentBackground = True
        Me.lblDialogX.UnitNo = -1
        '
        'lblDialogY
        '
        Me.lblDialogY.DataIdent = ""
        Me.lblDialogY.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblDialogY.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDialogY.Location = New System.Drawing.Point(15, 196)
        Me.lblDialogY.Name = "lblDialogY"
        Me.lblDialogY.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDialogY.RefreshWindow = Nothing
        Me.lblDialogY.Size = New System.Drawing.Size(178, 16)
        Me.lblDialogY.StopChangeEvent = True
        Me.lblDialogY.TabIndex = 57
        Me.lblDialogY.Text = "ダイアログ位置Y："
        Me.lblDialogY.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDialogY.TextIdent = ""
        Me.lblDialogY.TransparentBackground = True
        Me.lblDialogY.UnitNo = -1
        '
        'pnlColorExtract
        '
        Me.pnlColorExtract.Controls.Add(Me.lblColorGTargetDataNo)
        Me.pnlColorExtract.Controls.Add(Me.lblColorRTargetDataNo)
        Me.pnlColorExtract.Controls.Add(Me.lblColorBTargetDataNo)
        Me.pnlColorExtract.Controls.Add(Me.lblScatteringRTargetDataNo)
        Me.pnlColorExtract.Controls.Add(Me.btnScatteringBTargetDataNo)
        Me.pnlColorExtract.Controls.Add(Me.lblScatteringGTargetDataNo)
        Me.pnlColorExtract.Controls.Add(Me.btnScatteringGTargetDataNo)
        Me.pnlColorExtract.Controls.Add(Me.lblScatteringBTargetDataNo)
        Me.pnlColorExtract.Controls.Add(Me.btnScatteringRTargetDataNo)
        Me.pnlColorExtract.Controls.Add(Me.numColorRTargetDataNo)
        Me.pnlColorExtract.Controls.Add(Me.btnColorBTargetDataNo)
        Me.pnlColorExtract.Controls.Add(Me.numColorGTargetDataNo)
        Me.pnlColorExtract.Controls.Add(Me.btnColorGTargetDataNo)
        Me.pnlColorExtract.Controls.Add(Me.numColorBTargetDataNo)
        Me.pnlColorExtract.Controls.Add(Me.btnColorRTargetDataNo)
        Me.pnlColorExtract.Controls.Add(Me.numScatteringRTargetDataNo)
        Me.pnlColorExtract.Controls.Add(Me.numScatteringGTargetDataNo)
        Me.pnlColorExtract.Controls.Add(Me.numScatteringBTargetDataNo)
        Me.pnlColorExtract.Location = New System.Drawing.Point(6, 264)
        Me.pnlColorExtract.Name = "pnlColorExtract"
        Me.pnlColorExtract.Size = New System.Drawing.Size(410, 160)
        Me.pnlColorExtract.TabIndex = 117
        '
        'lblColorGTargetDataNo
        '
        Me.lblColorGTargetDataNo.DataIdent = ""
        Me.lblColorGTargetDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblColorGTargetDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblColorGTargetDataNo.Location = New System.Drawing.Point(8, 34)
        Me.lblColorGTargetDataNo.Name = "lblColorGTargetDataNo"
        Me.lblColorGTargetDataNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblColorGTargetDataNo.RefreshWindow = Nothing
        Me.lblColorGTargetDataNo.Size = New System.Drawing.Size(162, 16)
        Me.lblColorGTargetDataNo.StopChangeEvent = True
        Me.lblColorGTargetDataNo.TabIndex = 76
        Me.lblColorGTargetDataNo.Text = "指定色G対象データ番号 : "
        Me.lblColorGTargetDataNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblColorGTargetDataNo.TextIdent = ""
        Me.lblColorGTargetDataNo.TransparentBackground = True
        Me.lblColorGTargetDataNo.UnitNo = -1
        '
        'lblColorRTargetDataNo
        '
        Me.lblColorRTargetDataNo.DataIdent = ""
        Me.lblColorRTargetDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblColorRTargetDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblColorRTargetDataNo.Location = New System.Drawing.Point(8, 8)
        Me.lblColorRTargetDataNo.Name = "lblColorRTargetDataNo"
        Me.lblColorRTargetDataNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblColorRTargetDataNo.RefreshWindow = Nothing
        Me.lblColorRTargetDataNo.Size = New System.Drawing.Size(162, 16)
        Me.lblColorRTargetDataNo.StopChangeEvent = True
        Me.lblColorRTargetDataNo.TabIndex = 74
        Me.lblColorRTargetDataNo.Text = "指定色R対象データ番号 : "
        Me.lblColorRTargetDataNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblColorRTargetDataNo.TextIdent = ""
        Me.lblColorRTargetDataNo.TransparentBackground = True
        Me.lblColorRTargetDataNo.UnitNo = -1
        '
        'lblColorBTargetDataNo
        '
        Me.lblColorBTargetDataNo.DataIdent = ""
        Me.lblColorBTargetDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblColorBTargetDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblColorBTargetDataNo.Location = New System.Drawing.Point(8, 60)
        Me.lblColorBTargetDataNo.Name = "lblColorBTargetDataNo"
        Me.lblColorBTargetDataNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblColorBTargetDataNo.RefreshWindow = Nothing
        Me.lblColorBTargetDataNo.Size = New System.Drawing.Size(162, 16)
        Me.lblColorBTargetDataNo.StopChangeEvent = True
        Me.lblColorBTargetDataNo.TabIndex = 78
        Me.lblColorBTargetDataNo.Text = "指定色B対象データ番号 : "
        Me.lblColorBTargetDataNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblColorBTargetDataNo.TextIdent = ""
        Me.lblColorBTargetDataNo.TransparentBackground = True
        Me.lblColorBTargetDataNo.UnitNo = -1
        '
        'lblScatteringRTargetDataNo
        '
        Me.lblScatteringRTargetDataNo.DataIdent = ""
        Me.lblScatteringRTargetDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblScatteringRTargetDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblScatteringRTargetDataNo.Location = New System.Drawing.Point(8, 86)
        Me.lblScatteringRTargetDataNo.Name = "lblScatteringRTargetDataNo"
        Me.lblScatteringRTargetDataNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblScatteringRTargetDataNo.RefreshWindow = Nothing
        Me.lblScatteringRTargetDataNo.Size = New System.Drawing.Size(176, 16)
        Me.lblScatteringRTargetDataNo.StopChangeEvent = True
        Me.lblScatteringRTargetDataNo.TabIndex = 84
        Me.lblScatteringRTargetDataNo.Text = "ばらつきR対象データ番号 :"
        Me.lblScatteringRTargetDataNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblScatteringRTargetDataNo.TextIdent = ""
        Me.lblScatteringRTargetDataNo.TransparentBackground = True
        Me.lblScatteringRTargetDataNo.UnitNo = -1
        '
        'btnScatteringBTargetDataNo
        '
        Me.btnScatteringBTargetDataNo.BorderColor = System.Drawing.Color.Empty
        Me.btnScatteringBTargetDataNo.ButtonStyle = FZ_CustomControl.ButtonStyle.OnOffSwitch
        Me.btnScatteringBTargetDataNo.DataIdent = ""
        Me.btnScatteringBTargetDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnScatteringBTargetDataNo.DropDownMenu = Nothing
        Me.btnScatteringBTargetDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnScatteringBTargetDataNo.Icon = Nothing
        Me.btnScatteringBTargetDataNo.IconDisabled = Nothing
        Me.btnScatteringBTargetDataNo.ImageDisabled = Nothing
        Me.btnScatteringBTargetDataNo.ImageEnabledOFF = Nothing
        Me.btnScatteringBTargetDataNo.ImageEnabledON = Nothing
        Me.btnScatteringBTargetDataNo.Location = New System.Drawing.Point(290, 134)
        Me.btnScatteringBTargetDataNo.Name = "btnScatteringBTargetDataNo"
        Me.btnScatteringBTargetDataNo.RefreshWindow = Nothing
        Me.btnScatteringBTargetDataNo.Size = New System.Drawing.Size(120, 20)
        Me.btnScatteringBTargetDataNo.StopChangeEvent = True
        Me.btnScatteringBTargetDataNo.TabIndex = 107
        Me.btnScatteringBTargetDataNo.Text = "データ参照"
        Me.btnScatteringBTargetDataNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnScatteringBTargetDataNo.TextIdent = ""
        Me.btnScatteringBTargetDataNo.TransparentBackground = False
        Me.btnScatteringBTargetDataNo.UnitNo = -1
        '
        'lblScatteringGTargetDataNo
        '
        Me.lblScatteringGTargetDataNo.DataIdent = ""
        Me.lblScatteringGTargetDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblScatteringGTargetDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblScatteringGTargetDataNo.Location = New System.Drawing.Point(8, &H70)
        Me.lblScatteringGTargetDataNo.Name = "lblScatteringGTargetDataNo"
        Me.lblScatteringGTargetDataNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblScatteringGTargetDataNo.RefreshWindow = Nothing
        Me.lblScatteringGTargetDataNo.Size = New System.Drawing.Size(176, 16)
        Me.lblScatteringGTargetDataNo.StopChangeEvent = True
        Me.lblScatteringGTargetDataNo.TabIndex = 80
        Me.lblScatteringGTargetDataNo.Text = "ばらつきG対象データ番号 :"
        Me.lblScatteringGTargetDataNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblScatteringGTargetDataNo.TextIdent = ""
        Me.lblScatteringGTargetDataNo.TransparentBackground = True
        Me.lblScatteringGTargetDataNo.UnitNo = -1
        '
        'btnScatteringGTargetDataNo
        '
        Me.btnScatteringGTargetDataNo.BorderColor = System.Drawing.Color.Empty
        Me.btnScatteringGTargetDataNo.ButtonStyle = FZ_CustomControl.ButtonStyle.OnOffSwitch
        Me.btnScatteringGTargetDataNo.DataIdent = ""
        Me.btnScatteringGTargetDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnScatteringGTargetDataNo.DropDownMenu = Nothing
        Me.btnScatteringGTargetDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnScatteringGTargetDataNo.Icon = Nothing
        Me.btnScatteringGTargetDataNo.IconDisabled = Nothing
        Me.btnScatteringGTargetDataNo.ImageDisabled = Nothing
        Me.btnScatteringGTargetDataNo.ImageEnabledOFF = Nothing
        Me.btnScatteringGTargetDataNo.ImageEnabledON = Nothing
        Me.btnScatteringGTargetDataNo.Location = New System.Drawing.Point(290, 108)
        Me.btnScatteringGTargetDataNo.Name = "btnScatteringGTargetDataNo"
        Me.btnScatteringGTargetDataNo.RefreshWindow = Nothing
        Me.btnScatteringGTargetDataNo.Size = New System.Drawing.Size(120, 20)
        Me.btnScatteringGTargetDataNo.StopChangeEvent = True
        Me.btnScatteringGTargetDataNo.TabIndex = 106
        Me.btnScatteringGTargetDataNo.Text = "データ参照"
        Me.btnScatteringGTargetDataNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnScatteringGTargetDataNo.TextIdent = ""
        Me.btnScatteringGTargetDataNo.TransparentBackground = False
        Me.btnScatteringGTargetDataNo.UnitNo = -1
        '
        'lblScatteringBTargetDataNo
        '
        Me.lblScatteringBTargetDataNo.DataIdent = ""
        Me.lblScatteringBTargetDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblScatteringBTargetDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblScatteringBTargetDataNo.Location = New System.Drawing.Point(8, 138)
        Me.lblScatteringBTargetDataNo.Name = "lblScatteringBTargetDataNo"
        Me.lblScatteringBTargetDataNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblScatteringBTargetDataNo.RefreshWindow = Nothing
        Me.lblScatteringBTargetDataNo.Size = New System.Drawing.Size(176, 16)
        Me.lblScatteringBTargetDataNo.StopChangeEvent = True
        Me.lblScatteringBTargetDataNo.TabIndex = 82
        Me.lblScatteringBTargetDataNo.Text = "ばらつきB対象データ番号 :"
        Me.lblScatteringBTargetDataNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblScatteringBTargetDataNo.TextIdent = ""
        Me.lblScatteringBTargetDataNo.TransparentBackground = True
        Me.lblScatteringBTargetDataNo.UnitNo = -1
        '
        'btnScatteringRTargetDataNo
        '
        Me.btnScatteringRTargetDataNo.BorderColor = System.Drawing.Color.Empty
        Me.btnScatteringRTargetDataNo.ButtonStyle = FZ_CustomControl.ButtonStyle.OnOffSwitch
        Me.btnScatteringRTargetDataNo.DataIdent = ""
        Me.btnScatteringRTargetDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnScatteringRTargetDataNo.DropDownMenu = Nothing
        Me.btnScatteringRTargetDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnScatteringRTargetDataNo.Icon = Nothing
        Me.btnScatteringRTargetDataNo.IconDisabled = Nothing
        Me.btnScatteringRTargetDataNo.ImageDisabled = Nothing
        Me.btnScatteringRTargetDataNo.ImageEnabledOFF = Nothing
        Me.btnScatteringRTargetDataNo.ImageEnabledON = Nothing
        Me.btnScatteringRTargetDataNo.Location = New System.Drawing.Point(290, 82)
        Me.btnScatteringRTargetDataNo.Name = "btnScatteringRTargetDataNo"
        Me.btnScatteringRTargetDataNo.RefreshWindow = Nothing
        Me.btnScatteringRTargetDataNo.Size = New System.Drawing.Size(120, 20)
        Me.btnScatteringRTargetDataNo.StopChangeEvent = True
        Me.btnScatteringRTargetDataNo.TabIndex = 105
        Me.btnScatteringRTargetDataNo.Text = "データ参照"
        Me.btnScatteringRTargetDataNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnScatteringRTargetDataNo.TextIdent = ""
        Me.btnScatteringRTargetDataNo.TransparentBackground = False
        Me.btnScatteringRTargetDataNo.UnitNo = -1
        '
        'numColorRTargetDataNo
        '
        Me.numColorRTargetDataNo.BackColor = System.Drawing.Color.White
        Me.numColorRTargetDataNo.DataIdent = ""
        Me.numColorRTargetDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.numColorRTargetDataNo.DecimalDigits = 0
        Me.numColorRTargetDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numColorRTargetDataNo.ForeColor = System.Drawing.Color.Black
        Me.numColorRTargetDataNo.Location = New System.Drawing.Point(187, 4)
        Me.numColorRTargetDataNo.MaxValue = 999999999.0R
        Me.numColorRTargetDataNo.Measurement = -1.0R
        Me.numColorRTargetDataNo.MinValue = -1.0R
        Me.numColorRTargetDataNo.Name = "numColorRTargetDataNo"
        Me.numColorRTargetDataNo.RefreshWindow = Nothing
        Me.numColorRTargetDataNo.Size = New System.Drawing.Size(94, 20)
        Me.numColorRTargetDataNo.StopChangeEvent = True
        Me.numColorRTargetDataNo.TabIndex = 75
        Me.numColorRTargetDataNo.TextIdent = ""
        Me.numColorRTargetDataNo.TransparentBackground = False
        Me.numColorRTargetDataNo.UnitNo = -1
        Me.numColorRTargetDataNo.Value = -1.0R
        '
        'btnColorBTargetDataNo
        '
        Me.btnColorBTargetDataNo.BorderColor = System.Drawing.Color.Empty
        Me.btnColorBTargetDataNo.ButtonStyle = FZ_CustomControl.ButtonStyle.OnOffSwitch
        Me.btnColorBTargetDataNo.DataIdent = ""
        Me.btnColorBTargetDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnColorBTargetDataNo.DropDownMenu = Nothing
        Me.btnColorBTargetDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnColorBTargetDataNo.Icon = Nothing
        Me.btnColorBTargetDataNo.IconDisabled = Nothing
        Me.btnColorBTargetDataNo.ImageDisabled = Nothing
        Me.btnColorBTargetDataNo.ImageEnabledOFF = Nothing
        Me.btnColorBTargetDataNo.ImageEnabledON = Nothing
        Me.btnColorBTargetDataNo.Location = New System.Drawing.Point(290, 56)
        Me.btnColorBTargetDataNo.Name = "btnColorBTargetDataNo"
        Me.btnColorBTargetDataNo.RefreshWindow = Nothing
        Me.btnColorBTargetDataNo.Size = New System.Drawing.Size(120, 20)
        Me.btnColorBTargetDataNo.StopChangeEvent = True
        Me.btnColorBTargetDataNo.TabIndex = 104
        Me.btnColorBTargetDataNo.Text = "データ参照"
        Me.btnColorBTargetDataNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnColorBTargetDataNo.TextIdent = ""
        Me.btnColorBTargetDataNo.TransparentBackground = False
        Me.btnColorBTargetDataNo.UnitNo = -1
        '
        'numColorGTargetDataNo
        '
        Me.numColorGTargetDataNo.BackColor = System.Drawing.Color.White
        Me.numColorGTargetDataNo.DataIdent = ""
        Me.numColorGTargetDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.numColorGTargetDataNo.DecimalDigits = 0
        Me.numColorGTargetDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numColorGTargetDataNo.ForeColor = System.Drawing.Color.Black
        Me.numColorGTargetDataNo.Location = New System.Drawing.Point(187, TITLE_HEIGHT)
        Me.numColorGTargetDataNo.MaxValue = 999999999.0R
        Me.numColorGTargetDataNo.Measurement = -1.0R
        Me.numColorGTargetDataNo.MinValue = -1.0R
        Me.numColorGTargetDataNo.Name = "numColorGTargetDataNo"
        Me.numColorGTargetDataNo.RefreshWindow = Nothing
        Me.numColorGTargetDataNo.Size = New System.Drawing.Size(94, 20)
        Me.numColorGTargetDataNo.StopChangeEvent = True
        Me.numColorGTargetDataNo.TabIndex = 77
        Me.numColorGTargetDataNo.TextIdent = ""
        Me.numColorGTargetDataNo.TransparentBackground = False
        Me.numColorGTargetDataNo.UnitNo = -1
        Me.numColorGTargetDataNo.Value = -1.0R
        '
        'btnColorGTargetDataNo
        '
        Me.btnColorGTargetDataNo.BorderColor = System.Drawing.Color.Empty
        Me.btnColorGTargetDataNo.ButtonStyle = FZ_CustomControl.ButtonStyle.OnOffSwitch
        Me.btnColorGTargetDataNo.DataIdent = ""
        Me.btnColorGTargetDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnColorGTargetDataNo.DropDownMenu = Nothing
        Me.btnColorGTargetDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnColorGTargetDataNo.Icon = Nothing
        Me.btnColorGTargetDataNo.IconDisabled = Nothing
        Me.btnColorGTargetDataNo.ImageDisabled = Nothing
        Me.btnColorGTargetDataNo.ImageEnabledOFF = Nothing
        Me.btnColorGTargetDataNo.ImageEnabledON = Nothing
        Me.btnColorGTargetDataNo.Location = New System.Drawing.Point(290, TITLE_HEIGHT)
        Me.btnColorGTargetDataNo.Name = "btnColorGTargetDataNo"
        Me.btnColorGTargetDataNo.RefreshWindow = Nothing
        Me.btnColorGTargetDataNo.Size = New System.Drawing.Size(120, 20)
        Me.btnColorGTargetDataNo.StopChangeEvent = True
        Me.btnColorGTargetDataNo.TabIndex = 103
        Me.btnColorGTargetDataNo.Text = "データ参照"
        Me.btnColorGTargetDataNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnColorGTargetDataNo.TextIdent = ""
        Me.btnColorGTargetDataNo.TransparentBackground = False
        Me.btnColorGTargetDataNo.UnitNo = -1
        '
        'numColorBTargetDataNo
        '
        Me.numColorBTargetDataNo.BackColor = System.Drawing.Color.White
        Me.numColorBTargetDataNo.DataIdent = ""
        Me.numColorBTargetDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.numColorBTargetDataNo.DecimalDigits = 0
        Me.numColorBTargetDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numColorBTargetDataNo.ForeColor = System.Drawing.Color.Black
        Me.numColorBTargetDataNo.Location = New System.Drawing.Point(187, 56)
        Me.numColorBTargetDataNo.MaxValue = 999999999.0R
        Me.numColorBTargetDataNo.Measurement = -1.0R
        Me.numColorBTargetDataNo.MinValue = -1.0R
        Me.numColorBTargetDataNo.Name = "numColorBTargetDataNo"
        Me.numColorBTargetDataNo.RefreshWindow = Nothing
        Me.numColorBTargetDataNo.Size = New System.Drawing.Size(94, 20)
        Me.numColorBTargetDataNo.StopChangeEvent = True
        Me.numColorBTargetDataNo.TabIndex = 79
        Me.numColorBTargetDataNo.TextIdent = ""
        Me.numColorBTargetDataNo.TransparentBackground = False
        Me.numColorBTargetDataNo.UnitNo = -1
        Me.numColorBTargetDataNo.Value = -1.0R
        '
        'btnColorRTargetDataNo
        '
        Me.btnColorRTargetDataNo.BorderColor = System.Drawing.Color.Empty
        Me.btnColorRTargetDataNo.ButtonStyle = FZ_CustomControl.ButtonStyle.OnOffSwitch
        Me.btnColorRTargetDataNo.DataIdent = ""
        Me.btnColorRTargetDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnColorRTargetDataNo.DropDownMenu = Nothing
        Me.btnColorRTargetDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnColorRTargetDataNo.Icon = Nothing
        Me.btnColorRTargetDataNo.IconDisabled = Nothing
        Me.btnColorRTargetDataNo.ImageDisabled = Nothing
        Me.btnColorRTargetDataNo.ImageEnabledOFF = Nothing
        Me.btnColorRTargetDataNo.ImageEnabledON = Nothing
        Me.btnColorRTargetDataNo.Location = New System.Drawing.Point(290, 4)
        Me.btnColorRTargetDataNo.Name = "btnColorRTargetDataNo"
        Me.btnColorRTargetDataNo.RefreshWindow = Nothing
        Me.btnColorRTargetDataNo.Size = New System.Drawing.Size(120, 20)
        Me.btnColorRTargetDataNo.StopChangeEvent = True
        Me.btnColorRTargetDataNo.TabIndex = 102
        Me.btnColorRTargetDataNo.Text = "データ参照"
        Me.btnColorRTargetDataNo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnColorRTargetDataNo.TextIdent = ""
        Me.btnColorRTargetDataNo.TransparentBackground = False
        Me.btnColorRTargetDataNo.UnitNo = -1
        '
        'numScatteringRTargetDataNo
        '
        Me.numScatteringRTargetDataNo.BackColor = System.Drawing.Color.White
        Me.numScatteringRTargetDataNo.DataIdent = ""
        Me.numScatteringRTargetDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.numScatteringRTargetDataNo.DecimalDigits = 0
        Me.numScatteringRTargetDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numScatteringRTargetDataNo.ForeColor = System.Drawing.Color.Black
        Me.numScatteringRTargetDataNo.Location = New System.Drawing.Point(187, 82)
        Me.numScatteringRTargetDataNo.MaxValue = 999999999.0R
        Me.numScatteringRTargetDataNo.Measurement = -1.0R
        Me.numScatteringRTargetDataNo.MinValue = -1.0R
        Me.numScatteringRTargetDataNo.Name = "numScatteringRTargetDataNo"
        Me.numScatteringRTargetDataNo.RefreshWindow = Nothing
        Me.numScatteringRTargetDataNo.Size = New System.Drawing.Size(94, 20)
        Me.numScatteringRTargetDataNo.StopChangeEvent = True
        Me.numScatteringRTargetDataNo.TabIndex = 85
        Me.numScatteringRTargetDataNo.TextIdent = ""
        Me.numScatteringRTargetDataNo.TransparentBackground = False
        Me.numScatteringRTargetDataNo.UnitNo = -1
        Me.numScatteringRTargetDataNo.Value = -1.0R
        '
        'numScatteringGTargetDataNo
        '
        Me.numScatteringGTargetDataNo.BackColor = System.Drawing.Color.White
        Me.numScatteringGTargetDataNo.DataIdent = ""
        Me.numScatteringGTargetDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.numScatteringGTargetDataNo.DecimalDigits = 0
        Me.numScatteringGTargetDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numScatteringGTargetDataNo.ForeColor = System.Drawing.Color.Black
        Me.numScatteringGTargetDataNo.Location = New System.Drawing.Point(187, &H6C)
        Me.numScatteringGTargetDataNo.MaxValue = 999999999.0R
        Me.numScatteringGTargetDataNo.Measurement = -1.0R
        Me.numScatteringGTargetDataNo.MinValue = -1.0R
        Me.numScatteringGTargetDataNo.Name = "numScatteringGTargetDataNo"
        Me.numScatteringGTargetDataNo.RefreshWindow = Nothing
        Me.numScatteringGTargetDataNo.Size = New System.Drawing.Size(94, 20)
        Me.numScatteringGTargetDataNo.StopChangeEvent = True
        Me.numScatteringGTargetDataNo.TabIndex = 81
        Me.numScatteringGTargetDataNo.TextIdent = ""
        Me.numScatteringGTargetDataNo.TransparentBackground = False
        Me.numScatteringGTargetDataNo.UnitNo = -1
        Me.numScatteringGTargetDataNo.Value = -1.0R
        '
        'numScatteringBTargetDataNo
        '
        Me.numScatteringBTargetDataNo.BackColor = System.Drawing.Color.White
        Me.numScatteringBTargetDataNo.DataIdent = ""
        Me.numScatteringBTargetDataNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.numScatteringBTargetDataNo.DecimalDigits = 0
        Me.numScatteringBTargetDataNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.numScatteringBTargetDataNo.ForeColor = System.Drawing.Color.Black
        Me.numScatteringBTargetDataNo.Location = New System.Drawing.Point(187, 134)
        Me.numScatteringBTargetDataNo.MaxValue = 999999999.0R
        Me.numScatteringBTargetDataNo.Measurement = -1.0R
        Me.numScatteringBTargetDataNo.MinValue = -1.0R
        Me.numScatteringBTargetDataNo.Name = "numScatteringBTargetDataNo"
        Me.numScatteringBTargetDataNo.RefreshWindow = Nothing
        Me.numScatteringBTargetDataNo.Size = New System.Drawing.Size(94, 20)
        Me.numScatteringBTargetDataNo.StopChangeEvent = True
        Me.numScatteringBTargetDataNo.TabIndex = 83
        Me.numScatteringBTargetDataNo.TextIdent = ""
        Me.numScatteringBTargetDataNo.TransparentBackground = False
        Me.numScatteringBTargetDataNo.UnitNo = -1
        Me.numScatteringBTargetDataNo.Value = -1.0R
        '
        'grpDialogList
        '
        Me.grpDialogList.Controls.Add(Me.btnLoadSingle)
        Me.grpDialogList.Controls.Add(Me.btnSaveSingle)
        Me.grpDialogList.Controls.Add(Me.lblSelectedDialog)
        Me.grpDialogList.Controls.Add(Me.cmbSelectedDialog)
        Me.grpDialogList.Controls.Add(Me.btnLoad)
        Me.grpDialogList.Controls.Add(Me.btnSave)
        Me.grpDialogList.Controls.Add(Me.btnEdit)
        Me.grpDialogList.Controls.Add(Me.BtnFomat)
        Me.grpDialogList.Controls.Add(Me.btnDelete)
        Me.grpDialogList.Controls.Add(Me.btnPaste)
        Me.grpDialogList.Controls.Add(Me.btnCopy)
        Me.grpDialogList.Controls.Add(Me.btnAdd)
        Me.grpDialogList.Controls.Add(Me.listDialog)
        Me.grpDialogList.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpDialogList.FrameWidth = 2
        Me.grpDialogList.Location = New System.Drawing.Point(12, 12)
        Me.grpDialogList.Name = "grpDialogList"
        Me.grpDialogList.Size = New System.Drawing.Size(994, 237)
        Me.grpDialogList.TabIndex = 107
        Me.grpDialogList.TextIdent = ""
        Me.grpDialogList.TitleColor = System.Drawing.Color.Black
        Me.grpDialogList.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpDialogList.TitleText = ""
        Me.grpDialogList.TransparentBackground = False
        '
        'btnLoadSingle
        '
        Me.btnLoadSingle.BorderColor = System.Drawing.Color.Gray
        Me.btnLoadSingle.ButtonStyle = FZ_CustomControl.ButtonStyle.OnOffSwitch
        Me.btnLoadSingle.DataIdent = ""
        Me.btnLoadSingle.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnLoadSingle.DropDownMenu = Nothing
        Me.btnLoadSingle.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnLoadSingle.Icon = CType(resources.GetObject("btnLoadSingle.Icon"), System.Drawing.Image)
        Me.btnLoadSingle.IconDisabled = CType(resources.GetObject("btnLoadSingle.IconDisabled"), System.Drawing.Image)
        Me.btnLoadSingle.ImageDisabled = Nothing
        Me.btnLoadSingle.ImageEnabledOFF = Nothing
        Me.btnLoadSingle.ImageEnabledON = Nothing
        Me.btnLoadSingle.Location = New System.Drawing.Point(400, 186)
        Me.btnLoadSingle.Name = "btnLoadSingle"
        Me.btnLoadSingle.RefreshWindow = Nothing
        Me.btnLoadSingle.Size = New System.Drawing.Size(40, 40)
        Me.btnLoadSingle.StopChangeEvent = True
        Me.btnLoadSingle.TabIndex = 60
        Me.btnLoadSingle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnLoadSingle.TextIdent = ""
        Me.btnLoadSingle.TransparentBackground = False
        Me.btnLoadSingle.UnitNo = -1
        '
        'btnSaveSingle
        '
        Me.btnSaveSingle.BorderColor = System.Drawing.Color.Gray
        Me.btnSaveSingle.ButtonStyle = FZ_CustomControl.ButtonStyle.OnOffSwitch
        Me.btnSaveSingle.DataIdent = ""
        Me.btnSaveSingle.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnSaveSingle.DropDownMenu = Nothing
        Me.btnSaveSingle.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnSaveSingle.Icon = CType(resources.GetObject("btnSaveSingle.Icon"), System.Drawing.Image)
        Me.btnSaveSingle.IconDisabled = CType(resources.GetObject("btnSaveSingle.IconDisabled"), System.Drawing.Image)
        Me.btnSaveSingle.ImageDisabled = Nothing
        Me.btnSaveSingle.ImageEnabledOFF = Nothing
        Me.btnSaveSingle.ImageEnabledON = Nothing
        Me.btnSaveSingle.Location = New System.Drawing.Point(354, 186)
        Me.btnSaveSingle.Name = "btnSaveSingle"
        Me.btnSaveSingle.RefreshWindow = Nothing
        Me.btnSaveSingle.Size = New System.Drawing.Size(40, 40)
        Me.btnSaveSingle.StopChangeEvent = True
        Me.btnSaveSingle.TabIndex = 59
        Me.btnSaveSingle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSaveSingle.TextIdent = ""
        Me.btnSaveSingle.TransparentBackground = False
        Me.btnSaveSingle.UnitNo = -1
        '
        'lblSelectedDialog
        '
        Me.lblSelectedDialog.DataIdent = ""
        Me.lblSelectedDialog.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblSelectedDialog.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblSelectedDialog.Location = New System.Drawing.Point(616, 200)
        Me.lblSelectedDialog.Name = "lblSelectedDialog"
        Me.lblSelectedDialog.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSelectedDialog.RefreshWindow = Nothing
        Me.lblSelectedDialog.Size = New System.Drawing.Size(163, 16)
        Me.lblSelectedDialog.StopChangeEvent = True
        Me.lblSelectedDialog.TabIndex = 58
        Me.lblSelectedDialog.Text = "起動対象ダイアログ :"
        Me.lblSelectedDialog.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSelectedDialog.TextIdent = ""
        Me.lblSelectedDialog.TransparentBackground = True
        Me.lblSelectedDialog.UnitNo = -1
        '
        'cmbSelectedDialog
        '
        Me.cmbSelectedDialog.DataIdent = ""
        Me.cmbSelectedDialog.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.cmbSelectedDialog.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbSelectedDialog.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cmbSelectedDialog.Location = New System.Drawing.Point(785, 196)
        Me.cmbSelectedDialog.Name = "cmbSelectedDialog"
        Me.cmbSelectedDialog.RefreshWindow = Nothing
        Me.cmbSelectedDialog.Size = New System.Drawing.Size(188, 21)
        Me.cmbSelectedDialog.TabIndex = 57
        Me.cmbSelectedDialog.UnitNo = -1
        '
        'btnLoad
        '
        Me.btnLoad.BorderColor = System.Drawing.Color.Gray
        Me.btnLoad.ButtonStyle = FZ_CustomControl.ButtonStyle.OnOffSwitch
        Me.btnLoad.DataIdent = ""
        Me.btnLoad.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnLoad.DropDownMenu = Nothing
        Me.btnLoad.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnLoad.Icon = CType(resources.GetObject("btnLoad.Icon"), System.Drawing.Image)
        Me.btnLoad.IconDisabled = CType(resources.GetObject("btnLoad.IconDisabled"), System.Drawing.Image)
        Me.btnLoad.ImageDisabled = Nothing
        Me.btnLoad.ImageEnabledOFF = Nothing
        Me.btnLoad.ImageEnabledON = Nothing
        Me.btnLoad.Location = New System.Drawing.Point(306, 186)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.RefreshWindow = Nothing
        Me.btnLoad.Size = New System.Drawing.Size(40, 40)
        Me.btnLoad.StopChangeEvent = True
        Me.btnLoad.TabIndex = 20
        Me.btnLoad.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnLoad.TextIdent = ""
        Me.btnLoad.TransparentBackground = False
        Me.btnLoad.UnitNo = -1
        '
        'btnSave
        '
        Me.btnSave.BorderColor = System.Drawing.Color.Gray
        Me.btnSave.ButtonStyle = FZ_CustomControl.ButtonStyle.OnOffSwitch
        Me.btnSave.DataIdent = ""
        Me.btnSave.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnSave.DropDownMenu = Nothing
        Me.btnSave.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnSave.Icon = CType(resources.GetObject("btnSave.Icon"), System.Drawing.Image)
        Me.btnSave.IconDisabled = CType(resources.GetObject("btnSave.IconDisabled"), System.Drawing.Image)
        Me.btnSave.ImageDisabled = Nothing
        Me.btnSave.ImageEnabledOFF = Nothing
        Me.btnSave.ImageEnabledON = Nothing
        Me.btnSave.Location = New System.Drawing.Point(260, 186)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.RefreshWindow = Nothing
        Me.btnSave.Size = New System.Drawing.Size(40, 40)
        Me.btnSave.StopChangeEvent = True
        Me.btnSave.TabIndex = 19
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSave.TextIdent = ""
        Me.btnSave.TransparentBackground = False
        Me.btnSave.UnitNo = -1
        '
        'btnEdit
        '
        Me.btnEdit.BorderColor = System.Drawing.Color.Gray
        Me.btnEdit.ButtonStyle = FZ_CustomControl.ButtonStyle.OnOffSwitch
        Me.btnEdit.DataIdent = ""
        Me.btnEdit.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnEdit.DropDownMenu = Nothing
        Me.btnEdit.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnEdit.Icon = CType(resources.GetObject("btnEdit.Icon"), System.Drawing.Image)
        Me.btnEdit.IconDisabled = CType(resources.GetObject("btnEdit.IconDisabled"), System.Drawing.Image)
        Me.btnEdit.ImageDisabled = Nothing
        Me.btnEdit.ImageEnabledOFF = Nothing
        Me.btnEdit.ImageEnabledON = Nothing
        Me.btnEdit.Location = New System.Drawing.Point(180, 186)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.RefreshWindow = Nothing
        Me.btnEdit.Size = New System.Drawing.Size(40, 40)
        Me.btnEdit.StopChangeEvent = True
        Me.btnEdit.TabIndex = 18
        Me.btnEdit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEdit.TextIdent = ""
        Me.btnEdit.TransparentBackground = False
        Me.btnEdit.UnitNo = -1
        '
        'BtnFomat
        '
        Me.BtnFomat.BorderColor = System.Drawing.Color.Gray
        Me.BtnFomat.ButtonStyle = FZ_CustomControl.ButtonStyle.OnOffSwitch
        Me.BtnFomat.DataIdent = ""
        Me.BtnFomat.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.BtnFomat.DropDownMenu = Nothing
        Me.BtnFomat.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.BtnFomat.Icon = CType(resources.GetObject("BtnFomat.Icon"), System.Drawing.Image)
        Me.BtnFomat.IconDisabled = CType(resources.GetObject("BtnFomat.IconDisabled"), System.Drawing.Image)
        Me.BtnFomat.ImageDisabled = Nothing
        Me.BtnFomat.ImageEnabledOFF = Nothing
        Me.BtnFomat.ImageEnabledON = Nothing
        Me.BtnFomat.Location = New System.Drawing.Point(456, 186)
        Me.BtnFomat.Name = "BtnFomat"
        Me.BtnFomat.RefreshWindow = Nothing
        Me.BtnFomat.Size = New System.Drawing.Size(40, 40)
        Me.BtnFomat.StopChangeEvent = True
        Me.BtnFomat.TabIndex = 17
        Me.BtnFomat.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnFomat.TextIdent = ""
        Me.BtnFomat.TransparentBackground = False
        Me.BtnFomat.UnitNo = -1
        '
        'btnDelete
        '
        Me.btnDelete.BorderColor = System.Drawing.Color.Gray
        Me.btnDelete.ButtonStyle = FZ_CustomControl.ButtonStyle.OnOffSwitch
        Me.btnDelete.DataIdent = ""
        Me.btnDelete.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnDelete.DropDownMenu = Nothing
        Me.btnDelete.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnDelete.Icon = CType(resources.GetObject("btnDelete.Icon"), System.Drawing.Image)
        Me.btnDelete.IconDisabled = CType(resources.GetObject("btnDelete.IconDisabled"), System.Drawing.Image)
        Me.btnDelete.ImageDisabled = Nothing
        Me.btnDelete.ImageEnabledOFF = Nothing
        Me.btnDelete.ImageEnabledON = Nothing
        Me.btnDelete.Location = New System.Drawing.Point(140, 186)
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
        Me.btnPaste.ButtonStyle = FZ_CustomControl.ButtonStyle.OnOffSwitch
        Me.btnPaste.DataIdent = ""
        Me.btnPaste.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnPaste.DropDownMenu = Nothing
        Me.btnPaste.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnPaste.Icon = CType(resources.GetObject("btnPaste.Icon"), System.Drawing.Image)
        Me.btnPaste.IconDisabled = CType(resources.GetObject("btnPaste.IconDisabled"), System.Drawing.Image)
        Me.btnPaste.ImageDisabled = Nothing
        Me.btnPaste.ImageEnabledOFF = Nothing
        Me.btnPaste.ImageEnabledON = Nothing
        Me.btnPaste.Location = New System.Drawing.Point(100, 186)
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
        'btnCopy
        '
        Me.btnCopy.BorderColor = System.Drawing.Color.Gray
        Me.btnCopy.ButtonStyle = FZ_CustomControl.ButtonStyle.OnOffSwitch
        Me.btnCopy.DataIdent = ""
        Me.btnCopy.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnCopy.DropDownMenu = Nothing
        Me.btnCopy.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnCopy.Icon = CType(resources.GetObject("btnCopy.Icon"), System.Drawing.Image)
        Me.btnCopy.IconDisabled = CType(resources.GetObject("btnCopy.IconDisabled"), System.Drawing.Image)
        Me.btnCopy.ImageDisabled = Nothing
        Me.btnCopy.ImageEnabledOFF = Nothing
        Me.btnCopy.ImageEnabledON = Nothing
        Me.btnCopy.Location = New System.Drawing.Point(60, 186)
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
        'btnAdd
        '
        Me.btnAdd.BorderColor = System.Drawing.Color.Gray
        Me.btnAdd.ButtonStyle = FZ_CustomControl.ButtonStyle.OnOffSwitch
        Me.btnAdd.DataIdent = ""
        Me.btnAdd.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnAdd.DropDownMenu = Nothing
        Me.btnAdd.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnAdd.Icon = CType(resources.GetObject("btnAdd.Icon"), System.Drawing.Image)
        Me.btnAdd.IconDisabled = CType(resources.GetObject("btnAdd.IconDisabled"), System.Drawing.Image)
        Me.btnAdd.ImageDisabled = Nothing
        Me.btnAdd.ImageEnabledOFF = Nothing
        Me.btnAdd.ImageEnabledON = Nothing
        Me.btnAdd.Location = New System.Drawing.Point(20, 186)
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
        'listDialog
        '
        Me.listDialog.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.clmDialogID, Me.clmDialogTitle, Me.clmDialogKind, Me.clmDialogFileName})
        Me.listDialog.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.listDialog.FullRowSelect = True
        Me.listDialog.HideSelection = False
        Me.listDialog.Location = New System.Drawing.Point(20, 15)
        Me.listDialog.MultiSelect = False
        Me.listDialog.Name = "listDialog"
        Me.listDialog.Size = New System.Drawing.Size(953, 165)
        Me.listDialog.TabIndex = 13
        Me.listDialog.UseCompatibleStateImageBehavior = False
        Me.listDialog.View = System.Windows.Forms.View.Details
        '
        'clmDialogID
        '
        Me.clmDialogID.Text = "ダイアログID"
        Me.clmDialogID.Width = 151
        '
        'clmDialogTitle
        '
        Me.clmDialogTitle.Text = "タイトル"
        Me.clmDialogTitle.Width = 200
        '
        'clmDialogKind
        '
        Me.clmDialogKind.Text = "ダイアログ種別"
        Me.clmDialogKind.Width = 200
        '
        'clmDialogFileName
        '
        Me.clmDialogFileName.Text = "参照ダイアログ名"
        Me.clmDialogFileName.Width = 380
        '
        'grpProperty
        '
        Me.grpProperty.Controls.Add(Me.lblDialogMode)
        Me.grpProperty.Controls.Add(Me.numDialogY)
        Me.grpProperty.Controls.Add(Me.btnLocation)
        Me.grpProperty.Controls.Add(Me.skbTargetUnitLabel)
        Me.grpProperty.Controls.Add(Me.pnlColorExtract)
        Me.grpProperty.Controls.Add(Me.numDialogX)
        Me.grpProperty.Controls.Add(Me.cmbDisplayTargetUnitNo)
        Me.grpProperty.Controls.Add(Me.cmbDisplayTargetSceneNo)
        Me.grpProperty.Controls.Add(Me.lblDialogKindName)
        Me.grpProperty.Controls.Add(Me.lblTargetUnitLabel)
        Me.grpProperty.Controls.Add(Me.lblDialogX)
        Me.grpProperty.Controls.Add(Me.lblDisplayTargetUnitNo)
        Me.grpProperty.Controls.Add(Me.lblDialogY)
        Me.grpProperty.Controls.Add(Me.lblDisplayTargetSceneNo)
        Me.grpProperty.Controls.Add(Me.lblDialogKind)
        Me.grpProperty.Controls.Add(Me.skbDialogTitle)
        Me.grpProperty.Controls.Add(Me.lblDialogTitle)
        Me.grpProperty.Controls.Add(Me.skbDialogID)
        Me.grpProperty.Controls.Add(Me.lblDialogID)
        Me.grpProperty.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpProperty.FrameWidth = 0
        Me.grpProperty.Location = New System.Drawing.Point(12, 255)
        Me.grpProperty.Name = "grpProperty"
        Me.grpProperty.Size = New System.Drawing.Size(417, 427)
        Me.grpProperty.TabIndex = 106
        Me.grpProperty.TextIdent = ""
        Me.grpProperty.TitleColor = System.Drawing.Color.Black
        Me.grpProperty.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpProperty.TitleText = ""
        Me.grpProperty.TransparentBackground = False
        '
        'lblDialogMode
        '
        Me.lblDialogMode.DataIdent = ""
        Me.lblDialogMode.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblDialogMode.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDialogMode.Location = New System.Drawing.Point(14, 223)
        Me.lblDialogMode.Name = "lblDialogMode"
        Me.lblDialogMode.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDialogMode.RefreshWindow = Nothing
        Me.lblDialogMode.Size = New System.Drawing.Size(162, 16)
        Me.lblDialogMode.StopChangeEvent = True
        Me.lblDialogMode.TabIndex = 115
        Me.lblDialogMode.Text = "ダイアログモード : "
        Me.lblDialogMode.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDialogMode.TextIdent = ""
        Me.lblDialogMode.TransparentBackground = True
        Me.lblDialogMode.UnitNo = -1
        Me.lblDialogMode.Visible = False
        '
        'skbTargetUnitLabel
        '
        Me.skbTargetUnitLabel.Caption = " "
        Me.skbTargetUnitLabel.DataIdent = ""
        Me.skbTargetUnitLabel.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.skbTargetUnitLabel.ForFileName = False
        Me.skbTargetUnitLabel.JapaneseEnabled = True
        Me.skbTargetUnitLabel.Location = New System.Drawing.Point(195, 140)
        Me.skbTargetUnitLabel.MaxLength = &H20
        Me.skbTargetUnitLabel.MinLength = 0
        Me.skbTargetUnitLabel.MultiLine = False
        Me.skbTargetUnitLabel.Name = "skbTargetUnitLabel"
        Me.skbTargetUnitLabel.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbTargetUnitLabel.ReadOnly = False
        Me.skbTargetUnitLabel.RefreshWindow = Nothing
        Me.skbTargetUnitLabel.Size = New System.Drawing.Size(220, 20)
        Me.skbTargetUnitLabel.StopChangeEvent = True
        Me.skbTargetUnitLabel.TabIndex = 111
        Me.skbTargetUnitLabel.TabStop = False
        Me.skbTargetUnitLabel.Text = "SoftKeyboard21"
        Me.skbTargetUnitLabel.TextIdent = ""
        Me.skbTargetUnitLabel.TextIdentCaption = ""
        Me.skbTargetUnitLabel.TextString = ""
        Me.skbTargetUnitLabel.TransparentBackground = True
        Me.skbTargetUnitLabel.UnitNo = -1
        '
        'cmbDisplayTargetUnitNo
        '
        Me.cmbDisplayTargetUnitNo.DataIdent = ""
        Me.cmbDisplayTargetUnitNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.cmbDisplayTargetUnitNo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbDisplayTargetUnitNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cmbDisplayTargetUnitNo.Location = New System.Drawing.Point(195, &H6E)
        Me.cmbDisplayTargetUnitNo.Name = "cmbDisplayTargetUnitNo"
        Me.cmbDisplayTargetUnitNo.RefreshWindow = Nothing
        Me.cmbDisplayTargetUnitNo.Size = New System.Drawing.Size(220, 21)
        Me.cmbDisplayTargetUnitNo.TabIndex = 57
        Me.cmbDisplayTargetUnitNo.UnitNo = -1
        '
        'cmbDisplayTargetSceneNo
        '
        Me.cmbDisplayTargetSceneNo.DataIdent = ""
        Me.cmbDisplayTargetSceneNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.cmbDisplayTargetSceneNo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbDisplayTargetSceneNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cmbDisplayTargetSceneNo.Location = New System.Drawing.Point(195, &H52)
        Me.cmbDisplayTargetSceneNo.Name = "cmbDisplayTargetSceneNo"
        Me.cmbDisplayTargetSceneNo.RefreshWindow = Nothing
        Me.cmbDisplayTargetSceneNo.Size = New System.Drawing.Size(220, 21)
        Me.cmbDisplayTargetSceneNo.TabIndex = 56
        Me.cmbDisplayTargetSceneNo.UnitNo = -1
        '
        'lblDialogKindName
        '
        Me.lblDialogKindName.DataIdent = ""
        Me.lblDialogKindName.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblDialogKindName.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDialogKindName.Location = New System.Drawing.Point(196, 60)
        Me.lblDialogKindName.Name = "lblDialogKindName"
        Me.lblDialogKindName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDialogKindName.RefreshWindow = Nothing
        Me.lblDialogKindName.Size = New System.Drawing.Size(180, 16)
        Me.lblDialogKindName.StopChangeEvent = True
        Me.lblDialogKindName.TabIndex = 86
        Me.lblDialogKindName.Text = "ダイアログ種別"
        Me.lblDialogKindName.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDialogKindName.TextIdent = ""
        Me.lblDialogKindName.TransparentBackground = True
        Me.lblDialogKindName.UnitNo = -1
        '
        'lblTargetUnitLabel
        '
        Me.lblTargetUnitLabel.DataIdent = ""
        Me.lblTargetUnitLabel.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblTargetUnitLabel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblTargetUnitLabel.Location = New System.Drawing.Point(15, &H90)
        Me.lblTargetUnitLabel.Name = "lblTargetUnitLabel"
        Me.lblTargetUnitLabel.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTargetUnitLabel.RefreshWindow = Nothing
        Me.lblTargetUnitLabel.Size = New System.Drawing.Size(178, 16)
        Me.lblTargetUnitLabel.StopChangeEvent = True
        Me.lblTargetUnitLabel.TabIndex = 57
        Me.lblTargetUnitLabel.Text = "表示対象ユニットラベル : "
        Me.lblTargetUnitLabel.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTargetUnitLabel.TextIdent = ""
        Me.lblTargetUnitLabel.TransparentBackground = True
        Me.lblTargetUnitLabel.UnitNo = -1
        '
        'lblDisplayTargetUnitNo
        '
        Me.lblDisplayTargetUnitNo.DataIdent = ""
        Me.lblDisplayTargetUnitNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblDisplayTargetUnitNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDisplayTargetUnitNo.Location = New System.Drawing.Point(15, &H72)
        Me.lblDisplayTargetUnitNo.Name = "lblDisplayTargetUnitNo"
        Me.lblDisplayTargetUnitNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDisplayTargetUnitNo.RefreshWindow = Nothing
        Me.lblDisplayTargetUnitNo.Size = New System.Drawing.Size(162, 16)
        Me.lblDisplayTargetUnitNo.StopChangeEvent = True
        Me.lblDisplayTargetUnitNo.TabIndex = 57
        Me.lblDisplayTargetUnitNo.Text = "表示対象ユニット番号 : "
        Me.lblDisplayTargetUnitNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDisplayTargetUnitNo.TextIdent = ""
        Me.lblDisplayTargetUnitNo.TransparentBackground = True
        Me.lblDisplayTargetUnitNo.UnitNo = -1
        '
        'lblDisplayTargetSceneNo
        '
        Me.lblDisplayTargetSceneNo.DataIdent = ""
        Me.lblDisplayTargetSceneNo.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblDisplayTargetSceneNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDisplayTargetSceneNo.Location = New System.Drawing.Point(15, 87)
        Me.lblDisplayTargetSceneNo.Name = "lblDisplayTargetSceneNo"
        Me.lblDisplayTargetSceneNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDisplayTargetSceneNo.RefreshWindow = Nothing
        Me.lblDisplayTargetSceneNo.Size = New System.Drawing.Size(162, 16)
        Me.lblDisplayTargetSceneNo.StopChangeEvent = True
        Me.lblDisplayTargetSceneNo.TabIndex = 55
        Me.lblDisplayTargetSceneNo.Text = "表示対象シーン番号 : "
        Me.lblDisplayTargetSceneNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDisplayTargetSceneNo.TextIdent = ""
        Me.lblDisplayTargetSceneNo.TransparentBackground = True
        Me.lblDisplayTargetSceneNo.UnitNo = -1
        '
        'lblDialogKind
        '
        Me.lblDialogKind.DataIdent = ""
        Me.lblDialogKind.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblDialogKind.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDialogKind.Location = New System.Drawing.Point(15, 64)
        Me.lblDialogKind.Name = "lblDialogKind"
        Me.lblDialogKind.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDialogKind.RefreshWindow = Nothing
        Me.lblDialogKind.Size = New System.Drawing.Size(125, 16)
        Me.lblDialogKind.StopChangeEvent = True
        Me.lblDialogKind.TabIndex = 53
        Me.lblDialogKind.Text = "ダイアログ種別 : "
        Me.lblDialogKind.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDialogKind.TextIdent = ""
        Me.lblDialogKind.TransparentBackground = True
        Me.lblDialogKind.UnitNo = -1
        '
        'skbDialogTitle
        '
        Me.skbDialogTitle.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.skbDialogTitle.Caption = " "
        Me.skbDialogTitle.DataIdent = ""
        Me.skbDialogTitle.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.skbDialogTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.skbDialogTitle.ForFileName = False
        Me.skbDialogTitle.JapaneseEnabled = True
        Me.skbDialogTitle.Location = New System.Drawing.Point(196, &H22)
        Me.skbDialogTitle.MaxLength = 1024
        Me.skbDialogTitle.MinLength = 0
        Me.skbDialogTitle.MultiLine = False
        Me.skbDialogTitle.Name = "skbDialogTitle"
        Me.skbDialogTitle.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbDialogTitle.ReadOnly = False
        Me.skbDialogTitle.RefreshWindow = Nothing
        Me.skbDialogTitle.Size = New System.Drawing.Size(220, 20)
        Me.skbDialogTitle.StopChangeEvent = True
        Me.skbDialogTitle.TabIndex = 52
        Me.skbDialogTitle.TabStop = False
        Me.skbDialogTitle.TextIdent = ""
        Me.skbDialogTitle.TextIdentCaption = ""
        Me.skbDialogTitle.TextString = ""
        Me.skbDialogTitle.TransparentBackground = False
        Me.skbDialogTitle.UnitNo = -1
        '
        'lblDialogTitle
        '
        Me.lblDialogTitle.DataIdent = ""
        Me.lblDialogTitle.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblDialogTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDialogTitle.Location = New System.Drawing.Point(15, 36)
        Me.lblDialogTitle.Name = "lblDialogTitle"
        Me.lblDialogTitle.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDialogTitle.RefreshWindow = Nothing
        Me.lblDialogTitle.Size = New System.Drawing.Size(125, 16)
        Me.lblDialogTitle.StopChangeEvent = True
        Me.lblDialogTitle.TabIndex = 51
        Me.lblDialogTitle.Text = "タイトル : "
        Me.lblDialogTitle.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDialogTitle.TextIdent = ""
        Me.lblDialogTitle.TransparentBackground = True
        Me.lblDialogTitle.UnitNo = -1
        '
        'skbDialogID
        '
        Me.skbDialogID.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.skbDialogID.Caption = " "
        Me.skbDialogID.DataIdent = ""
        Me.skbDialogID.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.skbDialogID.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.skbDialogID.ForFileName = False
        Me.skbDialogID.JapaneseEnabled = False
        Me.skbDialogID.Location = New System.Drawing.Point(196, 8)
        Me.skbDialogID.MaxLength = &H20
        Me.skbDialogID.MinLength = 0
        Me.skbDialogID.MultiLine = False
        Me.skbDialogID.Name = "skbDialogID"
        Me.skbDialogID.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbDialogID.ReadOnly = False
        Me.skbDialogID.RefreshWindow = Nothing
        Me.skbDialogID.Size = New System.Drawing.Size(220, 20)
        Me.skbDialogID.StopChangeEvent = True
        Me.skbDialogID.TabIndex = 50
        Me.skbDialogID.TabStop = False
        Me.skbDialogID.TextIdent = ""
        Me.skbDialogID.TextIdentCaption = ""
        Me.skbDialogID.TextString = ""
        Me.skbDialogID.TransparentBackground = False
        Me.skbDialogID.UnitNo = -1
        '
        'lblDialogID
        '
        Me.lblDialogID.DataIdent = ""
        Me.lblDialogID.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblDialogID.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblDialogID.Location = New System.Drawing.Point(15, 10)
        Me.lblDialogID.Name = "lblDialogID"
        Me.lblDialogID.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDialogID.RefreshWindow = Nothing
        Me.lblDialogID.Size = New System.Drawing.Size(125, 16)
        Me.lblDialogID.StopChangeEvent = True
        Me.lblDialogID.TabIndex = 49
        Me.lblDialogID.Text = "タイトルID :"
        Me.lblDialogID.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDialogID.TextIdent = ""
        Me.lblDialogID.TransparentBackground = True
        Me.lblDialogID.UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.OnOffSwitch
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = Nothing
        Me.btnCancel.ImageEnabledOFF = Nothing
        Me.btnCancel.ImageEnabledON = Nothing
        Me.btnCancel.Location = New System.Drawing.Point(926, 688)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 105
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.OnOffSwitch
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = Nothing
        Me.btnOK.ImageEnabledOFF = Nothing
        Me.btnOK.ImageEnabledON = Nothing
        Me.btnOK.Location = New System.Drawing.Point(840, 688)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 104
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'CustomListForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1024, 768)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpProperty)
        Me.Controls.Add(Me.grpDialogList)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.picPreview)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CustomListForm"
        Me.Text = "ダイアログ一覧"
        Me.picPreview.ResumeLayout(False)
        Me.pnlBinarySet.ResumeLayout(False)
        Me.pnlPositionSet.ResumeLayout(False)
        Me.pnlRegionSet.ResumeLayout(False)
        Me.pnlCustom.ResumeLayout(False)
        Me.pnlColorExtract.ResumeLayout(False)
        Me.grpDialogList.ResumeLayout(False)
        Me.grpProperty.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
