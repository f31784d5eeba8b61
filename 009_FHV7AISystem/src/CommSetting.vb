Imports FHV7AI_Common

Public Class CommSetting
    Inherits SettingBase

    ''' <summary>
    ''' Localized captions for the handshake label, loaded once in Load and swapped into lblToggle
    ''' whenever the switch changes.
    ''' </summary>
    Private lblText_HandShakeOn As String = ""
    Private lblText_HandShakeOff As String = ""
    ''' <summary>
    ''' Set to True only after the IP or output dialog closes with OK, and reset to False at the end
    ''' of Load, so NeedRestart reports whether a setting needing a restart was confirmed since the
    ''' page loaded.
    ''' </summary>
    Private isRestart As Boolean = False

    ''' <summary>
    ''' Spaceless dotted addresses taken from the IP dialog. They stay empty until that dialog is
    ''' confirmed, and SaveIPSetting and SaveData skip any empty one so the stored value remains.
    ''' </summary>
    Private saveIPAddress As String = ""
    Private saveSubnetMask As String = ""
    Private saveDefaultGateway As String = ""
    ''' <summary>
    ''' Holds one of the IOIDENT_* constants. Load and the output dialog set it, and the save
    ''' routines branch on it.
    ''' </summary>
    Private saveIoIdent As String = ""
    ''' <summary>
    ''' Localized protocol names. They serve as radio captions and as lbCurrectDataOutput text, and
    ''' the page compares that label against them to know the selected protocol.
    ''' </summary>
    Private tcpNormalName As String = ""
    Private etherNetIPName As String = ""
    Private profinetName As String = ""

    ''' <summary>
    ''' Created once and reused: each IP dialog adds these controls to its panel and removes them
    ''' again before the dialog is disposed.
    ''' </summary>
    Private mskSettingIPAddr As New IpAddressControl
    Private mskSettingSubnet As New IpAddressControl
    Private mskSettingDefGateway As New IpAddressControl

    ''' <summary>
    ''' Section names in the system data; they are also the values stored under IoModule/ioIdent2
    ''' and ioIdent3.
    ''' </summary>
    Private Const IOIDENT_TCP As String = "TcpNormal"
    Private Const IOIDENT_ETHERNETIP As String = "EtherNetIP"
    Private Const IOIDENT_PROFINET As String = "Profinet"

    '==================================================================
    ' 機能 : アップデートが必要かどうかのフラグを取得する
    '------------------------------------------------------------------
    Public ReadOnly Property NeedRestart() As Boolean
        Get
            Return Me.isRestart
        End Get
    End Property

    '==================================================================
    ' 機能 : データをDBに保存する
    '------------------------------------------------------------------
    Public Sub SaveData()

        ' Writes the same entries as SaveIPSetting followed by SaveOutputSetting. ioIdent2 is
        ' always set to TcpNormal with pendUpdate "1", and the port is always written from the
        ' text box.
        FZ_FormBase.FZ_FormBase.SetSystemData("IoModule", "ioIdent2", IOIDENT_TCP)
        FZ_FormBase.FZ_FormBase.SetSystemData(IOIDENT_TCP, "pendUpdate", "1")
        'PORT番号
        FZ_FormBase.FZ_FormBase.SetSystemData(IOIDENT_TCP, "portNo", Me.txtBoxPortNo.Text)
        'IPアドレス
        If Me.saveIPAddress <> "" Then FZ_FormBase.FZ_FormBase.SetSystemData(IOIDENT_TCP, "ipAddress2", Me.saveIPAddress)
        'サブネットマスク
        If Me.saveSubnetMask <> "" Then FZ_FormBase.FZ_FormBase.SetSystemData(IOIDENT_TCP, "subnetMask2", Me.saveSubnetMask)
        'デフォルトゲートウェイ
        If Me.saveDefaultGateway <> "" Then FZ_FormBase.FZ_FormBase.SetSystemData(IOIDENT_TCP, "defaultGateway2", Me.saveDefaultGateway)

        ' TcpNormal clears ioIdent3 to an empty string and leaves the handshake macro untouched.
        ' The other two protocols store their name and map the switch to macro value "2" when on
        ' and "1" when off.
        If Me.saveIoIdent = IOIDENT_TCP Then
            FZ_FormBase.FZ_FormBase.SetSystemData("IoModule", "ioIdent3", "")
        ElseIf Me.saveIoIdent = IOIDENT_ETHERNETIP Then
            FZ_FormBase.FZ_FormBase.SetSystemData("IoModule", "ioIdent3", IOIDENT_ETHERNETIP)
            If Me.ToggleSwitch1.Checked = True Then
                FZ_FormBase.FZ_FormBase.SetSystemData("macro_sy", "COMMSET_REQ_HANDSHAKE&&", "2")
            Else
                FZ_FormBase.FZ_FormBase.SetSystemData("macro_sy", "COMMSET_REQ_HANDSHAKE&&", "1")
            End If
        Else
            FZ_FormBase.FZ_FormBase.SetSystemData("IoModule", "ioIdent3", IOIDENT_PROFINET)
            If Me.ToggleSwitch1.Checked = True Then
                FZ_FormBase.FZ_FormBase.SetSystemData("macro_sy", "COMMSET_REQ_HANDSHAKE&&", "2")
            Else
                FZ_FormBase.FZ_FormBase.SetSystemData("macro_sy", "COMMSET_REQ_HANDSHAKE&&", "1")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Called right after the IP dialog returns OK. Only the addresses chosen there are non-empty,
    ''' so only those overwrite the stored ones.
    ''' </summary>
    Private Sub SaveIPSetting()

        FZ_FormBase.FZ_FormBase.SetSystemData("IoModule", "ioIdent2", IOIDENT_TCP)
        FZ_FormBase.FZ_FormBase.SetSystemData(IOIDENT_TCP, "pendUpdate", "1")
        'PORT番号
        FZ_FormBase.FZ_FormBase.SetSystemData(IOIDENT_TCP, "portNo", Me.txtBoxPortNo.Text)
        'IPアドレス
        If Me.saveIPAddress <> "" Then FZ_FormBase.FZ_FormBase.SetSystemData(IOIDENT_TCP, "ipAddress2", Me.saveIPAddress)
        'サブネットマスク
        If Me.saveSubnetMask <> "" Then FZ_FormBase.FZ_FormBase.SetSystemData(IOIDENT_TCP, "subnetMask2", Me.saveSubnetMask)
        'デフォルトゲートウェイ
        If Me.saveDefaultGateway <> "" Then FZ_FormBase.FZ_FormBase.SetSystemData(IOIDENT_TCP, "defaultGateway2", Me.saveDefaultGateway)
    End Sub

    ''' <summary>
    ''' Called right after the output dialog returns OK, once saveIoIdent holds the chosen protocol.
    ''' Its branches match the second half of SaveData.
    ''' </summary>
    Private Sub SaveOutputSetting()

        If Me.saveIoIdent = IOIDENT_TCP Then
            FZ_FormBase.FZ_FormBase.SetSystemData("IoModule", "ioIdent3", "")
        ElseIf Me.saveIoIdent = IOIDENT_ETHERNETIP Then
            FZ_FormBase.FZ_FormBase.SetSystemData("IoModule", "ioIdent3", IOIDENT_ETHERNETIP)
            If Me.ToggleSwitch1.Checked = True Then
                FZ_FormBase.FZ_FormBase.SetSystemData("macro_sy", "COMMSET_REQ_HANDSHAKE&&", "2")
            Else
                FZ_FormBase.FZ_FormBase.SetSystemData("macro_sy", "COMMSET_REQ_HANDSHAKE&&", "1")
            End If
        Else
            FZ_FormBase.FZ_FormBase.SetSystemData("IoModule", "ioIdent3", IOIDENT_PROFINET)
            If Me.ToggleSwitch1.Checked = True Then
                FZ_FormBase.FZ_FormBase.SetSystemData("macro_sy", "COMMSET_REQ_HANDSHAKE&&", "2")
            Else
                FZ_FormBase.FZ_FormBase.SetSystemData("macro_sy", "COMMSET_REQ_HANDSHAKE&&", "1")
            End If
        End If

    End Sub
    '==================================================================
    ' 機能：データロード時に発生
    ' GetSystemdata()でDBからデータを取得してコントロールにセットする
    '------------------------------------------------------------------
    Private Sub CommSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The port is checked once the page has shown it (Mono validates every control on closing).
        Me.txtBoxPortNo.CausesValidation = True
        ' Theme colours are applied below after all the texts are loaded.
        Dim theme As ThemeBase = SystemTheme.Theme
        ' テクストデータを取得
        Dim Data As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, 0)
        Me.lblText_HandShakeOn = FZ_FormBase.FZ_FormBase.GetText(Data, "lblToggle_ON")                          'ハンドシェイクON
        Me.lblText_HandShakeOff = FZ_FormBase.FZ_FormBase.GetText(Data, "lblToggle_OFF")                    'ハンドシェイクOFF
        Me.lblIPAddress.Text = FZ_FormBase.FZ_FormBase.GetText(Data, "lblIPAddress")
        Me.lblNowSettingVal.Text = FZ_FormBase.FZ_FormBase.GetText(Data, "CommSetting_lblNowSettingVal")
        Me.lblPC.Text = FZ_FormBase.FZ_FormBase.GetText(Data, "CommSetting_lblPC")
        Me.lblPCIPAddr.Text = FZ_FormBase.FZ_FormBase.GetText(Data, "CommSetting_lblPCIPAddr")
        Me.lblPCSubnet.Text = FZ_FormBase.FZ_FormBase.GetText(Data, "CommSetting_lblPCSubnet")
        Me.lblPCDefGareway.Text = FZ_FormBase.FZ_FormBase.GetText(Data, "CommSetting_lblPCDefGareway")
        Me.lblController.Text = FZ_FormBase.FZ_FormBase.GetText(Data, "CommSetting_lblController")
        Me.lblControllerIPAddr.Text = FZ_FormBase.FZ_FormBase.GetText(Data, "CommSetting_lblControllerIPAddr")
        Me.lblControllerSubnet.Text = FZ_FormBase.FZ_FormBase.GetText(Data, "CommSetting_lblControllerSubnet")
        Me.lblControllerDefGareway.Text = FZ_FormBase.FZ_FormBase.GetText(Data, "CommSetting_lblControllerDefGareway")
        Me.btnSetIPAddr.Text = FZ_FormBase.FZ_FormBase.GetText(Data, "Setting")
        Me.lblDataOutputComm.Text = FZ_FormBase.FZ_FormBase.GetText(Data, "CommSetting_lblDataOutputComm")
        Me.lbCurrectSettingDataOutput.Text = FZ_FormBase.FZ_FormBase.GetText(Data, "CommSetting_lbCurrectSettingDataOutput")
        Me.btnSetDataOutput.Text = FZ_FormBase.FZ_FormBase.GetText(Data, "Setting")
        Me.lblCommParam.Text = FZ_FormBase.FZ_FormBase.GetText(Data, "CommSetting_lblCommParam")
        Me.lblTCPSetting.Text = FZ_FormBase.FZ_FormBase.GetText(Data, "CommSetting_lblTCPSetting")
        Me.lblPortNo.Text = FZ_FormBase.FZ_FormBase.GetText(Data, "CommSetting_lblPortNo")
        Me.lblEtherNetSetting.Text = FZ_FormBase.FZ_FormBase.GetText(Data, "CommSetting_lblEtherNetSetting")
        Me.lblHandShake.Text = FZ_FormBase.FZ_FormBase.GetText(Data, "CommSetting_lblHandShake")
        ' These three names must be loaded before the protocol branch below, because
        ' lbCurrectDataOutput is set to one of them and later compared with them.
        Me.tcpNormalName = FZ_FormBase.FZ_FormBase.GetText(Data, "CommSetting_TcpNormalName")
        Me.etherNetIPName = FZ_FormBase.FZ_FormBase.GetText(Data, "CommSetting_EtherNetIPName")
        Me.profinetName = FZ_FormBase.FZ_FormBase.GetText(Data, "CommSetting_ProfinetName")

        Me.BackColor = theme.BackColor
        Me.flpIPAddr.BackColor = theme.PanelColor
        Me.flpDataOutput.BackColor = theme.PanelColor
        Me.flpCommParam.BackColor = theme.PanelColor

        Me.flpIPAddr.BorderStyle = BorderStyle.None
        Me.flpDataOutput.BorderStyle = BorderStyle.None
        Me.flpCommParam.BorderStyle = BorderStyle.None

        Dim ioIdent2 As String = ""
        Dim ipAddress As String = ""
        Dim subnetMask As String = ""
        Dim defaultGateway As String = ""

        ' ioIdent2 is read first because its value names the section that holds the address and
        ' port keys read next.
        FZ_FormBase.FZ_FormBase.GetSystemData("IoModule", "ioIdent2", ioIdent2)
        FZ_FormBase.FZ_FormBase.GetSystemData(ioIdent2, "ipAddress2", ipAddress)
        FZ_FormBase.FZ_FormBase.GetSystemData(ioIdent2, "subnetMask2", subnetMask)
        FZ_FormBase.FZ_FormBase.GetSystemData(ioIdent2, "defaultGateway2", defaultGateway)

        'IPコントロールにセット
        Me.lblControllerIPAddr_Val.Text = ipAddress
        Me.lblControllerSubnet_Val.Text = subnetMask
        Me.lblControllerDefGareway_Val.Text = defaultGateway

        Dim strAddressPC As String = ""
        Dim strSubnetPC As String = ""
        Dim strGatewayPC As String = ""

        'PCと同じネットワークのIPを取得
        GetPCIP(ipAddress, strAddressPC, strSubnetPC, strGatewayPC)
        Me.lblPCIPAddr_Val.Text = strAddressPC
        Me.lblPCSubnet_Val.Text = strSubnetPC
        Me.lblPCDefGareway_Val.Text = strGatewayPC

        Dim ioIdent3 As String = ""
        Dim handshake As String = ""
        FZ_FormBase.FZ_FormBase.GetSystemData("IoModule", "ioIdent3", ioIdent3)

        ' Only EtherNetIP or Profinet read a handshake entry, and "1" turns the switch on. Any
        ' other ioIdent3, including empty, falls to TcpNormal with the switch forced on.
        If ioIdent3 = IOIDENT_ETHERNETIP Then
            FZ_FormBase.FZ_FormBase.GetSystemData(IOIDENT_ETHERNETIP, "handshake", handshake)
            If handshake = "1" Then
                Me.ToggleSwitch1.Checked = True
            Else
                Me.ToggleSwitch1.Checked = False
            End If
            Me.lbCurrectDataOutput.Text = Me.etherNetIPName
            Me.saveIoIdent = IOIDENT_ETHERNETIP
        ElseIf ioIdent3 = IOIDENT_PROFINET Then
            FZ_FormBase.FZ_FormBase.GetSystemData(IOIDENT_PROFINET, "handshake", handshake)
            If handshake = "1" Then
                Me.ToggleSwitch1.Checked = True
            Else
                Me.ToggleSwitch1.Checked = False
            End If
            Me.lbCurrectDataOutput.Text = Me.profinetName
            Me.saveIoIdent = IOIDENT_PROFINET
        Else
            Me.lbCurrectDataOutput.Text = Me.tcpNormalName
            Me.saveIoIdent = IOIDENT_TCP
            Me.ToggleSwitch1.Checked = True
        End If
        ' The handshake variable is reused here only as a buffer for the port read from the
        ' ioIdent2 section.
        FZ_FormBase.FZ_FormBase.GetSystemData(ioIdent2, "portNo", handshake)
        Me.txtBoxPortNo.Text = handshake

        ' テクストデータを閉じる
        FZ_FormBase.FZ_FormBase.CloseTextData(Data)

        'トグルボタンの文字列をセットする
        If Me.ToggleSwitch1.Checked = True Then
            Me.lblToggle.Text = Me.lblText_HandShakeOn
        Else
            Me.lblToggle.Text = Me.lblText_HandShakeOff
        End If

        ' Enables or disables the handshake controls from the protocol label set above.
        CommParam_DisplayUpdate()

        isRestart = False

    End Sub
    ''' <summary>
    ''' Compares the first four bytes of targetIP with each IPv4 address of every Ethernet interface
    ''' that is up, under that address's own mask. On every match it overwrites the three ByRef
    ''' outputs, so the last matching address wins, and any output not assigned keeps the caller's
    ''' value.
    ''' </summary>
    Private Sub GetPCIP(targetIP As String, ByRef ipAddr As String, ByRef subnetMask As String, ByRef defaultGateway As String)

        ' 目標のIPアドレスをバイト配列に変換
        Dim targetBytes As Byte() = System.Net.IPAddress.Parse(targetIP).GetAddressBytes()

        Dim networkInterfaces As System.Net.NetworkInformation.NetworkInterface() = System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()

        For Each ni As System.Net.NetworkInformation.NetworkInterface In networkInterfaces
            ' アクティブなインターフェースを確認
            If ni.OperationalStatus = System.Net.NetworkInformation.OperationalStatus.Up AndAlso _
                   ni.NetworkInterfaceType = System.Net.NetworkInformation.NetworkInterfaceType.Ethernet Then

                Dim props As System.Net.NetworkInformation.IPInterfaceProperties = ni.GetIPProperties()

                ' 各IPアドレスを確認
                For Each ipInfo As System.Net.NetworkInformation.UnicastIPAddressInformation In props.UnicastAddresses

                    'IPv4の場合
                    If ipInfo.Address.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then

                        Dim interfaceBytes As Byte() = ipInfo.Address.GetAddressBytes()
                        Dim maskBytes As Byte() = ipInfo.IPv4Mask.GetAddressBytes()

                        ' ネットワークアドレスを計算
                        Dim isSameNetwork As Boolean = True

                        For j As Integer = 0 To 3
                            If (interfaceBytes(j) And maskBytes(j)) <> (targetBytes(j) And maskBytes(j)) Then
                                isSameNetwork = False
                                Exit For
                            End If
                        Next

                        If isSameNetwork Then
                            ipAddr = ipInfo.Address.ToString()
                            subnetMask = String.Join(".", Array.ConvertAll(maskBytes, Function(b) b.ToString()))

                            ' If the interface lists several IPv4 gateways, the last one is kept.
                            For Each gateway As System.Net.NetworkInformation.GatewayIPAddressInformation In props.GatewayAddresses
                                If gateway.Address.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then
                                    defaultGateway = gateway.Address.ToString()
                                End If
                            Next
                        End If
                    End If
                Next
            End If
        Next
    End Sub
    Private Sub btnSetIPAddr_Click(sender As Object, e As EventArgs) Handles btnSetIPAddr.Click

        ' When GetSystemInfo returns -1 for VirtualErr, an error message is shown and no dialog is
        ' built.
        If (FZ_FormBase.FZ_FormBase.GetSystemInfo(FZ_FormBase.FZ_FormBase.SystemInfoKind.VirtualErr) = -1) Then
            MessageDialog.Show(False, False, False, True, False, "Error", "SIMError_Message", SystemTheme, Me.TopLevelControl, New Size(0, 0))
            Return
        End If

        ' テクストデータを開く
        Dim Data As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, 0)

        Dim dlgIPAddress As New NDialog
        dlgIPAddress.btnOKVisible = True
        dlgIPAddress.btnAbortVisible = False
        dlgIPAddress.btnApplyVisible = False
        dlgIPAddress.btnCancelVisible = True
        dlgIPAddress.btnCloseVisible = False
        dlgIPAddress.Theme = SystemTheme
        dlgIPAddress.Text = FZ_FormBase.FZ_FormBase.GetText(Data, "CommSetting_IPAddrSetting_Title")
        ' Labels sit at x 50 and the address controls at x 260, on rows 34 pixels apart (y 5, 39,
        ' 73), so each label lines up with its field.
        dlgIPAddress.Size = New Size(760, 240)

        Dim lblIPAddr As New NLabel
        dlgIPAddress.pnlMain.Controls.Add(lblIPAddr)
        lblIPAddr.Theme = SystemTheme
        lblIPAddr.FontSize = NLabel.FontSizeEnum.Medium
        lblIPAddr.Text = FZ_FormBase.FZ_FormBase.GetText(Data, "CommSetting_IPAddrSetting_IPAddr")
        lblIPAddr.AutoSize = True
        lblIPAddr.Location = New System.Drawing.Point(50, 5)

        Dim lblSubnet As New NLabel
        dlgIPAddress.pnlMain.Controls.Add(lblSubnet)
        lblSubnet.Theme = SystemTheme
        lblSubnet.FontSize = NLabel.FontSizeEnum.Medium
        lblSubnet.Text = FZ_FormBase.FZ_FormBase.GetText(Data, "CommSetting_IPAddrSetting_Subnet")
        lblSubnet.AutoSize = True
        lblSubnet.Location = New System.Drawing.Point(50, 39)

        Dim lblDefaultGatway As New NLabel
        dlgIPAddress.pnlMain.Controls.Add(lblDefaultGatway)
        lblDefaultGatway.Theme = SystemTheme
        lblDefaultGatway.FontSize = NLabel.FontSizeEnum.Medium
        lblDefaultGatway.Text = FZ_FormBase.FZ_FormBase.GetText(Data, "CommSetting_IPAddrSetting_DefaultGateway")
        lblDefaultGatway.AutoSize = True
        lblDefaultGatway.Location = New System.Drawing.Point(50, 73)

        'IPコントロールのセット

        Dim ipAddress As New List(Of String)

        'IPアドレス
        dlgIPAddress.pnlMain.Controls.Add(Me.mskSettingIPAddr)
        Me.mskSettingIPAddr.Size = New System.Drawing.Size(160, 28)
        Me.mskSettingIPAddr.Location = New Point(260, 5)
        For Each val As String In Me.lblControllerIPAddr_Val.Text.Split("."c)
            ipAddress.Add(val.PadLeft(3, " "c))
        Next
        Me.mskSettingIPAddr.IPAddress = String.Join(".", ipAddress.ToArray())

        'サブネットマスク
        dlgIPAddress.pnlMain.Controls.Add(Me.mskSettingSubnet)
        Me.mskSettingSubnet.Size = New System.Drawing.Size(160, 28)
        Me.mskSettingSubnet.Location = New Point(260, 39)
        ipAddress.Clear()
        For Each val As String In Me.lblControllerSubnet_Val.Text.Split("."c)
            ipAddress.Add(val.PadLeft(3, " "c))
        Next
        Me.mskSettingSubnet.IPAddress = String.Join(".", ipAddress.ToArray())

        'デフォルトゲートウェイ
        dlgIPAddress.pnlMain.Controls.Add(Me.mskSettingDefGateway)
        Me.mskSettingDefGateway.Size = New System.Drawing.Size(160, 28)
        Me.mskSettingDefGateway.Location = New Point(260, 73)
        ipAddress.Clear()
        For Each val As String In Me.lblControllerDefGareway_Val.Text.Split("."c)
            ipAddress.Add(val.PadLeft(3, " "c))
        Next
        Me.mskSettingDefGateway.IPAddress = String.Join(".", ipAddress.ToArray())

        ' ソフトウェアキーボード起動ボタン
        Dim btnSkb As New NButton
        dlgIPAddress.pnlMain.Controls.Add(btnSkb)
        ' The font is disposed at the end of this method. The button itself belongs to the
        ' dialog's panel and goes with it.
        Dim skbFont As New Font("Meiryo UI", 12)
        btnSkb.Font = skbFont
        btnSkb.FontSize = NButton.FontSizeEnum.Small
        btnSkb.ForeColor = Color.Black
        btnSkb.Image = My.Resources.btnOSK_Image
        btnSkb.Location = New System.Drawing.Point(430, 68)
        btnSkb.Margin = New System.Windows.Forms.Padding(8, 0, 0, 0)
        btnSkb.Name = "btnSkb"
        btnSkb.NormalColor = System.Drawing.Color.Empty
        btnSkb.NormalTextColor = System.Drawing.Color.Empty
        btnSkb.Size = New System.Drawing.Size(54, 36)
        btnSkb.State = False
        btnSkb.TabIndex = 48
        btnSkb.Theme = SystemTheme
        btnSkb.UseVisualStyleBackColor = False
        ' Opens the on-screen keyboard, so addresses can be typed without a physical keyboard.
        AddHandler btnSkb.Click, AddressOf btnSkb_Click

        ' IPアドレスOKクリック時のイベントハンドラを定義
        AddHandler dlgIPAddress.OKClicked, AddressOf Me.IPAddrDialog_OKClicked

        ' テクストデータを閉じる
        FZ_FormBase.FZ_FormBase.CloseTextData(Data)

        'ダイアログを表示
        If dlgIPAddress.ShowDialog(Me.TopLevelControl) = DialogResult.OK Then
            ' Controller labels are updated from the spaceless values, and SaveIPSetting writes
            ' them immediately. The next opening of the dialog pads these label texts again.
            isRestart = True
            Me.saveIPAddress = Me.mskSettingIPAddr.IPAddress.Replace(" ", "")
            Me.saveSubnetMask = Me.mskSettingSubnet.IPAddress.Replace(" ", "")
            Me.saveDefaultGateway = Me.mskSettingDefGateway.IPAddress.Replace(" ", "")
            Me.lblControllerIPAddr_Val.Text = Me.saveIPAddress
            Me.lblControllerSubnet_Val.Text = Me.saveSubnetMask
            Me.lblControllerDefGareway_Val.Text = Me.saveDefaultGateway
            Me.SaveIPSetting()
        End If
        ' Removing the shared address controls before Dispose keeps them usable for the next
        ' opening, because disposing a form also disposes the controls it contains.
        dlgIPAddress.pnlMain.Controls.Remove(Me.mskSettingIPAddr)
        dlgIPAddress.pnlMain.Controls.Remove(Me.mskSettingSubnet)
        dlgIPAddress.pnlMain.Controls.Remove(Me.mskSettingDefGateway)
        dlgIPAddress.Dispose()
        skbFont.Dispose()

    End Sub

    Private Sub IPAddrDialog_OKClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        ' All three fields are checked before anything is reported, so one error message covers
        ' any number of bad fields.
        Dim hasError As Boolean = False

        ' IPアドレスのバリデーション
        If Me.CheckAddrFormat_IPAddress(Me.mskSettingIPAddr.IPAddress) = False Then
            hasError = True
        End If

        ' サブネットマスクのバリデーション
        If Me.CheckAddrFormat_SubnetMask(Me.mskSettingSubnet.IPAddress) = False Then
            hasError = True
        End If

        ' デフォルトゲートウェイのバリデーション
        If Me.CheckAddrFormat_defaultGateway(Me.mskSettingDefGateway.IPAddress) = False Then
            hasError = True
        End If

        ' いずれかに誤りがあればエラーメッセージを表示
        If hasError Then
            MessageDialog.Show(False, False, False, True, False, "Error", "ValueError_Message", SystemTheme, Me.TopLevelControl, New Size(0, 0))
            e.Cancel = True
            Return
        End If

        ' Valid input still needs the user's confirmation of the restart message. Cancel there
        ' also blocks the OK.
        Dim resultDialog As System.Windows.Forms.DialogResult = MessageDialog.Show(True, True, False, False, False, "Confirm", "CommSetting_RestartConfirmMessage", SystemTheme, Me.TopLevelControl, New Size(0, 0))
        If resultDialog = DialogResult.Cancel Then
            e.Cancel = True
        End If
    End Sub

    Private Function CheckAddrFormat_SubnetMask(ByVal txt As String) As Boolean

        ' 入力値からスペースを除去
        txt = txt.Replace(" ", "")

        Dim items() As String = txt.Split("."c)
        For Each item As String In items

            ' 空白かどうかのチェック
            If item = "" Then
                Return False
            End If

            Dim val As Integer
            ' WORD値への変換に失敗した場合はエラーとする
            If Not (Integer.TryParse(item, val)) Then
                Return False
            End If

            ' サブネットマスクの値が範囲外であればエラー
            If val < 0 OrElse val > 255 Then
                Return False
            End If

        Next

        Return True

    End Function

    Private Function CheckAddrFormat_defaultGateway(ByVal txt As String) As Boolean

        ' 入力値からスペースを除去
        txt = txt.Replace(" ", "")

        Dim items() As String = txt.Split("."c)

        For i As Integer = 0 To items.Length - 1

            ' 先頭
            If i = 0 Then

                ' 空白かどうかのチェック
                If items(i) = "" Then
                    Return False
                End If

                Dim val As Integer
                ' WORD値への変換に失敗した場合はエラーとする
                If Not (Integer.TryParse(items(i), val)) Then
                    Return False
                End If

                ' 先頭の値が範囲外であればエラー
                If val < 1 OrElse val > 223 Then
                    Return False
                End If

            Else

                ' 空白かどうかのチェック
                If items(i) = "" Then
                    Return False
                End If

                Dim val As Integer
                ' WORD値への変換に失敗した場合はエラーとする
                If Not (Integer.TryParse(items(i), val)) Then
                    Return False
                End If

                ' 値が範囲外であればエラー
                If val < 0 OrElse val > 255 Then
                    Return False
                End If
            End If
        Next

        Return True

    End Function

    Private Function CheckAddrFormat_IPAddress(ByVal txt As String) As Boolean

        ' 入力値からスペースを除去
        txt = txt.Replace(" ", "")

        Dim items() As String = txt.Split("."c)

        For i As Integer = 0 To items.Length - 1

            ' 先頭
            If i = 0 Then

                ' 空白かどうかのチェック
                If items(i) = "" Then
                    Return False
                End If

                Dim val As Integer
                ' WORD値への変換に失敗した場合はエラーとする
                If Not (Integer.TryParse(items(i), val)) Then
                    Return False
                End If

                ' 先頭の値が範囲外であればエラー
                If val < 1 OrElse val > 223 Then
                    Return False
                End If

            ElseIf i = 3 Then
                '空白かどうかのチェック
                If items(i) = "" Then
                    Return False

                End If

                Dim val As Integer
                ' WORD値への変換に失敗した場合はエラーとする
                If Not (Integer.TryParse(items(i), val)) Then
                    Return False
                End If

                ' 4桁目の値が範囲外であればエラー
                If val < 1 OrElse val > 254 Then
                    Return False
                End If
            Else

                ' 空白かどうかのチェック
                If items(i) = "" Then
                    Return False
                End If

                Dim val As Integer
                ' WORD値への変換に失敗した場合はエラーとする
                If Not (Integer.TryParse(items(i), val)) Then
                    Return False
                End If

                ' 値が範囲外であればエラー
                If val < 0 OrElse val > 255 Then
                    Return False
                End If
            End If
        Next

        Return True

    End Function
    Private Sub btnSetDataOutput_Click(sender As Object, e As EventArgs) Handles btnSetDataOutput.Click

        ' Uses the same VirtualErr check as the IP button: on -1 only the error message is shown.
        If (FZ_FormBase.FZ_FormBase.GetSystemInfo(FZ_FormBase.FZ_FormBase.SystemInfoKind.VirtualErr) = -1) Then
            MessageDialog.Show(False, False, False, True, False, "Error", "SIMError_Message", SystemTheme, Me.TopLevelControl, New Size(0, 0))
            Return
        End If

        ' テクストデータを開く
        Dim Data As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, 0)

        Dim dlgDataOutput As New NDialog
        dlgDataOutput.btnOKVisible = True
        dlgDataOutput.btnAbortVisible = False
        dlgDataOutput.btnApplyVisible = False
        dlgDataOutput.btnCancelVisible = True
        dlgDataOutput.btnCloseVisible = False
        dlgDataOutput.Theme = SystemTheme
        dlgDataOutput.Text = FZ_FormBase.FZ_FormBase.GetText(Data, "CommSetting_DataOutSetting_Title")
        dlgDataOutput.Size = New Size(500, 260)

        '無手順TCPのラジオボタン作成
        Dim rbTCP As New System.Windows.Forms.RadioButton
        ' The three radio buttons share one panel, so WinForms keeps at most one of them checked.
        dlgDataOutput.pnlMain.Controls.Add(rbTCP)
        rbTCP.ForeColor = Color.White
        ' Each radio button gets its own Font object, which is disposed after the dialog at the
        ' end of this method.
        rbTCP.Font = New Font("Meiryo UI", 16, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
        rbTCP.Text = Me.tcpNormalName
        rbTCP.AutoSize = True
        rbTCP.Location = New Point(50, 10)

        'ether netIPのラジオボタン作成
        Dim rbEther As New System.Windows.Forms.RadioButton
        dlgDataOutput.pnlMain.Controls.Add(rbEther)
        rbEther.ForeColor = Color.White
        rbEther.Font = New Font("Meiryo UI", 16, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
        rbEther.Text = Me.etherNetIPName
        rbEther.AutoSize = True
        rbEther.Location = New Point(50, 44)

        'profinetのラジオボタン作成
        Dim rbProfinet As New System.Windows.Forms.RadioButton
        dlgDataOutput.pnlMain.Controls.Add(rbProfinet)
        rbProfinet.ForeColor = Color.White
        rbProfinet.Font = New Font("Meiryo UI", 16, FontStyle.Regular, GraphicsUnit.Point, CType(128, Byte))
        rbProfinet.Text = Me.profinetName
        rbProfinet.AutoSize = True
        rbProfinet.Location = New Point(50, 78)

        ' The current choice is recognised by the label text. Anything other than the EtherNetIP
        ' or Profinet name preselects TcpNormal.
        If Me.lbCurrectDataOutput.Text = Me.etherNetIPName Then
            rbEther.Checked = True
        ElseIf Me.lbCurrectDataOutput.Text = Me.profinetName Then
            rbProfinet.Checked = True
        Else
            rbTCP.Checked = True
        End If

        ' データ出力OKクリック時のイベントハンドラを定義
        AddHandler dlgDataOutput.OKClicked, AddressOf Me.SetDataOutputDialog_OKClicked

        ' テクストデータを閉じる
        FZ_FormBase.FZ_FormBase.CloseTextData(Data)

        'ダイアログを表示
        If dlgDataOutput.ShowDialog(Me.TopLevelControl) = DialogResult.OK Then
            ' Order matters here: saveIoIdent and the label are set first, then the handshake
            ' controls are refreshed from the label, and then SaveOutputSetting writes based on
            ' saveIoIdent.
            isRestart = True
            If rbTCP.Checked = True Then
                Me.saveIoIdent = IOIDENT_TCP
                Me.lbCurrectDataOutput.Text = Me.tcpNormalName
            ElseIf rbEther.Checked = True Then
                Me.saveIoIdent = IOIDENT_ETHERNETIP
                Me.lbCurrectDataOutput.Text = Me.etherNetIPName
            Else
                Me.saveIoIdent = IOIDENT_PROFINET
                Me.lbCurrectDataOutput.Text = Me.profinetName
            End If

            Me.CommParam_DisplayUpdate()
            Me.SaveOutputSetting()

        End If
        dlgDataOutput.Dispose()
        rbTCP.Font.Dispose()
        rbEther.Font.Dispose()
        rbProfinet.Font.Dispose()

    End Sub
    ''' <summary>
    ''' Unlike the IP dialog there is no input to check, since one radio is always checked. Only the
    ''' restart confirmation can cancel the OK.
    ''' </summary>
    Private Sub SetDataOutputDialog_OKClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        Dim resultDialog As System.Windows.Forms.DialogResult = MessageDialog.Show(True, True, False, False, False, "Confirm", "CommSetting_RestartConfirmMessage", SystemTheme, Me.TopLevelControl, New Size(0, 0))
        If resultDialog = DialogResult.Cancel Then
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' The handshake controls are disabled exactly when the label shows the TcpNormal name, and
    ''' enabled for either fieldbus protocol.
    ''' </summary>
    Private Sub CommParam_DisplayUpdate()
        If Me.lbCurrectDataOutput.Text = Me.tcpNormalName Then
            Me.lblEtherNetSetting.Enabled = False
            Me.lblHandShake.Enabled = False
            Me.lblToggle.Enabled = False
            Me.ToggleSwitch1.Enabled = False
        Else
            Me.lblEtherNetSetting.Enabled = True
            Me.lblHandShake.Enabled = True
            Me.lblToggle.Enabled = True
            Me.ToggleSwitch1.Enabled = True
        End If

    End Sub

    '==================================================================
    ' 機能：キー入力時の処理
    ' 数値以外のキーが押されたときキャンセルする
    '------------------------------------------------------------------
    Private Sub txtBoxPortNo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBoxPortNo.KeyPress
        ' Control characters such as Backspace still get through. Every other non-digit key is
        ' swallowed before it reaches the text.
        If Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) Then
            e.Handled = True
        End If
    End Sub

    '==================================================================
    ' 機能：エラーチェック時の処理
    ' WORD範囲外の数値のときエラー
    '------------------------------------------------------------------
    Private Sub txtBoxPortNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtBoxPortNo.Validating

        Dim val As Integer
        ' WORD値への変換に失敗した場合はエラーとする
        If Not Integer.TryParse(Me.txtBoxPortNo.Text, val) OrElse val < 0 OrElse val > 65535 Then
            e.Cancel = True
            MessageDialog.Show(False, False, False, True, False, "Error", "CommSetting_PortInputError", SystemTheme, Me.TopLevelControl, New Size(0, 0))
        End If

    End Sub

    ''' <summary>
    ''' Catches non-digits that bypass KeyPress, such as pasted text: "80a80" becomes "8080".
    ''' </summary>
    Private Sub txtBoxPortNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBoxPortNo.TextChanged

        Dim senderBox As TextBox = CType(sender, TextBox)
        Dim validText As String = ""

        For Each c As Char In senderBox.Text
            If Char.IsDigit(c) Then
                validText &= c
            End If
        Next

        If senderBox.Text <> validText Then
            ' The caret is moved back one place on the assumption that one character was removed,
            ' and clamped at 0. Assigning Text raises TextChanged again, but that second pass
            ' finds nothing to strip.
            Dim selectStart As Integer = senderBox.SelectionStart - 1
            senderBox.Text = validText

            senderBox.SelectionStart = Math.Max(0, selectStart)
        End If
    End Sub
    Private Sub ToggleSwitch1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToggleSwitch1.CheckedChanged

        Dim ioIdent3 As String = ""
        ' The section is taken from the stored ioIdent3, so the handshake entry goes under the
        ' protocol last saved, not one only chosen in an open dialog.
        FZ_FormBase.FZ_FormBase.GetSystemData("IoModule", "ioIdent3", ioIdent3)
        ' Switch on maps to macro value "2" and handshake "1", and off maps to "1" and "0". Load
        ' reads the same handshake "1" back as on.
        If Me.ToggleSwitch1.Checked = True Then
            Me.lblToggle.Text = Me.lblText_HandShakeOn
            FZ_FormBase.FZ_FormBase.SetSystemData("macro_sy", "COMMSET_REQ_HANDSHAKE&&", "2")
            FZ_FormBase.FZ_FormBase.SetSystemData(ioIdent3, "handshake", "1")
        Else
            Me.lblToggle.Text = Me.lblText_HandShakeOff
            FZ_FormBase.FZ_FormBase.SetSystemData("macro_sy", "COMMSET_REQ_HANDSHAKE&&", "1")
            FZ_FormBase.FZ_FormBase.SetSystemData(ioIdent3, "handshake", "0")
        End If
    End Sub

    ''' <summary>
    ''' WinForms raises Leave before Validating, so the port text is checked here too: only a
    ''' value of 0 to 65535 is stored. It goes under the section named by the stored ioIdent2.
    ''' </summary>
    Private Sub txtBoxPortNo_Leave(sender As Object, e As EventArgs) Handles txtBoxPortNo.Leave
        Dim val As Integer
        ' Invalid or empty text leaves the stored port untouched, and Validating then reports the
        ' error.
        If Not Integer.TryParse(Me.txtBoxPortNo.Text, val) OrElse val < 0 OrElse val > 65535 Then Exit Sub
        Dim ioIdent2 As String = ""
        ' The section comes from the stored ioIdent2, which the save routines set to TcpNormal.
        FZ_FormBase.FZ_FormBase.GetSystemData("IoModule", "ioIdent2", ioIdent2)
        FZ_FormBase.FZ_FormBase.SetSystemData(ioIdent2, "portNo", Me.txtBoxPortNo.Text)
    End Sub
    Private Sub btnSkb_Click(sender As System.Object, e As System.EventArgs) Handles btnSkb.Click

        ' Process.Start starts the Windows on-screen keyboard and returns at once without waiting
        ' for it, so each click starts it again.
        Process.Start("osk.exe")

    End Sub
End Class
