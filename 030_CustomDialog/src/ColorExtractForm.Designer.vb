#Region "インポート"
Imports FZ_PanDAForm.FZ_PanDAForm
Imports System.Diagnostics
Imports System.Math
Imports System.Windows.Forms
Imports System.Drawing
Imports FZ_FormBase
#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ColorExtractForm
    Inherits ProcItemForm.ProcItemForm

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
        Me.imgMain = New FZ_CustomControl.SetupImageWindow()
        Me.zoomMain = New FZ_CustomControl.ZoomBrowser()
        Me.btnClose = New FZ_CustomControl.ImageButton()
        Me.lblDialogKindName = New FZ_CustomControl.LabelEx()
        Me.lblSceneNo = New FZ_CustomControl.LabelEx()
        Me.lblUnitNo = New FZ_CustomControl.LabelEx()
        Me.grpColorExtract = New FZ_CustomControl.GroupPanel()
        Me.colorSet = New FZ_CustomControl.ColorSetControl()
        Me.grpColorExtract.SuspendLayout()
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
        Me.imgMain.magnification = 1.0R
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
        Me.zoomMain.DataType = FZ_CustomControl.DATATYPE.REGISTER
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
        Me.btnClose.ButtonStyle = FZ_CustomControl.ButtonStyle.RAISED
        Me.btnClose.DataIdent = ""
        Me.btnClose.DataType = FZ_CustomControl.DATATYPE.REGISTER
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
        Me.lblDialogKindName.DataType = FZ_CustomControl.DATATYPE.REGISTER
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
        Me.lblSceneNo.DataType = FZ_CustomControl.DATATYPE.REGISTER
        Me.lblSceneNo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblSceneNo.Location = New System.Drawing.Point(512, 12)
        Me.lblSceneNo.Name = "lblSceneNo"
        Me.lblSceneNo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSceneNo.RefreshWindow = Nothing
        Me.lblSceneNo.Size = New System.Drawing.Size(200, 16)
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
        Me.lblUnitNo.DataType = FZ_CustomControl.DATATYPE.REGISTER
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
        'grpColorExtract
        '
        Me.grpColorExtract.Controls.Add(Me.colorSet)
        Me.grpColorExtract.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpColorExtract.FrameWidth = 2
        Me.grpColorExtract.Location = New System.Drawing.Point(12, 47)
        Me.grpColorExtract.Name = "grpColorExtract"
        Me.grpColorExtract.Size = New System.Drawing.Size(355, 480)
        Me.grpColorExtract.TextIdent = ""
        Me.grpColorExtract.TitleColor = System.Drawing.Color.Black
        Me.grpColorExtract.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpColorExtract.TitleText = "色抽出設定"
        Me.grpColorExtract.TransparentBackground = False
        '
        'colorSet
        '
        Me.colorSet.B = 0
        Me.colorSet.ColorRangeSupport = True
        Me.colorSet.CompactMode = False
        Me.colorSet.DataIdent = ""
        Me.colorSet.DataIdent_B = ""
        Me.colorSet.DataIdent_G = ""
        Me.colorSet.DataIdent_GB = ""
        Me.colorSet.DataIdent_GG = ""
        Me.colorSet.DataIdent_GR = ""
        Me.colorSet.DataIdent_R = ""
        Me.colorSet.DataType = FZ_CustomControl.DATATYPE.REGISTER
        Me.colorSet.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.colorSet.G = 0
        Me.colorSet.GB = 0
        Me.colorSet.GG = 0
        Me.colorSet.GR = 0
        Me.colorSet.ImageWindow = Me.imgMain
        Me.colorSet.Location = New System.Drawing.Point(64, 50)
        Me.colorSet.Name = "colorSet"
        Me.colorSet.R = 0
        Me.colorSet.RefreshWindow = Me.imgMain
        Me.colorSet.Size = New System.Drawing.Size(225, 360)
        Me.colorSet.StopChangeEvent = True
        Me.colorSet.TabIndex = 13
        Me.colorSet.TextIdent = ""
        Me.colorSet.TransparentBackground = True
        Me.colorSet.UnitNo = -1
        '
        'ColorExtractForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1022, 743)
        Me.ControlBox = False
        Me.Controls.Add(Me.grpColorExtract)
        Me.Controls.Add(Me.lblUnitNo)
        Me.Controls.Add(Me.lblSceneNo)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblDialogKindName)
        Me.Controls.Add(Me.zoomMain)
        Me.Controls.Add(Me.imgMain)
        Me.Name = "ColorExtractForm"
        Me.grpColorExtract.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents imgMain As FZ_CustomControl.SetupImageWindow
    Friend WithEvents zoomMain As FZ_CustomControl.ZoomBrowser
    Friend WithEvents btnClose As FZ_CustomControl.ImageButton
    Friend WithEvents lblDialogKindName As FZ_CustomControl.LabelEx
    Friend WithEvents lblSceneNo As FZ_CustomControl.LabelEx
    Friend WithEvents lblUnitNo As FZ_CustomControl.LabelEx
    Friend WithEvents grpColorExtract As FZ_CustomControl.GroupPanel
    Friend WithEvents colorSet As FZ_CustomControl.ColorSetControl
End Class
