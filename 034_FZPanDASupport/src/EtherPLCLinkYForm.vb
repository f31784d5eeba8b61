''' <summary>
''' Edits and stores one I/O module's Ethernet PLC link settings: its own TCP/IP addressing, the
''' destination address and port, three PLC memory areas (operation, response and data output), the
''' response timeout and the output control mode. On load, captions, per-module defaults, the area
''' code list and the address range come from text data, and then stored values are read into the
''' controls, falling back to those defaults. The area combo boxes work in display order, while
''' storage holds area codes, so AreaCodeArray maps between the two in both directions. OK writes
''' everything back through SetSystemData under the same module key, and Cancel discards the
''' changes. In maintenance mode with a nonzero RA number, the TCP/IP panel is locked and its values
''' are not saved.
''' </summary>
Public Class EtherPLCLinkYForm

    ''' <summary>
    ''' Module kind passed to GetIoModuleIdent; the identifier it returns prefixes each text-data
    ''' key and names the section used for every system-data read and write here.
    ''' </summary>
    Const IM_ETHERNET As Integer = 2

    ''' <summary>
    ''' Empty until SetupPLCLinkInfo runs; SetupCmbItems adds no area names while it is still empty.
    ''' </summary>
    Private IoModuleIdent As String = ""
    ''' <summary>
    ''' Default area codes for the operation, response and data output areas, in that order; set
    ''' only when the text entry has exactly three parts, and used as fallbacks by DataLoad.
    ''' </summary>
    Private InitAreaType() As Integer = Nothing
    ''' <summary>
    ''' Default memory addresses for the same three areas, with the same order and the same
    ''' three-part rule.
    ''' </summary>
    Private InitAddress() As Integer = Nothing
    ''' <summary>
    ''' Area codes in combo-box order: entry i is the code stored for item i, so it has to line up
    ''' with the AreaType0, AreaType1... names added by SetupCmbItems.
    ''' </summary>
    Private AreaCodeArray() As Integer = Nothing

    ''' <summary>
    ''' The order matters: SetupPLCLinkInfo sets IoModuleIdent and the area code table that
    ''' SetupCmbItems and DataLoad need, and the combo items must exist before DataLoad sets
    ''' SelectedIndex.
    ''' </summary>
    Private Sub EtherPLCLinkAddForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.FormBorderStyle = FormBorderStyle.FixedSingle

            SetupMenuLabel()
            SetupPLCLinkInfo()

            SetupCmbItems()

            btnTabSwitch.TabControl = Me.tabEtherPLC

            '読込
            DataLoad()

            ' Checking a radio in DataLoad fires no CheckedChanged if its state does not change,
            ' so visibility is set here again from the radio's final state.
            lblDHCPIPAddress.Text = FZ_SharedClass.GetLocalIPAddress()


            If rdoIPAuto.Checked = True Then
                lblDHCPIPAddress.Visible = True
            Else
                lblDHCPIPAddress.Visible = False
            End If

            ' Runs last, so the panel lock applies on top of the per-box states that the radio
            ' handlers have just set.
            SetItemEnabled()
        Catch oe As OutOfMemoryException
            Try

                ' Out of memory is reported through the shared handler and the form closes; any
                ' failure while doing so is swallowed, so the load event does not rethrow it.
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(oe, True)
                Me.Close()
            Catch

            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Fills every caption from text data, with the window title joining two entries with " - ",
    ''' and resets the tab control to its first page; GetText reads from the data opened by the
    ''' first call.
    ''' </summary>
    Friend Sub SetupMenuLabel()
        Call OpenTextData("FZ-PanDASupport")

        Text = GetText("EthernetTitle") & " - " & GetText("PLCLinkTitle")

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

        lblAreaOpe.Text = GetText("PLCLinkOperationArea")
        lblAreaOpeType.Text = GetText("PLCLinkAreaType")
        lblAreaOpeAddress.Text = GetText("PLCLinkAreaAddress")

        lblAreaResponse.Text = GetText("PLCLinkResponseArea")
        lblAreaResponseType.Text = GetText("PLCLinkAreaType")
        lblAreaResponseAddress.Text = GetText("PLCLinkAreaAddress")

        lblAreaDataOut.Text = GetText("PLCLinkDataOutArea")
        lblAreaDataOutType.Text = GetText("PLCLinkAreaType")
        lblAreaDataOutAddress.Text = GetText("PLCLinkAreaAddress")
        lblRetry.Text = GetText("PLCLinkRetry")

        btnOK.Text = GetText("MenuOK")
        btnCancel.Text = GetText("MenuCancel")
        btnHelp.Text = GetText("MenuHelp")

        tabEtherPLC.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Reads module defaults from text data through a temporary FZ_PanDAForm instance that Using
    ''' disposes. Each entry is a semicolon list; for example, an AddressRange of "0;100" sets 0 and
    ''' 100 as the limits on all three address boxes. Entries with the wrong number of parts are
    ''' skipped, leaving the earlier values in place.
    ''' </summary>
    Friend Sub SetupPLCLinkInfo()
        IoModuleIdent = GetIoModuleIdent(IM_ETHERNET)

        Using SysData As New FZ_PanDAForm.FZ_PanDAForm
            Call SysData.OpenTextData("FZ-PanDASupport")

            Dim InitAreaTypeSplit() As String = Nothing
            Dim InitAddressSplit() As String = Nothing
            Dim InitAreaCodeSplit() As String = Nothing

            InitAreaTypeSplit = SysData.GetText(IoModuleIdent & "InitAreaType").Split(";"c)
            If InitAreaTypeSplit.Length = 3 Then
                ReDim InitAreaType(2)
                InitAreaType(0) = CInt(InitAreaTypeSplit(0))
                InitAreaType(1) = CInt(InitAreaTypeSplit(1))
                InitAreaType(2) = CInt(InitAreaTypeSplit(2))
            End If

            InitAddressSplit = SysData.GetText(IoModuleIdent & "InitAddress").Split(";"c)
            If InitAddressSplit.Length = 3 Then
                ReDim InitAddress(2)
                InitAddress(0) = CInt(InitAddressSplit(0))
                InitAddress(1) = CInt(InitAddressSplit(1))
                InitAddress(2) = CInt(InitAddressSplit(2))
            End If

            InitAreaCodeSplit = SysData.GetText(IoModuleIdent & "AreaCode").Split(";"c)

            ' AreaCode has no length check: the table takes as many entries as the list holds, and
            ' a non-numeric part makes CInt throw.
            ReDim AreaCodeArray(InitAreaCodeSplit.Length - 1)
            For i As Integer = 0 To InitAreaCodeSplit.Length - 1
                AreaCodeArray(i) = CInt(InitAreaCodeSplit(i))
            Next

            Dim AddressRangeSplit() As String = Nothing
            Dim MinValue As Integer
            Dim MaxValue As Integer

            AddressRangeSplit = SysData.GetText(IoModuleIdent & "AddressRange").Split(";"c)

            If AddressRangeSplit.Length = 2 Then
                MinValue = CInt(AddressRangeSplit(0))
                MaxValue = CInt(AddressRangeSplit(1))
                numAreaOpeAddress.MinValue = MinValue
                numAreaOpeAddress.MaxValue = MaxValue
                numAreaResponseAddress.MinValue = MinValue
                numAreaResponseAddress.MaxValue = MaxValue
                numAreaDataOutAddress.MinValue = MinValue
                numAreaDataOutAddress.MaxValue = MaxValue
            End If
        End Using

    End Sub

    Friend Sub SetupCmbItems()

        ' DropDownList limits the user to the listed items, so a selection is a valid index into
        ' the area code table.
        cmbAreaDataOutType.DropDownStyle = ComboBoxStyle.DropDownList
        cmbAreaOpeType.DropDownStyle = ComboBoxStyle.DropDownList
        cmbAreaResponseType.DropDownStyle = ComboBoxStyle.DropDownList
        cmbOutputControl.DropDownStyle = ComboBoxStyle.DropDownList


        'エリア名
        If (IoModuleIdent.Equals("") = False) Then
            Using SysData As New FZ_PanDAForm.FZ_PanDAForm
                Call SysData.OpenTextData("FZ-PanDASupport")

                Dim AreaType As String = ""
                Dim Index As Integer = 0

                ' Names are read from index 0 upward until GetText returns "#ERROR"; for example,
                ' AreaType0 to AreaType3 present gives four items in each of the three boxes.
                AreaType = SysData.GetText(IoModuleIdent & "AreaType" & Index.ToString)

                Do While (AreaType <> "#ERROR")
                    cmbAreaOpeType.Items.Add(AreaType)
                    cmbAreaResponseType.Items.Add(AreaType)
                    cmbAreaDataOutType.Items.Add(AreaType)
                    Index = Index + 1
                    AreaType = SysData.GetText(IoModuleIdent & "AreaType" & Index.ToString)
                Loop
            End Using
        End If


        ' Items are added in a fixed order, index 0 for none and index 1 for handshake, and
        ' DataLoad and DataSave store this index directly.
        cmbOutputControl.Items.Add(GetText("PLCLinkOutputControlNone"))
        cmbOutputControl.Items.Add(GetText("PLCLinkOutputControlHandShake"))

    End Sub

    Private Sub DataLoad()
        Dim Splitter() As String = Nothing
        Dim address As String = ""


        ' A stored enableDhcp of 0, which is also the default, selects fixed addressing, and any
        ' other value selects automatic; checking a radio fires its handler, which sets the IP box
        ' states.
        If GetSystemDataInt(IoModuleIdent, "enableDhcp", 0) = 0 Then
            rdoFollowIP.Checked = True
        Else
            rdoIPAuto.Checked = True
        End If

        'IPAddress
        GetSystemData(IoModuleIdent, "ipAddress", address)

        ' An empty result means nothing is stored, so a default address is used and split like a
        ' stored one.
        If address = "" Then
            address = "192.168.100.100"
        End If

        ' A stored address with fewer than four dot-separated parts, or a part that is not a
        ' number, throws; that address's remaining boxes keep their designer values and loading
        ' goes on.
        Try
            Splitter = address.Split("."c)

            numIP1.Value = CDbl(Splitter(0))
            numIP2.Value = CDbl(Splitter(1))
            numIP3.Value = CDbl(Splitter(2))
            numIP4.Value = CDbl(Splitter(3))
        Catch
        End Try

        'SubnetMask
        GetSystemData(IoModuleIdent, "subnetMask", address)

        If address = "" Then
            address = "255.255.255.0"
        End If

        Try
            Splitter = address.Split("."c)

            numMask1.Value = CDbl(Splitter(0))
            numMask2.Value = CDbl(Splitter(1))
            numMask3.Value = CDbl(Splitter(2))
            numMask4.Value = CDbl(Splitter(3))
        Catch
        End Try

        'gateway
        GetSystemData(IoModuleIdent, "defaultGateway", address)

        If address = "" Then
            address = "192.168.100.1"
        End If

        Try
            Splitter = address.Split("."c)

            numGateway1.Value = CDbl(Splitter(0))
            numGateway2.Value = CDbl(Splitter(1))
            numGateway3.Value = CDbl(Splitter(2))
            numGateway4.Value = CDbl(Splitter(3))
        Catch
        End Try

        'server
        GetSystemData(IoModuleIdent, "dns", address)

        If address = "" Then
            address = "10.5.5.1"
        End If

        Try
            Splitter = address.Split("."c)

            numServer1.Value = CDbl(Splitter(0))
            numServer2.Value = CDbl(Splitter(1))
            numServer3.Value = CDbl(Splitter(2))
            numServer4.Value = CDbl(Splitter(3))
        Catch
        End Try

        ' Port falls back to 9600 when nothing is stored.
        numPortNumber.Value = GetSystemDataInt(IoModuleIdent, "portNo", 9600)

        GetSystemData(IoModuleIdent, "destIpAddress", address)

        If address = "" Then
            address = "0.0.0.0"
        End If

        Try
            Splitter = address.Split("."c)

            numDestination1.Value = CDbl(Splitter(0))
            numDestination2.Value = CDbl(Splitter(1))
            numDestination3.Value = CDbl(Splitter(2))
            numDestination4.Value = CDbl(Splitter(3))
        Catch
        End Try

        'エリア番号
        cmbAreaOpeType.SelectedIndex = MemAreaCode2Index(GetSystemDataInt(IoModuleIdent, "commandArea", InitAreaType(0)))
        numAreaOpeAddress.Value = GetSystemDataInt(IoModuleIdent, "commandMemoryAddress", InitAddress(0))

        ' As with the operation area, the stored code goes through MemAreaCode2Index, so a code
        ' missing from the table selects index 0; defaults come from slot 1 of the init arrays.
        cmbAreaResponseType.SelectedIndex = MemAreaCode2Index(GetSystemDataInt(IoModuleIdent, "responseArea", InitAreaType(1)))
        numAreaResponseAddress.Value = GetSystemDataInt(IoModuleIdent, "responseMemoryAddress", InitAddress(1))

        cmbAreaDataOutType.SelectedIndex = MemAreaCode2Index(GetSystemDataInt(IoModuleIdent, "outputArea", InitAreaType(2)))
        numAreaDataOutAddress.Value = GetSystemDataInt(IoModuleIdent, "outputMemoryAddress", InitAddress(2))

        ' Timeout falls back to 10000 when nothing is stored.
        valPLCLincTimeout.Value = GetSystemDataInt(IoModuleIdent, "responseTimeout", 10000)

        ' Stored as the combo index, so the default of 1 selects the handshake item.
        cmbOutputControl.SelectedIndex = GetSystemDataInt(IoModuleIdent, "handshake", 1)

    End Sub

    ''' <summary>
    ''' Writes every control back as text under the module's section, with areas saved as codes
    ''' through MemAreaIndex2Code and addresses as dotted strings joined from four boxes.
    ''' </summary>
    Private Sub DataSave()

        ' When SetItemEnabled has locked the TCP/IP panel, the DHCP, IP, mask, gateway and DNS
        ' entries keep their stored values, while the remaining settings are still written.
        If pnlTCPIP.Enabled = True Then
            'dhcp
            If rdoFollowIP.Checked = True Then
                ' 0 means fixed addresses, matching the read in DataLoad.
                SetSystemData(IoModuleIdent, "enableDhcp", "0")
            Else
                SetSystemData(IoModuleIdent, "enableDhcp", "1")
            End If

            'IPAddress
            SetSystemData(IoModuleIdent, "ipAddress", numIP1.Value.ToString & "." & numIP2.Value.ToString & "." & numIP3.Value.ToString & "." & numIP4.Value.ToString)

            'SubnetMask
            SetSystemData(IoModuleIdent, "subnetMask", numMask1.Value.ToString & "." & numMask2.Value.ToString & "." & numMask3.Value.ToString & "." & numMask4.Value.ToString)

            'gateway
            SetSystemData(IoModuleIdent, "defaultGateway", numGateway1.Value.ToString & "." & numGateway2.Value.ToString & "." & numGateway3.Value.ToString & "." & numGateway4.Value.ToString)

            'server
            SetSystemData(IoModuleIdent, "dns", numServer1.Value.ToString & "." & numServer2.Value.ToString & "." & numServer3.Value.ToString & "." & numServer4.Value.ToString)

        End If

        SetSystemData(IoModuleIdent, "portNo", numPortNumber.Measurement.ToString)

        SetSystemData(IoModuleIdent, "destIpAddress", numDestination1.Value.ToString & "." & numDestination2.Value.ToString & "." & numDestination3.Value.ToString & "." & numDestination4.Value.ToString)

        ' The selected index becomes an area code; for example, with an AreaCode list of "5;7;9"
        ' and the second item selected, 7 is stored.
        SetSystemData(IoModuleIdent, "commandArea", MemAreaIndex2Code(cmbAreaOpeType.SelectedIndex).ToString)
        SetSystemData(IoModuleIdent, "commandMemoryAddress", numAreaOpeAddress.Value.ToString)

        SetSystemData(IoModuleIdent, "responseArea", MemAreaIndex2Code(cmbAreaResponseType.SelectedIndex).ToString)
        SetSystemData(IoModuleIdent, "responseMemoryAddress", numAreaResponseAddress.Value.ToString)

        SetSystemData(IoModuleIdent, "outputArea", MemAreaIndex2Code(cmbAreaDataOutType.SelectedIndex).ToString)
        SetSystemData(IoModuleIdent, "outputMemoryAddress", numAreaDataOutAddress.Value.ToString)

        SetSystemData(IoModuleIdent, "responseTimeout", valPLCLincTimeout.Value.ToString)

        SetSystemData(IoModuleIdent, "handshake", cmbOutputControl.SelectedIndex.ToString)


    End Sub


