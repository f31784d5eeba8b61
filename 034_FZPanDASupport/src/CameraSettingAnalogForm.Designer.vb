<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CameraSettingAnalogForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CameraSettingAnalogForm))
        Me.lblCameraType = New FZ_CustomControl.LabelEx
        Me.lblLightType = New FZ_CustomControl.LabelEx
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.btnHelp = New FZ_CustomControl.ImageButton
        Me.lblCamera0 = New FZ_CustomControl.LabelEx
        Me.lblCamera1 = New FZ_CustomControl.LabelEx
        Me.lblCamera2 = New FZ_CustomControl.LabelEx
        Me.lblCamera3 = New FZ_CustomControl.LabelEx
        Me.cmbCameraType0 = New System.Windows.Forms.ComboBox
        Me.cmbCameraType1 = New System.Windows.Forms.ComboBox
        Me.cmbCameraType2 = New System.Windows.Forms.ComboBox
        Me.cmbCameraType3 = New System.Windows.Forms.ComboBox
        Me.cmbLightType0 = New System.Windows.Forms.ComboBox
        Me.cmbLightType1 = New System.Windows.Forms.ComboBox
        Me.cmbLightType2 = New System.Windows.Forms.ComboBox
        Me.cmbLightType3 = New System.Windows.Forms.ComboBox
        Me.btnSet0 = New FZ_CustomControl.ImageButton
        Me.btnSet1 = New FZ_CustomControl.ImageButton
        Me.btnSet2 = New FZ_CustomControl.ImageButton
        Me.btnSet3 = New FZ_CustomControl.ImageButton
        Me.SuspendLayout()
        '
        'lblCameraType
        '
        Me.lblCameraType.DataIdent = ""
        Me.lblCameraType.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblCameraType.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCameraType.Location = New System.Drawing.Point(117, 13)
        Me.lblCameraType.Name = "lblCameraType"
        Me.lblCameraType.RefreshWindow = Nothing
        Me.lblCameraType.Size = New System.Drawing.Size(92, 25)
        Me.lblCameraType.StopChangeEvent = True
        Me.lblCameraType.TabIndex = 0
        Me.lblCameraType.Text = "CameraType"
        Me.lblCameraType.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCameraType.TextIdent = ""
        Me.lblCameraType.TransparentBackground = True
        Me.lblCameraType.UnitNo = -1
        '
        'lblLightType
        '
        Me.lblLightType.DataIdent = ""
        Me.lblLightType.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblLightType.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblLightType.Location = New System.Drawing.Point(445, 13)
        Me.lblLightType.Name = "lblLightType"
        Me.lblLightType.RefreshWindow = Nothing
        Me.lblLightType.Size = New System.Drawing.Size(92, 25)
        Me.lblLightType.StopChangeEvent = True
        Me.lblLightType.TabIndex = 1
        Me.lblLightType.Text = "LightType"
        Me.lblLightType.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblLightType.TextIdent = ""
        Me.lblLightType.TransparentBackground = True
        Me.lblLightType.UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = CType(0, FZ_CustomControl.ButtonStyle)
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(565, 204)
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
        Me.btnOK.ButtonStyle = CType(0, FZ_CustomControl.ButtonStyle)
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
        Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(467, 204)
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
        Me.btnHelp.ButtonStyle = CType(0, FZ_CustomControl.ButtonStyle)
        Me.btnHelp.DataIdent = ""
        Me.btnHelp.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnHelp.DropDownMenu = Nothing
        Me.btnHelp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnHelp.Icon = Nothing
        Me.btnHelp.IconDisabled = Nothing
        Me.btnHelp.ImageDisabled = CType(resources.GetObject("btnHelp.ImageDisabled"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledOFF = CType(resources.GetObject("btnHelp.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledON = CType(resources.GetObject("btnHelp.ImageEnabledON"), System.Drawing.Image)
        Me.btnHelp.Location = New System.Drawing.Point(17, 204)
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
        Me.btnHelp.Visible = False
        '
        'lblCamera0
        '
        Me.lblCamera0.DataIdent = ""
        Me.lblCamera0.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblCamera0.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCamera0.Location = New System.Drawing.Point(18, 44)
        Me.lblCamera0.Name = "lblCamera0"
        Me.lblCamera0.RefreshWindow = Nothing
        Me.lblCamera0.Size = New System.Drawing.Size(92, 25)
        Me.lblCamera0.StopChangeEvent = True
        Me.lblCamera0.TabIndex = 20
        Me.lblCamera0.Text = "Camera0"
        Me.lblCamera0.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCamera0.TextIdent = ""
        Me.lblCamera0.TransparentBackground = True
        Me.lblCamera0.UnitNo = -1
        '
        'lblCamera1
        '
        Me.lblCamera1.DataIdent = ""
        Me.lblCamera1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblCamera1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCamera1.Location = New System.Drawing.Point(18, 84)
        Me.lblCamera1.Name = "lblCamera1"
        Me.lblCamera1.RefreshWindow = Nothing
        Me.lblCamera1.Size = New System.Drawing.Size(92, 25)
        Me.lblCamera1.StopChangeEvent = True
        Me.lblCamera1.TabIndex = 21
        Me.lblCamera1.Text = "Camera1"
        Me.lblCamera1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCamera1.TextIdent = ""
        Me.lblCamera1.TransparentBackground = True
        Me.lblCamera1.UnitNo = -1
        '
        'lblCamera2
        '
        Me.lblCamera2.DataIdent = ""
        Me.lblCamera2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblCamera2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCamera2.Location = New System.Drawing.Point(18, 127)
        Me.lblCamera2.Name = "lblCamera2"
        Me.lblCamera2.RefreshWindow = Nothing
        Me.lblCamera2.Size = New System.Drawing.Size(92, 25)
        Me.lblCamera2.StopChangeEvent = True
        Me.lblCamera2.TabIndex = 22
        Me.lblCamera2.Text = "Camera2"
        Me.lblCamera2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCamera2.TextIdent = ""
        Me.lblCamera2.TransparentBackground = True
        Me.lblCamera2.UnitNo = -1
        '
        'lblCamera3
        '
        Me.lblCamera3.DataIdent = ""
        Me.lblCamera3.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblCamera3.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCamera3.Location = New System.Drawing.Point(18, 167)
        Me.lblCamera3.Name = "lblCamera3"
        Me.lblCamera3.RefreshWindow = Nothing
        Me.lblCamera3.Size = New System.Drawing.Size(92, 25)
        Me.lblCamera3.StopChangeEvent = True
        Me.lblCamera3.TabIndex = 23
        Me.lblCamera3.Text = "Camera3"
        Me.lblCamera3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCamera3.TextIdent = ""
        Me.lblCamera3.TransparentBackground = True
        Me.lblCamera3.UnitNo = -1
        '
        'cmbCameraType0
        '
        Me.cmbCameraType0.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbCameraType0.Location = New System.Drawing.Point(117, 44)
        Me.cmbCameraType0.Name = "cmbCameraType0"
        Me.cmbCameraType0.Size = New System.Drawing.Size(246, 20)
        Me.cmbCameraType0.TabIndex = 24
        '
        'cmbCameraType1
        '
        Me.cmbCameraType1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbCameraType1.Location = New System.Drawing.Point(117, 84)
        Me.cmbCameraType1.Name = "cmbCameraType1"
        Me.cmbCameraType1.Size = New System.Drawing.Size(246, 20)
        Me.cmbCameraType1.TabIndex = 25
        '
        'cmbCameraType2
        '
        Me.cmbCameraType2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbCameraType2.Location = New System.Drawing.Point(117, 127)
        Me.cmbCameraType2.Name = "cmbCameraType2"
        Me.cmbCameraType2.Size = New System.Drawing.Size(246, 20)
        Me.cmbCameraType2.TabIndex = 26
        '
        'cmbCameraType3
        '
        Me.cmbCameraType3.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbCameraType3.Location = New System.Drawing.Point(116, 167)
        Me.cmbCameraType3.Name = "cmbCameraType3"
        Me.cmbCameraType3.Size = New System.Drawing.Size(247, 20)
        Me.cmbCameraType3.TabIndex = 27
        '
        'cmbLightType0
        '
        Me.cmbLightType0.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbLightType0.Location = New System.Drawing.Point(445, 44)
        Me.cmbLightType0.Name = "cmbLightType0"
        Me.cmbLightType0.Size = New System.Drawing.Size(159, 20)
        Me.cmbLightType0.TabIndex = 28
        '
        'cmbLightType1
        '
        Me.cmbLightType1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbLightType1.Location = New System.Drawing.Point(445, 84)
        Me.cmbLightType1.Name = "cmbLightType1"
        Me.cmbLightType1.Size = New System.Drawing.Size(159, 20)
        Me.cmbLightType1.TabIndex = 29
        '
        'cmbLightType2
        '
        Me.cmbLightType2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbLightType2.Location = New System.Drawing.Point(445, 127)
        Me.cmbLightType2.Name = "cmbLightType2"
        Me.cmbLightType2.Size = New System.Drawing.Size(159, 20)
        Me.cmbLightType2.TabIndex = 30
        '
        'cmbLightType3
        '
        Me.cmbLightType3.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbLightType3.Location = New System.Drawing.Point(445, 167)
        Me.cmbLightType3.Name = "cmbLightType3"
        Me.cmbLightType3.Size = New System.Drawing.Size(159, 20)
        Me.cmbLightType3.TabIndex = 31
        '
        'btnSet0
        '
        Me.btnSet0.BorderColor = System.Drawing.Color.Empty
        Me.btnSet0.ButtonStyle = CType(0, FZ_CustomControl.ButtonStyle)
        Me.btnSet0.DataIdent = ""
        Me.btnSet0.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnSet0.DropDownMenu = Nothing
        Me.btnSet0.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnSet0.Icon = Nothing
        Me.btnSet0.IconDisabled = Nothing
        Me.btnSet0.ImageDisabled = CType(resources.GetObject("btnSet0.ImageDisabled"), System.Drawing.Image)
        Me.btnSet0.ImageEnabledOFF = CType(resources.GetObject("btnSet0.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnSet0.ImageEnabledON = CType(resources.GetObject("btnSet0.ImageEnabledON"), System.Drawing.Image)
        Me.btnSet0.Location = New System.Drawing.Point(379, 44)
        Me.btnSet0.Name = "btnSet0"
        Me.btnSet0.RefreshWindow = Nothing
        Me.btnSet0.Size = New System.Drawing.Size(44, 23)
        Me.btnSet0.StopChangeEvent = True
        Me.btnSet0.TabIndex = 32
        Me.btnSet0.Text = "Set0"
        Me.btnSet0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSet0.TextIdent = ""
        Me.btnSet0.TransparentBackground = False
        Me.btnSet0.UnitNo = -1
        '
        'btnSet1
        '
        Me.btnSet1.BorderColor = System.Drawing.Color.Empty
        Me.btnSet1.ButtonStyle = CType(0, FZ_CustomControl.ButtonStyle)
        Me.btnSet1.DataIdent = ""
        Me.btnSet1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnSet1.DropDownMenu = Nothing
        Me.btnSet1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnSet1.Icon = Nothing
        Me.btnSet1.IconDisabled = Nothing
        Me.btnSet1.ImageDisabled = CType(resources.GetObject("btnSet1.ImageDisabled"), System.Drawing.Image)
        Me.btnSet1.ImageEnabledOFF = CType(resources.GetObject("btnSet1.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnSet1.ImageEnabledON = CType(resources.GetObject("btnSet1.ImageEnabledON"), System.Drawing.Image)
        Me.btnSet1.Location = New System.Drawing.Point(379, 84)
        Me.btnSet1.Name = "btnSet1"
        Me.btnSet1.RefreshWindow = Nothing
        Me.btnSet1.Size = New System.Drawing.Size(44, 23)
        Me.btnSet1.StopChangeEvent = True
        Me.btnSet1.TabIndex = 33
        Me.btnSet1.Text = "Set1"
        Me.btnSet1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSet1.TextIdent = ""
        Me.btnSet1.TransparentBackground = False
        Me.btnSet1.UnitNo = -1
        '
        'btnSet2
        '
        Me.btnSet2.BorderColor = System.Drawing.Color.Empty
        Me.btnSet2.ButtonStyle = CType(0, FZ_CustomControl.ButtonStyle)
        Me.btnSet2.DataIdent = ""
        Me.btnSet2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnSet2.DropDownMenu = Nothing
        Me.btnSet2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnSet2.Icon = Nothing
        Me.btnSet2.IconDisabled = Nothing
        Me.btnSet2.ImageDisabled = CType(resources.GetObject("btnSet2.ImageDisabled"), System.Drawing.Image)
        Me.btnSet2.ImageEnabledOFF = CType(resources.GetObject("btnSet2.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnSet2.ImageEnabledON = CType(resources.GetObject("btnSet2.ImageEnabledON"), System.Drawing.Image)
        Me.btnSet2.Location = New System.Drawing.Point(379, 127)
        Me.btnSet2.Name = "btnSet2"
        Me.btnSet2.RefreshWindow = Nothing
        Me.btnSet2.Size = New System.Drawing.Size(44, 23)
        Me.btnSet2.StopChangeEvent = True
        Me.btnSet2.TabIndex = 34
        Me.btnSet2.Text = "Set2"
        Me.btnSet2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSet2.TextIdent = ""
        Me.btnSet2.TransparentBackground = False
        Me.btnSet2.UnitNo = -1
        '
        'btnSet3
        '
        Me.btnSet3.BorderColor = System.Drawing.Color.Empty
        Me.btnSet3.ButtonStyle = CType(0, FZ_CustomControl.ButtonStyle)
        Me.btnSet3.DataIdent = ""
        Me.btnSet3.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnSet3.DropDownMenu = Nothing
        Me.btnSet3.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnSet3.Icon = Nothing
        Me.btnSet3.IconDisabled = Nothing
        Me.btnSet3.ImageDisabled = CType(resources.GetObject("btnSet3.ImageDisabled"), System.Drawing.Image)
        Me.btnSet3.ImageEnabledOFF = CType(resources.GetObject("btnSet3.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnSet3.ImageEnabledON = CType(resources.GetObject("btnSet3.ImageEnabledON"), System.Drawing.Image)
        Me.btnSet3.Location = New System.Drawing.Point(379, 167)
        Me.btnSet3.Name = "btnSet3"
        Me.btnSet3.RefreshWindow = Nothing
        Me.btnSet3.Size = New System.Drawing.Size(44, 23)
        Me.btnSet3.StopChangeEvent = True
        Me.btnSet3.TabIndex = 35
        Me.btnSet3.Text = "Set3"
        Me.btnSet3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSet3.TextIdent = ""
        Me.btnSet3.TransparentBackground = False
        Me.btnSet3.UnitNo = -1
        '
        'CameraSettingAnalogForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(660, 259)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnSet3)
        Me.Controls.Add(Me.btnSet2)
        Me.Controls.Add(Me.btnSet1)
        Me.Controls.Add(Me.btnSet0)
        Me.Controls.Add(Me.cmbLightType3)
        Me.Controls.Add(Me.cmbLightType2)
        Me.Controls.Add(Me.cmbLightType1)
        Me.Controls.Add(Me.cmbLightType0)
        Me.Controls.Add(Me.cmbCameraType3)
        Me.Controls.Add(Me.cmbCameraType2)
        Me.Controls.Add(Me.cmbCameraType1)
        Me.Controls.Add(Me.cmbCameraType0)
        Me.Controls.Add(Me.lblCamera3)
        Me.Controls.Add(Me.lblCamera2)
        Me.Controls.Add(Me.lblCamera1)
        Me.Controls.Add(Me.lblCamera0)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.lblLightType)
        Me.Controls.Add(Me.lblCameraType)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CameraSettingAnalogForm"
        Me.Text = "CameraSettingAnalogForm"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblCameraType As FZ_CustomControl.LabelEx
    Friend WithEvents lblLightType As FZ_CustomControl.LabelEx
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents btnHelp As FZ_CustomControl.ImageButton
    Friend WithEvents lblCamera0 As FZ_CustomControl.LabelEx
    Friend WithEvents lblCamera1 As FZ_CustomControl.LabelEx
    Friend WithEvents lblCamera2 As FZ_CustomControl.LabelEx
    Friend WithEvents lblCamera3 As FZ_CustomControl.LabelEx
    Friend WithEvents cmbCameraType0 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCameraType1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCameraType2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbCameraType3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLightType0 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLightType1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLightType2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLightType3 As System.Windows.Forms.ComboBox
    Friend WithEvents btnSet0 As FZ_CustomControl.ImageButton
    Friend WithEvents btnSet1 As FZ_CustomControl.ImageButton
    Friend WithEvents btnSet2 As FZ_CustomControl.ImageButton
    Friend WithEvents btnSet3 As FZ_CustomControl.ImageButton
End Class
