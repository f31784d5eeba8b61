Partial Class ModelDictionaryForm
    Inherits ProcItemForm.ProcItemForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Me.zoomMain = New FZ_CustomControl.ZoomBrowser
        Me.btnClose = New FZ_CustomControl.ImageButton
        Me.lblDialogKindName = New FZ_CustomControl.LabelEx
        Me.lblSceneNo = New FZ_CustomControl.LabelEx
        Me.lblUnitNo = New FZ_CustomControl.LabelEx
        Me.grppnlIndex = New FZ_CustomControl.GroupPanel
        Me.grpPanelPage1 = New FZ_CustomControl.GroupPanel
        Me.lblSeidoValue = New FZ_CustomControl.LabelEx
        Me.lblStabValue = New FZ_CustomControl.LabelEx
        Me.trkStab = New FZ_CustomControl.SliderSet
        Me.chkTurn = New FZ_CustomControl.CheckBoxEx
        Me.trkSeido = New FZ_CustomControl.SliderSet
        Me.lblStab = New FZ_CustomControl.LabelEx
        Me.lblHighSpeed1A = New FZ_CustomControl.LabelEx
        Me.lblHighSeido1 = New FZ_CustomControl.LabelEx
        Me.lblHighSpeed1 = New FZ_CustomControl.LabelEx
        Me.lblAntei1 = New FZ_CustomControl.LabelEx
        Me.lblSeido1 = New FZ_CustomControl.LabelEx
        Me.grpTurn = New FZ_CustomControl.GroupPanel
        Me.lblTurnRange1 = New FZ_CustomControl.LabelEx
        Me.limTurnRange = New FZ_CustomControl.LimitBox
        Me.chkSerch = New FZ_CustomControl.CheckBoxEx
        Me.lblMessage2 = New FZ_CustomControl.LabelEx
        Me.lblMessage = New FZ_CustomControl.LabelEx
        Me.pnlModel = New FZ_CustomControl.GroupPanel
        Me.listIndex = New System.Windows.Forms.ListView
        Me.clmNo = New System.Windows.Forms.ColumnHeader
        Me.clmNum = New System.Windows.Forms.ColumnHeader
        Me.listModel = New System.Windows.Forms.ListView
        Me.clmModel = New System.Windows.Forms.ColumnHeader
        Me.clmCenter = New System.Windows.Forms.ColumnHeader
        Me.btnDelete = New FZ_CustomControl.ImageButton
        Me.txtModelNo = New System.Windows.Forms.TextBox
        Me.btnEdit = New FZ_CustomControl.ImageButton
        Me.btnEntry = New FZ_CustomControl.ImageButton
        Me.lblNo = New FZ_CustomControl.LabelEx
        Me.lblRegInfo = New FZ_CustomControl.LabelEx
        Me.pnlString = New FZ_CustomControl.GroupPanel
        Me.lblstring2 = New FZ_CustomControl.LabelEx
        Me.string3 = New FZ_CustomControl.SoftKeyboard
        Me.lblstring1 = New FZ_CustomControl.LabelEx
        Me.string2 = New FZ_CustomControl.SoftKeyboard
        Me.lblstring0 = New FZ_CustomControl.LabelEx
        Me.string1 = New FZ_CustomControl.SoftKeyboard
        Me.imgModel = New FZ_CustomControl.SetupImageWindow
        Me.menuIndex = New System.Windows.Forms.ContextMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.MenuItem11 = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.MenuItem13 = New System.Windows.Forms.MenuItem
        Me.MenuItem14 = New System.Windows.Forms.MenuItem
        Me.MenuItem15 = New System.Windows.Forms.MenuItem
        Me.MenuItem16 = New System.Windows.Forms.MenuItem
        Me.MenuItem17 = New System.Windows.Forms.MenuItem
        Me.MenuItem18 = New System.Windows.Forms.MenuItem
        Me.MenuItem19 = New System.Windows.Forms.MenuItem
        Me.MenuItem20 = New System.Windows.Forms.MenuItem
        Me.MenuItem21 = New System.Windows.Forms.MenuItem
        Me.MenuItem22 = New System.Windows.Forms.MenuItem
        Me.MenuItem23 = New System.Windows.Forms.MenuItem
        Me.MenuItem24 = New System.Windows.Forms.MenuItem
        Me.MenuItem25 = New System.Windows.Forms.MenuItem
        Me.MenuItem26 = New System.Windows.Forms.MenuItem
        Me.MenuItem27 = New System.Windows.Forms.MenuItem
        Me.MenuItem28 = New System.Windows.Forms.MenuItem
        Me.MenuItem29 = New System.Windows.Forms.MenuItem
        Me.MenuItem30 = New System.Windows.Forms.MenuItem
        Me.MenuItem31 = New System.Windows.Forms.MenuItem
        Me.MenuItem32 = New System.Windows.Forms.MenuItem
        Me.MenuItem33 = New System.Windows.Forms.MenuItem
        Me.MenuItem34 = New System.Windows.Forms.MenuItem
        Me.MenuItem35 = New System.Windows.Forms.MenuItem
        Me.MenuItem36 = New System.Windows.Forms.MenuItem
        Me.grppnlRegister = New FZ_CustomControl.GroupPanel
        Me.figsetSetting = New FZ_CustomControl.FigureSetControl
        Me.imgMain = New FZ_CustomControl.SetupImageWindow
        Me.grppnlIndex.SuspendLayout()
        Me.grpPanelPage1.SuspendLayout()
        Me.grpTurn.SuspendLayout()
        Me.pnlModel.SuspendLayout()
        Me.pnlString.SuspendLayout()
        Me.grppnlRegister.SuspendLayout()
        Me.SuspendLayout()
        '
        'zoomMain
        '
        Me.zoomMain.DataIdent = ""
        Me.zoomMain.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.zoomMain.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.zoomMain.ImageWindow = Nothing
        Me.zoomMain.Location = New System.Drawing.Point(373, 548)
        Me.zoomMain.Name = "zoomMain"
        Me.zoomMain.RefreshWindow = Nothing
        Me.zoomMain.Size = New System.Drawing.Size(290, 130)
        Me.zoomMain.StopChangeEvent = True
        Me.zoomMain.TabIndex = 3
        Me.zoomMain.TextIdent = ""
        Me.zoomMain.TransparentBackground = True
        Me.zoomMain.UnitNo = -1
        '
        'btnClose
        '
        Me.btnClose.BorderColor = System.Drawing.Color.Empty
        Me.btnClose.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnClose.DataIdent = ""
        Me.btnClose.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnClose.DropDownMenu = Nothing
        Me.btnClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnClose.Icon = Nothing
        Me.btnClose.IconDisabled = Nothing
        Me.btnClose.ImageDisabled = Nothing
        Me.btnClose.ImageEnabledOFF = Nothing
        Me.btnClose.ImageEnabledON = Nothing
        Me.btnClose.Location = New System.Drawing.Point(287, 691)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RefreshWindow = Nothing
        Me.btnClose.Size = New System.Drawing.Size(80, 40)
        Me.btnClose.StopChangeEvent = True
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.TextIdent = ""
        Me.btnClose.TransparentBackground = False
        Me.btnClose.UnitNo = -1
        '
        'lblDialogKindName
        '
        Me.lblDialogKindName.DataIdent = ""
        Me.lblDialogKindName.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblDialogKindName.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblDialogKindName.Location = New System.Drawing.Point(212, 12)
        Me.lblDialogKindName.Name = "lblDialogKindName"
        Me.lblDialogKindName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDialogKindName.RefreshWindow = Nothing
        Me.lblDialogKindName.Size = New System.Drawing.Size(250, 16)
        Me.lblDialogKindName.StopChangeEvent = True
        Me.lblDialogKindName.TabIndex = 87
        Me.lblDialogKindName.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDialogKindName.TextIdent = ""
        Me.lblDialogKindName.TransparentBackground = True
        Me.lblDialogKindName.UnitNo = -1
        '
        'lblSceneNo
        '
        Me.lblSceneNo.DataIdent = ""
        Me.lblSceneNo.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblSceneNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblSceneNo.Location = New System.Drawing.Point(512, 12)
        Me.lblSceneNo.Name = "lblSceneNo"
        Me.lblSceneNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSceneNo.RefreshWindow = Nothing
        Me.lblSceneNo.Size = New System.Drawing.Size(200, 16)
        Me.lblSceneNo.StopChangeEvent = True
        Me.lblSceneNo.TabIndex = 90
        Me.lblSceneNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSceneNo.TextIdent = ""
        Me.lblSceneNo.TransparentBackground = True
        Me.lblSceneNo.UnitNo = -1
        '
        'lblUnitNo
        '
        Me.lblUnitNo.DataIdent = ""
        Me.lblUnitNo.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblUnitNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblUnitNo.Location = New System.Drawing.Point(12, 12)
        Me.lblUnitNo.Name = "lblUnitNo"
        Me.lblUnitNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblUnitNo.RefreshWindow = Nothing
        Me.lblUnitNo.Size = New System.Drawing.Size(200, 16)
        Me.lblUnitNo.StopChangeEvent = True
        Me.lblUnitNo.TabIndex = 91
        Me.lblUnitNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblUnitNo.TextIdent = ""
        Me.lblUnitNo.TransparentBackground = True
        Me.lblUnitNo.UnitNo = -1
        '
        'grppnlIndex
        '
        Me.grppnlIndex.Controls.Add(Me.grpPanelPage1)
        Me.grppnlIndex.Controls.Add(Me.lblMessage2)
        Me.grppnlIndex.Controls.Add(Me.lblMessage)
        Me.grppnlIndex.Controls.Add(Me.pnlModel)
        Me.grppnlIndex.FrameColor = System.Drawing.SystemColors.Control
        Me.grppnlIndex.FrameWidth = 0
        Me.grppnlIndex.Location = New System.Drawing.Point(3, 34)
        Me.grppnlIndex.Name = "grppnlIndex"
        Me.grppnlIndex.Size = New System.Drawing.Size(364, 656)
        Me.grppnlIndex.TextIdent = ""
        Me.grppnlIndex.TitleColor = System.Drawing.SystemColors.Control
        Me.grppnlIndex.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grppnlIndex.TitleText = ""
        Me.grppnlIndex.TransparentBackground = True
        '
        'grpPanelPage1
        '
        Me.grpPanelPage1.Controls.Add(Me.lblSeidoValue)
        Me.grpPanelPage1.Controls.Add(Me.lblStabValue)
        Me.grpPanelPage1.Controls.Add(Me.trkStab)
        Me.grpPanelPage1.Controls.Add(Me.chkTurn)
        Me.grpPanelPage1.Controls.Add(Me.trkSeido)
        Me.grpPanelPage1.Controls.Add(Me.lblStab)
        Me.grpPanelPage1.Controls.Add(Me.lblHighSpeed1A)
        Me.grpPanelPage1.Controls.Add(Me.lblHighSeido1)
        Me.grpPanelPage1.Controls.Add(Me.lblHighSpeed1)
        Me.grpPanelPage1.Controls.Add(Me.lblAntei1)
        Me.grpPanelPage1.Controls.Add(Me.lblSeido1)
        Me.grpPanelPage1.Controls.Add(Me.grpTurn)
        Me.grpPanelPage1.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpPanelPage1.FrameWidth = 2
        Me.grpPanelPage1.Location = New System.Drawing.Point(13, 5)
        Me.grpPanelPage1.Name = "grpPanelPage1"
        Me.grpPanelPage1.Size = New System.Drawing.Size(341, 218)
        Me.grpPanelPage1.TextIdent = "ModelParam"
        Me.grpPanelPage1.TitleColor = System.Drawing.Color.Black
        Me.grpPanelPage1.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpPanelPage1.TitleText = "モデルパラメータ"
        Me.grpPanelPage1.TransparentBackground = True
        '
        'lblSeidoValue
        '
        Me.lblSeidoValue.DataIdent = ""
        Me.lblSeidoValue.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblSeidoValue.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblSeidoValue.Location = New System.Drawing.Point(70, 169)
        Me.lblSeidoValue.Name = "lblSeidoValue"
        Me.lblSeidoValue.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSeidoValue.RefreshWindow = Nothing
        Me.lblSeidoValue.Size = New System.Drawing.Size(20, 20)
        Me.lblSeidoValue.StopChangeEvent = True
        Me.lblSeidoValue.TabIndex = 37
        Me.lblSeidoValue.Text = "00"
        Me.lblSeidoValue.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblSeidoValue.TextIdent = ""
        Me.lblSeidoValue.TransparentBackground = True
        Me.lblSeidoValue.UnitNo = -1
        '
        'lblStabValue
        '
        Me.lblStabValue.DataIdent = ""
        Me.lblStabValue.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblStabValue.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblStabValue.Location = New System.Drawing.Point(70, 128)
        Me.lblStabValue.Name = "lblStabValue"
        Me.lblStabValue.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblStabValue.RefreshWindow = Nothing
        Me.lblStabValue.Size = New System.Drawing.Size(20, 18)
        Me.lblStabValue.StopChangeEvent = True
        Me.lblStabValue.TabIndex = 36
        Me.lblStabValue.Text = "00"
        Me.lblStabValue.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblStabValue.TextIdent = ""
        Me.lblStabValue.TransparentBackground = True
        Me.lblStabValue.UnitNo = -1
        '
        'trkStab
        '
        Me.trkStab.DataIdent = ""
        Me.trkStab.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.trkStab.DecimalDigits = 0
        Me.trkStab.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.trkStab.Interval = 100
        Me.trkStab.LargeChange = 1
        Me.trkStab.Location = New System.Drawing.Point(134, 165)
        Me.trkStab.MaxValue = 3
        Me.trkStab.Measurement = 2
        Me.trkStab.MinValue = 1
        Me.trkStab.Name = "trkStab"
        Me.trkStab.PushMargin = 500
        Me.trkStab.RefreshWindow = Nothing
        Me.trkStab.Size = New System.Drawing.Size(131, 45)
        Me.trkStab.SliderStyle = FZ_CustomControl.ARRAYSTYLE.Frequent
        Me.trkStab.SmallChange = 1
        Me.trkStab.StopChangeEvent = True
        Me.trkStab.TabIndex = 33
        Me.trkStab.TabStop = False
        Me.trkStab.TextIdent = ""
        Me.trkStab.TickFrequency = 1
        Me.trkStab.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.trkStab.Title = "label"
        Me.trkStab.TrackBarOnly = True
        Me.trkStab.TransparentBackground = True
        Me.trkStab.UnitNo = -1
        '
        'chkTurn
        '
        Me.chkTurn.DataIdent = ""
        Me.chkTurn.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.chkTurn.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkTurn.Location = New System.Drawing.Point(19, 24)
        Me.chkTurn.Name = "chkTurn"
        Me.chkTurn.RefreshWindow = Nothing
        Me.chkTurn.Size = New System.Drawing.Size(18, 18)
        Me.chkTurn.TabIndex = 22
        Me.chkTurn.TextIdent = ""
        Me.chkTurn.UnitNo = -1
        Me.chkTurn.ValueOff = 0
        Me.chkTurn.ValueOn = 1
        '
        'trkSeido
        '
        Me.trkSeido.DataIdent = ""
        Me.trkSeido.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.trkSeido.DecimalDigits = 0
        Me.trkSeido.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.trkSeido.Interval = 100
        Me.trkSeido.LargeChange = 1
        Me.trkSeido.Location = New System.Drawing.Point(134, 123)
        Me.trkSeido.MaxValue = 15
        Me.trkSeido.Measurement = 13
        Me.trkSeido.MinValue = 1
        Me.trkSeido.Name = "trkSeido"
        Me.trkSeido.PushMargin = 500
        Me.trkSeido.RefreshWindow = Nothing
        Me.trkSeido.Size = New System.Drawing.Size(131, 45)
        Me.trkSeido.SliderStyle = FZ_CustomControl.ARRAYSTYLE.Frequent
        Me.trkSeido.SmallChange = 1
        Me.trkSeido.StopChangeEvent = True
        Me.trkSeido.TabIndex = 10
        Me.trkSeido.TabStop = False
        Me.trkSeido.TextIdent = ""
        Me.trkSeido.TickFrequency = 1
        Me.trkSeido.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.trkSeido.Title = "label"
        Me.trkSeido.TrackBarOnly = True
        Me.trkSeido.TransparentBackground = True
        Me.trkSeido.UnitNo = -1
        '
        'lblStab
        '
        Me.lblStab.DataIdent = ""
        Me.lblStab.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblStab.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblStab.Location = New System.Drawing.Point(281, 130)
        Me.lblStab.Name = "lblStab"
        Me.lblStab.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblStab.RefreshWindow = Nothing
        Me.lblStab.Size = New System.Drawing.Size(53, 18)
        Me.lblStab.StopChangeEvent = True
        Me.lblStab.TabIndex = 30
        Me.lblStab.Text = "安定"
        Me.lblStab.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblStab.TextIdent = "Stab"
        Me.lblStab.TransparentBackground = True
        Me.lblStab.UnitNo = -1
        '
        'lblHighSpeed1A
        '
        Me.lblHighSpeed1A.DataIdent = ""
        Me.lblHighSpeed1A.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblHighSpeed1A.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblHighSpeed1A.Location = New System.Drawing.Point(96, 128)
        Me.lblHighSpeed1A.Name = "lblHighSpeed1A"
        Me.lblHighSpeed1A.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblHighSpeed1A.RefreshWindow = Nothing
        Me.lblHighSpeed1A.Size = New System.Drawing.Size(32, 18)
        Me.lblHighSpeed1A.StopChangeEvent = True
        Me.lblHighSpeed1A.TabIndex = 29
        Me.lblHighSpeed1A.Text = "高速"
        Me.lblHighSpeed1A.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblHighSpeed1A.TextIdent = "HighSp"
        Me.lblHighSpeed1A.TransparentBackground = True
        Me.lblHighSpeed1A.UnitNo = -1
        '
        'lblHighSeido1
        '
        Me.lblHighSeido1.DataIdent = ""
        Me.lblHighSeido1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblHighSeido1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblHighSeido1.Location = New System.Drawing.Point(281, 172)
        Me.lblHighSeido1.Name = "lblHighSeido1"
        Me.lblHighSeido1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblHighSeido1.RefreshWindow = Nothing
        Me.lblHighSeido1.Size = New System.Drawing.Size(53, 18)
        Me.lblHighSeido1.StopChangeEvent = True
        Me.lblHighSeido1.TabIndex = 28
        Me.lblHighSeido1.Text = "高精度"
        Me.lblHighSeido1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblHighSeido1.TextIdent = "HighPrecision"
        Me.lblHighSeido1.TransparentBackground = True
        Me.lblHighSeido1.UnitNo = -1
        '
        'lblHighSpeed1
        '
        Me.lblHighSpeed1.DataIdent = ""
        Me.lblHighSpeed1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblHighSpeed1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblHighSpeed1.Location = New System.Drawing.Point(96, 171)
        Me.lblHighSpeed1.Name = "lblHighSpeed1"
        Me.lblHighSpeed1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblHighSpeed1.RefreshWindow = Nothing
        Me.lblHighSpeed1.Size = New System.Drawing.Size(32, 18)
        Me.lblHighSpeed1.StopChangeEvent = True
        Me.lblHighSpeed1.TabIndex = 27
        Me.lblHighSpeed1.Text = "高速"
        Me.lblHighSpeed1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblHighSpeed1.TextIdent = "HighSp"
        Me.lblHighSpeed1.TransparentBackground = True
        Me.lblHighSpeed1.UnitNo = -1
        '
        'lblAntei1
        '
        Me.lblAntei1.DataIdent = ""
        Me.lblAntei1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblAntei1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblAntei1.Location = New System.Drawing.Point(9, 130)
        Me.lblAntei1.Name = "lblAntei1"
        Me.lblAntei1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAntei1.RefreshWindow = Nothing
        Me.lblAntei1.Size = New System.Drawing.Size(58, 18)
        Me.lblAntei1.StopChangeEvent = True
        Me.lblAntei1.TabIndex = 24
        Me.lblAntei1.Text = "安定度 : "
        Me.lblAntei1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAntei1.TextIdent = "Stability"
        Me.lblAntei1.TransparentBackground = True
        Me.lblAntei1.UnitNo = -1
        '
        'lblSeido1
        '
        Me.lblSeido1.DataIdent = ""
        Me.lblSeido1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblSeido1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblSeido1.Location = New System.Drawing.Point(9, 172)
        Me.lblSeido1.Name = "lblSeido1"
        Me.lblSeido1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSeido1.RefreshWindow = Nothing
        Me.lblSeido1.Size = New System.Drawing.Size(58, 18)
        Me.lblSeido1.StopChangeEvent = True
        Me.lblSeido1.TabIndex = 23
        Me.lblSeido1.Text = "精度 : "
        Me.lblSeido1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSeido1.TextIdent = "Precision"
        Me.lblSeido1.TransparentBackground = True
        Me.lblSeido1.UnitNo = -1
        '
        'grpTurn
        '
        Me.grpTurn.Controls.Add(Me.lblTurnRange1)
        Me.grpTurn.Controls.Add(Me.limTurnRange)
        Me.grpTurn.Controls.Add(Me.chkSerch)
        Me.grpTurn.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpTurn.FrameWidth = 2
        Me.grpTurn.Location = New System.Drawing.Point(11, 23)
        Me.grpTurn.Name = "grpTurn"
        Me.grpTurn.Size = New System.Drawing.Size(296, 90)
        Me.grpTurn.TextIdent = ""
        Me.grpTurn.TitleColor = System.Drawing.Color.Black
        Me.grpTurn.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpTurn.TitleText = "　　回転"
        Me.grpTurn.TransparentBackground = False
        '
        'lblTurnRange1
        '
        Me.lblTurnRange1.DataIdent = ""
        Me.lblTurnRange1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblTurnRange1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTurnRange1.Location = New System.Drawing.Point(12, 22)
        Me.lblTurnRange1.Name = "lblTurnRange1"
        Me.lblTurnRange1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTurnRange1.RefreshWindow = Nothing
        Me.lblTurnRange1.Size = New System.Drawing.Size(95, 18)
        Me.lblTurnRange1.StopChangeEvent = True
        Me.lblTurnRange1.TabIndex = 24
        Me.lblTurnRange1.Text = "回転範囲 : "
        Me.lblTurnRange1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTurnRange1.TextIdent = "RotationAngle"
        Me.lblTurnRange1.TransparentBackground = True
        Me.lblTurnRange1.UnitNo = -1
        '
        'limTurnRange
        '
        Me.limTurnRange.ArrayMode = FZ_CustomControl.ARRAYSTYLE.Rare
        Me.limTurnRange.BackColor = System.Drawing.SystemColors.Window
        Me.limTurnRange.DataIdent = ""
        Me.limTurnRange.DataIdentLow = ""
        Me.limTurnRange.DataIdentUpp = ""
        Me.limTurnRange.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.limTurnRange.DecimalDigits = 0
        Me.limTurnRange.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.limTurnRange.Location = New System.Drawing.Point(109, 20)
        Me.limTurnRange.LowValue = -45
        Me.limTurnRange.MaxValue = 45
        Me.limTurnRange.MinValue = -45
        Me.limTurnRange.Name = "limTurnRange"
        Me.limTurnRange.RefreshWindow = Nothing
        Me.limTurnRange.Size = New System.Drawing.Size(174, 20)
        Me.limTurnRange.StopChangeEvent = True
        Me.limTurnRange.TabIndex = 5
        Me.limTurnRange.TextIdent = ""
        Me.limTurnRange.TransparentBackground = True
        Me.limTurnRange.UnitNo = -1
        Me.limTurnRange.UppValue = 45
        '
        'chkSerch
        '
        Me.chkSerch.DataIdent = ""
        Me.chkSerch.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.chkSerch.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkSerch.Location = New System.Drawing.Point(161, 51)
        Me.chkSerch.Name = "chkSerch"
        Me.chkSerch.RefreshWindow = Nothing
        Me.chkSerch.Size = New System.Drawing.Size(125, 22)
        Me.chkSerch.TabIndex = 21
        Me.chkSerch.Text = "スマートモード"
        Me.chkSerch.TextIdent = "Robust"
        Me.chkSerch.UnitNo = -1
        Me.chkSerch.ValueOff = 0
        Me.chkSerch.ValueOn = 1
        '
        'lblMessage2
        '
        Me.lblMessage2.DataIdent = ""
        Me.lblMessage2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblMessage2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblMessage2.Location = New System.Drawing.Point(16, 638)
        Me.lblMessage2.Name = "lblMessage2"
        Me.lblMessage2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMessage2.RefreshWindow = Nothing
        Me.lblMessage2.Size = New System.Drawing.Size(341, 16)
        Me.lblMessage2.StopChangeEvent = True
        Me.lblMessage2.TabIndex = 9
        Me.lblMessage2.Text = "全ての図形を再登録する必要があります。"
        Me.lblMessage2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMessage2.TextIdent = ""
        Me.lblMessage2.TransparentBackground = True
        Me.lblMessage2.UnitNo = -1
        '
        'lblMessage
        '
        Me.lblMessage.DataIdent = ""
        Me.lblMessage.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblMessage.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblMessage.Location = New System.Drawing.Point(16, 624)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMessage.RefreshWindow = Nothing
        Me.lblMessage.Size = New System.Drawing.Size(341, 16)
        Me.lblMessage.StopChangeEvent = True
        Me.lblMessage.TabIndex = 8
        Me.lblMessage.Text = "モデルパラメータを変更すると、"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMessage.TextIdent = ""
        Me.lblMessage.TransparentBackground = True
        Me.lblMessage.UnitNo = -1
        '
        'pnlModel
        '
        Me.pnlModel.Controls.Add(Me.listIndex)
        Me.pnlModel.Controls.Add(Me.listModel)
        Me.pnlModel.Controls.Add(Me.btnDelete)
        Me.pnlModel.Controls.Add(Me.txtModelNo)
        Me.pnlModel.Controls.Add(Me.btnEdit)
        Me.pnlModel.Controls.Add(Me.btnEntry)
        Me.pnlModel.Controls.Add(Me.lblNo)
        Me.pnlModel.Controls.Add(Me.lblRegInfo)
        Me.pnlModel.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlModel.FrameWidth = 2
        Me.pnlModel.Location = New System.Drawing.Point(13, 229)
        Me.pnlModel.Name = "pnlModel"
        Me.pnlModel.Size = New System.Drawing.Size(341, 389)
        Me.pnlModel.TextIdent = "SetModel"
        Me.pnlModel.TitleColor = System.Drawing.Color.Black
        Me.pnlModel.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlModel.TitleText = "設定モデル"
        Me.pnlModel.TransparentBackground = False
        '
        'listIndex
        '
        Me.listIndex.Columns.Add(Me.clmNo)
        Me.listIndex.Columns.Add(Me.clmNum)
        Me.listIndex.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.listIndex.FullRowSelect = True
        ListViewItem1.Text = "インデックス0"
        ListViewItem1.SubItems.Add("0")
        Me.listIndex.Items.Add(ListViewItem1)
        Me.listIndex.Location = New System.Drawing.Point(3, 24)
        Me.listIndex.Name = "listIndex"
        Me.listIndex.Size = New System.Drawing.Size(175, 305)
        Me.listIndex.TabIndex = 2
        Me.listIndex.View = System.Windows.Forms.View.Details
        '
        'clmNo
        '
        Me.clmNo.Text = "No."
        Me.clmNo.Width = 104
        '
        'clmNum
        '
        Me.clmNum.Text = "個数"
        Me.clmNum.Width = 62
        '
        'listModel
        '
        Me.listModel.Columns.Add(Me.clmModel)
        Me.listModel.Columns.Add(Me.clmCenter)
        Me.listModel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.listModel.FullRowSelect = True
        ListViewItem2.Text = "モデル0"
        ListViewItem2.SubItems.Add(" ")
        ListViewItem3.Text = "モデル1"
        ListViewItem3.SubItems.Add(" ")
        ListViewItem4.Text = "モデル2"
        ListViewItem4.SubItems.Add(" ")
        ListViewItem5.Text = "モデル3"
        ListViewItem5.SubItems.Add(" ")
        ListViewItem6.Text = "モデル4"
        ListViewItem6.SubItems.Add(" ")
        Me.listModel.Items.Add(ListViewItem2)
        Me.listModel.Items.Add(ListViewItem3)
        Me.listModel.Items.Add(ListViewItem4)
        Me.listModel.Items.Add(ListViewItem5)
        Me.listModel.Items.Add(ListViewItem6)
        Me.listModel.Location = New System.Drawing.Point(181, 24)
        Me.listModel.Name = "listModel"
        Me.listModel.Size = New System.Drawing.Size(157, 105)
        Me.listModel.TabIndex = 5
        Me.listModel.View = System.Windows.Forms.View.Details
        '
        'clmModel
        '
        Me.clmModel.Text = "モデル"
        Me.clmModel.Width = 66
        '
        'clmCenter
        '
        Me.clmCenter.Text = "中心座標"
        Me.clmCenter.Width = 85
        '
        'btnDelete
        '
        Me.btnDelete.BorderColor = System.Drawing.Color.Empty
        Me.btnDelete.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnDelete.DataIdent = ""
        Me.btnDelete.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnDelete.DropDownMenu = Nothing
        Me.btnDelete.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnDelete.Icon = Nothing
        Me.btnDelete.IconDisabled = Nothing
        Me.btnDelete.ImageDisabled = Nothing
        Me.btnDelete.ImageEnabledOFF = Nothing
        Me.btnDelete.ImageEnabledON = Nothing
        Me.btnDelete.Location = New System.Drawing.Point(254, 338)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.RefreshWindow = Nothing
        Me.btnDelete.Size = New System.Drawing.Size(80, 40)
        Me.btnDelete.StopChangeEvent = True
        Me.btnDelete.TabIndex = 6
        Me.btnDelete.Text = "削除"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDelete.TextIdent = "Delete"
        Me.btnDelete.TransparentBackground = False
        Me.btnDelete.UnitNo = -1
        '
        'txtModelNo
        '
        Me.txtModelNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.txtModelNo.Location = New System.Drawing.Point(197, 24)
        Me.txtModelNo.Name = "txtModelNo"
        Me.txtModelNo.ReadOnly = True
        Me.txtModelNo.Size = New System.Drawing.Size(36, 20)
        Me.txtModelNo.TabIndex = 4
        Me.txtModelNo.Text = "0"
        Me.txtModelNo.Visible = False
        '
        'btnEdit
        '
        Me.btnEdit.BorderColor = System.Drawing.Color.Empty
        Me.btnEdit.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnEdit.DataIdent = ""
        Me.btnEdit.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnEdit.DropDownMenu = Nothing
        Me.btnEdit.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnEdit.Icon = Nothing
        Me.btnEdit.IconDisabled = Nothing
        Me.btnEdit.ImageDisabled = Nothing
        Me.btnEdit.ImageEnabledOFF = Nothing
        Me.btnEdit.ImageEnabledON = Nothing
        Me.btnEdit.Location = New System.Drawing.Point(168, 338)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.RefreshWindow = Nothing
        Me.btnEdit.Size = New System.Drawing.Size(80, 40)
        Me.btnEdit.StopChangeEvent = True
        Me.btnEdit.TabIndex = 5
        Me.btnEdit.Text = "編集"
        Me.btnEdit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEdit.TextIdent = "Edit"
        Me.btnEdit.TransparentBackground = False
        Me.btnEdit.UnitNo = -1
        '
        'btnEntry
        '
        Me.btnEntry.BorderColor = System.Drawing.Color.Empty
        Me.btnEntry.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnEntry.DataIdent = ""
        Me.btnEntry.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnEntry.DropDownMenu = Nothing
        Me.btnEntry.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnEntry.Icon = Nothing
        Me.btnEntry.IconDisabled = Nothing
        Me.btnEntry.ImageDisabled = Nothing
        Me.btnEntry.ImageEnabledOFF = Nothing
        Me.btnEntry.ImageEnabledON = Nothing
        Me.btnEntry.Location = New System.Drawing.Point(71, 338)
        Me.btnEntry.Name = "btnEntry"
        Me.btnEntry.RefreshWindow = Nothing
        Me.btnEntry.Size = New System.Drawing.Size(80, 40)
        Me.btnEntry.StopChangeEvent = True
        Me.btnEntry.TabIndex = 4
        Me.btnEntry.Text = "モデル登録"
        Me.btnEntry.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEntry.TextIdent = "Regist"
        Me.btnEntry.TransparentBackground = False
        Me.btnEntry.UnitNo = -1
        '
        'lblNo
        '
        Me.lblNo.DataIdent = ""
        Me.lblNo.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblNo.Location = New System.Drawing.Point(155, 27)
        Me.lblNo.Name = "lblNo"
        Me.lblNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblNo.RefreshWindow = Nothing
        Me.lblNo.Size = New System.Drawing.Size(38, 18)
        Me.lblNo.StopChangeEvent = True
        Me.lblNo.TabIndex = 3
        Me.lblNo.Text = "No ： "
        Me.lblNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNo.TextIdent = ""
        Me.lblNo.TransparentBackground = True
        Me.lblNo.UnitNo = -1
        Me.lblNo.Visible = False
        '
        'lblRegInfo
        '
        Me.lblRegInfo.DataIdent = ""
        Me.lblRegInfo.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblRegInfo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblRegInfo.Location = New System.Drawing.Point(21, 27)
        Me.lblRegInfo.Name = "lblRegInfo"
        Me.lblRegInfo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblRegInfo.RefreshWindow = Nothing
        Me.lblRegInfo.Size = New System.Drawing.Size(132, 18)
        Me.lblRegInfo.StopChangeEvent = True
        Me.lblRegInfo.TabIndex = 1
        Me.lblRegInfo.Text = "登録情報"
        Me.lblRegInfo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblRegInfo.TextIdent = ""
        Me.lblRegInfo.TransparentBackground = True
        Me.lblRegInfo.UnitNo = -1
        Me.lblRegInfo.Visible = False
        '
        'pnlString
        '
        Me.pnlString.Controls.Add(Me.lblstring2)
        Me.pnlString.Controls.Add(Me.string3)
        Me.pnlString.Controls.Add(Me.lblstring1)
        Me.pnlString.Controls.Add(Me.string2)
        Me.pnlString.Controls.Add(Me.lblstring0)
        Me.pnlString.Controls.Add(Me.string1)
        Me.pnlString.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlString.FrameWidth = 2
        Me.pnlString.Location = New System.Drawing.Point(719, 548)
        Me.pnlString.Name = "pnlString"
        Me.pnlString.Size = New System.Drawing.Size(294, 113)
        Me.pnlString.TextIdent = "pnlString"
        Me.pnlString.TitleColor = System.Drawing.Color.Black
        Me.pnlString.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlString.TitleText = "文字列設定"
        Me.pnlString.TransparentBackground = False
        '
        'lblstring2
        '
        Me.lblstring2.DataIdent = ""
        Me.lblstring2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblstring2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblstring2.Location = New System.Drawing.Point(18, 78)
        Me.lblstring2.Name = "lblstring2"
        Me.lblstring2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblstring2.RefreshWindow = Nothing
        Me.lblstring2.Size = New System.Drawing.Size(120, 16)
        Me.lblstring2.StopChangeEvent = True
        Me.lblstring2.TabIndex = 5
        Me.lblstring2.Text = "文字列 24～35 :"
        Me.lblstring2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblstring2.TextIdent = "lblstring2"
        Me.lblstring2.TransparentBackground = True
        Me.lblstring2.UnitNo = -1
        '
        'string3
        '
        Me.string3.Caption = " "
        Me.string3.DataIdent = ""
        Me.string3.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.string3.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.string3.ForFileName = False
        Me.string3.JapaneseEnabled = True
        Me.string3.Location = New System.Drawing.Point(144, 76)
        Me.string3.MaxLength = 12
        Me.string3.MinLength = 12
        Me.string3.MultiLine = False
        Me.string3.Name = "string3"
        Me.string3.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.string3.ReadOnly = False
        Me.string3.RefreshWindow = Nothing
        Me.string3.Size = New System.Drawing.Size(127, 20)
        Me.string3.StopChangeEvent = True
        Me.string3.TabIndex = 4
        Me.string3.TextIdent = ""
        Me.string3.TextIdentCaption = ""
        Me.string3.TextString = "0123456789AB"
        Me.string3.TransparentBackground = False
        Me.string3.UnitNo = -1
        '
        'lblstring1
        '
        Me.lblstring1.DataIdent = ""
        Me.lblstring1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblstring1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblstring1.Location = New System.Drawing.Point(18, 52)
        Me.lblstring1.Name = "lblstring1"
        Me.lblstring1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblstring1.RefreshWindow = Nothing
        Me.lblstring1.Size = New System.Drawing.Size(120, 16)
        Me.lblstring1.StopChangeEvent = True
        Me.lblstring1.TabIndex = 3
        Me.lblstring1.Text = "文字列 12～23 :"
        Me.lblstring1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblstring1.TextIdent = "lblstring1"
        Me.lblstring1.TransparentBackground = True
        Me.lblstring1.UnitNo = -1
        '
        'string2
        '
        Me.string2.Caption = " "
        Me.string2.DataIdent = ""
        Me.string2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.string2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.string2.ForFileName = False
        Me.string2.JapaneseEnabled = True
        Me.string2.Location = New System.Drawing.Point(144, 50)
        Me.string2.MaxLength = 12
        Me.string2.MinLength = 12
        Me.string2.MultiLine = False
        Me.string2.Name = "string2"
        Me.string2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.string2.ReadOnly = False
        Me.string2.RefreshWindow = Nothing
        Me.string2.Size = New System.Drawing.Size(127, 20)
        Me.string2.StopChangeEvent = True
        Me.string2.TabIndex = 2
        Me.string2.TextIdent = ""
        Me.string2.TextIdentCaption = ""
        Me.string2.TextString = "0123456789AB"
        Me.string2.TransparentBackground = False
        Me.string2.UnitNo = -1
        '
        'lblstring0
        '
        Me.lblstring0.DataIdent = ""
        Me.lblstring0.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblstring0.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblstring0.Location = New System.Drawing.Point(18, 26)
        Me.lblstring0.Name = "lblstring0"
        Me.lblstring0.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblstring0.RefreshWindow = Nothing
        Me.lblstring0.Size = New System.Drawing.Size(120, 16)
        Me.lblstring0.StopChangeEvent = True
        Me.lblstring0.TabIndex = 1
        Me.lblstring0.Text = "文字列  0～11 :"
        Me.lblstring0.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblstring0.TextIdent = "lblstring0"
        Me.lblstring0.TransparentBackground = True
        Me.lblstring0.UnitNo = -1
        '
        'string1
        '
        Me.string1.Caption = " "
        Me.string1.DataIdent = ""
        Me.string1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.string1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.string1.ForFileName = False
        Me.string1.JapaneseEnabled = True
        Me.string1.Location = New System.Drawing.Point(144, 24)
        Me.string1.MaxLength = 12
        Me.string1.MinLength = 12
        Me.string1.MultiLine = False
        Me.string1.Name = "string1"
        Me.string1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.string1.ReadOnly = False
        Me.string1.RefreshWindow = Nothing
        Me.string1.Size = New System.Drawing.Size(127, 20)
        Me.string1.StopChangeEvent = True
        Me.string1.TabIndex = 0
        Me.string1.TextIdent = ""
        Me.string1.TextIdentCaption = ""
        Me.string1.TextString = "0123456789AB"
        Me.string1.TransparentBackground = False
        Me.string1.UnitNo = -1
        '
        'imgModel
        '
        Me.imgModel.BackColor = System.Drawing.Color.Black
        Me.imgModel.DrawColor = System.Drawing.Color.Green
        Me.imgModel.DrawWidth = 2
        Me.imgModel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.imgModel.FrameColor = System.Drawing.Color.LightBlue
        Me.imgModel.FrameVisible = False
        Me.imgModel.FrameWidth = CType(2, UInteger)
        Me.imgModel.Image = Nothing
        Me.imgModel.ImageGraphic = Nothing
        Me.imgModel.Location = New System.Drawing.Point(373, 47)
        Me.imgModel.magnification = 1.0R
        Me.imgModel.Name = "imgModel"
        Me.imgModel.origin = New System.Drawing.Point(0, 0)
        Me.imgModel.Size = New System.Drawing.Size(640, 480)
        Me.imgModel.subNo = 0
        Me.imgModel.TabIndex = 96
        Me.imgModel.throughDisp = False
        Me.imgModel.TransparentBackground = True
        Me.imgModel.unitNo = -1
        Me.imgModel.ZoomPosX = 0
        Me.imgModel.ZoomPosY = 0
        Me.imgModel.ZoomRate = 100
        '
        'menuIndex
        '
        Me.menuIndex.MenuItems.Add(Me.MenuItem1)
        Me.menuIndex.MenuItems.Add(Me.MenuItem2)
        Me.menuIndex.MenuItems.Add(Me.MenuItem3)
        Me.menuIndex.MenuItems.Add(Me.MenuItem4)
        Me.menuIndex.MenuItems.Add(Me.MenuItem5)
        Me.menuIndex.MenuItems.Add(Me.MenuItem6)
        Me.menuIndex.MenuItems.Add(Me.MenuItem7)
        Me.menuIndex.MenuItems.Add(Me.MenuItem8)
        Me.menuIndex.MenuItems.Add(Me.MenuItem9)
        Me.menuIndex.MenuItems.Add(Me.MenuItem10)
        Me.menuIndex.MenuItems.Add(Me.MenuItem11)
        Me.menuIndex.MenuItems.Add(Me.MenuItem12)
        Me.menuIndex.MenuItems.Add(Me.MenuItem13)
        Me.menuIndex.MenuItems.Add(Me.MenuItem14)
        Me.menuIndex.MenuItems.Add(Me.MenuItem15)
        Me.menuIndex.MenuItems.Add(Me.MenuItem16)
        Me.menuIndex.MenuItems.Add(Me.MenuItem17)
        Me.menuIndex.MenuItems.Add(Me.MenuItem18)
        Me.menuIndex.MenuItems.Add(Me.MenuItem19)
        Me.menuIndex.MenuItems.Add(Me.MenuItem20)
        Me.menuIndex.MenuItems.Add(Me.MenuItem21)
        Me.menuIndex.MenuItems.Add(Me.MenuItem22)
        Me.menuIndex.MenuItems.Add(Me.MenuItem23)
        Me.menuIndex.MenuItems.Add(Me.MenuItem24)
        Me.menuIndex.MenuItems.Add(Me.MenuItem25)
        Me.menuIndex.MenuItems.Add(Me.MenuItem26)
        Me.menuIndex.MenuItems.Add(Me.MenuItem27)
        Me.menuIndex.MenuItems.Add(Me.MenuItem28)
        Me.menuIndex.MenuItems.Add(Me.MenuItem29)
        Me.menuIndex.MenuItems.Add(Me.MenuItem30)
        Me.menuIndex.MenuItems.Add(Me.MenuItem31)
        Me.menuIndex.MenuItems.Add(Me.MenuItem32)
        Me.menuIndex.MenuItems.Add(Me.MenuItem33)
        Me.menuIndex.MenuItems.Add(Me.MenuItem34)
        Me.menuIndex.MenuItems.Add(Me.MenuItem35)
        Me.menuIndex.MenuItems.Add(Me.MenuItem36)
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "0"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "1"
        '
        'MenuItem3
        '
        Me.MenuItem3.Text = "2"
        '
        'MenuItem4
        '
        Me.MenuItem4.Text = "3"
        '
        'MenuItem5
        '
        Me.MenuItem5.Text = "4"
        '
        'MenuItem6
        '
        Me.MenuItem6.Text = "5"
        '
        'MenuItem7
        '
        Me.MenuItem7.Text = "6"
        '
        'MenuItem8
        '
        Me.MenuItem8.Text = "7"
        '
        'MenuItem9
        '
        Me.MenuItem9.Text = "8"
        '
        'MenuItem10
        '
        Me.MenuItem10.Text = "9"
        '
        'MenuItem11
        '
        Me.MenuItem11.Text = "A"
        '
        'MenuItem12
        '
        Me.MenuItem12.Text = "B"
        '
        'MenuItem13
        '
        Me.MenuItem13.Text = "C"
        '
        'MenuItem14
        '
        Me.MenuItem14.Text = "D"
        '
        'MenuItem15
        '
        Me.MenuItem15.Text = "E"
        '
        'MenuItem16
        '
        Me.MenuItem16.Text = "F"
        '
        'MenuItem17
        '
        Me.MenuItem17.Text = "G"
        '
        'MenuItem18
        '
        Me.MenuItem18.Text = "H"
        '
        'MenuItem19
        '
        Me.MenuItem19.Text = "I"
        '
        'MenuItem20
        '
        Me.MenuItem20.Text = "J"
        '
        'MenuItem21
        '
        Me.MenuItem21.Text = "K"
        '
        'MenuItem22
        '
        Me.MenuItem22.Text = "L"
        '
        'MenuItem23
        '
        Me.MenuItem23.Text = "M"
        '
        'MenuItem24
        '
        Me.MenuItem24.Text = "N"
        '
        'MenuItem25
        '
        Me.MenuItem25.Text = "O"
        '
        'MenuItem26
        '
        Me.MenuItem26.Text = "P"
        '
        'MenuItem27
        '
        Me.MenuItem27.Text = "Q"
        '
        'MenuItem28
        '
        Me.MenuItem28.Text = "R"
        '
        'MenuItem29
        '
        Me.MenuItem29.Text = "S"
        '
        'MenuItem30
        '
        Me.MenuItem30.Text = "T"
        '
        'MenuItem31
        '
        Me.MenuItem31.Text = "U"
        '
        'MenuItem32
        '
        Me.MenuItem32.Text = "V"
        '
        'MenuItem33
        '
        Me.MenuItem33.Text = "W"
        '
        'MenuItem34
        '
        Me.MenuItem34.Text = "X"
        '
        'MenuItem35
        '
        Me.MenuItem35.Text = "Y"
        '
        'MenuItem36
        '
        Me.MenuItem36.Text = "Z"
        '
        'grppnlRegister
        '
        Me.grppnlRegister.Controls.Add(Me.figsetSetting)
        Me.grppnlRegister.FrameColor = System.Drawing.SystemColors.Control
        Me.grppnlRegister.FrameWidth = 0
        Me.grppnlRegister.Location = New System.Drawing.Point(3, 34)
        Me.grppnlRegister.Name = "grppnlRegister"
        Me.grppnlRegister.Size = New System.Drawing.Size(352, 618)
        Me.grppnlRegister.TextIdent = ""
        Me.grppnlRegister.TitleColor = System.Drawing.SystemColors.Control
        Me.grppnlRegister.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grppnlRegister.TitleText = ""
        Me.grppnlRegister.TransparentBackground = True
        '
        'figsetSetting
        '
        Me.figsetSetting.CautionMessage = "図形登録してください"
        Me.figsetSetting.CautionMessageFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Bold)
        Me.figsetSetting.CircleMode = 0
        Me.figsetSetting.DataIdent = ""
        Me.figsetSetting.DataIdentNum_Figure = -1
        Me.figsetSetting.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.figsetSetting.DeleteDisable = False
        Me.figsetSetting.FigureKind = 0
        Me.figsetSetting.FigureMax = 1
        Me.figsetSetting.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.figsetSetting.ImageWindow = Nothing
        Me.figsetSetting.LineArrowMode = False
        Me.figsetSetting.Location = New System.Drawing.Point(16, 13)
        Me.figsetSetting.Name = "figsetSetting"
        Me.figsetSetting.NotOnlyFigureEnabled = False
        Me.figsetSetting.OrNotEnabled = True
        Me.figsetSetting.RefreshWindow = Nothing
        Me.figsetSetting.SelectedIndex = -1
        Me.figsetSetting.Size = New System.Drawing.Size(320, 420)
        Me.figsetSetting.StopChangeEvent = True
        Me.figsetSetting.TabIndex = 0
        Me.figsetSetting.TextIdent = ""
        Me.figsetSetting.TransparentBackground = True
        Me.figsetSetting.UnitNo = -1
        '
        'imgMain
        '
        Me.imgMain.BackColor = System.Drawing.Color.Black
        Me.imgMain.DrawColor = System.Drawing.Color.Green
        Me.imgMain.DrawWidth = 2
        Me.imgMain.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.imgMain.FrameColor = System.Drawing.Color.LightBlue
        Me.imgMain.FrameVisible = False
        Me.imgMain.FrameWidth = CType(2, UInteger)
        Me.imgMain.Image = Nothing
        Me.imgMain.ImageGraphic = Nothing
        Me.imgMain.Location = New System.Drawing.Point(373, 47)
        Me.imgMain.magnification = 1.0R
        Me.imgMain.Name = "imgMain"
        Me.imgMain.origin = New System.Drawing.Point(0, 0)
        Me.imgMain.Size = New System.Drawing.Size(640, 480)
        Me.imgMain.subNo = 0
        Me.imgMain.TabIndex = 99
        Me.imgMain.throughDisp = False
        Me.imgMain.TransparentBackground = True
        Me.imgMain.unitNo = -1
        Me.imgMain.ZoomPosX = 0
        Me.imgMain.ZoomPosY = 0
        Me.imgMain.ZoomRate = 100
        '
        'ModelDictionaryForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1022, 743)
        Me.ControlBox = False
        Me.Controls.Add(Me.grppnlIndex)
        Me.Controls.Add(Me.pnlString)
        Me.Controls.Add(Me.lblUnitNo)
        Me.Controls.Add(Me.lblSceneNo)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblDialogKindName)
        Me.Controls.Add(Me.zoomMain)
        Me.Controls.Add(Me.imgModel)
        Me.Controls.Add(Me.imgMain)
        Me.Controls.Add(Me.grppnlRegister)
        Me.Name = "ModelDictionaryForm"
        Me.grppnlIndex.ResumeLayout(False)
        Me.grpPanelPage1.ResumeLayout(False)
        Me.grpTurn.ResumeLayout(False)
        Me.pnlModel.ResumeLayout(False)
        Me.pnlString.ResumeLayout(False)
        Me.grppnlRegister.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