#Region "ボタンクリック"
    ''' <summary>
    ''' Saving happens only here; Cancel and closing the window leave system data unchanged.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        DataSave()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ' The help file name comes from text data, so the text data is opened again before
        ' GetText.
        Call OpenTextData("FZ-PanDASupport")
        Dim helpFile As String = GetText("HelpEthernetPLC")
        ShowHelp(helpFile)
    End Sub

    ''' <summary>
    ''' Acts only when this button becomes checked; the unchecked button's handler does nothing, so
    ''' one handler sets the boxes per switch. The DNS boxes are left enabled.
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
    ''' Mirror of the handler above: it re-enables the IP, mask and gateway boxes and hides the
    ''' local address.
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


#End Region

#Region "関数"

    ''' <summary>
    ''' An out-of-range index, including -1 for no selection, throws inside the Try and gives 0.
    ''' </summary>
    Public Function MemAreaIndex2Code(ByVal AreaIndex As Integer) As Integer
        Try
            Return AreaCodeArray(AreaIndex)
        Catch

        End Try
        Return 0

    End Function

    ''' <summary>
    ''' Linear search for the first entry equal to AreaCode, so duplicate codes resolve to the
    ''' earliest index and an unmatched code falls back to index 0.
    ''' </summary>
    Public Function MemAreaCode2Index(ByVal AreaCode As Integer) As Integer

        For Index As Integer = 0 To AreaCodeArray.Length - 1
            If AreaCodeArray(Index) = AreaCode Then
                Return Index
            End If
        Next

        Return 0
    End Function

#End Region

    ''' <summary>
    ''' Locks the TCP/IP panel only when the core RA number is nonzero and the mode is maintenance;
    ''' otherwise the panel keeps its designer state, and this method never re-enables it.
    ''' </summary>
    Private Sub SetItemEnabled()
        Dim OperationMode As OperatingMode
        Dim RANo As Integer
        OperationMode = GetOperatingMode()
        RANo = GetCoreRANo()

        If (RANo <> 0) AndAlso (OperationMode = OperatingMode.Maintenance) Then
            pnlTCPIP.Enabled = False
        End If

    End Sub

End Class
