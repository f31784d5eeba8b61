' Lets the user view and edit the PLC link settings stored under the "UdpPlcLink" section: this
' unit's TCP/IP addressing, the destination address and port, three PLC memory areas, a response
' timeout and an output-control mode. On load the form fills its labels and combo boxes from the
' text data, copies the stored values into the controls through DataLoad, and then SetItemEnabled
' may lock the TCP/IP panel. OK writes the controls back through DataSave and closes the form,
' while Cancel closes it without writing anything. Memory areas appear as combo indices but are
' stored as numeric codes, converted by the MemAreaIndex2Code and MemAreaCode2Index pair.
Option Strict On
Imports FZ_FormBase.FZ_FormBase
Imports FZ_PanDAForm
Imports FZ_CustomControl.SharedClass

Public Class EtherPLCLinkForm

	''' <summary>
	''' The order of steps matters here. SetupMenuLabel opens the text data that the GetText calls
	''' in SetupCmbItems also read. The combo boxes must also hold their items before DataLoad
	''' assigns their SelectedIndex, because assigning an index past the item count throws. Only
	''' OutOfMemoryException is caught, so any other exception leaves this handler.
	''' </summary>
	Private Sub EtherPLCLinkForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Try
            'ウィンドウスタイル設定
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            '表示テキスト設定
            SetupMenuLabel()
            'リスト、コンボボックスの初期化
            SetupCmbItems()
            btnTabSwitch.TabControl = tabEtherPLC

            'データロード
            Call DataLoad()
            ' The address from GetLocalIPAddress is always written to the label, but the label is
            ' only shown when automatic addressing is selected.
            lblDHCPIPAddress.Text = FZ_SharedClass.GetLocalIPAddress()
            ' Visibility is set directly here because the radio handlers run only when Checked
            ' actually changes. If DataLoad checks a button that was already checked, neither
            ' handler fires.
            If (Me.rdoIPAuto.Checked = True) Then
                lblDHCPIPAddress.Visible = True
            Else
                lblDHCPIPAddress.Visible = False
            End If
            ' This runs after DataLoad so any panel lock applies to the loaded values. A disabled
            ' TCP/IP panel also makes DataSave skip writing the four address keys and the DHCP
            ' flag.
            SetItemEnabled()

            Exit Sub
        Catch ex As OutOfMemoryException
            ' The inner Try swallows any error raised while reporting or closing, so this handler
            ' never throws from its catch block.
            Try
                ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch
            End Try
        End Try
	End Sub

    ''' <summary>
    ''' OpenTextData must run before any GetText call. The call here also serves SetupCmbItems,
    ''' which Load runs next without reopening the text data.
    ''' </summary>
    Friend Sub SetupMenuLabel()
		OpenTextData("FZ-PanDASupport")

		Text = GetText("EthernetTitle") + " - " + GetText("PLCLinkTitle")
		Me.pnlInput.TitleText = GetText("EthernetInput")
		Me.lblDestination.Text = GetText("EthernetDestination")
		Me.lblPortNumber.Text = GetText("EthernetPortNumber")
		Me.pnlTCPIP.TitleText = GetText("EthernetTCPIP")
		Me.rdoIPAuto.Text = GetText("EthernetObtainIPAuto")
		Me.rdoFollowIP.Text = GetText("EthernetUseFollowingIP")
		Me.lblIPAddress.Text = GetText("EthernetIPAddress")
		Me.lblSubnetMask.Text = GetText("EthernetSubnetMask")
        Me.lblGateway.Text = GetText("EthernetDefaultGateway")
		Me.lblDNSServer.Text = GetText("EthernetDNSServer")

		Me.tabSetting.Text = GetText("SerialSetting")
        Me.tabPLCLink.Text = GetText("PLCLinkTitle")

        Me.lblAreaOpe.Text = GetText("PLCLinkOperationArea")
        Me.lblAreaOpeType.Text = GetText("PLCLinkAreaType")
        Me.lblAreaOpeAddress.Text = GetText("PLCLinkAreaAddress")
        Me.lblAreaResponse.Text = GetText("PLCLinkResponseArea")
        Me.lblAreaResponseType.Text = GetText("PLCLinkAreaType")
        Me.lblAreaResponseAddress.Text = GetText("PLCLinkAreaAddress")
        Me.lblAreaDataOut.Text = GetText("PLCLinkDataOutArea")
        Me.lblAreaDataOutType.Text = GetText("PLCLinkAreaType")
        Me.lblAreaDataOutAddress.Text = GetText("PLCLinkAreaAddress")
        Me.lblRetry.Text = GetText("PLCLinkRetry")

		Me.btnOK.Text = GetText("MenuOK")
		Me.btnCancel.Text = GetText("MenuCancel")
		Me.btnHelp.Text = GetText("MenuHelp")

        ' Each time the labels are set up, the form starts on its first tab.
        Me.TabEtherPLC.SelectedIndex = 0
    End Sub

	''' <summary>
	''' DropDownList blocks typed text, so SelectedIndex is always a list position or -1. The 18
	''' area-type entries are added in the same order for all three combos, and that position is
	''' what MemAreaIndex2Code maps to a code. Inserting or reordering entries therefore changes
	''' which code gets saved.
	''' </summary>
	Friend Sub SetupCmbItems()
		Me.cmbAreaDataOutType.DropDownStyle = ComboBoxStyle.DropDownList
		Me.cmbAreaOpeType.DropDownStyle = ComboBoxStyle.DropDownList
		Me.cmbAreaResponseType.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cmbOutputControl.DropDownStyle = ComboBoxStyle.DropDownList

		Me.cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType0"))
        Me.cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType1"))
        Me.cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType2"))
        Me.cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType3"))
        Me.cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType4"))
        Me.cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType5"))
        Me.cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType6"))
        Me.cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType7"))
        Me.cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType8"))
        Me.cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType9"))
        Me.cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType10"))
        Me.cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType11"))
        Me.cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType12"))
        Me.cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType13"))
        Me.cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType14"))
        Me.cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType15"))
        Me.cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType16"))
        Me.cmbAreaOpeType.Items.Add(GetText("PLCLinkAreaType17"))

		Me.cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType0"))
        Me.cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType1"))
        Me.cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType2"))
        Me.cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType3"))
        Me.cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType4"))
        Me.cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType5"))
        Me.cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType6"))
        Me.cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType7"))
        Me.cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType8"))
        Me.cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType9"))
        Me.cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType10"))
        Me.cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType11"))
        Me.cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType12"))
        Me.cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType13"))
        Me.cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType14"))
        Me.cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType15"))
        Me.cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType16"))
        Me.cmbAreaResponseType.Items.Add(GetText("PLCLinkAreaType17"))

		Me.cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType0"))
        Me.cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType1"))
        Me.cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType2"))
        Me.cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType3"))
        Me.cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType4"))
        Me.cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType5"))
        Me.cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType6"))
        Me.cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType7"))
        Me.cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType8"))
        Me.cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType9"))
        Me.cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType10"))
        Me.cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType11"))
        Me.cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType12"))
        Me.cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType13"))
        Me.cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType14"))
        Me.cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType15"))
        Me.cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType16"))
        Me.cmbAreaDataOutType.Items.Add(GetText("PLCLinkAreaType17"))

        ' The output-control position is stored as is: 0 is the first entry and 1 is the handshake
        ' entry.
        Me.cmbOutputControl.Items.Add(GetText("PLCLinkOutputControlNone"))
        Me.cmbOutputControl.Items.Add(GetText("PLCLinkOutputControlHandShake"))
    End Sub
    ''' <summary>
    ''' DataLoad reads each key with a fallback and copies it into the controls. A dotted address
    ''' string is split into four parts, one numeric box per part.
    ''' </summary>
    Private Sub DataLoad()
        Dim ipAddress As String
        Dim subnetMask As String
        Dim defaultGateway As String
        Dim dnsServer As String
        Dim destIpAddress As String

        ipAddress = ""
        ' A stored value of 0, which is also the fallback when the key is missing, selects the
        ' fixed-address button. Any other value selects automatic addressing. Checking a button
        ' raises its CheckedChanged handler, which enables or disables the address boxes.
        If FZ_SharedClass.GetSystemDataInt("UdpPlcLink", "enableDhcp", 0) = 0 Then
            Me.rdoFollowIP.Checked = True
        Else
            Me.rdoIPAuto.Checked = True
        End If

        'IPアドレス
        GetSystemData("UdpPlcLink", "ipAddress", ipAddress)
        ' An empty stored value falls back to a fixed default. A stored string without four
        ' dot-separated numeric parts leaves that address's remaining boxes as they are, and
        ' loading goes on.
        If ipAddress = "" Then
            ipAddress = "192.168.100.100"
        End If
        Dim ipArray(3) As String
        Try
            ipArray = ipAddress.Split("."c)
            Me.numIP1.Value = CDbl(ipArray(0))
            Me.numIP2.Value = CDbl(ipArray(1))
            Me.numIP3.Value = CDbl(ipArray(2))
            Me.numIP4.Value = CDbl(ipArray(3))
        Catch
        End Try
        'サブネットマスク
        GetSystemData("UdpPlcLink", "subnetMask", subnetMask)
        If subnetMask = "" Then
            subnetMask = "255.255.255.0"
        End If
        Dim maskArray(3) As String
        Try
            maskArray = subnetMask.Split("."c)
            Me.numMask1.Value = CDbl(maskArray(0))
            Me.numMask2.Value = CDbl(maskArray(1))
            Me.numMask3.Value = CDbl(maskArray(2))
            Me.numMask4.Value = CDbl(maskArray(3))
        Catch
        End Try
        'デフォルトゲートウェイ
        GetSystemData("UdpPlcLink", "defaultGateway", defaultGateway)
        If defaultGateway = "" Then
            defaultGateway = "192.168.100.1"
        End If
        Dim gatewayArray(3) As String
        Try
            gatewayArray = defaultGateway.Split("."c)
            Me.numGateway1.Value = CDbl(gatewayArray(0))
            Me.numGateway2.Value = CDbl(gatewayArray(1))
            Me.numGateway3.Value = CDbl(gatewayArray(2))
            Me.numGateway4.Value = CDbl(gatewayArray(3))
        Catch
        End Try
        'DNSサーバー
        GetSystemData("UdpPlcLink", "dns", dnsServer)
        If dnsServer = "" Then
            dnsServer = "10.5.5.1"
        End If
        Dim dnsArray(3) As String
        Try
            dnsArray = dnsServer.Split("."c)
            Me.numServer1.Value = CDbl(dnsArray(0))
            Me.numServer2.Value = CDbl(dnsArray(1))
            Me.numServer3.Value = CDbl(dnsArray(2))
            Me.numServer4.Value = CDbl(dnsArray(3))
        Catch
        End Try
        'ポートNo
        Me.numPortNumber.Value = FZ_SharedClass.GetSystemDataInt("UdpPlcLink", "portNo", 9600)

        'デスティネーションIPアドレス
        GetSystemData("UdpPlcLink", "destIpAddress", destIpAddress)
        ' With no stored destination, all four destination boxes load as 0.
        If destIpAddress = "" Then
            destIpAddress = "0.0.0.0"
        End If
        Dim destIpArray(3) As String
        Try
            destIpArray = destIpAddress.Split("."c)
            Me.numDestination1.Value = CDbl(destIpArray(0))
            Me.numDestination2.Value = CDbl(destIpArray(1))
            Me.numDestination3.Value = CDbl(destIpArray(2))
            Me.numDestination4.Value = CDbl(destIpArray(3))
        Catch
        End Try

        'PLC 動作指示エリア
        Me.cmbAreaOpeType.SelectedIndex = MemAreaCode2Index(FZ_SharedClass.GetSystemDataInt("UdpPlcLink", "commandArea", 176))
        ' Each area pairs a type with a start address. The type is read just above as a stored
        ' code (fallback 176) and turned into a combo index by MemAreaCode2Index. The address is
        ' read here, with fallbacks of 0, 100 and 200 for the command, response and output areas.
        Me.numAreaOpeAddress.Value = FZ_SharedClass.GetSystemDataInt("UdpPlcLink", "commandMemoryAddress", 0)

        'PLC 応答データエリア
        Me.cmbAreaResponseType.SelectedIndex = MemAreaCode2Index(FZ_SharedClass.GetSystemDataInt("UdpPlcLink", "responseArea", 176))
        Me.numAreaResponseAddress.Value = FZ_SharedClass.GetSystemDataInt("UdpPlcLink", "responseMemoryAddress", 100)

        'PLC データ出力エリア
        Me.cmbAreaDataOutType.SelectedIndex = MemAreaCode2Index(FZ_SharedClass.GetSystemDataInt("UdpPlcLink", "outputArea", 176))
        Me.numAreaDataOutAddress.Value = FZ_SharedClass.GetSystemDataInt("UdpPlcLink", "outputMemoryAddress", 200)

        'PLC Link タイムアウト
        Me.valPLCLincTimeout.Value = FZ_SharedClass.GetSystemDataInt("UdpPlcLink", "responseTimeout", 10000)

        ' The stored value is used directly as the combo index, and the fallback of 1 selects the
        ' handshake entry.
        Me.cmbOutputControl.SelectedIndex = FZ_SharedClass.GetSystemDataInt("UdpPlcLink", "handshake", 1)
	End Sub
	''' <summary>
	''' DataSave writes every control back under the same keys that DataLoad reads, so the saved
	''' values round-trip on the next load.
	''' </summary>
	Private Sub DataSave()
		' When SetItemEnabled has locked the panel, the DHCP flag and the four address keys are
		' not written at all, so their stored values stay unchanged.
		If Me.pnlTCPIP.Enabled = True Then
			' This mirrors the check in DataLoad: "0" means fixed addressing and "1" means
			' automatic.
			If Me.rdoFollowIP.Checked Then
				SetSystemData("UdpPlcLink", "enableDhcp", "0")
			Else
				SetSystemData("UdpPlcLink", "enableDhcp", "1")
			End If
			SetSystemData("UdpPlcLink", "ipAddress", Me.numIP1.Value.ToString() + "." + Me.numIP2.Value.ToString() + "." + Me.numIP3.Value.ToString() + "." + Me.numIP4.Value.ToString())
			SetSystemData("UdpPlcLink", "subnetMask", Me.numMask1.Value.ToString() + "." + Me.numMask2.Value.ToString() + "." + Me.numMask3.Value.ToString() + "." + Me.numMask4.Value.ToString())
			SetSystemData("UdpPlcLink", "defaultGateway", Me.numGateway1.Value.ToString() + "." + Me.numGateway2.Value.ToString() + "." + Me.numGateway3.Value.ToString() + "." + Me.numGateway4.Value.ToString())
			SetSystemData("UdpPlcLink", "dns", Me.numServer1.Value.ToString() + "." + Me.numServer2.Value.ToString() + "." + Me.numServer3.Value.ToString() + "." + Me.numServer4.Value.ToString())
		End If

        SetSystemData("UdpPlcLink", "portNo", Me.numPortNumber.Measurement.ToString())
		SetSystemData("UdpPlcLink", "destIpAddress", Me.numDestination1.Value.ToString() + "." + Me.numDestination2.Value.ToString() + "." + Me.numDestination3.Value.ToString() + "." + Me.numDestination4.Value.ToString())

        'PLC 動作指示エリア
        SetSystemData("UdpPlcLink", "commandArea", MemAreaIndex2Code(Me.cmbAreaOpeType.SelectedIndex).ToString())
        ' The area type above is saved as its code, not its combo index. For example, index 5 is
        ' saved as 160, and on load MemAreaCode2Index(160) returns 5.
        SetSystemData("UdpPlcLink", "commandMemoryAddress", Me.numAreaOpeAddress.Value.ToString())

        'PLC 応答データエリア
        SetSystemData("UdpPlcLink", "responseArea", MemAreaIndex2Code(Me.cmbAreaResponseType.SelectedIndex).ToString())
        SetSystemData("UdpPlcLink", "responseMemoryAddress", Me.numAreaResponseAddress.Value.ToString())

        'PLC データ出力エリア
        SetSystemData("UdpPlcLink", "outputArea", MemAreaIndex2Code(Me.cmbAreaDataOutType.SelectedIndex).ToString())
        SetSystemData("UdpPlcLink", "outputMemoryAddress", Me.numAreaDataOutAddress.Value.ToString())

        'PLC Link タイムアウト
        SetSystemData("UdpPlcLink", "responseTimeout", Me.valPLCLincTimeout.Value.ToString())

        ' This is the inverse of DataLoad's direct index read. A value of -1 is written if nothing
        ' is selected.
        SetSystemData("UdpPlcLink", "handshake", Me.cmbOutputControl.SelectedIndex.ToString())
	End Sub


	''' <summary>
	''' Saving happens before closing, so the stored settings are updated even though the form goes
	''' away.
	''' </summary>
	Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
		DataSave()
		Me.Close()
	End Sub

	''' <summary>
	''' Cancel closes without calling DataSave, so edits made in the form are simply dropped.
	''' </summary>
	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		Me.Close()
	End Sub

	''' <summary>
	''' The text data is reopened before the help section name is looked up.
	''' </summary>
	Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
		Dim sectionText As String

		Me.OpenTextData("FZ-PanDASupport")

		sectionText = Me.GetText("HelpEthernetPLC")
		ShowHelp(sectionText)
	End Sub

	''' <summary>
	''' When the user switches between the buttons, both handlers fire. Each acts only for the
	''' button that became checked, so the one turning off does nothing.
	''' </summary>
	Private Sub rdoIPAuto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoIPAuto.CheckedChanged
		If Me.rdoIPAuto.Checked Then
			Me.numIP1.Enabled = False
			Me.numIP2.Enabled = False
			Me.numIP3.Enabled = False
			Me.numIP4.Enabled = False
			Me.numMask1.Enabled = False
			Me.numMask2.Enabled = False
			Me.numMask3.Enabled = False
			Me.numMask4.Enabled = False
			Me.numGateway1.Enabled = False
			Me.numGateway2.Enabled = False
			Me.numGateway3.Enabled = False
            Me.numGateway4.Enabled = False
            Me.lblDHCPIPAddress.Visible = True
		End If
	End Sub

	Private Sub rdoFollowIP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoFollowIP.CheckedChanged
		If Me.rdoFollowIP.Checked Then
			Me.numIP1.Enabled = True
			Me.numIP2.Enabled = True
			Me.numIP3.Enabled = True
			Me.numIP4.Enabled = True
			Me.numMask1.Enabled = True
			Me.numMask2.Enabled = True
			Me.numMask3.Enabled = True
			Me.numMask4.Enabled = True
			Me.numGateway1.Enabled = True
			Me.numGateway2.Enabled = True
			Me.numGateway3.Enabled = True
            Me.numGateway4.Enabled = True
            Me.lblDHCPIPAddress.Visible = False
		End If
	End Sub

    ''' <summary>
    ''' The table position is the combo index and the value is the stored code. For example, index 4
    ''' gives 130. An index outside 0 to 17, including -1 when nothing is selected, makes the array
    ''' access throw, and the catch returns 0.
    ''' </summary>
    Public Function MemAreaIndex2Code(ByVal AreaIndex As Integer) As Integer
        Dim MemArea() As Integer = New Integer() {
            176,
            177,
            178,
            179,
            130,
            160,
            161,
            162,
            163,
            164,
            165,
            166,
            167,
            168,
            169,
            170,
            171,
            172
        }

        Try
            Return MemArea(AreaIndex)
        Catch
            '不正な値だった場合
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' This is the inverse of MemAreaIndex2Code: for example, 130 gives 4. Any code not in the
    ''' table also returns 0, so unknown codes show as the first entry, the same as 176. Saving such
    ''' an entry then writes 176.
    ''' </summary>
    Public Function MemAreaCode2Index(ByVal AreaCode As Integer) As Integer
        Select Case AreaCode
            Case 176
                Return 0
            Case 177
                Return 1
            Case 178
                Return 2
            Case 179
                Return 3
            Case 130
                Return 4
            Case 160
                Return 5
            Case 161
                Return 6
            Case 162
                Return 7
            Case 163
                Return 8
            Case 164
                Return 9
            Case 165
                Return 10
            Case 166
                Return 11
            Case 167
                Return 12
            Case 168
                Return 13
            Case 169
                Return 14
            Case 170
                Return 15
            Case 171
                Return 16
            Case 172
                Return 17
            Case Else
                Return 0
        End Select
    End Function

	''' <summary>
	''' This only ever disables the TCP/IP panel and never re-enables it. It relies on the panel
	''' being enabled when the form opens.
	''' </summary>
	Private Sub SetItemEnabled()
		Dim op As FZ_FormBase.FZ_FormBase.OperatingMode
		Dim coreRa As Integer


		op = FZ_FormBase.FZ_FormBase.GetOperatingMode()
		coreRa = FZ_PanDAForm.FZ_PanDAForm.GetCoreRANo()

		' The panel is locked only when both conditions hold: GetCoreRANo returns nonzero and the
		' operating mode is MODE_MANUAL.
		If (coreRa <> 0) Then
			If (op = FZ_FormBase.FZ_FormBase.OperatingMode.MODE_MANUAL) Then
				Me.pnlTCPIP.Enabled = False
			End If
		End If
	End Sub
End Class
