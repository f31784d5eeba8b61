<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SerialPLCLinkMForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'フォームは dispose をオーバーライドしてコンポーネントのリストをクリーンアップします。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SerialPLCLinkMForm))
        Me.btnTabSwitch = New FZ_CustomControl.TabSwitchButtons
        Me.cmbFlowControl = New System.Windows.Forms.ComboBox
        Me.cmbStopbit = New System.Windows.Forms.ComboBox
        Me.cmbParity = New System.Windows.Forms.ComboBox
        Me.cmbLength = New System.Windows.Forms.ComboBox
        Me.cmbBPS = New System.Windows.Forms.ComboBox
        Me.cmbType = New System.Windows.Forms.ComboBox
        Me.numTimeout = New FZ_CustomControl.NumericBox
        Me.tabPLCLink = New System.Windows.Forms.TabPage
        Me.lblOutputControl = New FZ_CustomControl.LabelEx
        Me.cmbOutputControl = New FZ_CustomControl.ComboBoxEx
        Me.valPLCLincTimeout = New FZ_CustomControl.ValueSetControl
        Me.lblRetry = New FZ_CustomControl.LabelEx
        Me.numAreaDataOutAddress = New FZ_CustomControl.NumericBox
        Me.numAreaResponseAddress = New FZ_CustomControl.NumericBox
        Me.numAreaOpeAddress = New FZ_CustomControl.NumericBox
        Me.cmbAreaDataOutType = New FZ_CustomControl.ComboBoxEx
        Me.cmbAreaResponseType = New FZ_CustomControl.ComboBoxEx
        Me.cmbAreaOpeType = New FZ_CustomControl.ComboBoxEx
        Me.lblAreaDataOutAddress = New FZ_CustomControl.LabelEx
        Me.lblAreaDataOutType = New FZ_CustomControl.LabelEx
        Me.lblAreaResponseAddress = New FZ_CustomControl.LabelEx
        Me.lblAreaResponseType = New FZ_CustomControl.LabelEx
        Me.lblAreaOpeAddress = New FZ_CustomControl.LabelEx
        Me.lblAreaOpeType = New FZ_CustomControl.LabelEx
        Me.lblAreaDataOut = New FZ_CustomControl.LabelEx
        Me.lblAreaResponse = New FZ_CustomControl.LabelEx
        Me.lblAreaOpe = New FZ_CustomControl.LabelEx
        Me.lblTimeout = New FZ_CustomControl.LabelEx
        Me.tabSetting = New System.Windows.Forms.TabPage
        Me.lblFlowControl = New FZ_CustomControl.LabelEx
        Me.lblStopbit = New FZ_CustomControl.LabelEx
        Me.lblParity = New FZ_CustomControl.LabelEx
        Me.lblLength = New FZ_CustomControl.LabelEx
        Me.lblBPS = New FZ_CustomControl.LabelEx
        Me.lblType = New FZ_CustomControl.LabelEx
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnHelp = New FZ_CustomControl.ImageButton
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.tabSerial = New System.Windows.Forms.TabControl
        Me.tabPLCLink.SuspendLayout()
        Me.tabSetting.SuspendLayout()
        Me.tabSerial.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnTabSwitch
        '
        Me.btnTabSwitch.ButtonImageDisabled = CType(resources.GetObject("btnTabSwitch.ButtonImageDisabled"), System.Drawing.Image)
        Me.btnTabSwitch.ButtonImageOFF = CType(resources.GetObject("btnTabSwitch.ButtonImageOFF"), System.Drawing.Image)
        Me.btnTabSwitch.ButtonImageON = CType(resources.GetObject("btnTabSwitch.ButtonImageON"), System.Drawing.Image)
        Me.btnTabSwitch.ButtonWidth = 120
        Me.btnTabSwitch.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnTabSwitch.Location = New System.Drawing.Point(18, 22)
        Me.btnTabSwitch.Name = "btnTabSwitch"
        Me.btnTabSwitch.Size = New System.Drawing.Size(477, 40)
        Me.btnTabSwitch.TabControl = Nothing
        Me.btnTabSwitch.TabIndex = 8
        '
        'cmbFlowControl
        '
        Me.cmbFlowControl.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbFlowControl.Location = New System.Drawing.Point(272, 233)
        Me.cmbFlowControl.Name = "cmbFlowControl"
        Me.cmbFlowControl.Size = New System.Drawing.Size(120, 20)
        Me.cmbFlowControl.TabIndex = 17
        '
        'cmbStopbit
        '
        Me.cmbStopbit.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbStopbit.Location = New System.Drawing.Point(272, 192)
        Me.cmbStopbit.Name = "cmbStopbit"
        Me.cmbStopbit.Size = New System.Drawing.Size(120, 20)
        Me.cmbStopbit.TabIndex = 16
        '
        'cmbParity
        '
        Me.cmbParity.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbParity.Location = New System.Drawing.Point(272, 151)
        Me.cmbParity.Name = "cmbParity"
        Me.cmbParity.Size = New System.Drawing.Size(120, 20)
        Me.cmbParity.TabIndex = 15
        '
        'cmbLength
        '
        Me.cmbLength.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbLength.Location = New System.Drawing.Point(272, 110)
        Me.cmbLength.Name = "cmbLength"
        Me.cmbLength.Size = New System.Drawing.Size(120, 20)
        Me.cmbLength.TabIndex = 14
        '
        'cmbBPS
        '
        Me.cmbBPS.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbBPS.Location = New System.Drawing.Point(272, 69)
        Me.cmbBPS.Name = "cmbBPS"
        Me.cmbBPS.Size = New System.Drawing.Size(120, 20)
        Me.cmbBPS.TabIndex = 13
        '
        'cmbType
        '
        Me.cmbType.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.cmbType.Location = New System.Drawing.Point(272, 28)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(120, 20)
        Me.cmbType.TabIndex = 12
        '
        'numTimeout
        '
        Me.numTimeout.DataIdent = ""
        Me.numTimeout.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
        Me.numTimeout.DecimalDigits = 0
        Me.numTimeout.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numTimeout.Location = New System.Drawing.Point(272, 315)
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
        'tabPLCLink
        '
        Me.tabPLCLink.Controls.Add(Me.lblOutputControl)
        Me.tabPLCLink.Controls.Add(Me.cmbOutputControl)
        Me.tabPLCLink.Controls.Add(Me.valPLCLincTimeout)
        Me.tabPLCLink.Controls.Add(Me.lblRetry)
        Me.tabPLCLink.Controls.Add(Me.numAreaDataOutAddress)
        Me.tabPLCLink.Controls.Add(Me.numAreaResponseAddress)
        Me.tabPLCLink.Controls.Add(Me.numAreaOpeAddress)
        Me.tabPLCLink.Controls.Add(Me.cmbAreaDataOutType)
        Me.tabPLCLink.Controls.Add(Me.cmbAreaResponseType)
        Me.tabPLCLink.Controls.Add(Me.cmbAreaOpeType)
        Me.tabPLCLink.Controls.Add(Me.lblAreaDataOutAddress)
        Me.tabPLCLink.Controls.Add(Me.lblAreaDataOutType)
        Me.tabPLCLink.Controls.Add(Me.lblAreaResponseAddress)
        Me.tabPLCLink.Controls.Add(Me.lblAreaResponseType)
        Me.tabPLCLink.Controls.Add(Me.lblAreaOpeAddress)
        Me.tabPLCLink.Controls.Add(Me.lblAreaOpeType)
        Me.tabPLCLink.Controls.Add(Me.lblAreaDataOut)
        Me.tabPLCLink.Controls.Add(Me.lblAreaResponse)
        Me.tabPLCLink.Controls.Add(Me.lblAreaOpe)
        Me.tabPLCLink.Location = New System.Drawing.Point(4, 22)
        Me.tabPLCLink.Name = "tabPLCLink"
        Me.tabPLCLink.Size = New System.Drawing.Size(469, 444)
        Me.tabPLCLink.Text = "PLCLink"
        '
        'lblOutputControl
        '
        Me.lblOutputControl.DataIdent = ""
        Me.lblOutputControl.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
        Me.lblOutputControl.Location = New System.Drawing.Point(22, 295)
        Me.lblOutputControl.Name = "lblOutputControl"
        Me.lblOutputControl.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblOutputControl.RefreshWindow = Nothing
        Me.lblOutputControl.Size = New System.Drawing.Size(141, 22)
        Me.lblOutputControl.StopChangeEvent = True
        Me.lblOutputControl.TabIndex = 25
        Me.lblOutputControl.Text = "LabelEx1"
        Me.lblOutputControl.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblOutputControl.TextIdent = "PLCLinkOutputControl"
        Me.lblOutputControl.TransparentBackground = True
        Me.lblOutputControl.UnitNo = -1
        '
        'cmbOutputControl
        '
        Me.cmbOutputControl.DataIdent = ""
        Me.cmbOutputControl.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
        Me.cmbOutputControl.Location = New System.Drawing.Point(212, 294)
        Me.cmbOutputControl.Name = "cmbOutputControl"
        Me.cmbOutputControl.RefreshWindow = Nothing
        Me.cmbOutputControl.Size = New System.Drawing.Size(202, 23)
        Me.cmbOutputControl.TabIndex = 24
        Me.cmbOutputControl.UnitNo = -1
        '
        'valPLCLincTimeout
        '
        Me.valPLCLincTimeout.AdjustMode = FZ_CustomControl.ARRAYSTYLE.Z
        Me.valPLCLincTimeout.DataIdent = ""
        Me.valPLCLincTimeout.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
        Me.valPLCLincTimeout.DecimalDigits = 0
        Me.valPLCLincTimeout.Interval = 100
        Me.valPLCLincTimeout.Location = New System.Drawing.Point(212, 323)
        Me.valPLCLincTimeout.MaxValue = 999999
        Me.valPLCLincTimeout.MinValue = 0
        Me.valPLCLincTimeout.Name = "valPLCLincTimeout"
        Me.valPLCLincTimeout.PushChange = 1.0!
        Me.valPLCLincTimeout.PushMargin = 500
        Me.valPLCLincTimeout.RefreshWindow = Nothing
        Me.valPLCLincTimeout.Size = New System.Drawing.Size(202, 25)
        Me.valPLCLincTimeout.StopChangeEvent = True
        Me.valPLCLincTimeout.TabIndex = 17
        Me.valPLCLincTimeout.Text = "ValueSetControl1"
        Me.valPLCLincTimeout.TextIdent = ""
        Me.valPLCLincTimeout.TransparentBackground = True
        Me.valPLCLincTimeout.UnitNo = -1
        Me.valPLCLincTimeout.Value = 10000
        '
        'lblRetry
        '
        Me.lblRetry.DataIdent = ""
        Me.lblRetry.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
        Me.lblRetry.Location = New System.Drawing.Point(22, 326)
        Me.lblRetry.Name = "lblRetry"
        Me.lblRetry.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblRetry.RefreshWindow = Nothing
        Me.lblRetry.Size = New System.Drawing.Size(141, 22)
        Me.lblRetry.StopChangeEvent = True
        Me.lblRetry.TabIndex = 15
        Me.lblRetry.Text = "LabelEx1"
        Me.lblRetry.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblRetry.TextIdent = "PLCLinkRetry"
        Me.lblRetry.TransparentBackground = True
        Me.lblRetry.UnitNo = -1
        '
        'numAreaDataOutAddress
        '
        Me.numAreaDataOutAddress.DataIdent = ""
        Me.numAreaDataOutAddress.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
        Me.numAreaDataOutAddress.DecimalDigits = 0
        Me.numAreaDataOutAddress.Location = New System.Drawing.Point(267, 266)
        Me.numAreaDataOutAddress.MaxValue = 99999
        Me.numAreaDataOutAddress.Measurement = 200
        Me.numAreaDataOutAddress.MinValue = 0
        Me.numAreaDataOutAddress.Name = "numAreaDataOutAddress"
        Me.numAreaDataOutAddress.RefreshWindow = Nothing
        Me.numAreaDataOutAddress.Size = New System.Drawing.Size(148, 20)
        Me.numAreaDataOutAddress.StopChangeEvent = True
        Me.numAreaDataOutAddress.TabIndex = 14
        Me.numAreaDataOutAddress.TextIdent = ""
        Me.numAreaDataOutAddress.TransparentBackground = False
        Me.numAreaDataOutAddress.UnitNo = -1
        Me.numAreaDataOutAddress.Value = 200
        '
        'numAreaResponseAddress
        '
        Me.numAreaResponseAddress.DataIdent = ""
        Me.numAreaResponseAddress.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
        Me.numAreaResponseAddress.DecimalDigits = 0
        Me.numAreaResponseAddress.Location = New System.Drawing.Point(267, 176)
        Me.numAreaResponseAddress.MaxValue = 99999
        Me.numAreaResponseAddress.Measurement = 100
        Me.numAreaResponseAddress.MinValue = 0
        Me.numAreaResponseAddress.Name = "numAreaResponseAddress"
        Me.numAreaResponseAddress.RefreshWindow = Nothing
        Me.numAreaResponseAddress.Size = New System.Drawing.Size(148, 20)
        Me.numAreaResponseAddress.StopChangeEvent = True
        Me.numAreaResponseAddress.TabIndex = 13
        Me.numAreaResponseAddress.TextIdent = ""
        Me.numAreaResponseAddress.TransparentBackground = False
        Me.numAreaResponseAddress.UnitNo = -1
        Me.numAreaResponseAddress.Value = 100
        '
        'numAreaOpeAddress
        '
        Me.numAreaOpeAddress.DataIdent = ""
        Me.numAreaOpeAddress.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
        Me.numAreaOpeAddress.DecimalDigits = 0
        Me.numAreaOpeAddress.Location = New System.Drawing.Point(267, 86)
        Me.numAreaOpeAddress.MaxValue = 99999
        Me.numAreaOpeAddress.Measurement = 0
        Me.numAreaOpeAddress.MinValue = 0
        Me.numAreaOpeAddress.Name = "numAreaOpeAddress"
        Me.numAreaOpeAddress.RefreshWindow = Nothing
        Me.numAreaOpeAddress.Size = New System.Drawing.Size(148, 20)
        Me.numAreaOpeAddress.StopChangeEvent = True
        Me.numAreaOpeAddress.TabIndex = 12
        Me.numAreaOpeAddress.TextIdent = ""
        Me.numAreaOpeAddress.TransparentBackground = False
        Me.numAreaOpeAddress.UnitNo = -1
        Me.numAreaOpeAddress.Value = 0
        '
        'cmbAreaDataOutType
        '
        Me.cmbAreaDataOutType.DataIdent = ""
        Me.cmbAreaDataOutType.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
        Me.cmbAreaDataOutType.Location = New System.Drawing.Point(212, 232)
        Me.cmbAreaDataOutType.Name = "cmbAreaDataOutType"
        Me.cmbAreaDataOutType.RefreshWindow = Nothing
        Me.cmbAreaDataOutType.Size = New System.Drawing.Size(203, 23)
        Me.cmbAreaDataOutType.TabIndex = 11
        Me.cmbAreaDataOutType.UnitNo = -1
        '
        'cmbAreaResponseType
        '
        Me.cmbAreaResponseType.DataIdent = ""
        Me.cmbAreaResponseType.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
        Me.cmbAreaResponseType.Location = New System.Drawing.Point(212, 142)
        Me.cmbAreaResponseType.Name = "cmbAreaResponseType"
        Me.cmbAreaResponseType.RefreshWindow = Nothing
        Me.cmbAreaResponseType.Size = New System.Drawing.Size(203, 23)
        Me.cmbAreaResponseType.TabIndex = 10
        Me.cmbAreaResponseType.UnitNo = -1
        '
        'cmbAreaOpeType
        '
        Me.cmbAreaOpeType.DataIdent = ""
        Me.cmbAreaOpeType.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
        Me.cmbAreaOpeType.Location = New System.Drawing.Point(212, 51)
        Me.cmbAreaOpeType.Name = "cmbAreaOpeType"
        Me.cmbAreaOpeType.RefreshWindow = Nothing
        Me.cmbAreaOpeType.Size = New System.Drawing.Size(203, 23)
        Me.cmbAreaOpeType.TabIndex = 9
        Me.cmbAreaOpeType.UnitNo = -1
        '
        'lblAreaDataOutAddress
        '
        Me.lblAreaDataOutAddress.DataIdent = ""
        Me.lblAreaDataOutAddress.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
        Me.lblAreaDataOutAddress.Location = New System.Drawing.Point(96, 266)
        Me.lblAreaDataOutAddress.Name = "lblAreaDataOutAddress"
        Me.lblAreaDataOutAddress.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAreaDataOutAddress.RefreshWindow = Nothing
        Me.lblAreaDataOutAddress.Size = New System.Drawing.Size(141, 22)
        Me.lblAreaDataOutAddress.StopChangeEvent = True
        Me.lblAreaDataOutAddress.TabIndex = 8
        Me.lblAreaDataOutAddress.Text = "LabelEx1"
        Me.lblAreaDataOutAddress.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAreaDataOutAddress.TextIdent = "PLCLinkAreaAddress"
        Me.lblAreaDataOutAddress.TransparentBackground = True
        Me.lblAreaDataOutAddress.UnitNo = -1
        '
        'lblAreaDataOutType
        '
        Me.lblAreaDataOutType.DataIdent = ""
        Me.lblAreaDataOutType.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
        Me.lblAreaDataOutType.Location = New System.Drawing.Point(96, 232)
        Me.lblAreaDataOutType.Name = "lblAreaDataOutType"
        Me.lblAreaDataOutType.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAreaDataOutType.RefreshWindow = Nothing
        Me.lblAreaDataOutType.Size = New System.Drawing.Size(141, 22)
        Me.lblAreaDataOutType.StopChangeEvent = True
        Me.lblAreaDataOutType.TabIndex = 7
        Me.lblAreaDataOutType.Text = "LabelEx1"
        Me.lblAreaDataOutType.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAreaDataOutType.TextIdent = "PLCLinkAreaType"
        Me.lblAreaDataOutType.TransparentBackground = True
        Me.lblAreaDataOutType.UnitNo = -1
        '
        'lblAreaResponseAddress
        '
        Me.lblAreaResponseAddress.DataIdent = ""
        Me.lblAreaResponseAddress.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
        Me.lblAreaResponseAddress.Location = New System.Drawing.Point(96, 176)
        Me.lblAreaResponseAddress.Name = "lblAreaResponseAddress"
        Me.lblAreaResponseAddress.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAreaResponseAddress.RefreshWindow = Nothing
        Me.lblAreaResponseAddress.Size = New System.Drawing.Size(141, 22)
        Me.lblAreaResponseAddress.StopChangeEvent = True
        Me.lblAreaResponseAddress.TabIndex = 6
        Me.lblAreaResponseAddress.Text = "LabelEx1"
        Me.lblAreaResponseAddress.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAreaResponseAddress.TextIdent = "PLCLinkAreaAddress"
        Me.lblAreaResponseAddress.TransparentBackground = True
        Me.lblAreaResponseAddress.UnitNo = -1
        '
        'lblAreaResponseType
        '
        Me.lblAreaResponseType.DataIdent = ""
        Me.lblAreaResponseType.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
        Me.lblAreaResponseType.Location = New System.Drawing.Point(96, 142)
        Me.lblAreaResponseType.Name = "lblAreaResponseType"
        Me.lblAreaResponseType.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAreaResponseType.RefreshWindow = Nothing
        Me.lblAreaResponseType.Size = New System.Drawing.Size(141, 22)
        Me.lblAreaResponseType.StopChangeEvent = True
        Me.lblAreaResponseType.TabIndex = 5
        Me.lblAreaResponseType.Text = "LabelEx1"
        Me.lblAreaResponseType.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAreaResponseType.TextIdent = "PLCLinkAreaType"
        Me.lblAreaResponseType.TransparentBackground = True
        Me.lblAreaResponseType.UnitNo = -1
        '
        'lblAreaOpeAddress
        '
        Me.lblAreaOpeAddress.DataIdent = ""
        Me.lblAreaOpeAddress.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
        Me.lblAreaOpeAddress.Location = New System.Drawing.Point(96, 86)
        Me.lblAreaOpeAddress.Name = "lblAreaOpeAddress"
        Me.lblAreaOpeAddress.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAreaOpeAddress.RefreshWindow = Nothing
        Me.lblAreaOpeAddress.Size = New System.Drawing.Size(141, 22)
        Me.lblAreaOpeAddress.StopChangeEvent = True
        Me.lblAreaOpeAddress.TabIndex = 4
        Me.lblAreaOpeAddress.Text = "LabelEx1"
        Me.lblAreaOpeAddress.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAreaOpeAddress.TextIdent = "PLCLinkAreaAddress"
        Me.lblAreaOpeAddress.TransparentBackground = True
        Me.lblAreaOpeAddress.UnitNo = -1
        '
        'lblAreaOpeType
        '
        Me.lblAreaOpeType.DataIdent = ""
        Me.lblAreaOpeType.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
        Me.lblAreaOpeType.Location = New System.Drawing.Point(96, 52)
        Me.lblAreaOpeType.Name = "lblAreaOpeType"
        Me.lblAreaOpeType.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAreaOpeType.RefreshWindow = Nothing
        Me.lblAreaOpeType.Size = New System.Drawing.Size(141, 22)
        Me.lblAreaOpeType.StopChangeEvent = True
        Me.lblAreaOpeType.TabIndex = 3
        Me.lblAreaOpeType.Text = "LabelEx1"
        Me.lblAreaOpeType.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAreaOpeType.TextIdent = "PLCLinkAreaType"
        Me.lblAreaOpeType.TransparentBackground = True
        Me.lblAreaOpeType.UnitNo = -1
        '
        'lblAreaDataOut
        '
        Me.lblAreaDataOut.DataIdent = ""
        Me.lblAreaDataOut.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
        Me.lblAreaDataOut.Location = New System.Drawing.Point(22, 204)
        Me.lblAreaDataOut.Name = "lblAreaDataOut"
        Me.lblAreaDataOut.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAreaDataOut.RefreshWindow = Nothing
        Me.lblAreaDataOut.Size = New System.Drawing.Size(141, 22)
        Me.lblAreaDataOut.StopChangeEvent = True
        Me.lblAreaDataOut.TabIndex = 2
        Me.lblAreaDataOut.Text = "LabelEx1"
        Me.lblAreaDataOut.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAreaDataOut.TextIdent = "PLCLinkDataOutArea"
        Me.lblAreaDataOut.TransparentBackground = True
        Me.lblAreaDataOut.UnitNo = -1
        '
        'lblAreaResponse
        '
        Me.lblAreaResponse.DataIdent = ""
        Me.lblAreaResponse.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
        Me.lblAreaResponse.Location = New System.Drawing.Point(22, 114)
        Me.lblAreaResponse.Name = "lblAreaResponse"
        Me.lblAreaResponse.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAreaResponse.RefreshWindow = Nothing
        Me.lblAreaResponse.Size = New System.Drawing.Size(141, 22)
        Me.lblAreaResponse.StopChangeEvent = True
        Me.lblAreaResponse.TabIndex = 1
        Me.lblAreaResponse.Text = "LabelEx1"
        Me.lblAreaResponse.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAreaResponse.TextIdent = "PLCLinkResponseArea"
        Me.lblAreaResponse.TransparentBackground = True
        Me.lblAreaResponse.UnitNo = -1
        '
        'lblAreaOpe
        '
        Me.lblAreaOpe.DataIdent = ""
        Me.lblAreaOpe.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
        Me.lblAreaOpe.Location = New System.Drawing.Point(22, 24)
        Me.lblAreaOpe.Name = "lblAreaOpe"
        Me.lblAreaOpe.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblAreaOpe.RefreshWindow = Nothing
        Me.lblAreaOpe.Size = New System.Drawing.Size(141, 22)
        Me.lblAreaOpe.StopChangeEvent = True
        Me.lblAreaOpe.TabIndex = 0
        Me.lblAreaOpe.Text = "LabelEx1"
        Me.lblAreaOpe.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAreaOpe.TextIdent = "PLCLinkOperationArea"
        Me.lblAreaOpe.TransparentBackground = True
        Me.lblAreaOpe.UnitNo = -1
        '
        'lblTimeout
        '
        Me.lblTimeout.DataIdent = ""
        Me.lblTimeout.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
        Me.lblTimeout.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTimeout.Location = New System.Drawing.Point(62, 317)
        Me.lblTimeout.Name = "lblTimeout"
        Me.lblTimeout.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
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
        'tabSetting
        '
        Me.tabSetting.Controls.Add(Me.cmbFlowControl)
        Me.tabSetting.Controls.Add(Me.cmbStopbit)
        Me.tabSetting.Controls.Add(Me.cmbParity)
        Me.tabSetting.Controls.Add(Me.cmbLength)
        Me.tabSetting.Controls.Add(Me.cmbBPS)
        Me.tabSetting.Controls.Add(Me.cmbType)
        Me.tabSetting.Controls.Add(Me.numTimeout)
        Me.tabSetting.Controls.Add(Me.lblTimeout)
        Me.tabSetting.Controls.Add(Me.lblFlowControl)
        Me.tabSetting.Controls.Add(Me.lblStopbit)
        Me.tabSetting.Controls.Add(Me.lblParity)
        Me.tabSetting.Controls.Add(Me.lblLength)
        Me.tabSetting.Controls.Add(Me.lblBPS)
        Me.tabSetting.Controls.Add(Me.lblType)
        Me.tabSetting.Location = New System.Drawing.Point(4, 22)
        Me.tabSetting.Name = "tabSetting"
        Me.tabSetting.Size = New System.Drawing.Size(469, 444)
        Me.tabSetting.Text = "Setting"
        '
        'lblFlowControl
        '
        Me.lblFlowControl.DataIdent = ""
        Me.lblFlowControl.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
        Me.lblFlowControl.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblFlowControl.Location = New System.Drawing.Point(62, 235)
        Me.lblFlowControl.Name = "lblFlowControl"
        Me.lblFlowControl.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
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
        Me.lblStopbit.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
        Me.lblStopbit.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblStopbit.Location = New System.Drawing.Point(62, 194)
        Me.lblStopbit.Name = "lblStopbit"
        Me.lblStopbit.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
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
        Me.lblParity.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
        Me.lblParity.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblParity.Location = New System.Drawing.Point(62, 153)
        Me.lblParity.Name = "lblParity"
        Me.lblParity.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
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
        Me.lblLength.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
        Me.lblLength.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblLength.Location = New System.Drawing.Point(62, 112)
        Me.lblLength.Name = "lblLength"
        Me.lblLength.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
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
        Me.lblBPS.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
        Me.lblBPS.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblBPS.Location = New System.Drawing.Point(62, 71)
        Me.lblBPS.Name = "lblBPS"
        Me.lblBPS.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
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
        Me.lblType.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
        Me.lblType.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblType.Location = New System.Drawing.Point(62, 30)
        Me.lblType.Name = "lblType"
        Me.lblType.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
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
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.TypeNormal
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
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
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'btnHelp
        '
        Me.btnHelp.BorderColor = System.Drawing.Color.Empty
        Me.btnHelp.ButtonStyle = FZ_CustomControl.ButtonStyle.TypeNormal
        Me.btnHelp.DataIdent = ""
        Me.btnHelp.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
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
        Me.btnHelp.TabIndex = 5
        Me.btnHelp.Text = "Help"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHelp.TextIdent = ""
        Me.btnHelp.TransparentBackground = False
        Me.btnHelp.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.TypeNormal
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.AREA_UNDEFINED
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
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'tabSerial
        '
        Me.tabSerial.Controls.Add(Me.tabSetting)
        Me.tabSerial.Controls.Add(Me.tabPLCLink)
        Me.tabSerial.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.tabSerial.Location = New System.Drawing.Point(18, 37)
        Me.tabSerial.Name = "tabSerial"
        Me.tabSerial.SelectedIndex = 0
        Me.tabSerial.Size = New System.Drawing.Size(477, 470)
        Me.tabSerial.TabIndex = 4
        '
        'SerialPLCLinkMForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(513, 573)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.tabSerial)
        Me.Controls.Add(Me.btnTabSwitch)
        Me.Name = "SerialPLCLinkMForm"
        Me.Text = "SerialPLCLinkMForm"
        Me.tabPLCLink.ResumeLayout(False)
        Me.tabSetting.ResumeLayout(False)
        Me.tabSerial.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnTabSwitch As FZ_CustomControl.TabSwitchButtons
    Friend WithEvents cmbFlowControl As System.Windows.Forms.ComboBox
    Friend WithEvents cmbStopbit As System.Windows.Forms.ComboBox
    Friend WithEvents cmbParity As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLength As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBPS As System.Windows.Forms.ComboBox
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents numTimeout As FZ_CustomControl.NumericBox
    Friend WithEvents tabPLCLink As System.Windows.Forms.TabPage
    Friend WithEvents lblTimeout As FZ_CustomControl.LabelEx
    Friend WithEvents tabSetting As System.Windows.Forms.TabPage
    Friend WithEvents lblFlowControl As FZ_CustomControl.LabelEx
    Friend WithEvents lblStopbit As FZ_CustomControl.LabelEx
    Friend WithEvents lblParity As FZ_CustomControl.LabelEx
    Friend WithEvents lblLength As FZ_CustomControl.LabelEx
    Friend WithEvents lblBPS As FZ_CustomControl.LabelEx
    Friend WithEvents lblType As FZ_CustomControl.LabelEx
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnHelp As FZ_CustomControl.ImageButton
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents tabSerial As System.Windows.Forms.TabControl
    Friend WithEvents lblAreaResponse As FZ_CustomControl.LabelEx
    Friend WithEvents lblAreaOpe As FZ_CustomControl.LabelEx
    Friend WithEvents lblAreaOpeAddress As FZ_CustomControl.LabelEx
    Friend WithEvents lblAreaOpeType As FZ_CustomControl.LabelEx
    Friend WithEvents lblAreaDataOut As FZ_CustomControl.LabelEx
    Friend WithEvents numAreaDataOutAddress As FZ_CustomControl.NumericBox
    Friend WithEvents numAreaResponseAddress As FZ_CustomControl.NumericBox
    Friend WithEvents numAreaOpeAddress As FZ_CustomControl.NumericBox
    Friend WithEvents cmbAreaDataOutType As FZ_CustomControl.ComboBoxEx
    Friend WithEvents cmbAreaResponseType As FZ_CustomControl.ComboBoxEx
    Friend WithEvents cmbAreaOpeType As FZ_CustomControl.ComboBoxEx
    Friend WithEvents lblAreaDataOutAddress As FZ_CustomControl.LabelEx
    Friend WithEvents lblAreaDataOutType As FZ_CustomControl.LabelEx
    Friend WithEvents lblAreaResponseAddress As FZ_CustomControl.LabelEx
    Friend WithEvents lblAreaResponseType As FZ_CustomControl.LabelEx
    Friend WithEvents valPLCLincTimeout As FZ_CustomControl.ValueSetControl
    Friend WithEvents lblRetry As FZ_CustomControl.LabelEx
    Friend WithEvents lblOutputControl As FZ_CustomControl.LabelEx
    Friend WithEvents cmbOutputControl As FZ_CustomControl.ComboBoxEx
End Class
