<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EtherPLCLinkForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlInput As FZ_CustomControl.GroupPanel
    Friend WithEvents numDestination4 As FZ_CustomControl.NumericBox
    Friend WithEvents numDestination3 As FZ_CustomControl.NumericBox
    Friend WithEvents numDestination2 As FZ_CustomControl.NumericBox
    Friend WithEvents numDestination1 As FZ_CustomControl.NumericBox
    Friend WithEvents lblDestination As FZ_CustomControl.LabelEx
    Friend WithEvents numPortNumber As FZ_CustomControl.NumericBox
    Friend WithEvents lblPortNumber As FZ_CustomControl.LabelEx
    Friend WithEvents numServer4 As FZ_CustomControl.NumericBox
    Friend WithEvents numServer3 As FZ_CustomControl.NumericBox
    Friend WithEvents numServer2 As FZ_CustomControl.NumericBox
    Friend WithEvents numServer1 As FZ_CustomControl.NumericBox
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents numGateway4 As FZ_CustomControl.NumericBox
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents numGateway3 As FZ_CustomControl.NumericBox
    Friend WithEvents pnlTCPIP As FZ_CustomControl.GroupPanel
    Friend WithEvents numGateway2 As FZ_CustomControl.NumericBox
    Friend WithEvents numGateway1 As FZ_CustomControl.NumericBox
    Friend WithEvents numMask4 As FZ_CustomControl.NumericBox
    Friend WithEvents numMask3 As FZ_CustomControl.NumericBox
    Friend WithEvents numMask2 As FZ_CustomControl.NumericBox
    Friend WithEvents numMask1 As FZ_CustomControl.NumericBox
    Friend WithEvents numIP4 As FZ_CustomControl.NumericBox
    Friend WithEvents numIP3 As FZ_CustomControl.NumericBox
    Friend WithEvents numIP2 As FZ_CustomControl.NumericBox
    Friend WithEvents numIP1 As FZ_CustomControl.NumericBox
    Friend WithEvents lblDNSServer As FZ_CustomControl.LabelEx
    Friend WithEvents lblGateway As FZ_CustomControl.LabelEx
    Friend WithEvents lblSubnetMask As FZ_CustomControl.LabelEx
    Friend WithEvents lblIPAddress As FZ_CustomControl.LabelEx
    Friend WithEvents rdoFollowIP As System.Windows.Forms.RadioButton
    Friend WithEvents rdoIPAuto As System.Windows.Forms.RadioButton
    Friend WithEvents btnHelp As FZ_CustomControl.ImageButton
    Friend WithEvents tabEtherPLC As System.Windows.Forms.TabControl
    Friend WithEvents tabSetting As System.Windows.Forms.TabPage
    Friend WithEvents tabPLCLink As System.Windows.Forms.TabPage
    Friend WithEvents valPLCLincTimeout As FZ_CustomControl.ValueSetControl
    Friend WithEvents lblRetry As FZ_CustomControl.LabelEx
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
    Friend WithEvents lblAreaOpeAddress As FZ_CustomControl.LabelEx
    Friend WithEvents lblAreaOpeType As FZ_CustomControl.LabelEx
    Friend WithEvents lblAreaDataOut As FZ_CustomControl.LabelEx
    Friend WithEvents lblAreaResponse As FZ_CustomControl.LabelEx
    Friend WithEvents lblAreaOpe As FZ_CustomControl.LabelEx
    Friend WithEvents btnTabSwitch As FZ_CustomControl.TabSwitchButtons
    Friend WithEvents lblDHCPIPAddress As FZ_CustomControl.LabelEx
    Friend WithEvents lblOutputControl As FZ_CustomControl.LabelEx
    Friend WithEvents cmbOutputControl As FZ_CustomControl.ComboBoxEx
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EtherPLCLinkForm))
        Me.pnlInput = New FZ_CustomControl.GroupPanel
        Me.numDestination4 = New FZ_CustomControl.NumericBox
        Me.numDestination3 = New FZ_CustomControl.NumericBox
        Me.numDestination2 = New FZ_CustomControl.NumericBox
        Me.numDestination1 = New FZ_CustomControl.NumericBox
        Me.lblDestination = New FZ_CustomControl.LabelEx
        Me.numPortNumber = New FZ_CustomControl.NumericBox
        Me.lblPortNumber = New FZ_CustomControl.LabelEx
        Me.numServer4 = New FZ_CustomControl.NumericBox
        Me.numServer3 = New FZ_CustomControl.NumericBox
        Me.numServer2 = New FZ_CustomControl.NumericBox
        Me.numServer1 = New FZ_CustomControl.NumericBox
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.numGateway4 = New FZ_CustomControl.NumericBox
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.numGateway3 = New FZ_CustomControl.NumericBox
        Me.pnlTCPIP = New FZ_CustomControl.GroupPanel
        Me.lblDHCPIPAddress = New FZ_CustomControl.LabelEx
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
        Me.btnHelp = New FZ_CustomControl.ImageButton
        Me.tabEtherPLC = New System.Windows.Forms.TabControl
        Me.tabSetting = New System.Windows.Forms.TabPage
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
        Me.btnTabSwitch = New FZ_CustomControl.TabSwitchButtons
        Me.pnlInput.SuspendLayout()
        Me.pnlTCPIP.SuspendLayout()
        Me.tabEtherPLC.SuspendLayout()
        Me.tabSetting.SuspendLayout()
        Me.tabPLCLink.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlInput
        '
        Me.pnlInput.Controls.Add(Me.numDestination4)
        Me.pnlInput.Controls.Add(Me.numDestination3)
        Me.pnlInput.Controls.Add(Me.numDestination2)
        Me.pnlInput.Controls.Add(Me.numDestination1)
        Me.pnlInput.Controls.Add(Me.lblDestination)
        Me.pnlInput.Controls.Add(Me.numPortNumber)
        Me.pnlInput.Controls.Add(Me.lblPortNumber)
        Me.pnlInput.FrameColor = System.Drawing.Color.RoyalBlue
        Me.pnlInput.FrameWidth = 2
        Me.pnlInput.Location = New System.Drawing.Point(8, 255)
        Me.pnlInput.Name = "pnlInput"
        Me.pnlInput.Size = New System.Drawing.Size(600, 109)
        Me.pnlInput.TextIdent = ""
        Me.pnlInput.TitleColor = System.Drawing.Color.Black
        Me.pnlInput.TitleFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.pnlInput.TitleText = "Input"
        Me.pnlInput.TransparentBackground = False
        '
        'numDestination4
        '
        Me.numDestination4.DataIdent = ""
        Me.numDestination4.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.numDestination4.DecimalDigits = 0
        Me.numDestination4.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numDestination4.Location = New System.Drawing.Point(490, 37)
        Me.numDestination4.MaxValue = 255
        Me.numDestination4.Measurement = 1
        Me.numDestination4.MinValue = 0
        Me.numDestination4.Name = "numDestination4"
        Me.numDestination4.RefreshWindow = Nothing
        Me.numDestination4.Size = New System.Drawing.Size(85, 20)
        Me.numDestination4.StopChangeEvent = True
        Me.numDestination4.TabIndex = 28
        Me.numDestination4.TextIdent = ""
        Me.numDestination4.TransparentBackground = False
        Me.numDestination4.UnitNo = -1
        Me.numDestination4.Value = 1
        '
        'numDestination3
        '
        Me.numDestination3.DataIdent = ""
        Me.numDestination3.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.numDestination3.DecimalDigits = 0
        Me.numDestination3.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numDestination3.Location = New System.Drawing.Point(400, 37)
        Me.numDestination3.MaxValue = 255
        Me.numDestination3.Measurement = 5
        Me.numDestination3.MinValue = 0
        Me.numDestination3.Name = "numDestination3"
        Me.numDestination3.RefreshWindow = Nothing
        Me.numDestination3.Size = New System.Drawing.Size(85, 20)
        Me.numDestination3.StopChangeEvent = True
        Me.numDestination3.TabIndex = 27
        Me.numDestination3.TextIdent = ""
        Me.numDestination3.TransparentBackground = False
        Me.numDestination3.UnitNo = -1
        Me.numDestination3.Value = 5
        '
        'numDestination2
        '
        Me.numDestination2.DataIdent = ""
        Me.numDestination2.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.numDestination2.DecimalDigits = 0
        Me.numDestination2.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numDestination2.Location = New System.Drawing.Point(310, 37)
        Me.numDestination2.MaxValue = 255
        Me.numDestination2.Measurement = 5
        Me.numDestination2.MinValue = 0
        Me.numDestination2.Name = "numDestination2"
        Me.numDestination2.RefreshWindow = Nothing
        Me.numDestination2.Size = New System.Drawing.Size(85, 20)
        Me.numDestination2.StopChangeEvent = True
        Me.numDestination2.TabIndex = 26
        Me.numDestination2.TextIdent = ""
        Me.numDestination2.TransparentBackground = False
        Me.numDestination2.UnitNo = -1
        Me.numDestination2.Value = 5
        '
        'numDestination1
        '
        Me.numDestination1.DataIdent = ""
        Me.numDestination1.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.numDestination1.DecimalDigits = 0
        Me.numDestination1.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numDestination1.Location = New System.Drawing.Point(220, 37)
        Me.numDestination1.MaxValue = 255
        Me.numDestination1.Measurement = 10
        Me.numDestination1.MinValue = 0
        Me.numDestination1.Name = "numDestination1"
        Me.numDestination1.RefreshWindow = Nothing
        Me.numDestination1.Size = New System.Drawing.Size(85, 20)
        Me.numDestination1.StopChangeEvent = True
        Me.numDestination1.TabIndex = 25
        Me.numDestination1.TextIdent = ""
        Me.numDestination1.TransparentBackground = False
        Me.numDestination1.UnitNo = -1
        Me.numDestination1.Value = 10
        '
        'lblDestination
        '
        Me.lblDestination.DataIdent = ""
        Me.lblDestination.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.lblDestination.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblDestination.Location = New System.Drawing.Point(22, 37)
        Me.lblDestination.Name = "lblDestination"
        Me.lblDestination.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblDestination.RefreshWindow = Nothing
        Me.lblDestination.Size = New System.Drawing.Size(160, 20)
        Me.lblDestination.StopChangeEvent = True
        Me.lblDestination.TabIndex = 24
        Me.lblDestination.Text = "Destination IPAddress"
        Me.lblDestination.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDestination.TextIdent = ""
        Me.lblDestination.TransparentBackground = True
        Me.lblDestination.UnitNo = -1
        '
        'numPortNumber
        '
        Me.numPortNumber.DataIdent = ""
        Me.numPortNumber.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.numPortNumber.DecimalDigits = 0
        Me.numPortNumber.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.numPortNumber.Location = New System.Drawing.Point(220, 67)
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
        Me.lblPortNumber.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.lblPortNumber.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lblPortNumber.Location = New System.Drawing.Point(22, 67)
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
        'numServer4
        '
        Me.numServer4.DataIdent = ""
        Me.numServer4.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.numServer3.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.numServer2.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.numServer1.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.PUSH_BUTTON_STYLE
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = CType(resources.GetObject("btnOK.ImageDisabled"), System.Drawing.Image)
        Me.btnOK.ImageEnabledOFF = CType(resources.GetObject("btnOK.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnOK.ImageEnabledON = CType(resources.GetObject("btnOK.ImageEnabledON"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(473, 458)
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
        'numGateway4
        '
        Me.numGateway4.DataIdent = ""
        Me.numGateway4.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.PUSH_BUTTON_STYLE
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = CType(resources.GetObject("btnCancel.ImageDisabled"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledOFF = CType(resources.GetObject("btnCancel.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnCancel.ImageEnabledON = CType(resources.GetObject("btnCancel.ImageEnabledON"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(577, 458)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'numGateway3
        '
        Me.numGateway3.DataIdent = ""
        Me.numGateway3.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.pnlTCPIP.Location = New System.Drawing.Point(8, 9)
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
        Me.lblDHCPIPAddress.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        'numGateway2
        '
        Me.numGateway2.DataIdent = ""
        Me.numGateway2.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.numGateway1.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.numMask4.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.numMask3.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.numMask2.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.numMask1.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.numIP4.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.numIP3.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.numIP2.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.numIP1.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.lblDNSServer.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.lblGateway.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.lblSubnetMask.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.lblIPAddress.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.BorderColor = System.Drawing.Color.Empty
        Me.btnHelp.ButtonStyle = FZ_CustomControl.ButtonStyle.PUSH_BUTTON_STYLE
        Me.btnHelp.DataIdent = ""
        Me.btnHelp.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.btnHelp.DropDownMenu = Nothing
        Me.btnHelp.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnHelp.Icon = Nothing
        Me.btnHelp.IconDisabled = Nothing
        Me.btnHelp.ImageDisabled = CType(resources.GetObject("btnHelp.ImageDisabled"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledOFF = CType(resources.GetObject("btnHelp.ImageEnabledOFF"), System.Drawing.Image)
        Me.btnHelp.ImageEnabledON = CType(resources.GetObject("btnHelp.ImageEnabledON"), System.Drawing.Image)
        Me.btnHelp.Location = New System.Drawing.Point(19, 458)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.RefreshWindow = Nothing
        Me.btnHelp.Size = New System.Drawing.Size(80, 40)
        Me.btnHelp.StopChangeEvent = True
        Me.btnHelp.TabIndex = 9
        Me.btnHelp.Text = "Help"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHelp.TextIdent = ""
        Me.btnHelp.TransparentBackground = False
        Me.btnHelp.UnitNo = -1
        '
        'tabEtherPLC
        '
        Me.tabEtherPLC.Controls.Add(Me.tabSetting)
        Me.tabEtherPLC.Controls.Add(Me.tabPLCLink)
        Me.tabEtherPLC.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.tabEtherPLC.Location = New System.Drawing.Point(19, 37)
        Me.tabEtherPLC.Name = "tabEtherPLC"
        Me.tabEtherPLC.SelectedIndex = 0
        Me.tabEtherPLC.Size = New System.Drawing.Size(642, 406)
        Me.tabEtherPLC.TabIndex = 11
        '
        'tabSetting
        '
        Me.tabSetting.Controls.Add(Me.pnlTCPIP)
        Me.tabSetting.Controls.Add(Me.pnlInput)
        Me.tabSetting.Location = New System.Drawing.Point(4, 22)
        Me.tabSetting.Name = "tabSetting"
        Me.tabSetting.Size = New System.Drawing.Size(634, 380)
        Me.tabSetting.Text = "Setting"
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
        Me.tabPLCLink.Size = New System.Drawing.Size(634, 380)
        Me.tabPLCLink.Text = "PLCLink"
        '
        'lblOutputControl
        '
        Me.lblOutputControl.DataIdent = ""
        Me.lblOutputControl.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.lblOutputControl.Location = New System.Drawing.Point(22, 293)
        Me.lblOutputControl.Name = "lblOutputControl"
        Me.lblOutputControl.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblOutputControl.RefreshWindow = Nothing
        Me.lblOutputControl.Size = New System.Drawing.Size(141, 22)
        Me.lblOutputControl.StopChangeEvent = True
        Me.lblOutputControl.TabIndex = 19
        Me.lblOutputControl.Text = "LabelEx1"
        Me.lblOutputControl.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblOutputControl.TextIdent = "PLCLinkOutputControl"
        Me.lblOutputControl.TransparentBackground = True
        Me.lblOutputControl.UnitNo = -1
        '
        'cmbOutputControl
        '
        Me.cmbOutputControl.DataIdent = ""
        Me.cmbOutputControl.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.cmbOutputControl.Location = New System.Drawing.Point(212, 292)
        Me.cmbOutputControl.Name = "cmbOutputControl"
        Me.cmbOutputControl.RefreshWindow = Nothing
        Me.cmbOutputControl.Size = New System.Drawing.Size(203, 23)
        Me.cmbOutputControl.TabIndex = 18
        Me.cmbOutputControl.UnitNo = -1
        '
        'valPLCLincTimeout
        '
        Me.valPLCLincTimeout.AdjustMode = CType(0, FZ_CustomControl.ARRAYSTYLE)
        Me.valPLCLincTimeout.DataIdent = ""
        Me.valPLCLincTimeout.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.valPLCLincTimeout.DecimalDigits = 0
        Me.valPLCLincTimeout.Interval = 100
        Me.valPLCLincTimeout.Location = New System.Drawing.Point(212, 321)
        Me.valPLCLincTimeout.MaxValue = 999999
        Me.valPLCLincTimeout.MinValue = 0
        Me.valPLCLincTimeout.Name = "valPLCLincTimeout"
        Me.valPLCLincTimeout.PushChange = 1
        Me.valPLCLincTimeout.PushMargin = 500
        Me.valPLCLincTimeout.RefreshWindow = Nothing
        Me.valPLCLincTimeout.Size = New System.Drawing.Size(203, 25)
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
        Me.lblRetry.DataType = FZ_CustomControl.DATATYPE.INTEGER
        Me.lblRetry.Location = New System.Drawing.Point(22, 324)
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
        Me.numAreaDataOutAddress.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.numAreaResponseAddress.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.numAreaOpeAddress.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.cmbAreaDataOutType.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.cmbAreaResponseType.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.cmbAreaOpeType.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.lblAreaDataOutAddress.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.lblAreaDataOutType.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.lblAreaResponseAddress.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.lblAreaResponseType.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.lblAreaOpeAddress.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.lblAreaOpeType.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.lblAreaDataOut.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.lblAreaResponse.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        Me.lblAreaOpe.DataType = FZ_CustomControl.DATATYPE.INTEGER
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
        'btnTabSwitch
        '
        Me.btnTabSwitch.ButtonImageDisabled = CType(resources.GetObject("btnTabSwitch.ButtonImageDisabled"), System.Drawing.Image)
        Me.btnTabSwitch.ButtonImageOFF = CType(resources.GetObject("btnTabSwitch.ButtonImageOFF"), System.Drawing.Image)
        Me.btnTabSwitch.ButtonImageON = CType(resources.GetObject("btnTabSwitch.ButtonImageON"), System.Drawing.Image)
        Me.btnTabSwitch.ButtonWidth = 120
        Me.btnTabSwitch.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular)
        Me.btnTabSwitch.Location = New System.Drawing.Point(19, 22)
        Me.btnTabSwitch.Name = "btnTabSwitch"
        Me.btnTabSwitch.Size = New System.Drawing.Size(642, 40)
        Me.btnTabSwitch.TabControl = Nothing
        Me.btnTabSwitch.TabIndex = 12
        '
        'EtherPLCLinkForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(672, 501)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabEtherPLC)
        Me.Controls.Add(Me.btnTabSwitch)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnHelp)
        Me.Name = "EtherPLCLinkForm"
        Me.Text = "EtherPLCLinkForm"
        Me.pnlInput.ResumeLayout(False)
        Me.pnlTCPIP.ResumeLayout(False)
        Me.tabEtherPLC.ResumeLayout(False)
        Me.tabSetting.ResumeLayout(False)
        Me.tabPLCLink.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
