Imports System.Net
Public Class EthernetForm
    Dim sysData As New Ethernet_SystemData
    Dim IoModuleName As String = ""

    Private Sub EthernetForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

            ' ラベル設定
            SetupMenuLabel()

            ' The module name read here is the section that every later read in SetEthernetData
            ' and every write in SaveEthernetData uses, so it must be loaded first.
            GetSystemData("IoModule", "ioIdent2", IoModuleName)

            ' イーサネットの設定を取得
            SetEthernetData()

            ' The first IPv4 address the resolver lists is shown. Only OutOfMemoryException is
            ' caught in this handler.
            lblDHCPIPAddress.Text = FZ_SharedClass.GetLocalIPAddress()
            ' CheckedChanged only fires when a radio's state actually changes, so the label's
            ' visibility is set again here to match whichever option SetEthernetData left
            ' selected.
            If rdoIPAuto.Checked Then
                lblDHCPIPAddress.Visible = True
            Else
                lblDHCPIPAddress.Visible = False
            End If

            ' 機能選択 項目の使用不可
            SetItemEnabled()


        Catch ex As OutOfMemoryException
            ' Reporting the error and closing are wrapped again so that a second failure is
            ' swallowed instead of escaping the Load handler.
            Try
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch ex2 As Exception
            End Try
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The modal progress dialog runs EthernetSaveProcess; the form closes afterwards whatever
        ' the save returned.
        Dim frm As New SaveProgressForm(AddressOf EthernetSaveProcess, Nothing, 1, 3)
        frm.ShowDialog()
        frm.Dispose()

        ' 実行後フォームを閉じる
        Me.Close()

    End Sub

    ' キャンセルボタン
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ' ヘルプボタン
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Dim filename As String

        ' The help file name comes from the same text data as the labels, under the key
        ' HelpEthernetNormal.
        OpenTextData("FZ-PanDASupport")
        filename = GetText("HelpEthernetNormal")
        ShowHelp(filename)
    End Sub

    ''' <summary>
    ''' Each radio handler acts only when its own button becomes checked, so the handler of the
    ''' newly selected option does the work. Choosing automatic addressing disables the address,
    ''' mask and gateway boxes and shows the DHCP-assigned address. The DNS boxes stay editable.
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
    ''' This is the mirror of rdoIPAuto_CheckedChanged. It re-enables the manual address, mask and
    ''' gateway boxes and hides the DHCP address label.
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
    ''' ラベルの設定に使います
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub SetupMenuLabel()
        ' The text set is opened before the GetText lookups below fill the captions.
        OpenTextData("FZ-PanDASupport")

        Me.Text = GetText("EthernetTitle")
        pnlInput.TitleText = GetText("EthernetInput")
        lblMode.Text = GetText("EthernetMode")
        lblModeNormal.Text = GetText("EthernetModeNormal")
        lblInputType.Text = GetText("EthernetInputType")
        lblTypeASCII.Text = GetText("EthernetInputTypeASCII")
        lblDestination.Text = GetText("EthernetDestination")
        lblPortNumber.Text = GetText("EthernetPortNumber")

        pnlTCPIP.TitleText = GetText("EthernetTCPIP")
        rdoIPAuto.Text = GetText("EthernetObtainIPAuto")
        rdoFollowIP.Text = GetText("EthernetUseFollowingIP")
        lblIPAddress.Text = GetText("EthernetIPAddress")
        lblSubnetMask.Text = GetText("EthernetSubnetMask")
        lblGateway.Text = GetText("EthernetDefaultGateway")
        lblDNSServer.Text = GetText("EthernetDNSServer")
        'ボタン設定
        btnOK.Text = GetText("MenuOK")
        btnCancel.Text = GetText("MenuCancel")
        btnHelp.Text = GetText("MenuHelp")

    End Sub

    ''' <summary>
    ''' Each stored value is a dotted string split into four numeric boxes. Every field has its own
    ''' Try, so one bad field does not stop the others from loading.
    ''' </summary>
    Friend Sub SetEthernetData()
        Dim splitstr() As String
        Dim splitstr1() As String
        Dim splitstr2() As String
        Dim outStr As String
        Dim splitstr3() As String
        Dim splitstr4() As String

        Try
            ' If the key is absent, 9600 is used.
            numPortNumber.Measurement = SystemDataManager.GetSystemDataInt(IoModuleName, "portNo", 9600)
            ' A stored DHCP flag of 0 selects manual addressing; any other value selects
            ' automatic. Setting Checked raises the CheckedChanged handlers that enable or disable
            ' the address boxes. If this block throws, the port and radio keep their designer
            ' values.
            If SystemDataManager.GetSystemDataInt(IoModuleName, "enableDhcp", 0) = "0" Then
                rdoFollowIP.Checked = True
            Else
                rdoIPAuto.Checked = True
            End If
        Catch ex As Exception
        End Try

        Try
            outStr = ""
            GetSystemData(IoModuleName, "ipAddress", outStr)
            ' If a stored address has fewer than four dot-separated parts, indexing throws and the
            ' empty Catch for that field skips it, so its boxes keep their designer values; the
            ' later fields still load.
            splitstr = outStr.Split(".")
            ' A part that cannot be converted to a number also throws and falls into the same
            ' empty Catch.
            numIP1.Value = splitstr(0)
            numIP2.Value = splitstr(1)
            numIP3.Value = splitstr(2)
            numIP4.Value = splitstr(3)
        Catch ex As Exception
        End Try

        Try
            GetSystemData(IoModuleName, "subnetMask", outStr)
            splitstr1 = outStr.Split(".")
            numMask1.Value = splitstr1(0)
            numMask2.Value = splitstr1(1)
            numMask3.Value = splitstr1(2)
            numMask4.Value = splitstr1(3)
        Catch ex As Exception
        End Try

        Try
            GetSystemData(IoModuleName, "defaultGateway", outStr)
            splitstr2 = outStr.Split(".")
            numGateway1.Value = splitstr2(0)
            numGateway2.Value = splitstr2(1)
            numGateway3.Value = splitstr2(2)
            numGateway4.Value = splitstr2(3)
        Catch ex As Exception
        End Try

        Try
            GetSystemData(IoModuleName, "dns", outStr)
            splitstr3 = outStr.Split(".")
            numServer1.Value = splitstr3(0)
            numServer2.Value = splitstr3(1)
            numServer3.Value = splitstr3(2)
            numServer4.Value = splitstr3(3)
        Catch ex As Exception
        End Try

        Try
            GetSystemData(IoModuleName, "destIpAddress", outStr)
            splitstr4 = outStr.Split(".")
            numDestination1.Value = splitstr4(0)
            numDestination2.Value = splitstr4(1)
            numDestination3.Value = splitstr4(2)
            numDestination4.Value = splitstr4(3)


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Count is not read. The function returns True once SaveEthernetData returns, with no failure
    ''' result.
    ''' </summary>
    Friend Function EthernetSaveProcess(ByVal Count As Integer) As Boolean
        SaveEthernetData()

        Return True  ' 処理終了情報 
    End Function

    ''' <summary>
    ''' Writes the form's values back under the module section; the address fields are rebuilt as
    ''' dotted strings by makeIPstr.
    ''' </summary>
    Friend Sub SaveEthernetData()
        ' When the panel is locked in operating mode, the DHCP flag, address, mask, gateway and
        ' DNS are not written. The port and destination below are always saved. The lock is asked
        ' as SetItemEnabled sets it: pnlTCPIP.Enabled reads False while the save-progress dialog is
        ' open.
        If Not ((GetCoreRANo() <> 0) AndAlso (GetOperatingMode() = OperatingMode.Operating)) Then
            '保存
            If rdoFollowIP.Checked Then
                ' These flag values match the load test in SetEthernetData: 0 means manual
                ' addressing, 1 means DHCP.
                SetSystemData(IoModuleName, "enableDhcp", "0")
            Else
                SetSystemData(IoModuleName, "enableDhcp", "1")
            End If

            ' The boxes are saved even when automatic addressing is selected, so the manual values
            ' survive a switch to DHCP and back.
            SetSystemData(IoModuleName, "ipAddress", makeIPstr(numIP1.Value, numIP2.Value, numIP3.Value, numIP4.Value))
            SetSystemData(IoModuleName, "subnetMask", makeIPstr(numMask1.Value, numMask2.Value, numMask3.Value, numMask4.Value))
            SetSystemData(IoModuleName, "defaultGateway", makeIPstr(numGateway1.Value, numGateway2.Value, numGateway3.Value, numGateway4.Value))
            SetSystemData(IoModuleName, "dns", makeIPstr(numServer1.Value, numServer2.Value, numServer3.Value, numServer4.Value))
        End If

        ' The port is stored as the text of its Measurement. SetEthernetData reads it back as an
        ' integer and uses 9600 when the key is missing.
        SetSystemData(IoModuleName, "portNo", numPortNumber.Measurement.ToString)
        SetSystemData(IoModuleName, "destIpAddress", makeIPstr(numDestination1.Value, numDestination2.Value, numDestination3.Value, numDestination4.Value))

    End Sub

    Private Function makeIPstr(ByVal num1 As Integer, ByVal num2 As Integer, ByVal num3 As Integer, ByVal num4 As Integer) As String
        Dim str As String

        str = num1.ToString + "." + num2.ToString + "." + num3.ToString + "." + num4.ToString

        Return str
    End Function

    ' 機能選択されていない項目を使用不可に
    Private Sub SetItemEnabled()
        Dim mode As OperatingMode
        Dim coreRANo As Integer

        mode = GetOperatingMode()
        coreRANo = GetCoreRANo()

        ' オペレーティングの為
        If (coreRANo <> 0) AndAlso (mode = OperatingMode.Operating) Then
            pnlTCPIP.Enabled = False
        End If
    End Sub

End Class
