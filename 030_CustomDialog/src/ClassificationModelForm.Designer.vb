Partial Class ClassificationModelForm
    Inherits ProcItemForm.ProcItemForm

    '''<summary>
    '''デザイナー サポートに必要なメソッドです。このメソッドの内容を 
    '''コード エディターで変更しないでください。
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem
        Me.zoomMain = New FZ_CustomControl.ZoomBrowser
        Me.btnClose = New FZ_CustomControl.ImageButton
        Me.lblDialogKindName = New FZ_CustomControl.LabelEx
        Me.lblUnitNo = New FZ_CustomControl.LabelEx
        Me.grpPage = New FZ_CustomControl.GroupPanel
        Me.numPageNo = New FZ_CustomControl.NumericBox
        Me.lblMaxPageCount = New FZ_CustomControl.LabelEx
        Me.lblModelPage = New FZ_CustomControl.LabelEx
        Me.btnRR = New FZ_CustomControl.ImageButton
        Me.btnR = New FZ_CustomControl.ImageButton
        Me.btnL = New FZ_CustomControl.ImageButton
        Me.btnLL = New FZ_CustomControl.ImageButton
        Me.grppnlIndex = New FZ_CustomControl.GroupPanel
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
        Me.grpPanelPage1 = New FZ_CustomControl.GroupPanel
        Me.lblSeidoValue = New FZ_CustomControl.LabelEx
        Me.lblStabValue = New FZ_CustomControl.LabelEx
        Me.trkStab = New FZ_CustomControl.SliderSet
        Me.trkSeido1 = New FZ_CustomControl.SliderSet
        Me.lblStab = New FZ_CustomControl.LabelEx
        Me.lblHighSpeed1A = New FZ_CustomControl.LabelEx
        Me.lblHighSeido1 = New FZ_CustomControl.LabelEx
        Me.lblHighSpeed1 = New FZ_CustomControl.LabelEx
        Me.lblAntei1 = New FZ_CustomControl.LabelEx
        Me.lblSeido1 = New FZ_CustomControl.LabelEx
        Me.chkTurn1 = New FZ_CustomControl.CheckBoxEx
        Me.grpTurn1 = New FZ_CustomControl.GroupPanel
        Me.lblChopAngle = New FZ_CustomControl.LabelEx
        Me.valRotdeg = New FZ_CustomControl.ValueSetControl
        Me.lblTurnRange1 = New FZ_CustomControl.LabelEx
        Me.limTurnRange1 = New FZ_CustomControl.LimitBox
        Me.chkSerch1 = New FZ_CustomControl.CheckBoxEx
        Me.GroupPanel2 = New FZ_CustomControl.GroupPanel
        Me.lblSearchMode1 = New FZ_CustomControl.LabelEx
        Me.rdoSou1 = New FZ_CustomControl.RadioButtonEx
        Me.rdoKei1 = New FZ_CustomControl.RadioButtonEx
        Me.lblMessage2 = New FZ_CustomControl.LabelEx
        Me.lblMessage = New FZ_CustomControl.LabelEx
        Me.grpPanelPage2 = New FZ_CustomControl.GroupPanel
        Me.lblStabValue2 = New FZ_CustomControl.LabelEx
        Me.trkSeido2 = New FZ_CustomControl.SliderSet
        Me.lblHighSeido2 = New FZ_CustomControl.LabelEx
        Me.lblHighSpeed2 = New FZ_CustomControl.LabelEx
        Me.lblSeido2 = New FZ_CustomControl.LabelEx
        Me.chkTurn2 = New FZ_CustomControl.CheckBoxEx
        Me.grpTurn2 = New FZ_CustomControl.GroupPanel
        Me.lblTurnRange2 = New FZ_CustomControl.LabelEx
        Me.limTurnRange2 = New FZ_CustomControl.LimitBox
        Me.GroupPanel6 = New FZ_CustomControl.GroupPanel
        Me.lblSearchMode2 = New FZ_CustomControl.LabelEx
        Me.rdoSou2 = New FZ_CustomControl.RadioButtonEx
        Me.rdoKei2 = New FZ_CustomControl.RadioButtonEx
        Me.imgModel = New FZ_CustomControl.SetupImageWindow
        Me.imgMain = New FZ_CustomControl.SetupImageWindow
        Me.grppnlRegister = New FZ_CustomControl.GroupPanel
        Me.figsetSetting = New FZ_CustomControl.FigureSetControl
        Me.lblSceneNo = New FZ_CustomControl.LabelEx
        Me.grpPage.SuspendLayout()
        Me.grppnlIndex.SuspendLayout()
        Me.pnlModel.SuspendLayout()
        Me.grpPanelPage1.SuspendLayout()
        Me.grpTurn1.SuspendLayout()
        Me.GroupPanel2.SuspendLayout()
        Me.grpPanelPage2.SuspendLayout()
        Me.grpTurn2.SuspendLayout()
        Me.GroupPanel6.SuspendLayout()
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
        Me.btnClose.ButtonStyle = FZ_CustomControl.ButtonStyle.ONOFF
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
        'grpPage
        '
        Me.grpPage.Controls.Add(Me.numPageNo)
        Me.grpPage.Controls.Add(Me.lblMaxPageCount)
        Me.grpPage.Controls.Add(Me.lblModelPage)
        Me.grpPage.Controls.Add(Me.btnRR)
        Me.grpPage.Controls.Add(Me.btnR)
        Me.grpPage.Controls.Add(Me.btnL)
        Me.grpPage.Controls.Add(Me.btnLL)
        Me.grpPage.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpPage.FrameWidth = 2
        Me.grpPage.Location = New System.Drawing.Point(696, 548)
        Me.grpPage.Name = "grpPage"
        Me.grpPage.Size = New System.Drawing.Size(161, 73)
        Me.grpPage.TextIdent = "Page"
        Me.grpPage.TitleColor = System.Drawing.Color.Black
        Me.grpPage.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpPage.TitleText = "ページ切替"
        Me.grpPage.TransparentBackground = False
        '
        'numPageNo
        '
        Me.numPageNo.DataIdent = ""
        Me.numPageNo.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.numPageNo.DecimalDigits = 0
        Me.numPageNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numPageNo.Location = New System.Drawing.Point(75, 21)
        Me.numPageNo.MaxValue = 6
        Me.numPageNo.Measurement = 1
        Me.numPageNo.MinValue = 1
        Me.numPageNo.Name = "numPageNo"
        Me.numPageNo.RefreshWindow = Nothing
        Me.numPageNo.Size = New System.Drawing.Size(46, 20)
        Me.numPageNo.StopChangeEvent = True
        Me.numPageNo.TabIndex = 7
        Me.numPageNo.TextIdent = ""
        Me.numPageNo.TransparentBackground = False
        Me.numPageNo.UnitNo = -1
        Me.numPageNo.Value = 1
        '
        'lblMaxPageCount
        '
        Me.lblMaxPageCount.DataIdent = ""
        Me.lblMaxPageCount.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblMaxPageCount.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblMaxPageCount.Location = New System.Drawing.Point(123, 25)
        Me.lblMaxPageCount.Name = "lblMaxPageCount"
        Me.lblMaxPageCount.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMaxPageCount.RefreshWindow = Nothing
        Me.lblMaxPageCount.Size = New System.Drawing.Size(33, 16)
        Me.lblMaxPageCount.StopChangeEvent = True
        Me.lblMaxPageCount.TabIndex = 41
        Me.lblMaxPageCount.Text = "/ 6"
        Me.lblMaxPageCount.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMaxPageCount.TextIdent = "MaxPageCount"
        Me.lblMaxPageCount.TransparentBackground = True
        Me.lblMaxPageCount.UnitNo = -1
        '
        'lblModelPage
        '
        Me.lblModelPage.DataIdent = ""
        Me.lblModelPage.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblModelPage.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblModelPage.Location = New System.Drawing.Point(9, 25)
        Me.lblModelPage.Name = "lblModelPage"
        Me.lblModelPage.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblModelPage.RefreshWindow = Nothing
        Me.lblModelPage.Size = New System.Drawing.Size(60, 16)
        Me.lblModelPage.StopChangeEvent = True
        Me.lblModelPage.TabIndex = 40
        Me.lblModelPage.Text = "ページ :"
        Me.lblModelPage.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblModelPage.TextIdent = "ModelPage"
        Me.lblModelPage.TransparentBackground = True
        Me.lblModelPage.UnitNo = -1
        '
        'btnRR
        '
        Me.btnRR.BorderColor = System.Drawing.Color.Empty
        Me.btnRR.ButtonStyle = FZ_CustomControl.ButtonStyle.ONOFF
        Me.btnRR.DataIdent = ""
        Me.btnRR.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnRR.DropDownMenu = Nothing
        Me.btnRR.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnRR.Icon = Nothing
        Me.btnRR.IconDisabled = Nothing
        Me.btnRR.ImageDisabled = Nothing
        Me.btnRR.ImageEnabledOFF = Nothing
        Me.btnRR.ImageEnabledON = Nothing
        Me.btnRR.Location = New System.Drawing.Point(129, 45)
        Me.btnRR.Name = "btnRR"
        Me.btnRR.RefreshWindow = Nothing
        Me.btnRR.Size = New System.Drawing.Size(27, 20)
        Me.btnRR.StopChangeEvent = True
        Me.btnRR.TabIndex = 7
        Me.btnRR.Text = ">|"
        Me.btnRR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRR.TextIdent = ""
        Me.btnRR.TransparentBackground = False
        Me.btnRR.UnitNo = -1
        '
        'btnR
        '
        Me.btnR.BorderColor = System.Drawing.Color.Empty
        Me.btnR.ButtonStyle = FZ_CustomControl.ButtonStyle.ONOFF
        Me.btnR.DataIdent = ""
        Me.btnR.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnR.DropDownMenu = Nothing
        Me.btnR.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnR.Icon = Nothing
        Me.btnR.IconDisabled = Nothing
        Me.btnR.ImageDisabled = Nothing
        Me.btnR.ImageEnabledOFF = Nothing
        Me.btnR.ImageEnabledON = Nothing
        Me.btnR.Location = New System.Drawing.Point(96, 45)
        Me.btnR.Name = "btnR"
        Me.btnR.RefreshWindow = Nothing
        Me.btnR.Size = New System.Drawing.Size(27, 20)
        Me.btnR.StopChangeEvent = True
        Me.btnR.TabIndex = 6
        Me.btnR.Text = ">"
        Me.btnR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnR.TextIdent = ""
        Me.btnR.TransparentBackground = False
        Me.btnR.UnitNo = -1
        '
        'btnL
        '
        Me.btnL.BorderColor = System.Drawing.Color.Empty
        Me.btnL.ButtonStyle = FZ_CustomControl.ButtonStyle.ONOFF
        Me.btnL.DataIdent = ""
        Me.btnL.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnL.DropDownMenu = Nothing
        Me.btnL.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnL.Icon = Nothing
        Me.btnL.IconDisabled = Nothing
        Me.btnL.ImageDisabled = Nothing
        Me.btnL.ImageEnabledOFF = Nothing
        Me.btnL.ImageEnabledON = Nothing
        Me.btnL.Location = New System.Drawing.Point(40, 45)
        Me.btnL.Name = "btnL"
        Me.btnL.RefreshWindow = Nothing
        Me.btnL.Size = New System.Drawing.Size(27, 20)
        Me.btnL.StopChangeEvent = True
        Me.btnL.TabIndex = 5
        Me.btnL.Text = "<"
        Me.btnL.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnL.TextIdent = ""
        Me.btnL.TransparentBackground = False
        Me.btnL.UnitNo = -1
        '
        'btnLL
        '
        Me.btnLL.BorderColor = System.Drawing.Color.Empty
        Me.btnLL.ButtonStyle = FZ_CustomControl.ButtonStyle.ONOFF
        Me.btnLL.DataIdent = ""
        Me.btnLL.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnLL.DropDownMenu = Nothing
        Me.btnLL.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnLL.Icon = Nothing
        Me.btnLL.IconDisabled = Nothing
        Me.btnLL.ImageDisabled = Nothing
        Me.btnLL.ImageEnabledOFF = Nothing
        Me.btnLL.ImageEnabledON = Nothing
        Me.btnLL.Location = New System.Drawing.Point(7, 45)
        Me.btnLL.Name = "btnLL"
        Me.btnLL.RefreshWindow = Nothing
        Me.btnLL.Size = New System.Drawing.Size(27, 20)
        Me.btnLL.StopChangeEvent = True
        Me.btnLL.TabIndex = 4
        Me.btnLL.Text = "|<"
        Me.btnLL.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnLL.TextIdent = ""
        Me.btnLL.TransparentBackground = False
        Me.btnLL.UnitNo = -1
        '
        'grppnlIndex
        '
        Me.grppnlIndex.Controls.Add(Me.pnlModel)
        Me.grppnlIndex.Controls.Add(Me.grpPanelPage1)
        Me.grppnlIndex.Controls.Add(Me.lblMessage2)
        Me.grppnlIndex.Controls.Add(Me.lblMessage)
        Me.grppnlIndex.Controls.Add(Me.grpPanelPage2)
        Me.grppnlIndex.FrameColor = System.Drawing.SystemColors.Control
        Me.grppnlIndex.FrameWidth = 0
        Me.grppnlIndex.Location = New System.Drawing.Point(3, 34)
        Me.grppnlIndex.Name = "grppnlIndex"
        Me.grppnlIndex.Size = New System.Drawing.Size(364, 644)
        Me.grppnlIndex.TextIdent = ""
        Me.grppnlIndex.TitleColor = System.Drawing.SystemColors.Control
        Me.grppnlIndex.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grppnlIndex.TitleText = ""
        Me.grppnlIndex.TransparentBackground = True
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
        Me.pnlModel.Location = New System.Drawing.Point(13, 231)
        Me.pnlModel.Name = "pnlModel"
        Me.pnlModel.Size = New System.Drawing.Size(341, 364)
        Me.pnlModel.TextIdent = ""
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
        ListViewItem7.Text = "インデックス0"
        ListViewItem7.SubItems.Add("0")
        Me.listIndex.Items.Add(ListViewItem7)
        Me.listIndex.Location = New System.Drawing.Point(3, 21)
        Me.listIndex.Name = "listIndex"
        Me.listIndex.Size = New System.Drawing.Size(175, 289)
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
        ListViewItem8.Text = "モデル0"
        ListViewItem8.SubItems.Add(" ")
        ListViewItem1.Text = "モデル1"
        ListViewItem1.SubItems.Add(" ")
        ListViewItem2.Text = "モデル2"
        ListViewItem2.SubItems.Add(" ")
        ListViewItem3.Text = "モデル3"
        ListViewItem3.SubItems.Add(" ")
        ListViewItem4.Text = "モデル4"
        ListViewItem4.SubItems.Add(" ")
        Me.listModel.Items.Add(ListViewItem8)
        Me.listModel.Items.Add(ListViewItem1)
        Me.listModel.Items.Add(ListViewItem2)
        Me.listModel.Items.Add(ListViewItem3)
        Me.listModel.Items.Add(ListViewItem4)
        Me.listModel.Location = New System.Drawing.Point(181, 21)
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
        Me.btnDelete.ButtonStyle = FZ_CustomControl.ButtonStyle.ONOFF
        Me.btnDelete.DataIdent = ""
        Me.btnDelete.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnDelete.DropDownMenu = Nothing
        Me.btnDelete.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnDelete.Icon = Nothing
        Me.btnDelete.IconDisabled = Nothing
        Me.btnDelete.ImageDisabled = Nothing
        Me.btnDelete.ImageEnabledOFF = Nothing
        Me.btnDelete.ImageEnabledON = Nothing
        Me.btnDelete.Location = New System.Drawing.Point(254, 316)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.RefreshWindow = Nothing
        Me.btnDelete.Size = New System.Drawing.Size(80, 40)
        Me.btnDelete.StopChangeEvent = True
        Me.btnDelete.TabIndex = 6
        Me.btnDelete.Text = "削除"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDelete.TextIdent = ""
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
        Me.btnEdit.ButtonStyle = FZ_CustomControl.ButtonStyle.ONOFF
        Me.btnEdit.DataIdent = ""
        Me.btnEdit.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnEdit.DropDownMenu = Nothing
        Me.btnEdit.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnEdit.Icon = Nothing
        Me.btnEdit.IconDisabled = Nothing
        Me.btnEdit.ImageDisabled = Nothing
        Me.btnEdit.ImageEnabledOFF = Nothing
        Me.btnEdit.ImageEnabledON = Nothing
        Me.btnEdit.Location = New System.Drawing.Point(168, 316)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.RefreshWindow = Nothing
        Me.btnEdit.Size = New System.Drawing.Size(80, 40)
        Me.btnEdit.StopChangeEvent = True
        Me.btnEdit.TabIndex = 5
        Me.btnEdit.Text = "編集"
        Me.btnEdit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEdit.TextIdent = ""
        Me.btnEdit.TransparentBackground = False
        Me.btnEdit.UnitNo = -1
        '
        'btnEntry
        '
        Me.btnEntry.BorderColor = System.Drawing.Color.Empty
        Me.btnEntry.ButtonStyle = FZ_CustomControl.ButtonStyle.ONOFF
        Me.btnEntry.DataIdent = ""
        Me.btnEntry.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnEntry.DropDownMenu = Nothing
        Me.btnEntry.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnEntry.Icon = Nothing
        Me.btnEntry.IconDisabled = Nothing
        Me.btnEntry.ImageDisabled = Nothing
        Me.btnEntry.ImageEnabledOFF = Nothing
        Me.btnEntry.ImageEnabledON = Nothing
        Me.btnEntry.Location = New System.Drawing.Point(70, 316)
        Me.btnEntry.Name = "btnEntry"
        Me.btnEntry.RefreshWindow = Nothing
        Me.btnEntry.Size = New System.Drawing.Size(80, 40)
        Me.btnEntry.StopChangeEvent = True
        Me.btnEntry.TabIndex = 4
        Me.btnEntry.Text = "モデル登録"
        Me.btnEntry.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEntry.TextIdent = ""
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
        'grpPanelPage1
        '
        Me.grpPanelPage1.Controls.Add(Me.lblSeidoValue)
        Me.grpPanelPage1.Controls.Add(Me.lblStabValue)
        Me.grpPanelPage1.Controls.Add(Me.trkStab)
        Me.grpPanelPage1.Controls.Add(Me.trkSeido1)
        Me.grpPanelPage1.Controls.Add(Me.lblStab)
        Me.grpPanelPage1.Controls.Add(Me.lblHighSpeed1A)
        Me.grpPanelPage1.Controls.Add(Me.lblHighSeido1)
        Me.grpPanelPage1.Controls.Add(Me.lblHighSpeed1)
        Me.grpPanelPage1.Controls.Add(Me.lblAntei1)
        Me.grpPanelPage1.Controls.Add(Me.lblSeido1)
        Me.grpPanelPage1.Controls.Add(Me.chkTurn1)
        Me.grpPanelPage1.Controls.Add(Me.grpTurn1)
        Me.grpPanelPage1.Controls.Add(Me.GroupPanel2)
        Me.grpPanelPage1.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpPanelPage1.FrameWidth = 2
        Me.grpPanelPage1.Location = New System.Drawing.Point(13, 5)
        Me.grpPanelPage1.Name = "grpPanelPage1"
        Me.grpPanelPage1.Size = New System.Drawing.Size(341, 223)
        Me.grpPanelPage1.TextIdent = ""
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
        Me.lblSeidoValue.Location = New System.Drawing.Point(70, 179)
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
        Me.lblStabValue.Location = New System.Drawing.Point(70, 138)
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
        Me.trkStab.Interval = SELECTMODEL_DIVISION
        Me.trkStab.LargeChange = 1
        Me.trkStab.Location = New System.Drawing.Point(134, 175)
        Me.trkStab.MaxValue = 3
        Me.trkStab.Measurement = 2
        Me.trkStab.MinValue = 1
        Me.trkStab.Name = "trkStab"
        Me.trkStab.PushMargin = 500
        Me.trkStab.RefreshWindow = Nothing
        Me.trkStab.Size = New System.Drawing.Size(131, 45)
        Me.trkStab.SliderStyle = CType(1, FZ_CustomControl.ARRAYSTYLE)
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
        'trkSeido1
        '
        Me.trkSeido1.DataIdent = ""
        Me.trkSeido1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.trkSeido1.DecimalDigits = 0
        Me.trkSeido1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.trkSeido1.Interval = SELECTMODEL_DIVISION
        Me.trkSeido1.LargeChange = 1
        Me.trkSeido1.Location = New System.Drawing.Point(134, 133)
        Me.trkSeido1.MaxValue = 15
        Me.trkSeido1.Measurement = 13
        Me.trkSeido1.MinValue = 1
        Me.trkSeido1.Name = "trkSeido1"
        Me.trkSeido1.PushMargin = 500
        Me.trkSeido1.RefreshWindow = Nothing
        Me.trkSeido1.Size = New System.Drawing.Size(131, 45)
        Me.trkSeido1.SliderStyle = CType(1, FZ_CustomControl.ARRAYSTYLE)
        Me.trkSeido1.SmallChange = 1
        Me.trkSeido1.StopChangeEvent = True
        Me.trkSeido1.TabIndex = 10
        Me.trkSeido1.TabStop = False
        Me.trkSeido1.TextIdent = ""
        Me.trkSeido1.TickFrequency = 1
        Me.trkSeido1.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.trkSeido1.Title = "label"
        Me.trkSeido1.TrackBarOnly = True
        Me.trkSeido1.TransparentBackground = True
        Me.trkSeido1.UnitNo = -1
        '
        'lblStab
        '
        Me.lblStab.DataIdent = ""
        Me.lblStab.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblStab.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblStab.Location = New System.Drawing.Point(286, 140)
        Me.lblStab.Name = "lblStab"
        Me.lblStab.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblStab.RefreshWindow = Nothing
        Me.lblStab.Size = New System.Drawing.Size(48, 18)
        Me.lblStab.StopChangeEvent = True
        Me.lblStab.TabIndex = 30
        Me.lblStab.Text = "安定"
        Me.lblStab.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblStab.TextIdent = ""
        Me.lblStab.TransparentBackground = True
        Me.lblStab.UnitNo = -1
        '
        'lblHighSpeed1A
        '
        Me.lblHighSpeed1A.DataIdent = ""
        Me.lblHighSpeed1A.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblHighSpeed1A.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblHighSpeed1A.Location = New System.Drawing.Point(96, 138)
        Me.lblHighSpeed1A.Name = "lblHighSpeed1A"
        Me.lblHighSpeed1A.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblHighSpeed1A.RefreshWindow = Nothing
        Me.lblHighSpeed1A.Size = New System.Drawing.Size(32, 18)
        Me.lblHighSpeed1A.StopChangeEvent = True
        Me.lblHighSpeed1A.TabIndex = 29
        Me.lblHighSpeed1A.Text = "高速"
        Me.lblHighSpeed1A.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblHighSpeed1A.TextIdent = ""
        Me.lblHighSpeed1A.TransparentBackground = True
        Me.lblHighSpeed1A.UnitNo = -1
        '
        'lblHighSeido1
        '
        Me.lblHighSeido1.DataIdent = ""
        Me.lblHighSeido1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblHighSeido1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblHighSeido1.Location = New System.Drawing.Point(286, 182)
        Me.lblHighSeido1.Name = "lblHighSeido1"
        Me.lblHighSeido1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblHighSeido1.RefreshWindow = Nothing
        Me.lblHighSeido1.Size = New System.Drawing.Size(48, 18)
        Me.lblHighSeido1.StopChangeEvent = True
        Me.lblHighSeido1.TabIndex = 28
        Me.lblHighSeido1.Text = "高精度"
        Me.lblHighSeido1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblHighSeido1.TextIdent = ""
        Me.lblHighSeido1.TransparentBackground = True
        Me.lblHighSeido1.UnitNo = -1
        '
        'lblHighSpeed1
        '
        Me.lblHighSpeed1.DataIdent = ""
        Me.lblHighSpeed1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblHighSpeed1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblHighSpeed1.Location = New System.Drawing.Point(96, 181)
        Me.lblHighSpeed1.Name = "lblHighSpeed1"
        Me.lblHighSpeed1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblHighSpeed1.RefreshWindow = Nothing
        Me.lblHighSpeed1.Size = New System.Drawing.Size(32, 18)
        Me.lblHighSpeed1.StopChangeEvent = True
        Me.lblHighSpeed1.TabIndex = 27
        Me.lblHighSpeed1.Text = "高速"
        Me.lblHighSpeed1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblHighSpeed1.TextIdent = ""
        Me.lblHighSpeed1.TransparentBackground = True
        Me.lblHighSpeed1.UnitNo = -1
        '
        'lblAntei1
        '
        Me.lblAntei1.DataIdent = ""
        Me.lblAntei1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblAntei1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblAntei1.Location = New System.Drawing.Point(9, 140)
        Me.lblAntei1.Name = "lblAntei1"
        Me.lblAntei1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAntei1.RefreshWindow = Nothing
        Me.lblAntei1.Size = New System.Drawing.Size(58, 18)
        Me.lblAntei1.StopChangeEvent = True
        Me.lblAntei1.TabIndex = 24
        Me.lblAntei1.Text = "安定度 : "
        Me.lblAntei1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAntei1.TextIdent = ""
        Me.lblAntei1.TransparentBackground = True
        Me.lblAntei1.UnitNo = -1
        '
        'lblSeido1
        '
        Me.lblSeido1.DataIdent = ""
        Me.lblSeido1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblSeido1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblSeido1.Location = New System.Drawing.Point(9, 182)
        Me.lblSeido1.Name = "lblSeido1"
        Me.lblSeido1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSeido1.RefreshWindow = Nothing
        Me.lblSeido1.Size = New System.Drawing.Size(58, 18)
        Me.lblSeido1.StopChangeEvent = True
        Me.lblSeido1.TabIndex = 23
        Me.lblSeido1.Text = "精度 : "
        Me.lblSeido1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSeido1.TextIdent = ""
        Me.lblSeido1.TransparentBackground = True
        Me.lblSeido1.UnitNo = -1
        '
        'chkTurn1
        '
        Me.chkTurn1.DataIdent = ""
        Me.chkTurn1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.chkTurn1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkTurn1.Location = New System.Drawing.Point(25, 42)
        Me.chkTurn1.Name = "chkTurn1"
        Me.chkTurn1.RefreshWindow = Nothing
        Me.chkTurn1.Size = New System.Drawing.Size(18, 18)
        Me.chkTurn1.TabIndex = 22
        Me.chkTurn1.TextIdent = ""
        Me.chkTurn1.UnitNo = -1
        Me.chkTurn1.ValueOff = 0
        Me.chkTurn1.ValueOn = 1
        '
        'grpTurn1
        '
        Me.grpTurn1.Controls.Add(Me.lblChopAngle)
        Me.grpTurn1.Controls.Add(Me.valRotdeg)
        Me.grpTurn1.Controls.Add(Me.lblTurnRange1)
        Me.grpTurn1.Controls.Add(Me.limTurnRange1)
        Me.grpTurn1.Controls.Add(Me.chkSerch1)
        Me.grpTurn1.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpTurn1.FrameWidth = 2
        Me.grpTurn1.Location = New System.Drawing.Point(17, 40)
        Me.grpTurn1.Name = "grpTurn1"
        Me.grpTurn1.Size = New System.Drawing.Size(296, 90)
        Me.grpTurn1.TextIdent = ""
        Me.grpTurn1.TitleColor = System.Drawing.Color.Black
        Me.grpTurn1.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpTurn1.TitleText = "　　回転"
        Me.grpTurn1.TransparentBackground = False
        '
        'lblChopAngle
        '
        Me.lblChopAngle.DataIdent = ""
        Me.lblChopAngle.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblChopAngle.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblChopAngle.Location = New System.Drawing.Point(12, 45)
        Me.lblChopAngle.Name = "lblChopAngle"
        Me.lblChopAngle.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblChopAngle.RefreshWindow = Nothing
        Me.lblChopAngle.Size = New System.Drawing.Size(143, 16)
        Me.lblChopAngle.StopChangeEvent = True
        Me.lblChopAngle.TabIndex = 30
        Me.lblChopAngle.Text = "刻み角度 : "
        Me.lblChopAngle.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblChopAngle.TextIdent = ""
        Me.lblChopAngle.TransparentBackground = True
        Me.lblChopAngle.UnitNo = -1
        '
        'valRotdeg
        '
        Me.valRotdeg.AdjustMode = CType(0, FZ_CustomControl.ARRAYSTYLE)
        Me.valRotdeg.DataIdent = ""
        Me.valRotdeg.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.valRotdeg.DecimalDigits = 0
        Me.valRotdeg.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.valRotdeg.Interval = SELECTMODEL_DIVISION
        Me.valRotdeg.Location = New System.Drawing.Point(161, 39)
        Me.valRotdeg.MaxValue = 30
        Me.valRotdeg.MinValue = 1
        Me.valRotdeg.Name = "valRotdeg"
        Me.valRotdeg.PushChange = 1
        Me.valRotdeg.PushMargin = 500
        Me.valRotdeg.RefreshWindow = Nothing
        Me.valRotdeg.Size = New System.Drawing.Size(122, 25)
        Me.valRotdeg.StopChangeEvent = True
        Me.valRotdeg.TabIndex = 29
        Me.valRotdeg.Text = "ValueSetControl1"
        Me.valRotdeg.TextIdent = ""
        Me.valRotdeg.TransparentBackground = True
        Me.valRotdeg.UnitNo = -1
        Me.valRotdeg.Value = 1
        '
        'lblTurnRange1
        '
        Me.lblTurnRange1.DataIdent = ""
        Me.lblTurnRange1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblTurnRange1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTurnRange1.Location = New System.Drawing.Point(12, 20)
        Me.lblTurnRange1.Name = "lblTurnRange1"
        Me.lblTurnRange1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTurnRange1.RefreshWindow = Nothing
        Me.lblTurnRange1.Size = New System.Drawing.Size(95, 18)
        Me.lblTurnRange1.StopChangeEvent = True
        Me.lblTurnRange1.TabIndex = 24
        Me.lblTurnRange1.Text = "回転範囲 : "
        Me.lblTurnRange1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTurnRange1.TextIdent = ""
        Me.lblTurnRange1.TransparentBackground = True
        Me.lblTurnRange1.UnitNo = -1
        '
        'limTurnRange1
        '
        Me.limTurnRange1.ArrayMode = CType(0, FZ_CustomControl.ARRAYSTYLE)
        Me.limTurnRange1.BackColor = System.Drawing.SystemColors.Window
        Me.limTurnRange1.DataIdent = ""
        Me.limTurnRange1.DataIdentLow = ""
        Me.limTurnRange1.DataIdentUpp = ""
        Me.limTurnRange1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.limTurnRange1.DecimalDigits = 0
        Me.limTurnRange1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.limTurnRange1.Location = New System.Drawing.Point(109, 18)
        Me.limTurnRange1.LowValue = -180
        Me.limTurnRange1.MaxValue = 180
        Me.limTurnRange1.MinValue = -180
        Me.limTurnRange1.Name = "limTurnRange1"
        Me.limTurnRange1.RefreshWindow = Nothing
        Me.limTurnRange1.Size = New System.Drawing.Size(174, 20)
        Me.limTurnRange1.StopChangeEvent = True
        Me.limTurnRange1.TabIndex = 5
        Me.limTurnRange1.TextIdent = ""
        Me.limTurnRange1.TransparentBackground = True
        Me.limTurnRange1.UnitNo = -1
        Me.limTurnRange1.UppValue = 180
        '
        'chkSerch1
        '
        Me.chkSerch1.DataIdent = ""
        Me.chkSerch1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.chkSerch1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkSerch1.Location = New System.Drawing.Point(161, 66)
        Me.chkSerch1.Name = "chkSerch1"
        Me.chkSerch1.RefreshWindow = Nothing
        Me.chkSerch1.Size = New System.Drawing.Size(125, 18)
        Me.chkSerch1.TabIndex = 21
        Me.chkSerch1.Text = "スマートモード"
        Me.chkSerch1.TextIdent = ""
        Me.chkSerch1.UnitNo = -1
        Me.chkSerch1.ValueOff = 0
        Me.chkSerch1.ValueOn = 1
        '
        'GroupPanel2
        '
        Me.GroupPanel2.Controls.Add(Me.lblSearchMode1)
        Me.GroupPanel2.Controls.Add(Me.rdoSou1)
        Me.GroupPanel2.Controls.Add(Me.rdoKei1)
        Me.GroupPanel2.FrameColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.FrameWidth = 0
        Me.GroupPanel2.Location = New System.Drawing.Point(11, 19)
        Me.GroupPanel2.Name = "GroupPanel2"
        Me.GroupPanel2.Size = New System.Drawing.Size(281, 25)
        Me.GroupPanel2.TextIdent = ""
        Me.GroupPanel2.TitleColor = System.Drawing.SystemColors.Control
        Me.GroupPanel2.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.GroupPanel2.TitleText = ""
        Me.GroupPanel2.TransparentBackground = True
        '
        'lblSearchMode1
        '
        Me.lblSearchMode1.DataIdent = ""
        Me.lblSearchMode1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblSearchMode1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblSearchMode1.Location = New System.Drawing.Point(3, 3)
        Me.lblSearchMode1.Name = "lblSearchMode1"
        Me.lblSearchMode1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSearchMode1.RefreshWindow = Nothing
        Me.lblSearchMode1.Size = New System.Drawing.Size(120, 16)
        Me.lblSearchMode1.StopChangeEvent = True
        Me.lblSearchMode1.TabIndex = 3
        Me.lblSearchMode1.Text = "サーチモード :  "
        Me.lblSearchMode1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSearchMode1.TextIdent = ""
        Me.lblSearchMode1.TransparentBackground = True
        Me.lblSearchMode1.UnitNo = -1
        '
        'rdoSou1
        '
        Me.rdoSou1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rdoSou1.Checked = True
        Me.rdoSou1.DataIdent = ""
        Me.rdoSou1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.rdoSou1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoSou1.Location = New System.Drawing.Point(123, 2)
        Me.rdoSou1.Name = "rdoSou1"
        Me.rdoSou1.RefreshWindow = Nothing
        Me.rdoSou1.Size = New System.Drawing.Size(70, 25)
        Me.rdoSou1.TabIndex = 2
        Me.rdoSou1.Text = "相関"
        Me.rdoSou1.TextIdent = ""
        Me.rdoSou1.TransparentBackground = True
        Me.rdoSou1.UnitNo = -1
        Me.rdoSou1.Value = 0
        '
        'rdoKei1
        '
        Me.rdoKei1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rdoKei1.Checked = True
        Me.rdoKei1.DataIdent = ""
        Me.rdoKei1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.rdoKei1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoKei1.Location = New System.Drawing.Point(193, 2)
        Me.rdoKei1.Name = "rdoKei1"
        Me.rdoKei1.RefreshWindow = Nothing
        Me.rdoKei1.Size = New System.Drawing.Size(81, 25)
        Me.rdoKei1.TabIndex = 1
        Me.rdoKei1.Text = "形状"
        Me.rdoKei1.TextIdent = ""
        Me.rdoKei1.TransparentBackground = True
        Me.rdoKei1.UnitNo = -1
        Me.rdoKei1.Value = 1
        '
        'lblMessage2
        '
        Me.lblMessage2.DataIdent = ""
        Me.lblMessage2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblMessage2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblMessage2.Location = New System.Drawing.Point(20, 615)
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
        Me.lblMessage.Location = New System.Drawing.Point(20, 601)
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
        'grpPanelPage2
        '
        Me.grpPanelPage2.Controls.Add(Me.lblStabValue2)
        Me.grpPanelPage2.Controls.Add(Me.trkSeido2)
        Me.grpPanelPage2.Controls.Add(Me.lblHighSeido2)
        Me.grpPanelPage2.Controls.Add(Me.lblHighSpeed2)
        Me.grpPanelPage2.Controls.Add(Me.lblSeido2)
        Me.grpPanelPage2.Controls.Add(Me.chkTurn2)
        Me.grpPanelPage2.Controls.Add(Me.grpTurn2)
        Me.grpPanelPage2.Controls.Add(Me.GroupPanel6)
        Me.grpPanelPage2.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpPanelPage2.FrameWidth = 2
        Me.grpPanelPage2.Location = New System.Drawing.Point(13, 265)
        Me.grpPanelPage2.Name = "grpPanelPage2"
        Me.grpPanelPage2.Size = New System.Drawing.Size(341, 223)
        Me.grpPanelPage2.TextIdent = ""
        Me.grpPanelPage2.TitleColor = System.Drawing.Color.Black
        Me.grpPanelPage2.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpPanelPage2.TitleText = "モデルパラメータ"
        Me.grpPanelPage2.TransparentBackground = True
        '
        'lblStabValue2
        '
        Me.lblStabValue2.DataIdent = ""
        Me.lblStabValue2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblStabValue2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblStabValue2.Location = New System.Drawing.Point(70, 138)
        Me.lblStabValue2.Name = "lblStabValue2"
        Me.lblStabValue2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblStabValue2.RefreshWindow = Nothing
        Me.lblStabValue2.Size = New System.Drawing.Size(20, 19)
        Me.lblStabValue2.StopChangeEvent = True
        Me.lblStabValue2.TabIndex = 38
        Me.lblStabValue2.Text = "00"
        Me.lblStabValue2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblStabValue2.TextIdent = ""
        Me.lblStabValue2.TransparentBackground = True
        Me.lblStabValue2.UnitNo = -1
        '
        'trkSeido2
        '
        Me.trkSeido2.DataIdent = ""
        Me.trkSeido2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.trkSeido2.DecimalDigits = 0
        Me.trkSeido2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.trkSeido2.Interval = SELECTMODEL_DIVISION
        Me.trkSeido2.LargeChange = 1
        Me.trkSeido2.Location = New System.Drawing.Point(134, 133)
        Me.trkSeido2.MaxValue = 5
        Me.trkSeido2.Measurement = 3
        Me.trkSeido2.MinValue = 1
        Me.trkSeido2.Name = "trkSeido2"
        Me.trkSeido2.PushMargin = 500
        Me.trkSeido2.RefreshWindow = Nothing
        Me.trkSeido2.Size = New System.Drawing.Size(131, 45)
        Me.trkSeido2.SliderStyle = CType(1, FZ_CustomControl.ARRAYSTYLE)
        Me.trkSeido2.SmallChange = 1
        Me.trkSeido2.StopChangeEvent = True
        Me.trkSeido2.TabIndex = 31
        Me.trkSeido2.TabStop = False
        Me.trkSeido2.Text = "SliderSet1"
        Me.trkSeido2.TextIdent = ""
        Me.trkSeido2.TickFrequency = 1
        Me.trkSeido2.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.trkSeido2.Title = "label"
        Me.trkSeido2.TrackBarOnly = True
        Me.trkSeido2.TransparentBackground = True
        Me.trkSeido2.UnitNo = -1
        '
        'lblHighSeido2
        '
        Me.lblHighSeido2.DataIdent = ""
        Me.lblHighSeido2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblHighSeido2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblHighSeido2.Location = New System.Drawing.Point(286, 140)
        Me.lblHighSeido2.Name = "lblHighSeido2"
        Me.lblHighSeido2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblHighSeido2.RefreshWindow = Nothing
        Me.lblHighSeido2.Size = New System.Drawing.Size(48, 18)
        Me.lblHighSeido2.StopChangeEvent = True
        Me.lblHighSeido2.TabIndex = 28
        Me.lblHighSeido2.Text = "安定"
        Me.lblHighSeido2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblHighSeido2.TextIdent = ""
        Me.lblHighSeido2.TransparentBackground = True
        Me.lblHighSeido2.UnitNo = -1
        '
        'lblHighSpeed2
        '
        Me.lblHighSpeed2.DataIdent = ""
        Me.lblHighSpeed2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblHighSpeed2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblHighSpeed2.Location = New System.Drawing.Point(96, 139)
        Me.lblHighSpeed2.Name = "lblHighSpeed2"
        Me.lblHighSpeed2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblHighSpeed2.RefreshWindow = Nothing
        Me.lblHighSpeed2.Size = New System.Drawing.Size(32, 18)
        Me.lblHighSpeed2.StopChangeEvent = True
        Me.lblHighSpeed2.TabIndex = 27
        Me.lblHighSpeed2.Text = "高速"
        Me.lblHighSpeed2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblHighSpeed2.TextIdent = ""
        Me.lblHighSpeed2.TransparentBackground = True
        Me.lblHighSpeed2.UnitNo = -1
        '
        'lblSeido2
        '
        Me.lblSeido2.DataIdent = ""
        Me.lblSeido2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblSeido2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblSeido2.Location = New System.Drawing.Point(9, 140)
        Me.lblSeido2.Name = "lblSeido2"
        Me.lblSeido2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSeido2.RefreshWindow = Nothing
        Me.lblSeido2.Size = New System.Drawing.Size(62, 18)
        Me.lblSeido2.StopChangeEvent = True
        Me.lblSeido2.TabIndex = 23
        Me.lblSeido2.Text = "安定度 : "
        Me.lblSeido2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSeido2.TextIdent = ""
        Me.lblSeido2.TransparentBackground = True
        Me.lblSeido2.UnitNo = -1
        '
        'chkTurn2
        '
        Me.chkTurn2.Checked = True
        Me.chkTurn2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTurn2.DataIdent = ""
        Me.chkTurn2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.chkTurn2.Enabled = False
        Me.chkTurn2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkTurn2.Location = New System.Drawing.Point(25, 42)
        Me.chkTurn2.Name = "chkTurn2"
        Me.chkTurn2.RefreshWindow = Nothing
        Me.chkTurn2.Size = New System.Drawing.Size(18, 18)
        Me.chkTurn2.TabIndex = 22
        Me.chkTurn2.TextIdent = ""
        Me.chkTurn2.UnitNo = -1
        Me.chkTurn2.ValueOff = 0
        Me.chkTurn2.ValueOn = 1
        '
        'grpTurn2
        '
        Me.grpTurn2.Controls.Add(Me.lblTurnRange2)
        Me.grpTurn2.Controls.Add(Me.limTurnRange2)
        Me.grpTurn2.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpTurn2.FrameWidth = 2
        Me.grpTurn2.Location = New System.Drawing.Point(17, 40)
        Me.grpTurn2.Name = "grpTurn2"
        Me.grpTurn2.Size = New System.Drawing.Size(296, 90)
        Me.grpTurn2.TextIdent = ""
        Me.grpTurn2.TitleColor = System.Drawing.Color.Black
        Me.grpTurn2.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpTurn2.TitleText = "   回転"
        Me.grpTurn2.TransparentBackground = False
        '
        'lblTurnRange2
        '
        Me.lblTurnRange2.DataIdent = ""
        Me.lblTurnRange2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblTurnRange2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTurnRange2.Location = New System.Drawing.Point(12, 20)
        Me.lblTurnRange2.Name = "lblTurnRange2"
        Me.lblTurnRange2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTurnRange2.RefreshWindow = Nothing
        Me.lblTurnRange2.Size = New System.Drawing.Size(95, 18)
        Me.lblTurnRange2.StopChangeEvent = True
        Me.lblTurnRange2.TabIndex = 24
        Me.lblTurnRange2.Text = "回転範囲 : "
        Me.lblTurnRange2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTurnRange2.TextIdent = ""
        Me.lblTurnRange2.TransparentBackground = True
        Me.lblTurnRange2.UnitNo = -1
        '
        'limTurnRange2
        '
        Me.limTurnRange2.ArrayMode = CType(0, FZ_CustomControl.ARRAYSTYLE)
        Me.limTurnRange2.BackColor = System.Drawing.SystemColors.Window
        Me.limTurnRange2.DataIdent = ""
        Me.limTurnRange2.DataIdentLow = ""
        Me.limTurnRange2.DataIdentUpp = ""
        Me.limTurnRange2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.limTurnRange2.DecimalDigits = 0
        Me.limTurnRange2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.limTurnRange2.Location = New System.Drawing.Point(109, 18)
        Me.limTurnRange2.LowValue = -180
        Me.limTurnRange2.MaxValue = 180
        Me.limTurnRange2.MinValue = -180
        Me.limTurnRange2.Name = "limTurnRange2"
        Me.limTurnRange2.RefreshWindow = Nothing
        Me.limTurnRange2.Size = New System.Drawing.Size(174, 20)
        Me.limTurnRange2.StopChangeEvent = True
        Me.limTurnRange2.TabIndex = 5
        Me.limTurnRange2.TextIdent = ""
        Me.limTurnRange2.TransparentBackground = True
        Me.limTurnRange2.UnitNo = -1
        Me.limTurnRange2.UppValue = 180
        '
        'GroupPanel6
        '
        Me.GroupPanel6.Controls.Add(Me.lblSearchMode2)
        Me.GroupPanel6.Controls.Add(Me.rdoSou2)
        Me.GroupPanel6.Controls.Add(Me.rdoKei2)
        Me.GroupPanel6.FrameColor = System.Drawing.SystemColors.Control
        Me.GroupPanel6.FrameWidth = 0
        Me.GroupPanel6.Location = New System.Drawing.Point(11, 19)
        Me.GroupPanel6.Name = "GroupPanel6"
        Me.GroupPanel6.Size = New System.Drawing.Size(281, 25)
        Me.GroupPanel6.TextIdent = ""
        Me.GroupPanel6.TitleColor = System.Drawing.SystemColors.Control
        Me.GroupPanel6.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.GroupPanel6.TitleText = ""
        Me.GroupPanel6.TransparentBackground = True
        '
        'lblSearchMode2
        '
        Me.lblSearchMode2.DataIdent = ""
        Me.lblSearchMode2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblSearchMode2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblSearchMode2.Location = New System.Drawing.Point(3, 3)
        Me.lblSearchMode2.Name = "lblSearchMode2"
        Me.lblSearchMode2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSearchMode2.RefreshWindow = Nothing
        Me.lblSearchMode2.Size = New System.Drawing.Size(120, 16)
        Me.lblSearchMode2.StopChangeEvent = True
        Me.lblSearchMode2.TabIndex = 3
        Me.lblSearchMode2.Text = "サーチモード :  "
        Me.lblSearchMode2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSearchMode2.TextIdent = ""
        Me.lblSearchMode2.TransparentBackground = True
        Me.lblSearchMode2.UnitNo = -1
        '
        'rdoSou2
        '
        Me.rdoSou2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rdoSou2.Checked = True
        Me.rdoSou2.DataIdent = ""
        Me.rdoSou2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.rdoSou2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoSou2.Location = New System.Drawing.Point(123, 2)
        Me.rdoSou2.Name = "rdoSou2"
        Me.rdoSou2.RefreshWindow = Nothing
        Me.rdoSou2.Size = New System.Drawing.Size(70, 25)
        Me.rdoSou2.TabIndex = 2
        Me.rdoSou2.Text = "相関"
        Me.rdoSou2.TextIdent = ""
        Me.rdoSou2.TransparentBackground = True
        Me.rdoSou2.UnitNo = -1
        Me.rdoSou2.Value = 0
        '
        'rdoKei2
        '
        Me.rdoKei2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rdoKei2.Checked = True
        Me.rdoKei2.DataIdent = ""
        Me.rdoKei2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.rdoKei2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoKei2.Location = New System.Drawing.Point(193, 2)
        Me.rdoKei2.Name = "rdoKei2"
        Me.rdoKei2.RefreshWindow = Nothing
        Me.rdoKei2.Size = New System.Drawing.Size(81, 25)
        Me.rdoKei2.TabIndex = 1
        Me.rdoKei2.Text = "形状"
        Me.rdoKei2.TextIdent = ""
        Me.rdoKei2.TransparentBackground = True
        Me.rdoKei2.UnitNo = -1
        Me.rdoKei2.Value = 1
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
        Me.imgModel.magnification = -1
        Me.imgModel.Name = "imgModel"
        Me.imgModel.origin = New System.Drawing.Point(0, 0)
        Me.imgModel.Size = New System.Drawing.Size(640, 480)
        Me.imgModel.subNo = 100000
        Me.imgModel.TabIndex = 96
        Me.imgModel.throughDisp = False
        Me.imgModel.TransparentBackground = True
        Me.imgModel.unitNo = -1
        Me.imgModel.ZoomPosX = 0
        Me.imgModel.ZoomPosY = 0
        Me.imgModel.ZoomRate = 100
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
        Me.imgMain.magnification = 1
        Me.imgMain.Name = "imgMain"
        Me.imgMain.origin = New System.Drawing.Point(0, 0)
        Me.imgMain.Size = New System.Drawing.Size(640, 480)
        Me.imgMain.subNo = 0
        Me.imgMain.TabIndex = 97
        Me.imgMain.throughDisp = False
        Me.imgMain.TransparentBackground = True
        Me.imgMain.unitNo = -1
        Me.imgMain.ZoomPosX = 0
        Me.imgMain.ZoomPosY = 0
        Me.imgMain.ZoomRate = 100
        '
        'grppnlRegister
        '
        Me.grppnlRegister.Controls.Add(Me.figsetSetting)
        Me.grppnlRegister.FrameColor = System.Drawing.SystemColors.Control
        Me.grppnlRegister.FrameWidth = 0
        Me.grppnlRegister.Location = New System.Drawing.Point(3, 34)
        Me.grppnlRegister.Name = "grppnlRegister"
        Me.grppnlRegister.Size = New System.Drawing.Size(352, 630)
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
        Me.figsetSetting.Location = New System.Drawing.Point(13, 15)
        Me.figsetSetting.Name = "figsetSetting"
        Me.figsetSetting.NotOnlyFigureEnabled = False
        Me.figsetSetting.OrNotEnabled = True
        Me.figsetSetting.RefreshWindow = Nothing
        Me.figsetSetting.SelectedIndex = -1
        Me.figsetSetting.Size = New System.Drawing.Size(320, 420)
        Me.figsetSetting.StopChangeEvent = True
        Me.figsetSetting.TabIndex = SELECTMODEL_DIVISION
        Me.figsetSetting.TextIdent = ""
        Me.figsetSetting.TransparentBackground = True
        Me.figsetSetting.UnitNo = -1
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
        'ClassificationModelForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1022, 743)
        Me.ControlBox = False
        Me.Controls.Add(Me.grpPage)
        Me.Controls.Add(Me.lblUnitNo)
        Me.Controls.Add(Me.lblSceneNo)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblDialogKindName)
        Me.Controls.Add(Me.zoomMain)
        Me.Controls.Add(Me.imgMain)
        Me.Controls.Add(Me.imgModel)
        Me.Controls.Add(Me.grppnlIndex)
        Me.Controls.Add(Me.grppnlRegister)
        Me.Name = "ClassificationModelForm"
        Me.grpPage.ResumeLayout(False)
        Me.grppnlIndex.ResumeLayout(False)
        Me.pnlModel.ResumeLayout(False)
        Me.grpPanelPage1.ResumeLayout(False)
        Me.grpTurn1.ResumeLayout(False)
        Me.GroupPanel2.ResumeLayout(False)
        Me.grpPanelPage2.ResumeLayout(False)
        Me.grpTurn2.ResumeLayout(False)
        Me.GroupPanel6.ResumeLayout(False)
        Me.grppnlRegister.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
