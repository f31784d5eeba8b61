Imports FZ_CustomControl

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ComplianceSettingForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ComplianceSettingForm))
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.GroupPanel1 = New FZ_CustomControl.GroupPanel
        Me.rdComplianceModeNone = New FZ_CustomControl.RadioButtonEx
        Me.rdComplianceModePart11 = New FZ_CustomControl.RadioButtonEx
        Me.lblAuditTrailModeNotice = New FZ_CustomControl.LabelEx
        Me.GroupPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.IMAGE_STYLE
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(598, 264)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 6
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
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.IMAGE_STYLE
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Enabled = False
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
        Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(504, 264)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'GroupPanel1
        '
        Me.GroupPanel1.Controls.Add(Me.rdComplianceModeNone)
        Me.GroupPanel1.Controls.Add(Me.rdComplianceModePart11)
        Me.GroupPanel1.FrameColor = System.Drawing.Color.RoyalBlue
        Me.GroupPanel1.FrameWidth = 0
        Me.GroupPanel1.Location = New System.Drawing.Point(19, 147)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(405, 58)
        Me.GroupPanel1.TextIdent = ""
        Me.GroupPanel1.TitleColor = System.Drawing.Color.Black
        Me.GroupPanel1.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.GroupPanel1.TitleText = ""
        Me.GroupPanel1.TransparentBackground = True
        '
        'rdComplianceModeNone
        '
        Me.rdComplianceModeNone.DataIdent = ""
        Me.rdComplianceModeNone.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.rdComplianceModeNone.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdComplianceModeNone.Location = New System.Drawing.Point(3, 3)
        Me.rdComplianceModeNone.Name = "rdComplianceModeNone"
        Me.rdComplianceModeNone.RefreshWindow = Nothing
        Me.rdComplianceModeNone.Size = New System.Drawing.Size(297, 21)
        Me.rdComplianceModeNone.TabIndex = 0
        Me.rdComplianceModeNone.TabStop = False
        Me.rdComplianceModeNone.Text = "None "
        Me.rdComplianceModeNone.TextIdent = ""
        Me.rdComplianceModeNone.TransparentBackground = True
        Me.rdComplianceModeNone.UnitNo = -1
        Me.rdComplianceModeNone.Value = -9999
        '
        'rdComplianceModePart11
        '
        Me.rdComplianceModePart11.Checked = True
        Me.rdComplianceModePart11.DataIdent = ""
        Me.rdComplianceModePart11.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.rdComplianceModePart11.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdComplianceModePart11.Location = New System.Drawing.Point(3, 30)
        Me.rdComplianceModePart11.Name = "rdComplianceModePart11"
        Me.rdComplianceModePart11.RefreshWindow = Nothing
        Me.rdComplianceModePart11.Size = New System.Drawing.Size(297, 21)
        Me.rdComplianceModePart11.TabIndex = 1
        Me.rdComplianceModePart11.Text = "part11 "
        Me.rdComplianceModePart11.TextIdent = ""
        Me.rdComplianceModePart11.TransparentBackground = True
        Me.rdComplianceModePart11.UnitNo = -1
        Me.rdComplianceModePart11.Value = -9999
        '
        'lblAuditTrailModeNotice
        '
        Me.lblAuditTrailModeNotice.DataIdent = ""
        Me.lblAuditTrailModeNotice.DataType = FZ_CustomControl.DATATYPE.BOOL
        Me.lblAuditTrailModeNotice.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblAuditTrailModeNotice.Location = New System.Drawing.Point(19, 16)
        Me.lblAuditTrailModeNotice.Name = "lblAuditTrailModeNotice"
        Me.lblAuditTrailModeNotice.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAuditTrailModeNotice.RefreshWindow = Nothing
        Me.lblAuditTrailModeNotice.Size = New System.Drawing.Size(653, 125)
        Me.lblAuditTrailModeNotice.StopChangeEvent = True
        Me.lblAuditTrailModeNotice.TabIndex = 7
        Me.lblAuditTrailModeNotice.Text = "コンプライアンスに関する設定を選択してください。選択後はコントローラを再起動してください。;次の再起動から、選択した設定値が反映されます。;;設定値を変更すると、コントとローラが初期化されま" & _
            "す。;変更前に、現在のデータを外部ストレージにバックアップしてください。"
        Me.lblAuditTrailModeNotice.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAuditTrailModeNotice.TextIdent = ""
        Me.lblAuditTrailModeNotice.TransparentBackground = True
        Me.lblAuditTrailModeNotice.UnitNo = -1
        '
        'ComplianceSettingForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(703, 323)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblAuditTrailModeNotice)
        Me.Controls.Add(Me.GroupPanel1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ComplianceSettingForm"
        Me.Text = "PasswordPolicySettingForm"
        Me.GroupPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents GroupPanel1 As FZ_CustomControl.GroupPanel
    Friend WithEvents rdComplianceModeNone As FZ_CustomControl.RadioButtonEx
    Friend WithEvents rdComplianceModePart11 As FZ_CustomControl.RadioButtonEx
    Friend WithEvents lblAuditTrailModeNotice As FZ_CustomControl.LabelEx
End Class
