<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PasswordPolicySettingForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PasswordPolicySettingForm))
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.chkPasswordMinimumLengthEnable = New FZ_CustomControl.CheckBoxEx
        Me.valPasswordValidDays = New FZ_CustomControl.ValueSetControl
        Me.lblPasswordDays = New FZ_CustomControl.LabelEx
        Me.valPasswordMinimumLength = New FZ_CustomControl.ValueSetControl
        Me.chkPasswordValidDaysEnable = New FZ_CustomControl.CheckBoxEx
        Me.chkPasswordFormatEnable = New FZ_CustomControl.CheckBoxEx
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.ImageChange
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(291, 236)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(93, 43)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 6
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
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.ImageChange
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
        Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(176, 236)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(93, 43)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'chkPasswordMinimumLengthEnable
        '
        Me.chkPasswordMinimumLengthEnable.DataIdent = ""
        Me.chkPasswordMinimumLengthEnable.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.chkPasswordMinimumLengthEnable.Location = New System.Drawing.Point(20, 26)
        Me.chkPasswordMinimumLengthEnable.Name = "chkPasswordMinimumLengthEnable"
        Me.chkPasswordMinimumLengthEnable.RefreshWindow = Nothing
        Me.chkPasswordMinimumLengthEnable.Size = New System.Drawing.Size(337, 21)
        Me.chkPasswordMinimumLengthEnable.TabIndex = 0
        Me.chkPasswordMinimumLengthEnable.Text = "最小パスワード文字列設定"
        Me.chkPasswordMinimumLengthEnable.TextIdent = ""
        Me.chkPasswordMinimumLengthEnable.UnitNo = -1
        Me.chkPasswordMinimumLengthEnable.ValueOff = 0
        Me.chkPasswordMinimumLengthEnable.ValueOn = 1
        '
        'valPasswordValidDays
        '
        Me.valPasswordValidDays.AdjustMode = FZ_CustomControl.ARRAYSTYLE.Value
        Me.valPasswordValidDays.DataIdent = ""
        Me.valPasswordValidDays.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.valPasswordValidDays.DecimalDigits = 0
        Me.valPasswordValidDays.Interval = 100
        Me.valPasswordValidDays.Location = New System.Drawing.Point(59, 166)
        Me.valPasswordValidDays.MaxValue = 999
        Me.valPasswordValidDays.MinValue = 1
        Me.valPasswordValidDays.Name = "valPasswordValidDays"
        Me.valPasswordValidDays.PushChange = 1
        Me.valPasswordValidDays.PushMargin = 500
        Me.valPasswordValidDays.RefreshWindow = Nothing
        Me.valPasswordValidDays.Size = New System.Drawing.Size(204, 25)
        Me.valPasswordValidDays.StopChangeEvent = True
        Me.valPasswordValidDays.TabIndex = 40
        Me.valPasswordValidDays.Text = "ValueSetControl1"
        Me.valPasswordValidDays.TextIdent = ""
        Me.valPasswordValidDays.TransparentBackground = True
        Me.valPasswordValidDays.UnitNo = -1
        Me.valPasswordValidDays.Value = 1
        '
        'lblPasswordDays
        '
        Me.lblPasswordDays.DataIdent = ""
        Me.lblPasswordDays.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.lblPasswordDays.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblPasswordDays.Location = New System.Drawing.Point(269, 171)
        Me.lblPasswordDays.Name = "lblPasswordDays"
        Me.lblPasswordDays.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblPasswordDays.RefreshWindow = Nothing
        Me.lblPasswordDays.Size = New System.Drawing.Size(105, 20)
        Me.lblPasswordDays.StopChangeEvent = True
        Me.lblPasswordDays.TabIndex = 10
        Me.lblPasswordDays.Text = "日"
        Me.lblPasswordDays.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPasswordDays.TextIdent = ""
        Me.lblPasswordDays.TransparentBackground = True
        Me.lblPasswordDays.UnitNo = -1
        '
        'valPasswordMinimumLength
        '
        Me.valPasswordMinimumLength.AdjustMode = FZ_CustomControl.ARRAYSTYLE.Value
        Me.valPasswordMinimumLength.DataIdent = ""
        Me.valPasswordMinimumLength.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.valPasswordMinimumLength.DecimalDigits = 0
        Me.valPasswordMinimumLength.Interval = 100
        Me.valPasswordMinimumLength.Location = New System.Drawing.Point(59, 56)
        Me.valPasswordMinimumLength.MaxValue = 255
        Me.valPasswordMinimumLength.MinValue = 1
        Me.valPasswordMinimumLength.Name = "valPasswordMinimumLength"
        Me.valPasswordMinimumLength.PushChange = 1
        Me.valPasswordMinimumLength.PushMargin = 500
        Me.valPasswordMinimumLength.RefreshWindow = Nothing
        Me.valPasswordMinimumLength.Size = New System.Drawing.Size(204, 25)
        Me.valPasswordMinimumLength.StopChangeEvent = True
        Me.valPasswordMinimumLength.TabIndex = 10
        Me.valPasswordMinimumLength.Text = "ValueSetControl1"
        Me.valPasswordMinimumLength.TextIdent = ""
        Me.valPasswordMinimumLength.TransparentBackground = True
        Me.valPasswordMinimumLength.UnitNo = -1
        Me.valPasswordMinimumLength.Value = 0
        '
        'chkPasswordValidDaysEnable
        '
        Me.chkPasswordValidDaysEnable.DataIdent = ""
        Me.chkPasswordValidDaysEnable.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.chkPasswordValidDaysEnable.Location = New System.Drawing.Point(20, 136)
        Me.chkPasswordValidDaysEnable.Name = "chkPasswordValidDaysEnable"
        Me.chkPasswordValidDaysEnable.RefreshWindow = Nothing
        Me.chkPasswordValidDaysEnable.Size = New System.Drawing.Size(337, 21)
        Me.chkPasswordValidDaysEnable.TabIndex = 2
        Me.chkPasswordValidDaysEnable.Text = "パスワード有効期間設定"
        Me.chkPasswordValidDaysEnable.TextIdent = ""
        Me.chkPasswordValidDaysEnable.UnitNo = -1
        Me.chkPasswordValidDaysEnable.ValueOff = 0
        Me.chkPasswordValidDaysEnable.ValueOn = 1
        '
        'chkPasswordFormatEnable
        '
        Me.chkPasswordFormatEnable.DataIdent = ""
        Me.chkPasswordFormatEnable.DataType = FZ_CustomControl.DATATYPE.NONE
        Me.chkPasswordFormatEnable.Location = New System.Drawing.Point(20, 96)
        Me.chkPasswordFormatEnable.Name = "chkPasswordFormatEnable"
        Me.chkPasswordFormatEnable.RefreshWindow = Nothing
        Me.chkPasswordFormatEnable.Size = New System.Drawing.Size(337, 21)
        Me.chkPasswordFormatEnable.TabIndex = 1
        Me.chkPasswordFormatEnable.Text = "文字種混在必須設定"
        Me.chkPasswordFormatEnable.TextIdent = ""
        Me.chkPasswordFormatEnable.UnitNo = -1
        Me.chkPasswordFormatEnable.ValueOff = 0
        Me.chkPasswordFormatEnable.ValueOn = 1
        '
        'PasswordPolicySettingForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(398, 295)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkPasswordMinimumLengthEnable)
        Me.Controls.Add(Me.valPasswordValidDays)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblPasswordDays)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.valPasswordMinimumLength)
        Me.Controls.Add(Me.chkPasswordValidDaysEnable)
        Me.Controls.Add(Me.chkPasswordFormatEnable)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PasswordPolicySettingForm"
        Me.Text = "PasswordPolicySettingForm"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkPasswordMinimumLengthEnable As FZ_CustomControl.CheckBoxEx
    Friend WithEvents valPasswordValidDays As FZ_CustomControl.ValueSetControl
    Friend WithEvents lblPasswordDays As FZ_CustomControl.LabelEx
    Friend WithEvents valPasswordMinimumLength As FZ_CustomControl.ValueSetControl
    Friend WithEvents chkPasswordValidDaysEnable As FZ_CustomControl.CheckBoxEx
    Friend WithEvents chkPasswordFormatEnable As FZ_CustomControl.CheckBoxEx
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
End Class
