' Edits the settings kept under the "UdpPlcLinkM" system-data section: the unit's own TCP/IP
' addressing (DHCP or fixed), a destination address and port, three PLC memory areas with type and
' start address, a response timeout and an output-control mode. On load, captions and combo items
' come from the "FZ-PanDASupport" text data. DataLoad then fills the controls from stored values,
' and SetItemEnabled may lock the TCP/IP panel. OK runs DataSave, which writes every control back
' as a string, while Cancel closes without writing. MemAreaCode2Index and MemAreaIndex2Code
' convert area types between stored codes and combo positions, so their tables must stay in step.
Imports FZ_CustomControl
Public Class EtherPLCLinkMForm

    ''' <summary>
    ''' The order is required. SetupCmbItems must fill the combos before DataLoad sets their
    ''' SelectedIndex, or those assignments would be out of range. DataLoad's radio assignments
    ''' raise the CheckedChanged handlers, which enable or disable the fixed-address boxes. Only
    ''' OutOfMemoryException is caught here, so any other exception leaves this handler uncaught.
    ''' </summary>
    Private Sub EtherPLCLinkMForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            SetupMenuLabel()
            SetupCmbItems()

            btnTabSwitch.TabControl = tabEtherPLC

            DataLoad()
            ' Visibility is set again here because assigning Checked a value it already holds
            ' raises no CheckedChanged, so the handlers may not have run.
            Me.lblDHCPIPAddress.Text = FZ_SharedClass.GetLocalIPAddress()
            If Me.rdoIPAuto.Checked = True Then
                Me.lblDHCPIPAddress.Visible = True
            Else
                Me.lblDHCPIPAddress.Visible = False
            End If

            ' Runs after DataLoad. When it disables pnlTCPIP, DataSave skips every TCP/IP key, so
            ' the stored values stay as they were.
            SetItemEnabled()

        Catch oExcept As OutOfMemoryException
            Try
                SharedClass.ExceptionOutOfMemory(oExcept, True)
                Me.Close()
            Catch ex As Exception
            End Try
        End Try
    End Sub

    Friend Sub SetupMenuLabel()
        ' OpenTextData must come before the GetText calls. The three area sections reuse the same
        ' type and address caption keys.
        OpenTextData("FZ-PanDASupport")
        Dim sEtherNet As String = GetText("EthernetTitle")
        Dim sPLCLink As String = GetText("PLCLinkTitle")
        Me.Text = sEtherNet & " - " & sPLCLink

        pnlInput.TitleText = GetText("EthernetInput")

        lblDestination.Text = GetText("EthernetDestination")
        lblPortNumber.Text = GetText("EthernetPortNumber")

        pnlTCPIP.TitleText = GetText("EthernetTCPIP")
        rdoIPAuto.Text = GetText("EthernetObtainIPAuto")
        rdoFollowIP.Text = GetText("EthernetUseFollowingIP")

        lblIPAddress.Text = GetText("EthernetIPAddress")
        lblSubnetMask.Text = GetText("EthernetSubnetMask")
        lblGateway.Text = GetText("EthernetDefaultGateway")
        lblDNSServer.Text = GetText("EthernetDNSServer")

        tabSetting.Text = GetText("SerialSetting")
        tabPLCLink.Text = GetText("PLCLinkTitle")

        '操作エリア
        lblAreaOpe.Text = GetText("PLCLinkOperationArea")
        lblAreaOpeType.Text = GetText("PLCLinkAreaType")
        lblAreaOpeAddress.Text = GetText("PLCLinkAreaAddress")

        '応答エリア
        lblAreaResponse.Text = GetText("PLCLinkResponseArea")
        lblAreaResponseType.Text = GetText("PLCLinkAreaType")
        lblAreaResponseAddress.Text = GetText("PLCLinkAreaAddress")

        'データ出力エリア
        lblAreaDataOut.Text = GetText("PLCLinkDataOutArea")
        lblAreaDataOutType.Text = GetText("PLCLinkAreaType")
        lblAreaDataOutAddress.Text = GetText("PLCLinkAreaAddress")

        lblRetry.Text = GetText("PLCLinkRetry")

        btnOK.Text = GetText("MenuOK")
        btnCancel.Text = GetText("MenuCancel")
        btnHelp.Text = GetText("MenuHelp")

        ' Every load starts on the first tab, whichever tab was shown last.
        tabEtherPLC.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Items are appended, not replaced. The three area entries must stay in the order of the code
    ''' table in MemAreaIndex2Code, because position 0, 1 and 2 maps to a code. The output-control
    ''' entries are stored by position, with 0 for none and 1 for handshake.
    ''' </summary>
    Friend Sub SetupCmbItems()
        '' デフォルトにスタイルを設定（DropDownList：テキスト部分に入力不可）
        Me.cmbAreaDataOutType.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cmbAreaOpeType.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cmbAreaResponseType.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cmbOutputControl.DropDownStyle = ComboBoxStyle.DropDownList

        ''エリア種類
        Me.cmbAreaOpeType.Items.Add(GetText("PLCLinkMAreaType0"))
        Me.cmbAreaOpeType.Items.Add(GetText("PLCLinkMAreaType1"))
        Me.cmbAreaOpeType.Items.Add(GetText("PLCLinkMAreaType2"))

        Me.cmbAreaResponseType.Items.Add(GetText("PLCLinkMAreaType0"))
        Me.cmbAreaResponseType.Items.Add(GetText("PLCLinkMAreaType1"))
        Me.cmbAreaResponseType.Items.Add(GetText("PLCLinkMAreaType2"))

        Me.cmbAreaDataOutType.Items.Add(GetText("PLCLinkMAreaType0"))
        Me.cmbAreaDataOutType.Items.Add(GetText("PLCLinkMAreaType1"))
        Me.cmbAreaDataOutType.Items.Add(GetText("PLCLinkMAreaType2"))

        ''出力制御
        Me.cmbOutputControl.Items.Add(GetText("PLCLinkOutputControlNone"))
        Me.cmbOutputControl.Items.Add(GetText("PLCLinkOutputControlHandShake"))
    End Sub

    Private Sub DataLoad()
        Dim iValue As Integer
        Dim iIndex As Integer
        Dim sValue As String = ""
        Dim asValue() As String

        ' Any nonzero stored value selects DHCP. A missing key reads as 0, which selects the fixed
        ' address.
        If FZ_SharedClass.GetSystemDataInt("UdpPlcLinkM", "enableDhcp", 0) = 0 Then
            Me.rdoFollowIP.Checked = True
        Else
            Me.rdoIPAuto.Checked = True
        End If
        ''IPAddress
        FZ_FormBase.FZ_FormBase.GetSystemData("UdpPlcLinkM", "ipAddress", sValue)
        ' An empty stored value falls back to a default. A value with fewer than four
        ' dot-separated parts, or with a part CDbl cannot parse, leaves that address's remaining
        ' boxes as they are, and loading goes on.
        If sValue = "" Then sValue = "192.168.100.100"
        Try
            asValue = sValue.Split("."c)
            numIP1.Value = CDbl(asValue(0))
            numIP2.Value = CDbl(asValue(1))
            numIP3.Value = CDbl(asValue(2))
            numIP4.Value = CDbl(asValue(3))
        Catch
        End Try

        ''SubnetMaks
        FZ_FormBase.FZ_FormBase.GetSystemData("UdpPlcLinkM", "subnetMask", sValue)
        If sValue = "" Then sValue = "255.255.255.0"
        Try
            asValue = sValue.Split("."c)
            numMask1.Value = CDbl(asValue(0))
            numMask2.Value = CDbl(asValue(1))
            numMask3.Value = CDbl(asValue(2))
            numMask4.Value = CDbl(asValue(3))
        Catch
        End Try

        ''DefaultGateway
        FZ_FormBase.FZ_FormBase.GetSystemData("UdpPlcLinkM", "defaultGateway", sValue)
        If sValue = "" Then sValue = "192.168.100.1"
        Try
            asValue = sValue.Split("."c)
            numGateway1.Value = CDbl(asValue(0))
            numGateway2.Value = CDbl(asValue(1))
            numGateway3.Value = CDbl(asValue(2))
            numGateway4.Value = CDbl(asValue(3))
        Catch
        End Try

        ''DNSServer
        FZ_FormBase.FZ_FormBase.GetSystemData("UdpPlcLinkM", "dns", sValue)
        If sValue = "" Then sValue = "10.5.5.1"
        Try
            asValue = sValue.Split("."c)
            numServer1.Value = CDbl(asValue(0))
            numServer2.Value = CDbl(asValue(1))
            numServer3.Value = CDbl(asValue(2))
            numServer4.Value = CDbl(asValue(3))
        Catch
        End Try

        ''SocketServicePort
        Me.numPortNumber.Value = FZ_SharedClass.GetSystemDataInt("UdpPlcLinkM", "portNo", 9600)

        ''NT-LinkDestinationAddress
        FZ_FormBase.FZ_FormBase.GetSystemData("UdpPlcLinkM", "destIpAddress", sValue)
        If sValue = "" Then sValue = "0.0.0.0"
        Try
            asValue = sValue.Split("."c)
            numDestination1.Value = CDbl(asValue(0))
            numDestination2.Value = CDbl(asValue(1))
            numDestination3.Value = CDbl(asValue(2))
            numDestination4.Value = CDbl(asValue(3))
        Catch
        End Try

        ''基本エリア
        iValue = FZ_SharedClass.GetSystemDataInt("UdpPlcLinkM", "commandArea", &HB0)
        iIndex = MemAreaCode2Index(iValue)
        cmbAreaOpeType.SelectedIndex = iIndex

        ' Address defaults are 0, 100 and 200 for the operation, response and data-out areas, so
        ' the three areas start apart.
        iValue = FZ_SharedClass.GetSystemDataInt("UdpPlcLinkM", "commandMemoryAddress", 0)
        numAreaOpeAddress.Value = iValue

        ''応答エリア
        iValue = FZ_SharedClass.GetSystemDataInt("UdpPlcLinkM", "responseArea", &HB0)
        iIndex = MemAreaCode2Index(iValue)
        cmbAreaResponseType.SelectedIndex = iIndex

        iValue = FZ_SharedClass.GetSystemDataInt("UdpPlcLinkM", "responseMemoryAddress", 100)
        numAreaResponseAddress.Value = iValue


        ''データエリア
        iValue = FZ_SharedClass.GetSystemDataInt("UdpPlcLinkM", "outputArea", &HB0)
        iIndex = MemAreaCode2Index(iValue)
        cmbAreaDataOutType.SelectedIndex = iIndex

        iValue = FZ_SharedClass.GetSystemDataInt("UdpPlcLinkM", "outputMemoryAddress", 200)
        numAreaDataOutAddress.Value = iValue

        ''リトライ
        iValue = FZ_SharedClass.GetSystemDataInt("UdpPlcLinkM", "responseTimeout", 10000)
        valPLCLincTimeout.Value = iValue

        ''出力
        iValue = FZ_SharedClass.GetSystemDataInt("UdpPlcLinkM", "handshake", &H1)
        ' The stored number is used directly as the combo position. Only 0 and 1 match the two
        ' items SetupCmbItems adds. The default 1 selects handshake.
        cmbOutputControl.SelectedIndex = iValue 'ハンドシェイク制御

    End Sub

    ''' <summary>
    ''' Writes every setting as text. The area types are turned back into codes, and the handshake
    ''' mode is stored as its combo position. No range or consistency check is made before writing.
    ''' </summary>
    Private Sub DataSave()
        Dim sValue As String
        '' TCPIP
        If pnlTCPIP.Enabled = True Then
            If rdoFollowIP.Checked = True Then
                FZ_FormBase.FZ_FormBase.SetSystemData("UdpPlcLinkM", "enableDhcp", "0")
            Else
                FZ_FormBase.FZ_FormBase.SetSystemData("UdpPlcLinkM", "enableDhcp", "1")
            End If
            ''IPAdress
            sValue = numIP1.Value.ToString & "." & numIP2.Value.ToString & "." & numIP3.Value.ToString & "." & numIP4.Value.ToString
            FZ_FormBase.FZ_FormBase.SetSystemData("UdpPlcLinkM", "ipAddress", sValue)

            ''SubnetMask
            sValue = numMask1.Value.ToString & "." & numMask2.Value.ToString & "." & numMask3.Value.ToString & "." & numMask4.Value.ToString
            FZ_FormBase.FZ_FormBase.SetSystemData("UdpPlcLinkM", "subnetMask", sValue)

            ''DefaultGateway
            sValue = numGateway1.Value.ToString & "." & numGateway2.Value.ToString & "." & numGateway3.Value.ToString & "." & numGateway4.Value.ToString
            FZ_FormBase.FZ_FormBase.SetSystemData("UdpPlcLinkM", "defaultGateway", sValue)

            ''DNSServer
            sValue = numServer1.Value.ToString & "." & numServer2.Value.ToString & "." & numServer3.Value.ToString & "." & numServer4.Value.ToString
            FZ_FormBase.FZ_FormBase.SetSystemData("UdpPlcLinkM", "dns", sValue)
        End If

        ''SocketServicePort
        FZ_FormBase.FZ_FormBase.SetSystemData("UdpPlcLinkM", "portNo", numPortNumber.Measurement.ToString)

        ''Destination
        sValue = numDestination1.Value.ToString & "." & numDestination2.Value.ToString & "." & numDestination3.Value.ToString & "." & numDestination4.Value.ToString
        FZ_FormBase.FZ_FormBase.SetSystemData("UdpPlcLinkM", "destIpAddress", sValue)

        ''基本エリア
        FZ_FormBase.FZ_FormBase.SetSystemData("UdpPlcLinkM", "commandArea", MemAreaIndex2Code(cmbAreaOpeType.SelectedIndex).ToString)
        FZ_FormBase.FZ_FormBase.SetSystemData("UdpPlcLinkM", "commandMemoryAddress", numAreaOpeAddress.Value.ToString)

        ''応答エリア
        FZ_FormBase.FZ_FormBase.SetSystemData("UdpPlcLinkM", "responseArea", MemAreaIndex2Code(cmbAreaResponseType.SelectedIndex).ToString)
        FZ_FormBase.FZ_FormBase.SetSystemData("UdpPlcLinkM", "responseMemoryAddress", numAreaResponseAddress.Value.ToString)

        ''データ出力エリア
        FZ_FormBase.FZ_FormBase.SetSystemData("UdpPlcLinkM", "outputArea", MemAreaIndex2Code(cmbAreaDataOutType.SelectedIndex).ToString)
        FZ_FormBase.FZ_FormBase.SetSystemData("UdpPlcLinkM", "outputMemoryAddress", numAreaDataOutAddress.Value.ToString)

        ''リトライ
        FZ_FormBase.FZ_FormBase.SetSystemData("UdpPlcLinkM", "responseTimeout", valPLCLincTimeout.Value.ToString)

        ''出力制御
        FZ_FormBase.FZ_FormBase.SetSystemData("UdpPlcLinkM", "handshake", cmbOutputControl.SelectedIndex.ToString)

    End Sub
    ''' <summary>
    ''' Saving always happens before closing. Closing by any other path leaves the stored settings
    ''' unchanged.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        DataSave()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Dim sHelp As String
        OpenTextData("FZ-PanDASupport")
        sHelp = GetText("HelpEthernetPLC")
        FZ_FormBase.FZ_FormBase.ShowHelp(sHelp)

    End Sub

    ''' <summary>
    ''' Both radio handlers run on every switch. Each acts only when its own button becomes checked,
    ''' so the unchecking event does nothing. The DNS boxes are left enabled in both modes.
    ''' </summary>
    Private Sub rdoIPAuto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoIPAuto.CheckedChanged
        If rdoIPAuto.Checked = True Then
            numIP1.Enabled = False
            numIP2.Enabled = False
            numIP3.Enabled = False
            numIP4.Enabled = False

            numMask1.Enabled = False
            numMask2.Enabled = False
            numMask3.Enabled = False
            numMask4.Enabled = False

            numGateway1.Enabled = False
            numGateway2.Enabled = False
            numGateway3.Enabled = False
            numGateway4.Enabled = False

            lblDHCPIPAddress.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' This mirrors rdoIPAuto_CheckedChanged, so the address, mask and gateway boxes can be edited
    ''' only while the fixed address is chosen.
    ''' </summary>
    Private Sub rdoFollowIP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoFollowIP.CheckedChanged
        If rdoFollowIP.Checked = True Then
            numIP1.Enabled = True
            numIP2.Enabled = True
            numIP3.Enabled = True
            numIP4.Enabled = True

            numMask1.Enabled = True
            numMask2.Enabled = True
            numMask3.Enabled = True
            numMask4.Enabled = True

            numGateway1.Enabled = True
            numGateway2.Enabled = True
            numGateway3.Enabled = True
            numGateway4.Enabled = True

            lblDHCPIPAddress.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Maps combo position to stored code. Any position outside 0 to 2 raises an index error, which
    ''' is swallowed, so the function returns 0. For example, -1 or 3 gives 0.
    ''' </summary>
    Function MemAreaIndex2Code(ByVal AreaIndex As Integer) As Integer
        Dim aiCode() As Integer = New Integer() {&HA8, &HAF, &HB4}

        Try
            Return aiCode(AreaIndex)
        Catch

        End Try
        Return 0

    End Function

    ''' <summary>
    ''' Maps a stored code back to its position. Unknown codes, including the 0 MemAreaIndex2Code
    ''' returns on failure, fall to position 0, so they come back as &amp;HA8 after the next save.
    ''' </summary>
    Function MemAreaCode2Index(ByVal AreaCode As Integer) As Integer
        Select Case AreaCode
            Case &HA8 : Return 0
            Case &HAF : Return 1
            Case &HB4 : Return 2
            Case Else : Return 0
        End Select


    End Function

    Private Sub SetItemEnabled()

        ' The TCP/IP panel is disabled only when the core RA number is nonzero and the mode is
        ' FZ_ONLINE. In every other case it stays as the designer left it.
        Dim iOperatingMode As FZ_FormBase.FZ_FormBase.OperatingMode = FZ_FormBase.FZ_FormBase.GetOperatingMode()
        Dim iCoreRA As Integer = FZ_PanDAForm.FZ_PanDAForm.GetCoreRANo()
        If iCoreRA <> 0 Then
            Select Case iOperatingMode
                Case FZ_FormBase.FZ_FormBase.OperatingMode.FZ_ONLINE
                    pnlTCPIP.Enabled = False
                Case Else
            End Select
        End If

    End Sub

End Class
