Partial Class FZ_SettingManagerForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ComponentFactory As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FZ_SettingManagerForm))
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.GroupPanel9 = New FZ_CustomControl.GroupPanel()
        Me.LabelEx24 = New FZ_CustomControl.LabelEx()
        Me.LabelEx25 = New FZ_CustomControl.LabelEx()
        Me.ValueSetControl2 = New FZ_CustomControl.ValueSetControl()
        Me.GroupPanel10 = New FZ_CustomControl.GroupPanel()
        Me.ImageButton18 = New FZ_CustomControl.ImageButton()
        Me.ImageButton19 = New FZ_CustomControl.ImageButton()
        Me.ImageButton20 = New FZ_CustomControl.ImageButton()
        Me.ImageButton21 = New FZ_CustomControl.ImageButton()
        Me.ImageButton22 = New FZ_CustomControl.ImageButton()
        Me.ImageButton23 = New FZ_CustomControl.ImageButton()
        Me.ImageButton24 = New FZ_CustomControl.ImageButton()
        Me.ImageButton25 = New FZ_CustomControl.ImageButton()
        Me.ImageButton26 = New FZ_CustomControl.ImageButton()
        Me.ImageButton27 = New FZ_CustomControl.ImageButton()
        Me.LabelEx26 = New FZ_CustomControl.LabelEx()
        Me.ImageButton28 = New FZ_CustomControl.ImageButton()
        Me.ImageButton29 = New FZ_CustomControl.ImageButton()
        Me.ImageButton30 = New FZ_CustomControl.ImageButton()
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.GroupPanel11 = New FZ_CustomControl.GroupPanel()
        Me.ImagePanel5 = New FZ_CustomControl.ImagePanel()
        Me.LabelEx27 = New FZ_CustomControl.LabelEx()
        Me.LabelEx28 = New FZ_CustomControl.LabelEx()
        Me.LabelEx29 = New FZ_CustomControl.LabelEx()
        Me.LabelEx30 = New FZ_CustomControl.LabelEx()
        Me.LabelEx31 = New FZ_CustomControl.LabelEx()
        Me.LabelEx32 = New FZ_CustomControl.LabelEx()
        Me.LabelEx33 = New FZ_CustomControl.LabelEx()
        Me.LabelEx34 = New FZ_CustomControl.LabelEx()
        Me.ImagePanel6 = New FZ_CustomControl.ImagePanel()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.GroupPanel12 = New FZ_CustomControl.GroupPanel()
        Me.ImagePanel7 = New FZ_CustomControl.ImagePanel()
        Me.LabelEx35 = New FZ_CustomControl.LabelEx()
        Me.LabelEx36 = New FZ_CustomControl.LabelEx()
        Me.LabelEx37 = New FZ_CustomControl.LabelEx()
        Me.LabelEx38 = New FZ_CustomControl.LabelEx()
        Me.LabelEx39 = New FZ_CustomControl.LabelEx()
        Me.LabelEx40 = New FZ_CustomControl.LabelEx()
        Me.LabelEx41 = New FZ_CustomControl.LabelEx()
        Me.LabelEx42 = New FZ_CustomControl.LabelEx()
        Me.ImagePanel8 = New FZ_CustomControl.ImagePanel()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.GroupPanel13 = New FZ_CustomControl.GroupPanel()
        Me.LabelEx43 = New FZ_CustomControl.LabelEx()
        Me.ImageButton31 = New FZ_CustomControl.ImageButton()
        Me.GroupPanel14 = New FZ_CustomControl.GroupPanel()
        Me.LabelEx44 = New FZ_CustomControl.LabelEx()
        Me.ImageButton32 = New FZ_CustomControl.ImageButton()
        Me.GroupPanel15 = New FZ_CustomControl.GroupPanel()
        Me.ImageButton33 = New FZ_CustomControl.ImageButton()
        Me.FileDialog3 = New FZ_CustomControl.FileDialog()
        Me.LabelEx45 = New FZ_CustomControl.LabelEx()
        Me.GroupPanel16 = New FZ_CustomControl.GroupPanel()
        Me.ImageButton34 = New FZ_CustomControl.ImageButton()
        Me.FileDialog4 = New FZ_CustomControl.FileDialog()
        Me.LabelEx46 = New FZ_CustomControl.LabelEx()
        Me.TabRead = New System.Windows.Forms.TabPage()
        Me.fldReadFileName = New FZ_CustomControl.FolderBrowser()
        Me.grpProjectInfo = New FZ_CustomControl.GroupPanel()
        Me.lblCmt = New FZ_CustomControl.LabelEx()
        Me.lblProjectVersion = New FZ_CustomControl.LabelEx()
        Me.lblVersion = New FZ_CustomControl.LabelEx()
        Me.tvReadSetting = New System.Windows.Forms.TreeView()
        Me.btnRead = New FZ_CustomControl.ImageButton()
        Me.lblProjectSelect = New FZ_CustomControl.LabelEx()
        Me.TabSave = New System.Windows.Forms.TabPage()
        Me.btnClose = New FZ_CustomControl.ImageButton()
        Me.tvSaveSetting = New System.Windows.Forms.TreeView()
        Me.pnlSave = New FZ_CustomControl.GroupPanel()
        Me.fldSaveFileName = New FZ_CustomControl.FolderBrowser()
        Me.grpTemplate = New FZ_CustomControl.GroupPanel()
        Me.btnInit = New FZ_CustomControl.ImageButton()
        Me.btnDelete = New FZ_CustomControl.ImageButton()
        Me.btnUpdate = New FZ_CustomControl.ImageButton()
        Me.btnCreate = New FZ_CustomControl.ImageButton()
        Me.skbTemplate = New FZ_CustomControl.SoftKeyboard2()
        Me.lblTemplateName = New FZ_CustomControl.LabelEx()
        Me.skbPrcjectName = New FZ_CustomControl.SoftKeyboard2()
        Me.skbComment = New FZ_CustomControl.SoftKeyboard2()
        Me.btnSave = New FZ_CustomControl.ImageButton()
        Me.cmbTemplate = New System.Windows.Forms.ComboBox()
        Me.lblComment = New FZ_CustomControl.LabelEx()
        Me.lblTemplate = New FZ_CustomControl.LabelEx()
        Me.lblProjectName = New FZ_CustomControl.LabelEx()
        Me.lblSave = New FZ_CustomControl.LabelEx()
        Me.tcNormal = New System.Windows.Forms.TabControl()
        Me.ImageButton1 = New FZ_CustomControl.ImageButton()
        Me.ImageButton2 = New FZ_CustomControl.ImageButton()
        Me.ImageButton3 = New FZ_CustomControl.ImageButton()
        Me.ImageButton4 = New FZ_CustomControl.ImageButton()
        Me.SoftKeyboard21 = New FZ_CustomControl.SoftKeyboard2()
        Me.LabelEx2 = New FZ_CustomControl.LabelEx()
        Me.tmComfirmDlg = New System.Windows.Forms.Timer()
        Me.TabSwitchButtons1 = New FZ_CustomControl.TabSwitchButtons()
        Me.txtProjectCommand0 = New System.Windows.Forms.TextBox()
        Me.TabPage5.SuspendLayout()
        Me.GroupPanel9.SuspendLayout()
        Me.GroupPanel10.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.GroupPanel11.SuspendLayout()
        Me.ImagePanel5.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.GroupPanel12.SuspendLayout()
        Me.ImagePanel7.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.GroupPanel13.SuspendLayout()
        Me.GroupPanel14.SuspendLayout()
        Me.GroupPanel15.SuspendLayout()
        Me.GroupPanel16.SuspendLayout()
        Me.TabRead.SuspendLayout()
        Me.grpProjectInfo.SuspendLayout()
        Me.TabSave.SuspendLayout()
        Me.pnlSave.SuspendLayout()
        Me.grpTemplate.SuspendLayout()
        Me.tcNormal.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupPanel9)
        Me.TabPage5.Controls.Add(Me.GroupPanel10)
        Me.TabPage5.Location = New System.Drawing.Point(4, 23)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1028, 642)
        Me.TabPage5.Text = "アカウント一覧"
        '
        'GroupPanel9
        '
        Me.GroupPanel9.Controls.Add(Me.LabelEx24)
        Me.GroupPanel9.Controls.Add(Me.LabelEx25)
        Me.GroupPanel9.Controls.Add(Me.ValueSetControl2)
        Me.GroupPanel9.FrameColor = System.Drawing.Color.RoyalBlue
        Me.GroupPanel9.FrameWidth = 2
        Me.GroupPanel9.Location = New System.Drawing.Point(640, 15)
        Me.GroupPanel9.Name = "GroupPanel9"
        Me.GroupPanel9.Size = New System.Drawing.Size(377, 72)
        Me.GroupPanel9.TextIdent = "NonOperationLogout"
        Me.GroupPanel9.TitleColor = System.Drawing.Color.Black
        Me.GroupPanel9.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.GroupPanel9.TitleText = "無操作時ログアウト"
        Me.GroupPanel9.TransparentBackground = False
        '
        'LabelEx24
        '
        Me.LabelEx24.DataIdent = ""
        Me.LabelEx24.DataType = FZ_CustomControl.DATATYPE.Word
        Me.LabelEx24.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx24.Location = New System.Drawing.Point(262, 34)
        Me.LabelEx24.Name = "LabelEx24"
        Me.LabelEx24.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx24.RefreshWindow = Nothing
        Me.LabelEx24.Size = New System.Drawing.Size(48, 20)
        Me.LabelEx24.StopChangeEvent = True
        Me.LabelEx24.TabIndex = 2
        Me.LabelEx24.Text = "分"
        Me.LabelEx24.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx24.TextIdent = "Minutes"
        Me.LabelEx24.TransparentBackground = True
        Me.LabelEx24.UnitNo = -1
        '
        'LabelEx25
        '
        Me.LabelEx25.DataIdent = ""
        Me.LabelEx25.DataType = FZ_CustomControl.DATATYPE.Word
        Me.LabelEx25.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx25.Location = New System.Drawing.Point(13, 34)
        Me.LabelEx25.Name = "LabelEx25"
        Me.LabelEx25.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx25.RefreshWindow = Nothing
        Me.LabelEx25.Size = New System.Drawing.Size(105, 20)
        Me.LabelEx25.StopChangeEvent = True
        Me.LabelEx25.TabIndex = 1
        Me.LabelEx25.Text = "無操作時間 :"
        Me.LabelEx25.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx25.TextIdent = "NonOperationTime"
        Me.LabelEx25.TransparentBackground = True
        Me.LabelEx25.UnitNo = -1
        '
        'ValueSetControl2
        '
        Me.ValueSetControl2.AdjustMode = FZ_CustomControl.ARRAYSTYLE.MINUS_PLUS
        Me.ValueSetControl2.DataIdent = ""
        Me.ValueSetControl2.DataType = FZ_CustomControl.DATATYPE.Word
        Me.ValueSetControl2.DecimalDigits = 0
        Me.ValueSetControl2.Interval = SYSTEMDATALENGTH
        Me.ValueSetControl2.Location = New System.Drawing.Point(124, 29)
        Me.ValueSetControl2.MaxValue = 999.0R
        Me.ValueSetControl2.MinValue = 1.0R
        Me.ValueSetControl2.Name = "ValueSetControl2"
        Me.ValueSetControl2.PushChange = 1.0R
        Me.ValueSetControl2.PushMargin = 200
        Me.ValueSetControl2.RefreshWindow = Nothing
        Me.ValueSetControl2.Size = New System.Drawing.Size(132, 25)
        Me.ValueSetControl2.StopChangeEvent = True
        Me.ValueSetControl2.TabIndex = 0
        Me.ValueSetControl2.Text = "ValueSetControl1"
        Me.ValueSetControl2.TextIdent = ""
        Me.ValueSetControl2.TransparentBackground = True
        Me.ValueSetControl2.UnitNo = -1
        Me.ValueSetControl2.Value = 10.0R
        '
        'GroupPanel10
        '
        Me.GroupPanel10.Controls.Add(Me.ImageButton18)
        Me.GroupPanel10.Controls.Add(Me.ImageButton19)
        Me.GroupPanel10.Controls.Add(Me.ImageButton20)
        Me.GroupPanel10.Controls.Add(Me.ImageButton21)
        Me.GroupPanel10.Controls.Add(Me.ImageButton22)
        Me.GroupPanel10.Controls.Add(Me.ImageButton23)
        Me.GroupPanel10.Controls.Add(Me.ImageButton24)
        Me.GroupPanel10.Controls.Add(Me.ImageButton25)
        Me.GroupPanel10.Controls.Add(Me.ImageButton26)
        Me.GroupPanel10.Controls.Add(Me.ImageButton27)
        Me.GroupPanel10.Controls.Add(Me.LabelEx26)
        Me.GroupPanel10.Controls.Add(Me.ImageButton28)
        Me.GroupPanel10.Controls.Add(Me.ImageButton29)
        Me.GroupPanel10.Controls.Add(Me.ImageButton30)
        Me.GroupPanel10.Controls.Add(Me.ListView2)
        Me.GroupPanel10.FrameColor = System.Drawing.Color.RoyalBlue
        Me.GroupPanel10.FrameWidth = 2
        Me.GroupPanel10.Location = New System.Drawing.Point(11, 15)
        Me.GroupPanel10.Name = "GroupPanel10"
        Me.GroupPanel10.Size = New System.Drawing.Size(623, 613)
        Me.GroupPanel10.TextIdent = "UserAccount"
        Me.GroupPanel10.TitleColor = System.Drawing.Color.Black
        Me.GroupPanel10.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.GroupPanel10.TitleText = "ユーザーアカウント"
        Me.GroupPanel10.TransparentBackground = False
        '
        'ImageButton18
        '
        Me.ImageButton18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImageButton18.BorderColor = System.Drawing.Color.Empty
        Me.ImageButton18.ButtonStyle = FZ_CustomControl.ButtonStyle.Confirm
        Me.ImageButton18.DataIdent = ""
        Me.ImageButton18.DataType = FZ_CustomControl.DATATYPE.Word
        Me.ImageButton18.DropDownMenu = Nothing
        Me.ImageButton18.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.ImageButton18.Icon = Nothing
        Me.ImageButton18.IconDisabled = Nothing
        Me.ImageButton18.ImageDisabled = Nothing
        Me.ImageButton18.ImageEnabledOFF = Nothing
        Me.ImageButton18.ImageEnabledON = Nothing
        Me.ImageButton18.Location = New System.Drawing.Point(388, 571)
        Me.ImageButton18.Name = "ImageButton18"
        Me.ImageButton18.RefreshWindow = Nothing
        Me.ImageButton18.Size = New System.Drawing.Size(110, 30)
        Me.ImageButton18.StopChangeEvent = True
        Me.ImageButton18.TabIndex = 27
        Me.ImageButton18.Text = "パスワード変更"
        Me.ImageButton18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImageButton18.TextIdent = "ChangePassword"
        Me.ImageButton18.TransparentBackground = True
        Me.ImageButton18.UnitNo = -1
        '
        'ImageButton19
        '
        Me.ImageButton19.BorderColor = System.Drawing.Color.Empty
        Me.ImageButton19.ButtonStyle = FZ_CustomControl.ButtonStyle.Confirm
        Me.ImageButton19.DataIdent = ""
        Me.ImageButton19.DataType = FZ_CustomControl.DATATYPE.Word
        Me.ImageButton19.DropDownMenu = Nothing
        Me.ImageButton19.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.ImageButton19.ForeColor = System.Drawing.Color.White
        Me.ImageButton19.Icon = Nothing
        Me.ImageButton19.IconDisabled = Nothing
        Me.ImageButton19.ImageDisabled = CType(ComponentFactory.GetObject("ImageButton19.ImageDisabled"), System.Drawing.Image)
        Me.ImageButton19.ImageEnabledOFF = CType(ComponentFactory.GetObject("ImageButton19.ImageEnabledOFF"), System.Drawing.Image)
        Me.ImageButton19.ImageEnabledON = CType(ComponentFactory.GetObject("ImageButton19.ImageEnabledON"), System.Drawing.Image)
        Me.ImageButton19.Location = New System.Drawing.Point(115, 24)
        Me.ImageButton19.Name = "ImageButton19"
        Me.ImageButton19.RefreshWindow = Nothing
        Me.ImageButton19.Size = New System.Drawing.Size(49, 30)
        Me.ImageButton19.StopChangeEvent = True
        Me.ImageButton19.TabIndex = 26
        Me.ImageButton19.Text = "すべて"
        Me.ImageButton19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImageButton19.TextIdent = "AllGroup"
        Me.ImageButton19.TransparentBackground = False
        Me.ImageButton19.UnitNo = -1
        '
        'ImageButton20
        '
        Me.ImageButton20.BorderColor = System.Drawing.Color.Empty
        Me.ImageButton20.ButtonStyle = FZ_CustomControl.ButtonStyle.Confirm
        Me.ImageButton20.DataIdent = ""
        Me.ImageButton20.DataType = FZ_CustomControl.DATATYPE.Word
        Me.ImageButton20.DropDownMenu = Nothing
        Me.ImageButton20.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.0!, System.Drawing.FontStyle.Regular)
        Me.ImageButton20.ForeColor = System.Drawing.Color.White
        Me.ImageButton20.Icon = Nothing
        Me.ImageButton20.IconDisabled = Nothing
        Me.ImageButton20.ImageDisabled = CType(ComponentFactory.GetObject("ImageButton20.ImageDisabled"), System.Drawing.Image)
        Me.ImageButton20.ImageEnabledOFF = CType(ComponentFactory.GetObject("ImageButton20.ImageEnabledOFF"), System.Drawing.Image)
        Me.ImageButton20.ImageEnabledON = CType(ComponentFactory.GetObject("ImageButton20.ImageEnabledON"), System.Drawing.Image)
        Me.ImageButton20.Location = New System.Drawing.Point(504, 24)
        Me.ImageButton20.Name = "ImageButton20"
        Me.ImageButton20.RefreshWindow = Nothing
        Me.ImageButton20.Size = New System.Drawing.Size(40, 30)
        Me.ImageButton20.StopChangeEvent = True
        Me.ImageButton20.TabIndex = 25
        Me.ImageButton20.Tag = "7"
        Me.ImageButton20.Text = "UG7"
        Me.ImageButton20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImageButton20.TextIdent = ""
        Me.ImageButton20.TransparentBackground = False
        Me.ImageButton20.UnitNo = -1
        '
        'ImageButton21
        '
        Me.ImageButton21.BorderColor = System.Drawing.Color.Empty
        Me.ImageButton21.ButtonStyle = FZ_CustomControl.ButtonStyle.Confirm
        Me.ImageButton21.DataIdent = ""
        Me.ImageButton21.DataType = FZ_CustomControl.DATATYPE.Word
        Me.ImageButton21.DropDownMenu = Nothing
        Me.ImageButton21.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.0!, System.Drawing.FontStyle.Regular)
        Me.ImageButton21.ForeColor = System.Drawing.Color.White
        Me.ImageButton21.Icon = Nothing
        Me.ImageButton21.IconDisabled = Nothing
        Me.ImageButton21.ImageDisabled = CType(ComponentFactory.GetObject("ImageButton21.ImageDisabled"), System.Drawing.Image)
        Me.ImageButton21.ImageEnabledOFF = CType(ComponentFactory.GetObject("ImageButton21.ImageEnabledOFF"), System.Drawing.Image)
        Me.ImageButton21.ImageEnabledON = CType(ComponentFactory.GetObject("ImageButton21.ImageEnabledON"), System.Drawing.Image)
        Me.ImageButton21.Location = New System.Drawing.Point(458, 24)
        Me.ImageButton21.Name = "ImageButton21"
        Me.ImageButton21.RefreshWindow = Nothing
        Me.ImageButton21.Size = New System.Drawing.Size(40, 30)
        Me.ImageButton21.StopChangeEvent = True
        Me.ImageButton21.TabIndex = 24
        Me.ImageButton21.Tag = "6"
        Me.ImageButton21.Text = "UG6"
        Me.ImageButton21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImageButton21.TextIdent = ""
        Me.ImageButton21.TransparentBackground = False
        Me.ImageButton21.UnitNo = -1
        '
        'ImageButton22
        '
        Me.ImageButton22.BorderColor = System.Drawing.Color.Empty
        Me.ImageButton22.ButtonStyle = FZ_CustomControl.ButtonStyle.Confirm
        Me.ImageButton22.DataIdent = ""
        Me.ImageButton22.DataType = FZ_CustomControl.DATATYPE.Word
        Me.ImageButton22.DropDownMenu = Nothing
        Me.ImageButton22.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.0!, System.Drawing.FontStyle.Regular)
        Me.ImageButton22.ForeColor = System.Drawing.Color.White
        Me.ImageButton22.Icon = Nothing
        Me.ImageButton22.IconDisabled = Nothing
        Me.ImageButton22.ImageDisabled = CType(ComponentFactory.GetObject("ImageButton22.ImageDisabled"), System.Drawing.Image)
        Me.ImageButton22.ImageEnabledOFF = CType(ComponentFactory.GetObject("ImageButton22.ImageEnabledOFF"), System.Drawing.Image)
        Me.ImageButton22.ImageEnabledON = CType(ComponentFactory.GetObject("ImageButton22.ImageEnabledON"), System.Drawing.Image)
        Me.ImageButton22.Location = New System.Drawing.Point(412, 24)
        Me.ImageButton22.Name = "ImageButton22"
        Me.ImageButton22.RefreshWindow = Nothing
        Me.ImageButton22.Size = New System.Drawing.Size(40, 30)
        Me.ImageButton22.StopChangeEvent = True
        Me.ImageButton22.TabIndex = 23
        Me.ImageButton22.Tag = "5"
        Me.ImageButton22.Text = "UG5"
        Me.ImageButton22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImageButton22.TextIdent = ""
        Me.ImageButton22.TransparentBackground = False
        Me.ImageButton22.UnitNo = -1
        '
        'ImageButton23
        '
        Me.ImageButton23.BorderColor = System.Drawing.Color.Empty
        Me.ImageButton23.ButtonStyle = FZ_CustomControl.ButtonStyle.Confirm
        Me.ImageButton23.DataIdent = ""
        Me.ImageButton23.DataType = FZ_CustomControl.DATATYPE.Word
        Me.ImageButton23.DropDownMenu = Nothing
        Me.ImageButton23.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.0!, System.Drawing.FontStyle.Regular)
        Me.ImageButton23.ForeColor = System.Drawing.Color.White
        Me.ImageButton23.Icon = Nothing
        Me.ImageButton23.IconDisabled = Nothing
        Me.ImageButton23.ImageDisabled = CType(ComponentFactory.GetObject("ImageButton23.ImageDisabled"), System.Drawing.Image)
        Me.ImageButton23.ImageEnabledOFF = CType(ComponentFactory.GetObject("ImageButton23.ImageEnabledOFF"), System.Drawing.Image)
        Me.ImageButton23.ImageEnabledON = CType(ComponentFactory.GetObject("ImageButton23.ImageEnabledON"), System.Drawing.Image)
        Me.ImageButton23.Location = New System.Drawing.Point(366, 24)
        Me.ImageButton23.Name = "ImageButton23"
        Me.ImageButton23.RefreshWindow = Nothing
        Me.ImageButton23.Size = New System.Drawing.Size(40, 30)
        Me.ImageButton23.StopChangeEvent = True
        Me.ImageButton23.TabIndex = 22
        Me.ImageButton23.Tag = "4"
        Me.ImageButton23.Text = "UG4"
        Me.ImageButton23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImageButton23.TextIdent = ""
        Me.ImageButton23.TransparentBackground = False
        Me.ImageButton23.UnitNo = -1
        '
        'ImageButton24
        '
        Me.ImageButton24.BorderColor = System.Drawing.Color.Empty
        Me.ImageButton24.ButtonStyle = FZ_CustomControl.ButtonStyle.Confirm
        Me.ImageButton24.DataIdent = ""
        Me.ImageButton24.DataType = FZ_CustomControl.DATATYPE.Word
        Me.ImageButton24.DropDownMenu = Nothing
        Me.ImageButton24.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.0!, System.Drawing.FontStyle.Regular)
        Me.ImageButton24.ForeColor = System.Drawing.Color.White
        Me.ImageButton24.Icon = Nothing
        Me.ImageButton24.IconDisabled = Nothing
        Me.ImageButton24.ImageDisabled = CType(ComponentFactory.GetObject("ImageButton24.ImageDisabled"), System.Drawing.Image)
        Me.ImageButton24.ImageEnabledOFF = CType(ComponentFactory.GetObject("ImageButton24.ImageEnabledOFF"), System.Drawing.Image)
        Me.ImageButton24.ImageEnabledON = CType(ComponentFactory.GetObject("ImageButton24.ImageEnabledON"), System.Drawing.Image)
        Me.ImageButton24.Location = New System.Drawing.Point(320, 24)
        Me.ImageButton24.Name = "ImageButton24"
        Me.ImageButton24.RefreshWindow = Nothing
        Me.ImageButton24.Size = New System.Drawing.Size(40, 30)
        Me.ImageButton24.StopChangeEvent = True
        Me.ImageButton24.TabIndex = 21
        Me.ImageButton24.Tag = "3"
        Me.ImageButton24.Text = "UG3"
        Me.ImageButton24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImageButton24.TextIdent = ""
        Me.ImageButton24.TransparentBackground = False
        Me.ImageButton24.UnitNo = -1
        '
        'ImageButton25
        '
        Me.ImageButton25.BorderColor = System.Drawing.Color.Empty
        Me.ImageButton25.ButtonStyle = FZ_CustomControl.ButtonStyle.Confirm
        Me.ImageButton25.DataIdent = ""
        Me.ImageButton25.DataType = FZ_CustomControl.DATATYPE.Word
        Me.ImageButton25.DropDownMenu = Nothing
        Me.ImageButton25.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.0!, System.Drawing.FontStyle.Regular)
        Me.ImageButton25.ForeColor = System.Drawing.Color.White
        Me.ImageButton25.Icon = Nothing
        Me.ImageButton25.IconDisabled = Nothing
        Me.ImageButton25.ImageDisabled = CType(ComponentFactory.GetObject("ImageButton25.ImageDisabled"), System.Drawing.Image)
        Me.ImageButton25.ImageEnabledOFF = CType(ComponentFactory.GetObject("ImageButton25.ImageEnabledOFF"), System.Drawing.Image)
        Me.ImageButton25.ImageEnabledON = CType(ComponentFactory.GetObject("ImageButton25.ImageEnabledON"), System.Drawing.Image)
        Me.ImageButton25.Location = New System.Drawing.Point(274, 24)
        Me.ImageButton25.Name = "ImageButton25"
        Me.ImageButton25.RefreshWindow = Nothing
        Me.ImageButton25.Size = New System.Drawing.Size(40, 30)
        Me.ImageButton25.StopChangeEvent = True
        Me.ImageButton25.TabIndex = 20
        Me.ImageButton25.Tag = "2"
        Me.ImageButton25.Text = "UG2"
        Me.ImageButton25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImageButton25.TextIdent = ""
        Me.ImageButton25.TransparentBackground = False
        Me.ImageButton25.UnitNo = -1
        '
        'ImageButton26
        '
        Me.ImageButton26.BorderColor = System.Drawing.Color.Empty
        Me.ImageButton26.ButtonStyle = FZ_CustomControl.ButtonStyle.Confirm
        Me.ImageButton26.DataIdent = ""
        Me.ImageButton26.DataType = FZ_CustomControl.DATATYPE.Word
        Me.ImageButton26.DropDownMenu = Nothing
        Me.ImageButton26.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.0!, System.Drawing.FontStyle.Regular)
        Me.ImageButton26.ForeColor = System.Drawing.Color.White
        Me.ImageButton26.Icon = Nothing
        Me.ImageButton26.IconDisabled = Nothing
        Me.ImageButton26.ImageDisabled = CType(ComponentFactory.GetObject("ImageButton26.ImageDisabled"), System.Drawing.Image)
        Me.ImageButton26.ImageEnabledOFF = CType(ComponentFactory.GetObject("ImageButton26.ImageEnabledOFF"), System.Drawing.Image)
        Me.ImageButton26.ImageEnabledON = CType(ComponentFactory.GetObject("ImageButton26.ImageEnabledON"), System.Drawing.Image)
        Me.ImageButton26.Location = New System.Drawing.Point(228, 24)
        Me.ImageButton26.Name = "ImageButton26"
        Me.ImageButton26.RefreshWindow = Nothing
        Me.ImageButton26.Size = New System.Drawing.Size(40, 30)
        Me.ImageButton26.StopChangeEvent = True
        Me.ImageButton26.TabIndex = 19
        Me.ImageButton26.Tag = "1"
        Me.ImageButton26.Text = "UG1"
        Me.ImageButton26.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImageButton26.TextIdent = ""
        Me.ImageButton26.TransparentBackground = False
        Me.ImageButton26.UnitNo = -1
        '
        'ImageButton27
        '
        Me.ImageButton27.BorderColor = System.Drawing.Color.Empty
        Me.ImageButton27.ButtonStyle = FZ_CustomControl.ButtonStyle.Confirm
        Me.ImageButton27.DataIdent = ""
        Me.ImageButton27.DataType = FZ_CustomControl.DATATYPE.Word
        Me.ImageButton27.DropDownMenu = Nothing
        Me.ImageButton27.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.0!, System.Drawing.FontStyle.Regular)
        Me.ImageButton27.ForeColor = System.Drawing.Color.White
        Me.ImageButton27.Icon = Nothing
        Me.ImageButton27.IconDisabled = Nothing
        Me.ImageButton27.ImageDisabled = CType(ComponentFactory.GetObject("ImageButton27.ImageDisabled"), System.Drawing.Image)
        Me.ImageButton27.ImageEnabledOFF = CType(ComponentFactory.GetObject("ImageButton27.ImageEnabledOFF"), System.Drawing.Image)
        Me.ImageButton27.ImageEnabledON = CType(ComponentFactory.GetObject("ImageButton27.ImageEnabledON"), System.Drawing.Image)
        Me.ImageButton27.Location = New System.Drawing.Point(182, 24)
        Me.ImageButton27.Name = "ImageButton27"
        Me.ImageButton27.RefreshWindow = Nothing
        Me.ImageButton27.Size = New System.Drawing.Size(40, 30)
        Me.ImageButton27.StopChangeEvent = True
        Me.ImageButton27.TabIndex = 18
        Me.ImageButton27.Tag = "0"
        Me.ImageButton27.Text = "UG0"
        Me.ImageButton27.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImageButton27.TextIdent = ""
        Me.ImageButton27.TransparentBackground = False
        Me.ImageButton27.UnitNo = -1
        '
        'LabelEx26
        '
        Me.LabelEx26.DataIdent = ""
        Me.LabelEx26.DataType = FZ_CustomControl.DATATYPE.Word
        Me.LabelEx26.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx26.Location = New System.Drawing.Point(7, 33)
        Me.LabelEx26.Name = "LabelEx26"
        Me.LabelEx26.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx26.RefreshWindow = Nothing
        Me.LabelEx26.Size = New System.Drawing.Size(102, 19)
        Me.LabelEx26.StopChangeEvent = True
        Me.LabelEx26.TabIndex = 6
        Me.LabelEx26.Text = "表示グループ："
        Me.LabelEx26.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx26.TextIdent = "GroupFilter"
        Me.LabelEx26.TransparentBackground = True
        Me.LabelEx26.UnitNo = -1
        '
        'ImageButton28
        '
        Me.ImageButton28.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImageButton28.BorderColor = System.Drawing.Color.Empty
        Me.ImageButton28.ButtonStyle = FZ_CustomControl.ButtonStyle.Confirm
        Me.ImageButton28.DataIdent = ""
        Me.ImageButton28.DataType = FZ_CustomControl.DATATYPE.Word
        Me.ImageButton28.DropDownMenu = Nothing
        Me.ImageButton28.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.ImageButton28.Icon = Nothing
        Me.ImageButton28.IconDisabled = Nothing
        Me.ImageButton28.ImageDisabled = Nothing
        Me.ImageButton28.ImageEnabledOFF = Nothing
        Me.ImageButton28.ImageEnabledON = Nothing
        Me.ImageButton28.Location = New System.Drawing.Point(504, 571)
        Me.ImageButton28.Name = "ImageButton28"
        Me.ImageButton28.RefreshWindow = Nothing
        Me.ImageButton28.Size = New System.Drawing.Size(100, 30)
        Me.ImageButton28.StopChangeEvent = True
        Me.ImageButton28.TabIndex = 3
        Me.ImageButton28.Text = "ユーザー削除"
        Me.ImageButton28.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImageButton28.TextIdent = "DeleteUser"
        Me.ImageButton28.TransparentBackground = True
        Me.ImageButton28.UnitNo = -1
        '
        'ImageButton29
        '
        Me.ImageButton29.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImageButton29.BorderColor = System.Drawing.Color.Empty
        Me.ImageButton29.ButtonStyle = FZ_CustomControl.ButtonStyle.Confirm
        Me.ImageButton29.DataIdent = ""
        Me.ImageButton29.DataType = FZ_CustomControl.DATATYPE.Word
        Me.ImageButton29.DropDownMenu = Nothing
        Me.ImageButton29.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.ImageButton29.Icon = Nothing
        Me.ImageButton29.IconDisabled = Nothing
        Me.ImageButton29.ImageDisabled = Nothing
        Me.ImageButton29.ImageEnabledOFF = Nothing
        Me.ImageButton29.ImageEnabledON = Nothing
        Me.ImageButton29.Location = New System.Drawing.Point(282, 571)
        Me.ImageButton29.Name = "ImageButton29"
        Me.ImageButton29.RefreshWindow = Nothing
        Me.ImageButton29.Size = New System.Drawing.Size(100, 30)
        Me.ImageButton29.StopChangeEvent = True
        Me.ImageButton29.TabIndex = 2
        Me.ImageButton29.Text = "グループ変更"
        Me.ImageButton29.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImageButton29.TextIdent = "ChangeGroup"
        Me.ImageButton29.TransparentBackground = True
        Me.ImageButton29.UnitNo = -1
        '
        'ImageButton30
        '
        Me.ImageButton30.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImageButton30.BorderColor = System.Drawing.Color.Empty
        Me.ImageButton30.ButtonStyle = FZ_CustomControl.ButtonStyle.Confirm
        Me.ImageButton30.DataIdent = ""
        Me.ImageButton30.DataType = FZ_CustomControl.DATATYPE.Word
        Me.ImageButton30.DropDownMenu = Nothing
        Me.ImageButton30.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.ImageButton30.Icon = Nothing
        Me.ImageButton30.IconDisabled = Nothing
        Me.ImageButton30.ImageDisabled = Nothing
        Me.ImageButton30.ImageEnabledOFF = Nothing
        Me.ImageButton30.ImageEnabledON = Nothing
        Me.ImageButton30.Location = New System.Drawing.Point(176, 571)
        Me.ImageButton30.Name = "ImageButton30"
        Me.ImageButton30.RefreshWindow = Nothing
        Me.ImageButton30.Size = New System.Drawing.Size(100, 30)
        Me.ImageButton30.StopChangeEvent = True
        Me.ImageButton30.TabIndex = 1
        Me.ImageButton30.Text = "ユーザー追加"
        Me.ImageButton30.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImageButton30.TextIdent = "AddUser"
        Me.ImageButton30.TransparentBackground = True
        Me.ImageButton30.UnitNo = -1
        '
        'ListView2
        '
        Me.ListView2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.ListView2.FullRowSelect = True
        Me.ListView2.Location = New System.Drawing.Point(20, 65)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(584, 500)
        Me.ListView2.TabIndex = 0
        Me.ListView2.View = System.Windows.Forms.View.Details
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.GroupPanel11)
        Me.TabPage6.Location = New System.Drawing.Point(4, 23)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(1028, 642)
        Me.TabPage6.Text = "レイアウト制限"
        '
        'GroupPanel11
        '
        Me.GroupPanel11.Controls.Add(Me.ImagePanel5)
        Me.GroupPanel11.Controls.Add(Me.ImagePanel6)
        Me.GroupPanel11.FrameColor = System.Drawing.Color.RoyalBlue
        Me.GroupPanel11.FrameWidth = 2
        Me.GroupPanel11.Location = New System.Drawing.Point(11, 15)
        Me.GroupPanel11.Name = "GroupPanel11"
        Me.GroupPanel11.Size = New System.Drawing.Size(820, 613)
        Me.GroupPanel11.TextIdent = "LayoutLimitation"
        Me.GroupPanel11.TitleColor = System.Drawing.Color.Black
        Me.GroupPanel11.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.GroupPanel11.TitleText = "レイアウト制限"
        Me.GroupPanel11.TransparentBackground = False
        '
        'ImagePanel5
        '
        Me.ImagePanel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImagePanel5.BorderColor = System.Drawing.Color.Empty
        Me.ImagePanel5.Controls.Add(Me.LabelEx27)
        Me.ImagePanel5.Controls.Add(Me.LabelEx28)
        Me.ImagePanel5.Controls.Add(Me.LabelEx29)
        Me.ImagePanel5.Controls.Add(Me.LabelEx30)
        Me.ImagePanel5.Controls.Add(Me.LabelEx31)
        Me.ImagePanel5.Controls.Add(Me.LabelEx32)
        Me.ImagePanel5.Controls.Add(Me.LabelEx33)
        Me.ImagePanel5.Controls.Add(Me.LabelEx34)
        Me.ImagePanel5.ImageDrawMode = FZ_CustomControl.DrawMode.DRAWMODE_RESIZE
        Me.ImagePanel5.Location = New System.Drawing.Point(3, 21)
        Me.ImagePanel5.Name = "ImagePanel5"
        Me.ImagePanel5.PanelImage = Nothing
        Me.ImagePanel5.Size = New System.Drawing.Size(814, 22)
        Me.ImagePanel5.TransparentBackground = True
        '
        'LabelEx27
        '
        Me.LabelEx27.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelEx27.DataIdent = ""
        Me.LabelEx27.DataType = FZ_CustomControl.DATATYPE.Word
        Me.LabelEx27.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx27.Location = New System.Drawing.Point(758, 3)
        Me.LabelEx27.Name = "LabelEx27"
        Me.LabelEx27.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx27.RefreshWindow = Nothing
        Me.LabelEx27.Size = New System.Drawing.Size(31, 21)
        Me.LabelEx27.StopChangeEvent = True
        Me.LabelEx27.TabIndex = 200
        Me.LabelEx27.Text = "UG7"
        Me.LabelEx27.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx27.TextIdent = ""
        Me.LabelEx27.TransparentBackground = True
        Me.LabelEx27.UnitNo = -1
        '
        'LabelEx28
        '
        Me.LabelEx28.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelEx28.DataIdent = ""
        Me.LabelEx28.DataType = FZ_CustomControl.DATATYPE.Word
        Me.LabelEx28.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx28.Location = New System.Drawing.Point(593, 3)
        Me.LabelEx28.Name = "LabelEx28"
        Me.LabelEx28.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx28.RefreshWindow = Nothing
        Me.LabelEx28.Size = New System.Drawing.Size(31, 21)
        Me.LabelEx28.StopChangeEvent = True
        Me.LabelEx28.TabIndex = 197
        Me.LabelEx28.Text = "UG4"
        Me.LabelEx28.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx28.TextIdent = ""
        Me.LabelEx28.TransparentBackground = True
        Me.LabelEx28.UnitNo = -1
        '
        'LabelEx29
        '
        Me.LabelEx29.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelEx29.DataIdent = ""
        Me.LabelEx29.DataType = FZ_CustomControl.DATATYPE.Word
        Me.LabelEx29.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx29.Location = New System.Drawing.Point(483, 3)
        Me.LabelEx29.Name = "LabelEx29"
        Me.LabelEx29.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx29.RefreshWindow = Nothing
        Me.LabelEx29.Size = New System.Drawing.Size(31, 21)
        Me.LabelEx29.StopChangeEvent = True
        Me.LabelEx29.TabIndex = 195
        Me.LabelEx29.Text = "UG2"
        Me.LabelEx29.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx29.TextIdent = ""
        Me.LabelEx29.TransparentBackground = True
        Me.LabelEx29.UnitNo = -1
        '
        'LabelEx30
        '
        Me.LabelEx30.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelEx30.DataIdent = ""
        Me.LabelEx30.DataType = FZ_CustomControl.DATATYPE.Word
        Me.LabelEx30.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx30.Location = New System.Drawing.Point(703, 3)
        Me.LabelEx30.Name = "LabelEx30"
        Me.LabelEx30.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx30.RefreshWindow = Nothing
        Me.LabelEx30.Size = New System.Drawing.Size(31, 21)
        Me.LabelEx30.StopChangeEvent = True
        Me.LabelEx30.TabIndex = 199
        Me.LabelEx30.Text = "UG6"
        Me.LabelEx30.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx30.TextIdent = ""
        Me.LabelEx30.TransparentBackground = True
        Me.LabelEx30.UnitNo = -1
        '
        'LabelEx31
        '
        Me.LabelEx31.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelEx31.DataIdent = ""
        Me.LabelEx31.DataType = FZ_CustomControl.DATATYPE.Word
        Me.LabelEx31.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx31.Location = New System.Drawing.Point(428, 3)
        Me.LabelEx31.Name = "LabelEx31"
        Me.LabelEx31.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx31.RefreshWindow = Nothing
        Me.LabelEx31.Size = New System.Drawing.Size(31, 21)
        Me.LabelEx31.StopChangeEvent = True
        Me.LabelEx31.TabIndex = 194
        Me.LabelEx31.Text = "UG1"
        Me.LabelEx31.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx31.TextIdent = ""
        Me.LabelEx31.TransparentBackground = True
        Me.LabelEx31.UnitNo = -1
        '
        'LabelEx32
        '
        Me.LabelEx32.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelEx32.DataIdent = ""
        Me.LabelEx32.DataType = FZ_CustomControl.DATATYPE.Word
        Me.LabelEx32.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx32.Location = New System.Drawing.Point(538, 3)
        Me.LabelEx32.Name = "LabelEx32"
        Me.LabelEx32.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx32.RefreshWindow = Nothing
        Me.LabelEx32.Size = New System.Drawing.Size(31, 21)
        Me.LabelEx32.StopChangeEvent = True
        Me.LabelEx32.TabIndex = 196
        Me.LabelEx32.Text = "UG3"
        Me.LabelEx32.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx32.TextIdent = ""
        Me.LabelEx32.TransparentBackground = True
        Me.LabelEx32.UnitNo = -1
        '
        'LabelEx33
        '
        Me.LabelEx33.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelEx33.DataIdent = ""
        Me.LabelEx33.DataType = FZ_CustomControl.DATATYPE.Word
        Me.LabelEx33.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx33.Location = New System.Drawing.Point(373, 3)
        Me.LabelEx33.Name = "LabelEx33"
        Me.LabelEx33.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx33.RefreshWindow = Nothing
        Me.LabelEx33.Size = New System.Drawing.Size(31, 21)
        Me.LabelEx33.StopChangeEvent = True
        Me.LabelEx33.TabIndex = 193
        Me.LabelEx33.Text = "UG0"
        Me.LabelEx33.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx33.TextIdent = ""
        Me.LabelEx33.TransparentBackground = True
        Me.LabelEx33.UnitNo = -1
        '
        'LabelEx34
        '
        Me.LabelEx34.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelEx34.DataIdent = ""
        Me.LabelEx34.DataType = FZ_CustomControl.DATATYPE.Word
        Me.LabelEx34.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx34.Location = New System.Drawing.Point(648, 3)
        Me.LabelEx34.Name = "LabelEx34"
        Me.LabelEx34.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx34.RefreshWindow = Nothing
        Me.LabelEx34.Size = New System.Drawing.Size(31, 21)
        Me.LabelEx34.StopChangeEvent = True
        Me.LabelEx34.TabIndex = 198
        Me.LabelEx34.Text = "UG5"
        Me.LabelEx34.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx34.TextIdent = ""
        Me.LabelEx34.TransparentBackground = True
        Me.LabelEx34.UnitNo = -1
        '
        'ImagePanel6
        '
        Me.ImagePanel6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImagePanel6.AutoScrollMargin = New System.Drawing.Size(0, 20)
        Me.ImagePanel6.BorderColor = System.Drawing.Color.Empty
        Me.ImagePanel6.ImageDrawMode = FZ_CustomControl.DrawMode.DRAWMODE_RESIZE
        Me.ImagePanel6.Location = New System.Drawing.Point(3, 42)
        Me.ImagePanel6.Name = "ImagePanel6"
        Me.ImagePanel6.PanelImage = Nothing
        Me.ImagePanel6.Size = New System.Drawing.Size(814, 568)
        Me.ImagePanel6.TransparentBackground = True
        '
        'TabPage7
        '
        Me.TabPage7.AutoScroll = True
        Me.TabPage7.Controls.Add(Me.GroupPanel12)
        Me.TabPage7.Location = New System.Drawing.Point(4, 23)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(1028, 642)
        Me.TabPage7.Text = "操作制限"
        '
        'GroupPanel12
        '
        Me.GroupPanel12.Controls.Add(Me.ImagePanel7)
        Me.GroupPanel12.Controls.Add(Me.ImagePanel8)
        Me.GroupPanel12.FrameColor = System.Drawing.Color.RoyalBlue
        Me.GroupPanel12.FrameWidth = 2
        Me.GroupPanel12.Location = New System.Drawing.Point(11, 15)
        Me.GroupPanel12.Name = "GroupPanel12"
        Me.GroupPanel12.Size = New System.Drawing.Size(820, 613)
        Me.GroupPanel12.TextIdent = "OperationLimitation"
        Me.GroupPanel12.TitleColor = System.Drawing.Color.Black
        Me.GroupPanel12.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.GroupPanel12.TitleText = "操作制限"
        Me.GroupPanel12.TransparentBackground = False
        '
        'ImagePanel7
        '
        Me.ImagePanel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImagePanel7.BorderColor = System.Drawing.Color.Empty
        Me.ImagePanel7.Controls.Add(Me.LabelEx35)
        Me.ImagePanel7.Controls.Add(Me.LabelEx36)
        Me.ImagePanel7.Controls.Add(Me.LabelEx37)
        Me.ImagePanel7.Controls.Add(Me.LabelEx38)
        Me.ImagePanel7.Controls.Add(Me.LabelEx39)
        Me.ImagePanel7.Controls.Add(Me.LabelEx40)
        Me.ImagePanel7.Controls.Add(Me.LabelEx41)
        Me.ImagePanel7.Controls.Add(Me.LabelEx42)
        Me.ImagePanel7.ImageDrawMode = FZ_CustomControl.DrawMode.DRAWMODE_RESIZE
        Me.ImagePanel7.Location = New System.Drawing.Point(3, 21)
        Me.ImagePanel7.Name = "ImagePanel7"
        Me.ImagePanel7.PanelImage = Nothing
        Me.ImagePanel7.Size = New System.Drawing.Size(814, 22)
        Me.ImagePanel7.TransparentBackground = True
        '
        'LabelEx35
        '
        Me.LabelEx35.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelEx35.DataIdent = ""
        Me.LabelEx35.DataType = FZ_CustomControl.DATATYPE.Word
        Me.LabelEx35.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx35.Location = New System.Drawing.Point(758, 3)
        Me.LabelEx35.Name = "LabelEx35"
        Me.LabelEx35.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx35.RefreshWindow = Nothing
        Me.LabelEx35.Size = New System.Drawing.Size(31, 21)
        Me.LabelEx35.StopChangeEvent = True
        Me.LabelEx35.TabIndex = 200
        Me.LabelEx35.Text = "UG7"
        Me.LabelEx35.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx35.TextIdent = ""
        Me.LabelEx35.TransparentBackground = True
        Me.LabelEx35.UnitNo = -1
        '
        'LabelEx36
        '
        Me.LabelEx36.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelEx36.DataIdent = ""
        Me.LabelEx36.DataType = FZ_CustomControl.DATATYPE.Word
        Me.LabelEx36.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx36.Location = New System.Drawing.Point(593, 3)
        Me.LabelEx36.Name = "LabelEx36"
        Me.LabelEx36.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx36.RefreshWindow = Nothing
        Me.LabelEx36.Size = New System.Drawing.Size(31, 21)
        Me.LabelEx36.StopChangeEvent = True
        Me.LabelEx36.TabIndex = 197
        Me.LabelEx36.Text = "UG4"
        Me.LabelEx36.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx36.TextIdent = ""
        Me.LabelEx36.TransparentBackground = True
        Me.LabelEx36.UnitNo = -1
        '
        'LabelEx37
        '
        Me.LabelEx37.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelEx37.DataIdent = ""
        Me.LabelEx37.DataType = FZ_CustomControl.DATATYPE.Word
        Me.LabelEx37.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx37.Location = New System.Drawing.Point(483, 3)
        Me.LabelEx37.Name = "LabelEx37"
        Me.LabelEx37.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx37.RefreshWindow = Nothing
        Me.LabelEx37.Size = New System.Drawing.Size(31, 21)
        Me.LabelEx37.StopChangeEvent = True
        Me.LabelEx37.TabIndex = 195
        Me.LabelEx37.Text = "UG2"
        Me.LabelEx37.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx37.TextIdent = ""
        Me.LabelEx37.TransparentBackground = True
        Me.LabelEx37.UnitNo = -1
        '
        'LabelEx38
        '
        Me.LabelEx38.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelEx38.DataIdent = ""
        Me.LabelEx38.DataType = FZ_CustomControl.DATATYPE.Word
        Me.LabelEx38.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx38.Location = New System.Drawing.Point(703, 3)
        Me.LabelEx38.Name = "LabelEx38"
        Me.LabelEx38.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx38.RefreshWindow = Nothing
        Me.LabelEx38.Size = New System.Drawing.Size(31, 21)
        Me.LabelEx38.StopChangeEvent = True
        Me.LabelEx38.TabIndex = 199
        Me.LabelEx38.Text = "UG6"
        Me.LabelEx38.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx38.TextIdent = ""
        Me.LabelEx38.TransparentBackground = True
        Me.LabelEx38.UnitNo = -1
        '
        'LabelEx39
        '
        Me.LabelEx39.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelEx39.DataIdent = ""
        Me.LabelEx39.DataType = FZ_CustomControl.DATATYPE.Word
        Me.LabelEx39.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx39.Location = New System.Drawing.Point(428, 3)
        Me.LabelEx39.Name = "LabelEx39"
        Me.LabelEx39.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx39.RefreshWindow = Nothing
        Me.LabelEx39.Size = New System.Drawing.Size(31, 21)
        Me.LabelEx39.StopChangeEvent = True
        Me.LabelEx39.TabIndex = 194
        Me.LabelEx39.Text = "UG1"
        Me.LabelEx39.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx39.TextIdent = ""
        Me.LabelEx39.TransparentBackground = True
        Me.LabelEx39.UnitNo = -1
        '
        'LabelEx40
        '
        Me.LabelEx40.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelEx40.DataIdent = ""
        Me.LabelEx40.DataType = FZ_CustomControl.DATATYPE.Word
        Me.LabelEx40.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx40.Location = New System.Drawing.Point(538, 3)
        Me.LabelEx40.Name = "LabelEx40"
        Me.LabelEx40.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx40.RefreshWindow = Nothing
        Me.LabelEx40.Size = New System.Drawing.Size(31, 21)
        Me.LabelEx40.StopChangeEvent = True
        Me.LabelEx40.TabIndex = 196
        Me.LabelEx40.Text = "UG3"
        Me.LabelEx40.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx40.TextIdent = ""
        Me.LabelEx40.TransparentBackground = True
        Me.LabelEx40.UnitNo = -1
        '
        'LabelEx41
        '
        Me.LabelEx41.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelEx41.DataIdent = ""
        Me.LabelEx41.DataType = FZ_CustomControl.DATATYPE.Word
        Me.LabelEx41.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx41.Location = New System.Drawing.Point(373, 3)
        Me.LabelEx41.Name = "LabelEx41"
        Me.LabelEx41.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx41.RefreshWindow = Nothing
        Me.LabelEx41.Size = New System.Drawing.Size(31, 21)
        Me.LabelEx41.StopChangeEvent = True
        Me.LabelEx41.TabIndex = 193
        Me.LabelEx41.Text = "UG0"
        Me.LabelEx41.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx41.TextIdent = ""
        Me.LabelEx41.TransparentBackground = True
        Me.LabelEx41.UnitNo = -1
        '
        'LabelEx42
        '
        Me.LabelEx42.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelEx42.DataIdent = ""
        Me.LabelEx42.DataType = FZ_CustomControl.DATATYPE.Word
        Me.LabelEx42.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx42.Location = New System.Drawing.Point(648, 3)
        Me.LabelEx42.Name = "LabelEx42"
        Me.LabelEx42.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx42.RefreshWindow = Nothing
        Me.LabelEx42.Size = New System.Drawing.Size(31, 21)
        Me.LabelEx42.StopChangeEvent = True
        Me.LabelEx42.TabIndex = 198
        Me.LabelEx42.Text = "UG5"
        Me.LabelEx42.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx42.TextIdent = ""
        Me.LabelEx42.TransparentBackground = True
        Me.LabelEx42.UnitNo = -1
        '
        'ImagePanel8
        '
        Me.ImagePanel8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImagePanel8.AutoScrollMargin = New System.Drawing.Size(0, 20)
        Me.ImagePanel8.BorderColor = System.Drawing.Color.Empty
        Me.ImagePanel8.ImageDrawMode = FZ_CustomControl.DrawMode.DRAWMODE_RESIZE
        Me.ImagePanel8.Location = New System.Drawing.Point(3, 42)
        Me.ImagePanel8.Name = "ImagePanel8"
        Me.ImagePanel8.PanelImage = Nothing
        Me.ImagePanel8.Size = New System.Drawing.Size(814, 568)
        Me.ImagePanel8.TransparentBackground = True
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.GroupPanel13)
        Me.TabPage8.Controls.Add(Me.GroupPanel14)
        Me.TabPage8.Controls.Add(Me.GroupPanel15)
        Me.TabPage8.Controls.Add(Me.GroupPanel16)
        Me.TabPage8.Location = New System.Drawing.Point(4, 23)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(1028, 642)
        Me.TabPage8.Text = "設定データ"
        '
        'GroupPanel13
        '
        Me.GroupPanel13.Controls.Add(Me.LabelEx43)
        Me.GroupPanel13.Controls.Add(Me.ImageButton31)
        Me.GroupPanel13.FrameColor = System.Drawing.Color.RoyalBlue
        Me.GroupPanel13.FrameWidth = 2
        Me.GroupPanel13.Location = New System.Drawing.Point(11, 383)
        Me.GroupPanel13.Name = "GroupPanel13"
        Me.GroupPanel13.Size = New System.Drawing.Size(623, 86)
        Me.GroupPanel13.TextIdent = "SecurityConvert"
        Me.GroupPanel13.TitleColor = System.Drawing.Color.Black
        Me.GroupPanel13.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.GroupPanel13.TitleText = "旧セキュリティ設定の移行"
        Me.GroupPanel13.TransparentBackground = False
        '
        'LabelEx43
        '
        Me.LabelEx43.DataIdent = ""
        Me.LabelEx43.DataType = FZ_CustomControl.DATATYPE.Word
        Me.LabelEx43.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LabelEx43.ForeColor = System.Drawing.Color.Red
        Me.LabelEx43.Location = New System.Drawing.Point(23, 37)
        Me.LabelEx43.Name = "LabelEx43"
        Me.LabelEx43.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx43.RefreshWindow = Nothing
        Me.LabelEx43.Size = New System.Drawing.Size(468, 19)
        Me.LabelEx43.StopChangeEvent = True
        Me.LabelEx43.TabIndex = 30
        Me.LabelEx43.Text = "現在のセキュリティ設定に上書きされます。ご注意ください。"
        Me.LabelEx43.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx43.TextIdent = "ConvertWarningMessage"
        Me.LabelEx43.TransparentBackground = True
        Me.LabelEx43.UnitNo = -1
        '
        'ImageButton31
        '
        Me.ImageButton31.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImageButton31.BorderColor = System.Drawing.Color.Empty
        Me.ImageButton31.ButtonStyle = FZ_CustomControl.ButtonStyle.Confirm
        Me.ImageButton31.DataIdent = ""
        Me.ImageButton31.DataType = FZ_CustomControl.DATATYPE.Word
        Me.ImageButton31.DropDownMenu = Nothing
        Me.ImageButton31.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.ImageButton31.Icon = Nothing
        Me.ImageButton31.IconDisabled = Nothing
        Me.ImageButton31.ImageDisabled = CType(ComponentFactory.GetObject("ImageButton31.ImageDisabled"), System.Drawing.Image)
        Me.ImageButton31.ImageEnabledOFF = CType(ComponentFactory.GetObject("ImageButton31.ImageEnabledOFF"), System.Drawing.Image)
        Me.ImageButton31.ImageEnabledON = CType(ComponentFactory.GetObject("ImageButton31.ImageEnabledON"), System.Drawing.Image)
        Me.ImageButton31.Location = New System.Drawing.Point(513, 26)
        Me.ImageButton31.Name = "ImageButton31"
        Me.ImageButton31.RefreshWindow = Nothing
        Me.ImageButton31.Size = New System.Drawing.Size(93, 43)
        Me.ImageButton31.StopChangeEvent = True
        Me.ImageButton31.TabIndex = 29
        Me.ImageButton31.Text = "実行"
        Me.ImageButton31.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImageButton31.TextIdent = "ConvertExecute"
        Me.ImageButton31.TransparentBackground = False
        Me.ImageButton31.UnitNo = -1
        '
        'GroupPanel14
        '
        Me.GroupPanel14.Controls.Add(Me.LabelEx44)
        Me.GroupPanel14.Controls.Add(Me.ImageButton32)
        Me.GroupPanel14.FrameColor = System.Drawing.Color.RoyalBlue
        Me.GroupPanel14.FrameWidth = 2
        Me.GroupPanel14.Location = New System.Drawing.Point(11, 291)
        Me.GroupPanel14.Name = "GroupPanel14"
        Me.GroupPanel14.Size = New System.Drawing.Size(623, 86)
        Me.GroupPanel14.TextIdent = "DeleteSettingData"
        Me.GroupPanel14.TitleColor = System.Drawing.Color.Black
        Me.GroupPanel14.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.GroupPanel14.TitleText = "設定ファイルの削除"
        Me.GroupPanel14.TransparentBackground = False
        '
        'LabelEx44
        '
        Me.LabelEx44.DataIdent = ""
        Me.LabelEx44.DataType = FZ_CustomControl.DATATYPE.Word
        Me.LabelEx44.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LabelEx44.ForeColor = System.Drawing.Color.Red
        Me.LabelEx44.Location = New System.Drawing.Point(23, 37)
        Me.LabelEx44.Name = "LabelEx44"
        Me.LabelEx44.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx44.RefreshWindow = Nothing
        Me.LabelEx44.Size = New System.Drawing.Size(468, 19)
        Me.LabelEx44.StopChangeEvent = True
        Me.LabelEx44.TabIndex = 30
        Me.LabelEx44.Text = "現在のセキュリティ設定が全て削除されます。ご注意ください。"
        Me.LabelEx44.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx44.TextIdent = "DeleteWarningMessage"
        Me.LabelEx44.TransparentBackground = True
        Me.LabelEx44.UnitNo = -1
        '
        'ImageButton32
        '
        Me.ImageButton32.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImageButton32.BorderColor = System.Drawing.Color.Empty
        Me.ImageButton32.ButtonStyle = FZ_CustomControl.ButtonStyle.Confirm
        Me.ImageButton32.DataIdent = ""
        Me.ImageButton32.DataType = FZ_CustomControl.DATATYPE.Word
        Me.ImageButton32.DropDownMenu = Nothing
        Me.ImageButton32.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.ImageButton32.Icon = Nothing
        Me.ImageButton32.IconDisabled = Nothing
        Me.ImageButton32.ImageDisabled = CType(ComponentFactory.GetObject("ImageButton32.ImageDisabled"), System.Drawing.Image)
        Me.ImageButton32.ImageEnabledOFF = CType(ComponentFactory.GetObject("ImageButton32.ImageEnabledOFF"), System.Drawing.Image)
        Me.ImageButton32.ImageEnabledON = CType(ComponentFactory.GetObject("ImageButton32.ImageEnabledON"), System.Drawing.Image)
        Me.ImageButton32.Location = New System.Drawing.Point(513, 26)
        Me.ImageButton32.Name = "ImageButton32"
        Me.ImageButton32.RefreshWindow = Nothing
        Me.ImageButton32.Size = New System.Drawing.Size(93, 43)
        Me.ImageButton32.StopChangeEvent = True
        Me.ImageButton32.TabIndex = 29
        Me.ImageButton32.Text = "削除"
        Me.ImageButton32.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImageButton32.TextIdent = "Delete"
        Me.ImageButton32.TransparentBackground = False
        Me.ImageButton32.UnitNo = -1
        '
        'GroupPanel15
        '
        Me.GroupPanel15.Controls.Add(Me.ImageButton33)
        Me.GroupPanel15.Controls.Add(Me.FileDialog3)
        Me.GroupPanel15.Controls.Add(Me.LabelEx45)
        Me.GroupPanel15.FrameColor = System.Drawing.Color.RoyalBlue
        Me.GroupPanel15.FrameWidth = 2
        Me.GroupPanel15.Location = New System.Drawing.Point(11, 153)
        Me.GroupPanel15.Name = "GroupPanel15"
        Me.GroupPanel15.Size = New System.Drawing.Size(623, 132)
        Me.GroupPanel15.TextIdent = "LoadFromFile"
        Me.GroupPanel15.TitleColor = System.Drawing.Color.Black
        Me.GroupPanel15.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.GroupPanel15.TitleText = "ファイルから読込"
        Me.GroupPanel15.TransparentBackground = False
        '
        'ImageButton33
        '
        Me.ImageButton33.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImageButton33.BorderColor = System.Drawing.Color.Empty
        Me.ImageButton33.ButtonStyle = FZ_CustomControl.ButtonStyle.Confirm
        Me.ImageButton33.DataIdent = ""
        Me.ImageButton33.DataType = FZ_CustomControl.DATATYPE.Word
        Me.ImageButton33.DropDownMenu = Nothing
        Me.ImageButton33.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.ImageButton33.Icon = Nothing
        Me.ImageButton33.IconDisabled = Nothing
        Me.ImageButton33.ImageDisabled = CType(ComponentFactory.GetObject("ImageButton33.ImageDisabled"), System.Drawing.Image)
        Me.ImageButton33.ImageEnabledOFF = CType(ComponentFactory.GetObject("ImageButton33.ImageEnabledOFF"), System.Drawing.Image)
        Me.ImageButton33.ImageEnabledON = CType(ComponentFactory.GetObject("ImageButton33.ImageEnabledON"), System.Drawing.Image)
        Me.ImageButton33.Location = New System.Drawing.Point(513, 72)
        Me.ImageButton33.Name = "ImageButton33"
        Me.ImageButton33.RefreshWindow = Nothing
        Me.ImageButton33.Size = New System.Drawing.Size(93, 43)
        Me.ImageButton33.StopChangeEvent = True
        Me.ImageButton33.TabIndex = 29
        Me.ImageButton33.Text = "読込"
        Me.ImageButton33.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImageButton33.TextIdent = "Load"
        Me.ImageButton33.TransparentBackground = False
        Me.ImageButton33.UnitNo = -1
        '
        'FileDialog3
        '
        Me.FileDialog3.DataIdent = ""
        Me.FileDialog3.DataType = FZ_CustomControl.DATATYPE.Word
        Me.FileDialog3.ExSupportFolder = New String() {"RAMDisk"}
        Me.FileDialog3.FileName = "?"
        Me.FileDialog3.Filter = "セキュリティ設定ファイル|*.dat|全てのファイル|*.*"
        Me.FileDialog3.FilterIndex = 0
        Me.FileDialog3.IsImage = True
        Me.FileDialog3.IsLocalPC = True
        Me.FileDialog3.IsMem = True
        Me.FileDialog3.IsUSBMemory = True
        Me.FileDialog3.Location = New System.Drawing.Point(130, 39)
        Me.FileDialog3.ModeOpen = True
        Me.FileDialog3.Name = "FileDialog3"
        Me.FileDialog3.PreviewEnabled = False
        Me.FileDialog3.RefreshWindow = Nothing
        Me.FileDialog3.RootFolder = "\"
        Me.FileDialog3.Size = New System.Drawing.Size(460, 20)
        Me.FileDialog3.StopChangeEvent = True
        Me.FileDialog3.TabIndex = 1
        Me.FileDialog3.TextIdent = ""
        Me.FileDialog3.TextIdentFilter = ""
        Me.FileDialog3.TransparentBackground = True
        Me.FileDialog3.UnitNo = -1
        '
        'LabelEx45
        '
        Me.LabelEx45.DataIdent = ""
        Me.LabelEx45.DataType = FZ_CustomControl.DATATYPE.Word
        Me.LabelEx45.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx45.Location = New System.Drawing.Point(19, 41)
        Me.LabelEx45.Name = "LabelEx45"
        Me.LabelEx45.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx45.RefreshWindow = Nothing
        Me.LabelEx45.Size = New System.Drawing.Size(93, 18)
        Me.LabelEx45.StopChangeEvent = True
        Me.LabelEx45.TabIndex = 0
        Me.LabelEx45.Text = "ファイル名 :"
        Me.LabelEx45.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx45.TextIdent = "LoadFileName"
        Me.LabelEx45.TransparentBackground = True
        Me.LabelEx45.UnitNo = -1
        '
        'GroupPanel16
        '
        Me.GroupPanel16.Controls.Add(Me.ImageButton34)
        Me.GroupPanel16.Controls.Add(Me.FileDialog4)
        Me.GroupPanel16.Controls.Add(Me.LabelEx46)
        Me.GroupPanel16.FrameColor = System.Drawing.Color.RoyalBlue
        Me.GroupPanel16.FrameWidth = 2
        Me.GroupPanel16.Location = New System.Drawing.Point(11, 15)
        Me.GroupPanel16.Name = "GroupPanel16"
        Me.GroupPanel16.Size = New System.Drawing.Size(623, 132)
        Me.GroupPanel16.TextIdent = "SaveToFile"
        Me.GroupPanel16.TitleColor = System.Drawing.Color.Black
        Me.GroupPanel16.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.GroupPanel16.TitleText = "名前を付けて保存"
        Me.GroupPanel16.TransparentBackground = False
        '
        'ImageButton34
        '
        Me.ImageButton34.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImageButton34.BorderColor = System.Drawing.Color.Empty
        Me.ImageButton34.ButtonStyle = FZ_CustomControl.ButtonStyle.Confirm
        Me.ImageButton34.DataIdent = ""
        Me.ImageButton34.DataType = FZ_CustomControl.DATATYPE.Word
        Me.ImageButton34.DropDownMenu = Nothing
        Me.ImageButton34.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.ImageButton34.Icon = Nothing
        Me.ImageButton34.IconDisabled = Nothing
        Me.ImageButton34.ImageDisabled = CType(ComponentFactory.GetObject("ImageButton34.ImageDisabled"), System.Drawing.Image)
        Me.ImageButton34.ImageEnabledOFF = CType(ComponentFactory.GetObject("ImageButton34.ImageEnabledOFF"), System.Drawing.Image)
        Me.ImageButton34.ImageEnabledON = CType(ComponentFactory.GetObject("ImageButton34.ImageEnabledON"), System.Drawing.Image)
        Me.ImageButton34.Location = New System.Drawing.Point(513, 72)
        Me.ImageButton34.Name = "ImageButton34"
        Me.ImageButton34.RefreshWindow = Nothing
        Me.ImageButton34.Size = New System.Drawing.Size(93, 43)
        Me.ImageButton34.StopChangeEvent = True
        Me.ImageButton34.TabIndex = 29
        Me.ImageButton34.Text = "保存"
        Me.ImageButton34.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImageButton34.TextIdent = "Save"
        Me.ImageButton34.TransparentBackground = False
        Me.ImageButton34.UnitNo = -1
        '
        'FileDialog4
        '
        Me.FileDialog4.DataIdent = ""
        Me.FileDialog4.DataType = FZ_CustomControl.DATATYPE.Word
        Me.FileDialog4.ExSupportFolder = New String() {"RAMDisk"}
        Me.FileDialog4.FileName = "?"
        Me.FileDialog4.Filter = "セキュリティ設定ファイル|*.dat|全てのファイル|*.*"
        Me.FileDialog4.FilterIndex = 0
        Me.FileDialog4.IsImage = True
        Me.FileDialog4.IsLocalPC = True
        Me.FileDialog4.IsMem = True
        Me.FileDialog4.IsUSBMemory = True
        Me.FileDialog4.Location = New System.Drawing.Point(130, 39)
        Me.FileDialog4.ModeOpen = False
        Me.FileDialog4.Name = "FileDialog4"
        Me.FileDialog4.PreviewEnabled = False
        Me.FileDialog4.RefreshWindow = Nothing
        Me.FileDialog4.RootFolder = "\"
        Me.FileDialog4.Size = New System.Drawing.Size(460, 20)
        Me.FileDialog4.StopChangeEvent = True
        Me.FileDialog4.TabIndex = 1
        Me.FileDialog4.TextIdent = ""
        Me.FileDialog4.TextIdentFilter = ""
        Me.FileDialog4.TransparentBackground = True
        Me.FileDialog4.UnitNo = -1
        '
        'LabelEx46
        '
        Me.LabelEx46.DataIdent = ""
        Me.LabelEx46.DataType = FZ_CustomControl.DATATYPE.Word
        Me.LabelEx46.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx46.Location = New System.Drawing.Point(19, 41)
        Me.LabelEx46.Name = "LabelEx46"
        Me.LabelEx46.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx46.RefreshWindow = Nothing
        Me.LabelEx46.Size = New System.Drawing.Size(93, 18)
        Me.LabelEx46.StopChangeEvent = True
        Me.LabelEx46.TabIndex = 0
        Me.LabelEx46.Text = "ファイル名 :"
        Me.LabelEx46.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx46.TextIdent = "SaveFileName"
        Me.LabelEx46.TransparentBackground = True
        Me.LabelEx46.UnitNo = -1
        '
        'TabRead
        '
        Me.TabRead.Controls.Add(Me.fldReadFileName)
        Me.TabRead.Controls.Add(Me.grpProjectInfo)
        Me.TabRead.Controls.Add(Me.tvReadSetting)
        Me.TabRead.Controls.Add(Me.btnRead)
        Me.TabRead.Controls.Add(Me.lblProjectSelect)
        Me.TabRead.Location = New System.Drawing.Point(4, 23)
        Me.TabRead.Name = "TabRead"
        Me.TabRead.Size = New System.Drawing.Size(1028, 642)
        Me.TabRead.Text = "読込"
        '
        'fldReadFileName
        '
        Me.fldReadFileName.ConnectionSelectEnable = False
        Me.fldReadFileName.DataIdent = ""
        Me.fldReadFileName.DataType = FZ_CustomControl.DATATYPE.Word
        Me.fldReadFileName.ExSupportFolder = New String() {"RAMDisk"}
        Me.fldReadFileName.FolderName = ""
        Me.fldReadFileName.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.fldReadFileName.IsImageFolder = True
        Me.fldReadFileName.IsLocalPC = True
        Me.fldReadFileName.IsMemFolder = True
        Me.fldReadFileName.IsUSBMemory = True
        Me.fldReadFileName.Location = New System.Drawing.Point(25, 45)
        Me.fldReadFileName.Name = "fldReadFileName"
        Me.fldReadFileName.RefreshWindow = Nothing
        Me.fldReadFileName.RootFolder = "\"
        Me.fldReadFileName.Size = New System.Drawing.Size(343, 20)
        Me.fldReadFileName.StopChangeEvent = True
        Me.fldReadFileName.TabIndex = 23
        Me.fldReadFileName.TextIdent = ""
        Me.fldReadFileName.TransparentBackground = True
        Me.fldReadFileName.UnitNo = -1
        Me.fldReadFileName.VisibleNewFolder = True
        '
        'grpProjectInfo
        '
        Me.grpProjectInfo.Controls.Add(Me.txtProjectCommand0)
        Me.grpProjectInfo.Controls.Add(Me.lblCmt)
        Me.grpProjectInfo.Controls.Add(Me.lblProjectVersion)
        Me.grpProjectInfo.Controls.Add(Me.lblVersion)
        Me.grpProjectInfo.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpProjectInfo.FrameWidth = 2
        Me.grpProjectInfo.Location = New System.Drawing.Point(472, 26)
        Me.grpProjectInfo.Name = "grpProjectInfo"
        Me.grpProjectInfo.Size = New System.Drawing.Size(444, 191)
        Me.grpProjectInfo.TextIdent = ""
        Me.grpProjectInfo.TitleColor = System.Drawing.Color.Black
        Me.grpProjectInfo.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpProjectInfo.TitleText = ""
        Me.grpProjectInfo.TransparentBackground = False
        '
        'lblCmt
        '
        Me.lblCmt.DataIdent = ""
        Me.lblCmt.DataType = FZ_CustomControl.DATATYPE.Word
        Me.lblCmt.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCmt.Location = New System.Drawing.Point(14, 73)
        Me.lblCmt.Name = "lblCmt"
        Me.lblCmt.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCmt.RefreshWindow = Nothing
        Me.lblCmt.Size = New System.Drawing.Size(127, 22)
        Me.lblCmt.StopChangeEvent = True
        Me.lblCmt.TabIndex = 14
        Me.lblCmt.Text = "コメント"
        Me.lblCmt.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCmt.TextIdent = "lblComment"
        Me.lblCmt.TransparentBackground = True
        Me.lblCmt.UnitNo = -1
        '
        'lblProjectVersion
        '
        Me.lblProjectVersion.DataIdent = ""
        Me.lblProjectVersion.DataType = FZ_CustomControl.DATATYPE.Word
        Me.lblProjectVersion.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblProjectVersion.Location = New System.Drawing.Point(50, 45)
        Me.lblProjectVersion.Name = "lblProjectVersion"
        Me.lblProjectVersion.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblProjectVersion.RefreshWindow = Nothing
        Me.lblProjectVersion.Size = New System.Drawing.Size(350, 22)
        Me.lblProjectVersion.StopChangeEvent = True
        Me.lblProjectVersion.TabIndex = 13
        Me.lblProjectVersion.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblProjectVersion.TextIdent = ""
        Me.lblProjectVersion.TransparentBackground = True
        Me.lblProjectVersion.UnitNo = -1
        '
        'lblVersion
        '
        Me.lblVersion.DataIdent = ""
        Me.lblVersion.DataType = FZ_CustomControl.DATATYPE.Word
        Me.lblVersion.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblVersion.Location = New System.Drawing.Point(14, 17)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblVersion.RefreshWindow = Nothing
        Me.lblVersion.Size = New System.Drawing.Size(127, 22)
        Me.lblVersion.StopChangeEvent = True
        Me.lblVersion.TabIndex = 12
        Me.lblVersion.Text = "バージョン"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblVersion.TextIdent = "lblVersion"
        Me.lblVersion.TransparentBackground = True
        Me.lblVersion.UnitNo = -1
        '
        'tvReadSetting
        '
        Me.tvReadSetting.Location = New System.Drawing.Point(472, 264)
        Me.tvReadSetting.Name = "tvReadSetting"
        Me.tvReadSetting.Size = New System.Drawing.Size(444, 272)
        Me.tvReadSetting.TabIndex = 22
        '
        'btnRead
        '
        Me.btnRead.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRead.BorderColor = System.Drawing.Color.Empty
        Me.btnRead.ButtonStyle = FZ_CustomControl.ButtonStyle.Confirm
        Me.btnRead.DataIdent = ""
        Me.btnRead.DataType = FZ_CustomControl.DATATYPE.Word
        Me.btnRead.DropDownMenu = Nothing
        Me.btnRead.Icon = Nothing
        Me.btnRead.IconDisabled = Nothing
        Me.btnRead.ImageDisabled = CType(ComponentFactory.GetObject("btnRead.ImageDisabled"), System.Drawing.Image)
        Me.btnRead.ImageEnabledOFF = CType(ComponentFactory.GetObject("btnRead.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnRead.ImageEnabledON = CType(ComponentFactory.GetObject("btnRead.ImageEnabledON"), System.Drawing.Image)
        Me.btnRead.Location = New System.Drawing.Point(289, 92)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.RefreshWindow = Nothing
        Me.btnRead.Size = New System.Drawing.Size(80, 40)
        Me.btnRead.StopChangeEvent = True
        Me.btnRead.TabIndex = 21
        Me.btnRead.Text = "実行"
        Me.btnRead.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRead.TextIdent = "btnRead"
        Me.btnRead.TransparentBackground = False
        Me.btnRead.UnitNo = -1
        '
        'lblProjectSelect
        '
        Me.lblProjectSelect.DataIdent = ""
        Me.lblProjectSelect.DataType = FZ_CustomControl.DATATYPE.Word
        Me.lblProjectSelect.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblProjectSelect.Location = New System.Drawing.Point(3, 15)
        Me.lblProjectSelect.Name = "lblProjectSelect"
        Me.lblProjectSelect.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblProjectSelect.RefreshWindow = Nothing
        Me.lblProjectSelect.Size = New System.Drawing.Size(243, 22)
        Me.lblProjectSelect.StopChangeEvent = True
        Me.lblProjectSelect.TabIndex = 11
        Me.lblProjectSelect.Text = "センサコントローラプロジェクト選択"
        Me.lblProjectSelect.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblProjectSelect.TextIdent = "lblProjectSelect"
        Me.lblProjectSelect.TransparentBackground = True
        Me.lblProjectSelect.UnitNo = -1
        '
        'TabSave
        '
        Me.TabSave.Controls.Add(Me.btnClose)
        Me.TabSave.Controls.Add(Me.tvSaveSetting)
        Me.TabSave.Controls.Add(Me.pnlSave)
        Me.TabSave.Location = New System.Drawing.Point(4, 23)
        Me.TabSave.Name = "TabSave"
        Me.TabSave.Size = New System.Drawing.Size(1028, 642)
        Me.TabSave.Text = "保存"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BorderColor = System.Drawing.Color.Empty
        Me.btnClose.ButtonStyle = FZ_CustomControl.ButtonStyle.Confirm
        Me.btnClose.DataIdent = ""
        Me.btnClose.DataType = FZ_CustomControl.DATATYPE.Word
        Me.btnClose.DropDownMenu = Nothing
        Me.btnClose.Icon = Nothing
        Me.btnClose.IconDisabled = Nothing
        Me.btnClose.ImageDisabled = CType(ComponentFactory.GetObject("btnClose.ImageDisabled"), System.Drawing.Image)
        Me.btnClose.ImageEnabledOFF = CType(ComponentFactory.GetObject("btnClose.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnClose.ImageEnabledON = CType(ComponentFactory.GetObject("btnClose.ImageEnabledON"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(910, 557)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RefreshWindow = Nothing
        Me.btnClose.Size = New System.Drawing.Size(80, 40)
        Me.btnClose.StopChangeEvent = True
        Me.btnClose.TabIndex = 24
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.TextIdent = "btnClose"
        Me.btnClose.TransparentBackground = False
        Me.btnClose.UnitNo = -1
        '
        'tvSaveSetting
        '
        Me.tvSaveSetting.CheckBoxes = True
        Me.tvSaveSetting.Location = New System.Drawing.Point(427, 3)
        Me.tvSaveSetting.Name = "tvSaveSetting"
        Me.tvSaveSetting.Size = New System.Drawing.Size(563, 502)
        Me.tvSaveSetting.TabIndex = 23
        '
        'pnlSave
        '
        Me.pnlSave.Controls.Add(Me.fldSaveFileName)
        Me.pnlSave.Controls.Add(Me.grpTemplate)
        Me.pnlSave.Controls.Add(Me.skbPrcjectName)
        Me.pnlSave.Controls.Add(Me.skbComment)
        Me.pnlSave.Controls.Add(Me.btnSave)
        Me.pnlSave.Controls.Add(Me.cmbTemplate)
        Me.pnlSave.Controls.Add(Me.lblComment)
        Me.pnlSave.Controls.Add(Me.lblTemplate)
        Me.pnlSave.Controls.Add(Me.lblProjectName)
        Me.pnlSave.Controls.Add(Me.lblSave)
        Me.pnlSave.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlSave.FrameWidth = 2
        Me.pnlSave.Location = New System.Drawing.Point(3, 3)
        Me.pnlSave.Name = "pnlSave"
        Me.pnlSave.Size = New System.Drawing.Size(406, 502)
        Me.pnlSave.TextIdent = ""
        Me.pnlSave.TitleColor = System.Drawing.Color.Black
        Me.pnlSave.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlSave.TitleText = ""
        Me.pnlSave.TransparentBackground = False
        '
        'fldSaveFileName
        '
        Me.fldSaveFileName.ConnectionSelectEnable = False
        Me.fldSaveFileName.DataIdent = ""
        Me.fldSaveFileName.DataType = FZ_CustomControl.DATATYPE.Word
        Me.fldSaveFileName.ExSupportFolder = New String() {"RAMDisk"}
        Me.fldSaveFileName.FolderName = ""
        Me.fldSaveFileName.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.fldSaveFileName.IsImageFolder = True
        Me.fldSaveFileName.IsLocalPC = True
        Me.fldSaveFileName.IsMemFolder = True
        Me.fldSaveFileName.IsUSBMemory = True
        Me.fldSaveFileName.Location = New System.Drawing.Point(26, 105)
        Me.fldSaveFileName.Name = "fldSaveFileName"
        Me.fldSaveFileName.RefreshWindow = Nothing
        Me.fldSaveFileName.RootFolder = "\"
        Me.fldSaveFileName.Size = New System.Drawing.Size(343, 20)
        Me.fldSaveFileName.StopChangeEvent = True
        Me.fldSaveFileName.TabIndex = 21
        Me.fldSaveFileName.TextIdent = ""
        Me.fldSaveFileName.TransparentBackground = True
        Me.fldSaveFileName.UnitNo = -1
        Me.fldSaveFileName.VisibleNewFolder = True
        '
        'grpTemplate
        '
        Me.grpTemplate.Controls.Add(Me.btnInit)
        Me.grpTemplate.Controls.Add(Me.btnDelete)
        Me.grpTemplate.Controls.Add(Me.btnUpdate)
        Me.grpTemplate.Controls.Add(Me.btnCreate)
        Me.grpTemplate.Controls.Add(Me.skbTemplate)
        Me.grpTemplate.Controls.Add(Me.lblTemplateName)
        Me.grpTemplate.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpTemplate.FrameWidth = 2
        Me.grpTemplate.Location = New System.Drawing.Point(13, 347)
        Me.grpTemplate.Name = "grpTemplate"
        Me.grpTemplate.Size = New System.Drawing.Size(375, 136)
        Me.grpTemplate.TextIdent = "grpTemplate"
        Me.grpTemplate.TitleColor = System.Drawing.Color.Black
        Me.grpTemplate.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpTemplate.TitleText = "テンプレート編集"
        Me.grpTemplate.TransparentBackground = False
        '
        'btnInit
        '
        Me.btnInit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInit.BorderColor = System.Drawing.Color.Empty
        Me.btnInit.ButtonStyle = FZ_CustomControl.ButtonStyle.Confirm
        Me.btnInit.DataIdent = ""
        Me.btnInit.DataType = FZ_CustomControl.DATATYPE.Word
        Me.btnInit.DropDownMenu = Nothing
        Me.btnInit.Icon = Nothing
        Me.btnInit.IconDisabled = Nothing
        Me.btnInit.ImageDisabled = CType(ComponentFactory.GetObject("btnInit.ImageDisabled"), System.Drawing.Image)
        Me.btnInit.ImageEnabledOFF = CType(ComponentFactory.GetObject("btnInit.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnInit.ImageEnabledON = CType(ComponentFactory.GetObject("btnInit.ImageEnabledON"), System.Drawing.Image)
        Me.btnInit.Location = New System.Drawing.Point(18, 82)
        Me.btnInit.Name = "btnInit"
        Me.btnInit.RefreshWindow = Nothing
        Me.btnInit.Size = New System.Drawing.Size(80, 40)
        Me.btnInit.StopChangeEvent = True
        Me.btnInit.TabIndex = 23
        Me.btnInit.Text = "初期化"
        Me.btnInit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnInit.TextIdent = "btnInit"
        Me.btnInit.TransparentBackground = False
        Me.btnInit.UnitNo = -1
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.BorderColor = System.Drawing.Color.Empty
        Me.btnDelete.ButtonStyle = FZ_CustomControl.ButtonStyle.Confirm
        Me.btnDelete.DataIdent = ""
        Me.btnDelete.DataType = FZ_CustomControl.DATATYPE.Word
        Me.btnDelete.DropDownMenu = Nothing
        Me.btnDelete.Icon = Nothing
        Me.btnDelete.IconDisabled = Nothing
        Me.btnDelete.ImageDisabled = CType(ComponentFactory.GetObject("btnDelete.ImageDisabled"), System.Drawing.Image)
        Me.btnDelete.ImageEnabledOFF = CType(ComponentFactory.GetObject("btnDelete.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnDelete.ImageEnabledON = CType(ComponentFactory.GetObject("btnDelete.ImageEnabledON"), System.Drawing.Image)
        Me.btnDelete.Location = New System.Drawing.Point(276, 82)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.RefreshWindow = Nothing
        Me.btnDelete.Size = New System.Drawing.Size(80, 40)
        Me.btnDelete.StopChangeEvent = True
        Me.btnDelete.TabIndex = 23
        Me.btnDelete.Text = "削除"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDelete.TextIdent = "btnDelete"
        Me.btnDelete.TransparentBackground = False
        Me.btnDelete.UnitNo = -1
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.BorderColor = System.Drawing.Color.Empty
        Me.btnUpdate.ButtonStyle = FZ_CustomControl.ButtonStyle.Confirm
        Me.btnUpdate.DataIdent = ""
        Me.btnUpdate.DataType = FZ_CustomControl.DATATYPE.Word
        Me.btnUpdate.DropDownMenu = Nothing
        Me.btnUpdate.Icon = Nothing
        Me.btnUpdate.IconDisabled = Nothing
        Me.btnUpdate.ImageDisabled = CType(ComponentFactory.GetObject("btnUpdate.ImageDisabled"), System.Drawing.Image)
        Me.btnUpdate.ImageEnabledOFF = CType(ComponentFactory.GetObject("btnUpdate.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnUpdate.ImageEnabledON = CType(ComponentFactory.GetObject("btnUpdate.ImageEnabledON"), System.Drawing.Image)
        Me.btnUpdate.Location = New System.Drawing.Point(190, 82)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.RefreshWindow = Nothing
        Me.btnUpdate.Size = New System.Drawing.Size(80, 40)
        Me.btnUpdate.StopChangeEvent = True
        Me.btnUpdate.TabIndex = 22
        Me.btnUpdate.Text = "更新"
        Me.btnUpdate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnUpdate.TextIdent = "btnUpdate"
        Me.btnUpdate.TransparentBackground = False
        Me.btnUpdate.UnitNo = -1
        '
        'btnCreate
        '
        Me.btnCreate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCreate.BorderColor = System.Drawing.Color.Empty
        Me.btnCreate.ButtonStyle = FZ_CustomControl.ButtonStyle.Confirm
        Me.btnCreate.DataIdent = ""
        Me.btnCreate.DataType = FZ_CustomControl.DATATYPE.Word
        Me.btnCreate.DropDownMenu = Nothing
        Me.btnCreate.Icon = Nothing
        Me.btnCreate.IconDisabled = Nothing
        Me.btnCreate.ImageDisabled = CType(ComponentFactory.GetObject("btnCreate.ImageDisabled"), System.Drawing.Image)
        Me.btnCreate.ImageEnabledOFF = CType(ComponentFactory.GetObject("btnCreate.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCreate.ImageEnabledON = CType(ComponentFactory.GetObject("btnCreate.ImageEnabledON"), System.Drawing.Image)
        Me.btnCreate.Location = New System.Drawing.Point(104, 82)
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.RefreshWindow = Nothing
        Me.btnCreate.Size = New System.Drawing.Size(80, 40)
        Me.btnCreate.StopChangeEvent = True
        Me.btnCreate.TabIndex = 21
        Me.btnCreate.Text = "新規"
        Me.btnCreate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCreate.TextIdent = "btnCreate"
        Me.btnCreate.TransparentBackground = False
        Me.btnCreate.UnitNo = -1
        '
        'skbTemplate
        '
        Me.skbTemplate.Caption = " "
        Me.skbTemplate.DataIdent = ""
        Me.skbTemplate.DataType = FZ_CustomControl.DATATYPE.Word
        Me.skbTemplate.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.skbTemplate.ForFileName = False
        Me.skbTemplate.JapaneseEnabled = True
        Me.skbTemplate.Location = New System.Drawing.Point(13, 49)
        Me.skbTemplate.MaxLength = 1024
        Me.skbTemplate.MinLength = 0
        Me.skbTemplate.MultiLine = False
        Me.skbTemplate.Name = "skbTemplate"
        Me.skbTemplate.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbTemplate.ReadOnly = False
        Me.skbTemplate.RefreshWindow = Nothing
        Me.skbTemplate.Size = New System.Drawing.Size(343, 20)
        Me.skbTemplate.StopChangeEvent = True
        Me.skbTemplate.TabIndex = 19
        Me.skbTemplate.TabStop = False
        Me.skbTemplate.Text = "SoftKeyboard2"
        Me.skbTemplate.TextIdent = ""
        Me.skbTemplate.TextIdentCaption = ""
        Me.skbTemplate.TextString = ""
        Me.skbTemplate.TransparentBackground = False
        Me.skbTemplate.UnitNo = -1
        Me.skbTemplate.WordWrap = True
        '
        'lblTemplateName
        '
        Me.lblTemplateName.DataIdent = ""
        Me.lblTemplateName.DataType = FZ_CustomControl.DATATYPE.Word
        Me.lblTemplateName.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTemplateName.Location = New System.Drawing.Point(13, 24)
        Me.lblTemplateName.Name = "lblTemplateName"
        Me.lblTemplateName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTemplateName.RefreshWindow = Nothing
        Me.lblTemplateName.Size = New System.Drawing.Size(100, 22)
        Me.lblTemplateName.StopChangeEvent = True
        Me.lblTemplateName.TabIndex = 11
        Me.lblTemplateName.Text = "テンプレート名"
        Me.lblTemplateName.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTemplateName.TextIdent = "lblTemplateName"
        Me.lblTemplateName.TransparentBackground = True
        Me.lblTemplateName.UnitNo = -1
        '
        'skbPrcjectName
        '
        Me.skbPrcjectName.Caption = " "
        Me.skbPrcjectName.DataIdent = ""
        Me.skbPrcjectName.DataType = FZ_CustomControl.DATATYPE.Word
        Me.skbPrcjectName.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.skbPrcjectName.ForFileName = False
        Me.skbPrcjectName.JapaneseEnabled = True
        Me.skbPrcjectName.Location = New System.Drawing.Point(26, 174)
        Me.skbPrcjectName.MaxLength = 200
        Me.skbPrcjectName.MinLength = 0
        Me.skbPrcjectName.MultiLine = False
        Me.skbPrcjectName.Name = "skbPrcjectName"
        Me.skbPrcjectName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbPrcjectName.ReadOnly = False
        Me.skbPrcjectName.RefreshWindow = Nothing
        Me.skbPrcjectName.Size = New System.Drawing.Size(343, 20)
        Me.skbPrcjectName.StopChangeEvent = True
        Me.skbPrcjectName.TabIndex = 16
        Me.skbPrcjectName.TabStop = False
        Me.skbPrcjectName.Text = "SoftKeyboard2"
        Me.skbPrcjectName.TextIdent = ""
        Me.skbPrcjectName.TextIdentCaption = ""
        Me.skbPrcjectName.TextString = ""
        Me.skbPrcjectName.TransparentBackground = False
        Me.skbPrcjectName.UnitNo = -1
        Me.skbPrcjectName.WordWrap = True
        '
        'skbComment
        '
        Me.skbComment.Caption = " "
        Me.skbComment.DataIdent = ""
        Me.skbComment.DataType = FZ_CustomControl.DATATYPE.Word
        Me.skbComment.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.skbComment.ForFileName = False
        Me.skbComment.JapaneseEnabled = True
        Me.skbComment.Location = New System.Drawing.Point(26, 242)
        Me.skbComment.MaxLength = 1024
        Me.skbComment.MinLength = 0
        Me.skbComment.MultiLine = True
        Me.skbComment.Name = "skbComment"
        Me.skbComment.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbComment.ReadOnly = False
        Me.skbComment.RefreshWindow = Nothing
        Me.skbComment.Size = New System.Drawing.Size(343, 52)
        Me.skbComment.StopChangeEvent = True
        Me.skbComment.TabIndex = 18
        Me.skbComment.TabStop = False
        Me.skbComment.Text = "SoftKeyboard2"
        Me.skbComment.TextIdent = ""
        Me.skbComment.TextIdentCaption = ""
        Me.skbComment.TextString = ""
        Me.skbComment.TransparentBackground = False
        Me.skbComment.UnitNo = -1
        Me.skbComment.WordWrap = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BorderColor = System.Drawing.Color.Empty
        Me.btnSave.ButtonStyle = FZ_CustomControl.ButtonStyle.Confirm
        Me.btnSave.DataIdent = ""
        Me.btnSave.DataType = FZ_CustomControl.DATATYPE.Word
        Me.btnSave.DropDownMenu = Nothing
        Me.btnSave.Icon = Nothing
        Me.btnSave.IconDisabled = Nothing
        Me.btnSave.ImageDisabled = CType(ComponentFactory.GetObject("btnSave.ImageDisabled"), System.Drawing.Image)
        Me.btnSave.ImageEnabledOFF = CType(ComponentFactory.GetObject("btnSave.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnSave.ImageEnabledON = CType(ComponentFactory.GetObject("btnSave.ImageEnabledON"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(289, 301)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.RefreshWindow = Nothing
        Me.btnSave.Size = New System.Drawing.Size(80, 40)
        Me.btnSave.StopChangeEvent = True
        Me.btnSave.TabIndex = 20
        Me.btnSave.Text = "実行"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSave.TextIdent = "btnSave"
        Me.btnSave.TransparentBackground = False
        Me.btnSave.UnitNo = -1
        '
        'cmbTemplate
        '
        Me.cmbTemplate.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbTemplate.Location = New System.Drawing.Point(26, 37)
        Me.cmbTemplate.Name = "cmbTemplate"
        Me.cmbTemplate.Size = New System.Drawing.Size(343, 20)
        Me.cmbTemplate.TabIndex = 9
        '
        'lblComment
        '
        Me.lblComment.DataIdent = ""
        Me.lblComment.DataType = FZ_CustomControl.DATATYPE.Word
        Me.lblComment.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblComment.Location = New System.Drawing.Point(11, 215)
        Me.lblComment.Name = "lblComment"
        Me.lblComment.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblComment.RefreshWindow = Nothing
        Me.lblComment.Size = New System.Drawing.Size(100, 22)
        Me.lblComment.StopChangeEvent = True
        Me.lblComment.TabIndex = 19
        Me.lblComment.Text = "コメント"
        Me.lblComment.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblComment.TextIdent = "lblComment"
        Me.lblComment.TransparentBackground = True
        Me.lblComment.UnitNo = -1
        '
        'lblTemplate
        '
        Me.lblTemplate.DataIdent = ""
        Me.lblTemplate.DataType = FZ_CustomControl.DATATYPE.Word
        Me.lblTemplate.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTemplate.Location = New System.Drawing.Point(11, 9)
        Me.lblTemplate.Name = "lblTemplate"
        Me.lblTemplate.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTemplate.RefreshWindow = Nothing
        Me.lblTemplate.Size = New System.Drawing.Size(100, 22)
        Me.lblTemplate.StopChangeEvent = True
        Me.lblTemplate.TabIndex = SYSTEMDATALENGTH
        Me.lblTemplate.Text = "テンプレート"
        Me.lblTemplate.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTemplate.TextIdent = "lblTemplate"
        Me.lblTemplate.TransparentBackground = True
        Me.lblTemplate.UnitNo = -1
        '
        'lblProjectName
        '
        Me.lblProjectName.DataIdent = ""
        Me.lblProjectName.DataType = FZ_CustomControl.DATATYPE.Word
        Me.lblProjectName.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblProjectName.Location = New System.Drawing.Point(11, 146)
        Me.lblProjectName.Name = "lblProjectName"
        Me.lblProjectName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblProjectName.RefreshWindow = Nothing
        Me.lblProjectName.Size = New System.Drawing.Size(232, 22)
        Me.lblProjectName.StopChangeEvent = True
        Me.lblProjectName.TabIndex = 17
        Me.lblProjectName.Text = "センサコントローラプロジェクト名"
        Me.lblProjectName.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblProjectName.TextIdent = "lblProjectName"
        Me.lblProjectName.TransparentBackground = True
        Me.lblProjectName.UnitNo = -1
        '
        'lblSave
        '
        Me.lblSave.DataIdent = ""
        Me.lblSave.DataType = FZ_CustomControl.DATATYPE.Word
        Me.lblSave.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblSave.Location = New System.Drawing.Point(11, 77)
        Me.lblSave.Name = "lblSave"
        Me.lblSave.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSave.RefreshWindow = Nothing
        Me.lblSave.Size = New System.Drawing.Size(100, 22)
        Me.lblSave.StopChangeEvent = True
        Me.lblSave.TabIndex = 12
        Me.lblSave.Text = "保存先"
        Me.lblSave.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSave.TextIdent = "lblSave"
        Me.lblSave.TransparentBackground = True
        Me.lblSave.UnitNo = -1
        '
        'tcNormal
        '
        ' Sized before its pages join it: Mono lays a page out to the tab control's size as it is added,
        ' and the pages' Bottom|Right buttons keep their distance from that size.
        Me.tcNormal.Size = New System.Drawing.Size(1036, 669)
        Me.tcNormal.Controls.Add(Me.TabSave)
        Me.tcNormal.Controls.Add(Me.TabRead)
        Me.tcNormal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.tcNormal.Location = New System.Drawing.Point(0, 18)
        Me.tcNormal.Name = "tcNormal"
        Me.tcNormal.SelectedIndex = 0
        Me.tcNormal.TabIndex = 1
        '
        'ImageButton1
        '
        Me.ImageButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImageButton1.BorderColor = System.Drawing.Color.Empty
        Me.ImageButton1.ButtonStyle = FZ_CustomControl.ButtonStyle.Confirm
        Me.ImageButton1.DataIdent = ""
        Me.ImageButton1.DataType = FZ_CustomControl.DATATYPE.Word
        Me.ImageButton1.DropDownMenu = Nothing
        Me.ImageButton1.Icon = Nothing
        Me.ImageButton1.IconDisabled = Nothing
        Me.ImageButton1.ImageDisabled = CType(ComponentFactory.GetObject("ImageButton1.ImageDisabled"), System.Drawing.Image)
        Me.ImageButton1.ImageEnabledOFF = CType(ComponentFactory.GetObject("ImageButton1.ImageEnabledOFF"), System.Drawing.Image)
        Me.ImageButton1.ImageEnabledON = CType(ComponentFactory.GetObject("ImageButton1.ImageEnabledON"), System.Drawing.Image)
        Me.ImageButton1.Location = New System.Drawing.Point(18, 68)
        Me.ImageButton1.Name = "ImageButton1"
        Me.ImageButton1.RefreshWindow = Nothing
        Me.ImageButton1.Size = New System.Drawing.Size(80, 40)
        Me.ImageButton1.StopChangeEvent = True
        Me.ImageButton1.TabIndex = 23
        Me.ImageButton1.Text = "初期化"
        Me.ImageButton1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImageButton1.TextIdent = ""
        Me.ImageButton1.TransparentBackground = False
        Me.ImageButton1.UnitNo = -1
        '
        'ImageButton2
        '
        Me.ImageButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImageButton2.BorderColor = System.Drawing.Color.Empty
        Me.ImageButton2.ButtonStyle = FZ_CustomControl.ButtonStyle.Confirm
        Me.ImageButton2.DataIdent = ""
        Me.ImageButton2.DataType = FZ_CustomControl.DATATYPE.Word
        Me.ImageButton2.DropDownMenu = Nothing
        Me.ImageButton2.Icon = Nothing
        Me.ImageButton2.IconDisabled = Nothing
        Me.ImageButton2.ImageDisabled = CType(ComponentFactory.GetObject("ImageButton2.ImageDisabled"), System.Drawing.Image)
        Me.ImageButton2.ImageEnabledOFF = CType(ComponentFactory.GetObject("ImageButton2.ImageEnabledOFF"), System.Drawing.Image)
        Me.ImageButton2.ImageEnabledON = CType(ComponentFactory.GetObject("ImageButton2.ImageEnabledON"), System.Drawing.Image)
        Me.ImageButton2.Location = New System.Drawing.Point(276, 68)
        Me.ImageButton2.Name = "ImageButton2"
        Me.ImageButton2.RefreshWindow = Nothing
        Me.ImageButton2.Size = New System.Drawing.Size(80, 40)
        Me.ImageButton2.StopChangeEvent = True
        Me.ImageButton2.TabIndex = 23
        Me.ImageButton2.Text = "削除"
        Me.ImageButton2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImageButton2.TextIdent = ""
        Me.ImageButton2.TransparentBackground = False
        Me.ImageButton2.UnitNo = -1
        '
        'ImageButton3
        '
        Me.ImageButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImageButton3.BorderColor = System.Drawing.Color.Empty
        Me.ImageButton3.ButtonStyle = FZ_CustomControl.ButtonStyle.Confirm
        Me.ImageButton3.DataIdent = ""
        Me.ImageButton3.DataType = FZ_CustomControl.DATATYPE.Word
        Me.ImageButton3.DropDownMenu = Nothing
        Me.ImageButton3.Icon = Nothing
        Me.ImageButton3.IconDisabled = Nothing
        Me.ImageButton3.ImageDisabled = CType(ComponentFactory.GetObject("ImageButton3.ImageDisabled"), System.Drawing.Image)
        Me.ImageButton3.ImageEnabledOFF = CType(ComponentFactory.GetObject("ImageButton3.ImageEnabledOFF"), System.Drawing.Image)
        Me.ImageButton3.ImageEnabledON = CType(ComponentFactory.GetObject("ImageButton3.ImageEnabledON"), System.Drawing.Image)
        Me.ImageButton3.Location = New System.Drawing.Point(190, 68)
        Me.ImageButton3.Name = "ImageButton3"
        Me.ImageButton3.RefreshWindow = Nothing
        Me.ImageButton3.Size = New System.Drawing.Size(80, 40)
        Me.ImageButton3.StopChangeEvent = True
        Me.ImageButton3.TabIndex = 22
        Me.ImageButton3.Text = "更新"
        Me.ImageButton3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImageButton3.TextIdent = ""
        Me.ImageButton3.TransparentBackground = False
        Me.ImageButton3.UnitNo = -1
        '
        'ImageButton4
        '
        Me.ImageButton4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImageButton4.BorderColor = System.Drawing.Color.Empty
        Me.ImageButton4.ButtonStyle = FZ_CustomControl.ButtonStyle.Confirm
        Me.ImageButton4.DataIdent = ""
        Me.ImageButton4.DataType = FZ_CustomControl.DATATYPE.Word
        Me.ImageButton4.DropDownMenu = Nothing
        Me.ImageButton4.Icon = Nothing
        Me.ImageButton4.IconDisabled = Nothing
        Me.ImageButton4.ImageDisabled = CType(ComponentFactory.GetObject("ImageButton4.ImageDisabled"), System.Drawing.Image)
        Me.ImageButton4.ImageEnabledOFF = CType(ComponentFactory.GetObject("ImageButton4.ImageEnabledOFF"), System.Drawing.Image)
        Me.ImageButton4.ImageEnabledON = CType(ComponentFactory.GetObject("ImageButton4.ImageEnabledON"), System.Drawing.Image)
        Me.ImageButton4.Location = New System.Drawing.Point(104, 68)
        Me.ImageButton4.Name = "ImageButton4"
        Me.ImageButton4.RefreshWindow = Nothing
        Me.ImageButton4.Size = New System.Drawing.Size(80, 40)
        Me.ImageButton4.StopChangeEvent = True
        Me.ImageButton4.TabIndex = 21
        Me.ImageButton4.Text = "新規"
        Me.ImageButton4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImageButton4.TextIdent = ""
        Me.ImageButton4.TransparentBackground = False
        Me.ImageButton4.UnitNo = -1
        '
        'SoftKeyboard21
        '
        Me.SoftKeyboard21.Caption = " "
        Me.SoftKeyboard21.DataIdent = ""
        Me.SoftKeyboard21.DataType = FZ_CustomControl.DATATYPE.Word
        Me.SoftKeyboard21.ForFileName = False
        Me.SoftKeyboard21.JapaneseEnabled = True
        Me.SoftKeyboard21.Location = New System.Drawing.Point(13, 42)
        Me.SoftKeyboard21.MaxLength = 32
        Me.SoftKeyboard21.MinLength = 0
        Me.SoftKeyboard21.MultiLine = False
        Me.SoftKeyboard21.Name = "SoftKeyboard21"
        Me.SoftKeyboard21.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SoftKeyboard21.ReadOnly = False
        Me.SoftKeyboard21.RefreshWindow = Nothing
        Me.SoftKeyboard21.Size = New System.Drawing.Size(343, 20)
        Me.SoftKeyboard21.StopChangeEvent = True
        Me.SoftKeyboard21.TabIndex = 19
        Me.SoftKeyboard21.TabStop = False
        Me.SoftKeyboard21.Text = "SoftKeyboard2"
        Me.SoftKeyboard21.TextIdent = ""
        Me.SoftKeyboard21.TextIdentCaption = ""
        Me.SoftKeyboard21.TextString = "1234"
        Me.SoftKeyboard21.TransparentBackground = False
        Me.SoftKeyboard21.UnitNo = -1
        Me.SoftKeyboard21.WordWrap = True
        '
        'LabelEx2
        '
        Me.LabelEx2.DataIdent = ""
        Me.LabelEx2.DataType = FZ_CustomControl.DATATYPE.Word
        Me.LabelEx2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelEx2.Location = New System.Drawing.Point(13, 17)
        Me.LabelEx2.Name = "LabelEx2"
        Me.LabelEx2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx2.RefreshWindow = Nothing
        Me.LabelEx2.Size = New System.Drawing.Size(100, 22)
        Me.LabelEx2.StopChangeEvent = True
        Me.LabelEx2.TabIndex = 11
        Me.LabelEx2.Text = "テンプレート名"
        Me.LabelEx2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx2.TextIdent = ""
        Me.LabelEx2.TransparentBackground = True
        Me.LabelEx2.UnitNo = -1
        '
        'tmComfirmDlg
        '
        Me.tmComfirmDlg.Interval = SYSTEMDATALENGTH
        '
        'TabSwitchButtons1
        '
        Me.TabSwitchButtons1.ButtonImageDisabled = CType(ComponentFactory.GetObject("TabSwitchButtons1.ButtonImageDisabled"), System.Drawing.Image)
        Me.TabSwitchButtons1.ButtonImageOFF = CType(ComponentFactory.GetObject("TabSwitchButtons1.ButtonImageOFF"), System.Drawing.Image)
        Me.TabSwitchButtons1.ButtonImageON = CType(ComponentFactory.GetObject("TabSwitchButtons1.ButtonImageON"), System.Drawing.Image)
        Me.TabSwitchButtons1.ButtonWidth = 120
        Me.TabSwitchButtons1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular)
        Me.TabSwitchButtons1.Location = New System.Drawing.Point(0, 0)
        Me.TabSwitchButtons1.Name = "TabSwitchButtons1"
        Me.TabSwitchButtons1.Size = New System.Drawing.Size(1019, 40)
        Me.TabSwitchButtons1.TabControl = Nothing
        Me.TabSwitchButtons1.TabIndex = 64
        '
        'txtProjectCommand0
        '
        Me.txtProjectCommand0.Location = New System.Drawing.Point(50, 101)
        Me.txtProjectCommand0.MaxLength = 1024
        Me.txtProjectCommand0.Multiline = True
        Me.txtProjectCommand0.Name = "txtProjectCommand0"
        Me.txtProjectCommand0.ReadOnly = True
        Me.txtProjectCommand0.Size = New System.Drawing.Size(350, 81)
        Me.txtProjectCommand0.TabIndex = 16
        '
        'FZ_SettingManagerForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1022, 743)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabSwitchButtons1)
        Me.Controls.Add(Me.tcNormal)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FZ_SettingManagerForm"
        Me.Text = "設定管理機能"
        Me.TabPage5.ResumeLayout(False)
        Me.GroupPanel9.ResumeLayout(False)
        Me.GroupPanel10.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.GroupPanel11.ResumeLayout(False)
        Me.ImagePanel5.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.GroupPanel12.ResumeLayout(False)
        Me.ImagePanel7.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.GroupPanel13.ResumeLayout(False)
        Me.GroupPanel14.ResumeLayout(False)
        Me.GroupPanel15.ResumeLayout(False)
        Me.GroupPanel16.ResumeLayout(False)
        Me.TabRead.ResumeLayout(False)
        Me.grpProjectInfo.ResumeLayout(False)
        Me.TabSave.ResumeLayout(False)
        Me.pnlSave.ResumeLayout(False)
        Me.grpTemplate.ResumeLayout(False)
        Me.tcNormal.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
