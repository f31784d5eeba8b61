<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EthernetFormTCP
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'Form はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EthernetFormTCP))
        Me.pnlInput = New FZ_CustomControl.GroupPanel
        Me.numPortNumber = New FZ_CustomControl.NumericBox
        Me.lblPortNumber = New FZ_CustomControl.LabelEx
        Me.lblTypeASCII = New FZ_CustomControl.LabelEx
        Me.lblModeNormal = New FZ_CustomControl.LabelEx
        Me.lblInputType = New FZ_CustomControl.LabelEx
        Me.lblMode = New FZ_CustomControl.LabelEx
        Me.pnlTCPIP = New FZ_CustomControl.GroupPanel
        Me.lblDHCPIPAddress = New FZ_CustomControl.LabelEx
        Me.numServer4 = New FZ_CustomControl.NumericBox
        Me.numServer3 = New FZ_CustomControl.NumericBox
        Me.numServer2 = New FZ_CustomControl.NumericBox
        Me.numServer1 = New FZ_CustomControl.NumericBox
        Me.numGateway4 = New FZ_CustomControl.NumericBox
        Me.numGateway3 = New FZ_CustomControl.NumericBox
        Me.numGateway2 = New FZ_CustomControl.NumericBox
        Me.numGateway1 = New FZ_CustomControl.NumericBox
        Me.numMask4 = New FZ_CustomControl.NumericBox
        Me.numMask3 = New FZ_CustomControl.NumericBox
        Me.numMask2 = New FZ_CustomControl.NumericBox
        Me.numMask1 = New FZ_CustomControl.NumericBox
        Me.numIP4 = New FZ_CustomControl.NumericBox
        Me.numIP3 = New FZ_CustomControl.NumericBox
        Me.numIP2 = New FZ_CustomControl.NumericBox
        Me.numIP1 = New FZ_CustomControl.NumericBox
        Me.lblDNSServer = New FZ_CustomControl.LabelEx
        Me.lblGateway = New FZ_CustomControl.LabelEx
        Me.lblSubnetMask = New FZ_CustomControl.LabelEx
        Me.lblIPAddress = New FZ_CustomControl.LabelEx
        Me.rdoFollowIP = New System.Windows.Forms.RadioButton
        Me.rdoIPAuto = New System.Windows.Forms.RadioButton
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnHelp = New FZ_CustomControl.ImageButton
        Me.pnlInput.SuspendLayout()
        Me.pnlTCPIP.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlInput
        '
        Me.pnlInput.Controls.Add(Me.numPortNumber)
        Me.pnlInput.Controls.Add(Me.lblPortNumber)
        Me.pnlInput.Controls.Add(Me.lblTypeASCII)
        Me.pnlInput.Controls.Add(Me.lblModeNormal)
        Me.pnlInput.Controls.Add(Me.lblInputType)
        Me.pnlInput.Controls.Add(Me.lblMode)
        Me.pnlInput.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlInput.FrameWidth = 2
        Me.pnlInput.Location = New System.Drawing.Point(20, 260)
        Me.pnlInput.Name = "pnlInput"
        Me.pnlInput.Size = New System.Drawing.Size(600, 160)
        Me.pnlInput.TextIdent = ""
        Me.pnlInput.TitleColor = System.Drawing.Color.Black
        Me.pnlInput.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlInput.TitleText = "Input"
        Me.pnlInput.TransparentBackground = False
        '
        'numPortNumber
        '
        Me.numPortNumber.DataIdent = ""
        Me.numPortNumber.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.numPortNumber.DecimalDigits = 0
        Me.numPortNumber.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numPortNumber.Location = New System.Drawing.Point(220, 90)
        Me.numPortNumber.MaxValue = 65535
        Me.numPortNumber.Measurement = 9600
        Me.numPortNumber.MinValue = 0
        Me.numPortNumber.Name = "numPortNumber"
        Me.numPortNumber.RefreshWindow = Nothing
        Me.numPortNumber.Size = New System.Drawing.Size(120, 20)
        Me.numPortNumber.StopChangeEvent = True
        Me.numPortNumber.TabIndex = 5
        Me.numPortNumber.TextIdent = ""
        Me.numPortNumber.TransparentBackground = False
        Me.numPortNumber.UnitNo = -1
        Me.numPortNumber.Value = 9600
        '
        'lblPortNumber
        '
        Me.lblPortNumber.DataIdent = ""
        Me.lblPortNumber.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblPortNumber.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblPortNumber.Location = New System.Drawing.Point(22, 90)
        Me.lblPortNumber.Name = "lblPortNumber"
        Me.lblPortNumber.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblPortNumber.RefreshWindow = Nothing
        Me.lblPortNumber.Size = New System.Drawing.Size(180, 20)
        Me.lblPortNumber.StopChangeEvent = True
        Me.lblPortNumber.TabIndex = 4
        Me.lblPortNumber.Text = "PortNumber"
        Me.lblPortNumber.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblPortNumber.TextIdent = ""
        Me.lblPortNumber.TransparentBackground = True
        Me.lblPortNumber.UnitNo = -1
        '
        'lblTypeASCII
        '
        Me.lblTypeASCII.DataIdent = ""
        Me.lblTypeASCII.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblTypeASCII.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblTypeASCII.Location = New System.Drawing.Point(220, 59)
        Me.lblTypeASCII.Name = "lblTypeASCII"
        Me.lblTypeASCII.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblTypeASCII.RefreshWindow = Nothing
        Me.lblTypeASCII.Size = New System.Drawing.Size(200, 20)
        Me.lblTypeASCII.StopChangeEvent = True
        Me.lblTypeASCII.TabIndex = 3
        Me.lblTypeASCII.Text = "TypeASCII"
        Me.lblTypeASCII.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTypeASCII.TextIdent = ""
        Me.lblTypeASCII.TransparentBackground = True
        Me.lblTypeASCII.UnitNo = -1
        '
        'lblModeNormal
        '
        Me.lblModeNormal.DataIdent = ""
        Me.lblModeNormal.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblModeNormal.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblModeNormal.Location = New System.Drawing.Point(220, 29)
        Me.lblModeNormal.Name = "lblModeNormal"
        Me.lblModeNormal.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblModeNormal.RefreshWindow = Nothing
        Me.lblModeNormal.Size = New System.Drawing.Size(200, 20)
        Me.lblModeNormal.StopChangeEvent = True
        Me.lblModeNormal.TabIndex = 2
        Me.lblModeNormal.Text = "ModeNormal"
        Me.lblModeNormal.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblModeNormal.TextIdent = ""
        Me.lblModeNormal.TransparentBackground = True
        Me.lblModeNormal.UnitNo = -1
        '
        'lblInputType
        '
        Me.lblInputType.DataIdent = ""
        Me.lblInputType.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblInputType.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblInputType.Location = New System.Drawing.Point(22, 59)
        Me.lblInputType.Name = "lblInputType"
        Me.lblInputType.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblInputType.RefreshWindow = Nothing
        Me.lblInputType.Size = New System.Drawing.Size(100, 20)
        Me.lblInputType.StopChangeEvent = True
        Me.lblInputType.TabIndex = 1
        Me.lblInputType.Text = "InputType"
        Me.lblInputType.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblInputType.TextIdent = ""
        Me.lblInputType.TransparentBackground = True
        Me.lblInputType.UnitNo = -1
        '
        'lblMode
        '
        Me.lblMode.DataIdent = ""
        Me.lblMode.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblMode.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblMode.Location = New System.Drawing.Point(22, 29)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMode.RefreshWindow = Nothing
        Me.lblMode.Size = New System.Drawing.Size(100, 20)
        Me.lblMode.StopChangeEvent = True
        Me.lblMode.TabIndex = 0
        Me.lblMode.Text = "Mode"
        Me.lblMode.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMode.TextIdent = ""
        Me.lblMode.TransparentBackground = True
        Me.lblMode.UnitNo = -1
        '
        'pnlTCPIP
        '
        Me.pnlTCPIP.Controls.Add(Me.lblDHCPIPAddress)
        Me.pnlTCPIP.Controls.Add(Me.numServer4)
        Me.pnlTCPIP.Controls.Add(Me.numServer3)
        Me.pnlTCPIP.Controls.Add(Me.numServer2)
        Me.pnlTCPIP.Controls.Add(Me.numServer1)
        Me.pnlTCPIP.Controls.Add(Me.numGateway4)
        Me.pnlTCPIP.Controls.Add(Me.numGateway3)
        Me.pnlTCPIP.Controls.Add(Me.numGateway2)
        Me.pnlTCPIP.Controls.Add(Me.numGateway1)
        Me.pnlTCPIP.Controls.Add(Me.numMask4)
        Me.pnlTCPIP.Controls.Add(Me.numMask3)
        Me.pnlTCPIP.Controls.Add(Me.numMask2)
        Me.pnlTCPIP.Controls.Add(Me.numMask1)
        Me.pnlTCPIP.Controls.Add(Me.numIP4)
        Me.pnlTCPIP.Controls.Add(Me.numIP3)
        Me.pnlTCPIP.Controls.Add(Me.numIP2)
        Me.pnlTCPIP.Controls.Add(Me.numIP1)
        Me.pnlTCPIP.Controls.Add(Me.lblDNSServer)
        Me.pnlTCPIP.Controls.Add(Me.lblGateway)
        Me.pnlTCPIP.Controls.Add(Me.lblSubnetMask)
        Me.pnlTCPIP.Controls.Add(Me.lblIPAddress)
        Me.pnlTCPIP.Controls.Add(Me.rdoFollowIP)
        Me.pnlTCPIP.Controls.Add(Me.rdoIPAuto)
        Me.pnlTCPIP.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlTCPIP.FrameWidth = 2
        Me.pnlTCPIP.Location = New System.Drawing.Point(20, 10)
        Me.pnlTCPIP.Name = "pnlTCPIP"
        Me.pnlTCPIP.Size = New System.Drawing.Size(600, 240)
        Me.pnlTCPIP.TextIdent = ""
        Me.pnlTCPIP.TitleColor = System.Drawing.Color.Black
        Me.pnlTCPIP.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlTCPIP.TitleText = "TCPIP"
        Me.pnlTCPIP.TransparentBackground = False
        '
        'lblDHCPIPAddress
        '
        Me.lblDHCPIPAddress.DataIdent = ""
        Me.lblDHCPIPAddress.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblDHCPIPAddress.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblDHCPIPAddress.Location = New System.Drawing.Point(400, 30)
        Me.lblDHCPIPAddress.Name = "lblDHCPIPAddress"
        Me.lblDHCPIPAddress.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDHCPIPAddress.RefreshWindow = Nothing
        Me.lblDHCPIPAddress.Size = New System.Drawing.Size(180, 20)
        Me.lblDHCPIPAddress.StopChangeEvent = True
        Me.lblDHCPIPAddress.TabIndex = 25
        Me.lblDHCPIPAddress.Text = "0.0.0.1"
        Me.lblDHCPIPAddress.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDHCPIPAddress.TextIdent = ""
        Me.lblDHCPIPAddress.TransparentBackground = True
        Me.lblDHCPIPAddress.UnitNo = -1
        '
        'numServer4
        '
        Me.numServer4.DataIdent = ""
        Me.numServer4.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.numServer4.DecimalDigits = 0
        Me.numServer4.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numServer4.Location = New System.Drawing.Point(490, 200)
        Me.numServer4.MaxValue = 255
        Me.numServer4.Measurement = 1
        Me.numServer4.MinValue = 0
        Me.numServer4.Name = "numServer4"
        Me.numServer4.RefreshWindow = Nothing
        Me.numServer4.Size = New System.Drawing.Size(85, 20)
        Me.numServer4.StopChangeEvent = True
        Me.numServer4.TabIndex = 23
        Me.numServer4.TextIdent = ""
        Me.numServer4.TransparentBackground = False
        Me.numServer4.UnitNo = -1
        Me.numServer4.Value = 1
        '
        'numServer3
        '
        Me.numServer3.DataIdent = ""
        Me.numServer3.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.numServer3.DecimalDigits = 0
        Me.numServer3.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numServer3.Location = New System.Drawing.Point(400, 200)
        Me.numServer3.MaxValue = 255
        Me.numServer3.Measurement = 5
        Me.numServer3.MinValue = 0
        Me.numServer3.Name = "numServer3"
        Me.numServer3.RefreshWindow = Nothing
        Me.numServer3.Size = New System.Drawing.Size(85, 20)
        Me.numServer3.StopChangeEvent = True
        Me.numServer3.TabIndex = 22
        Me.numServer3.TextIdent = ""
        Me.numServer3.TransparentBackground = False
        Me.numServer3.UnitNo = -1
        Me.numServer3.Value = 5
        '
        'numServer2
        '
        Me.numServer2.DataIdent = ""
        Me.numServer2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.numServer2.DecimalDigits = 0
        Me.numServer2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numServer2.Location = New System.Drawing.Point(310, 200)
        Me.numServer2.MaxValue = 255
        Me.numServer2.Measurement = 5
        Me.numServer2.MinValue = 0
        Me.numServer2.Name = "numServer2"
        Me.numServer2.RefreshWindow = Nothing
        Me.numServer2.Size = New System.Drawing.Size(85, 20)
        Me.numServer2.StopChangeEvent = True
        Me.numServer2.TabIndex = 21
        Me.numServer2.TextIdent = ""
        Me.numServer2.TransparentBackground = False
        Me.numServer2.UnitNo = -1
        Me.numServer2.Value = 5
        '
        'numServer1
        '
        Me.numServer1.DataIdent = ""
        Me.numServer1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.numServer1.DecimalDigits = 0
        Me.numServer1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numServer1.Location = New System.Drawing.Point(220, 200)
        Me.numServer1.MaxValue = 223
        Me.numServer1.Measurement = 10
        Me.numServer1.MinValue = 1
        Me.numServer1.Name = "numServer1"
        Me.numServer1.RefreshWindow = Nothing
        Me.numServer1.Size = New System.Drawing.Size(85, 20)
        Me.numServer1.StopChangeEvent = True
        Me.numServer1.TabIndex = 20
        Me.numServer1.TextIdent = ""
        Me.numServer1.TransparentBackground = False
        Me.numServer1.UnitNo = -1
        Me.numServer1.Value = 10
        '
        'numGateway4
        '
        Me.numGateway4.DataIdent = ""
        Me.numGateway4.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.numGateway4.DecimalDigits = 0
        Me.numGateway4.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numGateway4.Location = New System.Drawing.Point(490, 150)
        Me.numGateway4.MaxValue = 255
        Me.numGateway4.Measurement = 1
        Me.numGateway4.MinValue = 0
        Me.numGateway4.Name = "numGateway4"
        Me.numGateway4.RefreshWindow = Nothing
        Me.numGateway4.Size = New System.Drawing.Size(85, 20)
        Me.numGateway4.StopChangeEvent = True
        Me.numGateway4.TabIndex = 19
        Me.numGateway4.TextIdent = ""
        Me.numGateway4.TransparentBackground = False
        Me.numGateway4.UnitNo = -1
        Me.numGateway4.Value = 1
        '
        'numGateway3
        '
        Me.numGateway3.DataIdent = ""
        Me.numGateway3.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.numGateway3.DecimalDigits = 0
        Me.numGateway3.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numGateway3.Location = New System.Drawing.Point(400, 150)
        Me.numGateway3.MaxValue = 255
        Me.numGateway3.Measurement = 100
        Me.numGateway3.MinValue = 0
        Me.numGateway3.Name = "numGateway3"
        Me.numGateway3.RefreshWindow = Nothing
        Me.numGateway3.Size = New System.Drawing.Size(85, 20)
        Me.numGateway3.StopChangeEvent = True
        Me.numGateway3.TabIndex = 18
        Me.numGateway3.TextIdent = ""
        Me.numGateway3.TransparentBackground = False
        Me.numGateway3.UnitNo = -1
        Me.numGateway3.Value = 100
        '
        'numGateway2
        '
        Me.numGateway2.DataIdent = ""
        Me.numGateway2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.numGateway2.DecimalDigits = 0
        Me.numGateway2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numGateway2.Location = New System.Drawing.Point(310, 150)
        Me.numGateway2.MaxValue = 255
        Me.numGateway2.Measurement = 168
        Me.numGateway2.MinValue = 0
        Me.numGateway2.Name = "numGateway2"
        Me.numGateway2.RefreshWindow = Nothing
        Me.numGateway2.Size = New System.Drawing.Size(85, 20)
        Me.numGateway2.StopChangeEvent = True
        Me.numGateway2.TabIndex = 17
        Me.numGateway2.TextIdent = ""
        Me.numGateway2.TransparentBackground = False
        Me.numGateway2.UnitNo = -1
        Me.numGateway2.Value = 168
        '
        'numGateway1
        '
        Me.numGateway1.DataIdent = ""
        Me.numGateway1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.numGateway1.DecimalDigits = 0
        Me.numGateway1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numGateway1.Location = New System.Drawing.Point(220, 150)
        Me.numGateway1.MaxValue = 223
        Me.numGateway1.Measurement = 192
        Me.numGateway1.MinValue = 1
        Me.numGateway1.Name = "numGateway1"
        Me.numGateway1.RefreshWindow = Nothing
        Me.numGateway1.Size = New System.Drawing.Size(85, 20)
        Me.numGateway1.StopChangeEvent = True
        Me.numGateway1.TabIndex = 16
        Me.numGateway1.TextIdent = ""
        Me.numGateway1.TransparentBackground = False
        Me.numGateway1.UnitNo = -1
        Me.numGateway1.Value = 192
        '
        'numMask4
        '
        Me.numMask4.DataIdent = ""
        Me.numMask4.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.numMask4.DecimalDigits = 0
        Me.numMask4.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numMask4.Location = New System.Drawing.Point(490, 120)
        Me.numMask4.MaxValue = 255
        Me.numMask4.Measurement = 0
        Me.numMask4.MinValue = 0
        Me.numMask4.Name = "numMask4"
        Me.numMask4.RefreshWindow = Nothing
        Me.numMask4.Size = New System.Drawing.Size(85, 20)
        Me.numMask4.StopChangeEvent = True
        Me.numMask4.TabIndex = 15
        Me.numMask4.TextIdent = ""
        Me.numMask4.TransparentBackground = False
        Me.numMask4.UnitNo = -1
        Me.numMask4.Value = 0
        '
        'numMask3
        '
        Me.numMask3.DataIdent = ""
        Me.numMask3.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.numMask3.DecimalDigits = 0
        Me.numMask3.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numMask3.Location = New System.Drawing.Point(400, 120)
        Me.numMask3.MaxValue = 255
        Me.numMask3.Measurement = 255
        Me.numMask3.MinValue = 0
        Me.numMask3.Name = "numMask3"
        Me.numMask3.RefreshWindow = Nothing
        Me.numMask3.Size = New System.Drawing.Size(85, 20)
        Me.numMask3.StopChangeEvent = True
        Me.numMask3.TabIndex = 14
        Me.numMask3.TextIdent = ""
        Me.numMask3.TransparentBackground = False
        Me.numMask3.UnitNo = -1
        Me.numMask3.Value = 255
        '
        'numMask2
        '
        Me.numMask2.DataIdent = ""
        Me.numMask2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.numMask2.DecimalDigits = 0
        Me.numMask2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numMask2.Location = New System.Drawing.Point(310, 120)
        Me.numMask2.MaxValue = 255
        Me.numMask2.Measurement = 255
        Me.numMask2.MinValue = 0
        Me.numMask2.Name = "numMask2"
        Me.numMask2.RefreshWindow = Nothing
        Me.numMask2.Size = New System.Drawing.Size(85, 20)
        Me.numMask2.StopChangeEvent = True
        Me.numMask2.TabIndex = 13
        Me.numMask2.TextIdent = ""
        Me.numMask2.TransparentBackground = False
        Me.numMask2.UnitNo = -1
        Me.numMask2.Value = 255
        '
        'numMask1
        '
        Me.numMask1.DataIdent = ""
        Me.numMask1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.numMask1.DecimalDigits = 0
        Me.numMask1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numMask1.Location = New System.Drawing.Point(220, 120)
        Me.numMask1.MaxValue = 255
        Me.numMask1.Measurement = 255
        Me.numMask1.MinValue = 0
        Me.numMask1.Name = "numMask1"
        Me.numMask1.RefreshWindow = Nothing
        Me.numMask1.Size = New System.Drawing.Size(85, 20)
        Me.numMask1.StopChangeEvent = True
        Me.numMask1.TabIndex = 12
        Me.numMask1.TextIdent = ""
        Me.numMask1.TransparentBackground = False
        Me.numMask1.UnitNo = -1
        Me.numMask1.Value = 255
        '
        'numIP4
        '
        Me.numIP4.DataIdent = ""
        Me.numIP4.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.numIP4.DecimalDigits = 0
        Me.numIP4.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numIP4.Location = New System.Drawing.Point(490, 90)
        Me.numIP4.MaxValue = 255
        Me.numIP4.Measurement = 100
        Me.numIP4.MinValue = 0
        Me.numIP4.Name = "numIP4"
        Me.numIP4.RefreshWindow = Nothing
        Me.numIP4.Size = New System.Drawing.Size(85, 20)
        Me.numIP4.StopChangeEvent = True
        Me.numIP4.TabIndex = 11
        Me.numIP4.TextIdent = ""
        Me.numIP4.TransparentBackground = False
        Me.numIP4.UnitNo = -1
        Me.numIP4.Value = 100
        '
        'numIP3
        '
        Me.numIP3.DataIdent = ""
        Me.numIP3.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.numIP3.DecimalDigits = 0
        Me.numIP3.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numIP3.Location = New System.Drawing.Point(400, 90)
        Me.numIP3.MaxValue = 255
        Me.numIP3.Measurement = 100
        Me.numIP3.MinValue = 0
        Me.numIP3.Name = "numIP3"
        Me.numIP3.RefreshWindow = Nothing
        Me.numIP3.Size = New System.Drawing.Size(85, 20)
        Me.numIP3.StopChangeEvent = True
        Me.numIP3.TabIndex = 10
        Me.numIP3.TextIdent = ""
        Me.numIP3.TransparentBackground = False
        Me.numIP3.UnitNo = -1
        Me.numIP3.Value = 100
        '
        'numIP2
        '
        Me.numIP2.DataIdent = ""
        Me.numIP2.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.numIP2.DecimalDigits = 0
        Me.numIP2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numIP2.Location = New System.Drawing.Point(310, 90)
        Me.numIP2.MaxValue = 255
        Me.numIP2.Measurement = 168
        Me.numIP2.MinValue = 0
        Me.numIP2.Name = "numIP2"
        Me.numIP2.RefreshWindow = Nothing
        Me.numIP2.Size = New System.Drawing.Size(85, 20)
        Me.numIP2.StopChangeEvent = True
        Me.numIP2.TabIndex = 9
        Me.numIP2.TextIdent = ""
        Me.numIP2.TransparentBackground = False
        Me.numIP2.UnitNo = -1
        Me.numIP2.Value = 168
        '
        'numIP1
        '
        Me.numIP1.DataIdent = ""
        Me.numIP1.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.numIP1.DecimalDigits = 0
        Me.numIP1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numIP1.Location = New System.Drawing.Point(220, 90)
        Me.numIP1.MaxValue = 223
        Me.numIP1.Measurement = 192
        Me.numIP1.MinValue = 1
        Me.numIP1.Name = "numIP1"
        Me.numIP1.RefreshWindow = Nothing
        Me.numIP1.Size = New System.Drawing.Size(85, 20)
        Me.numIP1.StopChangeEvent = True
        Me.numIP1.TabIndex = 8
        Me.numIP1.TextIdent = ""
        Me.numIP1.TransparentBackground = False
        Me.numIP1.UnitNo = -1
        Me.numIP1.Value = 192
        '
        'lblDNSServer
        '
        Me.lblDNSServer.DataIdent = ""
        Me.lblDNSServer.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblDNSServer.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblDNSServer.Location = New System.Drawing.Point(22, 200)
        Me.lblDNSServer.Name = "lblDNSServer"
        Me.lblDNSServer.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDNSServer.RefreshWindow = Nothing
        Me.lblDNSServer.Size = New System.Drawing.Size(160, 20)
        Me.lblDNSServer.StopChangeEvent = True
        Me.lblDNSServer.TabIndex = 7
        Me.lblDNSServer.Text = "DNSServer"
        Me.lblDNSServer.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDNSServer.TextIdent = ""
        Me.lblDNSServer.TransparentBackground = True
        Me.lblDNSServer.UnitNo = -1
        '
        'lblGateway
        '
        Me.lblGateway.DataIdent = ""
        Me.lblGateway.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblGateway.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblGateway.Location = New System.Drawing.Point(40, 150)
        Me.lblGateway.Name = "lblGateway"
        Me.lblGateway.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblGateway.RefreshWindow = Nothing
        Me.lblGateway.Size = New System.Drawing.Size(160, 20)
        Me.lblGateway.StopChangeEvent = True
        Me.lblGateway.TabIndex = 4
        Me.lblGateway.Text = "DefaultGateway"
        Me.lblGateway.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblGateway.TextIdent = ""
        Me.lblGateway.TransparentBackground = True
        Me.lblGateway.UnitNo = -1
        '
        'lblSubnetMask
        '
        Me.lblSubnetMask.DataIdent = ""
        Me.lblSubnetMask.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblSubnetMask.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblSubnetMask.Location = New System.Drawing.Point(40, 120)
        Me.lblSubnetMask.Name = "lblSubnetMask"
        Me.lblSubnetMask.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblSubnetMask.RefreshWindow = Nothing
        Me.lblSubnetMask.Size = New System.Drawing.Size(160, 20)
        Me.lblSubnetMask.StopChangeEvent = True
        Me.lblSubnetMask.TabIndex = 3
        Me.lblSubnetMask.Text = "SubnetMask"
        Me.lblSubnetMask.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblSubnetMask.TextIdent = ""
        Me.lblSubnetMask.TransparentBackground = True
        Me.lblSubnetMask.UnitNo = -1
        '
        'lblIPAddress
        '
        Me.lblIPAddress.DataIdent = ""
        Me.lblIPAddress.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.lblIPAddress.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblIPAddress.Location = New System.Drawing.Point(40, 90)
        Me.lblIPAddress.Name = "lblIPAddress"
        Me.lblIPAddress.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblIPAddress.RefreshWindow = Nothing
        Me.lblIPAddress.Size = New System.Drawing.Size(160, 20)
        Me.lblIPAddress.StopChangeEvent = True
        Me.lblIPAddress.TabIndex = 2
        Me.lblIPAddress.Text = "IPAddress"
        Me.lblIPAddress.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblIPAddress.TextIdent = ""
        Me.lblIPAddress.TransparentBackground = True
        Me.lblIPAddress.UnitNo = -1
        '
        'rdoFollowIP
        '
        Me.rdoFollowIP.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoFollowIP.Location = New System.Drawing.Point(20, 60)
        Me.rdoFollowIP.Name = "rdoFollowIP"
        Me.rdoFollowIP.Size = New System.Drawing.Size(300, 20)
        Me.rdoFollowIP.TabIndex = 1
        Me.rdoFollowIP.TabStop = False
        Me.rdoFollowIP.Text = "UseFollowingIP"
        '
        'rdoIPAuto
        '
        Me.rdoIPAuto.Checked = True
        Me.rdoIPAuto.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.rdoIPAuto.Location = New System.Drawing.Point(20, 30)
        Me.rdoIPAuto.Name = "rdoIPAuto"
        Me.rdoIPAuto.Size = New System.Drawing.Size(300, 20)
        Me.rdoIPAuto.TabIndex = 0
        Me.rdoIPAuto.Text = "Obtain an IP address automatically"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = CType(0, FZ_CustomControl.ButtonStyle)
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
        Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(440, 440)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = CType(0, FZ_CustomControl.ButtonStyle)
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(540, 440)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.BorderColor = System.Drawing.Color.Empty
        Me.btnHelp.ButtonStyle = CType(0, FZ_CustomControl.ButtonStyle)
        Me.btnHelp.DataIdent = ""
        Me.btnHelp.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnHelp.DropDownMenu = Nothing
        Me.btnHelp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnHelp.Icon = Nothing
        Me.btnHelp.IconDisabled = Nothing
        Me.btnHelp.ImageDisabled = CType(resources.GetObject("btnHelp.ImageDisabled"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledOFF = CType(resources.GetObject("btnHelp.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledON = CType(resources.GetObject("btnHelp.ImageEnabledON"), System.Drawing.Image)
        Me.btnHelp.Location = New System.Drawing.Point(20, 440)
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
        'EthernetFormTCP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(638, 495)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.pnlTCPIP)
        Me.Controls.Add(Me.pnlInput)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EthernetForm"
        Me.Text = "EthernetForm"
        Me.pnlInput.ResumeLayout(False)
        Me.pnlTCPIP.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlInput As FZ_CustomControl.GroupPanel
    Friend WithEvents pnlTCPIP As FZ_CustomControl.GroupPanel
    Friend WithEvents lblModeNormal As FZ_CustomControl.LabelEx
    Friend WithEvents lblInputType As FZ_CustomControl.LabelEx
    Friend WithEvents lblMode As FZ_CustomControl.LabelEx
    Friend WithEvents numPortNumber As FZ_CustomControl.NumericBox
    Friend WithEvents lblPortNumber As FZ_CustomControl.LabelEx
    Friend WithEvents lblTypeASCII As FZ_CustomControl.LabelEx
    Friend WithEvents lblGateway As FZ_CustomControl.LabelEx
    Friend WithEvents lblSubnetMask As FZ_CustomControl.LabelEx
    Friend WithEvents lblIPAddress As FZ_CustomControl.LabelEx
    Friend WithEvents rdoFollowIP As System.Windows.Forms.RadioButton
    Friend WithEvents rdoIPAuto As System.Windows.Forms.RadioButton
    Friend WithEvents numMask4 As FZ_CustomControl.NumericBox
    Friend WithEvents numMask3 As FZ_CustomControl.NumericBox
    Friend WithEvents numMask2 As FZ_CustomControl.NumericBox
    Friend WithEvents numMask1 As FZ_CustomControl.NumericBox
    Friend WithEvents numIP4 As FZ_CustomControl.NumericBox
    Friend WithEvents numIP3 As FZ_CustomControl.NumericBox
    Friend WithEvents numIP2 As FZ_CustomControl.NumericBox
    Friend WithEvents numIP1 As FZ_CustomControl.NumericBox
    Friend WithEvents lblDNSServer As FZ_CustomControl.LabelEx
    Friend WithEvents numServer4 As FZ_CustomControl.NumericBox
    Friend WithEvents numServer3 As FZ_CustomControl.NumericBox
    Friend WithEvents numServer2 As FZ_CustomControl.NumericBox
    Friend WithEvents numServer1 As FZ_CustomControl.NumericBox
    Friend WithEvents numGateway4 As FZ_CustomControl.NumericBox
    Friend WithEvents numGateway3 As FZ_CustomControl.NumericBox
    Friend WithEvents numGateway2 As FZ_CustomControl.NumericBox
    Friend WithEvents numGateway1 As FZ_CustomControl.NumericBox
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnHelp As FZ_CustomControl.ImageButton
    Friend WithEvents lblDHCPIPAddress As FZ_CustomControl.LabelEx
End Class
