Imports FZ_CustomControl

Partial Public Class ParallelForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ParallelForm))
        Me.tabParallel = New System.Windows.Forms.TabControl
        Me.tabSetting = New System.Windows.Forms.TabPage
        Me.chkOneshot = New System.Windows.Forms.CheckBox
        Me.pnlOneshot = New FZ_CustomControl.GroupPanel
        Me.numOneShot = New FZ_CustomControl.NumericBox
        Me.lblOneshotOutputTim = New FZ_CustomControl.LabelEx
        Me.numNumberOfDelay = New FZ_CustomControl.NumericBox
        Me.numTimeout = New FZ_CustomControl.NumericBox
        Me.numOutputTime = New FZ_CustomControl.NumericBox
        Me.numGateONDelay = New FZ_CustomControl.NumericBox
        Me.numPeriod = New FZ_CustomControl.NumericBox
        Me.cmbControl = New System.Windows.Forms.ComboBox
        Me.cmbPolarity = New System.Windows.Forms.ComboBox
        Me.lblNumberOfDelay = New FZ_CustomControl.LabelEx
        Me.lblTimeout = New FZ_CustomControl.LabelEx
        Me.lblOutputTime = New FZ_CustomControl.LabelEx
        Me.lblGateONDelay = New FZ_CustomControl.LabelEx
        Me.lblPeriod = New FZ_CustomControl.LabelEx
        Me.lblControl = New FZ_CustomControl.LabelEx
        Me.lblPolarity = New FZ_CustomControl.LabelEx
        Me.tabMonitor = New System.Windows.Forms.TabPage
        Me.pnlOutput = New FZ_CustomControl.GroupPanel
        Me.btnReady1 = New FZ_CustomControl.ImageButton
        Me.btnGate1 = New FZ_CustomControl.ImageButton
        Me.btnOr1 = New FZ_CustomControl.ImageButton
        Me.LabelEx26 = New FZ_CustomControl.LabelEx
        Me.LabelEx25 = New FZ_CustomControl.LabelEx
        Me.LabelEx24 = New FZ_CustomControl.LabelEx
        Me.btnReady = New FZ_CustomControl.ImageButton
        Me.btnBusy = New FZ_CustomControl.ImageButton
        Me.btnErr = New FZ_CustomControl.ImageButton
        Me.btnGate = New FZ_CustomControl.ImageButton
        Me.btnOr = New FZ_CustomControl.ImageButton
        Me.btnRun = New FZ_CustomControl.ImageButton
        Me.LabelEx7 = New FZ_CustomControl.LabelEx
        Me.LabelEx6 = New FZ_CustomControl.LabelEx
        Me.LabelEx5 = New FZ_CustomControl.LabelEx
        Me.LabelEx4 = New FZ_CustomControl.LabelEx
        Me.LabelEx3 = New FZ_CustomControl.LabelEx
        Me.LabelEx2 = New FZ_CustomControl.LabelEx
        Me.pnlDO = New FZ_CustomControl.GroupPanel
        Me.btnDo7 = New FZ_CustomControl.ImageButton
        Me.btnDo6 = New FZ_CustomControl.ImageButton
        Me.btnDo5 = New FZ_CustomControl.ImageButton
        Me.btnDo4 = New FZ_CustomControl.ImageButton
        Me.btnDo3 = New FZ_CustomControl.ImageButton
        Me.btnDo2 = New FZ_CustomControl.ImageButton
        Me.btnDo1 = New FZ_CustomControl.ImageButton
        Me.btnDo15 = New FZ_CustomControl.ImageButton
        Me.btnDo14 = New FZ_CustomControl.ImageButton
        Me.btnDo13 = New FZ_CustomControl.ImageButton
        Me.btnDo12 = New FZ_CustomControl.ImageButton
        Me.btnDo11 = New FZ_CustomControl.ImageButton
        Me.btnDo10 = New FZ_CustomControl.ImageButton
        Me.btnDo9 = New FZ_CustomControl.ImageButton
        Me.btnDo8 = New FZ_CustomControl.ImageButton
        Me.btnDo0 = New FZ_CustomControl.ImageButton
        Me.LabelEx23 = New FZ_CustomControl.LabelEx
        Me.LabelEx22 = New FZ_CustomControl.LabelEx
        Me.LabelEx21 = New FZ_CustomControl.LabelEx
        Me.LabelEx20 = New FZ_CustomControl.LabelEx
        Me.LabelEx19 = New FZ_CustomControl.LabelEx
        Me.LabelEx18 = New FZ_CustomControl.LabelEx
        Me.LabelEx17 = New FZ_CustomControl.LabelEx
        Me.LabelEx16 = New FZ_CustomControl.LabelEx
        Me.LabelEx15 = New FZ_CustomControl.LabelEx
        Me.LabelEx14 = New FZ_CustomControl.LabelEx
        Me.LabelEx13 = New FZ_CustomControl.LabelEx
        Me.LabelEx12 = New FZ_CustomControl.LabelEx
        Me.LabelEx11 = New FZ_CustomControl.LabelEx
        Me.LabelEx10 = New FZ_CustomControl.LabelEx
        Me.LabelEx9 = New FZ_CustomControl.LabelEx
        Me.LabelEx8 = New FZ_CustomControl.LabelEx
        Me.pnlInput = New FZ_CustomControl.GroupPanel
        Me.ipnlDsa1 = New FZ_CustomControl.ImagePanel
        Me.lblDsa1 = New FZ_CustomControl.LabelEx
        Me.ipnlStep1 = New FZ_CustomControl.ImagePanel
        Me.lblStep1 = New FZ_CustomControl.LabelEx
        Me.ipnlDI7 = New FZ_CustomControl.ImagePanel
        Me.lblDI7 = New FZ_CustomControl.LabelEx
        Me.ipnlDI1 = New FZ_CustomControl.ImagePanel
        Me.lblDI1 = New FZ_CustomControl.LabelEx
        Me.ipnlDI6 = New FZ_CustomControl.ImagePanel
        Me.lblDI6 = New FZ_CustomControl.LabelEx
        Me.ipnlDI3 = New FZ_CustomControl.ImagePanel
        Me.lblDI3 = New FZ_CustomControl.LabelEx
        Me.ipnlDI5 = New FZ_CustomControl.ImagePanel
        Me.lblDI5 = New FZ_CustomControl.LabelEx
        Me.ipnlDI2 = New FZ_CustomControl.ImagePanel
        Me.lblDI2 = New FZ_CustomControl.LabelEx
        Me.ipnlDI4 = New FZ_CustomControl.ImagePanel
        Me.lblDI4 = New FZ_CustomControl.LabelEx
        Me.ipnlDI0 = New FZ_CustomControl.ImagePanel
        Me.lblDI0 = New FZ_CustomControl.LabelEx
        Me.ipnlDsa = New FZ_CustomControl.ImagePanel
        Me.lblDsa = New FZ_CustomControl.LabelEx
        Me.ipnlStep = New FZ_CustomControl.ImagePanel
        Me.lblStep = New FZ_CustomControl.LabelEx
        Me.LabelEx1 = New FZ_CustomControl.LabelEx
        Me.btnTabSwitch = New FZ_CustomControl.TabSwitchButtons
        Me.btnHelp = New FZ_CustomControl.ImageButton
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.lstButtonImage = New System.Windows.Forms.ImageList
        Me.Timer1 = New System.Windows.Forms.Timer
        Me.tabParallel.SuspendLayout()
        Me.tabSetting.SuspendLayout()
        Me.pnlOneshot.SuspendLayout()
        Me.tabMonitor.SuspendLayout()
        Me.pnlOutput.SuspendLayout()
        Me.pnlDO.SuspendLayout()
        Me.pnlInput.SuspendLayout()
        Me.ipnlDsa1.SuspendLayout()
        Me.ipnlStep1.SuspendLayout()
        Me.ipnlDI7.SuspendLayout()
        Me.ipnlDI1.SuspendLayout()
        Me.ipnlDI6.SuspendLayout()
        Me.ipnlDI3.SuspendLayout()
        Me.ipnlDI5.SuspendLayout()
        Me.ipnlDI2.SuspendLayout()
        Me.ipnlDI4.SuspendLayout()
        Me.ipnlDI0.SuspendLayout()
        Me.ipnlDsa.SuspendLayout()
        Me.ipnlStep.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabParallel
        '
        Me.tabParallel.Controls.Add(Me.tabSetting)
        Me.tabParallel.Controls.Add(Me.tabMonitor)
        Me.tabParallel.Location = New System.Drawing.Point(14, 34)
        Me.tabParallel.Name = "tabParallel"
        Me.tabParallel.SelectedIndex = 0
        Me.tabParallel.Size = New System.Drawing.Size(488, 500)
        Me.tabParallel.TabIndex = 0
        '
        'tabSetting
        '
        Me.tabSetting.Controls.Add(Me.chkOneshot)
        Me.tabSetting.Controls.Add(Me.pnlOneshot)
        Me.tabSetting.Controls.Add(Me.numNumberOfDelay)
        Me.tabSetting.Controls.Add(Me.numTimeout)
        Me.tabSetting.Controls.Add(Me.numOutputTime)
        Me.tabSetting.Controls.Add(Me.numGateONDelay)
        Me.tabSetting.Controls.Add(Me.numPeriod)
        Me.tabSetting.Controls.Add(Me.cmbControl)
        Me.tabSetting.Controls.Add(Me.cmbPolarity)
        Me.tabSetting.Controls.Add(Me.lblNumberOfDelay)
        Me.tabSetting.Controls.Add(Me.lblTimeout)
        Me.tabSetting.Controls.Add(Me.lblOutputTime)
        Me.tabSetting.Controls.Add(Me.lblGateONDelay)
        Me.tabSetting.Controls.Add(Me.lblPeriod)
        Me.tabSetting.Controls.Add(Me.lblControl)
        Me.tabSetting.Controls.Add(Me.lblPolarity)
        Me.tabSetting.Location = New System.Drawing.Point(4, 25)
        Me.tabSetting.Name = "tabSetting"
        Me.tabSetting.Size = New System.Drawing.Size(480, 471)
        Me.tabSetting.Text = "Setting"
        '
        'chkOneshot
        '
        Me.chkOneshot.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.chkOneshot.Location = New System.Drawing.Point(46, 298)
        Me.chkOneshot.Name = "chkOneshot"
        Me.chkOneshot.Size = New System.Drawing.Size(181, 20)
        Me.chkOneshot.TabIndex = 7
        Me.chkOneshot.Text = "Oneshot"
        '
        'pnlOneshot
        '
        Me.pnlOneshot.Controls.Add(Me.numOneShot)
        Me.pnlOneshot.Controls.Add(Me.lblOneshotOutputTim)
        Me.pnlOneshot.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlOneshot.FrameWidth = 2
        Me.pnlOneshot.Location = New System.Drawing.Point(40, 306)
        Me.pnlOneshot.Name = "pnlOneshot"
        Me.pnlOneshot.Size = New System.Drawing.Size(394, 85)
        Me.pnlOneshot.TextIdent = ""
        Me.pnlOneshot.TitleColor = System.Drawing.Color.Black
        Me.pnlOneshot.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlOneshot.TitleText = ""
        Me.pnlOneshot.TransparentBackground = False
        '
        'numOneShot
        '
        Me.numOneShot.DataIdent = ""
        Me.numOneShot.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.numOneShot.DecimalDigits = 1
        Me.numOneShot.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numOneShot.Location = New System.Drawing.Point(229, 32)
        Me.numOneShot.MaxValue = 1000.0R
        Me.numOneShot.Measurement = 5.0R
        Me.numOneShot.MinValue = 0.1R
        Me.numOneShot.Name = "numOneShot"
        Me.numOneShot.RefreshWindow = Nothing
        Me.numOneShot.Size = New System.Drawing.Size(148, 20)
        Me.numOneShot.StopChangeEvent = True
        Me.numOneShot.TabIndex = 8
        Me.numOneShot.TextIdent = ""
        Me.numOneShot.TransparentBackground = False
        Me.numOneShot.UnitNo = -1
        Me.numOneShot.Value = 5.0R
        '
        'lblOneshotOutputTim
        '
        Me.lblOneshotOutputTim.DataIdent = ""
        Me.lblOneshotOutputTim.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblOneshotOutputTim.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblOneshotOutputTim.Location = New System.Drawing.Point(24, 34)
        Me.lblOneshotOutputTim.Name = "lblOneshotOutputTim"
        Me.lblOneshotOutputTim.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblOneshotOutputTim.RefreshWindow = Nothing
        Me.lblOneshotOutputTim.Size = New System.Drawing.Size(202, 21)
        Me.lblOneshotOutputTim.StopChangeEvent = True
        Me.lblOneshotOutputTim.TabIndex = 0
        Me.lblOneshotOutputTim.TabStop = False
        Me.lblOneshotOutputTim.Text = "OutputTim"
        Me.lblOneshotOutputTim.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblOneshotOutputTim.TextIdent = ""
        Me.lblOneshotOutputTim.TransparentBackground = True
        Me.lblOneshotOutputTim.UnitNo = -1
        '
        'numNumberOfDelay
        '
        Me.numNumberOfDelay.DataIdent = ""
        Me.numNumberOfDelay.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.numNumberOfDelay.DecimalDigits = 0
        Me.numNumberOfDelay.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numNumberOfDelay.Location = New System.Drawing.Point(269, 256)
        Me.numNumberOfDelay.MaxValue = 15.0R
        Me.numNumberOfDelay.Measurement = 1.0R
        Me.numNumberOfDelay.MinValue = 1.0R
        Me.numNumberOfDelay.Name = "numNumberOfDelay"
        Me.numNumberOfDelay.RefreshWindow = Nothing
        Me.numNumberOfDelay.Size = New System.Drawing.Size(148, 20)
        Me.numNumberOfDelay.StopChangeEvent = True
        Me.numNumberOfDelay.TabIndex = 7
        Me.numNumberOfDelay.TextIdent = ""
        Me.numNumberOfDelay.TransparentBackground = False
        Me.numNumberOfDelay.UnitNo = -1
        Me.numNumberOfDelay.Value = 1.0R
        '
        'numTimeout
        '
        Me.numTimeout.DataIdent = ""
        Me.numTimeout.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.numTimeout.DecimalDigits = 1
        Me.numTimeout.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numTimeout.Location = New System.Drawing.Point(269, 216)
        Me.numTimeout.MaxValue = 120.0R
        Me.numTimeout.Measurement = 10.0R
        Me.numTimeout.MinValue = 0.5R
        Me.numTimeout.Name = "numTimeout"
        Me.numTimeout.RefreshWindow = Nothing
        Me.numTimeout.Size = New System.Drawing.Size(148, 20)
        Me.numTimeout.StopChangeEvent = True
        Me.numTimeout.TabIndex = 6
        Me.numTimeout.TextIdent = ""
        Me.numTimeout.TransparentBackground = False
        Me.numTimeout.UnitNo = -1
        Me.numTimeout.Value = 10.0R
        '
        'numOutputTime
        '
        Me.numOutputTime.DataIdent = ""
        Me.numOutputTime.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.numOutputTime.DecimalDigits = 1
        Me.numOutputTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numOutputTime.Location = New System.Drawing.Point(269, 176)
        Me.numOutputTime.MaxValue = 1000.0R
        Me.numOutputTime.Measurement = 5.0R
        Me.numOutputTime.MinValue = 1.0R
        Me.numOutputTime.Name = "numOutputTime"
        Me.numOutputTime.RefreshWindow = Nothing
        Me.numOutputTime.Size = New System.Drawing.Size(148, 20)
        Me.numOutputTime.StopChangeEvent = True
        Me.numOutputTime.TabIndex = 5
        Me.numOutputTime.TextIdent = ""
        Me.numOutputTime.TransparentBackground = False
        Me.numOutputTime.UnitNo = -1
        Me.numOutputTime.Value = 5.0R
        '
        'numGateONDelay
        '
        Me.numGateONDelay.DataIdent = ""
        Me.numGateONDelay.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.numGateONDelay.DecimalDigits = 1
        Me.numGateONDelay.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numGateONDelay.Location = New System.Drawing.Point(269, 136)
        Me.numGateONDelay.MaxValue = 1000.0R
        Me.numGateONDelay.Measurement = 1.0R
        Me.numGateONDelay.MinValue = 1.0R
        Me.numGateONDelay.Name = "numGateONDelay"
        Me.numGateONDelay.RefreshWindow = Nothing
        Me.numGateONDelay.Size = New System.Drawing.Size(148, 20)
        Me.numGateONDelay.StopChangeEvent = True
        Me.numGateONDelay.TabIndex = 4
        Me.numGateONDelay.TextIdent = ""
        Me.numGateONDelay.TransparentBackground = False
        Me.numGateONDelay.UnitNo = -1
        Me.numGateONDelay.Value = 1.0R
        '
        'numPeriod
        '
        Me.numPeriod.DataIdent = ""
        Me.numPeriod.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.numPeriod.DecimalDigits = 1
        Me.numPeriod.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numPeriod.Location = New System.Drawing.Point(269, 96)
        Me.numPeriod.MaxValue = 5000.0R
        Me.numPeriod.Measurement = 10.0R
        Me.numPeriod.MinValue = 2.0R
        Me.numPeriod.Name = "numPeriod"
        Me.numPeriod.RefreshWindow = Nothing
        Me.numPeriod.Size = New System.Drawing.Size(148, 20)
        Me.numPeriod.StopChangeEvent = True
        Me.numPeriod.TabIndex = 3
        Me.numPeriod.TextIdent = ""
        Me.numPeriod.TransparentBackground = False
        Me.numPeriod.UnitNo = -1
        Me.numPeriod.Value = 10.0R
        '
        'cmbControl
        '
        Me.cmbControl.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbControl.Location = New System.Drawing.Point(247, 56)
        Me.cmbControl.Name = "cmbControl"
        Me.cmbControl.Size = New System.Drawing.Size(170, 20)
        Me.cmbControl.TabIndex = 2
        '
        'cmbPolarity
        '
        Me.cmbPolarity.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbPolarity.Location = New System.Drawing.Point(247, 18)
        Me.cmbPolarity.Name = "cmbPolarity"
        Me.cmbPolarity.Size = New System.Drawing.Size(170, 20)
        Me.cmbPolarity.TabIndex = 1
        '
        'lblNumberOfDelay
        '
        Me.lblNumberOfDelay.DataIdent = ""
        Me.lblNumberOfDelay.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblNumberOfDelay.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblNumberOfDelay.Location = New System.Drawing.Point(66, 257)
        Me.lblNumberOfDelay.Name = "lblNumberOfDelay"
        Me.lblNumberOfDelay.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblNumberOfDelay.RefreshWindow = Nothing
        Me.lblNumberOfDelay.Size = New System.Drawing.Size(175, 21)
        Me.lblNumberOfDelay.StopChangeEvent = True
        Me.lblNumberOfDelay.TabIndex = 6
        Me.lblNumberOfDelay.TabStop = False
        Me.lblNumberOfDelay.Text = "NumberOfDelay"
        Me.lblNumberOfDelay.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNumberOfDelay.TextIdent = ""
        Me.lblNumberOfDelay.TransparentBackground = True
        Me.lblNumberOfDelay.UnitNo = -1
        '
        'lblTimeout
        '
        Me.lblTimeout.DataIdent = ""
        Me.lblTimeout.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblTimeout.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTimeout.Location = New System.Drawing.Point(66, 217)
        Me.lblTimeout.Name = "lblTimeout"
        Me.lblTimeout.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTimeout.RefreshWindow = Nothing
        Me.lblTimeout.Size = New System.Drawing.Size(175, 21)
        Me.lblTimeout.StopChangeEvent = True
        Me.lblTimeout.TabIndex = 5
        Me.lblTimeout.TabStop = False
        Me.lblTimeout.Text = "Timeout"
        Me.lblTimeout.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTimeout.TextIdent = ""
        Me.lblTimeout.TransparentBackground = True
        Me.lblTimeout.UnitNo = -1
        '
        'lblOutputTime
        '
        Me.lblOutputTime.DataIdent = ""
        Me.lblOutputTime.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblOutputTime.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblOutputTime.Location = New System.Drawing.Point(66, 177)
        Me.lblOutputTime.Name = "lblOutputTime"
        Me.lblOutputTime.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblOutputTime.RefreshWindow = Nothing
        Me.lblOutputTime.Size = New System.Drawing.Size(175, 21)
        Me.lblOutputTime.StopChangeEvent = True
        Me.lblOutputTime.TabIndex = 4
        Me.lblOutputTime.TabStop = False
        Me.lblOutputTime.Text = "OutputTime"
        Me.lblOutputTime.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblOutputTime.TextIdent = ""
        Me.lblOutputTime.TransparentBackground = True
        Me.lblOutputTime.UnitNo = -1
        '
        'lblGateONDelay
        '
        Me.lblGateONDelay.DataIdent = ""
        Me.lblGateONDelay.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblGateONDelay.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblGateONDelay.Location = New System.Drawing.Point(66, 137)
        Me.lblGateONDelay.Name = "lblGateONDelay"
        Me.lblGateONDelay.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblGateONDelay.RefreshWindow = Nothing
        Me.lblGateONDelay.Size = New System.Drawing.Size(175, 21)
        Me.lblGateONDelay.StopChangeEvent = True
        Me.lblGateONDelay.TabIndex = 3
        Me.lblGateONDelay.TabStop = False
        Me.lblGateONDelay.Text = "GateONDelay"
        Me.lblGateONDelay.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblGateONDelay.TextIdent = ""
        Me.lblGateONDelay.TransparentBackground = True
        Me.lblGateONDelay.UnitNo = -1
        '
        'lblPeriod
        '
        Me.lblPeriod.DataIdent = ""
        Me.lblPeriod.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblPeriod.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblPeriod.Location = New System.Drawing.Point(66, 97)
        Me.lblPeriod.Name = "lblPeriod"
        Me.lblPeriod.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblPeriod.RefreshWindow = Nothing
        Me.lblPeriod.Size = New System.Drawing.Size(175, 21)
        Me.lblPeriod.StopChangeEvent = True
        Me.lblPeriod.TabIndex = 2
        Me.lblPeriod.TabStop = False
        Me.lblPeriod.Text = "Period"
        Me.lblPeriod.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPeriod.TextIdent = ""
        Me.lblPeriod.TransparentBackground = True
        Me.lblPeriod.UnitNo = -1
        '
        'lblControl
        '
        Me.lblControl.DataIdent = ""
        Me.lblControl.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblControl.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblControl.Location = New System.Drawing.Point(66, 57)
        Me.lblControl.Name = "lblControl"
        Me.lblControl.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblControl.RefreshWindow = Nothing
        Me.lblControl.Size = New System.Drawing.Size(175, 21)
        Me.lblControl.StopChangeEvent = True
        Me.lblControl.TabIndex = 1
        Me.lblControl.TabStop = False
        Me.lblControl.Text = "Control"
        Me.lblControl.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblControl.TextIdent = ""
        Me.lblControl.TransparentBackground = True
        Me.lblControl.UnitNo = -1
        '
        'lblPolarity
        '
        Me.lblPolarity.DataIdent = ""
        Me.lblPolarity.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblPolarity.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblPolarity.Location = New System.Drawing.Point(66, 19)
        Me.lblPolarity.Name = "lblPolarity"
        Me.lblPolarity.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblPolarity.RefreshWindow = Nothing
        Me.lblPolarity.Size = New System.Drawing.Size(175, 21)
        Me.lblPolarity.StopChangeEvent = True
        Me.lblPolarity.TabIndex = 0
        Me.lblPolarity.TabStop = False
        Me.lblPolarity.Text = "Polarity"
        Me.lblPolarity.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPolarity.TextIdent = ""
        Me.lblPolarity.TransparentBackground = True
        Me.lblPolarity.UnitNo = -1
        '
        'tabMonitor
        '
        Me.tabMonitor.Controls.Add(Me.pnlOutput)
        Me.tabMonitor.Controls.Add(Me.pnlInput)
        Me.tabMonitor.Location = New System.Drawing.Point(4, 25)
        Me.tabMonitor.Name = "tabMonitor"
        Me.tabMonitor.Size = New System.Drawing.Size(480, 471)
        Me.tabMonitor.Text = "Monitor"
        '
        'pnlOutput
        '
        Me.pnlOutput.Controls.Add(Me.btnReady1)
        Me.pnlOutput.Controls.Add(Me.btnGate1)
        Me.pnlOutput.Controls.Add(Me.btnOr1)
        Me.pnlOutput.Controls.Add(Me.LabelEx26)
        Me.pnlOutput.Controls.Add(Me.LabelEx25)
        Me.pnlOutput.Controls.Add(Me.LabelEx24)
        Me.pnlOutput.Controls.Add(Me.btnReady)
        Me.pnlOutput.Controls.Add(Me.btnBusy)
        Me.pnlOutput.Controls.Add(Me.btnErr)
        Me.pnlOutput.Controls.Add(Me.btnGate)
        Me.pnlOutput.Controls.Add(Me.btnOr)
        Me.pnlOutput.Controls.Add(Me.btnRun)
        Me.pnlOutput.Controls.Add(Me.LabelEx7)
        Me.pnlOutput.Controls.Add(Me.LabelEx6)
        Me.pnlOutput.Controls.Add(Me.LabelEx5)
        Me.pnlOutput.Controls.Add(Me.LabelEx4)
        Me.pnlOutput.Controls.Add(Me.LabelEx3)
        Me.pnlOutput.Controls.Add(Me.LabelEx2)
        Me.pnlOutput.Controls.Add(Me.pnlDO)
        Me.pnlOutput.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlOutput.FrameWidth = 2
        Me.pnlOutput.Location = New System.Drawing.Point(37, 132)
        Me.pnlOutput.Name = "pnlOutput"
        Me.pnlOutput.Size = New System.Drawing.Size(406, 325)
        Me.pnlOutput.TextIdent = ""
        Me.pnlOutput.TitleColor = System.Drawing.Color.Black
        Me.pnlOutput.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlOutput.TitleText = "OutputStatus"
        Me.pnlOutput.TransparentBackground = False
        '
        'btnReady1
        '
        Me.btnReady1.BorderColor = System.Drawing.Color.Empty
        Me.btnReady1.ButtonStyle = FZ_CustomControl.ButtonStyle.Latch
        Me.btnReady1.DataIdent = ""
        Me.btnReady1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnReady1.DropDownMenu = Nothing
        Me.btnReady1.Icon = Nothing
        Me.btnReady1.IconDisabled = Nothing
        Me.btnReady1.ImageDisabled = CType(resources.GetObject("btnReady1.ImageDisabled"), System.Drawing.Image)
        Me.btnReady1.ImageEnabledOFF = CType(resources.GetObject("btnReady1.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnReady1.ImageEnabledON = CType(resources.GetObject("btnReady1.ImageEnabledON"), System.Drawing.Image)
        Me.btnReady1.Location = New System.Drawing.Point(319, 117)
        Me.btnReady1.Name = "btnReady1"
        Me.btnReady1.RefreshWindow = Nothing
        Me.btnReady1.Size = New System.Drawing.Size(40, 30)
        Me.btnReady1.StopChangeEvent = True
        Me.btnReady1.TabIndex = 23
        Me.btnReady1.Text = "OFF"
        Me.btnReady1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnReady1.TextIdent = ""
        Me.btnReady1.TransparentBackground = False
        Me.btnReady1.UnitNo = -1
        '
        'btnGate1
        '
        Me.btnGate1.BorderColor = System.Drawing.Color.Empty
        Me.btnGate1.ButtonStyle = FZ_CustomControl.ButtonStyle.Latch
        Me.btnGate1.DataIdent = ""
        Me.btnGate1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnGate1.DropDownMenu = Nothing
        Me.btnGate1.Icon = Nothing
        Me.btnGate1.IconDisabled = Nothing
        Me.btnGate1.ImageDisabled = CType(resources.GetObject("btnGate1.ImageDisabled"), System.Drawing.Image)
        Me.btnGate1.ImageEnabledOFF = CType(resources.GetObject("btnGate1.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnGate1.ImageEnabledON = CType(resources.GetObject("btnGate1.ImageEnabledON"), System.Drawing.Image)
        Me.btnGate1.Location = New System.Drawing.Point(199, 117)
        Me.btnGate1.Name = "btnGate1"
        Me.btnGate1.RefreshWindow = Nothing
        Me.btnGate1.Size = New System.Drawing.Size(40, 30)
        Me.btnGate1.StopChangeEvent = True
        Me.btnGate1.TabIndex = 22
        Me.btnGate1.Text = "OFF"
        Me.btnGate1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGate1.TextIdent = ""
        Me.btnGate1.TransparentBackground = False
        Me.btnGate1.UnitNo = -1
        '
        'btnOr1
        '
        Me.btnOr1.BorderColor = System.Drawing.Color.Empty
        Me.btnOr1.ButtonStyle = FZ_CustomControl.ButtonStyle.Latch
        Me.btnOr1.DataIdent = ""
        Me.btnOr1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnOr1.DropDownMenu = Nothing
        Me.btnOr1.Icon = Nothing
        Me.btnOr1.IconDisabled = Nothing
        Me.btnOr1.ImageDisabled = CType(resources.GetObject("btnOr1.ImageDisabled"), System.Drawing.Image)
        Me.btnOr1.ImageEnabledOFF = CType(resources.GetObject("btnOr1.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOr1.ImageEnabledON = CType(resources.GetObject("btnOr1.ImageEnabledON"), System.Drawing.Image)
        Me.btnOr1.Location = New System.Drawing.Point(86, 117)
        Me.btnOr1.Name = "btnOr1"
        Me.btnOr1.RefreshWindow = Nothing
        Me.btnOr1.Size = New System.Drawing.Size(40, 30)
        Me.btnOr1.StopChangeEvent = True
        Me.btnOr1.TabIndex = 21
        Me.btnOr1.Text = "OFF"
        Me.btnOr1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOr1.TextIdent = ""
        Me.btnOr1.TransparentBackground = False
        Me.btnOr1.UnitNo = -1
        '
        'LabelEx26
        '
        Me.LabelEx26.DataIdent = ""
        Me.LabelEx26.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.LabelEx26.Location = New System.Drawing.Point(258, 124)
        Me.LabelEx26.Name = "LabelEx26"
        Me.LabelEx26.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx26.RefreshWindow = Nothing
        Me.LabelEx26.Size = New System.Drawing.Size(56, 20)
        Me.LabelEx26.StopChangeEvent = True
        Me.LabelEx26.TabIndex = 20
        Me.LabelEx26.TabStop = False
        Me.LabelEx26.Text = "READY1"
        Me.LabelEx26.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx26.TextIdent = ""
        Me.LabelEx26.TransparentBackground = True
        Me.LabelEx26.UnitNo = -1
        '
        'LabelEx25
        '
        Me.LabelEx25.DataIdent = ""
        Me.LabelEx25.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.LabelEx25.Location = New System.Drawing.Point(143, 124)
        Me.LabelEx25.Name = "LabelEx25"
        Me.LabelEx25.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx25.RefreshWindow = Nothing
        Me.LabelEx25.Size = New System.Drawing.Size(50, 20)
        Me.LabelEx25.StopChangeEvent = True
        Me.LabelEx25.TabIndex = 19
        Me.LabelEx25.TabStop = False
        Me.LabelEx25.Text = "GATE1"
        Me.LabelEx25.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx25.TextIdent = ""
        Me.LabelEx25.TransparentBackground = True
        Me.LabelEx25.UnitNo = -1
        '
        'LabelEx24
        '
        Me.LabelEx24.DataIdent = ""
        Me.LabelEx24.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.LabelEx24.Location = New System.Drawing.Point(29, 124)
        Me.LabelEx24.Name = "LabelEx24"
        Me.LabelEx24.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx24.RefreshWindow = Nothing
        Me.LabelEx24.Size = New System.Drawing.Size(50, 20)
        Me.LabelEx24.StopChangeEvent = True
        Me.LabelEx24.TabIndex = 18
        Me.LabelEx24.TabStop = False
        Me.LabelEx24.Text = "OR1"
        Me.LabelEx24.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx24.TextIdent = ""
        Me.LabelEx24.TransparentBackground = True
        Me.LabelEx24.UnitNo = -1
        '
        'btnReady
        '
        Me.btnReady.BorderColor = System.Drawing.Color.Empty
        Me.btnReady.ButtonStyle = FZ_CustomControl.ButtonStyle.Latch
        Me.btnReady.DataIdent = ""
        Me.btnReady.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnReady.DropDownMenu = Nothing
        Me.btnReady.Icon = Nothing
        Me.btnReady.IconDisabled = Nothing
        Me.btnReady.ImageDisabled = CType(resources.GetObject("btnReady.ImageDisabled"), System.Drawing.Image)
        Me.btnReady.ImageEnabledOFF = CType(resources.GetObject("btnReady.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnReady.ImageEnabledON = CType(resources.GetObject("btnReady.ImageEnabledON"), System.Drawing.Image)
        Me.btnReady.Location = New System.Drawing.Point(319, 75)
        Me.btnReady.Name = "btnReady"
        Me.btnReady.RefreshWindow = Nothing
        Me.btnReady.Size = New System.Drawing.Size(40, 30)
        Me.btnReady.StopChangeEvent = True
        Me.btnReady.TabIndex = 16
        Me.btnReady.Text = "OFF"
        Me.btnReady.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnReady.TextIdent = ""
        Me.btnReady.TransparentBackground = False
        Me.btnReady.UnitNo = -1
        '
        'btnBusy
        '
        Me.btnBusy.BorderColor = System.Drawing.Color.Empty
        Me.btnBusy.ButtonStyle = FZ_CustomControl.ButtonStyle.Latch
        Me.btnBusy.DataIdent = ""
        Me.btnBusy.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnBusy.DropDownMenu = Nothing
        Me.btnBusy.Icon = Nothing
        Me.btnBusy.IconDisabled = Nothing
        Me.btnBusy.ImageDisabled = CType(resources.GetObject("btnBusy.ImageDisabled"), System.Drawing.Image)
        Me.btnBusy.ImageEnabledOFF = CType(resources.GetObject("btnBusy.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnBusy.ImageEnabledON = CType(resources.GetObject("btnBusy.ImageEnabledON"), System.Drawing.Image)
        Me.btnBusy.Location = New System.Drawing.Point(319, 33)
        Me.btnBusy.Name = "btnBusy"
        Me.btnBusy.RefreshWindow = Nothing
        Me.btnBusy.Size = New System.Drawing.Size(40, 30)
        Me.btnBusy.StopChangeEvent = True
        Me.btnBusy.TabIndex = 13
        Me.btnBusy.Text = "OFF"
        Me.btnBusy.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnBusy.TextIdent = ""
        Me.btnBusy.TransparentBackground = False
        Me.btnBusy.UnitNo = -1
        '
        'btnErr
        '
        Me.btnErr.BorderColor = System.Drawing.Color.Empty
        Me.btnErr.ButtonStyle = FZ_CustomControl.ButtonStyle.Latch
        Me.btnErr.DataIdent = ""
        Me.btnErr.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnErr.DropDownMenu = Nothing
        Me.btnErr.Icon = Nothing
        Me.btnErr.IconDisabled = Nothing
        Me.btnErr.ImageDisabled = CType(resources.GetObject("btnErr.ImageDisabled"), System.Drawing.Image)
        Me.btnErr.ImageEnabledOFF = CType(resources.GetObject("btnErr.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnErr.ImageEnabledON = CType(resources.GetObject("btnErr.ImageEnabledON"), System.Drawing.Image)
        Me.btnErr.Location = New System.Drawing.Point(199, 33)
        Me.btnErr.Name = "btnErr"
        Me.btnErr.RefreshWindow = Nothing
        Me.btnErr.Size = New System.Drawing.Size(40, 30)
        Me.btnErr.StopChangeEvent = True
        Me.btnErr.TabIndex = 15
        Me.btnErr.Text = "OFF"
        Me.btnErr.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnErr.TextIdent = ""
        Me.btnErr.TransparentBackground = False
        Me.btnErr.UnitNo = -1
        '
        'btnGate
        '
        Me.btnGate.BorderColor = System.Drawing.Color.Empty
        Me.btnGate.ButtonStyle = FZ_CustomControl.ButtonStyle.Latch
        Me.btnGate.DataIdent = ""
        Me.btnGate.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnGate.DropDownMenu = Nothing
        Me.btnGate.Icon = Nothing
        Me.btnGate.IconDisabled = Nothing
        Me.btnGate.ImageDisabled = CType(resources.GetObject("btnGate.ImageDisabled"), System.Drawing.Image)
        Me.btnGate.ImageEnabledOFF = CType(resources.GetObject("btnGate.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnGate.ImageEnabledON = CType(resources.GetObject("btnGate.ImageEnabledON"), System.Drawing.Image)
        Me.btnGate.Location = New System.Drawing.Point(199, 75)
        Me.btnGate.Name = "btnGate"
        Me.btnGate.RefreshWindow = Nothing
        Me.btnGate.Size = New System.Drawing.Size(40, 30)
        Me.btnGate.StopChangeEvent = True
        Me.btnGate.TabIndex = 12
        Me.btnGate.Text = "OFF"
        Me.btnGate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGate.TextIdent = ""
        Me.btnGate.TransparentBackground = False
        Me.btnGate.UnitNo = -1
        '
        'btnOr
        '
        Me.btnOr.BorderColor = System.Drawing.Color.Empty
        Me.btnOr.ButtonStyle = FZ_CustomControl.ButtonStyle.Latch
        Me.btnOr.DataIdent = ""
        Me.btnOr.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnOr.DropDownMenu = Nothing
        Me.btnOr.Icon = Nothing
        Me.btnOr.IconDisabled = Nothing
        Me.btnOr.ImageDisabled = CType(resources.GetObject("btnOr.ImageDisabled"), System.Drawing.Image)
        Me.btnOr.ImageEnabledOFF = CType(resources.GetObject("btnOr.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOr.ImageEnabledON = CType(resources.GetObject("btnOr.ImageEnabledON"), System.Drawing.Image)
        Me.btnOr.Location = New System.Drawing.Point(86, 75)
        Me.btnOr.Name = "btnOr"
        Me.btnOr.RefreshWindow = Nothing
        Me.btnOr.Size = New System.Drawing.Size(40, 30)
        Me.btnOr.StopChangeEvent = True
        Me.btnOr.TabIndex = 14
        Me.btnOr.Text = "OFF"
        Me.btnOr.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOr.TextIdent = ""
        Me.btnOr.TransparentBackground = False
        Me.btnOr.UnitNo = -1
        '
        'btnRun
        '
        Me.btnRun.BorderColor = System.Drawing.Color.Empty
        Me.btnRun.ButtonStyle = FZ_CustomControl.ButtonStyle.Latch
        Me.btnRun.DataIdent = ""
        Me.btnRun.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnRun.DropDownMenu = Nothing
        Me.btnRun.Icon = Nothing
        Me.btnRun.IconDisabled = Nothing
        Me.btnRun.ImageDisabled = CType(resources.GetObject("btnRun.ImageDisabled"), System.Drawing.Image)
        Me.btnRun.ImageEnabledOFF = CType(resources.GetObject("btnRun.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnRun.ImageEnabledON = CType(resources.GetObject("btnRun.ImageEnabledON"), System.Drawing.Image)
        Me.btnRun.Location = New System.Drawing.Point(86, 33)
        Me.btnRun.Name = "btnRun"
        Me.btnRun.RefreshWindow = Nothing
        Me.btnRun.Size = New System.Drawing.Size(40, 30)
        Me.btnRun.StopChangeEvent = True
        Me.btnRun.TabIndex = 11
        Me.btnRun.Text = "OFF"
        Me.btnRun.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnRun.TextIdent = ""
        Me.btnRun.TransparentBackground = False
        Me.btnRun.UnitNo = -1
        '
        'LabelEx7
        '
        Me.LabelEx7.DataIdent = ""
        Me.LabelEx7.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.LabelEx7.Location = New System.Drawing.Point(258, 83)
        Me.LabelEx7.Name = "LabelEx7"
        Me.LabelEx7.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx7.RefreshWindow = Nothing
        Me.LabelEx7.Size = New System.Drawing.Size(56, 20)
        Me.LabelEx7.StopChangeEvent = True
        Me.LabelEx7.TabIndex = 6
        Me.LabelEx7.TabStop = False
        Me.LabelEx7.Text = "READY0"
        Me.LabelEx7.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx7.TextIdent = ""
        Me.LabelEx7.TransparentBackground = True
        Me.LabelEx7.UnitNo = -1
        '
        'LabelEx6
        '
        Me.LabelEx6.DataIdent = ""
        Me.LabelEx6.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.LabelEx6.Location = New System.Drawing.Point(258, 42)
        Me.LabelEx6.Name = "LabelEx6"
        Me.LabelEx6.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx6.RefreshWindow = Nothing
        Me.LabelEx6.Size = New System.Drawing.Size(50, 20)
        Me.LabelEx6.StopChangeEvent = True
        Me.LabelEx6.TabIndex = 5
        Me.LabelEx6.TabStop = False
        Me.LabelEx6.Text = "BUSY"
        Me.LabelEx6.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx6.TextIdent = ""
        Me.LabelEx6.TransparentBackground = True
        Me.LabelEx6.UnitNo = -1
        '
        'LabelEx5
        '
        Me.LabelEx5.DataIdent = ""
        Me.LabelEx5.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.LabelEx5.Location = New System.Drawing.Point(143, 83)
        Me.LabelEx5.Name = "LabelEx5"
        Me.LabelEx5.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx5.RefreshWindow = Nothing
        Me.LabelEx5.Size = New System.Drawing.Size(50, 20)
        Me.LabelEx5.StopChangeEvent = True
        Me.LabelEx5.TabIndex = 4
        Me.LabelEx5.TabStop = False
        Me.LabelEx5.Text = "GATE0"
        Me.LabelEx5.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx5.TextIdent = ""
        Me.LabelEx5.TransparentBackground = True
        Me.LabelEx5.UnitNo = -1
        '
        'LabelEx4
        '
        Me.LabelEx4.DataIdent = ""
        Me.LabelEx4.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.LabelEx4.Location = New System.Drawing.Point(143, 42)
        Me.LabelEx4.Name = "LabelEx4"
        Me.LabelEx4.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx4.RefreshWindow = Nothing
        Me.LabelEx4.Size = New System.Drawing.Size(50, 20)
        Me.LabelEx4.StopChangeEvent = True
        Me.LabelEx4.TabIndex = 3
        Me.LabelEx4.TabStop = False
        Me.LabelEx4.Text = "ERR"
        Me.LabelEx4.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx4.TextIdent = ""
        Me.LabelEx4.TransparentBackground = True
        Me.LabelEx4.UnitNo = -1
        '
        'LabelEx3
        '
        Me.LabelEx3.DataIdent = ""
        Me.LabelEx3.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.LabelEx3.Location = New System.Drawing.Point(29, 83)
        Me.LabelEx3.Name = "LabelEx3"
        Me.LabelEx3.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx3.RefreshWindow = Nothing
        Me.LabelEx3.Size = New System.Drawing.Size(50, 20)
        Me.LabelEx3.StopChangeEvent = True
        Me.LabelEx3.TabIndex = 2
        Me.LabelEx3.TabStop = False
        Me.LabelEx3.Text = "OR0"
        Me.LabelEx3.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx3.TextIdent = ""
        Me.LabelEx3.TransparentBackground = True
        Me.LabelEx3.UnitNo = -1
        '
        'LabelEx2
        '
        Me.LabelEx2.DataIdent = ""
        Me.LabelEx2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.LabelEx2.Location = New System.Drawing.Point(29, 42)
        Me.LabelEx2.Name = "LabelEx2"
        Me.LabelEx2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx2.RefreshWindow = Nothing
        Me.LabelEx2.Size = New System.Drawing.Size(50, 20)
        Me.LabelEx2.StopChangeEvent = True
        Me.LabelEx2.TabIndex = 1
        Me.LabelEx2.TabStop = False
        Me.LabelEx2.Text = "RUN"
        Me.LabelEx2.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx2.TextIdent = ""
        Me.LabelEx2.TransparentBackground = True
        Me.LabelEx2.UnitNo = -1
        '
        'pnlDO
        '
        Me.pnlDO.Controls.Add(Me.btnDo7)
        Me.pnlDO.Controls.Add(Me.btnDo6)
        Me.pnlDO.Controls.Add(Me.btnDo5)
        Me.pnlDO.Controls.Add(Me.btnDo4)
        Me.pnlDO.Controls.Add(Me.btnDo3)
        Me.pnlDO.Controls.Add(Me.btnDo2)
        Me.pnlDO.Controls.Add(Me.btnDo1)
        Me.pnlDO.Controls.Add(Me.btnDo15)
        Me.pnlDO.Controls.Add(Me.btnDo14)
        Me.pnlDO.Controls.Add(Me.btnDo13)
        Me.pnlDO.Controls.Add(Me.btnDo12)
        Me.pnlDO.Controls.Add(Me.btnDo11)
        Me.pnlDO.Controls.Add(Me.btnDo10)
        Me.pnlDO.Controls.Add(Me.btnDo9)
        Me.pnlDO.Controls.Add(Me.btnDo8)
        Me.pnlDO.Controls.Add(Me.btnDo0)
        Me.pnlDO.Controls.Add(Me.LabelEx23)
        Me.pnlDO.Controls.Add(Me.LabelEx22)
        Me.pnlDO.Controls.Add(Me.LabelEx21)
        Me.pnlDO.Controls.Add(Me.LabelEx20)
        Me.pnlDO.Controls.Add(Me.LabelEx19)
        Me.pnlDO.Controls.Add(Me.LabelEx18)
        Me.pnlDO.Controls.Add(Me.LabelEx17)
        Me.pnlDO.Controls.Add(Me.LabelEx16)
        Me.pnlDO.Controls.Add(Me.LabelEx15)
        Me.pnlDO.Controls.Add(Me.LabelEx14)
        Me.pnlDO.Controls.Add(Me.LabelEx13)
        Me.pnlDO.Controls.Add(Me.LabelEx12)
        Me.pnlDO.Controls.Add(Me.LabelEx11)
        Me.pnlDO.Controls.Add(Me.LabelEx10)
        Me.pnlDO.Controls.Add(Me.LabelEx9)
        Me.pnlDO.Controls.Add(Me.LabelEx8)
        Me.pnlDO.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlDO.FrameWidth = 2
        Me.pnlDO.Location = New System.Drawing.Point(24, 162)
        Me.pnlDO.Name = "pnlDO"
        Me.pnlDO.Size = New System.Drawing.Size(359, 148)
        Me.pnlDO.TextIdent = ""
        Me.pnlDO.TitleColor = System.Drawing.Color.Black
        Me.pnlDO.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlDO.TitleText = "DO"
        Me.pnlDO.TransparentBackground = False
        '
        'btnDo7
        '
        Me.btnDo7.BorderColor = System.Drawing.Color.Empty
        Me.btnDo7.ButtonStyle = FZ_CustomControl.ButtonStyle.Latch
        Me.btnDo7.DataIdent = ""
        Me.btnDo7.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnDo7.DropDownMenu = Nothing
        Me.btnDo7.Icon = Nothing
        Me.btnDo7.IconDisabled = Nothing
        Me.btnDo7.ImageDisabled = CType(resources.GetObject("btnDo7.ImageDisabled"), System.Drawing.Image)
        Me.btnDo7.ImageEnabledOFF = CType(resources.GetObject("btnDo7.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnDo7.ImageEnabledON = CType(resources.GetObject("btnDo7.ImageEnabledON"), System.Drawing.Image)
        Me.btnDo7.Location = New System.Drawing.Point(300, 40)
        Me.btnDo7.Name = "btnDo7"
        Me.btnDo7.RefreshWindow = Nothing
        Me.btnDo7.Size = New System.Drawing.Size(40, 30)
        Me.btnDo7.StopChangeEvent = True
        Me.btnDo7.TabIndex = 24
        Me.btnDo7.Text = "OFF"
        Me.btnDo7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDo7.TextIdent = ""
        Me.btnDo7.TransparentBackground = False
        Me.btnDo7.UnitNo = -1
        '
        'btnDo6
        '
        Me.btnDo6.BorderColor = System.Drawing.Color.Empty
        Me.btnDo6.ButtonStyle = FZ_CustomControl.ButtonStyle.Latch
        Me.btnDo6.DataIdent = ""
        Me.btnDo6.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnDo6.DropDownMenu = Nothing
        Me.btnDo6.Icon = Nothing
        Me.btnDo6.IconDisabled = Nothing
        Me.btnDo6.ImageDisabled = CType(resources.GetObject("btnDo6.ImageDisabled"), System.Drawing.Image)
        Me.btnDo6.ImageEnabledOFF = CType(resources.GetObject("btnDo6.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnDo6.ImageEnabledON = CType(resources.GetObject("btnDo6.ImageEnabledON"), System.Drawing.Image)
        Me.btnDo6.Location = New System.Drawing.Point(259, 40)
        Me.btnDo6.Name = "btnDo6"
        Me.btnDo6.RefreshWindow = Nothing
        Me.btnDo6.Size = New System.Drawing.Size(40, 30)
        Me.btnDo6.StopChangeEvent = True
        Me.btnDo6.TabIndex = 23
        Me.btnDo6.Text = "OFF"
        Me.btnDo6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDo6.TextIdent = ""
        Me.btnDo6.TransparentBackground = False
        Me.btnDo6.UnitNo = -1
        '
        'btnDo5
        '
        Me.btnDo5.BorderColor = System.Drawing.Color.Empty
        Me.btnDo5.ButtonStyle = FZ_CustomControl.ButtonStyle.Latch
        Me.btnDo5.DataIdent = ""
        Me.btnDo5.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnDo5.DropDownMenu = Nothing
        Me.btnDo5.Icon = Nothing
        Me.btnDo5.IconDisabled = Nothing
        Me.btnDo5.ImageDisabled = CType(resources.GetObject("btnDo5.ImageDisabled"), System.Drawing.Image)
        Me.btnDo5.ImageEnabledOFF = CType(resources.GetObject("btnDo5.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnDo5.ImageEnabledON = CType(resources.GetObject("btnDo5.ImageEnabledON"), System.Drawing.Image)
        Me.btnDo5.Location = New System.Drawing.Point(218, 40)
        Me.btnDo5.Name = "btnDo5"
        Me.btnDo5.RefreshWindow = Nothing
        Me.btnDo5.Size = New System.Drawing.Size(40, 30)
        Me.btnDo5.StopChangeEvent = True
        Me.btnDo5.TabIndex = 22
        Me.btnDo5.Text = "OFF"
        Me.btnDo5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDo5.TextIdent = ""
        Me.btnDo5.TransparentBackground = False
        Me.btnDo5.UnitNo = -1
        '
        'btnDo4
        '
        Me.btnDo4.BorderColor = System.Drawing.Color.Empty
        Me.btnDo4.ButtonStyle = FZ_CustomControl.ButtonStyle.Latch
        Me.btnDo4.DataIdent = ""
        Me.btnDo4.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnDo4.DropDownMenu = Nothing
        Me.btnDo4.Icon = Nothing
        Me.btnDo4.IconDisabled = Nothing
        Me.btnDo4.ImageDisabled = CType(resources.GetObject("btnDo4.ImageDisabled"), System.Drawing.Image)
        Me.btnDo4.ImageEnabledOFF = CType(resources.GetObject("btnDo4.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnDo4.ImageEnabledON = CType(resources.GetObject("btnDo4.ImageEnabledON"), System.Drawing.Image)
        Me.btnDo4.Location = New System.Drawing.Point(177, 40)
        Me.btnDo4.Name = "btnDo4"
        Me.btnDo4.RefreshWindow = Nothing
        Me.btnDo4.Size = New System.Drawing.Size(40, 30)
        Me.btnDo4.StopChangeEvent = True
        Me.btnDo4.TabIndex = 21
        Me.btnDo4.Text = "OFF"
        Me.btnDo4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDo4.TextIdent = ""
        Me.btnDo4.TransparentBackground = False
        Me.btnDo4.UnitNo = -1
        '
        'btnDo3
        '
        Me.btnDo3.BorderColor = System.Drawing.Color.Empty
        Me.btnDo3.ButtonStyle = FZ_CustomControl.ButtonStyle.Latch
        Me.btnDo3.DataIdent = ""
        Me.btnDo3.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnDo3.DropDownMenu = Nothing
        Me.btnDo3.Icon = Nothing
        Me.btnDo3.IconDisabled = Nothing
        Me.btnDo3.ImageDisabled = CType(resources.GetObject("btnDo3.ImageDisabled"), System.Drawing.Image)
        Me.btnDo3.ImageEnabledOFF = CType(resources.GetObject("btnDo3.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnDo3.ImageEnabledON = CType(resources.GetObject("btnDo3.ImageEnabledON"), System.Drawing.Image)
        Me.btnDo3.Location = New System.Drawing.Point(136, 40)
        Me.btnDo3.Name = "btnDo3"
        Me.btnDo3.RefreshWindow = Nothing
        Me.btnDo3.Size = New System.Drawing.Size(40, 30)
        Me.btnDo3.StopChangeEvent = True
        Me.btnDo3.TabIndex = 20
        Me.btnDo3.Text = "OFF"
        Me.btnDo3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDo3.TextIdent = ""
        Me.btnDo3.TransparentBackground = False
        Me.btnDo3.UnitNo = -1
        '
        'btnDo2
        '
        Me.btnDo2.BorderColor = System.Drawing.Color.Empty
        Me.btnDo2.ButtonStyle = FZ_CustomControl.ButtonStyle.Latch
        Me.btnDo2.DataIdent = ""
        Me.btnDo2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnDo2.DropDownMenu = Nothing
        Me.btnDo2.Icon = Nothing
        Me.btnDo2.IconDisabled = Nothing
        Me.btnDo2.ImageDisabled = CType(resources.GetObject("btnDo2.ImageDisabled"), System.Drawing.Image)
        Me.btnDo2.ImageEnabledOFF = CType(resources.GetObject("btnDo2.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnDo2.ImageEnabledON = CType(resources.GetObject("btnDo2.ImageEnabledON"), System.Drawing.Image)
        Me.btnDo2.Location = New System.Drawing.Point(95, 40)
        Me.btnDo2.Name = "btnDo2"
        Me.btnDo2.RefreshWindow = Nothing
        Me.btnDo2.Size = New System.Drawing.Size(40, 30)
        Me.btnDo2.StopChangeEvent = True
        Me.btnDo2.TabIndex = 19
        Me.btnDo2.Text = "OFF"
        Me.btnDo2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDo2.TextIdent = ""
        Me.btnDo2.TransparentBackground = False
        Me.btnDo2.UnitNo = -1
        '
        'btnDo1
        '
        Me.btnDo1.BorderColor = System.Drawing.Color.Empty
        Me.btnDo1.ButtonStyle = FZ_CustomControl.ButtonStyle.Latch
        Me.btnDo1.DataIdent = ""
        Me.btnDo1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnDo1.DropDownMenu = Nothing
        Me.btnDo1.Icon = Nothing
        Me.btnDo1.IconDisabled = Nothing
        Me.btnDo1.ImageDisabled = CType(resources.GetObject("btnDo1.ImageDisabled"), System.Drawing.Image)
        Me.btnDo1.ImageEnabledOFF = CType(resources.GetObject("btnDo1.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnDo1.ImageEnabledON = CType(resources.GetObject("btnDo1.ImageEnabledON"), System.Drawing.Image)
        Me.btnDo1.Location = New System.Drawing.Point(54, 40)
        Me.btnDo1.Name = "btnDo1"
        Me.btnDo1.RefreshWindow = Nothing
        Me.btnDo1.Size = New System.Drawing.Size(40, 30)
        Me.btnDo1.StopChangeEvent = True
        Me.btnDo1.TabIndex = 18
        Me.btnDo1.Text = "OFF"
        Me.btnDo1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDo1.TextIdent = ""
        Me.btnDo1.TransparentBackground = False
        Me.btnDo1.UnitNo = -1
        '
        'btnDo15
        '
        Me.btnDo15.BorderColor = System.Drawing.Color.Empty
        Me.btnDo15.ButtonStyle = FZ_CustomControl.ButtonStyle.Latch
        Me.btnDo15.DataIdent = ""
        Me.btnDo15.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnDo15.DropDownMenu = Nothing
        Me.btnDo15.Icon = Nothing
        Me.btnDo15.IconDisabled = Nothing
        Me.btnDo15.ImageDisabled = CType(resources.GetObject("btnDo15.ImageDisabled"), System.Drawing.Image)
        Me.btnDo15.ImageEnabledOFF = CType(resources.GetObject("btnDo15.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnDo15.ImageEnabledON = CType(resources.GetObject("btnDo15.ImageEnabledON"), System.Drawing.Image)
        Me.btnDo15.Location = New System.Drawing.Point(300, 86)
        Me.btnDo15.Name = "btnDo15"
        Me.btnDo15.RefreshWindow = Nothing
        Me.btnDo15.Size = New System.Drawing.Size(40, 30)
        Me.btnDo15.StopChangeEvent = True
        Me.btnDo15.TabIndex = 32
        Me.btnDo15.Text = "OFF"
        Me.btnDo15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDo15.TextIdent = ""
        Me.btnDo15.TransparentBackground = False
        Me.btnDo15.UnitNo = -1
        '
        'btnDo14
        '
        Me.btnDo14.BorderColor = System.Drawing.Color.Empty
        Me.btnDo14.ButtonStyle = FZ_CustomControl.ButtonStyle.Latch
        Me.btnDo14.DataIdent = ""
        Me.btnDo14.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnDo14.DropDownMenu = Nothing
        Me.btnDo14.Icon = Nothing
        Me.btnDo14.IconDisabled = Nothing
        Me.btnDo14.ImageDisabled = CType(resources.GetObject("btnDo14.ImageDisabled"), System.Drawing.Image)
        Me.btnDo14.ImageEnabledOFF = CType(resources.GetObject("btnDo14.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnDo14.ImageEnabledON = CType(resources.GetObject("btnDo14.ImageEnabledON"), System.Drawing.Image)
        Me.btnDo14.Location = New System.Drawing.Point(259, 86)
        Me.btnDo14.Name = "btnDo14"
        Me.btnDo14.RefreshWindow = Nothing
        Me.btnDo14.Size = New System.Drawing.Size(40, 30)
        Me.btnDo14.StopChangeEvent = True
        Me.btnDo14.TabIndex = 31
        Me.btnDo14.Text = "OFF"
        Me.btnDo14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDo14.TextIdent = ""
        Me.btnDo14.TransparentBackground = False
        Me.btnDo14.UnitNo = -1
        '
        'btnDo13
        '
        Me.btnDo13.BorderColor = System.Drawing.Color.Empty
        Me.btnDo13.ButtonStyle = FZ_CustomControl.ButtonStyle.Latch
        Me.btnDo13.DataIdent = ""
        Me.btnDo13.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnDo13.DropDownMenu = Nothing
        Me.btnDo13.Icon = Nothing
        Me.btnDo13.IconDisabled = Nothing
        Me.btnDo13.ImageDisabled = CType(resources.GetObject("btnDo13.ImageDisabled"), System.Drawing.Image)
        Me.btnDo13.ImageEnabledOFF = CType(resources.GetObject("btnDo13.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnDo13.ImageEnabledON = CType(resources.GetObject("btnDo13.ImageEnabledON"), System.Drawing.Image)
        Me.btnDo13.Location = New System.Drawing.Point(218, 86)
        Me.btnDo13.Name = "btnDo13"
        Me.btnDo13.RefreshWindow = Nothing
        Me.btnDo13.Size = New System.Drawing.Size(40, 30)
        Me.btnDo13.StopChangeEvent = True
        Me.btnDo13.TabIndex = 30
        Me.btnDo13.Text = "OFF"
        Me.btnDo13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDo13.TextIdent = ""
        Me.btnDo13.TransparentBackground = False
        Me.btnDo13.UnitNo = -1
        '
        'btnDo12
        '
        Me.btnDo12.BorderColor = System.Drawing.Color.Empty
        Me.btnDo12.ButtonStyle = FZ_CustomControl.ButtonStyle.Latch
        Me.btnDo12.DataIdent = ""
        Me.btnDo12.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnDo12.DropDownMenu = Nothing
        Me.btnDo12.Icon = Nothing
        Me.btnDo12.IconDisabled = Nothing
        Me.btnDo12.ImageDisabled = CType(resources.GetObject("btnDo12.ImageDisabled"), System.Drawing.Image)
        Me.btnDo12.ImageEnabledOFF = CType(resources.GetObject("btnDo12.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnDo12.ImageEnabledON = CType(resources.GetObject("btnDo12.ImageEnabledON"), System.Drawing.Image)
        Me.btnDo12.Location = New System.Drawing.Point(177, 86)
        Me.btnDo12.Name = "btnDo12"
        Me.btnDo12.RefreshWindow = Nothing
        Me.btnDo12.Size = New System.Drawing.Size(40, 30)
        Me.btnDo12.StopChangeEvent = True
        Me.btnDo12.TabIndex = 29
        Me.btnDo12.Text = "OFF"
        Me.btnDo12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDo12.TextIdent = ""
        Me.btnDo12.TransparentBackground = False
        Me.btnDo12.UnitNo = -1
        '
        'btnDo11
        '
        Me.btnDo11.BorderColor = System.Drawing.Color.Empty
        Me.btnDo11.ButtonStyle = FZ_CustomControl.ButtonStyle.Latch
        Me.btnDo11.DataIdent = ""
        Me.btnDo11.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnDo11.DropDownMenu = Nothing
        Me.btnDo11.Icon = Nothing
        Me.btnDo11.IconDisabled = Nothing
        Me.btnDo11.ImageDisabled = CType(resources.GetObject("btnDo11.ImageDisabled"), System.Drawing.Image)
        Me.btnDo11.ImageEnabledOFF = CType(resources.GetObject("btnDo11.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnDo11.ImageEnabledON = CType(resources.GetObject("btnDo11.ImageEnabledON"), System.Drawing.Image)
        Me.btnDo11.Location = New System.Drawing.Point(136, 86)
        Me.btnDo11.Name = "btnDo11"
        Me.btnDo11.RefreshWindow = Nothing
        Me.btnDo11.Size = New System.Drawing.Size(40, 30)
        Me.btnDo11.StopChangeEvent = True
        Me.btnDo11.TabIndex = 28
        Me.btnDo11.Text = "OFF"
        Me.btnDo11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDo11.TextIdent = ""
        Me.btnDo11.TransparentBackground = False
        Me.btnDo11.UnitNo = -1
        '
        'btnDo10
        '
        Me.btnDo10.BorderColor = System.Drawing.Color.Empty
        Me.btnDo10.ButtonStyle = FZ_CustomControl.ButtonStyle.Latch
        Me.btnDo10.DataIdent = ""
        Me.btnDo10.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnDo10.DropDownMenu = Nothing
        Me.btnDo10.Icon = Nothing
        Me.btnDo10.IconDisabled = Nothing
        Me.btnDo10.ImageDisabled = CType(resources.GetObject("btnDo10.ImageDisabled"), System.Drawing.Image)
        Me.btnDo10.ImageEnabledOFF = CType(resources.GetObject("btnDo10.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnDo10.ImageEnabledON = CType(resources.GetObject("btnDo10.ImageEnabledON"), System.Drawing.Image)
        Me.btnDo10.Location = New System.Drawing.Point(95, 86)
        Me.btnDo10.Name = "btnDo10"
        Me.btnDo10.RefreshWindow = Nothing
        Me.btnDo10.Size = New System.Drawing.Size(40, 30)
        Me.btnDo10.StopChangeEvent = True
        Me.btnDo10.TabIndex = 27
        Me.btnDo10.Text = "OFF"
        Me.btnDo10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDo10.TextIdent = ""
        Me.btnDo10.TransparentBackground = False
        Me.btnDo10.UnitNo = -1
        '
        'btnDo9
        '
        Me.btnDo9.BorderColor = System.Drawing.Color.Empty
        Me.btnDo9.ButtonStyle = FZ_CustomControl.ButtonStyle.Latch
        Me.btnDo9.DataIdent = ""
        Me.btnDo9.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnDo9.DropDownMenu = Nothing
        Me.btnDo9.Icon = Nothing
        Me.btnDo9.IconDisabled = Nothing
        Me.btnDo9.ImageDisabled = CType(resources.GetObject("btnDo9.ImageDisabled"), System.Drawing.Image)
        Me.btnDo9.ImageEnabledOFF = CType(resources.GetObject("btnDo9.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnDo9.ImageEnabledON = CType(resources.GetObject("btnDo9.ImageEnabledON"), System.Drawing.Image)
        Me.btnDo9.Location = New System.Drawing.Point(54, 86)
        Me.btnDo9.Name = "btnDo9"
        Me.btnDo9.RefreshWindow = Nothing
        Me.btnDo9.Size = New System.Drawing.Size(40, 30)
        Me.btnDo9.StopChangeEvent = True
        Me.btnDo9.TabIndex = 26
        Me.btnDo9.Text = "OFF"
        Me.btnDo9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDo9.TextIdent = ""
        Me.btnDo9.TransparentBackground = False
        Me.btnDo9.UnitNo = -1
        '
        'btnDo8
        '
        Me.btnDo8.BorderColor = System.Drawing.Color.Empty
        Me.btnDo8.ButtonStyle = FZ_CustomControl.ButtonStyle.Latch
        Me.btnDo8.DataIdent = ""
        Me.btnDo8.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnDo8.DropDownMenu = Nothing
        Me.btnDo8.Icon = Nothing
        Me.btnDo8.IconDisabled = Nothing
        Me.btnDo8.ImageDisabled = CType(resources.GetObject("btnDo8.ImageDisabled"), System.Drawing.Image)
        Me.btnDo8.ImageEnabledOFF = CType(resources.GetObject("btnDo8.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnDo8.ImageEnabledON = CType(resources.GetObject("btnDo8.ImageEnabledON"), System.Drawing.Image)
        Me.btnDo8.Location = New System.Drawing.Point(13, 86)
        Me.btnDo8.Name = "btnDo8"
        Me.btnDo8.RefreshWindow = Nothing
        Me.btnDo8.Size = New System.Drawing.Size(40, 30)
        Me.btnDo8.StopChangeEvent = True
        Me.btnDo8.TabIndex = 25
        Me.btnDo8.Text = "OFF"
        Me.btnDo8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDo8.TextIdent = ""
        Me.btnDo8.TransparentBackground = False
        Me.btnDo8.UnitNo = -1
        '
        'btnDo0
        '
        Me.btnDo0.BorderColor = System.Drawing.Color.Empty
        Me.btnDo0.ButtonStyle = FZ_CustomControl.ButtonStyle.Latch
        Me.btnDo0.DataIdent = ""
        Me.btnDo0.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnDo0.DropDownMenu = Nothing
        Me.btnDo0.Icon = Nothing
        Me.btnDo0.IconDisabled = Nothing
        Me.btnDo0.ImageDisabled = CType(resources.GetObject("btnDo0.ImageDisabled"), System.Drawing.Image)
        Me.btnDo0.ImageEnabledOFF = CType(resources.GetObject("btnDo0.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnDo0.ImageEnabledON = CType(resources.GetObject("btnDo0.ImageEnabledON"), System.Drawing.Image)
        Me.btnDo0.Location = New System.Drawing.Point(13, 40)
        Me.btnDo0.Name = "btnDo0"
        Me.btnDo0.RefreshWindow = Nothing
        Me.btnDo0.Size = New System.Drawing.Size(40, 30)
        Me.btnDo0.StopChangeEvent = True
        Me.btnDo0.TabIndex = 17
        Me.btnDo0.Text = "OFF"
        Me.btnDo0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnDo0.TextIdent = ""
        Me.btnDo0.TransparentBackground = False
        Me.btnDo0.UnitNo = -1
        '
        'LabelEx23
        '
        Me.LabelEx23.DataIdent = ""
        Me.LabelEx23.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.LabelEx23.Location = New System.Drawing.Point(308, 122)
        Me.LabelEx23.Name = "LabelEx23"
        Me.LabelEx23.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx23.RefreshWindow = Nothing
        Me.LabelEx23.Size = New System.Drawing.Size(22, 18)
        Me.LabelEx23.StopChangeEvent = True
        Me.LabelEx23.TabIndex = 15
        Me.LabelEx23.TabStop = False
        Me.LabelEx23.Text = "15"
        Me.LabelEx23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LabelEx23.TextIdent = ""
        Me.LabelEx23.TransparentBackground = True
        Me.LabelEx23.UnitNo = -1
        '
        'LabelEx22
        '
        Me.LabelEx22.DataIdent = ""
        Me.LabelEx22.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.LabelEx22.Location = New System.Drawing.Point(268, 122)
        Me.LabelEx22.Name = "LabelEx22"
        Me.LabelEx22.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx22.RefreshWindow = Nothing
        Me.LabelEx22.Size = New System.Drawing.Size(22, 18)
        Me.LabelEx22.StopChangeEvent = True
        Me.LabelEx22.TabIndex = 14
        Me.LabelEx22.TabStop = False
        Me.LabelEx22.Text = "14"
        Me.LabelEx22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LabelEx22.TextIdent = ""
        Me.LabelEx22.TransparentBackground = True
        Me.LabelEx22.UnitNo = -1
        '
        'LabelEx21
        '
        Me.LabelEx21.DataIdent = ""
        Me.LabelEx21.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.LabelEx21.Location = New System.Drawing.Point(227, 122)
        Me.LabelEx21.Name = "LabelEx21"
        Me.LabelEx21.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx21.RefreshWindow = Nothing
        Me.LabelEx21.Size = New System.Drawing.Size(22, 18)
        Me.LabelEx21.StopChangeEvent = True
        Me.LabelEx21.TabIndex = 13
        Me.LabelEx21.TabStop = False
        Me.LabelEx21.Text = "13"
        Me.LabelEx21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LabelEx21.TextIdent = ""
        Me.LabelEx21.TransparentBackground = True
        Me.LabelEx21.UnitNo = -1
        '
        'LabelEx20
        '
        Me.LabelEx20.DataIdent = ""
        Me.LabelEx20.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.LabelEx20.Location = New System.Drawing.Point(186, 122)
        Me.LabelEx20.Name = "LabelEx20"
        Me.LabelEx20.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx20.RefreshWindow = Nothing
        Me.LabelEx20.Size = New System.Drawing.Size(22, 18)
        Me.LabelEx20.StopChangeEvent = True
        Me.LabelEx20.TabIndex = 12
        Me.LabelEx20.TabStop = False
        Me.LabelEx20.Text = "12"
        Me.LabelEx20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LabelEx20.TextIdent = ""
        Me.LabelEx20.TransparentBackground = True
        Me.LabelEx20.UnitNo = -1
        '
        'LabelEx19
        '
        Me.LabelEx19.DataIdent = ""
        Me.LabelEx19.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.LabelEx19.Location = New System.Drawing.Point(145, 122)
        Me.LabelEx19.Name = "LabelEx19"
        Me.LabelEx19.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx19.RefreshWindow = Nothing
        Me.LabelEx19.Size = New System.Drawing.Size(22, 18)
        Me.LabelEx19.StopChangeEvent = True
        Me.LabelEx19.TabIndex = 11
        Me.LabelEx19.TabStop = False
        Me.LabelEx19.Text = "11"
        Me.LabelEx19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LabelEx19.TextIdent = ""
        Me.LabelEx19.TransparentBackground = True
        Me.LabelEx19.UnitNo = -1
        '
        'LabelEx18
        '
        Me.LabelEx18.DataIdent = ""
        Me.LabelEx18.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.LabelEx18.Location = New System.Drawing.Point(104, 122)
        Me.LabelEx18.Name = "LabelEx18"
        Me.LabelEx18.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx18.RefreshWindow = Nothing
        Me.LabelEx18.Size = New System.Drawing.Size(22, 18)
        Me.LabelEx18.StopChangeEvent = True
        Me.LabelEx18.TabIndex = 10
        Me.LabelEx18.TabStop = False
        Me.LabelEx18.Text = "10"
        Me.LabelEx18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LabelEx18.TextIdent = ""
        Me.LabelEx18.TransparentBackground = True
        Me.LabelEx18.UnitNo = -1
        '
        'LabelEx17
        '
        Me.LabelEx17.DataIdent = ""
        Me.LabelEx17.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.LabelEx17.Location = New System.Drawing.Point(62, 122)
        Me.LabelEx17.Name = "LabelEx17"
        Me.LabelEx17.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx17.RefreshWindow = Nothing
        Me.LabelEx17.Size = New System.Drawing.Size(22, 18)
        Me.LabelEx17.StopChangeEvent = True
        Me.LabelEx17.TabIndex = 9
        Me.LabelEx17.TabStop = False
        Me.LabelEx17.Text = "9"
        Me.LabelEx17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LabelEx17.TextIdent = ""
        Me.LabelEx17.TransparentBackground = True
        Me.LabelEx17.UnitNo = -1
        '
        'LabelEx16
        '
        Me.LabelEx16.DataIdent = ""
        Me.LabelEx16.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.LabelEx16.Location = New System.Drawing.Point(22, 122)
        Me.LabelEx16.Name = "LabelEx16"
        Me.LabelEx16.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx16.RefreshWindow = Nothing
        Me.LabelEx16.Size = New System.Drawing.Size(22, 18)
        Me.LabelEx16.StopChangeEvent = True
        Me.LabelEx16.TabIndex = 8
        Me.LabelEx16.TabStop = False
        Me.LabelEx16.Text = "8"
        Me.LabelEx16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LabelEx16.TextIdent = ""
        Me.LabelEx16.TransparentBackground = True
        Me.LabelEx16.UnitNo = -1
        '
        'LabelEx15
        '
        Me.LabelEx15.DataIdent = ""
        Me.LabelEx15.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.LabelEx15.Location = New System.Drawing.Point(308, 20)
        Me.LabelEx15.Name = "LabelEx15"
        Me.LabelEx15.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx15.RefreshWindow = Nothing
        Me.LabelEx15.Size = New System.Drawing.Size(22, 18)
        Me.LabelEx15.StopChangeEvent = True
        Me.LabelEx15.TabIndex = 7
        Me.LabelEx15.TabStop = False
        Me.LabelEx15.Text = "7"
        Me.LabelEx15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LabelEx15.TextIdent = ""
        Me.LabelEx15.TransparentBackground = True
        Me.LabelEx15.UnitNo = -1
        '
        'LabelEx14
        '
        Me.LabelEx14.DataIdent = ""
        Me.LabelEx14.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.LabelEx14.Location = New System.Drawing.Point(268, 20)
        Me.LabelEx14.Name = "LabelEx14"
        Me.LabelEx14.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx14.RefreshWindow = Nothing
        Me.LabelEx14.Size = New System.Drawing.Size(22, 18)
        Me.LabelEx14.StopChangeEvent = True
        Me.LabelEx14.TabIndex = 6
        Me.LabelEx14.TabStop = False
        Me.LabelEx14.Text = "6"
        Me.LabelEx14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LabelEx14.TextIdent = ""
        Me.LabelEx14.TransparentBackground = True
        Me.LabelEx14.UnitNo = -1
        '
        'LabelEx13
        '
        Me.LabelEx13.DataIdent = ""
        Me.LabelEx13.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.LabelEx13.Location = New System.Drawing.Point(227, 20)
        Me.LabelEx13.Name = "LabelEx13"
        Me.LabelEx13.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx13.RefreshWindow = Nothing
        Me.LabelEx13.Size = New System.Drawing.Size(22, 18)
        Me.LabelEx13.StopChangeEvent = True
        Me.LabelEx13.TabIndex = 5
        Me.LabelEx13.TabStop = False
        Me.LabelEx13.Text = "5"
        Me.LabelEx13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LabelEx13.TextIdent = ""
        Me.LabelEx13.TransparentBackground = True
        Me.LabelEx13.UnitNo = -1
        '
        'LabelEx12
        '
        Me.LabelEx12.DataIdent = ""
        Me.LabelEx12.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.LabelEx12.Location = New System.Drawing.Point(186, 20)
        Me.LabelEx12.Name = "LabelEx12"
        Me.LabelEx12.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx12.RefreshWindow = Nothing
        Me.LabelEx12.Size = New System.Drawing.Size(22, 18)
        Me.LabelEx12.StopChangeEvent = True
        Me.LabelEx12.TabIndex = 4
        Me.LabelEx12.TabStop = False
        Me.LabelEx12.Text = "4"
        Me.LabelEx12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LabelEx12.TextIdent = ""
        Me.LabelEx12.TransparentBackground = True
        Me.LabelEx12.UnitNo = -1
        '
        'LabelEx11
        '
        Me.LabelEx11.DataIdent = ""
        Me.LabelEx11.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.LabelEx11.Location = New System.Drawing.Point(145, 20)
        Me.LabelEx11.Name = "LabelEx11"
        Me.LabelEx11.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx11.RefreshWindow = Nothing
        Me.LabelEx11.Size = New System.Drawing.Size(22, 18)
        Me.LabelEx11.StopChangeEvent = True
        Me.LabelEx11.TabIndex = 3
        Me.LabelEx11.TabStop = False
        Me.LabelEx11.Text = "3"
        Me.LabelEx11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LabelEx11.TextIdent = ""
        Me.LabelEx11.TransparentBackground = True
        Me.LabelEx11.UnitNo = -1
        '
        'LabelEx10
        '
        Me.LabelEx10.DataIdent = ""
        Me.LabelEx10.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.LabelEx10.Location = New System.Drawing.Point(104, 20)
        Me.LabelEx10.Name = "LabelEx10"
        Me.LabelEx10.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx10.RefreshWindow = Nothing
        Me.LabelEx10.Size = New System.Drawing.Size(22, 18)
        Me.LabelEx10.StopChangeEvent = True
        Me.LabelEx10.TabIndex = 2
        Me.LabelEx10.TabStop = False
        Me.LabelEx10.Text = "2"
        Me.LabelEx10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LabelEx10.TextIdent = ""
        Me.LabelEx10.TransparentBackground = True
        Me.LabelEx10.UnitNo = -1
        '
        'LabelEx9
        '
        Me.LabelEx9.DataIdent = ""
        Me.LabelEx9.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.LabelEx9.Location = New System.Drawing.Point(62, 20)
        Me.LabelEx9.Name = "LabelEx9"
        Me.LabelEx9.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx9.RefreshWindow = Nothing
        Me.LabelEx9.Size = New System.Drawing.Size(22, 18)
        Me.LabelEx9.StopChangeEvent = True
        Me.LabelEx9.TabIndex = 1
        Me.LabelEx9.TabStop = False
        Me.LabelEx9.Text = "1"
        Me.LabelEx9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LabelEx9.TextIdent = ""
        Me.LabelEx9.TransparentBackground = True
        Me.LabelEx9.UnitNo = -1
        '
        'LabelEx8
        '
        Me.LabelEx8.DataIdent = ""
        Me.LabelEx8.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.LabelEx8.Location = New System.Drawing.Point(22, 20)
        Me.LabelEx8.Name = "LabelEx8"
        Me.LabelEx8.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx8.RefreshWindow = Nothing
        Me.LabelEx8.Size = New System.Drawing.Size(22, 18)
        Me.LabelEx8.StopChangeEvent = True
        Me.LabelEx8.TabIndex = 0
        Me.LabelEx8.TabStop = False
        Me.LabelEx8.Text = "0"
        Me.LabelEx8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LabelEx8.TextIdent = ""
        Me.LabelEx8.TransparentBackground = True
        Me.LabelEx8.UnitNo = -1
        '
        'pnlInput
        '
        Me.pnlInput.Controls.Add(Me.ipnlDsa1)
        Me.pnlInput.Controls.Add(Me.ipnlStep1)
        Me.pnlInput.Controls.Add(Me.ipnlDI7)
        Me.pnlInput.Controls.Add(Me.ipnlDI1)
        Me.pnlInput.Controls.Add(Me.ipnlDI6)
        Me.pnlInput.Controls.Add(Me.ipnlDI3)
        Me.pnlInput.Controls.Add(Me.ipnlDI5)
        Me.pnlInput.Controls.Add(Me.ipnlDI2)
        Me.pnlInput.Controls.Add(Me.ipnlDI4)
        Me.pnlInput.Controls.Add(Me.ipnlDI0)
        Me.pnlInput.Controls.Add(Me.ipnlDsa)
        Me.pnlInput.Controls.Add(Me.ipnlStep)
        Me.pnlInput.Controls.Add(Me.LabelEx1)
        Me.pnlInput.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlInput.FrameWidth = 2
        Me.pnlInput.Location = New System.Drawing.Point(37, 14)
        Me.pnlInput.Name = "pnlInput"
        Me.pnlInput.Size = New System.Drawing.Size(406, 97)
        Me.pnlInput.TextIdent = ""
        Me.pnlInput.TitleColor = System.Drawing.Color.Black
        Me.pnlInput.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlInput.TitleText = "InputStatus"
        Me.pnlInput.TransparentBackground = False
        '
        'ipnlDsa1
        '
        Me.ipnlDsa1.BackColor = System.Drawing.Color.White
        Me.ipnlDsa1.BorderColor = System.Drawing.Color.Black
        Me.ipnlDsa1.Controls.Add(Me.lblDsa1)
        Me.ipnlDsa1.ImageDrawMode = FZ_CustomControl.DrawMode.FillPlus
        Me.ipnlDsa1.Location = New System.Drawing.Point(100, 62)
        Me.ipnlDsa1.Name = "ipnlDsa1"
        Me.ipnlDsa1.PanelImage = Nothing
        Me.ipnlDsa1.Size = New System.Drawing.Size(55, 23)
        Me.ipnlDsa1.TransparentBackground = False
        '
        'lblDsa1
        '
        Me.lblDsa1.DataIdent = ""
        Me.lblDsa1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblDsa1.Location = New System.Drawing.Point(4, 3)
        Me.lblDsa1.Name = "lblDsa1"
        Me.lblDsa1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDsa1.RefreshWindow = Nothing
        Me.lblDsa1.Size = New System.Drawing.Size(50, 18)
        Me.lblDsa1.StopChangeEvent = True
        Me.lblDsa1.TabIndex = 12
        Me.lblDsa1.Text = "DSA1"
        Me.lblDsa1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblDsa1.TextIdent = ""
        Me.lblDsa1.TransparentBackground = True
        Me.lblDsa1.UnitNo = -1
        '
        'ipnlStep1
        '
        Me.ipnlStep1.BackColor = System.Drawing.Color.White
        Me.ipnlStep1.BorderColor = System.Drawing.Color.Black
        Me.ipnlStep1.Controls.Add(Me.lblStep1)
        Me.ipnlStep1.ImageDrawMode = FZ_CustomControl.DrawMode.FillPlus
        Me.ipnlStep1.Location = New System.Drawing.Point(24, 62)
        Me.ipnlStep1.Name = "ipnlStep1"
        Me.ipnlStep1.PanelImage = Nothing
        Me.ipnlStep1.Size = New System.Drawing.Size(55, 23)
        Me.ipnlStep1.TransparentBackground = False
        '
        'lblStep1
        '
        Me.lblStep1.DataIdent = ""
        Me.lblStep1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblStep1.Location = New System.Drawing.Point(4, 3)
        Me.lblStep1.Name = "lblStep1"
        Me.lblStep1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblStep1.RefreshWindow = Nothing
        Me.lblStep1.Size = New System.Drawing.Size(50, 18)
        Me.lblStep1.StopChangeEvent = True
        Me.lblStep1.TabIndex = 0
        Me.lblStep1.Text = "STEP1"
        Me.lblStep1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStep1.TextIdent = ""
        Me.lblStep1.TransparentBackground = True
        Me.lblStep1.UnitNo = -1
        '
        'ipnlDI7
        '
        Me.ipnlDI7.BackColor = System.Drawing.Color.White
        Me.ipnlDI7.BorderColor = System.Drawing.Color.Black
        Me.ipnlDI7.Controls.Add(Me.lblDI7)
        Me.ipnlDI7.ImageDrawMode = FZ_CustomControl.DrawMode.FillPlus
        Me.ipnlDI7.Location = New System.Drawing.Point(360, 31)
        Me.ipnlDI7.Name = "ipnlDI7"
        Me.ipnlDI7.PanelImage = Nothing
        Me.ipnlDI7.Size = New System.Drawing.Size(17, 23)
        Me.ipnlDI7.TransparentBackground = False
        '
        'lblDI7
        '
        Me.lblDI7.DataIdent = ""
        Me.lblDI7.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblDI7.Location = New System.Drawing.Point(1, 3)
        Me.lblDI7.Name = "lblDI7"
        Me.lblDI7.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDI7.RefreshWindow = Nothing
        Me.lblDI7.Size = New System.Drawing.Size(15, 18)
        Me.lblDI7.StopChangeEvent = True
        Me.lblDI7.TabIndex = 23
        Me.lblDI7.Text = "7"
        Me.lblDI7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblDI7.TextIdent = ""
        Me.lblDI7.TransparentBackground = True
        Me.lblDI7.UnitNo = -1
        '
        'ipnlDI1
        '
        Me.ipnlDI1.BackColor = System.Drawing.Color.White
        Me.ipnlDI1.BorderColor = System.Drawing.Color.Black
        Me.ipnlDI1.Controls.Add(Me.lblDI1)
        Me.ipnlDI1.ImageDrawMode = FZ_CustomControl.DrawMode.FillPlus
        Me.ipnlDI1.Location = New System.Drawing.Point(252, 31)
        Me.ipnlDI1.Name = "ipnlDI1"
        Me.ipnlDI1.PanelImage = Nothing
        Me.ipnlDI1.Size = New System.Drawing.Size(17, 23)
        Me.ipnlDI1.TransparentBackground = False
        '
        'lblDI1
        '
        Me.lblDI1.DataIdent = ""
        Me.lblDI1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblDI1.Location = New System.Drawing.Point(1, 3)
        Me.lblDI1.Name = "lblDI1"
        Me.lblDI1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDI1.RefreshWindow = Nothing
        Me.lblDI1.Size = New System.Drawing.Size(15, 18)
        Me.lblDI1.StopChangeEvent = True
        Me.lblDI1.TabIndex = 18
        Me.lblDI1.Text = "1"
        Me.lblDI1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblDI1.TextIdent = ""
        Me.lblDI1.TransparentBackground = True
        Me.lblDI1.UnitNo = -1
        '
        'ipnlDI6
        '
        Me.ipnlDI6.BackColor = System.Drawing.Color.White
        Me.ipnlDI6.BorderColor = System.Drawing.Color.Black
        Me.ipnlDI6.Controls.Add(Me.lblDI6)
        Me.ipnlDI6.ImageDrawMode = FZ_CustomControl.DrawMode.FillPlus
        Me.ipnlDI6.Location = New System.Drawing.Point(343, 31)
        Me.ipnlDI6.Name = "ipnlDI6"
        Me.ipnlDI6.PanelImage = Nothing
        Me.ipnlDI6.Size = New System.Drawing.Size(17, 23)
        Me.ipnlDI6.TransparentBackground = False
        '
        'lblDI6
        '
        Me.lblDI6.DataIdent = ""
        Me.lblDI6.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblDI6.Location = New System.Drawing.Point(1, 3)
        Me.lblDI6.Name = "lblDI6"
        Me.lblDI6.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDI6.RefreshWindow = Nothing
        Me.lblDI6.Size = New System.Drawing.Size(15, 18)
        Me.lblDI6.StopChangeEvent = True
        Me.lblDI6.TabIndex = 22
        Me.lblDI6.Text = "6"
        Me.lblDI6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblDI6.TextIdent = ""
        Me.lblDI6.TransparentBackground = True
        Me.lblDI6.UnitNo = -1
        '
        'ipnlDI3
        '
        Me.ipnlDI3.BackColor = System.Drawing.Color.White
        Me.ipnlDI3.BorderColor = System.Drawing.Color.Black
        Me.ipnlDI3.Controls.Add(Me.lblDI3)
        Me.ipnlDI3.ImageDrawMode = FZ_CustomControl.DrawMode.FillPlus
        Me.ipnlDI3.Location = New System.Drawing.Point(286, 31)
        Me.ipnlDI3.Name = "ipnlDI3"
        Me.ipnlDI3.PanelImage = Nothing
        Me.ipnlDI3.Size = New System.Drawing.Size(17, 23)
        Me.ipnlDI3.TransparentBackground = False
        '
        'lblDI3
        '
        Me.lblDI3.DataIdent = ""
        Me.lblDI3.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblDI3.Location = New System.Drawing.Point(1, 3)
        Me.lblDI3.Name = "lblDI3"
        Me.lblDI3.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDI3.RefreshWindow = Nothing
        Me.lblDI3.Size = New System.Drawing.Size(15, 18)
        Me.lblDI3.StopChangeEvent = True
        Me.lblDI3.TabIndex = 19
        Me.lblDI3.Text = "3"
        Me.lblDI3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblDI3.TextIdent = ""
        Me.lblDI3.TransparentBackground = True
        Me.lblDI3.UnitNo = -1
        '
        'ipnlDI5
        '
        Me.ipnlDI5.BackColor = System.Drawing.Color.White
        Me.ipnlDI5.BorderColor = System.Drawing.Color.Black
        Me.ipnlDI5.Controls.Add(Me.lblDI5)
        Me.ipnlDI5.ImageDrawMode = FZ_CustomControl.DrawMode.FillPlus
        Me.ipnlDI5.Location = New System.Drawing.Point(326, 31)
        Me.ipnlDI5.Name = "ipnlDI5"
        Me.ipnlDI5.PanelImage = Nothing
        Me.ipnlDI5.Size = New System.Drawing.Size(17, 23)
        Me.ipnlDI5.TransparentBackground = False
        '
        'lblDI5
        '
        Me.lblDI5.DataIdent = ""
        Me.lblDI5.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblDI5.Location = New System.Drawing.Point(1, 3)
        Me.lblDI5.Name = "lblDI5"
        Me.lblDI5.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDI5.RefreshWindow = Nothing
        Me.lblDI5.Size = New System.Drawing.Size(15, 18)
        Me.lblDI5.StopChangeEvent = True
        Me.lblDI5.TabIndex = 21
        Me.lblDI5.Text = "5"
        Me.lblDI5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblDI5.TextIdent = ""
        Me.lblDI5.TransparentBackground = True
        Me.lblDI5.UnitNo = -1
        '
        'ipnlDI2
        '
        Me.ipnlDI2.BackColor = System.Drawing.Color.White
        Me.ipnlDI2.BorderColor = System.Drawing.Color.Black
        Me.ipnlDI2.Controls.Add(Me.lblDI2)
        Me.ipnlDI2.ImageDrawMode = FZ_CustomControl.DrawMode.FillPlus
        Me.ipnlDI2.Location = New System.Drawing.Point(269, 31)
        Me.ipnlDI2.Name = "ipnlDI2"
        Me.ipnlDI2.PanelImage = Nothing
        Me.ipnlDI2.Size = New System.Drawing.Size(17, 23)
        Me.ipnlDI2.TransparentBackground = False
        '
        'lblDI2
        '
        Me.lblDI2.DataIdent = ""
        Me.lblDI2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblDI2.Location = New System.Drawing.Point(1, 3)
        Me.lblDI2.Name = "lblDI2"
        Me.lblDI2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDI2.RefreshWindow = Nothing
        Me.lblDI2.Size = New System.Drawing.Size(15, 18)
        Me.lblDI2.StopChangeEvent = True
        Me.lblDI2.TabIndex = 18
        Me.lblDI2.Text = "2"
        Me.lblDI2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblDI2.TextIdent = ""
        Me.lblDI2.TransparentBackground = True
        Me.lblDI2.UnitNo = -1
        '
        'ipnlDI4
        '
        Me.ipnlDI4.BackColor = System.Drawing.Color.White
        Me.ipnlDI4.BorderColor = System.Drawing.Color.Black
        Me.ipnlDI4.Controls.Add(Me.lblDI4)
        Me.ipnlDI4.ImageDrawMode = FZ_CustomControl.DrawMode.FillPlus
        Me.ipnlDI4.Location = New System.Drawing.Point(309, 31)
        Me.ipnlDI4.Name = "ipnlDI4"
        Me.ipnlDI4.PanelImage = Nothing
        Me.ipnlDI4.Size = New System.Drawing.Size(17, 23)
        Me.ipnlDI4.TransparentBackground = False
        '
        'lblDI4
        '
        Me.lblDI4.DataIdent = ""
        Me.lblDI4.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblDI4.Location = New System.Drawing.Point(1, 3)
        Me.lblDI4.Name = "lblDI4"
        Me.lblDI4.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDI4.RefreshWindow = Nothing
        Me.lblDI4.Size = New System.Drawing.Size(15, 18)
        Me.lblDI4.StopChangeEvent = True
        Me.lblDI4.TabIndex = 20
        Me.lblDI4.Text = "4"
        Me.lblDI4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblDI4.TextIdent = ""
        Me.lblDI4.TransparentBackground = True
        Me.lblDI4.UnitNo = -1
        '
        'ipnlDI0
        '
        Me.ipnlDI0.BackColor = System.Drawing.Color.White
        Me.ipnlDI0.BorderColor = System.Drawing.Color.Black
        Me.ipnlDI0.Controls.Add(Me.lblDI0)
        Me.ipnlDI0.ImageDrawMode = FZ_CustomControl.DrawMode.FillPlus
        Me.ipnlDI0.Location = New System.Drawing.Point(235, 31)
        Me.ipnlDI0.Name = "ipnlDI0"
        Me.ipnlDI0.PanelImage = Nothing
        Me.ipnlDI0.Size = New System.Drawing.Size(17, 23)
        Me.ipnlDI0.TransparentBackground = False
        '
        'lblDI0
        '
        Me.lblDI0.DataIdent = ""
        Me.lblDI0.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblDI0.Location = New System.Drawing.Point(1, 3)
        Me.lblDI0.Name = "lblDI0"
        Me.lblDI0.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDI0.RefreshWindow = Nothing
        Me.lblDI0.Size = New System.Drawing.Size(15, 18)
        Me.lblDI0.StopChangeEvent = True
        Me.lblDI0.TabIndex = 18
        Me.lblDI0.Text = "0"
        Me.lblDI0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblDI0.TextIdent = ""
        Me.lblDI0.TransparentBackground = True
        Me.lblDI0.UnitNo = -1
        '
        'ipnlDsa
        '
        Me.ipnlDsa.BackColor = System.Drawing.Color.White
        Me.ipnlDsa.BorderColor = System.Drawing.Color.Black
        Me.ipnlDsa.Controls.Add(Me.lblDsa)
        Me.ipnlDsa.ImageDrawMode = FZ_CustomControl.DrawMode.FillPlus
        Me.ipnlDsa.Location = New System.Drawing.Point(100, 31)
        Me.ipnlDsa.Name = "ipnlDsa"
        Me.ipnlDsa.PanelImage = Nothing
        Me.ipnlDsa.Size = New System.Drawing.Size(55, 23)
        Me.ipnlDsa.TransparentBackground = False
        '
        'lblDsa
        '
        Me.lblDsa.DataIdent = ""
        Me.lblDsa.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblDsa.Location = New System.Drawing.Point(4, 3)
        Me.lblDsa.Name = "lblDsa"
        Me.lblDsa.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDsa.RefreshWindow = Nothing
        Me.lblDsa.Size = New System.Drawing.Size(50, 18)
        Me.lblDsa.StopChangeEvent = True
        Me.lblDsa.TabIndex = 12
        Me.lblDsa.Text = "DSA0"
        Me.lblDsa.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblDsa.TextIdent = ""
        Me.lblDsa.TransparentBackground = True
        Me.lblDsa.UnitNo = -1
        '
        'ipnlStep
        '
        Me.ipnlStep.BackColor = System.Drawing.Color.White
        Me.ipnlStep.BorderColor = System.Drawing.Color.Black
        Me.ipnlStep.Controls.Add(Me.lblStep)
        Me.ipnlStep.ImageDrawMode = FZ_CustomControl.DrawMode.FillPlus
        Me.ipnlStep.Location = New System.Drawing.Point(24, 31)
        Me.ipnlStep.Name = "ipnlStep"
        Me.ipnlStep.PanelImage = Nothing
        Me.ipnlStep.Size = New System.Drawing.Size(55, 23)
        Me.ipnlStep.TransparentBackground = False
        '
        'lblStep
        '
        Me.lblStep.DataIdent = ""
        Me.lblStep.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblStep.Location = New System.Drawing.Point(4, 3)
        Me.lblStep.Name = "lblStep"
        Me.lblStep.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblStep.RefreshWindow = Nothing
        Me.lblStep.Size = New System.Drawing.Size(50, 18)
        Me.lblStep.StopChangeEvent = True
        Me.lblStep.TabIndex = 0
        Me.lblStep.Text = "STEP0"
        Me.lblStep.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblStep.TextIdent = ""
        Me.lblStep.TransparentBackground = True
        Me.lblStep.UnitNo = -1
        '
        'LabelEx1
        '
        Me.LabelEx1.DataIdent = ""
        Me.LabelEx1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.LabelEx1.Location = New System.Drawing.Point(203, 33)
        Me.LabelEx1.Name = "LabelEx1"
        Me.LabelEx1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.LabelEx1.RefreshWindow = Nothing
        Me.LabelEx1.Size = New System.Drawing.Size(19, 19)
        Me.LabelEx1.StopChangeEvent = True
        Me.LabelEx1.TabIndex = 0
        Me.LabelEx1.TabStop = False
        Me.LabelEx1.Text = "DI"
        Me.LabelEx1.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.LabelEx1.TextIdent = ""
        Me.LabelEx1.TransparentBackground = True
        Me.LabelEx1.UnitNo = -1
        '
        'btnTabSwitch
        '
        Me.btnTabSwitch.ButtonImageDisabled = CType(resources.GetObject("btnTabSwitch.ButtonImageDisabled"), System.Drawing.Image)
        Me.btnTabSwitch.ButtonImageOFF = CType(resources.GetObject("btnTabSwitch.ButtonImageOFF"), System.Drawing.Image)
        Me.btnTabSwitch.ButtonImageON = CType(resources.GetObject("btnTabSwitch.ButtonImageON"), System.Drawing.Image)
        Me.btnTabSwitch.ButtonWidth = 120
        Me.btnTabSwitch.Location = New System.Drawing.Point(14, 20)
        Me.btnTabSwitch.Name = "btnTabSwitch"
        Me.btnTabSwitch.Size = New System.Drawing.Size(488, 40)
        Me.btnTabSwitch.TabControl = Nothing
        Me.btnTabSwitch.TabIndex = 1
        '
        'btnHelp
        '
        Me.btnHelp.BorderColor = System.Drawing.Color.Empty
        Me.btnHelp.ButtonStyle = FZ_CustomControl.ButtonStyle.Latch
        Me.btnHelp.DataIdent = ""
        Me.btnHelp.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnHelp.DropDownMenu = Nothing
        Me.btnHelp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnHelp.Icon = Nothing
        Me.btnHelp.IconDisabled = Nothing
        Me.btnHelp.ImageDisabled = CType(resources.GetObject("btnHelp.ImageDisabled"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledOFF = CType(resources.GetObject("btnHelp.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledON = CType(resources.GetObject("btnHelp.ImageEnabledON"), System.Drawing.Image)
        Me.btnHelp.Location = New System.Drawing.Point(18, 548)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.RefreshWindow = Nothing
        Me.btnHelp.Size = New System.Drawing.Size(80, 40)
        Me.btnHelp.StopChangeEvent = True
        Me.btnHelp.TabIndex = 35
        Me.btnHelp.Text = "Help"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHelp.TextIdent = ""
        Me.btnHelp.TransparentBackground = False
        Me.btnHelp.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.Latch
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
        Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(318, 548)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 33
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.Latch
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(412, 548)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 34
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'lstButtonImage
        '
        Me.lstButtonImage.ImageSize = New System.Drawing.Size(40, 40)
        Me.lstButtonImage.Images.Clear()
        Me.lstButtonImage.Images.Add(CType(resources.GetObject("resource"), System.Drawing.Image))
        Me.lstButtonImage.Images.Add(CType(resources.GetObject("resource1"), System.Drawing.Image))
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'ParallelForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(521, 604)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnTabSwitch)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.tabParallel)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ParallelForm"
        Me.Text = "Parallel"
        Me.tabParallel.ResumeLayout(False)
        Me.tabSetting.ResumeLayout(False)
        Me.pnlOneshot.ResumeLayout(False)
        Me.tabMonitor.ResumeLayout(False)
        Me.pnlOutput.ResumeLayout(False)
        Me.pnlDO.ResumeLayout(False)
        Me.pnlInput.ResumeLayout(False)
        Me.ipnlDsa1.ResumeLayout(False)
        Me.ipnlStep1.ResumeLayout(False)
        Me.ipnlDI7.ResumeLayout(False)
        Me.ipnlDI1.ResumeLayout(False)
        Me.ipnlDI6.ResumeLayout(False)
        Me.ipnlDI3.ResumeLayout(False)
        Me.ipnlDI5.ResumeLayout(False)
        Me.ipnlDI2.ResumeLayout(False)
        Me.ipnlDI4.ResumeLayout(False)
        Me.ipnlDI0.ResumeLayout(False)
        Me.ipnlDsa.ResumeLayout(False)
        Me.ipnlStep.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
