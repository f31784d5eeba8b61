<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LightSettingControl
    Inherits System.Windows.Forms.UserControl

    'UserControl は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LightSettingControl))
        Me.imglstIntel = New System.Windows.Forms.ImageList
        Me.imglstLTC50 = New System.Windows.Forms.ImageList
        Me.imglstLTC20 = New System.Windows.Forms.ImageList
        Me.grpLightSetting = New FZ_CustomControl.GroupPanel
        Me.chbLightConst = New FZ_CustomControl.CheckBoxEx
        Me.cmbGainMode = New FZ_CustomControl.ComboBoxEx
        Me.chbLEDLightSet = New FZ_CustomControl.CheckBoxEx
        Me.lblUseChannel = New FZ_CustomControl.LabelEx
        Me.cmbStroboCh = New FZ_CustomControl.ComboBoxEx
        Me.lblPartsNo = New FZ_CustomControl.LabelEx
        Me.lblGainMode = New FZ_CustomControl.LabelEx
        Me.lblPartsTitle = New FZ_CustomControl.LabelEx
        Me.lblNotConnected = New FZ_CustomControl.LabelEx
        Me.picImage = New System.Windows.Forms.PictureBox
        Me.btnTurn = New FZ_CustomControl.ImageButton
        Me.btnSelectPattern = New FZ_CustomControl.ImageButton
        Me.lstLightSetting = New System.Windows.Forms.ListView
        Me.sldPartsValue = New FZ_CustomControl.SliderSet
        Me.imglstMG = New System.Windows.Forms.ImageList
        Me.imglstLTA200 = New System.Windows.Forms.ImageList
        Me.imglstLTA100 = New System.Windows.Forms.ImageList
        Me.imglstSQ = New System.Windows.Forms.ImageList
        Me.imglstTCC1 = New System.Windows.Forms.ImageList
        Me.imglstTCC4 = New System.Windows.Forms.ImageList
        Me.grpLightSetting.SuspendLayout()
        Me.SuspendLayout()
        '
        'imglstIntel
        '
        Me.imglstIntel.ImageSize = New System.Drawing.Size(100, 100)
        Me.imglstIntel.Images.Clear()
        Me.imglstIntel.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.imglstIntel.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        Me.imglstIntel.Images.Add(CType(resources.GetObject("resource2"), System.Drawing.Image))
        Me.imglstIntel.Images.Add(CType(resources.GetObject("resource3"), System.Drawing.Image))
        '
        'imglstLTC50
        '
        Me.imglstLTC50.ImageSize = New System.Drawing.Size(100, 100)
        Me.imglstLTC50.Images.Clear()
        Me.imglstLTC50.Images.Add(CType(resources.GetObject("resource4"), System.Drawing.Image))
        Me.imglstLTC50.Images.Add(CType(resources.GetObject("resource5"), System.Drawing.Image))
        Me.imglstLTC50.Images.Add(CType(resources.GetObject("resource6"), System.Drawing.Image))
        Me.imglstLTC50.Images.Add(CType(resources.GetObject("resource7"), System.Drawing.Image))
        '
        'imglstLTC20
        '
        Me.imglstLTC20.ImageSize = New System.Drawing.Size(100, 100)
        Me.imglstLTC20.Images.Clear()
        Me.imglstLTC20.Images.Add(CType(resources.GetObject("resource8"), System.Drawing.Image))
        Me.imglstLTC20.Images.Add(CType(resources.GetObject("resource9"), System.Drawing.Image))
        Me.imglstLTC20.Images.Add(CType(resources.GetObject("resource10"), System.Drawing.Image))
        Me.imglstLTC20.Images.Add(CType(resources.GetObject("resource11"), System.Drawing.Image))
        '
        'grpLightSetting
        '
        Me.grpLightSetting.Controls.Add(Me.chbLightConst)
        Me.grpLightSetting.Controls.Add(Me.cmbGainMode)
        Me.grpLightSetting.Controls.Add(Me.chbLEDLightSet)
        Me.grpLightSetting.Controls.Add(Me.lblUseChannel)
        Me.grpLightSetting.Controls.Add(Me.cmbStroboCh)
        Me.grpLightSetting.Controls.Add(Me.lblPartsNo)
        Me.grpLightSetting.Controls.Add(Me.lblGainMode)
        Me.grpLightSetting.Controls.Add(Me.lblPartsTitle)
        Me.grpLightSetting.Controls.Add(Me.lblNotConnected)
        Me.grpLightSetting.Controls.Add(Me.picImage)
        Me.grpLightSetting.Controls.Add(Me.btnTurn)
        Me.grpLightSetting.Controls.Add(Me.btnSelectPattern)
        Me.grpLightSetting.Controls.Add(Me.lstLightSetting)
        Me.grpLightSetting.Controls.Add(Me.sldPartsValue)
        Me.grpLightSetting.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpLightSetting.FrameWidth = 2
        Me.grpLightSetting.Location = New System.Drawing.Point(0, 0)
        Me.grpLightSetting.Name = "grpLightSetting"
        Me.grpLightSetting.Size = New System.Drawing.Size(341, 294)
        Me.grpLightSetting.TextIdent = ""
        Me.grpLightSetting.TitleColor = System.Drawing.SystemColors.WindowText
        Me.grpLightSetting.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpLightSetting.TitleText = "照明調整設定"
        Me.grpLightSetting.TransparentBackground = True
        '
        'chbLightConst
        '
        Me.chbLightConst.DataIdent = ""
        Me.chbLightConst.DataType = CType(4, Byte)
        Me.chbLightConst.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chbLightConst.Location = New System.Drawing.Point(19, 176)
        Me.chbLightConst.Name = "chbLightConst"
        Me.chbLightConst.RefreshWindow = Nothing
        Me.chbLightConst.Size = New System.Drawing.Size(115, 21)
        Me.chbLightConst.TabIndex = 41
        Me.chbLightConst.Text = "常時点灯する　"
        Me.chbLightConst.TextIdent = ""
        Me.chbLightConst.UnitNo = -1
        Me.chbLightConst.ValueOff = 0
        Me.chbLightConst.ValueOn = 1
        Me.chbLightConst.Visible = False
        '
        'cmbGainMode
        '
        Me.cmbGainMode.DataIdent = ""
        Me.cmbGainMode.DataType = CType(4, Byte)
        Me.cmbGainMode.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbGainMode.Location = New System.Drawing.Point(125, 197)
        Me.cmbGainMode.Name = "cmbGainMode"
        Me.cmbGainMode.RefreshWindow = Nothing
        Me.cmbGainMode.Size = New System.Drawing.Size(145, 20)
        Me.cmbGainMode.TabIndex = 39
        Me.cmbGainMode.UnitNo = -1
        '
        'chbLEDLightSet
        '
        Me.chbLEDLightSet.Checked = True
        Me.chbLEDLightSet.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbLEDLightSet.DataIdent = ""
        Me.chbLEDLightSet.DataType = CType(0, Byte)
        Me.chbLEDLightSet.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chbLEDLightSet.Location = New System.Drawing.Point(12, 73)
        Me.chbLEDLightSet.Name = "chbLEDLightSet"
        Me.chbLEDLightSet.RefreshWindow = Nothing
        Me.chbLEDLightSet.Size = New System.Drawing.Size(124, 18)
        Me.chbLEDLightSet.TabIndex = 37
        Me.chbLEDLightSet.Text = "照明を使用する"
        Me.chbLEDLightSet.TextIdent = ""
        Me.chbLEDLightSet.UnitNo = -1
        Me.chbLEDLightSet.ValueOff = 0
        Me.chbLEDLightSet.ValueOn = 1
        Me.chbLEDLightSet.Visible = False
        '
        'lblUseChannel
        '
        Me.lblUseChannel.DataIdent = ""
        Me.lblUseChannel.DataType = CType(0, Byte)
        Me.lblUseChannel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblUseChannel.Location = New System.Drawing.Point(17, 160)
        Me.lblUseChannel.Name = "lblUseChannel"
        Me.lblUseChannel.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblUseChannel.RefreshWindow = Nothing
        Me.lblUseChannel.Size = New System.Drawing.Size(102, 17)
        Me.lblUseChannel.StopChangeEvent = True
        Me.lblUseChannel.TabIndex = 35
        Me.lblUseChannel.Text = "使用チャネル : "
        Me.lblUseChannel.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblUseChannel.TextIdent = ""
        Me.lblUseChannel.TransparentBackground = True
        Me.lblUseChannel.UnitNo = -1
        Me.lblUseChannel.Visible = False
        '
        'cmbStroboCh
        '
        Me.cmbStroboCh.DataIdent = ""
        Me.cmbStroboCh.DataType = CType(4, Byte)
        Me.cmbStroboCh.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbStroboCh.Items.Add("CH0～CH3")
        Me.cmbStroboCh.Items.Add("CH4～CH7")
        Me.cmbStroboCh.Items.Add("CH0～CH7")
        Me.cmbStroboCh.Location = New System.Drawing.Point(125, 154)
        Me.cmbStroboCh.Name = "cmbStroboCh"
        Me.cmbStroboCh.RefreshWindow = Nothing
        Me.cmbStroboCh.Size = New System.Drawing.Size(91, 20)
        Me.cmbStroboCh.TabIndex = 34
        Me.cmbStroboCh.UnitNo = -1
        Me.cmbStroboCh.Visible = False
        '
        'lblPartsNo
        '
        Me.lblPartsNo.DataIdent = ""
        Me.lblPartsNo.DataType = CType(0, Byte)
        Me.lblPartsNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblPartsNo.Location = New System.Drawing.Point(75, 223)
        Me.lblPartsNo.Name = "lblPartsNo"
        Me.lblPartsNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblPartsNo.RefreshWindow = Nothing
        Me.lblPartsNo.Size = New System.Drawing.Size(16, 16)
        Me.lblPartsNo.StopChangeEvent = True
        Me.lblPartsNo.TabIndex = 25
        Me.lblPartsNo.Text = "0"
        Me.lblPartsNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPartsNo.TextIdent = ""
        Me.lblPartsNo.TransparentBackground = True
        Me.lblPartsNo.UnitNo = -1
        '
        'lblGainMode
        '
        Me.lblGainMode.DataIdent = ""
        Me.lblGainMode.DataType = CType(0, Byte)
        Me.lblGainMode.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblGainMode.Location = New System.Drawing.Point(17, 203)
        Me.lblGainMode.Name = "lblGainMode"
        Me.lblGainMode.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblGainMode.RefreshWindow = Nothing
        Me.lblGainMode.Size = New System.Drawing.Size(104, 16)
        Me.lblGainMode.StopChangeEvent = True
        Me.lblGainMode.TabIndex = 24
        Me.lblGainMode.Text = "調光モード : "
        Me.lblGainMode.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblGainMode.TextIdent = ""
        Me.lblGainMode.TransparentBackground = True
        Me.lblGainMode.UnitNo = -1
        '
        'lblPartsTitle
        '
        Me.lblPartsTitle.DataIdent = ""
        Me.lblPartsTitle.DataType = CType(0, Byte)
        Me.lblPartsTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblPartsTitle.Location = New System.Drawing.Point(17, 222)
        Me.lblPartsTitle.Name = "lblPartsTitle"
        Me.lblPartsTitle.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblPartsTitle.RefreshWindow = Nothing
        Me.lblPartsTitle.Size = New System.Drawing.Size(56, 16)
        Me.lblPartsTitle.StopChangeEvent = True
        Me.lblPartsTitle.TabIndex = 24
        Me.lblPartsTitle.Text = "部位 : "
        Me.lblPartsTitle.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPartsTitle.TextIdent = ""
        Me.lblPartsTitle.TransparentBackground = True
        Me.lblPartsTitle.UnitNo = -1
        '
        'lblNotConnected
        '
        Me.lblNotConnected.DataIdent = ""
        Me.lblNotConnected.DataType = CType(0, Byte)
        Me.lblNotConnected.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblNotConnected.Location = New System.Drawing.Point(20, 51)
        Me.lblNotConnected.Name = "lblNotConnected"
        Me.lblNotConnected.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblNotConnected.RefreshWindow = Nothing
        Me.lblNotConnected.Size = New System.Drawing.Size(301, 16)
        Me.lblNotConnected.StopChangeEvent = True
        Me.lblNotConnected.TabIndex = 22
        Me.lblNotConnected.Text = "調整可能な照明が接続されていません。"
        Me.lblNotConnected.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNotConnected.TextIdent = ""
        Me.lblNotConnected.TransparentBackground = True
        Me.lblNotConnected.UnitNo = -1
        '
        'picImage
        '
        Me.picImage.Location = New System.Drawing.Point(74, 18)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(101, 101)
        '
        'btnTurn
        '
        Me.btnTurn.BorderColor = System.Drawing.Color.Empty
        Me.btnTurn.ButtonStyle = FZ_CustomControl.ButtonStyle.ButtonCard
        Me.btnTurn.DataIdent = ""
        Me.btnTurn.DataType = CType(0, Byte)
        Me.btnTurn.DropDownMenu = Nothing
        Me.btnTurn.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnTurn.Icon = Nothing
        Me.btnTurn.IconDisabled = Nothing
        Me.btnTurn.ImageDisabled = Nothing
        Me.btnTurn.ImageEnabledOFF = Nothing
        Me.btnTurn.ImageEnabledON = Nothing
        Me.btnTurn.Location = New System.Drawing.Point(12, 21)
        Me.btnTurn.Name = "btnTurn"
        Me.btnTurn.RefreshWindow = Nothing
        Me.btnTurn.Size = New System.Drawing.Size(80, 25)
        Me.btnTurn.StopChangeEvent = True
        Me.btnTurn.TabIndex = 16
        Me.btnTurn.Text = "回転"
        Me.btnTurn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnTurn.TextIdent = ""
        Me.btnTurn.TransparentBackground = False
        Me.btnTurn.UnitNo = -1
        Me.btnTurn.Visible = False
        '
        'btnSelectPattern
        '
        Me.btnSelectPattern.BorderColor = System.Drawing.Color.Empty
        Me.btnSelectPattern.ButtonStyle = FZ_CustomControl.ButtonStyle.ButtonCard
        Me.btnSelectPattern.DataIdent = ""
        Me.btnSelectPattern.DataType = CType(0, Byte)
        Me.btnSelectPattern.DropDownMenu = Nothing
        Me.btnSelectPattern.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnSelectPattern.Icon = Nothing
        Me.btnSelectPattern.IconDisabled = Nothing
        Me.btnSelectPattern.ImageDisabled = Nothing
        Me.btnSelectPattern.ImageEnabledOFF = Nothing
        Me.btnSelectPattern.ImageEnabledON = Nothing
        Me.btnSelectPattern.Location = New System.Drawing.Point(67, 123)
        Me.btnSelectPattern.Name = "btnSelectPattern"
        Me.btnSelectPattern.RefreshWindow = Nothing
        Me.btnSelectPattern.Size = New System.Drawing.Size(113, 25)
        Me.btnSelectPattern.StopChangeEvent = True
        Me.btnSelectPattern.TabIndex = 19
        Me.btnSelectPattern.Text = "パターン選択"
        Me.btnSelectPattern.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSelectPattern.TextIdent = ""
        Me.btnSelectPattern.TransparentBackground = False
        Me.btnSelectPattern.UnitNo = -1
        '
        'lstLightSetting
        '
        Me.lstLightSetting.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lstLightSetting.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lstLightSetting.FullRowSelect = True
        Me.lstLightSetting.Location = New System.Drawing.Point(217, 17)
        Me.lstLightSetting.Name = "lstLightSetting"
        Me.lstLightSetting.Size = New System.Drawing.Size(113, 136)
        Me.lstLightSetting.TabIndex = 17
        Me.lstLightSetting.View = System.Windows.Forms.View.Details
        '
        'sldPartsValue
        '
        Me.sldPartsValue.BackColor = System.Drawing.SystemColors.Window
        Me.sldPartsValue.DataIdent = ""
        Me.sldPartsValue.DataType = CType(4, Byte)
        Me.sldPartsValue.DecimalDigits = 0
        Me.sldPartsValue.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.sldPartsValue.Interval = 10
        Me.sldPartsValue.LargeChange = 10.0!
        Me.sldPartsValue.Location = New System.Drawing.Point(51, 221)
        Me.sldPartsValue.MaxValue = 255.0!
        Me.sldPartsValue.Measurement = 0.0!
        Me.sldPartsValue.MinValue = 0.0!
        Me.sldPartsValue.Name = "sldPartsValue"
        Me.sldPartsValue.PushMargin = 500
        Me.sldPartsValue.RefreshWindow = Nothing
        Me.sldPartsValue.Size = New System.Drawing.Size(221, 70)
        Me.sldPartsValue.SliderStyle = FZ_CustomControl.ARRAYSTYLE.VerticalArrayStyle
        Me.sldPartsValue.SmallChange = 1.0!
        Me.sldPartsValue.StopChangeEvent = True
        Me.sldPartsValue.TabIndex = 33
        Me.sldPartsValue.TabStop = False
        Me.sldPartsValue.TextIdent = ""
        Me.sldPartsValue.TickFrequency = 10.0!
        Me.sldPartsValue.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.sldPartsValue.Title = ""
        Me.sldPartsValue.TrackBarOnly = False
        Me.sldPartsValue.TransparentBackground = True
        Me.sldPartsValue.UnitNo = -1
        '
        'imglstMG
        '
        Me.imglstMG.ImageSize = New System.Drawing.Size(100, 100)
        Me.imglstMG.Images.Clear()
        Me.imglstMG.Images.Add(CType(resources.GetObject("resource12"), System.Drawing.Image))
        '
        'imglstLTA200
        '
        Me.imglstLTA200.ImageSize = New System.Drawing.Size(100, 100)
        Me.imglstLTA200.Images.Clear()
        Me.imglstLTA200.Images.Add(CType(resources.GetObject("resource13"), System.Drawing.Image))
        Me.imglstLTA200.Images.Add(CType(resources.GetObject("resource14"), System.Drawing.Image))
        Me.imglstLTA200.Images.Add(CType(resources.GetObject("resource15"), System.Drawing.Image))
        '
        'imglstLTA100
        '
        Me.imglstLTA100.ImageSize = New System.Drawing.Size(100, 100)
        Me.imglstLTA100.Images.Clear()
        Me.imglstLTA100.Images.Add(CType(resources.GetObject("resource16"), System.Drawing.Image))
        '
        'imglstSQ
        '
        Me.imglstSQ.ImageSize = New System.Drawing.Size(100, 100)
        Me.imglstSQ.Images.Clear()
        Me.imglstSQ.Images.Add(CType(resources.GetObject("resource17"), System.Drawing.Image))
        '
        'imglstTCC1
        '
        Me.imglstTCC1.ImageSize = New System.Drawing.Size(100, 100)
        Me.imglstTCC1.Images.Clear()
        Me.imglstTCC1.Images.Add(CType(resources.GetObject("resource18"), System.Drawing.Image))
        '
        'imglstTCC4
        '
        Me.imglstTCC4.ImageSize = New System.Drawing.Size(100, 100)
        Me.imglstTCC4.Images.Clear()
        Me.imglstTCC4.Images.Add(CType(resources.GetObject("resource19"), System.Drawing.Image))
        '
        'LightSettingControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.grpLightSetting)
        Me.Name = "LightSettingControl"
        Me.Size = New System.Drawing.Size(341, 294)
        Me.grpLightSetting.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents imglstIntel As System.Windows.Forms.ImageList
    Friend WithEvents imglstLTC50 As System.Windows.Forms.ImageList
    Friend WithEvents imglstLTC20 As System.Windows.Forms.ImageList
    Friend WithEvents grpLightSetting As FZ_CustomControl.GroupPanel
    Friend WithEvents lblPartsNo As FZ_CustomControl.LabelEx
    Friend WithEvents lblPartsTitle As FZ_CustomControl.LabelEx
    Friend WithEvents lblNotConnected As FZ_CustomControl.LabelEx
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents btnTurn As FZ_CustomControl.ImageButton
    Friend WithEvents btnSelectPattern As FZ_CustomControl.ImageButton
    Friend WithEvents lstLightSetting As System.Windows.Forms.ListView
    Friend WithEvents sldPartsValue As FZ_CustomControl.SliderSet
    Friend WithEvents imglstMG As System.Windows.Forms.ImageList
    Friend WithEvents cmbStroboCh As FZ_CustomControl.ComboBoxEx
    Friend WithEvents lblUseChannel As FZ_CustomControl.LabelEx
    Friend WithEvents imglstLTA200 As System.Windows.Forms.ImageList
    Friend WithEvents imglstLTA100 As System.Windows.Forms.ImageList
    Friend WithEvents chbLEDLightSet As FZ_CustomControl.CheckBoxEx
    Friend WithEvents imglstSQ As System.Windows.Forms.ImageList
    Friend WithEvents cmbGainMode As FZ_CustomControl.ComboBoxEx
    Friend WithEvents lblGainMode As FZ_CustomControl.LabelEx
    Friend WithEvents imglstTCC1 As System.Windows.Forms.ImageList
    Friend WithEvents imglstTCC4 As System.Windows.Forms.ImageList
    Friend WithEvents chbLightConst As FZ_CustomControl.CheckBoxEx

End Class
