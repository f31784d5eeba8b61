<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PasswordChangeForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PasswordChangeForm))
        Me.lblOldPassword = New FZ_CustomControl.LabelEx
        Me.lblNewPassword = New FZ_CustomControl.LabelEx
        Me.skbOldPassword = New FZ_CustomControl.SoftKeyboard2
        Me.skbNewPassword = New FZ_CustomControl.SoftKeyboard2
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.btnHelp = New FZ_CustomControl.ImageButton
        Me.skbNewPasswordRetype = New FZ_CustomControl.SoftKeyboard2
        Me.lblNewPasswordRetype = New FZ_CustomControl.LabelEx
        Me.SuspendLayout()
        '
        'lblOldPassword
        '
        CType(Me.lblOldPassword, FZ_CustomControl.ControlBase).DataIdent = ""
        CType(Me.lblOldPassword, FZ_CustomControl.ControlBase).DataType = CType(FZ_CustomControl.DATATYPE.Undefined, FZ_CustomControl.DATATYPE)
        Me.lblOldPassword.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblOldPassword.Location = New System.Drawing.Point(29, 30)
        Me.lblOldPassword.Name = "lblOldPassword"
        Me.lblOldPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        CType(Me.lblOldPassword, FZ_CustomControl.ControlBase).RefreshWindow = CType(Nothing, FZ_CustomControl.SetupImageWindow)
        Me.lblOldPassword.Size = New System.Drawing.Size(153, 28)
        CType(Me.lblOldPassword, FZ_CustomControl.ControlBase).StopChangeEvent = True
        Me.lblOldPassword.TabIndex = 0
        Me.lblOldPassword.Text = "OldPassword"
        Me.lblOldPassword.TextAlign = System.Drawing.ContentAlignment.TopLeft
        CType(Me.lblOldPassword, FZ_CustomControl.ControlBase).TextIdent = ""
        CType(Me.lblOldPassword, FZ_CustomControl.ControlBase).TransparentBackground = True
        CType(Me.lblOldPassword, FZ_CustomControl.ControlBase).UnitNo = -1
        '
        'lblNewPassword
        '
        CType(Me.lblNewPassword, FZ_CustomControl.ControlBase).DataIdent = ""
        CType(Me.lblNewPassword, FZ_CustomControl.ControlBase).DataType = CType(FZ_CustomControl.DATATYPE.Undefined, FZ_CustomControl.DATATYPE)
        Me.lblNewPassword.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblNewPassword.Location = New System.Drawing.Point(29, 80)
        Me.lblNewPassword.Name = "lblNewPassword"
        Me.lblNewPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        CType(Me.lblNewPassword, FZ_CustomControl.ControlBase).RefreshWindow = CType(Nothing, FZ_CustomControl.SetupImageWindow)
        Me.lblNewPassword.Size = New System.Drawing.Size(153, 32)
        CType(Me.lblNewPassword, FZ_CustomControl.ControlBase).StopChangeEvent = True
        Me.lblNewPassword.TabIndex = 1
        Me.lblNewPassword.Text = "NewPassword"
        Me.lblNewPassword.TextAlign = System.Drawing.ContentAlignment.TopLeft
        CType(Me.lblNewPassword, FZ_CustomControl.ControlBase).TextIdent = ""
        CType(Me.lblNewPassword, FZ_CustomControl.ControlBase).TransparentBackground = True
        CType(Me.lblNewPassword, FZ_CustomControl.ControlBase).UnitNo = -1
        '
        'skbOldPassword
        '
        Me.skbOldPassword.Caption = " "
        CType(Me.skbOldPassword, FZ_CustomControl.ControlBase).DataIdent = ""
        CType(Me.skbOldPassword, FZ_CustomControl.ControlBase).DataType = CType(FZ_CustomControl.DATATYPE.Undefined, FZ_CustomControl.DATATYPE)
        Me.skbOldPassword.ForFileName = False
        Me.skbOldPassword.JapaneseEnabled = True
        Me.skbOldPassword.Location = New System.Drawing.Point(188, 30)
        Me.skbOldPassword.MaxLength = 16
        Me.skbOldPassword.MinLength = 0
        Me.skbOldPassword.MultiLine = False
        Me.skbOldPassword.Name = "skbOldPassword"
        Me.skbOldPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.skbOldPassword.ReadOnly = False
        CType(Me.skbOldPassword, FZ_CustomControl.ControlBase).RefreshWindow = CType(Nothing, FZ_CustomControl.SetupImageWindow)
        Me.skbOldPassword.Size = New System.Drawing.Size(200, 20)
        CType(Me.skbOldPassword, FZ_CustomControl.ControlBase).StopChangeEvent = True
        Me.skbOldPassword.TabIndex = 2
        CType(Me.skbOldPassword, FZ_CustomControl.ControlBase).TextIdent = ""
        Me.skbOldPassword.TextIdentCaption = ""
        Me.skbOldPassword.TextString = ""
        CType(Me.skbOldPassword, FZ_CustomControl.ControlBase).TransparentBackground = False
        CType(Me.skbOldPassword, FZ_CustomControl.ControlBase).UnitNo = -1
        '
        'skbNewPassword
        '
        Me.skbNewPassword.Caption = " "
        CType(Me.skbNewPassword, FZ_CustomControl.ControlBase).DataIdent = ""
        CType(Me.skbNewPassword, FZ_CustomControl.ControlBase).DataType = CType(FZ_CustomControl.DATATYPE.Undefined, FZ_CustomControl.DATATYPE)
        Me.skbNewPassword.ForFileName = False
        Me.skbNewPassword.JapaneseEnabled = True
        Me.skbNewPassword.Location = New System.Drawing.Point(188, 80)
        Me.skbNewPassword.MaxLength = 16
        Me.skbNewPassword.MinLength = 0
        Me.skbNewPassword.MultiLine = False
        Me.skbNewPassword.Name = "skbNewPassword"
        Me.skbNewPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.skbNewPassword.ReadOnly = False
        CType(Me.skbNewPassword, FZ_CustomControl.ControlBase).RefreshWindow = CType(Nothing, FZ_CustomControl.SetupImageWindow)
        Me.skbNewPassword.Size = New System.Drawing.Size(200, 20)
        CType(Me.skbNewPassword, FZ_CustomControl.ControlBase).StopChangeEvent = True
        Me.skbNewPassword.TabIndex = 3
        CType(Me.skbNewPassword, FZ_CustomControl.ControlBase).TextIdent = ""
        Me.skbNewPassword.TextIdentCaption = ""
        Me.skbNewPassword.TextString = ""
        CType(Me.skbNewPassword, FZ_CustomControl.ControlBase).TransparentBackground = False
        CType(Me.skbNewPassword, FZ_CustomControl.ControlBase).UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        CType(Me.btnCancel, FZ_CustomControl.ControlBase).DataIdent = ""
        CType(Me.btnCancel, FZ_CustomControl.ControlBase).DataType = CType(FZ_CustomControl.DATATYPE.Undefined, FZ_CustomControl.DATATYPE)
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(309, 187)
        Me.btnCancel.Name = "btnCancel"
        CType(Me.btnCancel, FZ_CustomControl.ControlBase).RefreshWindow = CType(Nothing, FZ_CustomControl.SetupImageWindow)
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        CType(Me.btnCancel, FZ_CustomControl.ControlBase).StopChangeEvent = True
        Me.btnCancel.TabIndex = 22
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        CType(Me.btnCancel, FZ_CustomControl.ControlBase).TextIdent = ""
        CType(Me.btnCancel, FZ_CustomControl.ControlBase).TransparentBackground = False
        CType(Me.btnCancel, FZ_CustomControl.ControlBase).UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        CType(Me.btnOK, FZ_CustomControl.ControlBase).DataIdent = ""
        CType(Me.btnOK, FZ_CustomControl.ControlBase).DataType = CType(FZ_CustomControl.DATATYPE.Undefined, FZ_CustomControl.DATATYPE)
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
        Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(211, 187)
        Me.btnOK.Name = "btnOK"
        CType(Me.btnOK, FZ_CustomControl.ControlBase).RefreshWindow = CType(Nothing, FZ_CustomControl.SetupImageWindow)
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        CType(Me.btnOK, FZ_CustomControl.ControlBase).StopChangeEvent = True
        Me.btnOK.TabIndex = 21
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        CType(Me.btnOK, FZ_CustomControl.ControlBase).TextIdent = ""
        CType(Me.btnOK, FZ_CustomControl.ControlBase).TransparentBackground = False
        CType(Me.btnOK, FZ_CustomControl.ControlBase).UnitNo = -1
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.BorderColor = System.Drawing.Color.Empty
        Me.btnHelp.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        CType(Me.btnHelp, FZ_CustomControl.ControlBase).DataIdent = ""
        CType(Me.btnHelp, FZ_CustomControl.ControlBase).DataType = CType(FZ_CustomControl.DATATYPE.Undefined, FZ_CustomControl.DATATYPE)
        Me.btnHelp.DropDownMenu = Nothing
        Me.btnHelp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnHelp.Icon = Nothing
        Me.btnHelp.IconDisabled = Nothing
        Me.btnHelp.ImageDisabled = CType(resources.GetObject("btnHelp.ImageDisabled"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledOFF = CType(resources.GetObject("btnHelp.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledON = CType(resources.GetObject("btnHelp.ImageEnabledON"), System.Drawing.Image)
        Me.btnHelp.Location = New System.Drawing.Point(13, 187)
        Me.btnHelp.Name = "btnHelp"
        CType(Me.btnHelp, FZ_CustomControl.ControlBase).RefreshWindow = CType(Nothing, FZ_CustomControl.SetupImageWindow)
        Me.btnHelp.Size = New System.Drawing.Size(80, 40)
        CType(Me.btnHelp, FZ_CustomControl.ControlBase).StopChangeEvent = True
        Me.btnHelp.TabIndex = 20
        Me.btnHelp.Text = "Help"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        CType(Me.btnHelp, FZ_CustomControl.ControlBase).TextIdent = ""
        CType(Me.btnHelp, FZ_CustomControl.ControlBase).TransparentBackground = False
        CType(Me.btnHelp, FZ_CustomControl.ControlBase).UnitNo = -1
        Me.btnHelp.Visible = False
        '
        'skbNewPasswordRetype
        '
        Me.skbNewPasswordRetype.Caption = " "
        CType(Me.skbNewPasswordRetype, FZ_CustomControl.ControlBase).DataIdent = ""
        CType(Me.skbNewPasswordRetype, FZ_CustomControl.ControlBase).DataType = CType(FZ_CustomControl.DATATYPE.Undefined, FZ_CustomControl.DATATYPE)
        Me.skbNewPasswordRetype.ForFileName = False
        Me.skbNewPasswordRetype.JapaneseEnabled = True
        Me.skbNewPasswordRetype.Location = New System.Drawing.Point(188, 130)
        Me.skbNewPasswordRetype.MaxLength = 16
        Me.skbNewPasswordRetype.MinLength = 0
        Me.skbNewPasswordRetype.MultiLine = False
        Me.skbNewPasswordRetype.Name = "skbNewPasswordRetype"
        Me.skbNewPasswordRetype.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.skbNewPasswordRetype.ReadOnly = False
        CType(Me.skbNewPasswordRetype, FZ_CustomControl.ControlBase).RefreshWindow = CType(Nothing, FZ_CustomControl.SetupImageWindow)
        Me.skbNewPasswordRetype.Size = New System.Drawing.Size(200, 20)
        CType(Me.skbNewPasswordRetype, FZ_CustomControl.ControlBase).StopChangeEvent = True
        Me.skbNewPasswordRetype.TabIndex = 23
        CType(Me.skbNewPasswordRetype, FZ_CustomControl.ControlBase).TextIdent = ""
        Me.skbNewPasswordRetype.TextIdentCaption = ""
        Me.skbNewPasswordRetype.TextString = ""
        CType(Me.skbNewPasswordRetype, FZ_CustomControl.ControlBase).TransparentBackground = False
        CType(Me.skbNewPasswordRetype, FZ_CustomControl.ControlBase).UnitNo = -1
        '
        'lblNewPasswordRetype
        '
        CType(Me.lblNewPasswordRetype, FZ_CustomControl.ControlBase).DataIdent = ""
        CType(Me.lblNewPasswordRetype, FZ_CustomControl.ControlBase).DataType = CType(FZ_CustomControl.DATATYPE.Undefined, FZ_CustomControl.DATATYPE)
        Me.lblNewPasswordRetype.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblNewPasswordRetype.Location = New System.Drawing.Point(29, 130)
        Me.lblNewPasswordRetype.Name = "lblNewPasswordRetype"
        Me.lblNewPasswordRetype.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        CType(Me.lblNewPasswordRetype, FZ_CustomControl.ControlBase).RefreshWindow = CType(Nothing, FZ_CustomControl.SetupImageWindow)
        Me.lblNewPasswordRetype.Size = New System.Drawing.Size(153, 32)
        CType(Me.lblNewPasswordRetype, FZ_CustomControl.ControlBase).StopChangeEvent = True
        Me.lblNewPasswordRetype.TabIndex = 24
        Me.lblNewPasswordRetype.Text = "Retype"
        Me.lblNewPasswordRetype.TextAlign = System.Drawing.ContentAlignment.TopLeft
        CType(Me.lblNewPasswordRetype, FZ_CustomControl.ControlBase).TextIdent = ""
        CType(Me.lblNewPasswordRetype, FZ_CustomControl.ControlBase).TransparentBackground = True
        CType(Me.lblNewPasswordRetype, FZ_CustomControl.ControlBase).UnitNo = -1
        '
        'PasswordChangeForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(403, 239)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblNewPasswordRetype)
        Me.Controls.Add(Me.skbNewPasswordRetype)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.skbNewPassword)
        Me.Controls.Add(Me.skbOldPassword)
        Me.Controls.Add(Me.lblNewPassword)
        Me.Controls.Add(Me.lblOldPassword)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PasswordChangeForm"
        Me.Text = "PasswordChangeForm"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblOldPassword As FZ_CustomControl.LabelEx
    Friend WithEvents lblNewPassword As FZ_CustomControl.LabelEx
    Friend WithEvents skbOldPassword As FZ_CustomControl.SoftKeyboard2
    Friend WithEvents skbNewPassword As FZ_CustomControl.SoftKeyboard2
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents btnHelp As FZ_CustomControl.ImageButton
    Friend WithEvents skbNewPasswordRetype As FZ_CustomControl.SoftKeyboard2
    Friend WithEvents lblNewPasswordRetype As FZ_CustomControl.LabelEx
End Class
