<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetBinaryForm
    Inherits ProcItemForm.ProcItemForm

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
        Me.imgMain = New FZ_CustomControl.SetupImageWindow
        Me.zoomMain = New FZ_CustomControl.ZoomBrowser
        Me.btnClose = New FZ_CustomControl.ImageButton
        Me.lblDialogKindName = New FZ_CustomControl.LabelEx
        Me.lblSceneNo = New FZ_CustomControl.LabelEx
        Me.lblUnitNo = New FZ_CustomControl.LabelEx
        Me.grpSetBinary = New FZ_CustomControl.GroupPanel
        Me.btnAutoSetting = New FZ_CustomControl.ImageButton
        Me.chkBinReverse = New FZ_CustomControl.CheckBoxEx
        Me.gecBinary = New FZ_CustomControl.GrayExtractControl
        Me.grpSetBinary.SuspendLayout()
        Me.SuspendLayout()
        '
        'imgMain
        '
        Me.imgMain.BackColor = System.Drawing.Color.Black
        Me.imgMain.DrawColor = System.Drawing.Color.Green
        Me.imgMain.DrawWidth = 2
        Me.imgMain.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.imgMain.FrameColor = System.Drawing.Color.LightBlue
        Me.imgMain.FrameVisible = False
        Me.imgMain.FrameWidth = CType(2, UInteger)
        Me.imgMain.Image = Nothing
        Me.imgMain.ImageGraphic = Nothing
        Me.imgMain.Location = New System.Drawing.Point(373, 47)
        Me.imgMain.magnification = 1
        Me.imgMain.Name = "imgMain"
        Me.imgMain.origin = New System.Drawing.Point(0, 0)
        Me.imgMain.Size = New System.Drawing.Size(640, 480)
        Me.imgMain.subNo = 1
        Me.imgMain.TabIndex = 1
        Me.imgMain.throughDisp = False
        Me.imgMain.TransparentBackground = True
        Me.imgMain.unitNo = -1
        Me.imgMain.ZoomPosX = 0
        Me.imgMain.ZoomPosY = 0
        Me.imgMain.ZoomRate = 100
        '
        'zoomMain
        '
        Me.zoomMain.DataIdent = ""
        Me.zoomMain.DataType = FZ_CustomControl.DATATYPE.ANALOG
        Me.zoomMain.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.zoomMain.ImageWindow = Me.imgMain
        Me.zoomMain.Location = New System.Drawing.Point(373, 548)
        Me.zoomMain.Name = "zoomMain"
        Me.zoomMain.RefreshWindow = Nothing
        Me.zoomMain.Size = New System.Drawing.Size(290, 130)
        Me.zoomMain.StopChangeEvent = True
        Me.zoomMain.TabIndex = 3
        Me.zoomMain.TextIdent = ""
        Me.zoomMain.TransparentBackground = True
        Me.zoomMain.UnitNo = -1
        '
        'btnClose
        '
        Me.btnClose.BorderColor = System.Drawing.Color.Empty
        Me.btnClose.ButtonStyle = FZ_CustomControl.ButtonStyle.PUSHMOMENT
        Me.btnClose.DataIdent = ""
        Me.btnClose.DataType = FZ_CustomControl.DATATYPE.ANALOG
        Me.btnClose.DropDownMenu = Nothing
        Me.btnClose.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnClose.Icon = Nothing
        Me.btnClose.IconDisabled = Nothing
        Me.btnClose.ImageDisabled = Nothing
        Me.btnClose.ImageEnabledOFF = Nothing
        Me.btnClose.ImageEnabledON = Nothing
        Me.btnClose.Location = New System.Drawing.Point(287, 691)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.RefreshWindow = Nothing
        Me.btnClose.Size = New System.Drawing.Size(80, 40)
        Me.btnClose.StopChangeEvent = True
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "閉じる"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClose.TextIdent = ""
        Me.btnClose.TransparentBackground = False
        Me.btnClose.UnitNo = -1
        '
        'lblDialogKindName
        '
        Me.lblDialogKindName.DataIdent = ""
        Me.lblDialogKindName.DataType = FZ_CustomControl.DATATYPE.ANALOG
        Me.lblDialogKindName.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblDialogKindName.Location = New System.Drawing.Point(212, 12)
        Me.lblDialogKindName.Name = "lblDialogKindName"
        Me.lblDialogKindName.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDialogKindName.RefreshWindow = Nothing
        Me.lblDialogKindName.Size = New System.Drawing.Size(250, 16)
        Me.lblDialogKindName.StopChangeEvent = True
        Me.lblDialogKindName.TabIndex = 87
        Me.lblDialogKindName.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDialogKindName.TextIdent = ""
        Me.lblDialogKindName.TransparentBackground = True
        Me.lblDialogKindName.UnitNo = -1
        '
        'lblSceneNo
        '
        Me.lblSceneNo.DataIdent = ""
        Me.lblSceneNo.DataType = FZ_CustomControl.DATATYPE.ANALOG
        Me.lblSceneNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblSceneNo.Location = New System.Drawing.Point(512, 12)
        Me.lblSceneNo.Name = "lblSceneNo"
        Me.lblSceneNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSceneNo.RefreshWindow = Nothing
        Me.lblSceneNo.Size = New System.Drawing.Size(172, 16)
        Me.lblSceneNo.StopChangeEvent = True
        Me.lblSceneNo.TabIndex = 90
        Me.lblSceneNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSceneNo.TextIdent = ""
        Me.lblSceneNo.TransparentBackground = True
        Me.lblSceneNo.UnitNo = -1
        '
        'lblUnitNo
        '
        Me.lblUnitNo.DataIdent = ""
        Me.lblUnitNo.DataType = FZ_CustomControl.DATATYPE.ANALOG
        Me.lblUnitNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblUnitNo.Location = New System.Drawing.Point(12, 12)
        Me.lblUnitNo.Name = "lblUnitNo"
        Me.lblUnitNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblUnitNo.RefreshWindow = Nothing
        Me.lblUnitNo.Size = New System.Drawing.Size(200, 16)
        Me.lblUnitNo.StopChangeEvent = True
        Me.lblUnitNo.TabIndex = 91
        Me.lblUnitNo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblUnitNo.TextIdent = ""
        Me.lblUnitNo.TransparentBackground = True
        Me.lblUnitNo.UnitNo = -1
        '
        'grpSetBinary
        '
        Me.grpSetBinary.Controls.Add(Me.btnAutoSetting)
        Me.grpSetBinary.Controls.Add(Me.chkBinReverse)
        Me.grpSetBinary.Controls.Add(Me.gecBinary)
        Me.grpSetBinary.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpSetBinary.FrameWidth = 2
        Me.grpSetBinary.Location = New System.Drawing.Point(12, 47)
        Me.grpSetBinary.Name = "grpSetBinary"
        Me.grpSetBinary.Size = New System.Drawing.Size(355, 480)
        Me.grpSetBinary.TextIdent = ""
        Me.grpSetBinary.TitleColor = System.Drawing.Color.Black
        Me.grpSetBinary.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpSetBinary.TitleText = "2値化設定"
        Me.grpSetBinary.TransparentBackground = False
        '
        'btnAutoSetting
        '
        Me.btnAutoSetting.BorderColor = System.Drawing.Color.Empty
        Me.btnAutoSetting.ButtonStyle = FZ_CustomControl.ButtonStyle.PUSHMOMENT
        Me.btnAutoSetting.DataIdent = ""
        Me.btnAutoSetting.DataType = FZ_CustomControl.DATATYPE.ANALOG
        Me.btnAutoSetting.DropDownMenu = Nothing
        Me.btnAutoSetting.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnAutoSetting.Icon = Nothing
        Me.btnAutoSetting.IconDisabled = Nothing
        Me.btnAutoSetting.ImageDisabled = Nothing
        Me.btnAutoSetting.ImageEnabledOFF = Nothing
        Me.btnAutoSetting.ImageEnabledON = Nothing
        Me.btnAutoSetting.Location = New System.Drawing.Point(244, 373)
        Me.btnAutoSetting.Name = "btnAutoSetting"
        Me.btnAutoSetting.RefreshWindow = Nothing
        Me.btnAutoSetting.Size = New System.Drawing.Size(80, 40)
        Me.btnAutoSetting.StopChangeEvent = True
        Me.btnAutoSetting.TabIndex = 15
        Me.btnAutoSetting.Text = "自動設定"
        Me.btnAutoSetting.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAutoSetting.TextIdent = ""
        Me.btnAutoSetting.TransparentBackground = False
        Me.btnAutoSetting.UnitNo = -1
        '
        'chkBinReverse
        '
        Me.chkBinReverse.DataIdent = ""
        Me.chkBinReverse.DataType = FZ_CustomControl.DATATYPE.ANALOG
        Me.chkBinReverse.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkBinReverse.Location = New System.Drawing.Point(27, 432)
        Me.chkBinReverse.Name = "chkBinReverse"
        Me.chkBinReverse.RefreshWindow = Me.imgMain
        Me.chkBinReverse.Size = New System.Drawing.Size(150, 22)
        Me.chkBinReverse.TabIndex = 14
        Me.chkBinReverse.Text = "2値反転 "
        Me.chkBinReverse.TextIdent = ""
        Me.chkBinReverse.UnitNo = -1
        Me.chkBinReverse.ValueOff = 0
        Me.chkBinReverse.ValueOn = 1
        '
        'gecBinary
        '
        Me.gecBinary.DataIdent = ""
        Me.gecBinary.DataIdentLow = ""
        Me.gecBinary.DataIdentUpp = ""
        Me.gecBinary.DataType = FZ_CustomControl.DATATYPE.ANALOG
        Me.gecBinary.Location = New System.Drawing.Point(74, 59)
        Me.gecBinary.LowValue = 0
        Me.gecBinary.MaxLevel = 255
        Me.gecBinary.Name = "gecBinary"
        Me.gecBinary.RefreshWindow = Me.imgMain
        Me.gecBinary.Size = New System.Drawing.Size(250, 296)
        Me.gecBinary.StopChangeEvent = True
        Me.gecBinary.TabIndex = 2
        Me.gecBinary.TextIdent = ""
        Me.gecBinary.TransparentBackground = True
        Me.gecBinary.UnitNo = -1
        Me.gecBinary.UppValue = 255
        '
        'SetBinaryForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1022, 743)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblUnitNo)
        Me.Controls.Add(Me.lblSceneNo)
        Me.Controls.Add(Me.grpSetBinary)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblDialogKindName)
        Me.Controls.Add(Me.zoomMain)
        Me.Controls.Add(Me.imgMain)
        Me.Name = "SetBinaryForm"
        Me.grpSetBinary.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents imgMain As FZ_CustomControl.SetupImageWindow
    Friend WithEvents zoomMain As FZ_CustomControl.ZoomBrowser
    Friend WithEvents btnClose As FZ_CustomControl.ImageButton
    Friend WithEvents lblDialogKindName As FZ_CustomControl.LabelEx
    Friend WithEvents lblSceneNo As FZ_CustomControl.LabelEx
    Friend WithEvents lblUnitNo As FZ_CustomControl.LabelEx
    Friend WithEvents grpSetBinary As FZ_CustomControl.GroupPanel
    Friend WithEvents chkBinReverse As FZ_CustomControl.CheckBoxEx
    Friend WithEvents gecBinary As FZ_CustomControl.GrayExtractControl
    Friend WithEvents btnAutoSetting As FZ_CustomControl.ImageButton

End Class
