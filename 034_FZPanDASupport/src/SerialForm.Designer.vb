<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SerialForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'Form は Dispose をオーバーライドしてコンポーネントの一覧をクリーンアップします。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SerialForm))
        Me.btnTabSwitch = New FZ_CustomControl.TabSwitchButtons
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnHelp = New FZ_CustomControl.ImageButton
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.tabSerial = New System.Windows.Forms.TabControl
        Me.tabSetting = New System.Windows.Forms.TabPage
        Me.cmbDelimiter = New System.Windows.Forms.ComboBox
        Me.cmbFlowControl = New System.Windows.Forms.ComboBox
        Me.cmbStopbit = New System.Windows.Forms.ComboBox
        Me.cmbParity = New System.Windows.Forms.ComboBox
        Me.cmbLength = New System.Windows.Forms.ComboBox
        Me.cmbBPS = New System.Windows.Forms.ComboBox
        Me.cmbType = New System.Windows.Forms.ComboBox
        Me.numTimeout = New FZ_CustomControl.NumericBox
        Me.lblModeNormal = New FZ_CustomControl.LabelEx
        Me.lblTimeout = New FZ_CustomControl.LabelEx
        Me.lblDelimiter = New FZ_CustomControl.LabelEx
        Me.lblFlowControl = New FZ_CustomControl.LabelEx
        Me.lblStopbit = New FZ_CustomControl.LabelEx
        Me.lblParity = New FZ_CustomControl.LabelEx
        Me.lblLength = New FZ_CustomControl.LabelEx
        Me.lblBPS = New FZ_CustomControl.LabelEx
        Me.lblType = New FZ_CustomControl.LabelEx
        Me.lblMode = New FZ_CustomControl.LabelEx
        Me.tabMonitor = New System.Windows.Forms.TabPage
        Me.btnTestSend = New FZ_CustomControl.ImageButton
        Me.chkEchoback = New System.Windows.Forms.CheckBox
        Me.lblTestString = New FZ_CustomControl.LabelEx
        Me.skbTestString = New FZ_CustomControl.SoftKeyboard2
        Me.txtMonitor = New System.Windows.Forms.TextBox
        Me.Timer1 = New System.Windows.Forms.Timer
        Me.tabSerial.SuspendLayout()
        Me.tabSetting.SuspendLayout()
        Me.tabMonitor.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnTabSwitch
        '
        Me.btnTabSwitch.ButtonImageDisabled = CType(resources.GetObject("btnTabSwitch.ButtonImageDisabled"), System.Drawing.Image)
        Me.btnTabSwitch.ButtonImageOFF = CType(resources.GetObject("btnTabSwitch.ButtonImageOFF"), System.Drawing.Image)
        Me.btnTabSwitch.ButtonImageON = CType(resources.GetObject("btnTabSwitch.ButtonImageON"), System.Drawing.Image)
        Me.btnTabSwitch.ButtonWidth = 120
        Me.btnTabSwitch.Location = New System.Drawing.Point(18, 22)
        Me.btnTabSwitch.Name = "btnTabSwitch"
        Me.btnTabSwitch.Size = New System.Drawing.Size(477, 40)
        Me.btnTabSwitch.TabControl = Nothing
        Me.btnTabSwitch.TabIndex = 3
        '
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.InitialValue
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.Nothing
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(411, 523)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'btnHelp
        '
        Me.btnHelp.BorderColor = System.Drawing.Color.Empty
        Me.btnHelp.ButtonStyle = FZ_CustomControl.ButtonStyle.InitialValue
        Me.btnHelp.DataIdent = ""
        Me.btnHelp.DataType = FZ_CustomControl.DATATYPE.Nothing
        Me.btnHelp.DropDownMenu = Nothing
        Me.btnHelp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnHelp.Icon = Nothing
        Me.btnHelp.IconDisabled = Nothing
        Me.btnHelp.ImageDisabled = CType(resources.GetObject("btnHelp.ImageDisabled"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledOFF = CType(resources.GetObject("btnHelp.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledON = CType(resources.GetObject("btnHelp.ImageEnabledON"), System.Drawing.Image)
        Me.btnHelp.Location = New System.Drawing.Point(18, 523)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.RefreshWindow = Nothing
        Me.btnHelp.Size = New System.Drawing.Size(80, 40)
        Me.btnHelp.StopChangeEvent = True
        Me.btnHelp.TabIndex = 1
        Me.btnHelp.Text = "Help"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHelp.TextIdent = ""
        Me.btnHelp.TransparentBackground = False
        Me.btnHelp.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.InitialValue
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.Nothing
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
        Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(304, 523)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'tabSerial
        '
        Me.tabSerial.Controls.Add(Me.tabSetting)
        Me.tabSerial.Controls.Add(Me.tabMonitor)
        Me.tabSerial.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.tabSerial.Location = New System.Drawing.Point(18, 37)
        Me.tabSerial.Name = "tabSerial"
        Me.tabSerial.SelectedIndex = 0
        Me.tabSerial.Size = New System.Drawing.Size(477, 470)
        Me.tabSerial.TabIndex = 0
        '
        'tabSetting
        '
        Me.tabSetting.Controls.Add(Me.cmbDelimiter)
        Me.tabSetting.Controls.Add(Me.cmbFlowControl)
        Me.tabSetting.Controls.Add(Me.cmbStopbit)
        Me.tabSetting.Controls.Add(Me.cmbParity)
        Me.tabSetting.Controls.Add(Me.cmbLength)
        Me.tabSetting.Controls.Add(Me.cmbBPS)
        Me.tabSetting.Controls.Add(Me.cmbType)
        Me.tabSetting.Controls.Add(Me.numTimeout)
        Me.tabSetting.Controls.Add(Me.lblModeNormal)
        Me.tabSetting.Controls.Add(Me.lblTimeout)
        Me.tabSetting.Controls.Add(Me.lblDelimiter)
        Me.tabSetting.Controls.Add(Me.lblFlowControl)
        Me.tabSetting.Controls.Add(Me.lblStopbit)
        Me.tabSetting.Controls.Add(Me.lblParity)
        Me.tabSetting.Controls.Add(Me.lblLength)
        Me.tabSetting.Controls.Add(Me.lblBPS)
        Me.tabSetting.Controls.Add(Me.lblType)
        Me.tabSetting.Controls.Add(Me.lblMode)
        Me.tabSetting.Location = New System.Drawing.Point(4, 22)
        Me.tabSetting.Name = "tabSetting"
        Me.tabSetting.Size = New System.Drawing.Size(469, 444)
        Me.tabSetting.Text = "Setting"
        '
        'cmbDelimiter
        '
        Me.cmbDelimiter.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbDelimiter.Location = New System.Drawing.Point(268, 306)
        Me.cmbDelimiter.Name = "cmbDelimiter"
        Me.cmbDelimiter.Size = New System.Drawing.Size(120, 20)
        Me.cmbDelimiter.TabIndex = 18
        '
        'cmbFlowControl
        '
        Me.cmbFlowControl.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbFlowControl.Location = New System.Drawing.Point(268, 265)
        Me.cmbFlowControl.Name = "cmbFlowControl"
        Me.cmbFlowControl.Size = New System.Drawing.Size(120, 20)
        Me.cmbFlowControl.TabIndex = 17
        '
        'cmbStopbit
        '
        Me.cmbStopbit.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbStopbit.Location = New System.Drawing.Point(268, 224)
        Me.cmbStopbit.Name = "cmbStopbit"
        Me.cmbStopbit.Size = New System.Drawing.Size(120, 20)
        Me.cmbStopbit.TabIndex = 16
        '
        'cmbParity
        '
        Me.cmbParity.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbParity.Location = New System.Drawing.Point(268, 183)
        Me.cmbParity.Name = "cmbParity"
        Me.cmbParity.Size = New System.Drawing.Size(120, 20)
        Me.cmbParity.TabIndex = 15
        '
        'cmbLength
        '
        Me.cmbLength.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbLength.Location = New System.Drawing.Point(268, 142)
        Me.cmbLength.Name = "cmbLength"
        Me.cmbLength.Size = New System.Drawing.Size(120, 20)
        Me.cmbLength.TabIndex = 14
        '
        'cmbBPS
        '
        Me.cmbBPS.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbBPS.Location = New System.Drawing.Point(268, 101)
        Me.cmbBPS.Name = "cmbBPS"
        Me.cmbBPS.Size = New System.Drawing.Size(120, 20)
        Me.cmbBPS.TabIndex = 13
        '
        'cmbType
        '
        Me.cmbType.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbType.Location = New System.Drawing.Point(268, 60)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(120, 20)
        Me.cmbType.TabIndex = 12
        '
        'numTimeout
        '
        Me.numTimeout.DataIdent = ""
        Me.numTimeout.DataType = FZ_CustomControl.DATATYPE.Nothing
        Me.numTimeout.DecimalDigits = 0
        Me.numTimeout.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numTimeout.Location = New System.Drawing.Point(268, 347)
        Me.numTimeout.MaxValue = 120
        Me.numTimeout.Measurement = 5
        Me.numTimeout.MinValue = 1
        Me.numTimeout.Name = "numTimeout"
        Me.numTimeout.RefreshWindow = Nothing
        Me.numTimeout.Size = New System.Drawing.Size(120, 20)
        Me.numTimeout.StopChangeEvent = True
        Me.numTimeout.TabIndex = 11
        Me.numTimeout.TextIdent = ""
        Me.numTimeout.TransparentBackground = False
        Me.numTimeout.UnitNo = -1
        Me.numTimeout.Value = 5
        '
        'lblModeNormal
        '
        Me.lblModeNormal.DataIdent = ""
        Me.lblModeNormal.DataType = FZ_CustomControl.DATATYPE.Nothing
        Me.lblModeNormal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblModeNormal.Location = New System.Drawing.Point(268, 21)
        Me.lblModeNormal.Name = "lblModeNormal"
        Me.lblModeNormal.RefreshWindow = Nothing
        Me.lblModeNormal.Size = New System.Drawing.Size(157, 21)
        Me.lblModeNormal.StopChangeEvent = True
        Me.lblModeNormal.TabIndex = 10
        Me.lblModeNormal.Text = "ModeNormal"
        Me.lblModeNormal.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblModeNormal.TextIdent = ""
        Me.lblModeNormal.TransparentBackground = True
        Me.lblModeNormal.UnitNo = -1
        '
        'lblTimeout
        '
        Me.lblTimeout.DataIdent = ""
        Me.lblTimeout.DataType = FZ_CustomControl.DATATYPE.Nothing
        Me.lblTimeout.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTimeout.Location = New System.Drawing.Point(58, 349)
        Me.lblTimeout.Name = "lblTimeout"
        Me.lblTimeout.RefreshWindow = Nothing
        Me.lblTimeout.Size = New System.Drawing.Size(166, 21)
        Me.lblTimeout.StopChangeEvent = True
        Me.lblTimeout.TabIndex = 9
        Me.lblTimeout.Text = "Timeout"
        Me.lblTimeout.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTimeout.TextIdent = ""
        Me.lblTimeout.TransparentBackground = True
        Me.lblTimeout.UnitNo = -1
        '
        'lblDelimiter
        '
        Me.lblDelimiter.DataIdent = ""
        Me.lblDelimiter.DataType = FZ_CustomControl.DATATYPE.Nothing
        Me.lblDelimiter.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblDelimiter.Location = New System.Drawing.Point(58, 308)
        Me.lblDelimiter.Name = "lblDelimiter"
        Me.lblDelimiter.RefreshWindow = Nothing
        Me.lblDelimiter.Size = New System.Drawing.Size(166, 21)
        Me.lblDelimiter.StopChangeEvent = True
        Me.lblDelimiter.TabIndex = 8
        Me.lblDelimiter.Text = "Delimiter"
        Me.lblDelimiter.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDelimiter.TextIdent = ""
        Me.lblDelimiter.TransparentBackground = True
        Me.lblDelimiter.UnitNo = -1
        '
        'lblFlowControl
        '
        Me.lblFlowControl.DataIdent = ""
        Me.lblFlowControl.DataType = FZ_CustomControl.DATATYPE.Nothing
        Me.lblFlowControl.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblFlowControl.Location = New System.Drawing.Point(58, 267)
        Me.lblFlowControl.Name = "lblFlowControl"
        Me.lblFlowControl.RefreshWindow = Nothing
        Me.lblFlowControl.Size = New System.Drawing.Size(166, 21)
        Me.lblFlowControl.StopChangeEvent = True
        Me.lblFlowControl.TabIndex = 7
        Me.lblFlowControl.Text = "FlowControl"
        Me.lblFlowControl.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblFlowControl.TextIdent = ""
        Me.lblFlowControl.TransparentBackground = True
        Me.lblFlowControl.UnitNo = -1
        '
        'lblStopbit
        '
        Me.lblStopbit.DataIdent = ""
        Me.lblStopbit.DataType = FZ_CustomControl.DATATYPE.Nothing
        Me.lblStopbit.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblStopbit.Location = New System.Drawing.Point(58, 226)
        Me.lblStopbit.Name = "lblStopbit"
        Me.lblStopbit.RefreshWindow = Nothing
        Me.lblStopbit.Size = New System.Drawing.Size(166, 21)
        Me.lblStopbit.StopChangeEvent = True
        Me.lblStopbit.TabIndex = 6
        Me.lblStopbit.Text = "Stopbit"
        Me.lblStopbit.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblStopbit.TextIdent = ""
        Me.lblStopbit.TransparentBackground = True
        Me.lblStopbit.UnitNo = -1
        '
        'lblParity
        '
        Me.lblParity.DataIdent = ""
        Me.lblParity.DataType = FZ_CustomControl.DATATYPE.Nothing
        Me.lblParity.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblParity.Location = New System.Drawing.Point(58, 185)
        Me.lblParity.Name = "lblParity"
        Me.lblParity.RefreshWindow = Nothing
        Me.lblParity.Size = New System.Drawing.Size(166, 21)
        Me.lblParity.StopChangeEvent = True
        Me.lblParity.TabIndex = 5
        Me.lblParity.Text = "Parity"
        Me.lblParity.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblParity.TextIdent = ""
        Me.lblParity.TransparentBackground = True
        Me.lblParity.UnitNo = -1
        '
        'lblLength
        '
        Me.lblLength.DataIdent = ""
        Me.lblLength.DataType = FZ_CustomControl.DATATYPE.Nothing
        Me.lblLength.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblLength.Location = New System.Drawing.Point(58, 144)
        Me.lblLength.Name = "lblLength"
        Me.lblLength.RefreshWindow = Nothing
        Me.lblLength.Size = New System.Drawing.Size(166, 21)
        Me.lblLength.StopChangeEvent = True
        Me.lblLength.TabIndex = 4
        Me.lblLength.Text = "Length"
        Me.lblLength.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblLength.TextIdent = ""
        Me.lblLength.TransparentBackground = True
        Me.lblLength.UnitNo = -1
        '
        'lblBPS
        '
        Me.lblBPS.DataIdent = ""
        Me.lblBPS.DataType = FZ_CustomControl.DATATYPE.Nothing
        Me.lblBPS.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblBPS.Location = New System.Drawing.Point(58, 103)
        Me.lblBPS.Name = "lblBPS"
        Me.lblBPS.RefreshWindow = Nothing
        Me.lblBPS.Size = New System.Drawing.Size(166, 21)
        Me.lblBPS.StopChangeEvent = True
        Me.lblBPS.TabIndex = 3
        Me.lblBPS.Text = "BPS"
        Me.lblBPS.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblBPS.TextIdent = ""
        Me.lblBPS.TransparentBackground = True
        Me.lblBPS.UnitNo = -1
        '
        'lblType
        '
        Me.lblType.DataIdent = ""
        Me.lblType.DataType = FZ_CustomControl.DATATYPE.Nothing
        Me.lblType.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblType.Location = New System.Drawing.Point(58, 62)
        Me.lblType.Name = "lblType"
        Me.lblType.RefreshWindow = Nothing
        Me.lblType.Size = New System.Drawing.Size(166, 21)
        Me.lblType.StopChangeEvent = True
        Me.lblType.TabIndex = 2
        Me.lblType.Text = "Type"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblType.TextIdent = ""
        Me.lblType.TransparentBackground = True
        Me.lblType.UnitNo = -1
        '
        'lblMode
        '
        Me.lblMode.DataIdent = ""
        Me.lblMode.DataType = FZ_CustomControl.DATATYPE.Nothing
        Me.lblMode.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblMode.Location = New System.Drawing.Point(58, 21)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.RefreshWindow = Nothing
        Me.lblMode.Size = New System.Drawing.Size(166, 21)
        Me.lblMode.StopChangeEvent = True
        Me.lblMode.TabIndex = 1
        Me.lblMode.Text = "Mode"
        Me.lblMode.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMode.TextIdent = ""
        Me.lblMode.TransparentBackground = True
        Me.lblMode.UnitNo = -1
        '
        'tabMonitor
        '
        Me.tabMonitor.Controls.Add(Me.btnTestSend)
        Me.tabMonitor.Controls.Add(Me.chkEchoback)
        Me.tabMonitor.Controls.Add(Me.lblTestString)
        Me.tabMonitor.Controls.Add(Me.skbTestString)
        Me.tabMonitor.Controls.Add(Me.txtMonitor)
        Me.tabMonitor.Location = New System.Drawing.Point(4, 22)
        Me.tabMonitor.Name = "tabMonitor"
        Me.tabMonitor.Size = New System.Drawing.Size(469, 444)
        Me.tabMonitor.Text = "Monitor"
        '
        'btnTestSend
        '
        Me.btnTestSend.BorderColor = System.Drawing.Color.Empty
        Me.btnTestSend.ButtonStyle = FZ_CustomControl.ButtonStyle.InitialValue
        Me.btnTestSend.DataIdent = ""
        Me.btnTestSend.DataType = FZ_CustomControl.DATATYPE.Nothing
        Me.btnTestSend.DropDownMenu = Nothing
        Me.btnTestSend.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnTestSend.Icon = Nothing
        Me.btnTestSend.IconDisabled = Nothing
        Me.btnTestSend.ImageDisabled = CType(resources.GetObject("btnTestSend.ImageDisabled"), System.Drawing.Image)
        Me.btnTestSend.ImageEnabledOFF = CType(resources.GetObject("btnTestSend.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnTestSend.ImageEnabledON = CType(resources.GetObject("btnTestSend.ImageEnabledON"), System.Drawing.Image)
        Me.btnTestSend.Location = New System.Drawing.Point(375, 386)
        Me.btnTestSend.Name = "btnTestSend"
        Me.btnTestSend.RefreshWindow = Nothing
        Me.btnTestSend.Size = New System.Drawing.Size(80, 40)
        Me.btnTestSend.StopChangeEvent = True
        Me.btnTestSend.TabIndex = 4
        Me.btnTestSend.Text = "TestSend"
        Me.btnTestSend.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnTestSend.TextIdent = ""
        Me.btnTestSend.TransparentBackground = False
        Me.btnTestSend.UnitNo = -1
        '
        'chkEchoback
        '
        Me.chkEchoback.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkEchoback.Location = New System.Drawing.Point(162, 382)
        Me.chkEchoback.Name = "chkEchoback"
        Me.chkEchoback.Size = New System.Drawing.Size(137, 20)
        Me.chkEchoback.TabIndex = 3
        Me.chkEchoback.Text = "Echoback"
        '
        'lblTestString
        '
        Me.lblTestString.DataIdent = ""
        Me.lblTestString.DataType = FZ_CustomControl.DATATYPE.Nothing
        Me.lblTestString.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTestString.Location = New System.Drawing.Point(14, 344)
        Me.lblTestString.Name = "lblTestString"
        Me.lblTestString.RefreshWindow = Nothing
        Me.lblTestString.Size = New System.Drawing.Size(142, 21)
        Me.lblTestString.StopChangeEvent = True
        Me.lblTestString.TabIndex = 2
        Me.lblTestString.Text = "TestString"
        Me.lblTestString.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTestString.TextIdent = ""
        Me.lblTestString.TransparentBackground = True
        Me.lblTestString.UnitNo = -1
        '
        'skbTestString
        '
        Me.skbTestString.Caption = " "
        Me.skbTestString.DataIdent = ""
        Me.skbTestString.DataType = FZ_CustomControl.DATATYPE.Nothing
        Me.skbTestString.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.skbTestString.ForFileName = False
        Me.skbTestString.Location = New System.Drawing.Point(162, 345)
        Me.skbTestString.MaxLength = 12
        Me.skbTestString.MultiLine = False
        Me.skbTestString.Name = "skbTestString"
        Me.skbTestString.ReadOnly = False
        Me.skbTestString.RefreshWindow = Nothing
        Me.skbTestString.Size = New System.Drawing.Size(180, 20)
        Me.skbTestString.StopChangeEvent = True
        Me.skbTestString.TabIndex = 1
        Me.skbTestString.TextIdent = ""
        Me.skbTestString.TextIdentCaption = ""
        Me.skbTestString.TextString = "TEST STRING"
        Me.skbTestString.TransparentBackground = False
        Me.skbTestString.UnitNo = -1
        '
        'txtMonitor
        '
        Me.txtMonitor.BackColor = System.Drawing.Color.White
        Me.txtMonitor.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.txtMonitor.Location = New System.Drawing.Point(13, 18)
        Me.txtMonitor.Multiline = True
        Me.txtMonitor.Name = "txtMonitor"
        Me.txtMonitor.ReadOnly = True
        Me.txtMonitor.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMonitor.Size = New System.Drawing.Size(442, 305)
        Me.txtMonitor.TabIndex = 0
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'SerialForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(513, 577)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnTabSwitch)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.tabSerial)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SerialForm"
        Me.Text = "SerialForm"
        Me.tabSerial.ResumeLayout(False)
        Me.tabSetting.ResumeLayout(False)
        Me.tabMonitor.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabSerial As System.Windows.Forms.TabControl
    Friend WithEvents tabSetting As System.Windows.Forms.TabPage
    Friend WithEvents tabMonitor As System.Windows.Forms.TabPage
    Friend WithEvents lblTimeout As FZ_CustomControl.LabelEx
    Friend WithEvents lblDelimiter As FZ_CustomControl.LabelEx
    Friend WithEvents lblFlowControl As FZ_CustomControl.LabelEx
    Friend WithEvents lblStopbit As FZ_CustomControl.LabelEx
    Friend WithEvents lblParity As FZ_CustomControl.LabelEx
    Friend WithEvents lblLength As FZ_CustomControl.LabelEx
    Friend WithEvents lblBPS As FZ_CustomControl.LabelEx
    Friend WithEvents lblType As FZ_CustomControl.LabelEx
    Friend WithEvents lblMode As FZ_CustomControl.LabelEx
    Friend WithEvents btnHelp As FZ_CustomControl.ImageButton
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents cmbDelimiter As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFlowControl As System.Windows.Forms.ComboBox
    Friend WithEvents cmbStopbit As System.Windows.Forms.ComboBox
    Friend WithEvents cmbParity As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLength As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBPS As System.Windows.Forms.ComboBox
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents numTimeout As FZ_CustomControl.NumericBox
    Friend WithEvents lblModeNormal As FZ_CustomControl.LabelEx
    Friend WithEvents skbTestString As FZ_CustomControl.SoftKeyboard2
    Friend WithEvents txtMonitor As System.Windows.Forms.TextBox
    Friend WithEvents btnTestSend As FZ_CustomControl.ImageButton
    Friend WithEvents chkEchoback As System.Windows.Forms.CheckBox
    Friend WithEvents lblTestString As FZ_CustomControl.LabelEx
    Friend WithEvents btnTabSwitch As FZ_CustomControl.TabSwitchButtons
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
