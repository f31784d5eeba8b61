<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NormalForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NormalForm))
        Me.TabImageCorrect = New System.Windows.Forms.TabPage
        Me.grpCorrectSetting = New FZ_CustomControl.GroupPanel
        Me.rdoCorrectOff = New FZ_CustomControl.RadioButtonEx
        Me.rdoCorrectOn = New FZ_CustomControl.RadioButtonEx
        Me.imgMain = New FZ_CustomControl.SetupImageWindow
        Me.tcNormal = New System.Windows.Forms.TabControl
        Me.TabCalib = New System.Windows.Forms.TabPage
        Me.figSetArea = New FZ_CustomControl.FigureSetControl
        Me.grpDispImage = New FZ_CustomControl.GroupPanel
        Me.btnDispChange = New FZ_CustomControl.ImageButton
        Me.lblthrFreese = New FZ_CustomControl.LabelEx
        Me.grpStatus = New FZ_CustomControl.GroupPanel
        Me.lblYDiffMax = New FZ_CustomControl.LabelEx
        Me.lblMaxY = New FZ_CustomControl.LabelEx
        Me.lblXDiffMax = New FZ_CustomControl.LabelEx
        Me.lblMaxX = New FZ_CustomControl.LabelEx
        Me.lblPrecision = New FZ_CustomControl.LabelEx
        Me.lbStatusMessage = New FZ_CustomControl.LabelEx
        Me.zoomMain = New FZ_CustomControl.ZoomBrowser
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.grpCalibMode = New FZ_CustomControl.GroupPanel
        Me.rdoCalibSamp = New FZ_CustomControl.RadioButtonEx
        Me.rdoCalibPlate = New FZ_CustomControl.RadioButtonEx
        Me.grpSetting = New FZ_CustomControl.GroupPanel
        Me.btnMakeCalib = New FZ_CustomControl.ImageButton
        Me.btnDelete = New FZ_CustomControl.ImageButton
        Me.grpPlate = New FZ_CustomControl.GroupPanel
        Me.rdoPointWhite = New FZ_CustomControl.RadioButtonEx
        Me.rdoPointBlack = New FZ_CustomControl.RadioButtonEx
        Me.lblPointColor = New FZ_CustomControl.LabelEx
        Me.lblLoop = New FZ_CustomControl.LabelEx
        Me.valSplLoop = New FZ_CustomControl.ValueSetControl
        Me.lblCol = New FZ_CustomControl.LabelEx
        Me.valSplCol = New FZ_CustomControl.ValueSetControl
        Me.valSplInterval = New FZ_CustomControl.ValueSetControl
        Me.lblInterval = New FZ_CustomControl.LabelEx
        Me.lstPlateSet = New System.Windows.Forms.ListView
        Me.btnArea = New FZ_CustomControl.ImageButton
        Me.btnGrid = New FZ_CustomControl.ImageButton
        Me.grpSampling = New FZ_CustomControl.GroupPanel
        Me.btnModel = New FZ_CustomControl.ImageButton
        Me.btnRegion = New FZ_CustomControl.ImageButton
        Me.btnEdit = New FZ_CustomControl.ImageButton
        Me.btnSampling = New FZ_CustomControl.ImageButton
        Me.lstPointSet = New System.Windows.Forms.ListView
        Me.TabTune = New System.Windows.Forms.TabPage
        Me.grpLensTune = New FZ_CustomControl.GroupPanel
        Me.lblFocus = New FZ_CustomControl.LabelEx
        Me.lblCCDSize = New FZ_CustomControl.LabelEx
        Me.valFocus = New FZ_CustomControl.ValueSetControl
        Me.valCCDPixSize = New FZ_CustomControl.ValueSetControl
        Me.grpOnOff = New FZ_CustomControl.GroupPanel
        Me.rdoTuneOff = New FZ_CustomControl.RadioButtonEx
        Me.rdoTuneOn = New FZ_CustomControl.RadioButtonEx
        Me.grpCalibTune = New FZ_CustomControl.GroupPanel
        Me.valWorkHeight = New FZ_CustomControl.ValueSetControl
        Me.lblWorkHeight = New FZ_CustomControl.LabelEx
        Me.lblPlaneHeight = New FZ_CustomControl.LabelEx
        Me.valPlaneHeight = New FZ_CustomControl.ValueSetControl
        Me.tsbNormal = New FZ_CustomControl.TabSwitchButtons
        Me.RadioButtonEx1 = New FZ_CustomControl.RadioButtonEx
        Me.RadioButtonEx2 = New FZ_CustomControl.RadioButtonEx
        Me.TabImageCorrect.SuspendLayout()
        Me.grpCorrectSetting.SuspendLayout()
        Me.tcNormal.SuspendLayout()
        Me.TabCalib.SuspendLayout()
        Me.grpDispImage.SuspendLayout()
        Me.grpStatus.SuspendLayout()
        Me.grpCalibMode.SuspendLayout()
        Me.grpSetting.SuspendLayout()
        Me.grpPlate.SuspendLayout()
        Me.grpSampling.SuspendLayout()
        Me.TabTune.SuspendLayout()
        Me.grpLensTune.SuspendLayout()
        Me.grpOnOff.SuspendLayout()
        Me.grpCalibTune.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabImageCorrect
        '
        Me.TabImageCorrect.Controls.Add(Me.grpCorrectSetting)
        Me.TabImageCorrect.Location = New System.Drawing.Point(4, 23)
        Me.TabImageCorrect.Name = "TabImageCorrect"
        Me.TabImageCorrect.Size = New System.Drawing.Size(1016, 701)
        Me.TabImageCorrect.Tag = ""
        Me.TabImageCorrect.Text = "画像補正"
        '
        'grpCorrectSetting
        '
        Me.grpCorrectSetting.Controls.Add(Me.rdoCorrectOff)
        Me.grpCorrectSetting.Controls.Add(Me.rdoCorrectOn)
        Me.grpCorrectSetting.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpCorrectSetting.FrameWidth = 2
        Me.grpCorrectSetting.Location = New System.Drawing.Point(3, 8)
        Me.grpCorrectSetting.Name = "grpCorrectSetting"
        Me.grpCorrectSetting.Size = New System.Drawing.Size(358, 61)
        Me.grpCorrectSetting.TextIdent = "CorrectSetting"
        Me.grpCorrectSetting.TitleColor = System.Drawing.Color.Black
        Me.grpCorrectSetting.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpCorrectSetting.TitleText = "CorrectSetting"
        Me.grpCorrectSetting.TransparentBackground = False
        '
        'rdoCorrectOff
        '
        Me.rdoCorrectOff.Checked = True
        Me.rdoCorrectOff.DataIdent = "correctSetting"
        Me.rdoCorrectOff.DataType = FZ_CustomControl.DATATYPE.INT
        Me.rdoCorrectOff.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoCorrectOff.Location = New System.Drawing.Point(218, 25)
        Me.rdoCorrectOff.Name = "rdoCorrectOff"
        Me.rdoCorrectOff.RefreshWindow = Nothing
        Me.rdoCorrectOff.Size = New System.Drawing.Size(125, 21)
        Me.rdoCorrectOff.TabIndex = 1
        Me.rdoCorrectOff.Text = "OFF"
        Me.rdoCorrectOff.TextIdent = ""
        Me.rdoCorrectOff.TransparentBackground = True
        Me.rdoCorrectOff.UnitNo = -1
        Me.rdoCorrectOff.Value = 0
        '
        'rdoCorrectOn
        '
        Me.rdoCorrectOn.DataIdent = "correctSetting"
        Me.rdoCorrectOn.DataType = FZ_CustomControl.DATATYPE.INT
        Me.rdoCorrectOn.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoCorrectOn.Location = New System.Drawing.Point(55, 25)
        Me.rdoCorrectOn.Name = "rdoCorrectOn"
        Me.rdoCorrectOn.RefreshWindow = Nothing
        Me.rdoCorrectOn.Size = New System.Drawing.Size(125, 21)
        Me.rdoCorrectOn.TabIndex = 0
        Me.rdoCorrectOn.TabStop = False
        Me.rdoCorrectOn.Text = "ON"
        Me.rdoCorrectOn.TextIdent = ""
        Me.rdoCorrectOn.TransparentBackground = True
        Me.rdoCorrectOn.UnitNo = -1
        Me.rdoCorrectOn.Value = 1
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
        Me.imgMain.Location = New System.Drawing.Point(374, 9)
        Me.imgMain.magnification = 1
        Me.imgMain.Name = "imgMain"
        Me.imgMain.origin = New System.Drawing.Point(0, 0)
        Me.imgMain.Size = New System.Drawing.Size(640, 480)
        Me.imgMain.subNo = 1
        Me.imgMain.TabIndex = 61
        Me.imgMain.throughDisp = False
        Me.imgMain.TransparentBackground = True
        Me.imgMain.unitNo = -1
        Me.imgMain.ZoomPosX = 0
        Me.imgMain.ZoomPosY = 0
        Me.imgMain.ZoomRate = 100
        '
        'tcNormal
        '
        Me.tcNormal.Controls.Add(Me.TabCalib)
        Me.tcNormal.Controls.Add(Me.TabTune)
        Me.tcNormal.Controls.Add(Me.TabImageCorrect)
        Me.tcNormal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.tcNormal.Location = New System.Drawing.Point(0, 15)
        Me.tcNormal.Name = "tcNormal"
        Me.tcNormal.SelectedIndex = 0
        Me.tcNormal.Size = New System.Drawing.Size(1024, 728)
        Me.tcNormal.TabIndex = 1
        '
        'TabCalib
        '
        Me.TabCalib.Controls.Add(Me.figSetArea)
        Me.TabCalib.Controls.Add(Me.grpDispImage)
        Me.TabCalib.Controls.Add(Me.grpStatus)
        Me.TabCalib.Controls.Add(Me.imgMain)
        Me.TabCalib.Controls.Add(Me.zoomMain)
        Me.TabCalib.Controls.Add(Me.btnCancel)
        Me.TabCalib.Controls.Add(Me.btnOK)
        Me.TabCalib.Controls.Add(Me.grpCalibMode)
        Me.TabCalib.Controls.Add(Me.grpSetting)
        Me.TabCalib.Location = New System.Drawing.Point(4, 23)
        Me.TabCalib.Name = "TabCalib"
        Me.TabCalib.Size = New System.Drawing.Size(1016, 701)
        Me.TabCalib.Text = "キャリブ設定"
        '
        'figSetArea
        '
        Me.figSetArea.CautionMessage = "図形登録してください"
        Me.figSetArea.CautionMessageFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Bold)
        Me.figSetArea.CircleMode = CType(0, Byte)
        Me.figSetArea.DataIdent = ""
        Me.figSetArea.DataIdentNum_Figure = -1
        Me.figSetArea.DataType = FZ_CustomControl.DATATYPE.INT
        Me.figSetArea.DeleteDisable = False
        Me.figSetArea.FigureKind = CType(6, Byte)
        Me.figSetArea.FigureMax = CType(1, Byte)
        Me.figSetArea.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.figSetArea.ImageWindow = Me.imgMain
        Me.figSetArea.LineArrowMode = False
        Me.figSetArea.Location = New System.Drawing.Point(375, 9)
        Me.figSetArea.Name = "figSetArea"
        Me.figSetArea.NotOnlyFigureEnabled = False
        Me.figSetArea.OrNotEnabled = False
        Me.figSetArea.RefreshWindow = Me.imgMain
        Me.figSetArea.SelectedIndex = -1
        Me.figSetArea.Size = New System.Drawing.Size(320, 420)
        Me.figSetArea.StopChangeEvent = True
        Me.figSetArea.TabIndex = 65
        Me.figSetArea.Text = "figSetArea"
        Me.figSetArea.TextIdent = ""
        Me.figSetArea.TransparentBackground = True
        Me.figSetArea.UnitNo = -1
        Me.figSetArea.Visible = False
        '
        'grpDispImage
        '
        Me.grpDispImage.Controls.Add(Me.btnDispChange)
        Me.grpDispImage.Controls.Add(Me.lblthrFreese)
        Me.grpDispImage.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpDispImage.FrameWidth = 2
        Me.grpDispImage.Location = New System.Drawing.Point(3, 76)
        Me.grpDispImage.Name = "grpDispImage"
        Me.grpDispImage.Size = New System.Drawing.Size(359, 77)
        Me.grpDispImage.TextIdent = "Display"
        Me.grpDispImage.TitleColor = System.Drawing.SystemColors.WindowText
        Me.grpDispImage.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpDispImage.TitleText = "表示"
        Me.grpDispImage.TransparentBackground = True
        '
        'btnDispChange
        '
        Me.btnDispChange.BorderColor = System.Drawing.Color.Empty
        Me.btnDispChange.ButtonStyle = CType(0, Byte)
        Me.btnDispChange.DataIdent = "throughDisp"
        Me.btnDispChange.DataType = FZ_CustomControl.DATATYPE.K_LONG
        Me.btnDispChange.DropDownMenu = Nothing
        Me.btnDispChange.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnDispChange.Icon = Nothing
        Me.btnDispChange.IconDisabled = Nothing
        Me.btnDispChange.ImageDisabled = Nothing
        Me.btnDispChange.ImageEnabledOFF = Nothing
        Me.btnDispChange.ImageEnabledON = Nothing
        Me.btnDispChange.Location = New System.Drawing.Point(217, 21)
        Me.btnDispChange.Name = "btnDispChange"
        Me.btnDispChange.RefreshWindow = Me.imgMain
        Me.btnDispChange.Size = New System.Drawing.Size(111, 40)
        Me.btnDispChange.StopChangeEvent = True
        Me.btnDispChange.TabIndex = 12
        Me.btnDispChange.Text = "Change display"
        Me.btnDispChange.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDispChange.TextIdent = "DispChange"
        Me.btnDispChange.TransparentBackground = False
        Me.btnDispChange.UnitNo = -1
        '
        'lblthrFreese
        '
        Me.lblthrFreese.DataIdent = ""
        Me.lblthrFreese.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblthrFreese.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblthrFreese.Location = New System.Drawing.Point(20, 33)
        Me.lblthrFreese.Name = "lblthrFreese"
        Me.lblthrFreese.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblthrFreese.RefreshWindow = Nothing
        Me.lblthrFreese.Size = New System.Drawing.Size(180, 15)
        Me.lblthrFreese.StopChangeEvent = True
        Me.lblthrFreese.TabIndex = 11
        Me.lblthrFreese.Text = "フリーズ画像を表示中"
        Me.lblthrFreese.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblthrFreese.TextIdent = ""
        Me.lblthrFreese.TransparentBackground = True
        Me.lblthrFreese.UnitNo = -1
        '
        'grpStatus
        '
        Me.grpStatus.Controls.Add(Me.lblYDiffMax)
        Me.grpStatus.Controls.Add(Me.lblMaxY)
        Me.grpStatus.Controls.Add(Me.lblXDiffMax)
        Me.grpStatus.Controls.Add(Me.lblMaxX)
        Me.grpStatus.Controls.Add(Me.lblPrecision)
        Me.grpStatus.Controls.Add(Me.lbStatusMessage)
        Me.grpStatus.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpStatus.FrameWidth = 2
        Me.grpStatus.Location = New System.Drawing.Point(3, 527)
        Me.grpStatus.Name = "grpStatus"
        Me.grpStatus.Size = New System.Drawing.Size(359, 114)
        Me.grpStatus.TextIdent = "Status"
        Me.grpStatus.TitleColor = System.Drawing.Color.Black
        Me.grpStatus.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpStatus.TitleText = "Status"
        Me.grpStatus.TransparentBackground = True
        '
        'lblYDiffMax
        '
        Me.lblYDiffMax.DataIdent = ""
        Me.lblYDiffMax.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblYDiffMax.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblYDiffMax.Location = New System.Drawing.Point(157, 79)
        Me.lblYDiffMax.Name = "lblYDiffMax"
        Me.lblYDiffMax.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblYDiffMax.RefreshWindow = Nothing
        Me.lblYDiffMax.Size = New System.Drawing.Size(81, 22)
        Me.lblYDiffMax.StopChangeEvent = True
        Me.lblYDiffMax.TabIndex = 66
        Me.lblYDiffMax.Text = "Y最大 : "
        Me.lblYDiffMax.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblYDiffMax.TextIdent = "YDiffMax"
        Me.lblYDiffMax.TransparentBackground = True
        Me.lblYDiffMax.UnitNo = -1
        '
        'lblMaxY
        '
        Me.lblMaxY.DataIdent = "maxY"
        Me.lblMaxY.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblMaxY.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblMaxY.Location = New System.Drawing.Point(257, 81)
        Me.lblMaxY.Name = "lblMaxY"
        Me.lblMaxY.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMaxY.RefreshWindow = Nothing
        Me.lblMaxY.Size = New System.Drawing.Size(89, 20)
        Me.lblMaxY.StopChangeEvent = True
        Me.lblMaxY.TabIndex = 66
        Me.lblMaxY.Text = "0.0000"
        Me.lblMaxY.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMaxY.TextIdent = ""
        Me.lblMaxY.TransparentBackground = True
        Me.lblMaxY.UnitNo = -1
        '
        'lblXDiffMax
        '
        Me.lblXDiffMax.DataIdent = ""
        Me.lblXDiffMax.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblXDiffMax.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblXDiffMax.Location = New System.Drawing.Point(157, 54)
        Me.lblXDiffMax.Name = "lblXDiffMax"
        Me.lblXDiffMax.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblXDiffMax.RefreshWindow = Nothing
        Me.lblXDiffMax.Size = New System.Drawing.Size(81, 20)
        Me.lblXDiffMax.StopChangeEvent = True
        Me.lblXDiffMax.TabIndex = 65
        Me.lblXDiffMax.Text = "X最大 : "
        Me.lblXDiffMax.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblXDiffMax.TextIdent = "XDiffMax"
        Me.lblXDiffMax.TransparentBackground = True
        Me.lblXDiffMax.UnitNo = -1
        '
        'lblMaxX
        '
        Me.lblMaxX.DataIdent = "maxX"
        Me.lblMaxX.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblMaxX.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblMaxX.Location = New System.Drawing.Point(257, 54)
        Me.lblMaxX.Name = "lblMaxX"
        Me.lblMaxX.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMaxX.RefreshWindow = Nothing
        Me.lblMaxX.Size = New System.Drawing.Size(89, 20)
        Me.lblMaxX.StopChangeEvent = True
        Me.lblMaxX.TabIndex = 65
        Me.lblMaxX.Text = "0.0000"
        Me.lblMaxX.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMaxX.TextIdent = ""
        Me.lblMaxX.TransparentBackground = True
        Me.lblMaxX.UnitNo = -1
        '
        'lblPrecision
        '
        Me.lblPrecision.DataIdent = ""
        Me.lblPrecision.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblPrecision.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblPrecision.Location = New System.Drawing.Point(13, 54)
        Me.lblPrecision.Name = "lblPrecision"
        Me.lblPrecision.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblPrecision.RefreshWindow = Nothing
        Me.lblPrecision.Size = New System.Drawing.Size(142, 16)
        Me.lblPrecision.StopChangeEvent = True
        Me.lblPrecision.TabIndex = 65
        Me.lblPrecision.Text = "Precision"
        Me.lblPrecision.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPrecision.TextIdent = "Precision"
        Me.lblPrecision.TransparentBackground = True
        Me.lblPrecision.UnitNo = -1
        '
        'lbStatusMessage
        '
        Me.lbStatusMessage.DataIdent = ""
        Me.lbStatusMessage.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lbStatusMessage.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lbStatusMessage.Location = New System.Drawing.Point(13, 27)
        Me.lbStatusMessage.Name = "lbStatusMessage"
        Me.lbStatusMessage.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lbStatusMessage.RefreshWindow = Nothing
        Me.lbStatusMessage.Size = New System.Drawing.Size(317, 16)
        Me.lbStatusMessage.StopChangeEvent = True
        Me.lbStatusMessage.TabIndex = 0
        Me.lbStatusMessage.Text = "Status"
        Me.lbStatusMessage.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lbStatusMessage.TextIdent = ""
        Me.lbStatusMessage.TransparentBackground = True
        Me.lbStatusMessage.UnitNo = -1
        '
        'zoomMain
        '
        Me.zoomMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.zoomMain.DataIdent = ""
        Me.zoomMain.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.zoomMain.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.zoomMain.ImageWindow = Me.imgMain
        Me.zoomMain.Location = New System.Drawing.Point(375, 498)
        Me.zoomMain.Name = "zoomMain"
        Me.zoomMain.RefreshWindow = Nothing
        Me.zoomMain.Size = New System.Drawing.Size(290, 130)
        Me.zoomMain.StopChangeEvent = True
        Me.zoomMain.TabIndex = 62
        Me.zoomMain.TextIdent = ""
        Me.zoomMain.TransparentBackground = True
        Me.zoomMain.UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = CType(0, Byte)
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(282, 659)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 56
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = "Cancel"
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = CType(0, Byte)
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
        Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(196, 659)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 55
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = "OK"
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'grpCalibMode
        '
        Me.grpCalibMode.Controls.Add(Me.rdoCalibSamp)
        Me.grpCalibMode.Controls.Add(Me.rdoCalibPlate)
        Me.grpCalibMode.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpCalibMode.FrameWidth = 2
        Me.grpCalibMode.Location = New System.Drawing.Point(3, 9)
        Me.grpCalibMode.Name = "grpCalibMode"
        Me.grpCalibMode.Size = New System.Drawing.Size(359, 61)
        Me.grpCalibMode.TextIdent = "ConfirmCalib"
        Me.grpCalibMode.TitleColor = System.Drawing.Color.Black
        Me.grpCalibMode.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpCalibMode.TitleText = "キャリブレーション方法指定"
        Me.grpCalibMode.TransparentBackground = False
        '
        'rdoCalibSamp
        '
        Me.rdoCalibSamp.DataIdent = "settingMethod"
        Me.rdoCalibSamp.DataType = FZ_CustomControl.DATATYPE.INT
        Me.rdoCalibSamp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoCalibSamp.Location = New System.Drawing.Point(182, 26)
        Me.rdoCalibSamp.Name = "rdoCalibSamp"
        Me.rdoCalibSamp.RefreshWindow = Nothing
        Me.rdoCalibSamp.Size = New System.Drawing.Size(126, 21)
        Me.rdoCalibSamp.TabIndex = 0
        Me.rdoCalibSamp.TabStop = False
        Me.rdoCalibSamp.Text = "サンプリング"
        Me.rdoCalibSamp.TextIdent = "DoCalibSamp"
        Me.rdoCalibSamp.TransparentBackground = True
        Me.rdoCalibSamp.UnitNo = -1
        Me.rdoCalibSamp.Value = 0
        '
        'rdoCalibPlate
        '
        Me.rdoCalibPlate.DataIdent = "settingMethod"
        Me.rdoCalibPlate.DataType = FZ_CustomControl.DATATYPE.INT
        Me.rdoCalibPlate.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoCalibPlate.Location = New System.Drawing.Point(29, 26)
        Me.rdoCalibPlate.Name = "rdoCalibPlate"
        Me.rdoCalibPlate.RefreshWindow = Nothing
        Me.rdoCalibPlate.Size = New System.Drawing.Size(125, 21)
        Me.rdoCalibPlate.TabIndex = 1
        Me.rdoCalibPlate.TabStop = False
        Me.rdoCalibPlate.Tag = ""
        Me.rdoCalibPlate.Text = "プレート入力"
        Me.rdoCalibPlate.TextIdent = "DoCalibPlate"
        Me.rdoCalibPlate.TransparentBackground = True
        Me.rdoCalibPlate.UnitNo = -1
        Me.rdoCalibPlate.Value = 1
        '
        'grpSetting
        '
        Me.grpSetting.Controls.Add(Me.btnMakeCalib)
        Me.grpSetting.Controls.Add(Me.btnDelete)
        Me.grpSetting.Controls.Add(Me.grpPlate)
        Me.grpSetting.Controls.Add(Me.grpSampling)
        Me.grpSetting.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpSetting.FrameWidth = 2
        Me.grpSetting.Location = New System.Drawing.Point(3, 159)
        Me.grpSetting.Name = "grpSetting"
        Me.grpSetting.Size = New System.Drawing.Size(359, 362)
        Me.grpSetting.TextIdent = ""
        Me.grpSetting.TitleColor = System.Drawing.Color.Black
        Me.grpSetting.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpSetting.TitleText = "プレート検出"
        Me.grpSetting.TransparentBackground = False
        '
        'btnMakeCalib
        '
        Me.btnMakeCalib.BorderColor = System.Drawing.Color.Empty
        Me.btnMakeCalib.ButtonStyle = CType(0, Byte)
        Me.btnMakeCalib.DataIdent = "makeCalib"
        Me.btnMakeCalib.DataType = FZ_CustomControl.DATATYPE.K_LONG
        Me.btnMakeCalib.DropDownMenu = Nothing
        Me.btnMakeCalib.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnMakeCalib.Icon = Nothing
        Me.btnMakeCalib.IconDisabled = Nothing
        Me.btnMakeCalib.ImageDisabled = Nothing
        Me.btnMakeCalib.ImageEnabledOFF = Nothing
        Me.btnMakeCalib.ImageEnabledON = Nothing
        Me.btnMakeCalib.Location = New System.Drawing.Point(15, 313)
        Me.btnMakeCalib.Name = "btnMakeCalib"
        Me.btnMakeCalib.RefreshWindow = Nothing
        Me.btnMakeCalib.Size = New System.Drawing.Size(323, 40)
        Me.btnMakeCalib.StopChangeEvent = True
        Me.btnMakeCalib.TabIndex = 81
        Me.btnMakeCalib.Text = "キャリブレーションパラメータを作成"
        Me.btnMakeCalib.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnMakeCalib.TextIdent = "MakeCalib"
        Me.btnMakeCalib.TransparentBackground = False
        Me.btnMakeCalib.UnitNo = -1
        '
        'btnDelete
        '
        Me.btnDelete.BorderColor = System.Drawing.Color.Empty
        Me.btnDelete.ButtonStyle = CType(0, Byte)
        Me.btnDelete.DataIdent = "samplingPointDelete"
        Me.btnDelete.DataType = FZ_CustomControl.DATATYPE.K_LONG
        Me.btnDelete.DropDownMenu = Nothing
        Me.btnDelete.Enabled = False
        Me.btnDelete.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnDelete.Icon = Nothing
        Me.btnDelete.IconDisabled = Nothing
        Me.btnDelete.ImageDisabled = Nothing
        Me.btnDelete.ImageEnabledOFF = Nothing
        Me.btnDelete.ImageEnabledON = Nothing
        Me.btnDelete.Location = New System.Drawing.Point(264, 267)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.RefreshWindow = Nothing
        Me.btnDelete.Size = New System.Drawing.Size(74, 40)
        Me.btnDelete.StopChangeEvent = True
        Me.btnDelete.TabIndex = 80
        Me.btnDelete.Text = "削除"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDelete.TextIdent = "Delete"
        Me.btnDelete.TransparentBackground = False
        Me.btnDelete.UnitNo = -1
        '
        'grpPlate
        '
        Me.grpPlate.Controls.Add(Me.rdoPointWhite)
        Me.grpPlate.Controls.Add(Me.rdoPointBlack)
        Me.grpPlate.Controls.Add(Me.lblPointColor)
        Me.grpPlate.Controls.Add(Me.lblLoop)
        Me.grpPlate.Controls.Add(Me.valSplLoop)
        Me.grpPlate.Controls.Add(Me.lblCol)
        Me.grpPlate.Controls.Add(Me.valSplCol)
        Me.grpPlate.Controls.Add(Me.valSplInterval)
        Me.grpPlate.Controls.Add(Me.lblInterval)
        Me.grpPlate.Controls.Add(Me.lstPlateSet)
        Me.grpPlate.Controls.Add(Me.btnArea)
        Me.grpPlate.Controls.Add(Me.btnGrid)
        Me.grpPlate.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpPlate.FrameWidth = 0
        Me.grpPlate.Location = New System.Drawing.Point(11, 16)
        Me.grpPlate.Name = "grpPlate"
        Me.grpPlate.Size = New System.Drawing.Size(330, 296)
        Me.grpPlate.TextIdent = ""
        Me.grpPlate.TitleColor = System.Drawing.Color.Black
        Me.grpPlate.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpPlate.TitleText = ""
        Me.grpPlate.TransparentBackground = False
        '
        'rdoPointWhite
        '
        Me.rdoPointWhite.DataIdent = "pointColor"
        Me.rdoPointWhite.DataType = FZ_CustomControl.DATATYPE.INT
        Me.rdoPointWhite.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoPointWhite.Location = New System.Drawing.Point(260, 104)
        Me.rdoPointWhite.Name = "rdoPointWhite"
        Me.rdoPointWhite.RefreshWindow = Nothing
        Me.rdoPointWhite.Size = New System.Drawing.Size(65, 21)
        Me.rdoPointWhite.TabIndex = 100
        Me.rdoPointWhite.Text = "白"
        Me.rdoPointWhite.TextIdent = "PointWhite"
        Me.rdoPointWhite.TransparentBackground = True
        Me.rdoPointWhite.UnitNo = -1
        Me.rdoPointWhite.Value = 1
        '
        'rdoPointBlack
        '
        Me.rdoPointBlack.DataIdent = "pointColor"
        Me.rdoPointBlack.DataType = FZ_CustomControl.DATATYPE.INT
        Me.rdoPointBlack.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoPointBlack.Location = New System.Drawing.Point(183, 104)
        Me.rdoPointBlack.Name = "rdoPointBlack"
        Me.rdoPointBlack.RefreshWindow = Nothing
        Me.rdoPointBlack.Size = New System.Drawing.Size(74, 21)
        Me.rdoPointBlack.TabIndex = 99
        Me.rdoPointBlack.Text = "黒"
        Me.rdoPointBlack.TextIdent = "PointBlack"
        Me.rdoPointBlack.TransparentBackground = True
        Me.rdoPointBlack.UnitNo = -1
        Me.rdoPointBlack.Value = 0
        '
        'lblPointColor
        '
        Me.lblPointColor.DataIdent = ""
        Me.lblPointColor.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblPointColor.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblPointColor.Location = New System.Drawing.Point(9, 107)
        Me.lblPointColor.Name = "lblPointColor"
        Me.lblPointColor.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblPointColor.RefreshWindow = Nothing
        Me.lblPointColor.Size = New System.Drawing.Size(162, 18)
        Me.lblPointColor.StopChangeEvent = True
        Me.lblPointColor.TabIndex = 98
        Me.lblPointColor.Text = "点色 :"
        Me.lblPointColor.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPointColor.TextIdent = "PointColor"
        Me.lblPointColor.TransparentBackground = True
        Me.lblPointColor.UnitNo = -1
        '
        'lblLoop
        '
        Me.lblLoop.DataIdent = ""
        Me.lblLoop.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblLoop.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblLoop.Location = New System.Drawing.Point(9, 14)
        Me.lblLoop.Name = "lblLoop"
        Me.lblLoop.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblLoop.RefreshWindow = Nothing
        Me.lblLoop.Size = New System.Drawing.Size(162, 18)
        Me.lblLoop.StopChangeEvent = True
        Me.lblLoop.TabIndex = 97
        Me.lblLoop.Text = "繰り返し回数  : "
        Me.lblLoop.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblLoop.TextIdent = "SampleLoop"
        Me.lblLoop.TransparentBackground = True
        Me.lblLoop.UnitNo = -1
        '
        'valSplLoop
        '
        Me.valSplLoop.AdjustMode = FZ_CustomControl.ARRAYSTYLE.LINEAR
        Me.valSplLoop.DataIdent = "loop"
        Me.valSplLoop.DataType = FZ_CustomControl.DATATYPE.INT
        Me.valSplLoop.DecimalDigits = 0
        Me.valSplLoop.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.valSplLoop.Interval = 100
        Me.valSplLoop.Location = New System.Drawing.Point(182, 10)
        Me.valSplLoop.MaxValue = 10
        Me.valSplLoop.MinValue = 1
        Me.valSplLoop.Name = "valSplLoop"
        Me.valSplLoop.PushChange = 1
        Me.valSplLoop.PushMargin = 500
        Me.valSplLoop.RefreshWindow = Nothing
        Me.valSplLoop.Size = New System.Drawing.Size(145, 25)
        Me.valSplLoop.StopChangeEvent = True
        Me.valSplLoop.TabIndex = 96
        Me.valSplLoop.Text = "valLoop"
        Me.valSplLoop.TextIdent = ""
        Me.valSplLoop.TransparentBackground = True
        Me.valSplLoop.UnitNo = -1
        Me.valSplLoop.Value = 1
        '
        'lblCol
        '
        Me.lblCol.DataIdent = ""
        Me.lblCol.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblCol.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCol.Location = New System.Drawing.Point(9, 45)
        Me.lblCol.Name = "lblCol"
        Me.lblCol.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCol.RefreshWindow = Nothing
        Me.lblCol.Size = New System.Drawing.Size(162, 18)
        Me.lblCol.StopChangeEvent = True
        Me.lblCol.TabIndex = 90
        Me.lblCol.Text = "列数  : "
        Me.lblCol.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCol.TextIdent = "SampleCol"
        Me.lblCol.TransparentBackground = True
        Me.lblCol.UnitNo = -1
        '
        'valSplCol
        '
        Me.valSplCol.AdjustMode = FZ_CustomControl.ARRAYSTYLE.LINEAR
        Me.valSplCol.DataIdent = "row"
        Me.valSplCol.DataType = FZ_CustomControl.DATATYPE.INT
        Me.valSplCol.DecimalDigits = 0
        Me.valSplCol.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.valSplCol.Interval = 100
        Me.valSplCol.Location = New System.Drawing.Point(182, 42)
        Me.valSplCol.MaxValue = 19
        Me.valSplCol.MinValue = 5
        Me.valSplCol.Name = "valSplCol"
        Me.valSplCol.PushChange = 2
        Me.valSplCol.PushMargin = 500
        Me.valSplCol.RefreshWindow = Nothing
        Me.valSplCol.Size = New System.Drawing.Size(145, 25)
        Me.valSplCol.StopChangeEvent = True
        Me.valSplCol.TabIndex = 89
        Me.valSplCol.Text = "valCol"
        Me.valSplCol.TextIdent = ""
        Me.valSplCol.TransparentBackground = True
        Me.valSplCol.UnitNo = -1
        Me.valSplCol.Value = 5
        '
        'valSplInterval
        '
        Me.valSplInterval.AdjustMode = FZ_CustomControl.ARRAYSTYLE.LINEAR
        Me.valSplInterval.DataIdent = "interval"
        Me.valSplInterval.DataType = FZ_CustomControl.DATATYPE.INT
        Me.valSplInterval.DecimalDigits = 4
        Me.valSplInterval.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.valSplInterval.Interval = 100
        Me.valSplInterval.Location = New System.Drawing.Point(182, 74)
        Me.valSplInterval.MaxValue = 1000
        Me.valSplInterval.MinValue = 1
        Me.valSplInterval.Name = "valSplInterval"
        Me.valSplInterval.PushChange = 1
        Me.valSplInterval.PushMargin = 500
        Me.valSplInterval.RefreshWindow = Nothing
        Me.valSplInterval.Size = New System.Drawing.Size(145, 25)
        Me.valSplInterval.StopChangeEvent = True
        Me.valSplInterval.TabIndex = 91
        Me.valSplInterval.Text = "ValueSetControl3"
        Me.valSplInterval.TextIdent = ""
        Me.valSplInterval.TransparentBackground = True
        Me.valSplInterval.UnitNo = -1
        Me.valSplInterval.Value = 5
        '
        'lblInterval
        '
        Me.lblInterval.DataIdent = ""
        Me.lblInterval.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblInterval.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblInterval.Location = New System.Drawing.Point(9, 76)
        Me.lblInterval.Name = "lblInterval"
        Me.lblInterval.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblInterval.RefreshWindow = Nothing
        Me.lblInterval.Size = New System.Drawing.Size(162, 18)
        Me.lblInterval.StopChangeEvent = True
        Me.lblInterval.TabIndex = 92
        Me.lblInterval.Text = "パターン間隔[mm] : "
        Me.lblInterval.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblInterval.TextIdent = "SampleInterval"
        Me.lblInterval.TransparentBackground = True
        Me.lblInterval.UnitNo = -1
        '
        'lstPlateSet
        '
        Me.lstPlateSet.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lstPlateSet.Location = New System.Drawing.Point(4, 128)
        Me.lstPlateSet.Name = "lstPlateSet"
        Me.lstPlateSet.Size = New System.Drawing.Size(323, 117)
        Me.lstPlateSet.TabIndex = 95
        Me.lstPlateSet.View = System.Windows.Forms.View.Details
        '
        'btnArea
        '
        Me.btnArea.BorderColor = System.Drawing.Color.Empty
        Me.btnArea.ButtonStyle = CType(0, Byte)
        Me.btnArea.DataIdent = "figure2"
        Me.btnArea.DataType = FZ_CustomControl.DATATYPE.K_LONG
        Me.btnArea.DropDownMenu = Nothing
        Me.btnArea.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnArea.Icon = Nothing
        Me.btnArea.IconDisabled = Nothing
        Me.btnArea.ImageDisabled = Nothing
        Me.btnArea.ImageEnabledOFF = Nothing
        Me.btnArea.ImageEnabledON = Nothing
        Me.btnArea.Location = New System.Drawing.Point(4, 251)
        Me.btnArea.Name = "btnArea"
        Me.btnArea.RefreshWindow = Nothing
        Me.btnArea.Size = New System.Drawing.Size(109, 40)
        Me.btnArea.StopChangeEvent = True
        Me.btnArea.TabIndex = 94
        Me.btnArea.Text = "プレート領域"
        Me.btnArea.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnArea.TextIdent = "PlateRegion"
        Me.btnArea.TransparentBackground = False
        Me.btnArea.UnitNo = -1
        '
        'btnGrid
        '
        Me.btnGrid.BorderColor = System.Drawing.Color.Empty
        Me.btnGrid.ButtonStyle = CType(0, Byte)
        Me.btnGrid.DataIdent = "getGrid"
        Me.btnGrid.DataType = FZ_CustomControl.DATATYPE.K_LONG
        Me.btnGrid.DropDownMenu = Nothing
        Me.btnGrid.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnGrid.Icon = Nothing
        Me.btnGrid.IconDisabled = Nothing
        Me.btnGrid.ImageDisabled = Nothing
        Me.btnGrid.ImageEnabledOFF = Nothing
        Me.btnGrid.ImageEnabledON = Nothing
        Me.btnGrid.Location = New System.Drawing.Point(117, 251)
        Me.btnGrid.Name = "btnGrid"
        Me.btnGrid.RefreshWindow = Nothing
        Me.btnGrid.Size = New System.Drawing.Size(109, 40)
        Me.btnGrid.StopChangeEvent = True
        Me.btnGrid.TabIndex = 93
        Me.btnGrid.Text = "特徴点抽出"
        Me.btnGrid.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGrid.TextIdent = "GetGrid"
        Me.btnGrid.TransparentBackground = True
        Me.btnGrid.UnitNo = -1
        '
        'grpSampling
        '
        Me.grpSampling.Controls.Add(Me.btnModel)
        Me.grpSampling.Controls.Add(Me.btnRegion)
        Me.grpSampling.Controls.Add(Me.btnEdit)
        Me.grpSampling.Controls.Add(Me.btnSampling)
        Me.grpSampling.Controls.Add(Me.lstPointSet)
        Me.grpSampling.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpSampling.FrameWidth = 0
        Me.grpSampling.Location = New System.Drawing.Point(11, 16)
        Me.grpSampling.Name = "grpSampling"
        Me.grpSampling.Size = New System.Drawing.Size(330, 296)
        Me.grpSampling.TextIdent = ""
        Me.grpSampling.TitleColor = System.Drawing.Color.Black
        Me.grpSampling.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpSampling.TitleText = ""
        Me.grpSampling.TransparentBackground = False
        '
        'btnModel
        '
        Me.btnModel.BorderColor = System.Drawing.Color.Empty
        Me.btnModel.ButtonStyle = CType(0, Byte)
        Me.btnModel.DataIdent = "figure0"
        Me.btnModel.DataType = FZ_CustomControl.DATATYPE.K_LONG
        Me.btnModel.DropDownMenu = Nothing
        Me.btnModel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnModel.Icon = Nothing
        Me.btnModel.IconDisabled = Nothing
        Me.btnModel.ImageDisabled = Nothing
        Me.btnModel.ImageEnabledOFF = Nothing
        Me.btnModel.ImageEnabledON = Nothing
        Me.btnModel.Location = New System.Drawing.Point(4, 206)
        Me.btnModel.Name = "btnModel"
        Me.btnModel.RefreshWindow = Nothing
        Me.btnModel.Size = New System.Drawing.Size(109, 40)
        Me.btnModel.StopChangeEvent = True
        Me.btnModel.TabIndex = 90
        Me.btnModel.Text = "モデル登録"
        Me.btnModel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnModel.TextIdent = "RegistModel"
        Me.btnModel.TransparentBackground = False
        Me.btnModel.UnitNo = -1
        '
        'btnRegion
        '
        Me.btnRegion.BorderColor = System.Drawing.Color.Empty
        Me.btnRegion.ButtonStyle = CType(0, Byte)
        Me.btnRegion.DataIdent = "figure1"
        Me.btnRegion.DataType = FZ_CustomControl.DATATYPE.K_LONG
        Me.btnRegion.DropDownMenu = Nothing
        Me.btnRegion.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnRegion.Icon = Nothing
        Me.btnRegion.IconDisabled = Nothing
        Me.btnRegion.ImageDisabled = Nothing
        Me.btnRegion.ImageEnabledOFF = Nothing
        Me.btnRegion.ImageEnabledON = Nothing
        Me.btnRegion.Location = New System.Drawing.Point(117, 206)
        Me.btnRegion.Name = "btnRegion"
        Me.btnRegion.RefreshWindow = Nothing
        Me.btnRegion.Size = New System.Drawing.Size(109, 40)
        Me.btnRegion.StopChangeEvent = True
        Me.btnRegion.TabIndex = 89
        Me.btnRegion.Text = "サーチ領域"
        Me.btnRegion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRegion.TextIdent = "SearchRegion"
        Me.btnRegion.TransparentBackground = False
        Me.btnRegion.UnitNo = -1
        '
        'btnEdit
        '
        Me.btnEdit.BorderColor = System.Drawing.Color.Empty
        Me.btnEdit.ButtonStyle = CType(0, Byte)
        Me.btnEdit.DataIdent = "samplingEdit"
        Me.btnEdit.DataType = FZ_CustomControl.DATATYPE.K_LONG
        Me.btnEdit.DropDownMenu = Nothing
        Me.btnEdit.Enabled = False
        Me.btnEdit.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnEdit.Icon = Nothing
        Me.btnEdit.IconDisabled = Nothing
        Me.btnEdit.ImageDisabled = Nothing
        Me.btnEdit.ImageEnabledOFF = Nothing
        Me.btnEdit.ImageEnabledON = Nothing
        Me.btnEdit.Location = New System.Drawing.Point(252, 206)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.RefreshWindow = Nothing
        Me.btnEdit.Size = New System.Drawing.Size(74, 40)
        Me.btnEdit.StopChangeEvent = True
        Me.btnEdit.TabIndex = 88
        Me.btnEdit.Text = "編集"
        Me.btnEdit.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnEdit.TextIdent = "Edit"
        Me.btnEdit.TransparentBackground = False
        Me.btnEdit.UnitNo = -1
        '
        'btnSampling
        '
        Me.btnSampling.BorderColor = System.Drawing.Color.Empty
        Me.btnSampling.ButtonStyle = CType(0, Byte)
        Me.btnSampling.DataIdent = "executeSampling"
        Me.btnSampling.DataType = FZ_CustomControl.DATATYPE.K_LONG
        Me.btnSampling.DropDownMenu = Nothing
        Me.btnSampling.Enabled = False
        Me.btnSampling.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnSampling.Icon = Nothing
        Me.btnSampling.IconDisabled = Nothing
        Me.btnSampling.ImageDisabled = Nothing
        Me.btnSampling.ImageEnabledOFF = Nothing
        Me.btnSampling.ImageEnabledON = Nothing
        Me.btnSampling.Location = New System.Drawing.Point(4, 251)
        Me.btnSampling.Name = "btnSampling"
        Me.btnSampling.RefreshWindow = Nothing
        Me.btnSampling.Size = New System.Drawing.Size(222, 40)
        Me.btnSampling.StopChangeEvent = True
        Me.btnSampling.TabIndex = 87
        Me.btnSampling.Text = "サンプリング計測"
        Me.btnSampling.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnSampling.TextIdent = "SamplingMeas"
        Me.btnSampling.TransparentBackground = False
        Me.btnSampling.UnitNo = -1
        '
        'lstPointSet
        '
        Me.lstPointSet.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lstPointSet.Location = New System.Drawing.Point(4, 3)
        Me.lstPointSet.Name = "lstPointSet"
        Me.lstPointSet.Size = New System.Drawing.Size(323, 197)
        Me.lstPointSet.TabIndex = 86
        Me.lstPointSet.View = System.Windows.Forms.View.Details
        '
        'TabTune
        '
        Me.TabTune.Controls.Add(Me.grpLensTune)
        Me.TabTune.Controls.Add(Me.grpOnOff)
        Me.TabTune.Controls.Add(Me.grpCalibTune)
        Me.TabTune.Location = New System.Drawing.Point(4, 23)
        Me.TabTune.Name = "TabTune"
        Me.TabTune.Size = New System.Drawing.Size(1016, 701)
        Me.TabTune.Text = "高さ調整"
        '
        'grpLensTune
        '
        Me.grpLensTune.Controls.Add(Me.lblFocus)
        Me.grpLensTune.Controls.Add(Me.lblCCDSize)
        Me.grpLensTune.Controls.Add(Me.valFocus)
        Me.grpLensTune.Controls.Add(Me.valCCDPixSize)
        Me.grpLensTune.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpLensTune.FrameWidth = 2
        Me.grpLensTune.Location = New System.Drawing.Point(3, 75)
        Me.grpLensTune.Name = "grpLensTune"
        Me.grpLensTune.Size = New System.Drawing.Size(358, 103)
        Me.grpLensTune.TextIdent = "LensTune"
        Me.grpLensTune.TitleColor = System.Drawing.Color.Black
        Me.grpLensTune.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpLensTune.TitleText = "レンズ設定"
        Me.grpLensTune.TransparentBackground = False
        '
        'lblFocus
        '
        Me.lblFocus.DataIdent = ""
        Me.lblFocus.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblFocus.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblFocus.Location = New System.Drawing.Point(15, 33)
        Me.lblFocus.Name = "lblFocus"
        Me.lblFocus.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblFocus.RefreshWindow = Nothing
        Me.lblFocus.Size = New System.Drawing.Size(169, 18)
        Me.lblFocus.StopChangeEvent = True
        Me.lblFocus.TabIndex = 89
        Me.lblFocus.Text = "レンズ焦点距離[mm] : "
        Me.lblFocus.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblFocus.TextIdent = "PhisicalFocus"
        Me.lblFocus.TransparentBackground = True
        Me.lblFocus.UnitNo = -1
        '
        'lblCCDSize
        '
        Me.lblCCDSize.DataIdent = ""
        Me.lblCCDSize.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblCCDSize.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblCCDSize.Location = New System.Drawing.Point(15, 66)
        Me.lblCCDSize.Name = "lblCCDSize"
        Me.lblCCDSize.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblCCDSize.RefreshWindow = Nothing
        Me.lblCCDSize.Size = New System.Drawing.Size(169, 18)
        Me.lblCCDSize.StopChangeEvent = True
        Me.lblCCDSize.TabIndex = 90
        Me.lblCCDSize.Text = "CCD画素サイズ[μm] : "
        Me.lblCCDSize.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCCDSize.TextIdent = "CCDSize"
        Me.lblCCDSize.TransparentBackground = True
        Me.lblCCDSize.UnitNo = -1
        '
        'valFocus
        '
        Me.valFocus.AdjustMode = FZ_CustomControl.ARRAYSTYLE.LINEAR
        Me.valFocus.DataIdent = "phisical_focus"
        Me.valFocus.DataType = FZ_CustomControl.DATATYPE.INT
        Me.valFocus.DecimalDigits = 4
        Me.valFocus.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.valFocus.Interval = 100
        Me.valFocus.Location = New System.Drawing.Point(189, 29)
        Me.valFocus.MaxValue = 200
        Me.valFocus.MinValue = 3
        Me.valFocus.Name = "valFocus"
        Me.valFocus.PushChange = 1
        Me.valFocus.PushMargin = 500
        Me.valFocus.RefreshWindow = Nothing
        Me.valFocus.Size = New System.Drawing.Size(156, 25)
        Me.valFocus.StopChangeEvent = True
        Me.valFocus.TabIndex = 86
        Me.valFocus.Text = "ValueSetControl1"
        Me.valFocus.TextIdent = ""
        Me.valFocus.TransparentBackground = True
        Me.valFocus.UnitNo = -1
        Me.valFocus.Value = 5
        '
        'valCCDPixSize
        '
        Me.valCCDPixSize.AdjustMode = FZ_CustomControl.ARRAYSTYLE.LINEAR
        Me.valCCDPixSize.DataIdent = "ccd_pix_size"
        Me.valCCDPixSize.DataType = FZ_CustomControl.DATATYPE.INT
        Me.valCCDPixSize.DecimalDigits = 4
        Me.valCCDPixSize.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.valCCDPixSize.Interval = 100
        Me.valCCDPixSize.Location = New System.Drawing.Point(189, 61)
        Me.valCCDPixSize.MaxValue = 15
        Me.valCCDPixSize.MinValue = 1
        Me.valCCDPixSize.Name = "valCCDPixSize"
        Me.valCCDPixSize.PushChange = 1
        Me.valCCDPixSize.PushMargin = 500
        Me.valCCDPixSize.RefreshWindow = Nothing
        Me.valCCDPixSize.Size = New System.Drawing.Size(156, 25)
        Me.valCCDPixSize.StopChangeEvent = True
        Me.valCCDPixSize.TabIndex = 87
        Me.valCCDPixSize.Text = "ValueSetControl2"
        Me.valCCDPixSize.TextIdent = ""
        Me.valCCDPixSize.TransparentBackground = True
        Me.valCCDPixSize.UnitNo = -1
        Me.valCCDPixSize.Value = 5
        '
        'grpOnOff
        '
        Me.grpOnOff.Controls.Add(Me.rdoTuneOff)
        Me.grpOnOff.Controls.Add(Me.rdoTuneOn)
        Me.grpOnOff.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpOnOff.FrameWidth = 2
        Me.grpOnOff.Location = New System.Drawing.Point(3, 8)
        Me.grpOnOff.Name = "grpOnOff"
        Me.grpOnOff.Size = New System.Drawing.Size(358, 61)
        Me.grpOnOff.TextIdent = "TuneOnOff"
        Me.grpOnOff.TitleColor = System.Drawing.Color.Black
        Me.grpOnOff.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpOnOff.TitleText = "高さ調整"
        Me.grpOnOff.TransparentBackground = False
        '
        'rdoTuneOff
        '
        Me.rdoTuneOff.Checked = True
        Me.rdoTuneOff.DataIdent = "useDepth"
        Me.rdoTuneOff.DataType = FZ_CustomControl.DATATYPE.INT
        Me.rdoTuneOff.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoTuneOff.Location = New System.Drawing.Point(218, 25)
        Me.rdoTuneOff.Name = "rdoTuneOff"
        Me.rdoTuneOff.RefreshWindow = Nothing
        Me.rdoTuneOff.Size = New System.Drawing.Size(125, 21)
        Me.rdoTuneOff.TabIndex = 1
        Me.rdoTuneOff.Text = "OFF"
        Me.rdoTuneOff.TextIdent = ""
        Me.rdoTuneOff.TransparentBackground = True
        Me.rdoTuneOff.UnitNo = -1
        Me.rdoTuneOff.Value = 0
        '
        'rdoTuneOn
        '
        Me.rdoTuneOn.DataIdent = "useDepth"
        Me.rdoTuneOn.DataType = FZ_CustomControl.DATATYPE.INT
        Me.rdoTuneOn.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoTuneOn.Location = New System.Drawing.Point(55, 25)
        Me.rdoTuneOn.Name = "rdoTuneOn"
        Me.rdoTuneOn.RefreshWindow = Nothing
        Me.rdoTuneOn.Size = New System.Drawing.Size(125, 21)
        Me.rdoTuneOn.TabIndex = 0
        Me.rdoTuneOn.TabStop = False
        Me.rdoTuneOn.Text = "ON"
        Me.rdoTuneOn.TextIdent = ""
        Me.rdoTuneOn.TransparentBackground = True
        Me.rdoTuneOn.UnitNo = -1
        Me.rdoTuneOn.Value = 1
        '
        'grpCalibTune
        '
        Me.grpCalibTune.Controls.Add(Me.valWorkHeight)
        Me.grpCalibTune.Controls.Add(Me.lblWorkHeight)
        Me.grpCalibTune.Controls.Add(Me.lblPlaneHeight)
        Me.grpCalibTune.Controls.Add(Me.valPlaneHeight)
        Me.grpCalibTune.FrameColor = System.Drawing.Color.RoyalBlue
        Me.grpCalibTune.FrameWidth = 2
        Me.grpCalibTune.Location = New System.Drawing.Point(3, 184)
        Me.grpCalibTune.Name = "grpCalibTune"
        Me.grpCalibTune.Size = New System.Drawing.Size(358, 104)
        Me.grpCalibTune.TextIdent = "CalibTune"
        Me.grpCalibTune.TitleColor = System.Drawing.Color.Black
        Me.grpCalibTune.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.grpCalibTune.TitleText = "プレート設定"
        Me.grpCalibTune.TransparentBackground = False
        '
        'valWorkHeight
        '
        Me.valWorkHeight.AdjustMode = FZ_CustomControl.ARRAYSTYLE.LINEAR
        Me.valWorkHeight.DataIdent = "work_Height"
        Me.valWorkHeight.DataType = FZ_CustomControl.DATATYPE.INT
        Me.valWorkHeight.DecimalDigits = 4
        Me.valWorkHeight.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.valWorkHeight.Interval = 100
        Me.valWorkHeight.Location = New System.Drawing.Point(189, 64)
        Me.valWorkHeight.MaxValue = 100
        Me.valWorkHeight.MinValue = -100
        Me.valWorkHeight.Name = "valWorkHeight"
        Me.valWorkHeight.PushChange = 1
        Me.valWorkHeight.PushMargin = 500
        Me.valWorkHeight.RefreshWindow = Nothing
        Me.valWorkHeight.Size = New System.Drawing.Size(156, 25)
        Me.valWorkHeight.StopChangeEvent = True
        Me.valWorkHeight.TabIndex = 93
        Me.valWorkHeight.Text = "ValueSetControl4"
        Me.valWorkHeight.TextIdent = ""
        Me.valWorkHeight.TransparentBackground = True
        Me.valWorkHeight.UnitNo = -1
        Me.valWorkHeight.Value = 5
        '
        'lblWorkHeight
        '
        Me.lblWorkHeight.DataIdent = ""
        Me.lblWorkHeight.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblWorkHeight.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblWorkHeight.Location = New System.Drawing.Point(15, 68)
        Me.lblWorkHeight.Name = "lblWorkHeight"
        Me.lblWorkHeight.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblWorkHeight.RefreshWindow = Nothing
        Me.lblWorkHeight.Size = New System.Drawing.Size(169, 18)
        Me.lblWorkHeight.StopChangeEvent = True
        Me.lblWorkHeight.TabIndex = 92
        Me.lblWorkHeight.Text = "ワーク高さ[mm] : "
        Me.lblWorkHeight.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblWorkHeight.TextIdent = "WorkHeight"
        Me.lblWorkHeight.TransparentBackground = True
        Me.lblWorkHeight.UnitNo = -1
        '
        'lblPlaneHeight
        '
        Me.lblPlaneHeight.DataIdent = ""
        Me.lblPlaneHeight.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblPlaneHeight.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblPlaneHeight.Location = New System.Drawing.Point(15, 36)
        Me.lblPlaneHeight.Name = "lblPlaneHeight"
        Me.lblPlaneHeight.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblPlaneHeight.RefreshWindow = Nothing
        Me.lblPlaneHeight.Size = New System.Drawing.Size(169, 18)
        Me.lblPlaneHeight.StopChangeEvent = True
        Me.lblPlaneHeight.TabIndex = 91
        Me.lblPlaneHeight.Text = "プレート高さ[mm] : "
        Me.lblPlaneHeight.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPlaneHeight.TextIdent = "PlaneHeight"
        Me.lblPlaneHeight.TransparentBackground = True
        Me.lblPlaneHeight.UnitNo = -1
        '
        'valPlaneHeight
        '
        Me.valPlaneHeight.AdjustMode = FZ_CustomControl.ARRAYSTYLE.LINEAR
        Me.valPlaneHeight.DataIdent = "plate_Height"
        Me.valPlaneHeight.DataType = FZ_CustomControl.DATATYPE.INT
        Me.valPlaneHeight.DecimalDigits = 4
        Me.valPlaneHeight.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.valPlaneHeight.Interval = 100
        Me.valPlaneHeight.Location = New System.Drawing.Point(189, 31)
        Me.valPlaneHeight.MaxValue = 100
        Me.valPlaneHeight.MinValue = -100
        Me.valPlaneHeight.Name = "valPlaneHeight"
        Me.valPlaneHeight.PushChange = 1
        Me.valPlaneHeight.PushMargin = 500
        Me.valPlaneHeight.RefreshWindow = Nothing
        Me.valPlaneHeight.Size = New System.Drawing.Size(156, 25)
        Me.valPlaneHeight.StopChangeEvent = True
        Me.valPlaneHeight.TabIndex = 88
        Me.valPlaneHeight.Text = "ValueSetControl4"
        Me.valPlaneHeight.TextIdent = ""
        Me.valPlaneHeight.TransparentBackground = True
        Me.valPlaneHeight.UnitNo = -1
        Me.valPlaneHeight.Value = 5
        '
        'tsbNormal
        '
        Me.tsbNormal.ButtonImageDisabled = CType(resources.GetObject("tsbNormal.ButtonImageDisabled"), System.Drawing.Image)
        Me.tsbNormal.ButtonImageOFF = CType(resources.GetObject("tsbNormal.ButtonImageOFF"), System.Drawing.Image)
        Me.tsbNormal.ButtonImageON = CType(resources.GetObject("tsbNormal.ButtonImageON"), System.Drawing.Image)
        Me.tsbNormal.ButtonWidth = 120
        Me.tsbNormal.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular)
        Me.tsbNormal.Location = New System.Drawing.Point(0, 0)
        Me.tsbNormal.Name = "tsbNormal"
        Me.tsbNormal.Size = New System.Drawing.Size(1024, 40)
        Me.tsbNormal.TabControl = Nothing
        Me.tsbNormal.TabIndex = 2
        '
        'RadioButtonEx1
        '
        Me.RadioButtonEx1.Checked = True
        Me.RadioButtonEx1.DataIdent = "useDepth"
        Me.RadioButtonEx1.DataType = FZ_CustomControl.DATATYPE.INT
        Me.RadioButtonEx1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButtonEx1.Location = New System.Drawing.Point(218, 25)
        Me.RadioButtonEx1.Name = "RadioButtonEx1"
        Me.RadioButtonEx1.RefreshWindow = Nothing
        Me.RadioButtonEx1.Size = New System.Drawing.Size(125, 21)
        Me.RadioButtonEx1.TabIndex = 1
        Me.RadioButtonEx1.Text = "OFF"
        Me.RadioButtonEx1.TextIdent = ""
        Me.RadioButtonEx1.TransparentBackground = True
        Me.RadioButtonEx1.UnitNo = -1
        Me.RadioButtonEx1.Value = 0
        '
        'RadioButtonEx2
        '
        Me.RadioButtonEx2.DataIdent = "useDepth"
        Me.RadioButtonEx2.DataType = FZ_CustomControl.DATATYPE.INT
        Me.RadioButtonEx2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.RadioButtonEx2.Location = New System.Drawing.Point(55, 25)
        Me.RadioButtonEx2.Name = "RadioButtonEx2"
        Me.RadioButtonEx2.RefreshWindow = Nothing
        Me.RadioButtonEx2.Size = New System.Drawing.Size(125, 21)
        Me.RadioButtonEx2.TabIndex = 0
        Me.RadioButtonEx2.TabStop = False
        Me.RadioButtonEx2.Text = "ON"
        Me.RadioButtonEx2.TextIdent = ""
        Me.RadioButtonEx2.TransparentBackground = True
        Me.RadioButtonEx2.UnitNo = -1
        Me.RadioButtonEx2.Value = 1
        '
        'NormalForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1022, 743)
        Me.ControlBox = False
        Me.Controls.Add(Me.tcNormal)
        Me.Controls.Add(Me.tsbNormal)
        Me.Name = "NormalForm"
        Me.TabImageCorrect.ResumeLayout(False)
        Me.grpCorrectSetting.ResumeLayout(False)
        Me.tcNormal.ResumeLayout(False)
        Me.TabCalib.ResumeLayout(False)
        Me.grpDispImage.ResumeLayout(False)
        Me.grpStatus.ResumeLayout(False)
        Me.grpCalibMode.ResumeLayout(False)
        Me.grpSetting.ResumeLayout(False)
        Me.grpPlate.ResumeLayout(False)
        Me.grpSampling.ResumeLayout(False)
        Me.TabTune.ResumeLayout(False)
        Me.grpLensTune.ResumeLayout(False)
        Me.grpOnOff.ResumeLayout(False)
        Me.grpCalibTune.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rdoTurnOFF As FZ_CustomControl.RadioButtonEx
    Friend WithEvents rdoTurnOn As FZ_CustomControl.RadioButtonEx
    Friend WithEvents rdoChangeOFF As FZ_CustomControl.RadioButtonEx
    Friend WithEvents rdoChangeOn As FZ_CustomControl.RadioButtonEx
    Friend WithEvents TabImageCorrect As System.Windows.Forms.TabPage
    Friend WithEvents tcNormal As System.Windows.Forms.TabControl
    Friend WithEvents tsbNormal As FZ_CustomControl.TabSwitchButtons
    Friend WithEvents TabCalib As System.Windows.Forms.TabPage
    Friend WithEvents grpSetting As FZ_CustomControl.GroupPanel
    Friend WithEvents grpCalibMode As FZ_CustomControl.GroupPanel
    Friend WithEvents rdoCalibSamp As FZ_CustomControl.RadioButtonEx
    Friend WithEvents rdoCalibPlate As FZ_CustomControl.RadioButtonEx
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents imgMain As FZ_CustomControl.SetupImageWindow
    Friend WithEvents zoomMain As FZ_CustomControl.ZoomBrowser
    Friend WithEvents TabTune As System.Windows.Forms.TabPage
    Friend WithEvents grpCalibTune As FZ_CustomControl.GroupPanel
    Friend WithEvents lblPlaneHeight As FZ_CustomControl.LabelEx
    Friend WithEvents lblCCDSize As FZ_CustomControl.LabelEx
    Friend WithEvents lblFocus As FZ_CustomControl.LabelEx
    Friend WithEvents valPlaneHeight As FZ_CustomControl.ValueSetControl
    Friend WithEvents valCCDPixSize As FZ_CustomControl.ValueSetControl
    Friend WithEvents valFocus As FZ_CustomControl.ValueSetControl
    Friend WithEvents btnDelete As FZ_CustomControl.ImageButton
    Friend WithEvents btnMakeCalib As FZ_CustomControl.ImageButton
    Friend WithEvents grpStatus As FZ_CustomControl.GroupPanel
    Friend WithEvents lbStatusMessage As FZ_CustomControl.LabelEx
    Friend WithEvents grpOnOff As FZ_CustomControl.GroupPanel
    Friend WithEvents rdoTuneOff As FZ_CustomControl.RadioButtonEx
    Friend WithEvents rdoTuneOn As FZ_CustomControl.RadioButtonEx
    Friend WithEvents grpDispImage As FZ_CustomControl.GroupPanel
    Friend WithEvents btnDispChange As FZ_CustomControl.ImageButton
    Friend WithEvents lblthrFreese As FZ_CustomControl.LabelEx
    Friend WithEvents lblMaxX As FZ_CustomControl.LabelEx
    Friend WithEvents lblPrecision As FZ_CustomControl.LabelEx
    Friend WithEvents grpLensTune As FZ_CustomControl.GroupPanel
    Friend WithEvents lblWorkHeight As FZ_CustomControl.LabelEx
    Friend WithEvents valWorkHeight As FZ_CustomControl.ValueSetControl
    Friend WithEvents lblMaxY As FZ_CustomControl.LabelEx
    Friend WithEvents lblYDiffMax As FZ_CustomControl.LabelEx
    Friend WithEvents lblXDiffMax As FZ_CustomControl.LabelEx
    Friend WithEvents grpSampling As FZ_CustomControl.GroupPanel
    Friend WithEvents btnModel As FZ_CustomControl.ImageButton
    Friend WithEvents btnRegion As FZ_CustomControl.ImageButton
    Friend WithEvents btnEdit As FZ_CustomControl.ImageButton
    Friend WithEvents btnSampling As FZ_CustomControl.ImageButton
    Friend WithEvents lstPointSet As System.Windows.Forms.ListView
    Friend WithEvents grpPlate As FZ_CustomControl.GroupPanel
    Friend WithEvents lblLoop As FZ_CustomControl.LabelEx
    Friend WithEvents valSplLoop As FZ_CustomControl.ValueSetControl
    Friend WithEvents lblCol As FZ_CustomControl.LabelEx
    Friend WithEvents valSplCol As FZ_CustomControl.ValueSetControl
    Friend WithEvents valSplInterval As FZ_CustomControl.ValueSetControl
    Friend WithEvents lblInterval As FZ_CustomControl.LabelEx
    Friend WithEvents lstPlateSet As System.Windows.Forms.ListView
    Friend WithEvents btnArea As FZ_CustomControl.ImageButton
    Friend WithEvents btnGrid As FZ_CustomControl.ImageButton
    Friend WithEvents figSetArea As FZ_CustomControl.FigureSetControl
    Friend WithEvents grpCorrectSetting As FZ_CustomControl.GroupPanel
    Friend WithEvents rdoCorrectOff As FZ_CustomControl.RadioButtonEx
    Friend WithEvents rdoCorrectOn As FZ_CustomControl.RadioButtonEx
    Friend WithEvents RadioButtonEx1 As FZ_CustomControl.RadioButtonEx
    Friend WithEvents RadioButtonEx2 As FZ_CustomControl.RadioButtonEx
    Friend WithEvents lblPointColor As FZ_CustomControl.LabelEx
    Friend WithEvents rdoPointWhite As FZ_CustomControl.RadioButtonEx
    Friend WithEvents rdoPointBlack As FZ_CustomControl.RadioButtonEx
End Class
