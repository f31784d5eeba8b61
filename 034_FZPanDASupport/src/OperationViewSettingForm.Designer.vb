<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OperationViewSettingForm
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
        Me.lblInfo = New FZ_CustomControl.LabelEx
        Me.btnHelp = New FZ_CustomControl.ImageButton
        Me.btnDefault = New FZ_CustomControl.ImageButton
        Me.pnlLayout = New FZ_CustomControl.GroupPanel
        Me.pnlStatus = New FZ_CustomControl.ImagePanel
        Me.lblTime = New FZ_CustomControl.LabelEx
        Me.lblErrorPLC = New FZ_CustomControl.LabelEx
        Me.lblImageMode0 = New FZ_CustomControl.LabelEx
        Me.lblImageMode3 = New FZ_CustomControl.LabelEx
        Me.lblImageMode2 = New FZ_CustomControl.LabelEx
        Me.lblImageMode1 = New FZ_CustomControl.LabelEx
        Me.lblMode = New FZ_CustomControl.LabelEx
        Me.lblScene = New FZ_CustomControl.LabelEx
        Me.lblGroup = New FZ_CustomControl.LabelEx
        Me.lblResult = New FZ_CustomControl.LabelEx
        Me.lblError = New FZ_CustomControl.LabelEx
        Me.pnlSize = New FZ_CustomControl.GroupPanel
        Me.SliderSet = New FZ_CustomControl.SliderSet
        Me.pnlLocate = New FZ_CustomControl.GroupPanel
        Me.PointSetControl = New FZ_CustomControl.PointSetControl
        Me.pnlVisible = New FZ_CustomControl.GroupPanel
        Me.btnDelete = New FZ_CustomControl.ImageButton
        Me.btnAdd = New FZ_CustomControl.ImageButton
        Me.lstVisible = New System.Windows.Forms.ListBox
        Me.lstDisVisible = New System.Windows.Forms.ListBox
        Me.lblDisVisible = New FZ_CustomControl.LabelEx
        Me.lblVisible = New FZ_CustomControl.LabelEx
        Me.lblLayout = New FZ_CustomControl.LabelEx
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.pnlLayout.SuspendLayout()
        Me.pnlStatus.SuspendLayout()
        Me.pnlSize.SuspendLayout()
        Me.pnlLocate.SuspendLayout()
        Me.pnlVisible.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.DataIdent = ""
        Me.lblInfo.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.lblInfo.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblInfo.Location = New System.Drawing.Point(6, 14)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblInfo.RefreshWindow = Nothing
        Me.lblInfo.Size = New System.Drawing.Size(500, 19)
        Me.lblInfo.StopChangeEvent = True
        Me.lblInfo.TabIndex = 11
        Me.lblInfo.Text = "LabelEx1"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblInfo.TextIdent = ""
        Me.lblInfo.TransparentBackground = True
        Me.lblInfo.UnitNo = -1
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.BorderColor = System.Drawing.Color.Empty
        Me.btnHelp.ButtonStyle = FZ_CustomControl.ButtonStyle.ImageEnable
        Me.btnHelp.DataIdent = ""
        Me.btnHelp.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.btnHelp.DropDownMenu = Nothing
        Me.btnHelp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnHelp.Icon = Nothing
        Me.btnHelp.IconDisabled = Nothing
        Me.btnHelp.ImageDisabled = Nothing
        Me.btnHelp.ImageEnabledOFF = Nothing
        Me.btnHelp.ImageEnabledON = Nothing
        Me.btnHelp.Location = New System.Drawing.Point(6, 515)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.RefreshWindow = Nothing
        Me.btnHelp.Size = New System.Drawing.Size(80, 40)
        Me.btnHelp.StopChangeEvent = True
        Me.btnHelp.TabIndex = 10
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHelp.TextIdent = ""
        Me.btnHelp.TransparentBackground = False
        Me.btnHelp.UnitNo = -1
        '
        'btnDefault
        '
        Me.btnDefault.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDefault.BorderColor = System.Drawing.Color.Empty
        Me.btnDefault.ButtonStyle = FZ_CustomControl.ButtonStyle.ImageEnable
        Me.btnDefault.DataIdent = ""
        Me.btnDefault.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.btnDefault.DropDownMenu = Nothing
        Me.btnDefault.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnDefault.Icon = Nothing
        Me.btnDefault.IconDisabled = Nothing
        Me.btnDefault.ImageDisabled = Nothing
        Me.btnDefault.ImageEnabledOFF = Nothing
        Me.btnDefault.ImageEnabledON = Nothing
        Me.btnDefault.Location = New System.Drawing.Point(461, 515)
        Me.btnDefault.Name = "btnDefault"
        Me.btnDefault.RefreshWindow = Nothing
        Me.btnDefault.Size = New System.Drawing.Size(120, 40)
        Me.btnDefault.StopChangeEvent = True
        Me.btnDefault.TabIndex = 9
        Me.btnDefault.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDefault.TextIdent = ""
        Me.btnDefault.TransparentBackground = False
        Me.btnDefault.UnitNo = -1
        '
        'pnlLayout
        '
        Me.pnlLayout.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLayout.Controls.Add(Me.pnlStatus)
        Me.pnlLayout.Controls.Add(Me.pnlSize)
        Me.pnlLayout.Controls.Add(Me.pnlLocate)
        Me.pnlLayout.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlLayout.FrameWidth = 2
        Me.pnlLayout.Location = New System.Drawing.Point(6, 215)
        Me.pnlLayout.Name = "pnlLayout"
        Me.pnlLayout.Size = New System.Drawing.Size(747, 280)
        Me.pnlLayout.TextIdent = ""
        Me.pnlLayout.TitleColor = System.Drawing.Color.Black
        Me.pnlLayout.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlLayout.TitleText = "レイアウト"
        Me.pnlLayout.TransparentBackground = False
        '
        'pnlStatus
        '
        Me.pnlStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.pnlStatus.BorderColor = System.Drawing.Color.Empty
        Me.pnlStatus.Controls.Add(Me.lblTime)
        Me.pnlStatus.Controls.Add(Me.lblErrorPLC)
        Me.pnlStatus.Controls.Add(Me.lblImageMode0)
        Me.pnlStatus.Controls.Add(Me.lblImageMode3)
        Me.pnlStatus.Controls.Add(Me.lblImageMode2)
        Me.pnlStatus.Controls.Add(Me.lblImageMode1)
        Me.pnlStatus.Controls.Add(Me.lblMode)
        Me.pnlStatus.Controls.Add(Me.lblScene)
        Me.pnlStatus.Controls.Add(Me.lblGroup)
        Me.pnlStatus.Controls.Add(Me.lblResult)
        Me.pnlStatus.Controls.Add(Me.lblError)
        Me.pnlStatus.ImageDrawMode = FZ_CustomControl.DrawMode.Strech
        Me.pnlStatus.Location = New System.Drawing.Point(10, 32)
        Me.pnlStatus.Name = "pnlStatus"
        Me.pnlStatus.PanelImage = Nothing
        Me.pnlStatus.Size = New System.Drawing.Size(727, 80)
        Me.pnlStatus.TransparentBackground = False
        '
        'lblTime
        '
        Me.lblTime.DataIdent = ""
        Me.lblTime.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.lblTime.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular)
        Me.lblTime.ForeColor = System.Drawing.Color.White
        Me.lblTime.Location = New System.Drawing.Point(170, 38)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTime.RefreshWindow = Nothing
        Me.lblTime.Size = New System.Drawing.Size(59, 33)
        Me.lblTime.StopChangeEvent = True
        Me.lblTime.TabIndex = 2
        Me.lblTime.Text = "1ms"
        Me.lblTime.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTime.TextIdent = ""
        Me.lblTime.TransparentBackground = True
        Me.lblTime.UnitNo = -1
        '
        'lblErrorPLC
        '
        Me.lblErrorPLC.DataIdent = ""
        Me.lblErrorPLC.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.lblErrorPLC.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular)
        Me.lblErrorPLC.ForeColor = System.Drawing.Color.Red
        Me.lblErrorPLC.Location = New System.Drawing.Point(140, 44)
        Me.lblErrorPLC.Name = "lblErrorPLC"
        Me.lblErrorPLC.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblErrorPLC.RefreshWindow = Nothing
        Me.lblErrorPLC.Size = New System.Drawing.Size(204, 30)
        Me.lblErrorPLC.StopChangeEvent = True
        Me.lblErrorPLC.TabIndex = 10
        Me.lblErrorPLC.Text = "PLC接続エラー"
        Me.lblErrorPLC.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblErrorPLC.TextIdent = ""
        Me.lblErrorPLC.TransparentBackground = True
        Me.lblErrorPLC.UnitNo = -1
        '
        'lblImageMode0
        '
        Me.lblImageMode0.DataIdent = ""
        Me.lblImageMode0.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.lblImageMode0.ForeColor = System.Drawing.Color.White
        Me.lblImageMode0.Location = New System.Drawing.Point(350, 3)
        Me.lblImageMode0.Name = "lblImageMode0"
        Me.lblImageMode0.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblImageMode0.RefreshWindow = Nothing
        Me.lblImageMode0.Size = New System.Drawing.Size(85, 17)
        Me.lblImageMode0.StopChangeEvent = True
        Me.lblImageMode0.TabIndex = 9
        Me.lblImageMode0.Text = "0:カメラ画像"
        Me.lblImageMode0.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblImageMode0.TextIdent = ""
        Me.lblImageMode0.TransparentBackground = True
        Me.lblImageMode0.UnitNo = -1
        '
        'lblImageMode3
        '
        Me.lblImageMode3.DataIdent = ""
        Me.lblImageMode3.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.lblImageMode3.ForeColor = System.Drawing.Color.White
        Me.lblImageMode3.Location = New System.Drawing.Point(350, 62)
        Me.lblImageMode3.Name = "lblImageMode3"
        Me.lblImageMode3.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblImageMode3.RefreshWindow = Nothing
        Me.lblImageMode3.Size = New System.Drawing.Size(85, 17)
        Me.lblImageMode3.StopChangeEvent = True
        Me.lblImageMode3.TabIndex = 8
        Me.lblImageMode3.Text = "3:カメラ画像"
        Me.lblImageMode3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblImageMode3.TextIdent = ""
        Me.lblImageMode3.TransparentBackground = True
        Me.lblImageMode3.UnitNo = -1
        '
        'lblImageMode2
        '
        Me.lblImageMode2.DataIdent = ""
        Me.lblImageMode2.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.lblImageMode2.ForeColor = System.Drawing.Color.White
        Me.lblImageMode2.Location = New System.Drawing.Point(350, 43)
        Me.lblImageMode2.Name = "lblImageMode2"
        Me.lblImageMode2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblImageMode2.RefreshWindow = Nothing
        Me.lblImageMode2.Size = New System.Drawing.Size(85, 17)
        Me.lblImageMode2.StopChangeEvent = True
        Me.lblImageMode2.TabIndex = 7
        Me.lblImageMode2.Text = "2:カメラ画像"
        Me.lblImageMode2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblImageMode2.TextIdent = ""
        Me.lblImageMode2.TransparentBackground = True
        Me.lblImageMode2.UnitNo = -1
        '
        'lblImageMode1
        '
        Me.lblImageMode1.DataIdent = ""
        Me.lblImageMode1.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.lblImageMode1.ForeColor = System.Drawing.Color.White
        Me.lblImageMode1.Location = New System.Drawing.Point(350, 23)
        Me.lblImageMode1.Name = "lblImageMode1"
        Me.lblImageMode1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblImageMode1.RefreshWindow = Nothing
        Me.lblImageMode1.Size = New System.Drawing.Size(85, 17)
        Me.lblImageMode1.StopChangeEvent = True
        Me.lblImageMode1.TabIndex = 6
        Me.lblImageMode1.Text = "1:カメラ画像"
        Me.lblImageMode1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblImageMode1.TextIdent = ""
        Me.lblImageMode1.TransparentBackground = True
        Me.lblImageMode1.UnitNo = -1
        '
        'lblMode
        '
        Me.lblMode.DataIdent = ""
        Me.lblMode.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.lblMode.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular)
        Me.lblMode.ForeColor = System.Drawing.Color.White
        Me.lblMode.Location = New System.Drawing.Point(140, 8)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMode.RefreshWindow = Nothing
        Me.lblMode.Size = New System.Drawing.Size(87, 30)
        Me.lblMode.StopChangeEvent = True
        Me.lblMode.TabIndex = 1
        Me.lblMode.Text = "運転中"
        Me.lblMode.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMode.TextIdent = ""
        Me.lblMode.TransparentBackground = True
        Me.lblMode.UnitNo = -1
        '
        'lblScene
        '
        Me.lblScene.DataIdent = ""
        Me.lblScene.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.lblScene.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular)
        Me.lblScene.ForeColor = System.Drawing.Color.White
        Me.lblScene.Location = New System.Drawing.Point(610, 42)
        Me.lblScene.Name = "lblScene"
        Me.lblScene.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblScene.RefreshWindow = Nothing
        Me.lblScene.Size = New System.Drawing.Size(120, 29)
        Me.lblScene.StopChangeEvent = True
        Me.lblScene.TabIndex = 4
        Me.lblScene.Text = "2.シーン 2"
        Me.lblScene.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblScene.TextIdent = ""
        Me.lblScene.TransparentBackground = True
        Me.lblScene.UnitNo = -1
        '
        'lblGroup
        '
        Me.lblGroup.DataIdent = ""
        Me.lblGroup.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.lblGroup.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular)
        Me.lblGroup.ForeColor = System.Drawing.Color.White
        Me.lblGroup.Location = New System.Drawing.Point(525, 9)
        Me.lblGroup.Name = "lblGroup"
        Me.lblGroup.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblGroup.RefreshWindow = Nothing
        Me.lblGroup.Size = New System.Drawing.Size(207, 33)
        Me.lblGroup.StopChangeEvent = True
        Me.lblGroup.TabIndex = 3
        Me.lblGroup.Text = "0.シーングループ 0"
        Me.lblGroup.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblGroup.TextIdent = ""
        Me.lblGroup.TransparentBackground = True
        Me.lblGroup.UnitNo = -1
        '
        'lblResult
        '
        Me.lblResult.DataIdent = ""
        Me.lblResult.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.lblResult.Font = New System.Drawing.Font("Arial", 60.0!, System.Drawing.FontStyle.Bold)
        Me.lblResult.ForeColor = System.Drawing.Color.Cyan
        Me.lblResult.Location = New System.Drawing.Point(3, 0)
        Me.lblResult.Name = "lblResult"
        Me.lblResult.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblResult.RefreshWindow = Nothing
        Me.lblResult.Size = New System.Drawing.Size(123, 68)
        Me.lblResult.StopChangeEvent = True
        Me.lblResult.TabIndex = 0
        Me.lblResult.Text = "OK"
        Me.lblResult.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblResult.TextIdent = ""
        Me.lblResult.TransparentBackground = True
        Me.lblResult.UnitNo = -1
        '
        'lblError
        '
        Me.lblError.DataIdent = ""
        Me.lblError.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.lblError.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Regular)
        Me.lblError.ForeColor = System.Drawing.Color.Red
        Me.lblError.Location = New System.Drawing.Point(140, 9)
        Me.lblError.Name = "lblError"
        Me.lblError.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblError.RefreshWindow = Nothing
        Me.lblError.Size = New System.Drawing.Size(166, 30)
        Me.lblError.StopChangeEvent = True
        Me.lblError.TabIndex = 5
        Me.lblError.Text = "ロギングエラー"
        Me.lblError.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblError.TextIdent = ""
        Me.lblError.TransparentBackground = True
        Me.lblError.UnitNo = -1
        '
        'pnlSize
        '
        Me.pnlSize.Controls.Add(Me.SliderSet)
        Me.pnlSize.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlSize.FrameWidth = 2
        Me.pnlSize.Location = New System.Drawing.Point(277, 134)
        Me.pnlSize.Name = "pnlSize"
        Me.pnlSize.Size = New System.Drawing.Size(267, 135)
        Me.pnlSize.TextIdent = ""
        Me.pnlSize.TitleColor = System.Drawing.Color.Black
        Me.pnlSize.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlSize.TitleText = "サイズ"
        Me.pnlSize.TransparentBackground = False
        '
        'SliderSet
        '
        Me.SliderSet.DataIdent = ""
        Me.SliderSet.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.SliderSet.DecimalDigits = 0
        Me.SliderSet.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.SliderSet.Interval = 1
        Me.SliderSet.LargeChange = 1
        Me.SliderSet.Location = New System.Drawing.Point(10, 25)
        Me.SliderSet.MaxValue = 2
        Me.SliderSet.Measurement = 0
        Me.SliderSet.MinValue = 0
        Me.SliderSet.Name = "SliderSet"
        Me.SliderSet.PushMargin = 500
        Me.SliderSet.RefreshWindow = Nothing
        Me.SliderSet.Size = New System.Drawing.Size(240, 67)
        Me.SliderSet.SliderStyle = FZ_CustomControl.ARRAYSTYLE.ENCODER
        Me.SliderSet.SmallChange = 1
        Me.SliderSet.StopChangeEvent = True
        Me.SliderSet.TabIndex = 5
        Me.SliderSet.TabStop = False
        Me.SliderSet.TextIdent = ""
        Me.SliderSet.TickFrequency = 10
        Me.SliderSet.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.SliderSet.Title = ""
        Me.SliderSet.TrackBarOnly = False
        Me.SliderSet.TransparentBackground = True
        Me.SliderSet.UnitNo = -1
        '
        'pnlLocate
        '
        Me.pnlLocate.Controls.Add(Me.PointSetControl)
        Me.pnlLocate.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlLocate.FrameWidth = 2
        Me.pnlLocate.Location = New System.Drawing.Point(10, 136)
        Me.pnlLocate.Name = "pnlLocate"
        Me.pnlLocate.Size = New System.Drawing.Size(261, 133)
        Me.pnlLocate.TextIdent = ""
        Me.pnlLocate.TitleColor = System.Drawing.Color.Black
        Me.pnlLocate.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlLocate.TitleText = "位置"
        Me.pnlLocate.TransparentBackground = False
        '
        'PointSetControl
        '
        Me.PointSetControl.DataIdent = ""
        Me.PointSetControl.DataIdentPosX = ""
        Me.PointSetControl.DataIdentPosY = ""
        Me.PointSetControl.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.PointSetControl.DecimalDigits = 0
        Me.PointSetControl.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.PointSetControl.Interval = 100
        Me.PointSetControl.Location = New System.Drawing.Point(10, 25)
        Me.PointSetControl.MaxX = 750
        Me.PointSetControl.MaxY = 80
        Me.PointSetControl.MinX = -10
        Me.PointSetControl.MinY = -10
        Me.PointSetControl.Name = "PointSetControl"
        Me.PointSetControl.Position = New System.Drawing.Point(0, 0)
        Me.PointSetControl.PositionX = 0
        Me.PointSetControl.PositionY = 0
        Me.PointSetControl.PushChange = 1
        Me.PointSetControl.PushMargin = 500
        Me.PointSetControl.RefreshWindow = Nothing
        Me.PointSetControl.Size = New System.Drawing.Size(235, 90)
        Me.PointSetControl.StopChangeEvent = True
        Me.PointSetControl.TabIndex = 4
        Me.PointSetControl.TextIdent = ""
        Me.PointSetControl.TransparentBackground = True
        Me.PointSetControl.UnitNo = -1
        '
        'pnlVisible
        '
        Me.pnlVisible.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlVisible.Controls.Add(Me.btnDelete)
        Me.pnlVisible.Controls.Add(Me.btnAdd)
        Me.pnlVisible.Controls.Add(Me.lstVisible)
        Me.pnlVisible.Controls.Add(Me.lstDisVisible)
        Me.pnlVisible.Controls.Add(Me.lblDisVisible)
        Me.pnlVisible.Controls.Add(Me.lblVisible)
        Me.pnlVisible.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlVisible.FrameWidth = 2
        Me.pnlVisible.Location = New System.Drawing.Point(6, 39)
        Me.pnlVisible.Name = "pnlVisible"
        Me.pnlVisible.Size = New System.Drawing.Size(747, 170)
        Me.pnlVisible.TextIdent = ""
        Me.pnlVisible.TitleColor = System.Drawing.Color.Black
        Me.pnlVisible.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlVisible.TitleText = "表示・非表示"
        Me.pnlVisible.TransparentBackground = False
        '
        'btnDelete
        '
        Me.btnDelete.BorderColor = System.Drawing.Color.Empty
        Me.btnDelete.ButtonStyle = FZ_CustomControl.ButtonStyle.ImageEnable
        Me.btnDelete.DataIdent = ""
        Me.btnDelete.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.btnDelete.DropDownMenu = Nothing
        Me.btnDelete.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnDelete.Icon = Nothing
        Me.btnDelete.IconDisabled = Nothing
        Me.btnDelete.ImageDisabled = Nothing
        Me.btnDelete.ImageEnabledOFF = Nothing
        Me.btnDelete.ImageEnabledON = Nothing
        Me.btnDelete.Location = New System.Drawing.Point(182, 89)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.RefreshWindow = Nothing
        Me.btnDelete.Size = New System.Drawing.Size(40, 40)
        Me.btnDelete.StopChangeEvent = True
        Me.btnDelete.TabIndex = 28
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDelete.TextIdent = ""
        Me.btnDelete.TransparentBackground = False
        Me.btnDelete.UnitNo = -1
        '
        'btnAdd
        '
        Me.btnAdd.BorderColor = System.Drawing.Color.Empty
        Me.btnAdd.ButtonStyle = FZ_CustomControl.ButtonStyle.ImageEnable
        Me.btnAdd.DataIdent = ""
        Me.btnAdd.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.btnAdd.DropDownMenu = Nothing
        Me.btnAdd.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnAdd.Icon = Nothing
        Me.btnAdd.IconDisabled = Nothing
        Me.btnAdd.ImageDisabled = Nothing
        Me.btnAdd.ImageEnabledOFF = Nothing
        Me.btnAdd.ImageEnabledON = Nothing
        Me.btnAdd.Location = New System.Drawing.Point(183, 43)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.RefreshWindow = Nothing
        Me.btnAdd.Size = New System.Drawing.Size(40, 40)
        Me.btnAdd.StopChangeEvent = True
        Me.btnAdd.TabIndex = 27
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAdd.TextIdent = ""
        Me.btnAdd.TransparentBackground = False
        Me.btnAdd.UnitNo = -1
        '
        'lstVisible
        '
        Me.lstVisible.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lstVisible.Location = New System.Drawing.Point(229, 43)
        Me.lstVisible.Name = "lstVisible"
        Me.lstVisible.Size = New System.Drawing.Size(163, 119)
        Me.lstVisible.TabIndex = 26
        '
        'lstDisVisible
        '
        Me.lstDisVisible.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lstDisVisible.Location = New System.Drawing.Point(13, 43)
        Me.lstDisVisible.Name = "lstDisVisible"
        Me.lstDisVisible.Size = New System.Drawing.Size(163, 119)
        Me.lstDisVisible.TabIndex = 25
        '
        'lblDisVisible
        '
        Me.lblDisVisible.DataIdent = ""
        Me.lblDisVisible.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.lblDisVisible.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblDisVisible.Location = New System.Drawing.Point(14, 25)
        Me.lblDisVisible.Name = "lblDisVisible"
        Me.lblDisVisible.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDisVisible.RefreshWindow = Nothing
        Me.lblDisVisible.Size = New System.Drawing.Size(163, 16)
        Me.lblDisVisible.StopChangeEvent = True
        Me.lblDisVisible.TabIndex = 24
        Me.lblDisVisible.Text = "Not Visible"
        Me.lblDisVisible.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDisVisible.TextIdent = ""
        Me.lblDisVisible.TransparentBackground = True
        Me.lblDisVisible.UnitNo = -1
        '
        'lblVisible
        '
        Me.lblVisible.DataIdent = ""
        Me.lblVisible.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.lblVisible.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblVisible.Location = New System.Drawing.Point(230, 25)
        Me.lblVisible.Name = "lblVisible"
        Me.lblVisible.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblVisible.RefreshWindow = Nothing
        Me.lblVisible.Size = New System.Drawing.Size(163, 16)
        Me.lblVisible.StopChangeEvent = True
        Me.lblVisible.TabIndex = 23
        Me.lblVisible.Text = "Visible"
        Me.lblVisible.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblVisible.TextIdent = ""
        Me.lblVisible.TransparentBackground = True
        Me.lblVisible.UnitNo = -1
        '
        'lblLayout
        '
        Me.lblLayout.DataIdent = ""
        Me.lblLayout.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.lblLayout.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblLayout.Location = New System.Drawing.Point(20, 159)
        Me.lblLayout.Name = "lblLayout"
        Me.lblLayout.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblLayout.RefreshWindow = Nothing
        Me.lblLayout.Size = New System.Drawing.Size(163, 25)
        Me.lblLayout.StopChangeEvent = True
        Me.lblLayout.TabIndex = 8
        Me.lblLayout.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblLayout.TextIdent = ""
        Me.lblLayout.TransparentBackground = True
        Me.lblLayout.UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.ImageEnable
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = Nothing
        Me.btnCancel.ImageEnabledOFF = Nothing
        Me.btnCancel.ImageEnabledON = Nothing
        Me.btnCancel.Location = New System.Drawing.Point(673, 515)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.ImageEnable
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = Nothing
        Me.btnOK.ImageEnabledOFF = Nothing
        Me.btnOK.ImageEnabledON = Nothing
        Me.btnOK.Location = New System.Drawing.Point(587, 515)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 6
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'OperationViewSettingForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(758, 558)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnDefault)
        Me.Controls.Add(Me.pnlLayout)
        Me.Controls.Add(Me.pnlVisible)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblLayout)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OperationViewSettingForm"
        Me.Text = "運転画面表示設定"
        Me.pnlLayout.ResumeLayout(False)
        Me.pnlStatus.ResumeLayout(False)
        Me.pnlSize.ResumeLayout(False)
        Me.pnlLocate.ResumeLayout(False)
        Me.pnlVisible.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents lblLayout As FZ_CustomControl.LabelEx
    Friend WithEvents pnlVisible As FZ_CustomControl.GroupPanel
    Friend WithEvents btnDelete As FZ_CustomControl.ImageButton
    Friend WithEvents btnAdd As FZ_CustomControl.ImageButton
    Friend WithEvents lstVisible As System.Windows.Forms.ListBox
    Friend WithEvents lstDisVisible As System.Windows.Forms.ListBox
    Friend WithEvents lblDisVisible As FZ_CustomControl.LabelEx
    Friend WithEvents lblVisible As FZ_CustomControl.LabelEx
    Friend WithEvents pnlLayout As FZ_CustomControl.GroupPanel
    Friend WithEvents pnlStatus As FZ_CustomControl.ImagePanel
    Friend WithEvents pnlSize As FZ_CustomControl.GroupPanel
    Friend WithEvents pnlLocate As FZ_CustomControl.GroupPanel
    Friend WithEvents SliderSet As FZ_CustomControl.SliderSet
    Friend WithEvents PointSetControl As FZ_CustomControl.PointSetControl
    Friend WithEvents lblScene As FZ_CustomControl.LabelEx
    Friend WithEvents lblGroup As FZ_CustomControl.LabelEx
    Friend WithEvents lblTime As FZ_CustomControl.LabelEx
    Friend WithEvents lblMode As FZ_CustomControl.LabelEx
    Friend WithEvents lblResult As FZ_CustomControl.LabelEx
    Friend WithEvents lblError As FZ_CustomControl.LabelEx
    Friend WithEvents btnDefault As FZ_CustomControl.ImageButton
    Friend WithEvents btnHelp As FZ_CustomControl.ImageButton
    Friend WithEvents lblInfo As FZ_CustomControl.LabelEx
    Friend WithEvents lblImageMode3 As FZ_CustomControl.LabelEx
    Friend WithEvents lblImageMode2 As FZ_CustomControl.LabelEx
    Friend WithEvents lblImageMode1 As FZ_CustomControl.LabelEx
    Friend WithEvents lblImageMode0 As FZ_CustomControl.LabelEx
    Friend WithEvents lblErrorPLC As FZ_CustomControl.LabelEx
End Class
