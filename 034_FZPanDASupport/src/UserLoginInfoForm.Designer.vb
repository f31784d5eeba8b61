<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserLoginInfoForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblNameTitle = New FZ_CustomControl.LabelEx
        Me.lblGroupTitle = New FZ_CustomControl.LabelEx
        Me.lblUserName = New FZ_CustomControl.LabelEx
        Me.lblUserGroup = New FZ_CustomControl.LabelEx
        Me.btnLogout = New FZ_CustomControl.ImageButton
        Me.btnClose = New FZ_CustomControl.ImageButton
        Me.SuspendLayout()
        '
        'lblNameTitle
        '
        Me.lblNameTitle.DataIdent = ""
        Me.lblNameTitle.DataType = FZ_CustomControl.DATATYPE.DTYPE_BOOL
        Me.lblNameTitle.Location = New System.Drawing.Point(24, 30)
        Me.lblNameTitle.Name = "lblNameTitle"
        Me.lblNameTitle.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblNameTitle.RefreshWindow = Nothing
        Me.lblNameTitle.Size = New System.Drawing.Size(117, 19)
        Me.lblNameTitle.StopChangeEvent = True
        Me.lblNameTitle.TabIndex = 0
        Me.lblNameTitle.Text = "User name :"
        Me.lblNameTitle.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNameTitle.TextIdent = ""
        Me.lblNameTitle.TransparentBackground = True
        Me.lblNameTitle.UnitNo = -1
        '
        'lblGroupTitle
        '
        Me.lblGroupTitle.DataIdent = ""
        Me.lblGroupTitle.DataType = FZ_CustomControl.DATATYPE.DTYPE_BOOL
        Me.lblGroupTitle.Location = New System.Drawing.Point(24, 67)
        Me.lblGroupTitle.Name = "lblGroupTitle"
        Me.lblGroupTitle.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblGroupTitle.RefreshWindow = Nothing
        Me.lblGroupTitle.Size = New System.Drawing.Size(117, 19)
        Me.lblGroupTitle.StopChangeEvent = True
        Me.lblGroupTitle.TabIndex = 0
        Me.lblGroupTitle.Text = "User group :"
        Me.lblGroupTitle.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblGroupTitle.TextIdent = ""
        Me.lblGroupTitle.TransparentBackground = True
        Me.lblGroupTitle.UnitNo = -1
        '
        'lblUserName
        '
        Me.lblUserName.DataIdent = ""
        Me.lblUserName.DataType = FZ_CustomControl.DATATYPE.DTYPE_BOOL
        Me.lblUserName.Location = New System.Drawing.Point(147, 30)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblUserName.RefreshWindow = Nothing
        Me.lblUserName.Size = New System.Drawing.Size(222, 19)
        Me.lblUserName.StopChangeEvent = True
        Me.lblUserName.TabIndex = 0
        Me.lblUserName.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblUserName.TextIdent = ""
        Me.lblUserName.TransparentBackground = True
        Me.lblUserName.UnitNo = -1
        '
        'lblUserGroup
        '
        Me.lblUserGroup.DataIdent = ""
        Me.lblUserGroup.DataType = FZ_CustomControl.DATATYPE.DTYPE_BOOL
        Me.lblUserGroup.Location = New System.Drawing.Point(147, 67)
        Me.lblUserGroup.Name = "lblUserGroup"
        Me.lblUserGroup.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblUserGroup.RefreshWindow = Nothing
        Me.lblUserGroup.Size = New System.Drawing.Size(222, 19)
        Me.lblUserGroup.StopChangeEvent = True
        Me.lblUserGroup.TabIndex = 0
        Me.lblUserGroup.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblUserGroup.TextIdent = ""
        Me.lblUserGroup.TransparentBackground = True
        Me.lblUserGroup.UnitNo = -1
        '
        'btnLogout
        '
        Me.btnLogout.BorderColor = System.Drawing.Color.Empty
        Me.btnLogout.ButtonStyle = FZ_CustomControl.ButtonStyle.SquareButton
        Me.btnLogout.DataIdent = ""
        Me.btnLogout.DataType = FZ_CustomControl.DATATYPE.DTYPE_BOOL
        Me.btnLogout.DropDownMenu = Nothing
        Me.btnLogout.Icon = Nothing
        Me.btnLogout.IconDisabled = Nothing
        Me.btnLogout.ImageDisabled = Nothing
        Me.btnLogout.ImageEnabledOFF = Nothing
        Me.btnLogout.ImageEnabledON = Nothing
        Me.btnLogout.Location = New System.Drawing.Point(21, 115)
        Me.btnLogout.Name = "btnLogout"
        Me.btnLogout.RefreshWindow = Nothing
        Me.btnLogout.Size = New System.Drawing.Size(80, 40)
        Me.btnLogout.StopChangeEvent = True
        Me.btnLogout.TabIndex = 1
        Me.btnLogout.Text = "Logout"
        Me.btnLogout.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnLogout.TextIdent = ""
        Me.btnLogout.TransparentBackground = True
        Me.btnLogout.UnitNo = -1
        '
        'btnClose
        '
        Me.btnClose.BorderColor = System.Drawing.Color.Empty
        Me.btnClose.ButtonStyle = FZ_CustomControl.ButtonStyle.SquareButton
        Me.btnClose.DataIdent = ""
        Me.btnClose.DataType = FZ_CustomControl.DATATYPE.DTYPE_BOOL
        Me.btnClose.DropDownMenu = Nothing
        Me.btnClose.Icon = Nothing
        Me.btnClose.IconDisabled = Nothing
        Me.btnClose.ImageDisabled = Nothing
        Me.btnClose.ImageEnabledOFF = Nothing
        Me.btnClose.ImageEnabledON = Nothing
        Me.btnClose.Location = New System.Drawing.Point(289, 115)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RefreshWindow = Nothing
        Me.btnClose.Size = New System.Drawing.Size(80, 40)
        Me.btnClose.StopChangeEvent = True
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.TextIdent = ""
        Me.btnClose.TransparentBackground = True
        Me.btnClose.UnitNo = -1
        '
        'UserLoginInfoForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(388, 174)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnLogout)
        Me.Controls.Add(Me.lblUserGroup)
        Me.Controls.Add(Me.lblUserName)
        Me.Controls.Add(Me.lblGroupTitle)
        Me.Controls.Add(Me.lblNameTitle)
        Me.Name = "UserLoginInfoForm"
        Me.Text = "UserLoginInfoForm"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblNameTitle As FZ_CustomControl.LabelEx
    Friend WithEvents lblGroupTitle As FZ_CustomControl.LabelEx
    Friend WithEvents lblUserName As FZ_CustomControl.LabelEx
    Friend WithEvents lblUserGroup As FZ_CustomControl.LabelEx
    Friend WithEvents btnLogout As FZ_CustomControl.ImageButton
    Friend WithEvents btnClose As FZ_CustomControl.ImageButton
End Class
