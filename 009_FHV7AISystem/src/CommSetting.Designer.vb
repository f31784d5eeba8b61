<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CommSetting
    Inherits SettingBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CommSetting))
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.flpIPAddr = New System.Windows.Forms.FlowLayoutPanel
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.flpDataOutput = New System.Windows.Forms.FlowLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.flpCommParam = New System.Windows.Forms.FlowLayoutPanel
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel
        Me.FlowLayoutPanel5 = New System.Windows.Forms.FlowLayoutPanel
        Me.FlowLayoutPanel4 = New System.Windows.Forms.FlowLayoutPanel
        Me.txtBoxPortNo = New System.Windows.Forms.TextBox
        Me.lblIPAddress = New FHV7AI_Common.NLabel
        Me.lblNowSettingVal = New FHV7AI_Common.NLabel
        Me.lblPCDefGareway = New FHV7AI_Common.NLabel
        Me.lblPCDefGareway_Val = New FHV7AI_Common.NLabel
        Me.lblControllerDefGareway = New FHV7AI_Common.NLabel
        Me.lblPCIPAddr = New FHV7AI_Common.NLabel
        Me.lblPC = New FHV7AI_Common.NLabel
        Me.lblPCIPAddr_Val = New FHV7AI_Common.NLabel
        Me.lblPCSubnet = New FHV7AI_Common.NLabel
        Me.lblPCSubnet_Val = New FHV7AI_Common.NLabel
        Me.lblController = New FHV7AI_Common.NLabel
        Me.lblControllerSubnet = New FHV7AI_Common.NLabel
        Me.lblControllerIPAddr = New FHV7AI_Common.NLabel
        Me.lblControllerIPAddr_Val = New FHV7AI_Common.NLabel
        Me.lblControllerDefGareway_Val = New FHV7AI_Common.NLabel
        Me.lblControllerSubnet_Val = New FHV7AI_Common.NLabel
        Me.btnSetIPAddr = New FHV7AI_Common.NButton
        Me.lblDataOutputComm = New FHV7AI_Common.NLabel
        Me.lbCurrectSettingDataOutput = New FHV7AI_Common.NLabel
        Me.lbCurrectDataOutput = New FHV7AI_Common.NLabel
        Me.btnSetDataOutput = New FHV7AI_Common.NButton
        Me.lblCommParam = New FHV7AI_Common.NLabel
        Me.lblEtherNetSetting = New FHV7AI_Common.NLabel
        Me.lblTCPSetting = New FHV7AI_Common.NLabel
        Me.lblHandShake = New FHV7AI_Common.NLabel
        Me.lblToggle = New FHV7AI_Common.NLabel
        Me.ToggleSwitch1 = New FHV7AI_Common.NToggleSwitch
        Me.lblPortNo = New FHV7AI_Common.NLabel
        Me.btnSkb = New FHV7AI_Common.NButton
        Me.TableLayoutPanel5.SuspendLayout()
        Me.flpIPAddr.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.flpDataOutput.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.flpCommParam.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.FlowLayoutPanel5.SuspendLayout()
        Me.FlowLayoutPanel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 164.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.flpIPAddr, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.flpDataOutput, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.flpCommParam, 0, 2)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(10, 10)
        Me.TableLayoutPanel5.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 3
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 246.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 136.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(1328, 698)
        Me.TableLayoutPanel5.TabIndex = 11
        '
        'flpIPAddr
        '
        Me.flpIPAddr.Controls.Add(Me.lblIPAddress)
        Me.flpIPAddr.Controls.Add(Me.lblNowSettingVal)
        Me.flpIPAddr.Controls.Add(Me.TableLayoutPanel2)
        Me.flpIPAddr.Controls.Add(Me.btnSetIPAddr)
        Me.flpIPAddr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpIPAddr.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flpIPAddr.Location = New System.Drawing.Point(4, 4)
        Me.flpIPAddr.Margin = New System.Windows.Forms.Padding(4)
        Me.flpIPAddr.Name = "flpIPAddr"
        Me.flpIPAddr.Size = New System.Drawing.Size(1156, 238)
        Me.flpIPAddr.TabIndex = 25
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 180.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 200.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 180.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.lblPCDefGareway, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPCDefGareway_Val, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.lblControllerDefGareway, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPCIPAddr, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPC, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPCIPAddr_Val, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPCSubnet, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPCSubnet_Val, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lblController, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.lblControllerSubnet, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lblControllerIPAddr, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblControllerIPAddr_Val, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblControllerDefGareway_Val, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.lblControllerSubnet_Val, 3, 2)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 85)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.Padding = New System.Windows.Forms.Padding(80, 0, 0, 0)
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(840, 136)
        Me.TableLayoutPanel2.TabIndex = 20
        '
        'flpDataOutput
        '
        Me.flpDataOutput.Controls.Add(Me.lblDataOutputComm)
        Me.flpDataOutput.Controls.Add(Me.Panel1)
        Me.flpDataOutput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flpDataOutput.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flpDataOutput.Location = New System.Drawing.Point(4, 250)
        Me.flpDataOutput.Margin = New System.Windows.Forms.Padding(4)
        Me.flpDataOutput.Name = "flpDataOutput"
        Me.flpDataOutput.Size = New System.Drawing.Size(1156, 128)
        Me.flpDataOutput.TabIndex = 26
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lbCurrectSettingDataOutput)
        Me.Panel1.Controls.Add(Me.lbCurrectDataOutput)
        Me.Panel1.Controls.Add(Me.btnSetDataOutput)
        Me.Panel1.Location = New System.Drawing.Point(0, 45)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(543, 78)
        Me.Panel1.TabIndex = 33
        '
        'flpCommParam
        '
        Me.flpCommParam.AutoSize = True
        Me.flpCommParam.Controls.Add(Me.lblCommParam)
        Me.flpCommParam.Controls.Add(Me.TableLayoutPanel3)
        Me.flpCommParam.Dock = System.Windows.Forms.DockStyle.Top
        Me.flpCommParam.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.flpCommParam.Location = New System.Drawing.Point(4, 386)
        Me.flpCommParam.Margin = New System.Windows.Forms.Padding(4)
        Me.flpCommParam.Name = "flpCommParam"
        Me.flpCommParam.Size = New System.Drawing.Size(1156, 138)
        Me.flpCommParam.TabIndex = 27
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.96199!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 54.03801!))
        Me.TableLayoutPanel3.Controls.Add(Me.lblEtherNetSetting, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.lblTCPSetting, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.FlowLayoutPanel5, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.FlowLayoutPanel4, 0, 1)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 48)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 48.05195!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 51.94805!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(842, 87)
        Me.TableLayoutPanel3.TabIndex = 31
        '
        'FlowLayoutPanel5
        '
        Me.FlowLayoutPanel5.Controls.Add(Me.lblHandShake)
        Me.FlowLayoutPanel5.Controls.Add(Me.lblToggle)
        Me.FlowLayoutPanel5.Controls.Add(Me.ToggleSwitch1)
        Me.FlowLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel5.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel5.Location = New System.Drawing.Point(389, 44)
        Me.FlowLayoutPanel5.Name = "FlowLayoutPanel5"
        Me.FlowLayoutPanel5.Size = New System.Drawing.Size(450, 40)
        Me.FlowLayoutPanel5.TabIndex = 29
        '
        'FlowLayoutPanel4
        '
        Me.FlowLayoutPanel4.Controls.Add(Me.lblPortNo)
        Me.FlowLayoutPanel4.Controls.Add(Me.txtBoxPortNo)
        Me.FlowLayoutPanel4.Controls.Add(Me.btnSkb)
        Me.FlowLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel4.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanel4.Location = New System.Drawing.Point(3, 44)
        Me.FlowLayoutPanel4.Name = "FlowLayoutPanel4"
        Me.FlowLayoutPanel4.Size = New System.Drawing.Size(380, 40)
        Me.FlowLayoutPanel4.TabIndex = 28
        '
        'txtBoxPortNo
        '
        Me.txtBoxPortNo.Location = New System.Drawing.Point(223, 3)
        Me.txtBoxPortNo.Margin = New System.Windows.Forms.Padding(40, 3, 3, 3)
        Me.txtBoxPortNo.Name = "txtBoxPortNo"
        Me.txtBoxPortNo.CausesValidation = False
        Me.txtBoxPortNo.Size = New System.Drawing.Size(83, 33)
        Me.txtBoxPortNo.TabIndex = 26
        '
        'lblIPAddress
        '
        Me.lblIPAddress.AutoSize = True
        Me.lblIPAddress.Font = New System.Drawing.Font("Meiryo UI", 19.0!)
        Me.lblIPAddress.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
        Me.lblIPAddress.ForeColor = System.Drawing.Color.White
        Me.lblIPAddress.Location = New System.Drawing.Point(3, 0)
        Me.lblIPAddress.Name = "lblIPAddress"
        Me.lblIPAddress.Padding = New System.Windows.Forms.Padding(8, 0, 8, 4)
        Me.lblIPAddress.Size = New System.Drawing.Size(162, 45)
        Me.lblIPAddress.TabIndex = 1
        Me.lblIPAddress.Text = "IPアドレス"
        Me.lblIPAddress.TextColor = System.Drawing.Color.Empty
        Me.lblIPAddress.Theme = Nothing
        '
        'lblNowSettingVal
        '
        Me.lblNowSettingVal.AutoSize = True
        Me.lblNowSettingVal.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.lblNowSettingVal.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblNowSettingVal.ForeColor = System.Drawing.Color.White
        Me.lblNowSettingVal.Location = New System.Drawing.Point(3, 45)
        Me.lblNowSettingVal.Name = "lblNowSettingVal"
        Me.lblNowSettingVal.Padding = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.lblNowSettingVal.Size = New System.Drawing.Size(134, 40)
        Me.lblNowSettingVal.TabIndex = 2
        Me.lblNowSettingVal.Text = "現在値"
        Me.lblNowSettingVal.TextColor = System.Drawing.Color.Empty
        Me.lblNowSettingVal.Theme = Nothing
        '
        'lblPCDefGareway
        '
        Me.lblPCDefGareway.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPCDefGareway.AutoSize = True
        Me.lblPCDefGareway.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lblPCDefGareway.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblPCDefGareway.ForeColor = System.Drawing.Color.White
        Me.lblPCDefGareway.Location = New System.Drawing.Point(83, 84)
        Me.lblPCDefGareway.Name = "lblPCDefGareway"
        Me.lblPCDefGareway.Padding = New System.Windows.Forms.Padding(12, 2, 2, 2)
        Me.lblPCDefGareway.Size = New System.Drawing.Size(165, 52)
        Me.lblPCDefGareway.TabIndex = 22
        Me.lblPCDefGareway.Text = "デフォルトゲートウェイ："
        Me.lblPCDefGareway.TextColor = System.Drawing.Color.Empty
        Me.lblPCDefGareway.Theme = Nothing
        '
        'lblPCDefGareway_Val
        '
        Me.lblPCDefGareway_Val.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPCDefGareway_Val.AutoSize = True
        Me.lblPCDefGareway_Val.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lblPCDefGareway_Val.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblPCDefGareway_Val.ForeColor = System.Drawing.Color.White
        Me.lblPCDefGareway_Val.Location = New System.Drawing.Point(283, 96)
        Me.lblPCDefGareway_Val.Name = "lblPCDefGareway_Val"
        Me.lblPCDefGareway_Val.Padding = New System.Windows.Forms.Padding(2)
        Me.lblPCDefGareway_Val.Size = New System.Drawing.Size(95, 28)
        Me.lblPCDefGareway_Val.TabIndex = 23
        Me.lblPCDefGareway_Val.Text = "10.5.6.1"
        Me.lblPCDefGareway_Val.TextColor = System.Drawing.Color.Empty
        Me.lblPCDefGareway_Val.Theme = Nothing
        '
        'lblControllerDefGareway
        '
        Me.lblControllerDefGareway.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblControllerDefGareway.AutoSize = True
        Me.lblControllerDefGareway.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lblControllerDefGareway.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblControllerDefGareway.ForeColor = System.Drawing.Color.White
        Me.lblControllerDefGareway.Location = New System.Drawing.Point(463, 84)
        Me.lblControllerDefGareway.Name = "lblControllerDefGareway"
        Me.lblControllerDefGareway.Padding = New System.Windows.Forms.Padding(12, 2, 2, 2)
        Me.lblControllerDefGareway.Size = New System.Drawing.Size(165, 52)
        Me.lblControllerDefGareway.TabIndex = 16
        Me.lblControllerDefGareway.Text = "デフォルトゲートウェイ："
        Me.lblControllerDefGareway.TextColor = System.Drawing.Color.Empty
        Me.lblControllerDefGareway.Theme = Nothing
        '
        'lblPCIPAddr
        '
        Me.lblPCIPAddr.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPCIPAddr.AutoSize = True
        Me.lblPCIPAddr.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lblPCIPAddr.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblPCIPAddr.ForeColor = System.Drawing.Color.White
        Me.lblPCIPAddr.Location = New System.Drawing.Point(83, 28)
        Me.lblPCIPAddr.Name = "lblPCIPAddr"
        Me.lblPCIPAddr.Padding = New System.Windows.Forms.Padding(12, 2, 2, 2)
        Me.lblPCIPAddr.Size = New System.Drawing.Size(118, 28)
        Me.lblPCIPAddr.TabIndex = 9
        Me.lblPCIPAddr.Text = "IPアドレス："
        Me.lblPCIPAddr.TextColor = System.Drawing.Color.Empty
        Me.lblPCIPAddr.Theme = Nothing
        '
        'lblPC
        '
        Me.lblPC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPC.AutoSize = True
        Me.lblPC.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lblPC.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblPC.ForeColor = System.Drawing.Color.White
        Me.lblPC.Location = New System.Drawing.Point(83, 0)
        Me.lblPC.Name = "lblPC"
        Me.lblPC.Padding = New System.Windows.Forms.Padding(2)
        Me.lblPC.Size = New System.Drawing.Size(38, 28)
        Me.lblPC.TabIndex = 8
        Me.lblPC.Text = "PC"
        Me.lblPC.TextColor = System.Drawing.Color.Empty
        Me.lblPC.Theme = Nothing
        '
        'lblPCIPAddr_Val
        '
        Me.lblPCIPAddr_Val.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPCIPAddr_Val.AutoSize = True
        Me.lblPCIPAddr_Val.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lblPCIPAddr_Val.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblPCIPAddr_Val.ForeColor = System.Drawing.Color.White
        Me.lblPCIPAddr_Val.Location = New System.Drawing.Point(283, 28)
        Me.lblPCIPAddr_Val.Name = "lblPCIPAddr_Val"
        Me.lblPCIPAddr_Val.Padding = New System.Windows.Forms.Padding(2)
        Me.lblPCIPAddr_Val.Size = New System.Drawing.Size(119, 28)
        Me.lblPCIPAddr_Val.TabIndex = 12
        Me.lblPCIPAddr_Val.Text = "10.5.6.150"
        Me.lblPCIPAddr_Val.TextColor = System.Drawing.Color.Empty
        Me.lblPCIPAddr_Val.Theme = Nothing
        '
        'lblPCSubnet
        '
        Me.lblPCSubnet.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPCSubnet.AutoSize = True
        Me.lblPCSubnet.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lblPCSubnet.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblPCSubnet.ForeColor = System.Drawing.Color.White
        Me.lblPCSubnet.Location = New System.Drawing.Point(83, 56)
        Me.lblPCSubnet.Name = "lblPCSubnet"
        Me.lblPCSubnet.Padding = New System.Windows.Forms.Padding(12, 2, 2, 2)
        Me.lblPCSubnet.Size = New System.Drawing.Size(155, 28)
        Me.lblPCSubnet.TabIndex = 14
        Me.lblPCSubnet.Text = "サブネットマスク："
        Me.lblPCSubnet.TextColor = System.Drawing.Color.Empty
        Me.lblPCSubnet.Theme = Nothing
        '
        'lblPCSubnet_Val
        '
        Me.lblPCSubnet_Val.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPCSubnet_Val.AutoSize = True
        Me.lblPCSubnet_Val.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lblPCSubnet_Val.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblPCSubnet_Val.ForeColor = System.Drawing.Color.White
        Me.lblPCSubnet_Val.Location = New System.Drawing.Point(283, 56)
        Me.lblPCSubnet_Val.Name = "lblPCSubnet_Val"
        Me.lblPCSubnet_Val.Padding = New System.Windows.Forms.Padding(2)
        Me.lblPCSubnet_Val.Size = New System.Drawing.Size(155, 28)
        Me.lblPCSubnet_Val.TabIndex = 15
        Me.lblPCSubnet_Val.Text = "255.255.255.0"
        Me.lblPCSubnet_Val.TextColor = System.Drawing.Color.Empty
        Me.lblPCSubnet_Val.Theme = Nothing
        '
        'lblController
        '
        Me.lblController.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblController.AutoSize = True
        Me.lblController.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lblController.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblController.ForeColor = System.Drawing.Color.White
        Me.lblController.Location = New System.Drawing.Point(463, 0)
        Me.lblController.Name = "lblController"
        Me.lblController.Padding = New System.Windows.Forms.Padding(2)
        Me.lblController.Size = New System.Drawing.Size(97, 28)
        Me.lblController.TabIndex = 18
        Me.lblController.Text = "コントローラ"
        Me.lblController.TextColor = System.Drawing.Color.Empty
        Me.lblController.Theme = Nothing
        '
        'lblControllerSubnet
        '
        Me.lblControllerSubnet.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblControllerSubnet.AutoSize = True
        Me.lblControllerSubnet.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lblControllerSubnet.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblControllerSubnet.ForeColor = System.Drawing.Color.White
        Me.lblControllerSubnet.Location = New System.Drawing.Point(463, 56)
        Me.lblControllerSubnet.Name = "lblControllerSubnet"
        Me.lblControllerSubnet.Padding = New System.Windows.Forms.Padding(12, 2, 2, 2)
        Me.lblControllerSubnet.Size = New System.Drawing.Size(155, 28)
        Me.lblControllerSubnet.TabIndex = 11
        Me.lblControllerSubnet.Text = "サブネットマスク："
        Me.lblControllerSubnet.TextColor = System.Drawing.Color.Empty
        Me.lblControllerSubnet.Theme = Nothing
        '
        'lblControllerIPAddr
        '
        Me.lblControllerIPAddr.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblControllerIPAddr.AutoSize = True
        Me.lblControllerIPAddr.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lblControllerIPAddr.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblControllerIPAddr.ForeColor = System.Drawing.Color.White
        Me.lblControllerIPAddr.Location = New System.Drawing.Point(463, 28)
        Me.lblControllerIPAddr.Name = "lblControllerIPAddr"
        Me.lblControllerIPAddr.Padding = New System.Windows.Forms.Padding(12, 2, 2, 2)
        Me.lblControllerIPAddr.Size = New System.Drawing.Size(118, 28)
        Me.lblControllerIPAddr.TabIndex = 19
        Me.lblControllerIPAddr.Text = "IPアドレス："
        Me.lblControllerIPAddr.TextColor = System.Drawing.Color.Empty
        Me.lblControllerIPAddr.Theme = Nothing
        '
        'lblControllerIPAddr_Val
        '
        Me.lblControllerIPAddr_Val.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblControllerIPAddr_Val.AutoSize = True
        Me.lblControllerIPAddr_Val.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lblControllerIPAddr_Val.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblControllerIPAddr_Val.ForeColor = System.Drawing.Color.White
        Me.lblControllerIPAddr_Val.Location = New System.Drawing.Point(663, 28)
        Me.lblControllerIPAddr_Val.Name = "lblControllerIPAddr_Val"
        Me.lblControllerIPAddr_Val.Padding = New System.Windows.Forms.Padding(2)
        Me.lblControllerIPAddr_Val.Size = New System.Drawing.Size(119, 28)
        Me.lblControllerIPAddr_Val.TabIndex = 20
        Me.lblControllerIPAddr_Val.Text = "10.5.6.100"
        Me.lblControllerIPAddr_Val.TextColor = System.Drawing.Color.Empty
        Me.lblControllerIPAddr_Val.Theme = Nothing
        '
        'lblControllerDefGareway_Val
        '
        Me.lblControllerDefGareway_Val.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblControllerDefGareway_Val.AutoSize = True
        Me.lblControllerDefGareway_Val.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lblControllerDefGareway_Val.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblControllerDefGareway_Val.ForeColor = System.Drawing.Color.White
        Me.lblControllerDefGareway_Val.Location = New System.Drawing.Point(663, 96)
        Me.lblControllerDefGareway_Val.Name = "lblControllerDefGareway_Val"
        Me.lblControllerDefGareway_Val.Padding = New System.Windows.Forms.Padding(2)
        Me.lblControllerDefGareway_Val.Size = New System.Drawing.Size(95, 28)
        Me.lblControllerDefGareway_Val.TabIndex = 17
        Me.lblControllerDefGareway_Val.Text = "10.5.6.1"
        Me.lblControllerDefGareway_Val.TextColor = System.Drawing.Color.Empty
        Me.lblControllerDefGareway_Val.Theme = Nothing
        '
        'lblControllerSubnet_Val
        '
        Me.lblControllerSubnet_Val.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblControllerSubnet_Val.AutoSize = True
        Me.lblControllerSubnet_Val.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lblControllerSubnet_Val.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblControllerSubnet_Val.ForeColor = System.Drawing.Color.White
        Me.lblControllerSubnet_Val.Location = New System.Drawing.Point(663, 56)
        Me.lblControllerSubnet_Val.Name = "lblControllerSubnet_Val"
        Me.lblControllerSubnet_Val.Padding = New System.Windows.Forms.Padding(2)
        Me.lblControllerSubnet_Val.Size = New System.Drawing.Size(155, 28)
        Me.lblControllerSubnet_Val.TabIndex = 21
        Me.lblControllerSubnet_Val.Text = "255.255.255.0"
        Me.lblControllerSubnet_Val.TextColor = System.Drawing.Color.Empty
        Me.lblControllerSubnet_Val.Theme = Nothing
        '
        'btnSetIPAddr
        '
        Me.btnSetIPAddr.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.btnSetIPAddr.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnSetIPAddr.ForeColor = System.Drawing.Color.Black
        Me.btnSetIPAddr.Location = New System.Drawing.Point(1510, 3)
        Me.btnSetIPAddr.Margin = New System.Windows.Forms.Padding(670, 3, 3, 3)
        Me.btnSetIPAddr.Name = "btnSetIPAddr"
        Me.btnSetIPAddr.NormalColor = System.Drawing.Color.Empty
        Me.btnSetIPAddr.NormalTextColor = System.Drawing.Color.Empty
        Me.btnSetIPAddr.Size = New System.Drawing.Size(123, 48)
        Me.btnSetIPAddr.State = False
        Me.btnSetIPAddr.TabIndex = 28
        Me.btnSetIPAddr.Text = "設定"
        Me.btnSetIPAddr.Theme = Nothing
        Me.btnSetIPAddr.UseVisualStyleBackColor = False
        '
        'lblDataOutputComm
        '
        Me.lblDataOutputComm.AutoSize = True
        Me.lblDataOutputComm.Font = New System.Drawing.Font("Meiryo UI", 19.0!)
        Me.lblDataOutputComm.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
        Me.lblDataOutputComm.ForeColor = System.Drawing.Color.White
        Me.lblDataOutputComm.Location = New System.Drawing.Point(3, 0)
        Me.lblDataOutputComm.Name = "lblDataOutputComm"
        Me.lblDataOutputComm.Padding = New System.Windows.Forms.Padding(8, 0, 8, 4)
        Me.lblDataOutputComm.Size = New System.Drawing.Size(268, 45)
        Me.lblDataOutputComm.TabIndex = 5
        Me.lblDataOutputComm.Text = "データ出力用通信"
        Me.lblDataOutputComm.TextColor = System.Drawing.Color.Empty
        Me.lblDataOutputComm.Theme = Nothing
        '
        'lbCurrectSettingDataOutput
        '
        Me.lbCurrectSettingDataOutput.AutoSize = True
        Me.lbCurrectSettingDataOutput.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.lbCurrectSettingDataOutput.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lbCurrectSettingDataOutput.ForeColor = System.Drawing.Color.White
        Me.lbCurrectSettingDataOutput.Location = New System.Drawing.Point(1, 0)
        Me.lbCurrectSettingDataOutput.Name = "lbCurrectSettingDataOutput"
        Me.lbCurrectSettingDataOutput.Padding = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.lbCurrectSettingDataOutput.Size = New System.Drawing.Size(179, 40)
        Me.lbCurrectSettingDataOutput.TabIndex = 31
        Me.lbCurrectSettingDataOutput.Text = "現在の設定"
        Me.lbCurrectSettingDataOutput.TextColor = System.Drawing.Color.Empty
        Me.lbCurrectSettingDataOutput.Theme = Nothing
        '
        'lbCurrectDataOutput
        '
        Me.lbCurrectDataOutput.AutoSize = True
        Me.lbCurrectDataOutput.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lbCurrectDataOutput.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lbCurrectDataOutput.ForeColor = System.Drawing.Color.White
        Me.lbCurrectDataOutput.Location = New System.Drawing.Point(4, 36)
        Me.lbCurrectDataOutput.Name = "lbCurrectDataOutput"
        Me.lbCurrectDataOutput.Padding = New System.Windows.Forms.Padding(80, 4, 4, 4)
        Me.lbCurrectDataOutput.Size = New System.Drawing.Size(203, 32)
        Me.lbCurrectDataOutput.TabIndex = 32
        Me.lbCurrectDataOutput.Text = "無手順(TCP)"
        Me.lbCurrectDataOutput.TextColor = System.Drawing.Color.Empty
        Me.lbCurrectDataOutput.Theme = Nothing
        '
        'btnSetDataOutput
        '
        Me.btnSetDataOutput.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.btnSetDataOutput.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnSetDataOutput.ForeColor = System.Drawing.Color.Black
        Me.btnSetDataOutput.Location = New System.Drawing.Point(263, 16)
        Me.btnSetDataOutput.Name = "btnSetDataOutput"
        Me.btnSetDataOutput.NormalColor = System.Drawing.Color.Empty
        Me.btnSetDataOutput.NormalTextColor = System.Drawing.Color.Empty
        Me.btnSetDataOutput.Size = New System.Drawing.Size(123, 48)
        Me.btnSetDataOutput.State = False
        Me.btnSetDataOutput.TabIndex = 27
        Me.btnSetDataOutput.Text = "設定"
        Me.btnSetDataOutput.Theme = Nothing
        Me.btnSetDataOutput.UseVisualStyleBackColor = False
        '
        'lblCommParam
        '
        Me.lblCommParam.AutoSize = True
        Me.lblCommParam.Font = New System.Drawing.Font("Meiryo UI", 19.0!)
        Me.lblCommParam.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
        Me.lblCommParam.ForeColor = System.Drawing.Color.White
        Me.lblCommParam.Location = New System.Drawing.Point(3, 0)
        Me.lblCommParam.Name = "lblCommParam"
        Me.lblCommParam.Padding = New System.Windows.Forms.Padding(8, 0, 8, 4)
        Me.lblCommParam.Size = New System.Drawing.Size(217, 45)
        Me.lblCommParam.TabIndex = 9
        Me.lblCommParam.Text = "通信パラメータ"
        Me.lblCommParam.TextColor = System.Drawing.Color.Empty
        Me.lblCommParam.Theme = Nothing
        '
        'lblEtherNetSetting
        '
        Me.lblEtherNetSetting.AutoSize = True
        Me.lblEtherNetSetting.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.lblEtherNetSetting.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblEtherNetSetting.ForeColor = System.Drawing.Color.White
        Me.lblEtherNetSetting.Location = New System.Drawing.Point(389, 0)
        Me.lblEtherNetSetting.Name = "lblEtherNetSetting"
        Me.lblEtherNetSetting.Padding = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.lblEtherNetSetting.Size = New System.Drawing.Size(393, 40)
        Me.lblEtherNetSetting.TabIndex = 31
        Me.lblEtherNetSetting.Text = "EtherNet/IP、PROFINET設定"
        Me.lblEtherNetSetting.TextColor = System.Drawing.Color.Empty
        Me.lblEtherNetSetting.Theme = Nothing
        '
        'lblTCPSetting
        '
        Me.lblTCPSetting.AutoSize = True
        Me.lblTCPSetting.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.lblTCPSetting.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblTCPSetting.ForeColor = System.Drawing.Color.White
        Me.lblTCPSetting.Location = New System.Drawing.Point(3, 0)
        Me.lblTCPSetting.Name = "lblTCPSetting"
        Me.lblTCPSetting.Padding = New System.Windows.Forms.Padding(40, 4, 4, 4)
        Me.lblTCPSetting.Size = New System.Drawing.Size(232, 40)
        Me.lblTCPSetting.TabIndex = 30
        Me.lblTCPSetting.Text = "無手順TCP設定"
        Me.lblTCPSetting.TextColor = System.Drawing.Color.Empty
        Me.lblTCPSetting.Theme = Nothing
        '
        'lblHandShake
        '
        Me.lblHandShake.AutoSize = True
        Me.lblHandShake.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lblHandShake.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblHandShake.ForeColor = System.Drawing.Color.White
        Me.lblHandShake.Location = New System.Drawing.Point(3, 0)
        Me.lblHandShake.Name = "lblHandShake"
        Me.lblHandShake.Padding = New System.Windows.Forms.Padding(80, 4, 4, 4)
        Me.lblHandShake.Size = New System.Drawing.Size(190, 32)
        Me.lblHandShake.TabIndex = 9
        Me.lblHandShake.Text = "ハンドシェイク"
        Me.lblHandShake.TextColor = System.Drawing.Color.Empty
        Me.lblHandShake.Theme = Nothing
        '
        'lblToggle
        '
        Me.lblToggle.AutoSize = True
        Me.lblToggle.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lblToggle.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblToggle.ForeColor = System.Drawing.Color.White
        Me.lblToggle.Location = New System.Drawing.Point(199, 0)
        Me.lblToggle.Name = "lblToggle"
        Me.lblToggle.Padding = New System.Windows.Forms.Padding(20, 4, 4, 4)
        Me.lblToggle.Size = New System.Drawing.Size(62, 32)
        Me.lblToggle.TabIndex = 11
        Me.lblToggle.Text = "オフ"
        Me.lblToggle.TextColor = System.Drawing.Color.Empty
        Me.lblToggle.Theme = Nothing
        '
        'ToggleSwitch1
        '
        Me.ToggleSwitch1.Checked = False
        Me.ToggleSwitch1.Dock = System.Windows.Forms.DockStyle.Right
        Me.ToggleSwitch1.KnobColor = System.Drawing.Color.LightGray
        Me.ToggleSwitch1.Location = New System.Drawing.Point(267, 3)
        Me.ToggleSwitch1.Name = "ToggleSwitch1"
        Me.ToggleSwitch1.OffColor = System.Drawing.Color.Empty
        Me.ToggleSwitch1.OnColor = System.Drawing.Color.Empty
        Me.ToggleSwitch1.Size = New System.Drawing.Size(74, 24)
        Me.ToggleSwitch1.TabIndex = 10
        Me.ToggleSwitch1.Theme = Nothing
        '
        'lblPortNo
        '
        Me.lblPortNo.AutoSize = True
        Me.lblPortNo.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lblPortNo.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblPortNo.ForeColor = System.Drawing.Color.White
        Me.lblPortNo.Location = New System.Drawing.Point(3, 0)
        Me.lblPortNo.Name = "lblPortNo"
        Me.lblPortNo.Padding = New System.Windows.Forms.Padding(80, 4, 4, 4)
        Me.lblPortNo.Size = New System.Drawing.Size(177, 32)
        Me.lblPortNo.TabIndex = 9
        Me.lblPortNo.Text = "ポート番号"
        Me.lblPortNo.TextColor = System.Drawing.Color.Empty
        Me.lblPortNo.Theme = Nothing
        '
        'btnSkb
        '
        Me.btnSkb.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.btnSkb.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Small
        Me.btnSkb.ForeColor = System.Drawing.Color.Black
        Me.btnSkb.Image = CType(resources.GetObject("btnSkb.Image"), System.Drawing.Image)
        Me.btnSkb.Location = New System.Drawing.Point(317, 0)
        Me.btnSkb.Margin = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.btnSkb.Name = "btnSkb"
        Me.btnSkb.NormalColor = System.Drawing.Color.Empty
        Me.btnSkb.NormalTextColor = System.Drawing.Color.Empty
        Me.btnSkb.Size = New System.Drawing.Size(54, 36)
        Me.btnSkb.State = False
        Me.btnSkb.TabIndex = 28
        Me.btnSkb.Theme = Nothing
        Me.btnSkb.UseVisualStyleBackColor = False
        '
        'CommSetting
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TableLayoutPanel5)
        Me.Name = "CommSetting"
        Me.Size = New System.Drawing.Size(1078, 574)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.flpIPAddr.ResumeLayout(False)
        Me.flpIPAddr.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.flpDataOutput.ResumeLayout(False)
        Me.flpDataOutput.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.flpCommParam.ResumeLayout(False)
        Me.flpCommParam.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.FlowLayoutPanel5.ResumeLayout(False)
        Me.FlowLayoutPanel5.PerformLayout()
        Me.FlowLayoutPanel4.ResumeLayout(False)
        Me.FlowLayoutPanel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents flpIPAddr As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblIPAddress As FHV7AI_Common.NLabel
    Friend WithEvents lblNowSettingVal As FHV7AI_Common.NLabel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblPCDefGareway As FHV7AI_Common.NLabel
    Friend WithEvents lblPCDefGareway_Val As FHV7AI_Common.NLabel
    Friend WithEvents lblControllerDefGareway As FHV7AI_Common.NLabel
    Friend WithEvents lblPCIPAddr As FHV7AI_Common.NLabel
    Friend WithEvents lblPC As FHV7AI_Common.NLabel
    Friend WithEvents lblPCIPAddr_Val As FHV7AI_Common.NLabel
    Friend WithEvents lblPCSubnet As FHV7AI_Common.NLabel
    Friend WithEvents lblPCSubnet_Val As FHV7AI_Common.NLabel
    Friend WithEvents lblController As FHV7AI_Common.NLabel
    Friend WithEvents lblControllerSubnet As FHV7AI_Common.NLabel
    Friend WithEvents lblControllerIPAddr As FHV7AI_Common.NLabel
    Friend WithEvents lblControllerIPAddr_Val As FHV7AI_Common.NLabel
    Friend WithEvents lblControllerDefGareway_Val As FHV7AI_Common.NLabel
    Friend WithEvents lblControllerSubnet_Val As FHV7AI_Common.NLabel
    Friend WithEvents flpDataOutput As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblDataOutputComm As FHV7AI_Common.NLabel
    Friend WithEvents flpCommParam As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblCommParam As FHV7AI_Common.NLabel
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblEtherNetSetting As FHV7AI_Common.NLabel
    Friend WithEvents lblTCPSetting As FHV7AI_Common.NLabel
    Friend WithEvents FlowLayoutPanel5 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblHandShake As FHV7AI_Common.NLabel
    Friend WithEvents lblToggle As FHV7AI_Common.NLabel
    Friend WithEvents FlowLayoutPanel4 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblPortNo As FHV7AI_Common.NLabel
    Friend WithEvents txtBoxPortNo As System.Windows.Forms.TextBox
    Friend WithEvents lbCurrectSettingDataOutput As FHV7AI_Common.NLabel
    Friend WithEvents lbCurrectDataOutput As FHV7AI_Common.NLabel
    Friend WithEvents btnSetDataOutput As FHV7AI_Common.NButton
    Friend WithEvents btnSetIPAddr As FHV7AI_Common.NButton
    Friend WithEvents ToggleSwitch1 As FHV7AI_Common.NToggleSwitch
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnSkb As FHV7AI_Common.NButton

End Class
