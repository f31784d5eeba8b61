Partial Class SecuritySettingForm2
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SecuritySettingForm2))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabAccountList = New System.Windows.Forms.TabPage
        Me.grpNonOperationLogout = New FZ_CustomControl.GroupPanel
        Me.lblMinutes = New FZ_CustomControl.LabelEx
        Me.lblNonOperationTime = New FZ_CustomControl.LabelEx
        Me.vscNonOperationTime = New FZ_CustomControl.ValueSetControl
        Me.grpUserAccount = New FZ_CustomControl.GroupPanel
        Me.btnPasswordPolicy = New FZ_CustomControl.ImageButton
        Me.btnAllUG = New FZ_CustomControl.ImageButton
        Me.btnUG7 = New FZ_CustomControl.ImageButton
        Me.btnUG6 = New FZ_CustomControl.ImageButton
        Me.btnUG5 = New FZ_CustomControl.ImageButton
        Me.btnUG4 = New FZ_CustomControl.ImageButton
        Me.btnUG3 = New FZ_CustomControl.ImageButton
        Me.btnUG2 = New FZ_CustomControl.ImageButton
        Me.btnUG1 = New FZ_CustomControl.ImageButton
        Me.btnUG0 = New FZ_CustomControl.ImageButton
        Me.lblFilterGroup = New FZ_CustomControl.LabelEx
        Me.btnDeleteUser = New FZ_CustomControl.ImageButton
        Me.btnChangeUserSetting = New FZ_CustomControl.ImageButton
        Me.btnAddUser = New FZ_CustomControl.ImageButton
        Me.lvUserAccount = New System.Windows.Forms.ListView
        Me.TabLayoutLimitation = New System.Windows.Forms.TabPage
        Me.grpLayoutLimitation = New FZ_CustomControl.GroupPanel
        Me.pnlLayoutListHeader = New FZ_CustomControl.ImagePanel
        Me.lblLayoutUG7 = New FZ_CustomControl.LabelEx
        Me.lblLayoutUG4 = New FZ_CustomControl.LabelEx
        Me.lblLayoutUG2 = New FZ_CustomControl.LabelEx
        Me.lblLayoutUG6 = New FZ_CustomControl.LabelEx
        Me.lblLayoutUG1 = New FZ_CustomControl.LabelEx
        Me.lblLayoutUG3 = New FZ_CustomControl.LabelEx
        Me.lblLayoutUG0 = New FZ_CustomControl.LabelEx
        Me.lblLayoutUG5 = New FZ_CustomControl.LabelEx
        Me.pnlLayoutList = New FZ_CustomControl.ImagePanel
        Me.TabOperationLimitation = New System.Windows.Forms.TabPage
        Me.grpOperationLimitation = New FZ_CustomControl.GroupPanel
        Me.pnlAccessControlListHeader = New FZ_CustomControl.ImagePanel
        Me.lblAccessControlUG7 = New FZ_CustomControl.LabelEx
        Me.lblAccessControlUG4 = New FZ_CustomControl.LabelEx
        Me.lblAccessControlUG2 = New FZ_CustomControl.LabelEx
        Me.lblAccessControlUG6 = New FZ_CustomControl.LabelEx
        Me.lblAccessControlUG1 = New FZ_CustomControl.LabelEx
        Me.lblAccessControlUG3 = New FZ_CustomControl.LabelEx
        Me.lblAccessControlUG0 = New FZ_CustomControl.LabelEx
        Me.lblAccessControlUG5 = New FZ_CustomControl.LabelEx
        Me.pnlAccessControlList = New FZ_CustomControl.ImagePanel
        Me.tmComfirmDlg = New System.Windows.Forms.Timer
        Me.TabSettingData = New System.Windows.Forms.TabPage
        Me.grpSecurityConvert = New FZ_CustomControl.GroupPanel
        Me.lblConvertWarningMessage = New FZ_CustomControl.LabelEx
        Me.btnConvert = New FZ_CustomControl.ImageButton
        Me.grpDeleteSettingFile = New FZ_CustomControl.GroupPanel
        Me.lblWarning = New FZ_CustomControl.LabelEx
        Me.btnDelete = New FZ_CustomControl.ImageButton
        Me.grpLoadFromFile = New FZ_CustomControl.GroupPanel
        Me.btnLoad = New FZ_CustomControl.ImageButton
        Me.fldLoadFileName = New FZ_CustomControl.FileDialog
        Me.lblLoadFileName = New FZ_CustomControl.LabelEx
        Me.grpSaveToFile = New FZ_CustomControl.GroupPanel
        Me.btnSave = New FZ_CustomControl.ImageButton
        Me.fldSaveFileName = New FZ_CustomControl.FileDialog
        Me.lblSaveFileName = New FZ_CustomControl.LabelEx
        Me.TabComplianceMode = New System.Windows.Forms.TabPage
        Me.LabelCurrentComplianceMode = New System.Windows.Forms.Label
        Me.ImageButton1 = New FZ_CustomControl.ImageButton
        Me.lblAuditTrailModeNotice = New FZ_CustomControl.LabelEx
        Me.btnClose = New FZ_CustomControl.ImageButton
        Me.lstButtonImage = New System.Windows.Forms.ImageList
        Me.TabSwitchButtons1 = New FZ_CustomControl.TabSwitchButtons
        Me.LabelCurrentComplianceModeTitle = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.TabAccountList.SuspendLayout()
        Me.grpNonOperationLogout.SuspendLayout()
        Me.grpUserAccount.SuspendLayout()
        Me.TabLayoutLimitation.SuspendLayout()
        Me.grpLayoutLimitation.SuspendLayout()
        Me.pnlLayoutListHeader.SuspendLayout()
        Me.TabOperationLimitation.SuspendLayout()
        Me.grpOperationLimitation.SuspendLayout()
        Me.pnlAccessControlListHeader.SuspendLayout()
        Me.TabSettingData.SuspendLayout()
        Me.grpSecurityConvert.SuspendLayout()
        Me.grpDeleteSettingFile.SuspendLayout()
        Me.grpLoadFromFile.SuspendLayout()
        Me.grpSaveToFile.SuspendLayout()
        Me.TabComplianceMode.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabAccountList)
        Me.TabControl1.Controls.Add(Me.TabLayoutLimitation)
        Me.TabControl1.Controls.Add(Me.TabOperationLimitation)
        Me.TabControl1.Controls.Add(Me.TabSettingData)
        Me.TabControl1.Controls.Add(Me.TabComplianceMode)
        Me.TabControl1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.TabControl1.Location = New System.Drawing.Point(-2, 17)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1036, 669)
        Me.TabControl1.TabIndex = 14
        '
        'TabAccountList
        '
        Me.TabAccountList.Controls.Add(Me.grpNonOperationLogout)
        Me.TabAccountList.Controls.Add(Me.grpUserAccount)
        Me.TabAccountList.Location = New System.Drawing.Point(4, 23)
        Me.TabAccountList.Name = "TabAccountList"
        Me.TabAccountList.Size = New System.Drawing.Size(1028, 642)
        Me.TabAccountList.Text = "アカウント一覧"
        '
        'grpNonOperationLogout
        '
        Me.grpNonOperationLogout.Controls.Add(Me.lblMinutes)
        Me.grpNonOperationLogout.Controls.Add(Me.lblNonOperationTime)
        Me.grpNonOperationLogout.Controls.Add(Me.vscNonOperationTime)
        Me.grpNonOperationLogout.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpNonOperationLogout.FrameWidth = 2
        Me.grpNonOperationLogout.Location = New System.Drawing.Point(640, 15)
        Me.grpNonOperationLogout.Name = "grpNonOperationLogout"
        Me.grpNonOperationLogout.Size = New System.Drawing.Size(377, 72)
        Me.grpNonOperationLogout.TextIdent = "NonOperationLogout"
        Me.grpNonOperationLogout.TitleColor = System.Drawing.Color.Black
        Me.grpNonOperationLogout.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpNonOperationLogout.TitleText = "無操作時ログアウト"
        Me.grpNonOperationLogout.TransparentBackground = False
        '
        'lblMinutes
        '
        Me.lblMinutes.DataIdent = ""
        Me.lblMinutes.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblMinutes.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblMinutes.Location = New System.Drawing.Point(262, 34)
        Me.lblMinutes.Name = "lblMinutes"
        Me.lblMinutes.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMinutes.RefreshWindow = Nothing
        Me.lblMinutes.Size = New System.Drawing.Size(48, 20)
        Me.lblMinutes.StopChangeEvent = True
        Me.lblMinutes.TabIndex = 2
        Me.lblMinutes.Text = "分"
        Me.lblMinutes.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMinutes.TextIdent = "Minutes"
        Me.lblMinutes.TransparentBackground = True
        Me.lblMinutes.UnitNo = -1
        '
        'lblNonOperationTime
        '
        Me.lblNonOperationTime.DataIdent = ""
        Me.lblNonOperationTime.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblNonOperationTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblNonOperationTime.Location = New System.Drawing.Point(13, 34)
        Me.lblNonOperationTime.Name = "lblNonOperationTime"
        Me.lblNonOperationTime.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblNonOperationTime.RefreshWindow = Nothing
        Me.lblNonOperationTime.Size = New System.Drawing.Size(105, 20)
        Me.lblNonOperationTime.StopChangeEvent = True
        Me.lblNonOperationTime.TabIndex = 1
        Me.lblNonOperationTime.Text = "無操作時間 :"
        Me.lblNonOperationTime.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNonOperationTime.TextIdent = "NonOperationTime"
        Me.lblNonOperationTime.TransparentBackground = True
        Me.lblNonOperationTime.UnitNo = -1
        '
        'vscNonOperationTime
        '
        Me.vscNonOperationTime.AdjustMode = FZ_CustomControl.ARRAYSTYLE.LinearUpDown
        Me.vscNonOperationTime.DataIdent = ""
        Me.vscNonOperationTime.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.vscNonOperationTime.DecimalDigits = 0
        Me.vscNonOperationTime.Interval = 10
        Me.vscNonOperationTime.Location = New System.Drawing.Point(124, 29)
        Me.vscNonOperationTime.MaxValue = 999
        Me.vscNonOperationTime.MinValue = 1.0!
        Me.vscNonOperationTime.Name = "vscNonOperationTime"
        Me.vscNonOperationTime.PushChange = 1.0!
        Me.vscNonOperationTime.PushMargin = 200
        Me.vscNonOperationTime.RefreshWindow = Nothing
        Me.vscNonOperationTime.Size = New System.Drawing.Size(132, 25)
        Me.vscNonOperationTime.StopChangeEvent = True
        Me.vscNonOperationTime.TabIndex = 0
        Me.vscNonOperationTime.Text = "ValueSetControl1"
        Me.vscNonOperationTime.TextIdent = ""
        Me.vscNonOperationTime.TransparentBackground = True
        Me.vscNonOperationTime.UnitNo = -1
        Me.vscNonOperationTime.Value = 10
        '
        'grpUserAccount
        '
        Me.grpUserAccount.Controls.Add(Me.btnPasswordPolicy)
        Me.grpUserAccount.Controls.Add(Me.btnAllUG)
        Me.grpUserAccount.Controls.Add(Me.btnUG7)
        Me.grpUserAccount.Controls.Add(Me.btnUG6)
        Me.grpUserAccount.Controls.Add(Me.btnUG5)
        Me.grpUserAccount.Controls.Add(Me.btnUG4)
        Me.grpUserAccount.Controls.Add(Me.btnUG3)
        Me.grpUserAccount.Controls.Add(Me.btnUG2)
        Me.grpUserAccount.Controls.Add(Me.btnUG1)
        Me.grpUserAccount.Controls.Add(Me.btnUG0)
        Me.grpUserAccount.Controls.Add(Me.lblFilterGroup)
        Me.grpUserAccount.Controls.Add(Me.btnDeleteUser)
        Me.grpUserAccount.Controls.Add(Me.btnChangeUserSetting)
        Me.grpUserAccount.Controls.Add(Me.btnAddUser)
        Me.grpUserAccount.Controls.Add(Me.lvUserAccount)
        Me.grpUserAccount.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpUserAccount.FrameWidth = 2
        Me.grpUserAccount.Location = New System.Drawing.Point(11, 15)
        Me.grpUserAccount.Name = "grpUserAccount"
        Me.grpUserAccount.Size = New System.Drawing.Size(623, 613)
        Me.grpUserAccount.TextIdent = "UserAccount"
        Me.grpUserAccount.TitleColor = System.Drawing.Color.Black
        Me.grpUserAccount.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpUserAccount.TitleText = "ユーザーアカウント"
        Me.grpUserAccount.TransparentBackground = False
        '
        'btnPasswordPolicy
        '
        Me.btnPasswordPolicy.BorderColor = System.Drawing.Color.Empty
        Me.btnPasswordPolicy.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMALBUTTON
        Me.btnPasswordPolicy.DataIdent = ""
        Me.btnPasswordPolicy.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnPasswordPolicy.DropDownMenu = Nothing
        Me.btnPasswordPolicy.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnPasswordPolicy.Icon = Nothing
        Me.btnPasswordPolicy.IconDisabled = Nothing
        Me.btnPasswordPolicy.ImageDisabled = Nothing
        Me.btnPasswordPolicy.ImageEnabledOFF = Nothing
        Me.btnPasswordPolicy.ImageEnabledON = Nothing
        Me.btnPasswordPolicy.Location = New System.Drawing.Point(20, 571)
        Me.btnPasswordPolicy.Name = "btnPasswordPolicy"
        Me.btnPasswordPolicy.RefreshWindow = Nothing
        Me.btnPasswordPolicy.Size = New System.Drawing.Size(170, 30)
        Me.btnPasswordPolicy.StopChangeEvent = True
        Me.btnPasswordPolicy.TabIndex = 30
        Me.btnPasswordPolicy.Text = "パスワード拡張設定"
        Me.btnPasswordPolicy.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPasswordPolicy.TextIdent = "PasswordExSetting"
        Me.btnPasswordPolicy.TransparentBackground = False
        Me.btnPasswordPolicy.UnitNo = -1
        '
        'btnAllUG
        '
        Me.btnAllUG.BorderColor = System.Drawing.Color.Empty
        Me.btnAllUG.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMALBUTTON
        Me.btnAllUG.DataIdent = ""
        Me.btnAllUG.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnAllUG.DropDownMenu = Nothing
        Me.btnAllUG.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnAllUG.ForeColor = System.Drawing.Color.White
        Me.btnAllUG.Icon = Nothing
        Me.btnAllUG.IconDisabled = Nothing
        Me.btnAllUG.ImageDisabled = CType(resources.GetObject("btnAllUG.ImageDisabled"), System.Drawing.Image)
        Me.btnAllUG.ImageEnabledOFF = CType(resources.GetObject("btnAllUG.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnAllUG.ImageEnabledON = CType(resources.GetObject("btnAllUG.ImageEnabledON"), System.Drawing.Image)
        Me.btnAllUG.Location = New System.Drawing.Point(115, 24)
        Me.btnAllUG.Name = "btnAllUG"
        Me.btnAllUG.RefreshWindow = Nothing
        Me.btnAllUG.Size = New System.Drawing.Size(49, 30)
        Me.btnAllUG.StopChangeEvent = True
        Me.btnAllUG.TabIndex = 26
        Me.btnAllUG.Text = "すべて"
        Me.btnAllUG.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAllUG.TextIdent = "AllGroup"
        Me.btnAllUG.TransparentBackground = False
        Me.btnAllUG.UnitNo = -1
        '
        'btnUG7
        '
        Me.btnUG7.BorderColor = System.Drawing.Color.Empty
        Me.btnUG7.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMALBUTTON
        Me.btnUG7.DataIdent = ""
        Me.btnUG7.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnUG7.DropDownMenu = Nothing
        Me.btnUG7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.0!, System.Drawing.FontStyle.Regular)
        Me.btnUG7.ForeColor = System.Drawing.Color.White
        Me.btnUG7.Icon = Nothing
        Me.btnUG7.IconDisabled = Nothing
        Me.btnUG7.ImageDisabled = CType(resources.GetObject("btnUG7.ImageDisabled"), System.Drawing.Image)
        Me.btnUG7.ImageEnabledOFF = CType(resources.GetObject("btnUG7.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnUG7.ImageEnabledON = CType(resources.GetObject("btnUG7.ImageEnabledON"), System.Drawing.Image)
        Me.btnUG7.Location = New System.Drawing.Point(504, 24)
        Me.btnUG7.Name = "btnUG7"
        Me.btnUG7.RefreshWindow = Nothing
        Me.btnUG7.Size = New System.Drawing.Size(40, 30)
        Me.btnUG7.StopChangeEvent = True
        Me.btnUG7.TabIndex = 25
        Me.btnUG7.Tag = "7"
        Me.btnUG7.Text = "UG7"
        Me.btnUG7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnUG7.TextIdent = ""
        Me.btnUG7.TransparentBackground = False
        Me.btnUG7.UnitNo = -1
        '
        'btnUG6
        '
        Me.btnUG6.BorderColor = System.Drawing.Color.Empty
        Me.btnUG6.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMALBUTTON
        Me.btnUG6.DataIdent = ""
        Me.btnUG6.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnUG6.DropDownMenu = Nothing
        Me.btnUG6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.0!, System.Drawing.FontStyle.Regular)
        Me.btnUG6.ForeColor = System.Drawing.Color.White
        Me.btnUG6.Icon = Nothing
        Me.btnUG6.IconDisabled = Nothing
        Me.btnUG6.ImageDisabled = CType(resources.GetObject("btnUG6.ImageDisabled"), System.Drawing.Image)
        Me.btnUG6.ImageEnabledOFF = CType(resources.GetObject("btnUG6.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnUG6.ImageEnabledON = CType(resources.GetObject("btnUG6.ImageEnabledON"), System.Drawing.Image)
        Me.btnUG6.Location = New System.Drawing.Point(458, 24)
        Me.btnUG6.Name = "btnUG6"
        Me.btnUG6.RefreshWindow = Nothing
        Me.btnUG6.Size = New System.Drawing.Size(40, 30)
        Me.btnUG6.StopChangeEvent = True
        Me.btnUG6.TabIndex = 24
        Me.btnUG6.Tag = "6"
        Me.btnUG6.Text = "UG6"
        Me.btnUG6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnUG6.TextIdent = ""
        Me.btnUG6.TransparentBackground = False
        Me.btnUG6.UnitNo = -1
        '
        'btnUG5
        '
        Me.btnUG5.BorderColor = System.Drawing.Color.Empty
        Me.btnUG5.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMALBUTTON
        Me.btnUG5.DataIdent = ""
        Me.btnUG5.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnUG5.DropDownMenu = Nothing
        Me.btnUG5.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.0!, System.Drawing.FontStyle.Regular)
        Me.btnUG5.ForeColor = System.Drawing.Color.White
        Me.btnUG5.Icon = Nothing
        Me.btnUG5.IconDisabled = Nothing
        Me.btnUG5.ImageDisabled = CType(resources.GetObject("btnUG5.ImageDisabled"), System.Drawing.Image)
        Me.btnUG5.ImageEnabledOFF = CType(resources.GetObject("btnUG5.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnUG5.ImageEnabledON = CType(resources.GetObject("btnUG5.ImageEnabledON"), System.Drawing.Image)
        Me.btnUG5.Location = New System.Drawing.Point(412, 24)
        Me.btnUG5.Name = "btnUG5"
        Me.btnUG5.RefreshWindow = Nothing
        Me.btnUG5.Size = New System.Drawing.Size(40, 30)
        Me.btnUG5.StopChangeEvent = True
        Me.btnUG5.TabIndex = 23
        Me.btnUG5.Tag = "5"
        Me.btnUG5.Text = "UG5"
        Me.btnUG5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnUG5.TextIdent = ""
        Me.btnUG5.TransparentBackground = False
        Me.btnUG5.UnitNo = -1
        '
        'btnUG4
        '
        Me.btnUG4.BorderColor = System.Drawing.Color.Empty
        Me.btnUG4.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMALBUTTON
        Me.btnUG4.DataIdent = ""
        Me.btnUG4.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnUG4.DropDownMenu = Nothing
        Me.btnUG4.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.0!, System.Drawing.FontStyle.Regular)
        Me.btnUG4.ForeColor = System.Drawing.Color.White
        Me.btnUG4.Icon = Nothing
        Me.btnUG4.IconDisabled = Nothing
        Me.btnUG4.ImageDisabled = CType(resources.GetObject("btnUG4.ImageDisabled"), System.Drawing.Image)
        Me.btnUG4.ImageEnabledOFF = CType(resources.GetObject("btnUG4.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnUG4.ImageEnabledON = CType(resources.GetObject("btnUG4.ImageEnabledON"), System.Drawing.Image)
        Me.btnUG4.Location = New System.Drawing.Point(366, 24)
        Me.btnUG4.Name = "btnUG4"
        Me.btnUG4.RefreshWindow = Nothing
        Me.btnUG4.Size = New System.Drawing.Size(40, 30)
        Me.btnUG4.StopChangeEvent = True
        Me.btnUG4.TabIndex = 22
        Me.btnUG4.Tag = "4"
        Me.btnUG4.Text = "UG4"
        Me.btnUG4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnUG4.TextIdent = ""
        Me.btnUG4.TransparentBackground = False
        Me.btnUG4.UnitNo = -1
        '
        'btnUG3
        '
        Me.btnUG3.BorderColor = System.Drawing.Color.Empty
        Me.btnUG3.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMALBUTTON
        Me.btnUG3.DataIdent = ""
        Me.btnUG3.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnUG3.DropDownMenu = Nothing
        Me.btnUG3.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.0!, System.Drawing.FontStyle.Regular)
        Me.btnUG3.ForeColor = System.Drawing.Color.White
        Me.btnUG3.Icon = Nothing
        Me.btnUG3.IconDisabled = Nothing
        Me.btnUG3.ImageDisabled = CType(resources.GetObject("btnUG3.ImageDisabled"), System.Drawing.Image)
        Me.btnUG3.ImageEnabledOFF = CType(resources.GetObject("btnUG3.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnUG3.ImageEnabledON = CType(resources.GetObject("btnUG3.ImageEnabledON"), System.Drawing.Image)
        Me.btnUG3.Location = New System.Drawing.Point(320, 24)
        Me.btnUG3.Name = "btnUG3"
        Me.btnUG3.RefreshWindow = Nothing
        Me.btnUG3.Size = New System.Drawing.Size(40, 30)
        Me.btnUG3.StopChangeEvent = True
        Me.btnUG3.TabIndex = 21
        Me.btnUG3.Tag = "3"
        Me.btnUG3.Text = "UG3"
        Me.btnUG3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnUG3.TextIdent = ""
        Me.btnUG3.TransparentBackground = False
        Me.btnUG3.UnitNo = -1
        '
        'btnUG2
        '
        Me.btnUG2.BorderColor = System.Drawing.Color.Empty
        Me.btnUG2.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMALBUTTON
        Me.btnUG2.DataIdent = ""
        Me.btnUG2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnUG2.DropDownMenu = Nothing
        Me.btnUG2.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.0!, System.Drawing.FontStyle.Regular)
        Me.btnUG2.ForeColor = System.Drawing.Color.White
        Me.btnUG2.Icon = Nothing
        Me.btnUG2.IconDisabled = Nothing
        Me.btnUG2.ImageDisabled = CType(resources.GetObject("btnUG2.ImageDisabled"), System.Drawing.Image)
        Me.btnUG2.ImageEnabledOFF = CType(resources.GetObject("btnUG2.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnUG2.ImageEnabledON = CType(resources.GetObject("btnUG2.ImageEnabledON"), System.Drawing.Image)
        Me.btnUG2.Location = New System.Drawing.Point(274, 24)
        Me.btnUG2.Name = "btnUG2"
        Me.btnUG2.RefreshWindow = Nothing
        Me.btnUG2.Size = New System.Drawing.Size(40, 30)
        Me.btnUG2.StopChangeEvent = True
        Me.btnUG2.TabIndex = 20
        Me.btnUG2.Tag = "2"
        Me.btnUG2.Text = "UG2"
        Me.btnUG2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnUG2.TextIdent = ""
        Me.btnUG2.TransparentBackground = False
        Me.btnUG2.UnitNo = -1
        '
        'btnUG1
        '
        Me.btnUG1.BorderColor = System.Drawing.Color.Empty
        Me.btnUG1.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMALBUTTON
        Me.btnUG1.DataIdent = ""
        Me.btnUG1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnUG1.DropDownMenu = Nothing
        Me.btnUG1.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.0!, System.Drawing.FontStyle.Regular)
        Me.btnUG1.ForeColor = System.Drawing.Color.White
        Me.btnUG1.Icon = Nothing
        Me.btnUG1.IconDisabled = Nothing
        Me.btnUG1.ImageDisabled = CType(resources.GetObject("btnUG1.ImageDisabled"), System.Drawing.Image)
        Me.btnUG1.ImageEnabledOFF = CType(resources.GetObject("btnUG1.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnUG1.ImageEnabledON = CType(resources.GetObject("btnUG1.ImageEnabledON"), System.Drawing.Image)
        Me.btnUG1.Location = New System.Drawing.Point(228, 24)
        Me.btnUG1.Name = "btnUG1"
        Me.btnUG1.RefreshWindow = Nothing
        Me.btnUG1.Size = New System.Drawing.Size(40, 30)
        Me.btnUG1.StopChangeEvent = True
        Me.btnUG1.TabIndex = 19
        Me.btnUG1.Tag = "1"
        Me.btnUG1.Text = "UG1"
        Me.btnUG1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnUG1.TextIdent = ""
        Me.btnUG1.TransparentBackground = False
        Me.btnUG1.UnitNo = -1
        '
        'btnUG0
        '
        Me.btnUG0.BorderColor = System.Drawing.Color.Empty
        Me.btnUG0.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMALBUTTON
        Me.btnUG0.DataIdent = ""
        Me.btnUG0.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnUG0.DropDownMenu = Nothing
        Me.btnUG0.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.0!, System.Drawing.FontStyle.Regular)
        Me.btnUG0.ForeColor = System.Drawing.Color.White
        Me.btnUG0.Icon = Nothing
        Me.btnUG0.IconDisabled = Nothing
        Me.btnUG0.ImageDisabled = CType(resources.GetObject("btnUG0.ImageDisabled"), System.Drawing.Image)
        Me.btnUG0.ImageEnabledOFF = CType(resources.GetObject("btnUG0.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnUG0.ImageEnabledON = CType(resources.GetObject("btnUG0.ImageEnabledON"), System.Drawing.Image)
        Me.btnUG0.Location = New System.Drawing.Point(182, 24)
        Me.btnUG0.Name = "btnUG0"
        Me.btnUG0.RefreshWindow = Nothing
        Me.btnUG0.Size = New System.Drawing.Size(40, 30)
        Me.btnUG0.StopChangeEvent = True
        Me.btnUG0.TabIndex = 18
        Me.btnUG0.Tag = "0"
        Me.btnUG0.Text = "UG0"
        Me.btnUG0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnUG0.TextIdent = ""
        Me.btnUG0.TransparentBackground = False
        Me.btnUG0.UnitNo = -1
        '
        'lblFilterGroup
        '
        Me.lblFilterGroup.DataIdent = ""
        Me.lblFilterGroup.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblFilterGroup.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblFilterGroup.Location = New System.Drawing.Point(7, 33)
        Me.lblFilterGroup.Name = "lblFilterGroup"
        Me.lblFilterGroup.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblFilterGroup.RefreshWindow = Nothing
        Me.lblFilterGroup.Size = New System.Drawing.Size(102, 19)
        Me.lblFilterGroup.StopChangeEvent = True
        Me.lblFilterGroup.TabIndex = 6
        Me.lblFilterGroup.Text = "表示グループ："
        Me.lblFilterGroup.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblFilterGroup.TextIdent = "GroupFilter"
        Me.lblFilterGroup.TransparentBackground = True
        Me.lblFilterGroup.UnitNo = -1
        '
        'btnDeleteUser
        '
        Me.btnDeleteUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteUser.BorderColor = System.Drawing.Color.Empty
        Me.btnDeleteUser.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMALBUTTON
        Me.btnDeleteUser.DataIdent = ""
        Me.btnDeleteUser.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnDeleteUser.DropDownMenu = Nothing
        Me.btnDeleteUser.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnDeleteUser.Icon = Nothing
        Me.btnDeleteUser.IconDisabled = Nothing
        Me.btnDeleteUser.ImageDisabled = Nothing
        Me.btnDeleteUser.ImageEnabledOFF = Nothing
        Me.btnDeleteUser.ImageEnabledON = Nothing
        Me.btnDeleteUser.Location = New System.Drawing.Point(474, 571)
        Me.btnDeleteUser.Name = "btnDeleteUser"
        Me.btnDeleteUser.RefreshWindow = Nothing
        Me.btnDeleteUser.Size = New System.Drawing.Size(130, 30)
        Me.btnDeleteUser.StopChangeEvent = True
        Me.btnDeleteUser.TabIndex = 3
        Me.btnDeleteUser.Text = "ユーザー削除"
        Me.btnDeleteUser.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDeleteUser.TextIdent = "DeleteUser"
        Me.btnDeleteUser.TransparentBackground = True
        Me.btnDeleteUser.UnitNo = -1
        '
        'btnChangeUserSetting
        '
        Me.btnChangeUserSetting.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChangeUserSetting.BorderColor = System.Drawing.Color.Empty
        Me.btnChangeUserSetting.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMALBUTTON
        Me.btnChangeUserSetting.DataIdent = ""
        Me.btnChangeUserSetting.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnChangeUserSetting.DropDownMenu = Nothing
        Me.btnChangeUserSetting.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnChangeUserSetting.Icon = Nothing
        Me.btnChangeUserSetting.IconDisabled = Nothing
        Me.btnChangeUserSetting.ImageDisabled = Nothing
        Me.btnChangeUserSetting.ImageEnabledOFF = Nothing
        Me.btnChangeUserSetting.ImageEnabledON = Nothing
        Me.btnChangeUserSetting.Location = New System.Drawing.Point(338, 571)
        Me.btnChangeUserSetting.Name = "btnChangeUserSetting"
        Me.btnChangeUserSetting.RefreshWindow = Nothing
        Me.btnChangeUserSetting.Size = New System.Drawing.Size(130, 30)
        Me.btnChangeUserSetting.StopChangeEvent = True
        Me.btnChangeUserSetting.TabIndex = 2
        Me.btnChangeUserSetting.Text = "ユーザー設定変更"
        Me.btnChangeUserSetting.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnChangeUserSetting.TextIdent = "UserSetting"
        Me.btnChangeUserSetting.TransparentBackground = True
        Me.btnChangeUserSetting.UnitNo = -1
        '
        'btnAddUser
        '
        Me.btnAddUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddUser.BorderColor = System.Drawing.Color.Empty
        Me.btnAddUser.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMALBUTTON
        Me.btnAddUser.DataIdent = ""
        Me.btnAddUser.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnAddUser.DropDownMenu = Nothing
        Me.btnAddUser.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnAddUser.Icon = Nothing
        Me.btnAddUser.IconDisabled = Nothing
        Me.btnAddUser.ImageDisabled = Nothing
        Me.btnAddUser.ImageEnabledOFF = Nothing
        Me.btnAddUser.ImageEnabledON = Nothing
        Me.btnAddUser.Location = New System.Drawing.Point(202, 571)
        Me.btnAddUser.Name = "btnAddUser"
        Me.btnAddUser.RefreshWindow = Nothing
        Me.btnAddUser.Size = New System.Drawing.Size(130, 30)
        Me.btnAddUser.StopChangeEvent = True
        Me.btnAddUser.TabIndex = 1
        Me.btnAddUser.Text = "ユーザー追加"
        Me.btnAddUser.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAddUser.TextIdent = "AddUser"
        Me.btnAddUser.TransparentBackground = True
        Me.btnAddUser.UnitNo = -1
        '
        'lvUserAccount
        '
        Me.lvUserAccount.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvUserAccount.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lvUserAccount.FullRowSelect = True
        Me.lvUserAccount.Location = New System.Drawing.Point(20, 65)
        Me.lvUserAccount.Name = "lvUserAccount"
        Me.lvUserAccount.Size = New System.Drawing.Size(584, 500)
        Me.lvUserAccount.TabIndex = 0
        Me.lvUserAccount.View = System.Windows.Forms.View.Details
        '
        'TabLayoutLimitation
        '
        Me.TabLayoutLimitation.Controls.Add(Me.grpLayoutLimitation)
        Me.TabLayoutLimitation.Location = New System.Drawing.Point(4, 23)
        Me.TabLayoutLimitation.Name = "TabLayoutLimitation"
        Me.TabLayoutLimitation.Size = New System.Drawing.Size(1028, 642)
        Me.TabLayoutLimitation.Text = "レイアウト制限"
        '
        'grpLayoutLimitation
        '
        Me.grpLayoutLimitation.Controls.Add(Me.pnlLayoutListHeader)
        Me.grpLayoutLimitation.Controls.Add(Me.pnlLayoutList)
        Me.grpLayoutLimitation.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpLayoutLimitation.FrameWidth = 2
        Me.grpLayoutLimitation.Location = New System.Drawing.Point(11, 15)
        Me.grpLayoutLimitation.Name = "grpLayoutLimitation"
        Me.grpLayoutLimitation.Size = New System.Drawing.Size(820, 613)
        Me.grpLayoutLimitation.TextIdent = "LayoutLimitation"
        Me.grpLayoutLimitation.TitleColor = System.Drawing.Color.Black
        Me.grpLayoutLimitation.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpLayoutLimitation.TitleText = "レイアウト制限"
        Me.grpLayoutLimitation.TransparentBackground = False
        '
        'pnlLayoutListHeader
        '
        Me.pnlLayoutListHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLayoutListHeader.BorderColor = System.Drawing.Color.Empty
        Me.pnlLayoutListHeader.Controls.Add(Me.lblLayoutUG7)
        Me.pnlLayoutListHeader.Controls.Add(Me.lblLayoutUG4)
        Me.pnlLayoutListHeader.Controls.Add(Me.lblLayoutUG2)
        Me.pnlLayoutListHeader.Controls.Add(Me.lblLayoutUG6)
        Me.pnlLayoutListHeader.Controls.Add(Me.lblLayoutUG1)
        Me.pnlLayoutListHeader.Controls.Add(Me.lblLayoutUG3)
        Me.pnlLayoutListHeader.Controls.Add(Me.lblLayoutUG0)
        Me.pnlLayoutListHeader.Controls.Add(Me.lblLayoutUG5)
        Me.pnlLayoutListHeader.ImageDrawMode = FZ_CustomControl.DrawMode.IMAGE
        Me.pnlLayoutListHeader.Location = New System.Drawing.Point(3, 21)
        Me.pnlLayoutListHeader.Name = "pnlLayoutListHeader"
        Me.pnlLayoutListHeader.PanelImage = Nothing
        Me.pnlLayoutListHeader.Size = New System.Drawing.Size(814, 22)
        Me.pnlLayoutListHeader.TransparentBackground = True
        '
        'lblLayoutUG7
        '
        Me.lblLayoutUG7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLayoutUG7.DataIdent = ""
        Me.lblLayoutUG7.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblLayoutUG7.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblLayoutUG7.Location = New System.Drawing.Point(758, 3)
        Me.lblLayoutUG7.Name = "lblLayoutUG7"
        Me.lblLayoutUG7.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblLayoutUG7.RefreshWindow = Nothing
        Me.lblLayoutUG7.Size = New System.Drawing.Size(31, 21)
        Me.lblLayoutUG7.StopChangeEvent = True
        Me.lblLayoutUG7.TabIndex = 200
        Me.lblLayoutUG7.Text = "UG7"
        Me.lblLayoutUG7.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblLayoutUG7.TextIdent = ""
        Me.lblLayoutUG7.TransparentBackground = True
        Me.lblLayoutUG7.UnitNo = -1
        '
        'lblLayoutUG4
        '
        Me.lblLayoutUG4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLayoutUG4.DataIdent = ""
        Me.lblLayoutUG4.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblLayoutUG4.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblLayoutUG4.Location = New System.Drawing.Point(593, 3)
        Me.lblLayoutUG4.Name = "lblLayoutUG4"
        Me.lblLayoutUG4.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblLayoutUG4.RefreshWindow = Nothing
        Me.lblLayoutUG4.Size = New System.Drawing.Size(31, 21)
        Me.lblLayoutUG4.StopChangeEvent = True
        Me.lblLayoutUG4.TabIndex = 197
        Me.lblLayoutUG4.Text = "UG4"
        Me.lblLayoutUG4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblLayoutUG4.TextIdent = ""
        Me.lblLayoutUG4.TransparentBackground = True
        Me.lblLayoutUG4.UnitNo = -1
        '
        'lblLayoutUG2
        '
        Me.lblLayoutUG2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLayoutUG2.DataIdent = ""
        Me.lblLayoutUG2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblLayoutUG2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblLayoutUG2.Location = New System.Drawing.Point(483, 3)
        Me.lblLayoutUG2.Name = "lblLayoutUG2"
        Me.lblLayoutUG2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblLayoutUG2.RefreshWindow = Nothing
        Me.lblLayoutUG2.Size = New System.Drawing.Size(31, 21)
        Me.lblLayoutUG2.StopChangeEvent = True
        Me.lblLayoutUG2.TabIndex = 195
        Me.lblLayoutUG2.Text = "UG2"
        Me.lblLayoutUG2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblLayoutUG2.TextIdent = ""
        Me.lblLayoutUG2.TransparentBackground = True
        Me.lblLayoutUG2.UnitNo = -1
        '
        'lblLayoutUG6
        '
        Me.lblLayoutUG6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLayoutUG6.DataIdent = ""
        Me.lblLayoutUG6.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblLayoutUG6.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblLayoutUG6.Location = New System.Drawing.Point(703, 3)
        Me.lblLayoutUG6.Name = "lblLayoutUG6"
        Me.lblLayoutUG6.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblLayoutUG6.RefreshWindow = Nothing
        Me.lblLayoutUG6.Size = New System.Drawing.Size(31, 21)
        Me.lblLayoutUG6.StopChangeEvent = True
        Me.lblLayoutUG6.TabIndex = 199
        Me.lblLayoutUG6.Text = "UG6"
        Me.lblLayoutUG6.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblLayoutUG6.TextIdent = ""
        Me.lblLayoutUG6.TransparentBackground = True
        Me.lblLayoutUG6.UnitNo = -1
        '
        'lblLayoutUG1
        '
        Me.lblLayoutUG1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLayoutUG1.DataIdent = ""
        Me.lblLayoutUG1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblLayoutUG1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblLayoutUG1.Location = New System.Drawing.Point(428, 3)
        Me.lblLayoutUG1.Name = "lblLayoutUG1"
        Me.lblLayoutUG1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblLayoutUG1.RefreshWindow = Nothing
        Me.lblLayoutUG1.Size = New System.Drawing.Size(31, 21)
        Me.lblLayoutUG1.StopChangeEvent = True
        Me.lblLayoutUG1.TabIndex = 194
        Me.lblLayoutUG1.Text = "UG1"
        Me.lblLayoutUG1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblLayoutUG1.TextIdent = ""
        Me.lblLayoutUG1.TransparentBackground = True
        Me.lblLayoutUG1.UnitNo = -1
        '
        'lblLayoutUG3
        '
        Me.lblLayoutUG3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLayoutUG3.DataIdent = ""
        Me.lblLayoutUG3.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblLayoutUG3.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblLayoutUG3.Location = New System.Drawing.Point(538, 3)
        Me.lblLayoutUG3.Name = "lblLayoutUG3"
        Me.lblLayoutUG3.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblLayoutUG3.RefreshWindow = Nothing
        Me.lblLayoutUG3.Size = New System.Drawing.Size(31, 21)
        Me.lblLayoutUG3.StopChangeEvent = True
        Me.lblLayoutUG3.TabIndex = 196
        Me.lblLayoutUG3.Text = "UG3"
        Me.lblLayoutUG3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblLayoutUG3.TextIdent = ""
        Me.lblLayoutUG3.TransparentBackground = True
        Me.lblLayoutUG3.UnitNo = -1
        '
        'lblLayoutUG0
        '
        Me.lblLayoutUG0.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLayoutUG0.DataIdent = ""
        Me.lblLayoutUG0.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblLayoutUG0.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblLayoutUG0.Location = New System.Drawing.Point(373, 3)
        Me.lblLayoutUG0.Name = "lblLayoutUG0"
        Me.lblLayoutUG0.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblLayoutUG0.RefreshWindow = Nothing
        Me.lblLayoutUG0.Size = New System.Drawing.Size(31, 21)
        Me.lblLayoutUG0.StopChangeEvent = True
        Me.lblLayoutUG0.TabIndex = 193
        Me.lblLayoutUG0.Text = "UG0"
        Me.lblLayoutUG0.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblLayoutUG0.TextIdent = ""
        Me.lblLayoutUG0.TransparentBackground = True
        Me.lblLayoutUG0.UnitNo = -1
        '
        'lblLayoutUG5
        '
        Me.lblLayoutUG5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLayoutUG5.DataIdent = ""
        Me.lblLayoutUG5.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblLayoutUG5.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblLayoutUG5.Location = New System.Drawing.Point(648, 3)
        Me.lblLayoutUG5.Name = "lblLayoutUG5"
        Me.lblLayoutUG5.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblLayoutUG5.RefreshWindow = Nothing
        Me.lblLayoutUG5.Size = New System.Drawing.Size(31, 21)
        Me.lblLayoutUG5.StopChangeEvent = True
        Me.lblLayoutUG5.TabIndex = 198
        Me.lblLayoutUG5.Text = "UG5"
        Me.lblLayoutUG5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblLayoutUG5.TextIdent = ""
        Me.lblLayoutUG5.TransparentBackground = True
        Me.lblLayoutUG5.UnitNo = -1
        '
        'pnlLayoutList
        '
        Me.pnlLayoutList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLayoutList.AutoScrollMargin = New System.Drawing.Size(0, 20)
        Me.pnlLayoutList.BorderColor = System.Drawing.Color.Empty
        Me.pnlLayoutList.ImageDrawMode = FZ_CustomControl.DrawMode.IMAGE
        Me.pnlLayoutList.Location = New System.Drawing.Point(3, 42)
        Me.pnlLayoutList.Name = "pnlLayoutList"
        Me.pnlLayoutList.PanelImage = Nothing
        Me.pnlLayoutList.Size = New System.Drawing.Size(814, 568)
        Me.pnlLayoutList.TransparentBackground = True
        '
        'TabOperationLimitation
        '
        Me.TabOperationLimitation.AutoScroll = True
        Me.TabOperationLimitation.Controls.Add(Me.grpOperationLimitation)
        Me.TabOperationLimitation.Location = New System.Drawing.Point(4, 23)
        Me.TabOperationLimitation.Name = "TabOperationLimitation"
        Me.TabOperationLimitation.Size = New System.Drawing.Size(1028, 642)
        Me.TabOperationLimitation.Text = "操作制限"
        '
        'grpOperationLimitation
        '
        Me.grpOperationLimitation.Controls.Add(Me.pnlAccessControlListHeader)
        Me.grpOperationLimitation.Controls.Add(Me.pnlAccessControlList)
        Me.grpOperationLimitation.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpOperationLimitation.FrameWidth = 2
        Me.grpOperationLimitation.Location = New System.Drawing.Point(11, 15)
        Me.grpOperationLimitation.Name = "grpOperationLimitation"
        Me.grpOperationLimitation.Size = New System.Drawing.Size(820, 613)
        Me.grpOperationLimitation.TextIdent = "OperationLimitation"
        Me.grpOperationLimitation.TitleColor = System.Drawing.Color.Black
        Me.grpOperationLimitation.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpOperationLimitation.TitleText = "操作制限"
        Me.grpOperationLimitation.TransparentBackground = False
        '
        'pnlAccessControlListHeader
        '
        Me.pnlAccessControlListHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlAccessControlListHeader.BorderColor = System.Drawing.Color.Empty
        Me.pnlAccessControlListHeader.Controls.Add(Me.lblAccessControlUG7)
        Me.pnlAccessControlListHeader.Controls.Add(Me.lblAccessControlUG4)
        Me.pnlAccessControlListHeader.Controls.Add(Me.lblAccessControlUG2)
        Me.pnlAccessControlListHeader.Controls.Add(Me.lblAccessControlUG6)
        Me.pnlAccessControlListHeader.Controls.Add(Me.lblAccessControlUG1)
        Me.pnlAccessControlListHeader.Controls.Add(Me.lblAccessControlUG3)
        Me.pnlAccessControlListHeader.Controls.Add(Me.lblAccessControlUG0)
        Me.pnlAccessControlListHeader.Controls.Add(Me.lblAccessControlUG5)
        Me.pnlAccessControlListHeader.ImageDrawMode = FZ_CustomControl.DrawMode.IMAGE
        Me.pnlAccessControlListHeader.Location = New System.Drawing.Point(3, 21)
        Me.pnlAccessControlListHeader.Name = "pnlAccessControlListHeader"
        Me.pnlAccessControlListHeader.PanelImage = Nothing
        Me.pnlAccessControlListHeader.Size = New System.Drawing.Size(814, 22)
        Me.pnlAccessControlListHeader.TransparentBackground = True
        '
        'lblAccessControlUG7
        '
        Me.lblAccessControlUG7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccessControlUG7.DataIdent = ""
        Me.lblAccessControlUG7.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblAccessControlUG7.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblAccessControlUG7.Location = New System.Drawing.Point(758, 3)
        Me.lblAccessControlUG7.Name = "lblAccessControlUG7"
        Me.lblAccessControlUG7.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAccessControlUG7.RefreshWindow = Nothing
        Me.lblAccessControlUG7.Size = New System.Drawing.Size(31, 21)
        Me.lblAccessControlUG7.StopChangeEvent = True
        Me.lblAccessControlUG7.TabIndex = 200
        Me.lblAccessControlUG7.Text = "UG7"
        Me.lblAccessControlUG7.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAccessControlUG7.TextIdent = ""
        Me.lblAccessControlUG7.TransparentBackground = True
        Me.lblAccessControlUG7.UnitNo = -1
        '
        'lblAccessControlUG4
        '
        Me.lblAccessControlUG4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccessControlUG4.DataIdent = ""
        Me.lblAccessControlUG4.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblAccessControlUG4.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblAccessControlUG4.Location = New System.Drawing.Point(593, 3)
        Me.lblAccessControlUG4.Name = "lblAccessControlUG4"
        Me.lblAccessControlUG4.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAccessControlUG4.RefreshWindow = Nothing
        Me.lblAccessControlUG4.Size = New System.Drawing.Size(31, 21)
        Me.lblAccessControlUG4.StopChangeEvent = True
        Me.lblAccessControlUG4.TabIndex = 197
        Me.lblAccessControlUG4.Text = "UG4"
        Me.lblAccessControlUG4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAccessControlUG4.TextIdent = ""
        Me.lblAccessControlUG4.TransparentBackground = True
        Me.lblAccessControlUG4.UnitNo = -1
        '
        'lblAccessControlUG2
        '
        Me.lblAccessControlUG2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccessControlUG2.DataIdent = ""
        Me.lblAccessControlUG2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblAccessControlUG2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblAccessControlUG2.Location = New System.Drawing.Point(483, 3)
        Me.lblAccessControlUG2.Name = "lblAccessControlUG2"
        Me.lblAccessControlUG2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAccessControlUG2.RefreshWindow = Nothing
        Me.lblAccessControlUG2.Size = New System.Drawing.Size(31, 21)
        Me.lblAccessControlUG2.StopChangeEvent = True
        Me.lblAccessControlUG2.TabIndex = 195
        Me.lblAccessControlUG2.Text = "UG2"
        Me.lblAccessControlUG2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAccessControlUG2.TextIdent = ""
        Me.lblAccessControlUG2.TransparentBackground = True
        Me.lblAccessControlUG2.UnitNo = -1
        '
        'lblAccessControlUG6
        '
        Me.lblAccessControlUG6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccessControlUG6.DataIdent = ""
        Me.lblAccessControlUG6.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblAccessControlUG6.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblAccessControlUG6.Location = New System.Drawing.Point(703, 3)
        Me.lblAccessControlUG6.Name = "lblAccessControlUG6"
        Me.lblAccessControlUG6.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAccessControlUG6.RefreshWindow = Nothing
        Me.lblAccessControlUG6.Size = New System.Drawing.Size(31, 21)
        Me.lblAccessControlUG6.StopChangeEvent = True
        Me.lblAccessControlUG6.TabIndex = 199
        Me.lblAccessControlUG6.Text = "UG6"
        Me.lblAccessControlUG6.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAccessControlUG6.TextIdent = ""
        Me.lblAccessControlUG6.TransparentBackground = True
        Me.lblAccessControlUG6.UnitNo = -1
        '
        'lblAccessControlUG1
        '
        Me.lblAccessControlUG1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccessControlUG1.DataIdent = ""
        Me.lblAccessControlUG1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblAccessControlUG1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblAccessControlUG1.Location = New System.Drawing.Point(428, 3)
        Me.lblAccessControlUG1.Name = "lblAccessControlUG1"
        Me.lblAccessControlUG1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAccessControlUG1.RefreshWindow = Nothing
        Me.lblAccessControlUG1.Size = New System.Drawing.Size(31, 21)
        Me.lblAccessControlUG1.StopChangeEvent = True
        Me.lblAccessControlUG1.TabIndex = 194
        Me.lblAccessControlUG1.Text = "UG1"
        Me.lblAccessControlUG1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAccessControlUG1.TextIdent = ""
        Me.lblAccessControlUG1.TransparentBackground = True
        Me.lblAccessControlUG1.UnitNo = -1
        '
        'lblAccessControlUG3
        '
        Me.lblAccessControlUG3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccessControlUG3.DataIdent = ""
        Me.lblAccessControlUG3.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblAccessControlUG3.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblAccessControlUG3.Location = New System.Drawing.Point(538, 3)
        Me.lblAccessControlUG3.Name = "lblAccessControlUG3"
        Me.lblAccessControlUG3.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAccessControlUG3.RefreshWindow = Nothing
        Me.lblAccessControlUG3.Size = New System.Drawing.Size(31, 21)
        Me.lblAccessControlUG3.StopChangeEvent = True
        Me.lblAccessControlUG3.TabIndex = 196
        Me.lblAccessControlUG3.Text = "UG3"
        Me.lblAccessControlUG3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAccessControlUG3.TextIdent = ""
        Me.lblAccessControlUG3.TransparentBackground = True
        Me.lblAccessControlUG3.UnitNo = -1
        '
        'lblAccessControlUG0
        '
        Me.lblAccessControlUG0.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccessControlUG0.DataIdent = ""
        Me.lblAccessControlUG0.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblAccessControlUG0.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblAccessControlUG0.Location = New System.Drawing.Point(373, 3)
        Me.lblAccessControlUG0.Name = "lblAccessControlUG0"
        Me.lblAccessControlUG0.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAccessControlUG0.RefreshWindow = Nothing
        Me.lblAccessControlUG0.Size = New System.Drawing.Size(31, 21)
        Me.lblAccessControlUG0.StopChangeEvent = True
        Me.lblAccessControlUG0.TabIndex = 193
        Me.lblAccessControlUG0.Text = "UG0"
        Me.lblAccessControlUG0.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAccessControlUG0.TextIdent = ""
        Me.lblAccessControlUG0.TransparentBackground = True
        Me.lblAccessControlUG0.UnitNo = -1
        '
        'lblAccessControlUG5
        '
        Me.lblAccessControlUG5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAccessControlUG5.DataIdent = ""
        Me.lblAccessControlUG5.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblAccessControlUG5.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblAccessControlUG5.Location = New System.Drawing.Point(648, 3)
        Me.lblAccessControlUG5.Name = "lblAccessControlUG5"
        Me.lblAccessControlUG5.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAccessControlUG5.RefreshWindow = Nothing
        Me.lblAccessControlUG5.Size = New System.Drawing.Size(31, 21)
        Me.lblAccessControlUG5.StopChangeEvent = True
        Me.lblAccessControlUG5.TabIndex = 198
        Me.lblAccessControlUG5.Text = "UG5"
        Me.lblAccessControlUG5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAccessControlUG5.TextIdent = ""
        Me.lblAccessControlUG5.TransparentBackground = True
        Me.lblAccessControlUG5.UnitNo = -1
        '
        'pnlAccessControlList
        '
        Me.pnlAccessControlList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlAccessControlList.AutoScrollMargin = New System.Drawing.Size(0, 20)
        Me.pnlAccessControlList.BorderColor = System.Drawing.Color.Empty
        Me.pnlAccessControlList.ImageDrawMode = FZ_CustomControl.DrawMode.IMAGE
        Me.pnlAccessControlList.Location = New System.Drawing.Point(3, 42)
        Me.pnlAccessControlList.Name = "pnlAccessControlList"
        Me.pnlAccessControlList.PanelImage = Nothing
        Me.pnlAccessControlList.Size = New System.Drawing.Size(814, 568)
        Me.pnlAccessControlList.TransparentBackground = True
        '
        'TabSettingData
        '
        Me.TabSettingData.Controls.Add(Me.grpSecurityConvert)
        Me.TabSettingData.Controls.Add(Me.grpDeleteSettingFile)
        Me.TabSettingData.Controls.Add(Me.grpLoadFromFile)
        Me.TabSettingData.Controls.Add(Me.grpSaveToFile)
        Me.TabSettingData.Location = New System.Drawing.Point(4, 23)
        Me.TabSettingData.Name = "TabSettingData"
        Me.TabSettingData.Size = New System.Drawing.Size(1028, 642)
        Me.TabSettingData.Text = "設定データ"
        '
        'grpSecurityConvert
        '
        Me.grpSecurityConvert.Controls.Add(Me.lblConvertWarningMessage)
        Me.grpSecurityConvert.Controls.Add(Me.btnConvert)
        Me.grpSecurityConvert.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpSecurityConvert.FrameWidth = 2
        Me.grpSecurityConvert.Location = New System.Drawing.Point(11, 383)
        Me.grpSecurityConvert.Name = "grpSecurityConvert"
        Me.grpSecurityConvert.Size = New System.Drawing.Size(623, 86)
        Me.grpSecurityConvert.TextIdent = "SecurityConvert"
        Me.grpSecurityConvert.TitleColor = System.Drawing.Color.Black
        Me.grpSecurityConvert.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpSecurityConvert.TitleText = "旧セキュリティ設定の移行"
        Me.grpSecurityConvert.TransparentBackground = False
        '
        'lblConvertWarningMessage
        '
        Me.lblConvertWarningMessage.DataIdent = ""
        Me.lblConvertWarningMessage.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblConvertWarningMessage.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblConvertWarningMessage.ForeColor = System.Drawing.Color.Red
        Me.lblConvertWarningMessage.Location = New System.Drawing.Point(23, 37)
        Me.lblConvertWarningMessage.Name = "lblConvertWarningMessage"
        Me.lblConvertWarningMessage.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblConvertWarningMessage.RefreshWindow = Nothing
        Me.lblConvertWarningMessage.Size = New System.Drawing.Size(468, 19)
        Me.lblConvertWarningMessage.StopChangeEvent = True
        Me.lblConvertWarningMessage.TabIndex = 30
        Me.lblConvertWarningMessage.Text = "現在のセキュリティ設定に上書きされます。ご注意ください。"
        Me.lblConvertWarningMessage.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblConvertWarningMessage.TextIdent = "ConvertWarningMessage"
        Me.lblConvertWarningMessage.TransparentBackground = True
        Me.lblConvertWarningMessage.UnitNo = -1
        '
        'btnConvert
        '
        Me.btnConvert.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConvert.BorderColor = System.Drawing.Color.Empty
        Me.btnConvert.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMALBUTTON
        Me.btnConvert.DataIdent = ""
        Me.btnConvert.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnConvert.DropDownMenu = Nothing
        Me.btnConvert.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnConvert.Icon = Nothing
        Me.btnConvert.IconDisabled = Nothing
        Me.btnConvert.ImageDisabled = CType(resources.GetObject("btnConvert.ImageDisabled"), System.Drawing.Image)
        Me.btnConvert.ImageEnabledOFF = CType(resources.GetObject("btnConvert.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnConvert.ImageEnabledON = CType(resources.GetObject("btnConvert.ImageEnabledON"), System.Drawing.Image)
        Me.btnConvert.Location = New System.Drawing.Point(513, 26)
        Me.btnConvert.Name = "btnConvert"
        Me.btnConvert.RefreshWindow = Nothing
        Me.btnConvert.Size = New System.Drawing.Size(93, 43)
        Me.btnConvert.StopChangeEvent = True
        Me.btnConvert.TabIndex = 29
        Me.btnConvert.Text = "実行"
        Me.btnConvert.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnConvert.TextIdent = "ConvertExecute"
        Me.btnConvert.TransparentBackground = False
        Me.btnConvert.UnitNo = -1
        '
        'grpDeleteSettingFile
        '
        Me.grpDeleteSettingFile.Controls.Add(Me.lblWarning)
        Me.grpDeleteSettingFile.Controls.Add(Me.btnDelete)
        Me.grpDeleteSettingFile.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpDeleteSettingFile.FrameWidth = 2
        Me.grpDeleteSettingFile.Location = New System.Drawing.Point(11, 291)
        Me.grpDeleteSettingFile.Name = "grpDeleteSettingFile"
        Me.grpDeleteSettingFile.Size = New System.Drawing.Size(623, 86)
        Me.grpDeleteSettingFile.TextIdent = "DeleteSettingData"
        Me.grpDeleteSettingFile.TitleColor = System.Drawing.Color.Black
        Me.grpDeleteSettingFile.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpDeleteSettingFile.TitleText = "設定ファイルの削除"
        Me.grpDeleteSettingFile.TransparentBackground = False
        '
        'lblWarning
        '
        Me.lblWarning.DataIdent = ""
        Me.lblWarning.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblWarning.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblWarning.ForeColor = System.Drawing.Color.Red
        Me.lblWarning.Location = New System.Drawing.Point(23, 37)
        Me.lblWarning.Name = "lblWarning"
        Me.lblWarning.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblWarning.RefreshWindow = Nothing
        Me.lblWarning.Size = New System.Drawing.Size(468, 19)
        Me.lblWarning.StopChangeEvent = True
        Me.lblWarning.TabIndex = 30
        Me.lblWarning.Text = "現在のセキュリティ設定が全て削除されます。ご注意ください。"
        Me.lblWarning.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblWarning.TextIdent = "DeleteWarningMessage"
        Me.lblWarning.TransparentBackground = True
        Me.lblWarning.UnitNo = -1
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.BorderColor = System.Drawing.Color.Empty
        Me.btnDelete.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMALBUTTON
        Me.btnDelete.DataIdent = ""
        Me.btnDelete.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnDelete.DropDownMenu = Nothing
        Me.btnDelete.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnDelete.Icon = Nothing
        Me.btnDelete.IconDisabled = Nothing
        Me.btnDelete.ImageDisabled = CType(resources.GetObject("btnDelete.ImageDisabled"), System.Drawing.Image)
        Me.btnDelete.ImageEnabledOFF = CType(resources.GetObject("btnDelete.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnDelete.ImageEnabledON = CType(resources.GetObject("btnDelete.ImageEnabledON"), System.Drawing.Image)
        Me.btnDelete.Location = New System.Drawing.Point(513, 26)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.RefreshWindow = Nothing
        Me.btnDelete.Size = New System.Drawing.Size(93, 43)
        Me.btnDelete.StopChangeEvent = True
        Me.btnDelete.TabIndex = 29
        Me.btnDelete.Text = "削除"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDelete.TextIdent = "Delete"
        Me.btnDelete.TransparentBackground = False
        Me.btnDelete.UnitNo = -1
        '
        'grpLoadFromFile
        '
        Me.grpLoadFromFile.Controls.Add(Me.btnLoad)
        Me.grpLoadFromFile.Controls.Add(Me.fldLoadFileName)
        Me.grpLoadFromFile.Controls.Add(Me.lblLoadFileName)
        Me.grpLoadFromFile.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpLoadFromFile.FrameWidth = 2
        Me.grpLoadFromFile.Location = New System.Drawing.Point(11, 153)
        Me.grpLoadFromFile.Name = "grpLoadFromFile"
        Me.grpLoadFromFile.Size = New System.Drawing.Size(623, 132)
        Me.grpLoadFromFile.TextIdent = "LoadFromFile"
        Me.grpLoadFromFile.TitleColor = System.Drawing.Color.Black
        Me.grpLoadFromFile.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpLoadFromFile.TitleText = "ファイルから読込"
        Me.grpLoadFromFile.TransparentBackground = False
        '
        'btnLoad
        '
        Me.btnLoad.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLoad.BorderColor = System.Drawing.Color.Empty
        Me.btnLoad.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMALBUTTON
        Me.btnLoad.DataIdent = ""
        Me.btnLoad.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnLoad.DropDownMenu = Nothing
        Me.btnLoad.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnLoad.Icon = Nothing
        Me.btnLoad.IconDisabled = Nothing
        Me.btnLoad.ImageDisabled = CType(resources.GetObject("btnLoad.ImageDisabled"), System.Drawing.Image)
        Me.btnLoad.ImageEnabledOFF = CType(resources.GetObject("btnLoad.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnLoad.ImageEnabledON = CType(resources.GetObject("btnLoad.ImageEnabledON"), System.Drawing.Image)
        Me.btnLoad.Location = New System.Drawing.Point(513, 72)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.RefreshWindow = Nothing
        Me.btnLoad.Size = New System.Drawing.Size(93, 43)
        Me.btnLoad.StopChangeEvent = True
        Me.btnLoad.TabIndex = 29
        Me.btnLoad.Text = "読込"
        Me.btnLoad.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnLoad.TextIdent = "Load"
        Me.btnLoad.TransparentBackground = False
        Me.btnLoad.UnitNo = -1
        '
        'fldLoadFileName
        '
        Me.fldLoadFileName.DataIdent = ""
        Me.fldLoadFileName.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.fldLoadFileName.ExSupportFolder = New String() {"RAMDisk"}
        Me.fldLoadFileName.FileName = "?"
        Me.fldLoadFileName.Filter = "セキュリティ設定ファイル|*.dat|全てのファイル|*.*"
        Me.fldLoadFileName.FilterIndex = 0
        Me.fldLoadFileName.IsImage = True
        Me.fldLoadFileName.IsLocalPC = True
        Me.fldLoadFileName.IsMem = True
        Me.fldLoadFileName.IsUSBMemory = True
        Me.fldLoadFileName.Location = New System.Drawing.Point(130, 39)
        Me.fldLoadFileName.ModeOpen = True
        Me.fldLoadFileName.Name = "fldLoadFileName"
        Me.fldLoadFileName.PreviewEnabled = False
        Me.fldLoadFileName.RefreshWindow = Nothing
        Me.fldLoadFileName.RootFolder = "\"
        Me.fldLoadFileName.Size = New System.Drawing.Size(460, 20)
        Me.fldLoadFileName.StopChangeEvent = True
        Me.fldLoadFileName.TabIndex = 1
        Me.fldLoadFileName.TextIdent = ""
        Me.fldLoadFileName.TextIdentFilter = ""
        Me.fldLoadFileName.TransparentBackground = True
        Me.fldLoadFileName.UnitNo = -1
        '
        'lblLoadFileName
        '
        Me.lblLoadFileName.DataIdent = ""
        Me.lblLoadFileName.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblLoadFileName.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblLoadFileName.Location = New System.Drawing.Point(19, 41)
        Me.lblLoadFileName.Name = "lblLoadFileName"
        Me.lblLoadFileName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblLoadFileName.RefreshWindow = Nothing
        Me.lblLoadFileName.Size = New System.Drawing.Size(93, 18)
        Me.lblLoadFileName.StopChangeEvent = True
        Me.lblLoadFileName.TabIndex = 0
        Me.lblLoadFileName.Text = "ファイル名 :"
        Me.lblLoadFileName.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblLoadFileName.TextIdent = "LoadFileName"
        Me.lblLoadFileName.TransparentBackground = True
        Me.lblLoadFileName.UnitNo = -1
        '
        'grpSaveToFile
        '
        Me.grpSaveToFile.Controls.Add(Me.btnSave)
        Me.grpSaveToFile.Controls.Add(Me.fldSaveFileName)
        Me.grpSaveToFile.Controls.Add(Me.lblSaveFileName)
        Me.grpSaveToFile.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpSaveToFile.FrameWidth = 2
        Me.grpSaveToFile.Location = New System.Drawing.Point(11, 15)
        Me.grpSaveToFile.Name = "grpSaveToFile"
        Me.grpSaveToFile.Size = New System.Drawing.Size(623, 132)
        Me.grpSaveToFile.TextIdent = "SaveToFile"
        Me.grpSaveToFile.TitleColor = System.Drawing.Color.Black
        Me.grpSaveToFile.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpSaveToFile.TitleText = "名前を付けて保存"
        Me.grpSaveToFile.TransparentBackground = False
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.BorderColor = System.Drawing.Color.Empty
        Me.btnSave.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMALBUTTON
        Me.btnSave.DataIdent = ""
        Me.btnSave.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnSave.DropDownMenu = Nothing
        Me.btnSave.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnSave.Icon = Nothing
        Me.btnSave.IconDisabled = Nothing
        Me.btnSave.ImageDisabled = CType(resources.GetObject("btnSave.ImageDisabled"), System.Drawing.Image)
        Me.btnSave.ImageEnabledOFF = CType(resources.GetObject("btnSave.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnSave.ImageEnabledON = CType(resources.GetObject("btnSave.ImageEnabledON"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(513, 72)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.RefreshWindow = Nothing
        Me.btnSave.Size = New System.Drawing.Size(93, 43)
        Me.btnSave.StopChangeEvent = True
        Me.btnSave.TabIndex = 29
        Me.btnSave.Text = "保存"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSave.TextIdent = "Save"
        Me.btnSave.TransparentBackground = False
        Me.btnSave.UnitNo = -1
        '
        'fldSaveFileName
        '
        Me.fldSaveFileName.DataIdent = ""
        Me.fldSaveFileName.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.fldSaveFileName.ExSupportFolder = New String() {"RAMDisk"}
        Me.fldSaveFileName.FileName = "?"
        Me.fldSaveFileName.Filter = "セキュリティ設定ファイル|*.dat|全てのファイル|*.*"
        Me.fldSaveFileName.FilterIndex = 0
        Me.fldSaveFileName.IsImage = True
        Me.fldSaveFileName.IsLocalPC = True
        Me.fldSaveFileName.IsMem = True
        Me.fldSaveFileName.IsUSBMemory = True
        Me.fldSaveFileName.Location = New System.Drawing.Point(130, 39)
        Me.fldSaveFileName.ModeOpen = False
        Me.fldSaveFileName.Name = "fldSaveFileName"
        Me.fldSaveFileName.PreviewEnabled = False
        Me.fldSaveFileName.RefreshWindow = Nothing
        Me.fldSaveFileName.RootFolder = "\"
        Me.fldSaveFileName.Size = New System.Drawing.Size(460, 20)
        Me.fldSaveFileName.StopChangeEvent = True
        Me.fldSaveFileName.TabIndex = 1
        Me.fldSaveFileName.TextIdent = ""
        Me.fldSaveFileName.TextIdentFilter = ""
        Me.fldSaveFileName.TransparentBackground = True
        Me.fldSaveFileName.UnitNo = -1
        '
        'lblSaveFileName
        '
        Me.lblSaveFileName.DataIdent = ""
        Me.lblSaveFileName.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblSaveFileName.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblSaveFileName.Location = New System.Drawing.Point(19, 41)
        Me.lblSaveFileName.Name = "lblSaveFileName"
        Me.lblSaveFileName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSaveFileName.RefreshWindow = Nothing
        Me.lblSaveFileName.Size = New System.Drawing.Size(93, 18)
        Me.lblSaveFileName.StopChangeEvent = True
        Me.lblSaveFileName.TabIndex = 0
        Me.lblSaveFileName.Text = "ファイル名 :"
        Me.lblSaveFileName.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSaveFileName.TextIdent = "SaveFileName"
        Me.lblSaveFileName.TransparentBackground = True
        Me.lblSaveFileName.UnitNo = -1
        '
        'tmComfirmDlg
        '
        Me.tmComfirmDlg.Interval = 10
        '
        'TabComplianceMode
        '
        Me.TabComplianceMode.Controls.Add(Me.LabelCurrentComplianceModeTitle)
        Me.TabComplianceMode.Controls.Add(Me.LabelCurrentComplianceMode)
        Me.TabComplianceMode.Controls.Add(Me.ImageButton1)
        Me.TabComplianceMode.Controls.Add(Me.lblAuditTrailModeNotice)
        Me.TabComplianceMode.Location = New System.Drawing.Point(4, 23)
        Me.TabComplianceMode.Name = "TabComplianceMode"
        Me.TabComplianceMode.Size = New System.Drawing.Size(1028, 642)
        Me.TabComplianceMode.Tag = "HIDDEN"
        Me.TabComplianceMode.Text = "TabPage1"
        '
        'LabelCurrentComplianceMode
        '
        Me.LabelCurrentComplianceMode.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelCurrentComplianceMode.Location = New System.Drawing.Point(219, 186)
        Me.LabelCurrentComplianceMode.Name = "LabelCurrentComplianceMode"
        Me.LabelCurrentComplianceMode.Size = New System.Drawing.Size(325, 20)
        Me.LabelCurrentComplianceMode.Text = "Label1"
        '
        'ImageButton1
        '
        Me.ImageButton1.BorderColor = System.Drawing.Color.Empty
        Me.ImageButton1.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMALBUTTON
        Me.ImageButton1.DataIdent = ""
        Me.ImageButton1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.ImageButton1.DropDownMenu = Nothing
        Me.ImageButton1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.ImageButton1.Icon = Nothing
        Me.ImageButton1.IconDisabled = Nothing
        Me.ImageButton1.ImageDisabled = Nothing
        Me.ImageButton1.ImageEnabledOFF = Nothing
        Me.ImageButton1.ImageEnabledON = Nothing
        Me.ImageButton1.Location = New System.Drawing.Point(550, 170)
        Me.ImageButton1.Name = "ImageButton1"
        Me.ImageButton1.RefreshWindow = Nothing
        Me.ImageButton1.Size = New System.Drawing.Size(103, 49)
        Me.ImageButton1.StopChangeEvent = True
        Me.ImageButton1.TabIndex = 2
        Me.ImageButton1.Text = "変更"
        Me.ImageButton1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ImageButton1.TextIdent = ""
        Me.ImageButton1.TransparentBackground = True
        Me.ImageButton1.UnitNo = -1
        '
        'lblAuditTrailModeNotice
        '
        Me.lblAuditTrailModeNotice.DataIdent = ""
        Me.lblAuditTrailModeNotice.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblAuditTrailModeNotice.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblAuditTrailModeNotice.Location = New System.Drawing.Point(20, 30)
        Me.lblAuditTrailModeNotice.Name = "lblAuditTrailModeNotice"
        Me.lblAuditTrailModeNotice.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAuditTrailModeNotice.RefreshWindow = Nothing
        Me.lblAuditTrailModeNotice.Size = New System.Drawing.Size(785, 125)
        Me.lblAuditTrailModeNotice.StopChangeEvent = True
        Me.lblAuditTrailModeNotice.TabIndex = 1
        Me.lblAuditTrailModeNotice.Text = "コンプライアンスに関する設定を選択してください。選択後はコントローラを再起動してください。;次の再起動から、選択した設定値が反映されます。;;設定値を変更すると、コントとローラが初期化されます。;変更前に、現在のデータを外部ストレージにバックアップしてください。"
        Me.lblAuditTrailModeNotice.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAuditTrailModeNotice.TextIdent = ""
        Me.lblAuditTrailModeNotice.TransparentBackground = True
        Me.lblAuditTrailModeNotice.UnitNo = -1
        '
        'btnClose
        '
        Me.btnClose.BorderColor = System.Drawing.Color.Empty
        Me.btnClose.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMALBUTTON
        Me.btnClose.DataIdent = ""
        Me.btnClose.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnClose.DropDownMenu = Nothing
        Me.btnClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnClose.Icon = Nothing
        Me.btnClose.IconDisabled = Nothing
        Me.btnClose.ImageDisabled = CType(resources.GetObject("btnClose.ImageDisabled"), System.Drawing.Image)
        Me.btnClose.ImageEnabledOFF = CType(resources.GetObject("btnClose.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnClose.ImageEnabledON = CType(resources.GetObject("btnClose.ImageEnabledON"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(526, 692)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RefreshWindow = Nothing
        Me.btnClose.Size = New System.Drawing.Size(93, 43)
        Me.btnClose.StopChangeEvent = True
        Me.btnClose.TabIndex = 29
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.TextIdent = "Close"
        Me.btnClose.TransparentBackground = False
        Me.btnClose.UnitNo = -1
        '
        'lstButtonImage
        '
        Me.lstButtonImage.ImageSize = New System.Drawing.Size(40, 40)
        Me.lstButtonImage.Images.Clear()
        Me.lstButtonImage.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.lstButtonImage.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        '
        'TabSwitchButtons1
        '
        Me.TabSwitchButtons1.ButtonImageDisabled = CType(resources.GetObject("TabSwitchButtons1.ButtonImageDisabled"), System.Drawing.Image)
        Me.TabSwitchButtons1.ButtonImageOFF = CType(resources.GetObject("TabSwitchButtons1.ButtonImageOFF"), System.Drawing.Image)
        Me.TabSwitchButtons1.ButtonImageON = CType(resources.GetObject("TabSwitchButtons1.ButtonImageON"), System.Drawing.Image)
        Me.TabSwitchButtons1.ButtonWidth = 120
        Me.TabSwitchButtons1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabSwitchButtons1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular)
        Me.TabSwitchButtons1.Location = New System.Drawing.Point(0, 0)
        Me.TabSwitchButtons1.Name = "TabSwitchButtons1"
        Me.TabSwitchButtons1.Size = New System.Drawing.Size(1022, 40)
        Me.TabSwitchButtons1.TabControl = Nothing
        Me.TabSwitchButtons1.TabIndex = 64
        '
        'LabelCurrentComplianceModeTitle
        '
        Me.LabelCurrentComplianceModeTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelCurrentComplianceModeTitle.Location = New System.Drawing.Point(41, 186)
        Me.LabelCurrentComplianceModeTitle.Name = "LabelCurrentComplianceModeTitle"
        Me.LabelCurrentComplianceModeTitle.Size = New System.Drawing.Size(172, 20)
        Me.LabelCurrentComplianceModeTitle.Text = "Label1"
        '
        'SecuritySettingForm2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1022, 743)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TabSwitchButtons1)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SecuritySettingForm2"
        Me.Text = "SecuritySettingForm"
        Me.TabControl1.ResumeLayout(False)
        Me.TabAccountList.ResumeLayout(False)
        Me.grpNonOperationLogout.ResumeLayout(False)
        Me.grpUserAccount.ResumeLayout(False)
        Me.TabLayoutLimitation.ResumeLayout(False)
        Me.grpLayoutLimitation.ResumeLayout(False)
        Me.pnlLayoutListHeader.ResumeLayout(False)
        Me.TabOperationLimitation.ResumeLayout(False)
        Me.grpOperationLimitation.ResumeLayout(False)
        Me.pnlAccessControlListHeader.ResumeLayout(False)
        Me.TabSettingData.ResumeLayout(False)
        Me.grpSecurityConvert.ResumeLayout(False)
        Me.grpDeleteSettingFile.ResumeLayout(False)
        Me.grpLoadFromFile.ResumeLayout(False)
        Me.grpSaveToFile.ResumeLayout(False)
        Me.TabComplianceMode.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
