<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CameraSettingIEEE1394Form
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CameraSettingIEEE1394Form))
		Me.lblCameraID = New FZ_CustomControl.LabelEx
		Me.lblCamera0 = New FZ_CustomControl.LabelEx
		Me.lblCamera1 = New FZ_CustomControl.LabelEx
		Me.lblCamera2 = New FZ_CustomControl.LabelEx
		Me.lblCamera3 = New FZ_CustomControl.LabelEx
		Me.btnHelp = New FZ_CustomControl.ImageButton
		Me.btnCancel = New FZ_CustomControl.ImageButton
		Me.btnOK = New FZ_CustomControl.ImageButton
		Me.btnSelectList0 = New FZ_CustomControl.ImageButton
		Me.btnSelectList3 = New FZ_CustomControl.ImageButton
		Me.btnSelectList2 = New FZ_CustomControl.ImageButton
		Me.btnSelectList1 = New FZ_CustomControl.ImageButton
		Me.skbCameraID0 = New FZ_CustomControl.SoftKeyboard2
		Me.skbCameraID1 = New FZ_CustomControl.SoftKeyboard2
		Me.skbCameraID2 = New FZ_CustomControl.SoftKeyboard2
		Me.skbCameraID3 = New FZ_CustomControl.SoftKeyboard2
		Me.lblMessage1 = New FZ_CustomControl.LabelEx
		Me.SuspendLayout()
		'
		'lblCameraID
		'
		Me.lblCameraID.DataIdent = ""
		Me.lblCameraID.DataType = CType(0, Short)
		Me.lblCameraID.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
		Me.lblCameraID.Location = New System.Drawing.Point(160, 22)
		Me.lblCameraID.Name = "lblCameraID"
		Me.lblCameraID.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.lblCameraID.RefreshWindow = Nothing
		Me.lblCameraID.Size = New System.Drawing.Size(93, 26)
		Me.lblCameraID.StopChangeEvent = True
		Me.lblCameraID.TabIndex = 0
		Me.lblCameraID.Text = "CameraID"
		Me.lblCameraID.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblCameraID.TextIdent = ""
		Me.lblCameraID.TransparentBackground = True
		Me.lblCameraID.UnitNo = -1
		'
		'lblCamera0
		'
		Me.lblCamera0.DataIdent = ""
		Me.lblCamera0.DataType = CType(0, Short)
		Me.lblCamera0.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
		Me.lblCamera0.Location = New System.Drawing.Point(17, 54)
		Me.lblCamera0.Name = "lblCamera0"
		Me.lblCamera0.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.lblCamera0.RefreshWindow = Nothing
		Me.lblCamera0.Size = New System.Drawing.Size(82, 26)
		Me.lblCamera0.StopChangeEvent = True
		Me.lblCamera0.TabIndex = 2
		Me.lblCamera0.Text = "Camera0"
		Me.lblCamera0.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblCamera0.TextIdent = ""
		Me.lblCamera0.TransparentBackground = True
		Me.lblCamera0.UnitNo = -1
		'
		'lblCamera1
		'
		Me.lblCamera1.DataIdent = ""
		Me.lblCamera1.DataType = CType(0, Short)
		Me.lblCamera1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
		Me.lblCamera1.Location = New System.Drawing.Point(17, 92)
		Me.lblCamera1.Name = "lblCamera1"
		Me.lblCamera1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.lblCamera1.RefreshWindow = Nothing
		Me.lblCamera1.Size = New System.Drawing.Size(82, 26)
		Me.lblCamera1.StopChangeEvent = True
		Me.lblCamera1.TabIndex = 5
		Me.lblCamera1.Text = "Camera1"
		Me.lblCamera1.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblCamera1.TextIdent = ""
		Me.lblCamera1.TransparentBackground = True
		Me.lblCamera1.UnitNo = -1
		'
		'lblCamera2
		'
		Me.lblCamera2.DataIdent = ""
		Me.lblCamera2.DataType = CType(0, Short)
		Me.lblCamera2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
		Me.lblCamera2.Location = New System.Drawing.Point(17, 130)
		Me.lblCamera2.Name = "lblCamera2"
		Me.lblCamera2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.lblCamera2.RefreshWindow = Nothing
		Me.lblCamera2.Size = New System.Drawing.Size(82, 27)
		Me.lblCamera2.StopChangeEvent = True
		Me.lblCamera2.TabIndex = 8
		Me.lblCamera2.Text = "Camera2"
		Me.lblCamera2.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblCamera2.TextIdent = ""
		Me.lblCamera2.TransparentBackground = True
		Me.lblCamera2.UnitNo = -1
		'
		'lblCamera3
		'
		Me.lblCamera3.DataIdent = ""
		Me.lblCamera3.DataType = CType(0, Short)
		Me.lblCamera3.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
		Me.lblCamera3.Location = New System.Drawing.Point(17, 169)
		Me.lblCamera3.Name = "lblCamera3"
		Me.lblCamera3.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.lblCamera3.RefreshWindow = Nothing
		Me.lblCamera3.Size = New System.Drawing.Size(82, 30)
		Me.lblCamera3.StopChangeEvent = True
		Me.lblCamera3.TabIndex = 11
		Me.lblCamera3.Text = "Camera3"
		Me.lblCamera3.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblCamera3.TextIdent = ""
		Me.lblCamera3.TransparentBackground = True
		Me.lblCamera3.UnitNo = -1
		'
		'btnHelp
		'
		Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.btnHelp.BorderColor = System.Drawing.Color.Empty
		Me.btnHelp.ButtonStyle = FZ_CustomControl.ButtonStyle.Default
		Me.btnHelp.DataIdent = ""
		Me.btnHelp.DataType = CType(0, Short)
		Me.btnHelp.DropDownMenu = Nothing
		Me.btnHelp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
		Me.btnHelp.Icon = Nothing
		Me.btnHelp.IconDisabled = Nothing
		Me.btnHelp.ImageDisabled = CType(resources.GetObject("btnHelp.ImageDisabled"), System.Drawing.Image)
		Me.btnHelp.ImageEnabledOFF = CType(resources.GetObject("btnHelp.ImageEnabledOFF"), System.Drawing.Image)
		Me.btnHelp.ImageEnabledON = CType(resources.GetObject("btnHelp.ImageEnabledON"), System.Drawing.Image)
		Me.btnHelp.Location = New System.Drawing.Point(17, 238)
		Me.btnHelp.Name = "btnHelp"
		Me.btnHelp.RefreshWindow = Nothing
		Me.btnHelp.Size = New System.Drawing.Size(80, 40)
		Me.btnHelp.StopChangeEvent = True
		Me.btnHelp.TabIndex = 14
		Me.btnHelp.Text = "Help"
		Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.btnHelp.TextIdent = ""
		Me.btnHelp.TransparentBackground = False
		Me.btnHelp.UnitNo = -1
		Me.btnHelp.Visible = False
		'
		'btnCancel
		'
		Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnCancel.BorderColor = System.Drawing.Color.Empty
		Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.Default
		Me.btnCancel.DataIdent = ""
		Me.btnCancel.DataType = CType(0, Short)
		Me.btnCancel.DropDownMenu = Nothing
		Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
		Me.btnCancel.Icon = Nothing
		Me.btnCancel.IconDisabled = Nothing
		Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
		Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
		Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
		Me.btnCancel.Location = New System.Drawing.Point(414, 238)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.RefreshWindow = Nothing
		Me.btnCancel.Size = New System.Drawing.Size(80, 40)
		Me.btnCancel.StopChangeEvent = True
		Me.btnCancel.TabIndex = 16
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
		Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.Default
		Me.btnOK.DataIdent = ""
		Me.btnOK.DataType = CType(0, Short)
		Me.btnOK.DropDownMenu = Nothing
		Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
		Me.btnOK.Icon = Nothing
		Me.btnOK.IconDisabled = Nothing
		Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
		Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
		Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
		Me.btnOK.Location = New System.Drawing.Point(295, 238)
		Me.btnOK.Name = "btnOK"
		Me.btnOK.RefreshWindow = Nothing
		Me.btnOK.Size = New System.Drawing.Size(80, 40)
		Me.btnOK.StopChangeEvent = True
		Me.btnOK.TabIndex = 15
		Me.btnOK.Text = "OK"
		Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.btnOK.TextIdent = ""
		Me.btnOK.TransparentBackground = False
		Me.btnOK.UnitNo = -1
		'
		'btnSelectList0
		'
		Me.btnSelectList0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnSelectList0.BorderColor = System.Drawing.Color.Empty
		Me.btnSelectList0.ButtonStyle = FZ_CustomControl.ButtonStyle.Default
		Me.btnSelectList0.DataIdent = ""
		Me.btnSelectList0.DataType = CType(0, Short)
		Me.btnSelectList0.DropDownMenu = Nothing
		Me.btnSelectList0.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
		Me.btnSelectList0.Icon = Nothing
		Me.btnSelectList0.IconDisabled = Nothing
		Me.btnSelectList0.ImageDisabled = CType(resources.GetObject("btnSelectList0.ImageDisabled"), System.Drawing.Image)
		Me.btnSelectList0.ImageEnabledOFF = CType(resources.GetObject("btnSelectList0.ImageEnabledOFF"), System.Drawing.Image)
		Me.btnSelectList0.ImageEnabledON = CType(resources.GetObject("btnSelectList0.ImageEnabledON"), System.Drawing.Image)
		Me.btnSelectList0.Location = New System.Drawing.Point(341, 54)
		Me.btnSelectList0.Name = "btnSelectList0"
		Me.btnSelectList0.RefreshWindow = Nothing
		Me.btnSelectList0.Size = New System.Drawing.Size(148, 20)
		Me.btnSelectList0.StopChangeEvent = True
		Me.btnSelectList0.TabIndex = 20
		Me.btnSelectList0.Text = "Selection from list"
		Me.btnSelectList0.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.btnSelectList0.TextIdent = ""
		Me.btnSelectList0.TransparentBackground = False
		Me.btnSelectList0.UnitNo = -1
		'
		'btnSelectList3
		'
		Me.btnSelectList3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnSelectList3.BorderColor = System.Drawing.Color.Empty
		Me.btnSelectList3.ButtonStyle = FZ_CustomControl.ButtonStyle.Default
		Me.btnSelectList3.DataIdent = ""
		Me.btnSelectList3.DataType = CType(0, Short)
		Me.btnSelectList3.DropDownMenu = Nothing
		Me.btnSelectList3.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
		Me.btnSelectList3.Icon = Nothing
		Me.btnSelectList3.IconDisabled = Nothing
		Me.btnSelectList3.ImageDisabled = CType(resources.GetObject("btnSelectList3.ImageDisabled"), System.Drawing.Image)
		Me.btnSelectList3.ImageEnabledOFF = CType(resources.GetObject("btnSelectList3.ImageEnabledOFF"), System.Drawing.Image)
		Me.btnSelectList3.ImageEnabledON = CType(resources.GetObject("btnSelectList3.ImageEnabledON"), System.Drawing.Image)
		Me.btnSelectList3.Location = New System.Drawing.Point(341, 169)
		Me.btnSelectList3.Name = "btnSelectList3"
		Me.btnSelectList3.RefreshWindow = Nothing
		Me.btnSelectList3.Size = New System.Drawing.Size(148, 20)
		Me.btnSelectList3.StopChangeEvent = True
		Me.btnSelectList3.TabIndex = 21
		Me.btnSelectList3.Text = "Selection from list"
		Me.btnSelectList3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.btnSelectList3.TextIdent = ""
		Me.btnSelectList3.TransparentBackground = False
		Me.btnSelectList3.UnitNo = -1
		'
		'btnSelectList2
		'
		Me.btnSelectList2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnSelectList2.BorderColor = System.Drawing.Color.Empty
		Me.btnSelectList2.ButtonStyle = FZ_CustomControl.ButtonStyle.Default
		Me.btnSelectList2.DataIdent = ""
		Me.btnSelectList2.DataType = CType(0, Short)
		Me.btnSelectList2.DropDownMenu = Nothing
		Me.btnSelectList2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
		Me.btnSelectList2.Icon = Nothing
		Me.btnSelectList2.IconDisabled = Nothing
		Me.btnSelectList2.ImageDisabled = CType(resources.GetObject("btnSelectList2.ImageDisabled"), System.Drawing.Image)
		Me.btnSelectList2.ImageEnabledOFF = CType(resources.GetObject("btnSelectList2.ImageEnabledOFF"), System.Drawing.Image)
		Me.btnSelectList2.ImageEnabledON = CType(resources.GetObject("btnSelectList2.ImageEnabledON"), System.Drawing.Image)
		Me.btnSelectList2.Location = New System.Drawing.Point(341, 130)
		Me.btnSelectList2.Name = "btnSelectList2"
		Me.btnSelectList2.RefreshWindow = Nothing
		Me.btnSelectList2.Size = New System.Drawing.Size(148, 20)
		Me.btnSelectList2.StopChangeEvent = True
		Me.btnSelectList2.TabIndex = 22
		Me.btnSelectList2.Text = "Selection from list"
		Me.btnSelectList2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.btnSelectList2.TextIdent = ""
		Me.btnSelectList2.TransparentBackground = False
		Me.btnSelectList2.UnitNo = -1
		'
		'btnSelectList1
		'
		Me.btnSelectList1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnSelectList1.BorderColor = System.Drawing.Color.Empty
		Me.btnSelectList1.ButtonStyle = FZ_CustomControl.ButtonStyle.Default
		Me.btnSelectList1.DataIdent = ""
		Me.btnSelectList1.DataType = CType(0, Short)
		Me.btnSelectList1.DropDownMenu = Nothing
		Me.btnSelectList1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
		Me.btnSelectList1.Icon = Nothing
		Me.btnSelectList1.IconDisabled = Nothing
		Me.btnSelectList1.ImageDisabled = CType(resources.GetObject("btnSelectList1.ImageDisabled"), System.Drawing.Image)
		Me.btnSelectList1.ImageEnabledOFF = CType(resources.GetObject("btnSelectList1.ImageEnabledOFF"), System.Drawing.Image)
		Me.btnSelectList1.ImageEnabledON = CType(resources.GetObject("btnSelectList1.ImageEnabledON"), System.Drawing.Image)
		Me.btnSelectList1.Location = New System.Drawing.Point(341, 92)
		Me.btnSelectList1.Name = "btnSelectList1"
		Me.btnSelectList1.RefreshWindow = Nothing
		Me.btnSelectList1.Size = New System.Drawing.Size(148, 20)
		Me.btnSelectList1.StopChangeEvent = True
		Me.btnSelectList1.TabIndex = 23
		Me.btnSelectList1.Text = "Selection from list"
		Me.btnSelectList1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.btnSelectList1.TextIdent = ""
		Me.btnSelectList1.TransparentBackground = False
		Me.btnSelectList1.UnitNo = -1
		'
		'skbCameraID0
		'
		Me.skbCameraID0.Caption = " "
		Me.skbCameraID0.DataIdent = ""
		Me.skbCameraID0.DataType = CType(0, Short)
		Me.skbCameraID0.ForFileName = False
		Me.skbCameraID0.JapaneseEnabled = False
		Me.skbCameraID0.Location = New System.Drawing.Point(95, 54)
		Me.skbCameraID0.MaxLength = 20
		Me.skbCameraID0.MinLength = 1
		Me.skbCameraID0.MultiLine = False
		Me.skbCameraID0.Name = "skbCameraID0"
		Me.skbCameraID0.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.skbCameraID0.ReadOnly = False
		Me.skbCameraID0.RefreshWindow = Nothing
		Me.skbCameraID0.Size = New System.Drawing.Size(217, 20)
		Me.skbCameraID0.StopChangeEvent = True
		Me.skbCameraID0.TabIndex = 24
		Me.skbCameraID0.Text = "0"
		Me.skbCameraID0.TextIdent = ""
		Me.skbCameraID0.TextIdentCaption = ""
		Me.skbCameraID0.TextString = "0"
		Me.skbCameraID0.TransparentBackground = False
		Me.skbCameraID0.UnitNo = -1
		'
		'skbCameraID1
		'
		Me.skbCameraID1.Caption = " "
		Me.skbCameraID1.DataIdent = ""
		Me.skbCameraID1.DataType = CType(0, Short)
		Me.skbCameraID1.ForFileName = False
		Me.skbCameraID1.JapaneseEnabled = False
		Me.skbCameraID1.Location = New System.Drawing.Point(95, 92)
		Me.skbCameraID1.MaxLength = 20
		Me.skbCameraID1.MinLength = 1
		Me.skbCameraID1.MultiLine = False
		Me.skbCameraID1.Name = "skbCameraID1"
		Me.skbCameraID1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.skbCameraID1.ReadOnly = False
		Me.skbCameraID1.RefreshWindow = Nothing
		Me.skbCameraID1.Size = New System.Drawing.Size(217, 20)
		Me.skbCameraID1.StopChangeEvent = True
		Me.skbCameraID1.TabIndex = 25
		Me.skbCameraID1.Text = "0"
		Me.skbCameraID1.TextIdent = ""
		Me.skbCameraID1.TextIdentCaption = ""
		Me.skbCameraID1.TextString = "0"
		Me.skbCameraID1.TransparentBackground = False
		Me.skbCameraID1.UnitNo = -1
		'
		'skbCameraID2
		'
		Me.skbCameraID2.Caption = " "
		Me.skbCameraID2.DataIdent = ""
		Me.skbCameraID2.DataType = CType(0, Short)
		Me.skbCameraID2.ForFileName = False
		Me.skbCameraID2.JapaneseEnabled = False
		Me.skbCameraID2.Location = New System.Drawing.Point(95, 130)
		Me.skbCameraID2.MaxLength = 20
		Me.skbCameraID2.MinLength = 1
		Me.skbCameraID2.MultiLine = False
		Me.skbCameraID2.Name = "skbCameraID2"
		Me.skbCameraID2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.skbCameraID2.ReadOnly = False
		Me.skbCameraID2.RefreshWindow = Nothing
		Me.skbCameraID2.Size = New System.Drawing.Size(217, 20)
		Me.skbCameraID2.StopChangeEvent = True
		Me.skbCameraID2.TabIndex = 26
		Me.skbCameraID2.Text = "0"
		Me.skbCameraID2.TextIdent = ""
		Me.skbCameraID2.TextIdentCaption = ""
		Me.skbCameraID2.TextString = "0"
		Me.skbCameraID2.TransparentBackground = False
		Me.skbCameraID2.UnitNo = -1
		'
		'skbCameraID3
		'
		Me.skbCameraID3.Caption = " "
		Me.skbCameraID3.DataIdent = ""
		Me.skbCameraID3.DataType = CType(0, Short)
		Me.skbCameraID3.ForFileName = False
		Me.skbCameraID3.JapaneseEnabled = False
		Me.skbCameraID3.Location = New System.Drawing.Point(95, 169)
		Me.skbCameraID3.MaxLength = 20
		Me.skbCameraID3.MinLength = 1
		Me.skbCameraID3.MultiLine = False
		Me.skbCameraID3.Name = "skbCameraID3"
		Me.skbCameraID3.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.skbCameraID3.ReadOnly = False
		Me.skbCameraID3.RefreshWindow = Nothing
		Me.skbCameraID3.Size = New System.Drawing.Size(217, 20)
		Me.skbCameraID3.StopChangeEvent = True
		Me.skbCameraID3.TabIndex = 27
		Me.skbCameraID3.Text = "0"
		Me.skbCameraID3.TextIdent = ""
		Me.skbCameraID3.TextIdentCaption = ""
		Me.skbCameraID3.TextString = "0"
		Me.skbCameraID3.TransparentBackground = False
		Me.skbCameraID3.UnitNo = -1
		'
		'lblMessage1
		'
		Me.lblMessage1.DataIdent = ""
		Me.lblMessage1.DataType = CType(0, Short)
		Me.lblMessage1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
		Me.lblMessage1.Location = New System.Drawing.Point(17, 205)
		Me.lblMessage1.Name = "lblMessage1"
		Me.lblMessage1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
		Me.lblMessage1.RefreshWindow = Nothing
		Me.lblMessage1.Size = New System.Drawing.Size(477, 17)
		Me.lblMessage1.StopChangeEvent = True
		Me.lblMessage1.TabIndex = 28
		Me.lblMessage1.Text = "Set CameraID without leaving a interval."
		Me.lblMessage1.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.lblMessage1.TextIdent = ""
		Me.lblMessage1.TransparentBackground = True
		Me.lblMessage1.UnitNo = -1
		'
		'CameraSettingIEEE1394Form
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.ClientSize = New System.Drawing.Size(526, 292)
		Me.ControlBox = False
		Me.Controls.Add(Me.lblMessage1)
		Me.Controls.Add(Me.skbCameraID3)
		Me.Controls.Add(Me.skbCameraID2)
		Me.Controls.Add(Me.skbCameraID1)
		Me.Controls.Add(Me.skbCameraID0)
		Me.Controls.Add(Me.btnSelectList1)
		Me.Controls.Add(Me.btnSelectList2)
		Me.Controls.Add(Me.btnSelectList3)
		Me.Controls.Add(Me.btnSelectList0)
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.btnOK)
		Me.Controls.Add(Me.btnHelp)
		Me.Controls.Add(Me.lblCamera3)
		Me.Controls.Add(Me.lblCamera2)
		Me.Controls.Add(Me.lblCamera1)
		Me.Controls.Add(Me.lblCamera0)
		Me.Controls.Add(Me.lblCameraID)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "CameraSettingIEEE1394Form"
		Me.Text = "CameraSettingIEEE1394Form"
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents lblCameraID As FZ_CustomControl.LabelEx
	Friend WithEvents lblCamera0 As FZ_CustomControl.LabelEx
	Friend WithEvents lblCamera1 As FZ_CustomControl.LabelEx
	Friend WithEvents lblCamera2 As FZ_CustomControl.LabelEx
	Friend WithEvents lblCamera3 As FZ_CustomControl.LabelEx
	Friend WithEvents btnHelp As FZ_CustomControl.ImageButton
	Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
	Friend WithEvents btnOK As FZ_CustomControl.ImageButton
	Friend WithEvents btnSelectList0 As FZ_CustomControl.ImageButton
	Friend WithEvents btnSelectList3 As FZ_CustomControl.ImageButton
	Friend WithEvents btnSelectList2 As FZ_CustomControl.ImageButton
	Friend WithEvents btnSelectList1 As FZ_CustomControl.ImageButton
	Friend WithEvents skbCameraID0 As FZ_CustomControl.SoftKeyboard2
	Friend WithEvents skbCameraID1 As FZ_CustomControl.SoftKeyboard2
	Friend WithEvents skbCameraID2 As FZ_CustomControl.SoftKeyboard2
	Friend WithEvents skbCameraID3 As FZ_CustomControl.SoftKeyboard2
	Friend WithEvents lblMessage1 As FZ_CustomControl.LabelEx
End Class
