<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AccountInformationForm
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
        Me.btnClose = New FZ_CustomControl.ImageButton
        Me.btnLogout = New FZ_CustomControl.ImageButton
        Me.lblUserName = New FZ_CustomControl.LabelEx
        Me.lblUserGroup = New FZ_CustomControl.LabelEx
        Me.lblUserNameText = New FZ_CustomControl.LabelEx
        Me.lblUserGroupText = New FZ_CustomControl.LabelEx
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BorderColor = System.Drawing.Color.Empty
        Me.btnClose.ButtonStyle = FZ_CustomControl.ButtonStyle.Momentary
        Me.btnClose.DataIdent = ""
        Me.btnClose.DataType = FZ_CustomControl.DATATYPE.NON
        Me.btnClose.DropDownMenu = Nothing
        Me.btnClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnClose.Icon = Nothing
        Me.btnClose.IconDisabled = Nothing
        Me.btnClose.ImageDisabled = Nothing
        Me.btnClose.ImageEnabledOFF = Nothing
        Me.btnClose.ImageEnabledON = Nothing
        Me.btnClose.Location = New System.Drawing.Point(288, 125)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RefreshWindow = Nothing
        Me.btnClose.Size = New System.Drawing.Size(80, 40)
        Me.btnClose.StopChangeEvent = True
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.TextIdent = "MenuClose"
        Me.btnClose.TransparentBackground = False
        Me.btnClose.UnitNo = -1
        '
        'btnLogout
        '
        Me.btnLogout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLogout.BorderColor = System.Drawing.Color.Empty
        Me.btnLogout.ButtonStyle = FZ_CustomControl.ButtonStyle.Momentary
        Me.btnLogout.DataIdent = ""
        Me.btnLogout.DataType = FZ_CustomControl.DATATYPE.NON
        Me.btnLogout.DropDownMenu = Nothing
        Me.btnLogout.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnLogout.Icon = Nothing
        Me.btnLogout.IconDisabled = Nothing
        Me.btnLogout.ImageDisabled = Nothing
        Me.btnLogout.ImageEnabledOFF = Nothing
        Me.btnLogout.ImageEnabledON = Nothing
        Me.btnLogout.Location = New System.Drawing.Point(12, 125)
        Me.btnLogout.Name = "btnLogout"
        Me.btnLogout.RefreshWindow = Nothing
        Me.btnLogout.Size = New System.Drawing.Size(106, 40)
        Me.btnLogout.StopChangeEvent = True
        Me.btnLogout.TabIndex = 7
        Me.btnLogout.Text = "ログアウト"
        Me.btnLogout.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnLogout.TextIdent = "LogoutButtonText"
        Me.btnLogout.TransparentBackground = False
        Me.btnLogout.UnitNo = -1
        '
        'lblUserName
        '
        Me.lblUserName.BackColor = System.Drawing.SystemColors.Control
        Me.lblUserName.DataIdent = ""
        Me.lblUserName.DataType = FZ_CustomControl.DATATYPE.NON
        Me.lblUserName.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblUserName.Location = New System.Drawing.Point(38, 36)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblUserName.RefreshWindow = Nothing
        Me.lblUserName.Size = New System.Drawing.Size(106, 22)
        Me.lblUserName.StopChangeEvent = True
        Me.lblUserName.TabIndex = 9
        Me.lblUserName.Text = "ユーザー名 :"
        Me.lblUserName.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblUserName.TextIdent = "UserName"
        Me.lblUserName.TransparentBackground = True
        Me.lblUserName.UnitNo = -1
        '
        'lblUserGroup
        '
        Me.lblUserGroup.BackColor = System.Drawing.SystemColors.Control
        Me.lblUserGroup.DataIdent = ""
        Me.lblUserGroup.DataType = FZ_CustomControl.DATATYPE.NON
        Me.lblUserGroup.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblUserGroup.Location = New System.Drawing.Point(38, 76)
        Me.lblUserGroup.Name = "lblUserGroup"
        Me.lblUserGroup.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblUserGroup.RefreshWindow = Nothing
        Me.lblUserGroup.Size = New System.Drawing.Size(106, 22)
        Me.lblUserGroup.StopChangeEvent = True
        Me.lblUserGroup.TabIndex = 10
        Me.lblUserGroup.Text = "所属グループ :"
        Me.lblUserGroup.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblUserGroup.TextIdent = "UserGroup"
        Me.lblUserGroup.TransparentBackground = True
        Me.lblUserGroup.UnitNo = -1
        '
        'lblUserNameText
        '
        Me.lblUserNameText.BackColor = System.Drawing.SystemColors.Control
        Me.lblUserNameText.DataIdent = ""
        Me.lblUserNameText.DataType = FZ_CustomControl.DATATYPE.NON
        Me.lblUserNameText.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblUserNameText.Location = New System.Drawing.Point(150, 36)
        Me.lblUserNameText.Name = "lblUserNameText"
        Me.lblUserNameText.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblUserNameText.RefreshWindow = Nothing
        Me.lblUserNameText.Size = New System.Drawing.Size(145, 22)
        Me.lblUserNameText.StopChangeEvent = True
        Me.lblUserNameText.TabIndex = 11
        Me.lblUserNameText.Text = "Administrator"
        Me.lblUserNameText.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblUserNameText.TextIdent = ""
        Me.lblUserNameText.TransparentBackground = True
        Me.lblUserNameText.UnitNo = -1
        '
        'lblUserGroupText
        '
        Me.lblUserGroupText.BackColor = System.Drawing.SystemColors.Control
        Me.lblUserGroupText.DataIdent = ""
        Me.lblUserGroupText.DataType = FZ_CustomControl.DATATYPE.NON
        Me.lblUserGroupText.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblUserGroupText.Location = New System.Drawing.Point(150, 76)
        Me.lblUserGroupText.Name = "lblUserGroupText"
        Me.lblUserGroupText.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblUserGroupText.RefreshWindow = Nothing
        Me.lblUserGroupText.Size = New System.Drawing.Size(145, 22)
        Me.lblUserGroupText.StopChangeEvent = True
        Me.lblUserGroupText.TabIndex = 12
        Me.lblUserGroupText.Text = "UG0"
        Me.lblUserGroupText.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblUserGroupText.TextIdent = ""
        Me.lblUserGroupText.TransparentBackground = True
        Me.lblUserGroupText.UnitNo = -1
        '
        'AccountInformationForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(380, 177)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblUserGroupText)
        Me.Controls.Add(Me.lblUserNameText)
        Me.Controls.Add(Me.lblUserGroup)
        Me.Controls.Add(Me.lblUserName)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnLogout)
        Me.Name = "AccountInformationForm"
        Me.Text = "アカウント情報"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnClose As FZ_CustomControl.ImageButton
    Friend WithEvents btnLogout As FZ_CustomControl.ImageButton
    Friend WithEvents lblUserName As FZ_CustomControl.LabelEx
    Friend WithEvents lblUserGroup As FZ_CustomControl.LabelEx
    Friend WithEvents lblUserNameText As FZ_CustomControl.LabelEx
    Friend WithEvents lblUserGroupText As FZ_CustomControl.LabelEx
End Class
