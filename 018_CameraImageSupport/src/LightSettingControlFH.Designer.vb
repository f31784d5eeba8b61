<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LightSettingControlFH
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.components = New System.ComponentModel.Container()
        Me.imglstIntel = New System.Windows.Forms.ImageList(Me.components)
        Me.imglstLTC50 = New System.Windows.Forms.ImageList(Me.components)
        Me.imglstLTC20 = New System.Windows.Forms.ImageList(Me.components)
        Me.grpLightSetting = New FZ_CustomControl.GroupPanel()
        Me.gpnAdjSet = New FZ_CustomControl.GroupPanel()
        Me.lblPartsTitle = New FZ_CustomControl.LabelEx()
        Me.lblPartsNo = New FZ_CustomControl.LabelEx()
        Me.chbLEDLightSet = New FZ_CustomControl.CheckBoxEx()
        Me.sldPartsValue = New FZ_CustomControl.SliderSet()
        Me.cmbGainMode = New FZ_CustomControl.ComboBoxEx()
        Me.lblGainMode = New FZ_CustomControl.LabelEx()
        Me.chbAlwaysLight = New FZ_CustomControl.CheckBoxEx()
        Me.lblNotConnected = New FZ_CustomControl.LabelEx()
        Me.picImage = New System.Windows.Forms.PictureBox()
        Me.btnSelectPattern = New FZ_CustomControl.ImageButton()
        Me.lstLightSetting = New System.Windows.Forms.ListView()
        Me.imglstMG = New System.Windows.Forms.ImageList(Me.components)
        Me.imglstLTA200 = New System.Windows.Forms.ImageList(Me.components)
        Me.imglstLTA100 = New System.Windows.Forms.ImageList(Me.components)
        Me.imglstSQ = New System.Windows.Forms.ImageList(Me.components)
        Me.imglstTCC1 = New System.Windows.Forms.ImageList(Me.components)
        Me.imglstTCC4 = New System.Windows.Forms.ImageList(Me.components)
        Me.grpLightSetting.SuspendLayout()
        Me.gpnAdjSet.SuspendLayout()
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imglstIntel
        '
        Me.imglstIntel.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imglstIntel.ImageSize = New System.Drawing.Size(100, 100)
        Me.imglstIntel.TransparentColor = System.Drawing.Color.Transparent
        '
        'imglstLTC50
        '
        Me.imglstLTC50.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imglstLTC50.ImageSize = New System.Drawing.Size(100, 100)
        Me.imglstLTC50.TransparentColor = System.Drawing.Color.Transparent
        '
        'imglstLTC20
        '
        Me.imglstLTC20.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imglstLTC20.ImageSize = New System.Drawing.Size(100, 100)
        Me.imglstLTC20.TransparentColor = System.Drawing.Color.Transparent
        '
        'grpLightSetting
        '
        Me.grpLightSetting.Controls.Add(Me.gpnAdjSet)
        Me.grpLightSetting.Controls.Add(Me.lblNotConnected)
        Me.grpLightSetting.Controls.Add(Me.picImage)
        Me.grpLightSetting.Controls.Add(Me.btnSelectPattern)
        Me.grpLightSetting.Controls.Add(Me.lstLightSetting)
        Me.grpLightSetting.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpLightSetting.FrameWidth = 2
        Me.grpLightSetting.Location = New System.Drawing.Point(0, 0)
        Me.grpLightSetting.Name = "grpLightSetting"
        Me.grpLightSetting.Size = New System.Drawing.Size(341, 294)
        Me.grpLightSetting.TabIndex = 0
        Me.grpLightSetting.TextIdent = ""
        Me.grpLightSetting.TitleColor = System.Drawing.SystemColors.WindowText
        Me.grpLightSetting.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.grpLightSetting.TitleText = "照明調整設定"
        Me.grpLightSetting.TransparentBackground = True
        '
        'gpnAdjSet
        '
        Me.gpnAdjSet.Controls.Add(Me.lblPartsTitle)
        Me.gpnAdjSet.Controls.Add(Me.lblPartsNo)
        Me.gpnAdjSet.Controls.Add(Me.chbLEDLightSet)
        Me.gpnAdjSet.Controls.Add(Me.sldPartsValue)
        Me.gpnAdjSet.Controls.Add(Me.cmbGainMode)
        Me.gpnAdjSet.Controls.Add(Me.lblGainMode)
        Me.gpnAdjSet.Controls.Add(Me.chbAlwaysLight)
        Me.gpnAdjSet.FrameColor = System.Drawing.Color.RoyalBlue
        Me.gpnAdjSet.FrameWidth = 2
        Me.gpnAdjSet.Location = New System.Drawing.Point(7, 157)
        Me.gpnAdjSet.Name = "gpnAdjSet"
        Me.gpnAdjSet.Size = New System.Drawing.Size(327, 131)
        Me.gpnAdjSet.TabIndex = 0
        Me.gpnAdjSet.TextIdent = ""
        Me.gpnAdjSet.TitleColor = System.Drawing.Color.Black
        Me.gpnAdjSet.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.gpnAdjSet.TitleText = "CH X　,"
        Me.gpnAdjSet.TransparentBackground = False
        '
        'lblPartsTitle
        '
        Me.lblPartsTitle.DataIdent = ""
        Me.lblPartsTitle.DataType = FZ_CustomControl.DATATYPE.ASCII
        Me.lblPartsTitle.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblPartsTitle.Location = New System.Drawing.Point(13, 68)
        Me.lblPartsTitle.Name = "lblPartsTitle"
        Me.lblPartsTitle.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblPartsTitle.RefreshWindow = Nothing
        Me.lblPartsTitle.Size = New System.Drawing.Size(60, 16)
        Me.lblPartsTitle.StopChangeEvent = True
        Me.lblPartsTitle.TabIndex = 46
        Me.lblPartsTitle.Text = "部位No."
        Me.lblPartsTitle.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPartsTitle.TextIdent = ""
        Me.lblPartsTitle.TransparentBackground = True
        Me.lblPartsTitle.UnitNo = CType(-1, Short)
        '
        'lblPartsNo
        '
        Me.lblPartsNo.DataIdent = ""
        Me.lblPartsNo.DataType = FZ_CustomControl.DATATYPE.ASCII
        Me.lblPartsNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblPartsNo.Location = New System.Drawing.Point(75, 68)
        Me.lblPartsNo.Name = "lblPartsNo"
        Me.lblPartsNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblPartsNo.RefreshWindow = Nothing
        Me.lblPartsNo.Size = New System.Drawing.Size(16, 16)
        Me.lblPartsNo.StopChangeEvent = True
        Me.lblPartsNo.TabIndex = 47
        Me.lblPartsNo.Text = "0"
        Me.lblPartsNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPartsNo.TextIdent = ""
        Me.lblPartsNo.TransparentBackground = True
        Me.lblPartsNo.UnitNo = CType(-1, Short)
        '
        'chbLEDLightSet
        '
        Me.chbLEDLightSet.Checked = True
        Me.chbLEDLightSet.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chbLEDLightSet.DataIdent = ""
        Me.chbLEDLightSet.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.chbLEDLightSet.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.chbLEDLightSet.Location = New System.Drawing.Point(43, 1)
        Me.chbLEDLightSet.Name = "chbLEDLightSet"
        Me.chbLEDLightSet.RefreshWindow = Nothing
        Me.chbLEDLightSet.Size = New System.Drawing.Size(24, 18)
        Me.chbLEDLightSet.TabIndex = 37
        Me.chbLEDLightSet.TextIdent = ""
        Me.chbLEDLightSet.UnitNo = CType(-1, Short)
        Me.chbLEDLightSet.ValueOff = CType(0, Short)
        Me.chbLEDLightSet.ValueOn = CType(1, Short)
        '
        'sldPartsValue
        '
        Me.sldPartsValue.DataIdent = ""
        Me.sldPartsValue.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.sldPartsValue.DecimalDigits = CType(0, Short)
        Me.sldPartsValue.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.sldPartsValue.Interval = 10
        Me.sldPartsValue.LargeChange = 10.0R
        Me.sldPartsValue.Location = New System.Drawing.Point(7, 84)
        Me.sldPartsValue.MaxValue = 255.0R
        Me.sldPartsValue.Measurement = 0.0R
        Me.sldPartsValue.MinValue = 0.0R
        Me.sldPartsValue.Name = "sldPartsValue"
        Me.sldPartsValue.PushMargin = CType(500, Short)
        Me.sldPartsValue.RefreshWindow = Nothing
        Me.sldPartsValue.Size = New System.Drawing.Size(313, 45)
        Me.sldPartsValue.SliderStyle = FZ_CustomControl.ARRAYSTYLE.BIT
        Me.sldPartsValue.SmallChange = 1.0R
        Me.sldPartsValue.StopChangeEvent = True
        Me.sldPartsValue.TabIndex = 45
        Me.sldPartsValue.TabStop = False
        Me.sldPartsValue.TextIdent = ""
        Me.sldPartsValue.TickFrequency = 10.0R
        Me.sldPartsValue.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.sldPartsValue.Title = "　調整 : "
        Me.sldPartsValue.TrackBarOnly = False
        Me.sldPartsValue.TransparentBackground = True
        Me.sldPartsValue.UnitNo = CType(-1, Short)
        '
        'cmbGainMode
        '
        Me.cmbGainMode.DataIdent = ""
        Me.cmbGainMode.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.cmbGainMode.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmbGainMode.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.cmbGainMode.Location = New System.Drawing.Point(126, 43)
        Me.cmbGainMode.Name = "cmbGainMode"
        Me.cmbGainMode.RefreshWindow = Nothing
        Me.cmbGainMode.Size = New System.Drawing.Size(157, 21)
        Me.cmbGainMode.TabIndex = 44
        Me.cmbGainMode.UnitNo = CType(-1, Short)
        '
        'lblGainMode
        '
        Me.lblGainMode.DataIdent = ""
        Me.lblGainMode.DataType = FZ_CustomControl.DATATYPE.ASCII
        Me.lblGainMode.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblGainMode.Location = New System.Drawing.Point(13, 47)
        Me.lblGainMode.Name = "lblGainMode"
        Me.lblGainMode.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblGainMode.RefreshWindow = Nothing
        Me.lblGainMode.Size = New System.Drawing.Size(104, 16)
        Me.lblGainMode.StopChangeEvent = True
        Me.lblGainMode.TabIndex = 43
        Me.lblGainMode.Text = "調光モード : "
        Me.lblGainMode.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblGainMode.TextIdent = ""
        Me.lblGainMode.TransparentBackground = True
        Me.lblGainMode.UnitNo = CType(-1, Short)
        '
        'chbAlwaysLight
        '
        Me.chbAlwaysLight.DataIdent = ""
        Me.chbAlwaysLight.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.chbAlwaysLight.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.chbAlwaysLight.Location = New System.Drawing.Point(11, 19)
        Me.chbAlwaysLight.Name = "chbAlwaysLight"
        Me.chbAlwaysLight.RefreshWindow = Nothing
        Me.chbAlwaysLight.Size = New System.Drawing.Size(211, 21)
        Me.chbAlwaysLight.TabIndex = 42
        Me.chbAlwaysLight.Text = "常時点灯する　"
        Me.chbAlwaysLight.TextIdent = ""
        Me.chbAlwaysLight.UnitNo = CType(-1, Short)
        Me.chbAlwaysLight.ValueOff = CType(0, Short)
        Me.chbAlwaysLight.ValueOn = CType(1, Short)
        '
        'lblNotConnected
        '
        Me.lblNotConnected.DataIdent = ""
        Me.lblNotConnected.DataType = FZ_CustomControl.DATATYPE.ASCII
        Me.lblNotConnected.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lblNotConnected.Location = New System.Drawing.Point(20, 50)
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
        Me.lblNotConnected.UnitNo = CType(-1, Short)
        '
        'picImage
        '
        Me.picImage.Location = New System.Drawing.Point(26, 26)
        Me.picImage.Name = "picImage"
        Me.picImage.Size = New System.Drawing.Size(101, 101)
        Me.picImage.TabIndex = 23
        Me.picImage.TabStop = False
        '
        'btnSelectPattern
        '
        Me.btnSelectPattern.BorderColor = System.Drawing.Color.Empty
        Me.btnSelectPattern.ButtonStyle = FZ_CustomControl.ButtonStyle.RectangularButton
        Me.btnSelectPattern.DataIdent = "lightGainpattern"
        Me.btnSelectPattern.DataType = FZ_CustomControl.DATATYPE.BIT
        Me.btnSelectPattern.DropDownMenu = Nothing
        Me.btnSelectPattern.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.btnSelectPattern.Icon = Nothing
        Me.btnSelectPattern.IconDisabled = Nothing
        Me.btnSelectPattern.ImageDisabled = Nothing
        Me.btnSelectPattern.ImageEnabledOFF = Nothing
        Me.btnSelectPattern.ImageEnabledON = Nothing
        Me.btnSelectPattern.Location = New System.Drawing.Point(20, 130)
        Me.btnSelectPattern.Name = "btnSelectPattern"
        Me.btnSelectPattern.RefreshWindow = Nothing
        Me.btnSelectPattern.Size = New System.Drawing.Size(113, 25)
        Me.btnSelectPattern.StopChangeEvent = True
        Me.btnSelectPattern.TabIndex = 19
        Me.btnSelectPattern.Text = "パターン選択"
        Me.btnSelectPattern.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSelectPattern.TextIdent = ""
        Me.btnSelectPattern.TransparentBackground = False
        Me.btnSelectPattern.UnitNo = CType(-1, Short)
        '
        'lstLightSetting
        '
        Me.lstLightSetting.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!)
        Me.lstLightSetting.FullRowSelect = True
        Me.lstLightSetting.Location = New System.Drawing.Point(152, 18)
        Me.lstLightSetting.Name = "lstLightSetting"
        Me.lstLightSetting.Size = New System.Drawing.Size(178, 138)
        Me.lstLightSetting.TabIndex = 17
        Me.lstLightSetting.UseCompatibleStateImageBehavior = False
        Me.lstLightSetting.View = System.Windows.Forms.View.Details
        '
        'imglstMG
        '
        Me.imglstMG.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imglstMG.ImageSize = New System.Drawing.Size(100, 100)
        Me.imglstMG.TransparentColor = System.Drawing.Color.Transparent
        '
        'imglstLTA200
        '
        Me.imglstLTA200.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imglstLTA200.ImageSize = New System.Drawing.Size(100, 100)
        Me.imglstLTA200.TransparentColor = System.Drawing.Color.Transparent
        '
        'imglstLTA100
        '
        Me.imglstLTA100.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imglstLTA100.ImageSize = New System.Drawing.Size(100, 100)
        Me.imglstLTA100.TransparentColor = System.Drawing.Color.Transparent
        '
        'imglstSQ
        '
        Me.imglstSQ.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imglstSQ.ImageSize = New System.Drawing.Size(100, 100)
        Me.imglstSQ.TransparentColor = System.Drawing.Color.Transparent
        '
        'imglstTCC1
        '
        Me.imglstTCC1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imglstTCC1.ImageSize = New System.Drawing.Size(100, 100)
        Me.imglstTCC1.TransparentColor = System.Drawing.Color.Transparent
        '
        'imglstTCC4
        '
        Me.imglstTCC4.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imglstTCC4.ImageSize = New System.Drawing.Size(100, 100)
        Me.imglstTCC4.TransparentColor = System.Drawing.Color.Transparent
        '
        'LightSettingControlFH
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.grpLightSetting)
        Me.Name = "LightSettingControlFH"
        Me.Size = New System.Drawing.Size(341, 294)
        Me.grpLightSetting.ResumeLayout(False)
        Me.gpnAdjSet.ResumeLayout(False)
        CType(Me.picImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents imglstIntel As System.Windows.Forms.ImageList
    Friend WithEvents imglstLTC50 As System.Windows.Forms.ImageList
    Friend WithEvents imglstLTC20 As System.Windows.Forms.ImageList
    Friend WithEvents grpLightSetting As FZ_CustomControl.GroupPanel
    Friend WithEvents lblNotConnected As FZ_CustomControl.LabelEx
    Friend WithEvents picImage As System.Windows.Forms.PictureBox
    Friend WithEvents btnSelectPattern As FZ_CustomControl.ImageButton
    Friend WithEvents lstLightSetting As System.Windows.Forms.ListView
    Friend WithEvents imglstMG As System.Windows.Forms.ImageList
    Friend WithEvents imglstLTA200 As System.Windows.Forms.ImageList
    Friend WithEvents imglstLTA100 As System.Windows.Forms.ImageList
    Friend WithEvents chbLEDLightSet As FZ_CustomControl.CheckBoxEx
    Friend WithEvents imglstSQ As System.Windows.Forms.ImageList
    Friend WithEvents imglstTCC1 As System.Windows.Forms.ImageList
    Friend WithEvents imglstTCC4 As System.Windows.Forms.ImageList
    Friend WithEvents gpnAdjSet As FZ_CustomControl.GroupPanel
    Friend WithEvents chbAlwaysLight As FZ_CustomControl.CheckBoxEx
    Friend WithEvents cmbGainMode As FZ_CustomControl.ComboBoxEx
    Friend WithEvents lblGainMode As FZ_CustomControl.LabelEx
    Friend WithEvents lblPartsTitle As FZ_CustomControl.LabelEx
    Friend WithEvents lblPartsNo As FZ_CustomControl.LabelEx
    Friend WithEvents sldPartsValue As FZ_CustomControl.SliderSet
End Class
