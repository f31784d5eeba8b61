<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PasswordSettingForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PasswordSettingForm))
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.btnHelp = New FZ_CustomControl.ImageButton
        Me.rdoPasswordNoUsed = New FZ_CustomControl.RadioButtonEx
        Me.rdoPasswordUsed = New FZ_CustomControl.RadioButtonEx
        Me.chkAdjustmentSettingChange = New FZ_CustomControl.CheckBoxEx
        Me.chkSimpleAdjustment = New FZ_CustomControl.CheckBoxEx
        Me.chkDisplayLayoutChange = New FZ_CustomControl.CheckBoxEx
        Me.btnPasswordChange = New FZ_CustomControl.ImageButton
        Me.chkToolBoxDisplay = New FZ_CustomControl.CheckBoxEx
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(300, 275)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 19
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
        Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(202, 275)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 18
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.BorderColor = System.Drawing.Color.Empty
        Me.btnHelp.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnHelp.DataIdent = ""
        Me.btnHelp.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnHelp.DropDownMenu = Nothing
        Me.btnHelp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnHelp.Icon = Nothing
        Me.btnHelp.IconDisabled = Nothing
        Me.btnHelp.ImageDisabled = CType(resources.GetObject("btnHelp.ImageDisabled"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledOFF = CType(resources.GetObject("btnHelp.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledON = CType(resources.GetObject("btnHelp.ImageEnabledON"), System.Drawing.Image)
        Me.btnHelp.Location = New System.Drawing.Point(13, 275)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.RefreshWindow = Nothing
        Me.btnHelp.Size = New System.Drawing.Size(80, 40)
        Me.btnHelp.StopChangeEvent = True
        Me.btnHelp.TabIndex = 17
        Me.btnHelp.Text = "Help"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHelp.TextIdent = ""
        Me.btnHelp.TransparentBackground = False
        Me.btnHelp.UnitNo = -1
        '
        'rdoPasswordNoUsed
        '
        Me.rdoPasswordNoUsed.Checked = True
        Me.rdoPasswordNoUsed.DataIdent = ""
        Me.rdoPasswordNoUsed.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.rdoPasswordNoUsed.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoPasswordNoUsed.Location = New System.Drawing.Point(31, 23)
        Me.rdoPasswordNoUsed.Name = "rdoPasswordNoUsed"
        Me.rdoPasswordNoUsed.RefreshWindow = Nothing
        Me.rdoPasswordNoUsed.Size = New System.Drawing.Size(251, 21)
        Me.rdoPasswordNoUsed.TabIndex = 20
        Me.rdoPasswordNoUsed.Text = "PasswordNoUsed"
        Me.rdoPasswordNoUsed.TextIdent = ""
        Me.rdoPasswordNoUsed.TransparentBackground = True
        Me.rdoPasswordNoUsed.UnitNo = -1
        Me.rdoPasswordNoUsed.Value = -9999
        '
        'rdoPasswordUsed
        '
        Me.rdoPasswordUsed.DataIdent = ""
        Me.rdoPasswordUsed.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.rdoPasswordUsed.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoPasswordUsed.Location = New System.Drawing.Point(31, 50)
        Me.rdoPasswordUsed.Name = "rdoPasswordUsed"
        Me.rdoPasswordUsed.RefreshWindow = Nothing
        Me.rdoPasswordUsed.Size = New System.Drawing.Size(251, 21)
        Me.rdoPasswordUsed.TabIndex = 21
        Me.rdoPasswordUsed.Text = "PasswordUsed"
        Me.rdoPasswordUsed.TextIdent = ""
        Me.rdoPasswordUsed.TransparentBackground = True
        Me.rdoPasswordUsed.UnitNo = -1
        Me.rdoPasswordUsed.Value = -9999
        '
        'chkAdjustmentSettingChange
        '
        Me.chkAdjustmentSettingChange.DataIdent = ""
        Me.chkAdjustmentSettingChange.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.chkAdjustmentSettingChange.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkAdjustmentSettingChange.Location = New System.Drawing.Point(52, 89)
        Me.chkAdjustmentSettingChange.Name = "chkAdjustmentSettingChange"
        Me.chkAdjustmentSettingChange.RefreshWindow = Nothing
        Me.chkAdjustmentSettingChange.Size = New System.Drawing.Size(194, 18)
        Me.chkAdjustmentSettingChange.TabIndex = 22
        Me.chkAdjustmentSettingChange.Text = "Switching to ADJUST mode"
        Me.chkAdjustmentSettingChange.TextIdent = ""
        Me.chkAdjustmentSettingChange.UnitNo = -1
        Me.chkAdjustmentSettingChange.ValueOff = 0
        Me.chkAdjustmentSettingChange.ValueOn = 1
        '
        'chkSimpleAdjustment
        '
        Me.chkSimpleAdjustment.DataIdent = ""
        Me.chkSimpleAdjustment.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.chkSimpleAdjustment.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkSimpleAdjustment.Location = New System.Drawing.Point(52, 116)
        Me.chkSimpleAdjustment.Name = "chkSimpleAdjustment"
        Me.chkSimpleAdjustment.RefreshWindow = Nothing
        Me.chkSimpleAdjustment.Size = New System.Drawing.Size(265, 18)
        Me.chkSimpleAdjustment.TabIndex = 23
        Me.chkSimpleAdjustment.Text = "Simplified non-stop adjustment"
        Me.chkSimpleAdjustment.TextIdent = ""
        Me.chkSimpleAdjustment.UnitNo = -1
        Me.chkSimpleAdjustment.ValueOff = 0
        Me.chkSimpleAdjustment.ValueOn = 1
        '
        'chkDisplayLayoutChange
        '
        Me.chkDisplayLayoutChange.DataIdent = ""
        Me.chkDisplayLayoutChange.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.chkDisplayLayoutChange.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkDisplayLayoutChange.Location = New System.Drawing.Point(52, 143)
        Me.chkDisplayLayoutChange.Name = "chkDisplayLayoutChange"
        Me.chkDisplayLayoutChange.RefreshWindow = Nothing
        Me.chkDisplayLayoutChange.Size = New System.Drawing.Size(187, 18)
        Me.chkDisplayLayoutChange.TabIndex = 24
        Me.chkDisplayLayoutChange.Text = "Changing layout display"
        Me.chkDisplayLayoutChange.TextIdent = ""
        Me.chkDisplayLayoutChange.UnitNo = -1
        Me.chkDisplayLayoutChange.ValueOff = 0
        Me.chkDisplayLayoutChange.ValueOn = 1
        '
        'btnPasswordChange
        '
        Me.btnPasswordChange.BorderColor = System.Drawing.Color.Empty
        Me.btnPasswordChange.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
        Me.btnPasswordChange.DataIdent = ""
        Me.btnPasswordChange.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnPasswordChange.DropDownMenu = Nothing
        Me.btnPasswordChange.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnPasswordChange.Icon = Nothing
        Me.btnPasswordChange.IconDisabled = Nothing
        Me.btnPasswordChange.ImageDisabled = Nothing
        Me.btnPasswordChange.ImageEnabledOFF = Nothing
        Me.btnPasswordChange.ImageEnabledON = Nothing
        Me.btnPasswordChange.Location = New System.Drawing.Point(52, 212)
        Me.btnPasswordChange.Name = "btnPasswordChange"
        Me.btnPasswordChange.RefreshWindow = Nothing
        Me.btnPasswordChange.Size = New System.Drawing.Size(158, 31)
        Me.btnPasswordChange.StopChangeEvent = True
        Me.btnPasswordChange.TabIndex = 25
        Me.btnPasswordChange.Text = "PasswordChange"
        Me.btnPasswordChange.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnPasswordChange.TextIdent = ""
        Me.btnPasswordChange.TransparentBackground = False
        Me.btnPasswordChange.UnitNo = -1
        '
        'chkToolBoxDisplay
        '
        Me.chkToolBoxDisplay.DataIdent = ""
        Me.chkToolBoxDisplay.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.chkToolBoxDisplay.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkToolBoxDisplay.Location = New System.Drawing.Point(52, 170)
        Me.chkToolBoxDisplay.Name = "chkToolBoxDisplay"
        Me.chkToolBoxDisplay.RefreshWindow = Nothing
        Me.chkToolBoxDisplay.Size = New System.Drawing.Size(187, 18)
        Me.chkToolBoxDisplay.TabIndex = 26
        Me.chkToolBoxDisplay.Text = "Tool box operation"
        Me.chkToolBoxDisplay.TextIdent = ""
        Me.chkToolBoxDisplay.UnitNo = -1
        Me.chkToolBoxDisplay.ValueOff = 0
        Me.chkToolBoxDisplay.ValueOn = 1
        '
        'PasswordSettingForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(397, 328)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkToolBoxDisplay)
        Me.Controls.Add(Me.btnPasswordChange)
        Me.Controls.Add(Me.chkDisplayLayoutChange)
        Me.Controls.Add(Me.chkSimpleAdjustment)
        Me.Controls.Add(Me.chkAdjustmentSettingChange)
        Me.Controls.Add(Me.rdoPasswordUsed)
        Me.Controls.Add(Me.rdoPasswordNoUsed)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnHelp)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PasswordSettingForm"
        Me.Text = "PasswordSettingForm"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents btnHelp As FZ_CustomControl.ImageButton
    Friend WithEvents rdoPasswordNoUsed As FZ_CustomControl.RadioButtonEx
    Friend WithEvents rdoPasswordUsed As FZ_CustomControl.RadioButtonEx
    Friend WithEvents chkAdjustmentSettingChange As FZ_CustomControl.CheckBoxEx
    Friend WithEvents chkSimpleAdjustment As FZ_CustomControl.CheckBoxEx
    Friend WithEvents chkDisplayLayoutChange As FZ_CustomControl.CheckBoxEx
    Friend WithEvents btnPasswordChange As FZ_CustomControl.ImageButton
    Friend WithEvents chkToolBoxDisplay As FZ_CustomControl.CheckBoxEx
End Class
