<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserSettingForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UserSettingForm))
        Me.btnCancel = New FZ_CustomControl.ImageButton()
        Me.btnOK = New FZ_CustomControl.ImageButton()
        Me.lblUserName = New FZ_CustomControl.LabelEx()
        Me.lblUserGroupId = New FZ_CustomControl.LabelEx()
        Me.lblPassword = New FZ_CustomControl.LabelEx()
        Me.lblConfirmPassword = New FZ_CustomControl.LabelEx()
        Me.skbUserNameText = New FZ_CustomControl.SoftKeyboard2()
        Me.skbPassword = New FZ_CustomControl.SoftKeyboard2()
        Me.skbConfirmPassword = New FZ_CustomControl.SoftKeyboard2()
        Me.cmbUserGroupId = New FZ_CustomControl.ComboBoxEx()
        Me.lblUserNameText = New FZ_CustomControl.LabelEx()
        Me.LabelPasswordPolicyErrror = New FZ_CustomControl.LabelEx()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMAL
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(480, 175)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(93, 43)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 27
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = "Cancel"
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.NORMAL
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
        Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(367, 175)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(93, 43)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 26
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'lblUserName
        '
        Me.lblUserName.DataIdent = ""
        Me.lblUserName.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.lblUserName.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblUserName.Location = New System.Drawing.Point(17, 25)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblUserName.RefreshWindow = Nothing
        Me.lblUserName.Size = New System.Drawing.Size(152, 22)
        Me.lblUserName.StopChangeEvent = True
        Me.lblUserName.TabIndex = 28
        Me.lblUserName.Text = "ユーザー名 :"
        Me.lblUserName.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblUserName.TextIdent = "UserSettingUserName"
        Me.lblUserName.TransparentBackground = True
        Me.lblUserName.UnitNo = -1
        '
        'lblUserGroupId
        '
        Me.lblUserGroupId.DataIdent = ""
        Me.lblUserGroupId.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.lblUserGroupId.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblUserGroupId.Location = New System.Drawing.Point(17, 53)
        Me.lblUserGroupId.Name = "lblUserGroupId"
        Me.lblUserGroupId.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblUserGroupId.RefreshWindow = Nothing
        Me.lblUserGroupId.Size = New System.Drawing.Size(152, 23)
        Me.lblUserGroupId.StopChangeEvent = True
        Me.lblUserGroupId.TabIndex = 29
        Me.lblUserGroupId.Text = "所属ユーザーグループ :"
        Me.lblUserGroupId.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblUserGroupId.TextIdent = "UserSettingGroupId"
        Me.lblUserGroupId.TransparentBackground = True
        Me.lblUserGroupId.UnitNo = -1
        '
        'lblPassword
        '
        Me.lblPassword.DataIdent = ""
        Me.lblPassword.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.lblPassword.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblPassword.Location = New System.Drawing.Point(17, 82)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblPassword.RefreshWindow = Nothing
        Me.lblPassword.Size = New System.Drawing.Size(152, 22)
        Me.lblPassword.StopChangeEvent = True
        Me.lblPassword.TabIndex = 30
        Me.lblPassword.Text = "パスワード :"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPassword.TextIdent = "UserSettingPassword"
        Me.lblPassword.TransparentBackground = True
        Me.lblPassword.UnitNo = -1
        '
        'lblConfirmPassword
        '
        Me.lblConfirmPassword.DataIdent = ""
        Me.lblConfirmPassword.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.lblConfirmPassword.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblConfirmPassword.Location = New System.Drawing.Point(17, 110)
        Me.lblConfirmPassword.Name = "lblConfirmPassword"
        Me.lblConfirmPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblConfirmPassword.RefreshWindow = Nothing
        Me.lblConfirmPassword.Size = New System.Drawing.Size(152, 22)
        Me.lblConfirmPassword.StopChangeEvent = True
        Me.lblConfirmPassword.TabIndex = 31
        Me.lblConfirmPassword.Text = "確認入力 :"
        Me.lblConfirmPassword.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblConfirmPassword.TextIdent = "UserSettingConfirm"
        Me.lblConfirmPassword.TransparentBackground = True
        Me.lblConfirmPassword.UnitNo = -1
        '
        'skbUserNameText
        '
        Me.skbUserNameText.Caption = " "
        Me.skbUserNameText.DataIdent = ""
        Me.skbUserNameText.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.skbUserNameText.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.skbUserNameText.ForFileName = False
        Me.skbUserNameText.JapaneseEnabled = False
        Me.skbUserNameText.Location = New System.Drawing.Point(175, 23)
        Me.skbUserNameText.MaxLength = 20
        Me.skbUserNameText.MinLength = 2
        Me.skbUserNameText.MultiLine = False
        Me.skbUserNameText.Name = "skbUserNameText"
        Me.skbUserNameText.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.skbUserNameText.ReadOnly = False
        Me.skbUserNameText.RefreshWindow = Nothing
        Me.skbUserNameText.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.skbUserNameText.Size = New System.Drawing.Size(398, 20)
        Me.skbUserNameText.StopChangeEvent = True
        Me.skbUserNameText.TabIndex = 0
        Me.skbUserNameText.TabStop = True
        Me.skbUserNameText.Text = "SoftKeyboard1"
        Me.skbUserNameText.TextIdent = ""
        Me.skbUserNameText.TextIdentCaption = "UserSettingUserName"
        Me.skbUserNameText.TextString = ""
        Me.skbUserNameText.TransparentBackground = True
        Me.skbUserNameText.UnitNo = -1
        Me.skbUserNameText.WordWrap = True
        '
        'skbPassword
        '
        Me.skbPassword.Caption = " "
        Me.skbPassword.DataIdent = ""
        Me.skbPassword.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.skbPassword.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.skbPassword.ForFileName = False
        Me.skbPassword.JapaneseEnabled = False
        Me.skbPassword.Location = New System.Drawing.Point(175, 80)
        Me.skbPassword.MaxLength = 255
        Me.skbPassword.MinLength = 0
        Me.skbPassword.MultiLine = False
        Me.skbPassword.Name = "skbPassword"
        Me.skbPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.skbPassword.ReadOnly = False
        Me.skbPassword.RefreshWindow = Nothing
        Me.skbPassword.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.skbPassword.Size = New System.Drawing.Size(398, 20)
        Me.skbPassword.StopChangeEvent = True
        Me.skbPassword.TabIndex = 2
        Me.skbPassword.TabStop = True
        Me.skbPassword.Text = "SoftKeyboard2"
        Me.skbPassword.TextIdent = ""
        Me.skbPassword.TextIdentCaption = "UserSettingPassword"
        Me.skbPassword.TextString = ""
        Me.skbPassword.TransparentBackground = True
        Me.skbPassword.UnitNo = -1
        Me.skbPassword.WordWrap = True
        '
        'skbConfirmPassword
        '
        Me.skbConfirmPassword.Caption = " "
        Me.skbConfirmPassword.DataIdent = ""
        Me.skbConfirmPassword.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.skbConfirmPassword.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.skbConfirmPassword.ForFileName = False
        Me.skbConfirmPassword.JapaneseEnabled = False
        Me.skbConfirmPassword.Location = New System.Drawing.Point(175, 108)
        Me.skbConfirmPassword.MaxLength = 255
        Me.skbConfirmPassword.MinLength = 0
        Me.skbConfirmPassword.MultiLine = False
        Me.skbConfirmPassword.Name = "skbConfirmPassword"
        Me.skbConfirmPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.skbConfirmPassword.ReadOnly = False
        Me.skbConfirmPassword.RefreshWindow = Nothing
        Me.skbConfirmPassword.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.skbConfirmPassword.Size = New System.Drawing.Size(398, 20)
        Me.skbConfirmPassword.StopChangeEvent = True
        Me.skbConfirmPassword.TabIndex = 3
        Me.skbConfirmPassword.TabStop = True
        Me.skbConfirmPassword.Text = "SoftKeyboard3"
        Me.skbConfirmPassword.TextIdent = ""
        Me.skbConfirmPassword.TextIdentCaption = "UserSettingConfirm"
        Me.skbConfirmPassword.TextString = ""
        Me.skbConfirmPassword.TransparentBackground = True
        Me.skbConfirmPassword.UnitNo = -1
        Me.skbConfirmPassword.WordWrap = True
        '
        'cmbUserGroupId
        '
        Me.cmbUserGroupId.DataIdent = ""
        Me.cmbUserGroupId.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.cmbUserGroupId.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbUserGroupId.Items.Add("UG0")
        Me.cmbUserGroupId.Items.Add("UG1")
        Me.cmbUserGroupId.Items.Add("UG2")
        Me.cmbUserGroupId.Items.Add("UG3")
        Me.cmbUserGroupId.Items.Add("UG4")
        Me.cmbUserGroupId.Items.Add("UG5")
        Me.cmbUserGroupId.Items.Add("UG6")
        Me.cmbUserGroupId.Items.Add("UG7")
        Me.cmbUserGroupId.Location = New System.Drawing.Point(175, 51)
        Me.cmbUserGroupId.Name = "cmbUserGroupId"
        Me.cmbUserGroupId.RefreshWindow = Nothing
        Me.cmbUserGroupId.Size = New System.Drawing.Size(398, 20)
        Me.cmbUserGroupId.TabIndex = 1
        Me.cmbUserGroupId.UnitNo = -1
        '
        'lblUserNameText
        '
        Me.lblUserNameText.DataIdent = ""
        Me.lblUserNameText.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.lblUserNameText.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblUserNameText.Location = New System.Drawing.Point(175, 23)
        Me.lblUserNameText.Name = "lblUserNameText"
        Me.lblUserNameText.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblUserNameText.RefreshWindow = Nothing
        Me.lblUserNameText.Size = New System.Drawing.Size(398, 22)
        Me.lblUserNameText.StopChangeEvent = True
        Me.lblUserNameText.TabIndex = 37
        Me.lblUserNameText.Text = "LabelEx5"
        Me.lblUserNameText.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblUserNameText.TextIdent = ""
        Me.lblUserNameText.TransparentBackground = True
        Me.lblUserNameText.UnitNo = -1
        '
        'LabelPasswordPolicyErrror
        '
        Me.LabelPasswordPolicyErrror.DataIdent = ""
        Me.LabelPasswordPolicyErrror.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.LabelPasswordPolicyErrror.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.LabelPasswordPolicyErrror.ForeColor = System.Drawing.Color.Red
        Me.LabelPasswordPolicyErrror.Location = New System.Drawing.Point(17, 138)
        Me.LabelPasswordPolicyErrror.Name = "LabelPasswordPolicyErrror"
        Me.LabelPasswordPolicyErrror.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelPasswordPolicyErrror.RefreshWindow = Nothing
        Me.LabelPasswordPolicyErrror.Size = New System.Drawing.Size(556, 31)
        Me.LabelPasswordPolicyErrror.StopChangeEvent = True
        Me.LabelPasswordPolicyErrror.TabIndex = 31
        Me.LabelPasswordPolicyErrror.Text = "パスワードが条件を満たしていません。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　再度パスワードを設定してください。"
        Me.LabelPasswordPolicyErrror.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelPasswordPolicyErrror.TextIdent = "PasswordPolicyError"
        Me.LabelPasswordPolicyErrror.TransparentBackground = True
        Me.LabelPasswordPolicyErrror.UnitNo = -1
        Me.LabelPasswordPolicyErrror.Visible = False
        '
        'UserSettingForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(587, 225)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmbUserGroupId)
        Me.Controls.Add(Me.skbConfirmPassword)
        Me.Controls.Add(Me.skbPassword)
        Me.Controls.Add(Me.skbUserNameText)
        Me.Controls.Add(Me.LabelPasswordPolicyErrror)
        Me.Controls.Add(Me.lblConfirmPassword)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.lblUserGroupId)
        Me.Controls.Add(Me.lblUserName)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblUserNameText)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "UserSettingForm"
        Me.Text = "新しいユーザー"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents lblUserName As FZ_CustomControl.LabelEx
    Friend WithEvents lblUserGroupId As FZ_CustomControl.LabelEx
    Friend WithEvents lblPassword As FZ_CustomControl.LabelEx
    Friend WithEvents lblConfirmPassword As FZ_CustomControl.LabelEx
    Friend WithEvents skbUserNameText As FZ_CustomControl.SoftKeyboard2
    Friend WithEvents skbPassword As FZ_CustomControl.SoftKeyboard2
    Friend WithEvents skbConfirmPassword As FZ_CustomControl.SoftKeyboard2
    Friend WithEvents cmbUserGroupId As FZ_CustomControl.ComboBoxEx
    Friend WithEvents lblUserNameText As FZ_CustomControl.LabelEx
    Friend WithEvents LabelPasswordPolicyErrror As FZ_CustomControl.LabelEx
End Class
